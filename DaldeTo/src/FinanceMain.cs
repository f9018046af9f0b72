/*
 * Serves as the main window of the finance application. The constructor adds a bottom status label
 * and wires menu items, buttons and check boxes to handlers. Most handlers open a search picker, a
 * report or an entry screen; several first ask for a SUBGROUP record in a modal picker and pass
 * its number on as a branch id. On Shown, and again after the task search closes, DashboardShow
 * rebuilds FlowLayoutPanel1. It adds a recovery panel of dues-bucket bars, then tiles for seized
 * counts, open task titles and notes, and it reads ProjectFunction.ShowDashboard and
 * DashboardAccess and the user and company ids held in DataAccess.
 */
using System;
using System.Collections;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using LorveVio.Model;

namespace DaldeTo;

public partial class FinanceMain : Form
{
	public FinanceMain()
	{
		InitializeComponent();
		// The status label is created in code after InitializeComponent and docked to the bottom,
		// so it takes its place among the designer-created controls.
		LblMessage = new Label { Name = "LblMessage", Dock = DockStyle.Bottom, Text = "Welcome" };
		Controls.Add(LblMessage);
		// The dashboard is built when the form is first shown rather than in the constructor. The
		// recovery panel and tile widths are taken from Panel3 at that moment.
		Shown += FinanceMain_Shown;
		UserDefineToolStripMenuItem.Click += UserDefineToolStripMenuItem_Click;
		DueReportToolStripMenuItem1.Click += DueReportToolStripMenuItem1_Click;
		RecoveryToolStripMenuItem.Click += RecoveryToolStripMenuItem_Click;
		POSReportToolStripMenuItem2.Click += POSReportToolStripMenuItem2_Click;
		BusinessDoneToolStripMenuItem2.Click += BusinessDoneToolStripMenuItem2_Click;
		TimeGivenReportToolStripMenuItem.Click += TimeGivenReportToolStripMenuItem_Click;
		NPACasesToolStripMenuItem.Click += NPACasesToolStripMenuItem_Click;
		ToolStripMenuItem1.Click += ToolStripMenuItem1_Click;
		ToolStripMenuItem2.Click += ToolStripMenuItem2_Click;
		ToolStripMenuItem3.Click += ToolStripMenuItem3_Click;
		DisbursmentPendingToolStripMenuItem.Click += DisbursmentPendingToolStripMenuItem_Click;
		LoanEntriesNotPassedInAccountToolStripMenuItem.Click += LoanEntriesNotPassedInAccountToolStripMenuItem_Click;
		AllAddressToolStripMenuItem.Click += AllAddressToolStripMenuItem_Click;
		SeizingVoucherReportToolStripMenuItem.Click += SeizingVoucherReportToolStripMenuItem_Click;
		PayInSlipToolStripMenuItem.Click += PayInSlipToolStripMenuItem_Click;
		DepositedChequesToolStripMenuItem.Click += DepositedChequesToolStripMenuItem_Click;
		IconButton6.Click += IconButton6_Click;
		LblTR.Click += LblTR_Click;
		IconPictureBox2.Click += IconPictureBox2_Click;
		CheckBox1.CheckedChanged += CheckBox1_CheckedChanged_1;
		CheckBox2.CheckedChanged += CheckBox2_CheckedChanged;
		LedgerToolStripMenuItem.Click += LedgerToolStripMenuItem_Click;
		HPCreatToolStripMenuItem.Click += HPCreatToolStripMenuItem_Click;
		SearchVehicleToolStripMenuItem.Click += SearchVehicleToolStripMenuItem_Click;
	}

	/// <summary>RSP > Search Vehicle: picks an account and opens its RSP account screen.</summary>
	private void SearchVehicleToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// The picker opens with SelectOnly set. Only an OK result opens the account screen, using
		// the picker's SelectedSno; Cancel opens nothing.
		SearchRecord searchRecord = new SearchRecord("VACCOUNT", "")
		{
			SelectOnly = 1
		};
		if (searchRecord.ShowDialog() == DialogResult.OK)
		{
			new RSPAccount(searchRecord.SelectedSno).Show();
		}
	}

	/// <summary>Masters > Address: a new address card.</summary>
	private void LedgerToolStripMenuItem_Click(object sender, EventArgs e) => new Address("").Show();

	/// <summary>Masters > HP Creation: a new hire-purchase account.</summary>
	private void HPCreatToolStripMenuItem_Click(object sender, EventArgs e) => new HpCreate("").Show();

	/// <summary>Opens the due report of the accounts in a recovery bar's dues bucket.</summary>
	private void ShowDuesBucket(string duesFilter)
	{
		new DueReport
		{
			// The filter text is handed to DueReport as an extra search condition. Each caller
			// passes it with a leading space and no AND.
			ReportExtraSearch = duesFilter
		}.Show();
	}

	/// <summary>
	/// These three handlers cover the 2-4, 5-8 and 9-and-above buckets of the dashboard query.
	/// ProgressBar2_Click is attached to btn3, ProgressBar3_Click to btn4 and ProgressBar4_Click_1
	/// to btn5; the total bar and the 0-1 bar get no click handler.
	/// </summary>
	private void ProgressBar2_Click(object sender, EventArgs e) => ShowDuesBucket(" ISNULL(VACCOUNT.Dues,0) BETWEEN 2 AND 4");

	private void ProgressBar3_Click(object sender, EventArgs e) => ShowDuesBucket(" ISNULL(VACCOUNT.Dues,0) BETWEEN 5 AND 8");

	private void ProgressBar4_Click_1(object sender, EventArgs e) => ShowDuesBucket(" ISNULL(VACCOUNT.Dues,0) > 8");

	/// <summary>
	/// Paints a bar as a filled strip scaled to Value/Maximum with a centred caption. It reads the
	/// sender late-bound, so any control exposing PBrush, Tag, Value, Maximum, Width, Height,
	/// ClientRectangle, CreateGraphics and Refresh can use it. Maximum must be nonzero for the
	/// ratio to convert to an integer.
	/// </summary>
	private void CustomProgressBarPaint(object sender)
	{
		// The Tag doubles as the caption. When it is empty, a percentage is computed and stored,
		// e.g. Value 30 and Maximum 120 give 0.25 × 100 = "25%". Because it is stored only when
		// Tag is null, later paints reuse the first caption even after Value changes.
		if (NewLateBinding.LateGet(sender, null, "Tag", new object[0], null, null, null) == null)
		{
			NewLateBinding.LateSet(sender, null, "Tag", new object[1] { $"{Conversions.ToInteger(Operators.MultiplyObject(Operators.DivideObject(Conversions.ToDouble(NewLateBinding.LateGet(sender, null, "Value", new object[0], null, null, null)), NewLateBinding.LateGet(sender, null, "Maximum", new object[0], null, null, null)), 100))}%" }, null, null);
		}
		Graphics graphics = (Graphics)NewLateBinding.LateGet(sender, null, "CreateGraphics", new object[0], null, null, null);
		object clientRectangle = NewLateBinding.LateGet(sender, null, "ClientRectangle", new object[0], null, null, null);
		Rectangle rectangle = clientRectangle == null ? default(Rectangle) : (Rectangle)clientRectangle;
		// The fill is the client width scaled by Value/Maximum, less 4 for a 2-pixel inset on each
		// side. For example, width 200 with 30/120 gives 50 − 4 = 46 pixels, drawn from x = 2.
		rectangle.Width = checked(Conversions.ToInteger(Operators.MultiplyObject(rectangle.Width, Operators.DivideObject(Conversions.ToDouble(NewLateBinding.LateGet(sender, null, "Value", new object[0], null, null, null)), NewLateBinding.LateGet(sender, null, "Maximum", new object[0], null, null, null)))) - 4);
		rectangle.Height = checked(rectangle.Height - 4);
		// Each bar paints with its own brush; a bar with no brush set falls back to light blue.
		PBrush = (Brush)NewLateBinding.LateGet(sender, null, "PBrush", new object[0], null, null, null) ?? Brushes.LightBlue;
		graphics.FillRectangle(PBrush, 2, 2, rectangle.Width, rectangle.Height);
		string caption = $"{NewLateBinding.LateGet(sender, null, "Tag", new object[0], null, null, null)}";
		using (Font font = new Font(FontFamily.GenericSerif, 10f))
		{
			SizeF sizeF = graphics.MeasureString(caption, font);
			// The caption is centred: x is Width/2 minus half the measured text width, and y is
			// Height/2 minus half the text height, shifted 2 pixels down.
			Point point = new Point(Conversions.ToInteger(Operators.SubtractObject(Operators.DivideObject(NewLateBinding.LateGet(sender, null, "Width", new object[0], null, null, null), 2), sizeF.Width / 2f)), Conversions.ToInteger(Operators.AddObject(Operators.SubtractObject(Operators.DivideObject(NewLateBinding.LateGet(sender, null, "Height", new object[0], null, null, null), 2), sizeF.Height / 2f), 2)));
			graphics.DrawString(caption, font, Brushes.Black, point);
		}
		NewLateBinding.LateCall(sender, null, "Refresh", new object[0], null, null, null, true);
	}

	private void UserDefineToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// A USERID of 0 returns without opening the user-defined search.
		if (LorveVio.DataAccess.USERID == 0) return;
		new SearchRecord("USERDEFINE", "")
		{
			TopLevel = true,
			TopMost = false
		}.Show();
	}

	private void DueReportToolStripMenuItem1_Click(object sender, EventArgs e)
	{
		SearchRecord searchRecord = new SearchRecord("SUBGROUP", "")
		{
			TopLevel = true,
			TopMost = false,
			SelectOnly = 1
		};
		if (searchRecord.ShowDialog() == DialogResult.OK)
		{
			new DueReport
			{
				// Conversion.Val reads the leading number of SelectedSno ("12" gives 12, text
				// gives 0). Math.Round then makes it whole, and the checked cast throws
				// OverflowException for values outside the int range.
				BranchId = checked((int)Math.Round(Conversion.Val(searchRecord.SelectedSno)))
			}.ShowDialog();
		}
	}

	private void RecoveryToolStripMenuItem_Click(object sender, EventArgs e)
	{
		SearchRecord searchRecord = new SearchRecord("SUBGROUP", "")
		{
			TopLevel = true,
			TopMost = false,
			SelectOnly = 1
		};
		if (searchRecord.ShowDialog() == DialogResult.OK)
		{
			// Recovery and POS use the same Pos screen with a branch id and differ only in
			// ReportType. Unlike DueReport, Pos opens modeless.
			new Pos
			{
				ReportType = "RECOVERY",
				BranchId = checked((int)Math.Round(Conversion.Val(searchRecord.SelectedSno)))
			}.Show();
		}
	}

	private void POSReportToolStripMenuItem2_Click(object sender, EventArgs e)
	{
		SearchRecord searchRecord = new SearchRecord("SUBGROUP", "")
		{
			TopLevel = true,
			TopMost = false,
			SelectOnly = 1
		};
		if (searchRecord.ShowDialog() == DialogResult.OK)
		{
			new Pos
			{
				ReportType = "POS",
				BranchId = checked((int)Math.Round(Conversion.Val(searchRecord.SelectedSno)))
			}.Show();
		}
	}

	private void BusinessDoneToolStripMenuItem2_Click(object sender, EventArgs e)
	{
		SearchRecord searchRecord = new SearchRecord("SUBGROUP", "")
		{
			TopLevel = true,
			TopMost = false,
			SelectOnly = 1
		};
		if (searchRecord.ShowDialog() == DialogResult.OK)
		{
			new BusinessDone
			{
				BranchId = checked((int)Math.Round(Conversion.Val(searchRecord.SelectedSno)))
			}.Show();
		}
	}

	private void TimeGivenReportToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// No branch is picked for this report, so BranchId is left unset.
		new Pos
		{
			ReportType = "TIMEGIVEN"
		}.Show();
	}

	private void NPACasesToolStripMenuItem_Click(object sender, EventArgs e)
	{
		new DueReport
		{
			// The condition keeps accounts whose last receipt is more than 90 days old and that
			// have 3 or more dues. A NULL LastReceived makes DATEDIFF NULL, so such rows fail the
			// comparison in SQL and are left out.
			ReportExtraSearch = " DATEDIFF(Day, vaccount.LastReceived,getdate()) > 90 AND VACCOUNT.Dues >= 3"
		}.Show();
	}

	private void ToolStripMenuItem1_Click(object sender, EventArgs e)
	{
		// This lists each distinct task title, numbered by descending title.
		new Report("Select DISTINCT TITLE , ROW_NUMBER() OVER ( ORDER BY Title DESC  ) As ID  FROM ATASK", blnClose: true, "VACCOUNT")
		{
			TopLevel = true,
			TopMost = false
		}.Show();
	}

	private void ToolStripMenuItem2_Click(object sender, EventArgs e)
	{
		// Open tasks are those with fclose = 0; the next handler lists closed ones with fclose =
		// 1.
		new Report("Select ID,TITLE,MESSAGE,TDATE,FSTATUS,FCLOSE from ATASK  where fclose = 0", blnClose: true, "ATASK")
		{
			TopLevel = true,
			TopMost = false
		}.Show();
	}

	private void ToolStripMenuItem3_Click(object sender, EventArgs e)
	{
		new Report("Select ID,TITLE,MESSAGE,TDATE,FSTATUS,FCLOSE from ATASK  where fclose = 1", blnClose: true, "ATASK")
		{
			TopLevel = true,
			TopMost = false
		}.Show();
	}

	private void IconButton6_Click(object sender, EventArgs e)
	{
		new SearchRecord("ATASK", "")
		{
			TopLevel = true,
			TopMost = false
		}.ShowDialog();
		// The modal search blocks until it is closed, and the dashboard is then rebuilt so its
		// task tiles reflect any edits made.
		FinanceMain_Shown(sender, e);
	}

	private void DisbursmentPendingToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// Pending is FINANCE minus Paid (PIAMT + PDAMT of type-1 vouchers) minus DOC (TASKVCH
		// receipts), for accounts with METHOD below 2. For example, finance 100000, paid 60000 and
		// doc 5000 give 35000 pending, so the account is listed; accounts at zero or below are
		// dropped.
		new Report("SELECT ID, VNAME , FINANCE , PAID, DOC , FINANCE - PAID - DOC PENDING FROM (\r\nSELECT VACCOUNT.ID ,VACCOUNT.VNAME , VACCOUNT.FINANCE , \r\nISNULL((SELECT SUM(ISNULL(VVOUCHER.PIAMT + VVOUCHER.PDAMT,0)) FROM VVOUCHER WHERE ISNULL(VVOUCHER.VCHTYPE,0) = 1 AND VVOUCHER.ACNO = VACCOUNT.ID ),0) Paid ,\r\nISNULL((SELECT SUM(ISNULL(TASKVCH.RECEIVE,0)) FROM TASKVCH WHERE TASKVCH.SNO = VACCOUNT.ID ),0) DOC\r\nFROM VACCOUNT WHERE ISNULL(VACCOUNT.METHOD,0) < 2 ) A WHERE FINANCE - PAID - DOC > 0", blnClose: true, "VACCOUNT")
		{
			TopLevel = true,
			TopMost = false
		}.Show();
	}

	private void CheckBox1_CheckedChanged_1(object sender, EventArgs e)
	{
		// The flag is stored in ProjectFunction so that DashboardShow can skip its rebuild while
		// the dashboard is hidden. Both branches set the same visibility; only the check box
		// caption differs.
		ProjectFunction.ShowDashboard = CheckBox1.Checked;
		if (ProjectFunction.ShowDashboard)
		{
			TableLayoutPanel1.Visible = ProjectFunction.ShowDashboard;
			FlowLayoutPanel1.Visible = ProjectFunction.ShowDashboard;
			CheckBox1.Text = "Hide Dashboard";
		}
		else
		{
			TableLayoutPanel1.Visible = ProjectFunction.ShowDashboard;
			FlowLayoutPanel1.Visible = ProjectFunction.ShowDashboard;
			CheckBox1.Text = "Show Dashboard";
		}
	}

	public void DashboardShow()
	{
		// When the dashboard is off, the method returns before clearing, so earlier controls stay
		// in the hidden panel.
		if (!ProjectFunction.ShowDashboard)
			return;
		FlowLayoutPanel1.SuspendLayout();
		// Removal runs from the last index down, so removing a control does not shift the ones
		// still to visit. Each control is disposed because removing it from the collection alone
		// does not release it.
		for (int i = checked(FlowLayoutPanel1.Controls.Count - 1); i >= 0; i = checked(i + -1))
		{
			Control control = FlowLayoutPanel1.Controls[i];
			FlowLayoutPanel1.Controls.Remove(control);
			control.Dispose();
		}
		FlowLayoutPanel1.ResumeLayout(performLayout: true);
		string s = "";
		// With ChkDashboard checked, the account queries are limited to the current company. The
		// clause starts with " AND" so it can replace the @CmpAllOne placeholder; otherwise the
		// placeholder becomes empty.
		if (ChkDashboard.Checked) s = " AND ISNULL(ACCOUNT.COMPANY,0) = " + LorveVio.DataAccess.Companyid.ToString();
		string sqltxt;
		FlowLayoutPanel flowLayoutPanel;
		// The recovery panel is built only when DashboardAccess contains "@4" or is empty.
		if (ProjectFunction.DashboardAccess.Contains("@4") | string.IsNullOrEmpty(ProjectFunction.DashboardAccess))
		{
			Panel panel = new Panel
			{
				Width = Panel3.Width,
				Height = Panel3.Height,
				BorderStyle = BorderStyle.FixedSingle,
				Name = "RecoveryPanel"
			};
			// The panel is added first, so it sits at index 0, which CheckBox2_CheckedChanged
			// toggles. When the panel is skipped, index 0 holds the first tile instead.
			FlowLayoutPanel1.Controls.Add(panel);
			CustomProgressBar btn = new CustomProgressBar();
			CustomProgressBar btn2 = new CustomProgressBar();
			CustomProgressBar btn3 = new CustomProgressBar();
			CustomProgressBar btn4 = new CustomProgressBar();
			CustomProgressBar btn5 = new CustomProgressBar();
			panel.Width = Panel3.Width;
			panel.Height = Panel3.Height;
			panel.Controls.Add(btn);
			panel.Controls.Add(btn2);
			panel.Controls.Add(btn3);
			panel.Controls.Add(btn4);
			panel.Controls.Add(btn5);
			btn3.Click += ProgressBar2_Click;
			btn4.Click += ProgressBar3_Click;
			btn5.Click += ProgressBar4_Click_1;
			// The CASE puts live accounts (method below 2, not closed) into four text buckets.
			// Ordering by the text sorts '0-1', '2-4', '5-8', '9' in that order, which the row
			// counter further down relies on to pick bars.
			sqltxt = "select t.range as [Bucket], count(*) as [Vcount]\r\n                        from (\r\n                         select case  \r\n                            when ISNULL(Dues,0) between 0 and 1 then '0-1'\r\n                            when ISNULL(Dues,0) between 2 and 4 then '2-4'\r\n                            when ISNULL(Dues,0) between 5 and 8 then '5-8'\r\n                            else '9' end as range , VNAME\r\n                          from vaccount  LEFT JOIN ACCOUNT ON ACCOUNT.ID = VACCOUNT.ID where ISNULL(method,0) < 2 and ISNULL(aclosed,0) = 0 @CmpAllOne ) t\r\n                        group by t.range order by Bucket";
			sqltxt = sqltxt.Replace("@CmpAllOne", s);
			DataTable record = DbConnectSqlClient.Getrecord(sqltxt);
			int num = 0;
			IEnumerator enumerator = null;
			try
			{
				enumerator = record.Rows.GetEnumerator();
				while (enumerator.MoveNext())
				{
					DataRow dataRow = (DataRow)enumerator.Current;
					// num sums Vcount over all buckets to give the live total, e.g. rows of 40,
					// 25, 10 and 5 give 80. Conversion.Val turns a non-numeric count into 0.
					num = checked((int)Math.Round(num + Conversion.Val(dataRow["Vcount"].ToString())));
				}
			}
			finally
			{
				if (enumerator is IDisposable disposable)
				{
					disposable.Dispose();
				}
			}
			// This count omits the aclosed filter, so it includes closed accounts. The difference
			// from num is shown as Closed, e.g. 100 total and 80 live give "Closed = 20".
			sqltxt = "from vaccount left join account on vaccount.id = account.id where ISNULL(method,0) < 2  @CmpAllOne ";
			sqltxt = sqltxt.Replace("@CmpAllOne", s);
			int recordCount = DbConnectSqlClient.GetRecordCount(sqltxt);
			if (recordCount > 0)
			{
				CustomProgressBar customProgressBar = btn;
				customProgressBar.Dock = DockStyle.Top;
				customProgressBar.SendToBack();
				customProgressBar.Height = 19;
				customProgressBar.Visible = true;
				// Maximum and Value are both the live total, so this bar paints full width and
				// carries the summary text as its caption.
				customProgressBar.Maximum = num;
				customProgressBar.Value = num;
				customProgressBar.Tag = "Total = " + recordCount + " : Live = " + num + " : Closed = " + checked(recordCount - num);
				customProgressBar.PBrush = Brushes.LightGray;
				customProgressBar.Refresh();
				customProgressBar = null;
			}
			else
			{
				btn.Visible = false;
			}
			// num2 is the 1-based row position; rows 1 to 4 fill btn2 to btn5, and any further
			// rows are ignored.
			int num2 = 1;
			IEnumerator enumerator2 = null;
			try
			{
				enumerator2 = record.Rows.GetEnumerator();
				while (enumerator2.MoveNext())
				{
					DataRow dataRow2 = (DataRow)enumerator2.Current;
					if (num2 == 1)
					{
						CustomProgressBar customProgressBar2 = btn2;
						customProgressBar2.Dock = DockStyle.Top;
						customProgressBar2.SendToBack();
						customProgressBar2.Height = 19;
						// Each bucket bar is scaled against the live total, e.g. 25 of 80 fills
						// about 31 percent.
						customProgressBar2.Maximum = num;
						customProgressBar2.Value = checked((int)Math.Round(Conversion.Val(dataRow2["Vcount"].ToString())));
						customProgressBar2.Tag = "Dues 0 to 1 = " + dataRow2["Vcount"]?.ToString();
						customProgressBar2.PBrush = Brushes.LightGreen;
						customProgressBar2.Refresh();
						customProgressBar2 = null;
					}
					if (num2 == 2)
					{
						CustomProgressBar customProgressBar3 = btn3;
						customProgressBar3.Dock = DockStyle.Top;
						customProgressBar3.SendToBack();
						customProgressBar3.Height = 19;
						customProgressBar3.Maximum = num;
						customProgressBar3.Value = checked((int)Math.Round(Conversion.Val(dataRow2["Vcount"].ToString())));
						customProgressBar3.Tag = "Dues 2 to 4 = " + dataRow2["Vcount"]?.ToString();
						customProgressBar3.PBrush = Brushes.LightBlue;
						customProgressBar3.Refresh();
						customProgressBar3 = null;
					}
					if (num2 == 3)
					{
						CustomProgressBar customProgressBar4 = btn4;
						customProgressBar4.Dock = DockStyle.Top;
						customProgressBar4.SendToBack();
						customProgressBar4.Height = 19;
						customProgressBar4.Maximum = num;
						customProgressBar4.Value = checked((int)Math.Round(Conversion.Val(dataRow2["Vcount"].ToString())));
						customProgressBar4.Tag = "Dues 5 to 8 = " + dataRow2["Vcount"]?.ToString();
						customProgressBar4.PBrush = Brushes.Orange;
						customProgressBar4.Refresh();
						customProgressBar4 = null;
					}
					if (num2 == 4)
					{
						CustomProgressBar customProgressBar5 = btn5;
						customProgressBar5.Dock = DockStyle.Top;
						customProgressBar5.SendToBack();
						customProgressBar5.Height = 19;
						customProgressBar5.Maximum = num;
						customProgressBar5.Value = checked((int)Math.Round(Conversion.Val(dataRow2["Vcount"].ToString())));
						customProgressBar5.Tag = "9 & Above = " + dataRow2["Vcount"]?.ToString();
						customProgressBar5.PBrush = Brushes.Red;
						customProgressBar5.Refresh();
						customProgressBar5 = null;
					}
					num2 = checked(num2 + 1);
				}
			}
			finally
			{
				if (enumerator2 is IDisposable disposable2)
				{
					disposable2.Dispose();
				}
			}
			// The recovery panel starts visible or hidden according to CheckBox2.
			panel.Visible = CheckBox2.Checked;
		}
		// The first part counts method-2 accounts by a positive seized code. The UNION ALL adds a
		// row with constant seized 10 holding the count of open WTASK rows whose FSTATUS is
		// 'NONE'; this is what the case 10 branch below reads.
		sqltxt = " select seized , COUNT(*) As COUNT From vaccount  LEFT JOIN ACCOUNT On ACCOUNT.ID = VACCOUNT.ID where method = 2 And ISNULL(seized,0) > 0   @CmpAllOne GROUP BY SEIZED \r\n                         UNION ALL Select 10 As seized , count(*) As Count FROM WTASK WHERE FSTATUS = 'NONE' AND fclose = 0 ";
		sqltxt = sqltxt.Replace("@CmpAllOne", s);
		DataTable record2 = DbConnectSqlClient.Getrecord(sqltxt);
		// One model instance is reused for every tile, with its fields overwritten before each
		// AddPanel call. Id is not reset in this loop.
		ATaskModel aTaskModel = new ATaskModel();
		IEnumerator enumerator3 = null;
		try
		{
			enumerator3 = record2.Rows.GetEnumerator();
			while (enumerator3.MoveNext())
			{
				DataRow dataRow3 = (DataRow)enumerator3.Current;
				// Only seized codes 1, 2 and 10 produce tiles; any other code is passed over.
				switch (Convert.ToInt32(dataRow3["seized"].ToString()))
				{
				case 1:
					aTaskModel.Title = "RSP Request ";
					aTaskModel.SubTitle = "Closing Pending";
					aTaskModel.Count = Conversions.ToInteger(dataRow3["Count"].ToString());
					// FlowLayoutPanel1 is copied to a local, passed by ref and assigned back, so
					// any panel AddPanel leaves in the reference ends up in the field.
					flowLayoutPanel = FlowLayoutPanel1;
					// Half-width tiles are Panel3.Width/2 − 4, e.g. 400 gives 196.
					ProjectFunction.AddPanel(aTaskModel, ref flowLayoutPanel, checked((int)Math.Round((double)Panel3.Width / 2.0 - 4.0)), 1);
					FlowLayoutPanel1 = flowLayoutPanel;
					break;
				case 2:
					aTaskModel.Title = "RSP Pending ";
					aTaskModel.SubTitle = "NOC";
					aTaskModel.Count = Conversions.ToInteger(dataRow3["Count"].ToString());
					flowLayoutPanel = FlowLayoutPanel1;
					ProjectFunction.AddPanel(aTaskModel, ref flowLayoutPanel, checked((int)Math.Round((double)Panel3.Width / 2.0 - 4.0)), 1);
					FlowLayoutPanel1 = flowLayoutPanel;
					break;
				case 10:
					aTaskModel.Title = "RTA Pending";
					aTaskModel.SubTitle = "File to Give";
					aTaskModel.Count = Conversions.ToInteger(dataRow3["Count"].ToString());
					flowLayoutPanel = FlowLayoutPanel1;
					ProjectFunction.AddPanel(aTaskModel, ref flowLayoutPanel, checked((int)Math.Round((double)Panel3.Width / 2.0 - 4.0)), 1);
					FlowLayoutPanel1 = flowLayoutPanel;
					break;
				}
			}
		}
		finally
		{
			if (enumerator3 is IDisposable disposable3)
			{
				disposable3.Dispose();
			}
		}
		// This counts open, non-note tasks per title and role for role 0 or the current user's
		// UserIdNo. Each group becomes a half-width "Pending" tile with Id set to -1.
		string sqltxt2 = "SELECT TITLE , COUNT(*) AS Count , role   from atask \r\nwhere isnull(fclose,0) = 0 AND UPPER(FSTATUS) <> 'NOTE' AND ISNULL(role,0) IN (0," + LorveVio.DataAccess.UserIdNo.ToString() + ") GROUP BY TITLE , ROLE";
		DataTable record3 = DbConnectSqlClient.Getrecord(sqltxt2);
		IEnumerator enumerator4 = null;
		try
		{
			enumerator4 = record3.Rows.GetEnumerator();
			while (enumerator4.MoveNext())
			{
				DataRow dataRow4 = (DataRow)enumerator4.Current;
				aTaskModel.Id = -1;
				aTaskModel.Title = dataRow4["TITLE"].ToString();
				aTaskModel.SubTitle = "Pending";
				aTaskModel.Count = Conversions.ToInteger(dataRow4["Count"]);
				flowLayoutPanel = FlowLayoutPanel1;
				ProjectFunction.AddPanel(aTaskModel, ref flowLayoutPanel, checked((int)Math.Round((double)Panel3.Width / 2.0 - 4.0)), 1);
				FlowLayoutPanel1 = flowLayoutPanel;
			}
		}
		finally
		{
			if (enumerator4 is IDisposable disposable4)
			{
				disposable4.Dispose();
			}
		}
		// Notes are open tasks whose FSTATUS is 'NOTE'. Each becomes a full-width tile
		// (Panel3.Width − 4) carrying its own id, with the message as subtitle, a count of 0 and a
		// last argument of 0 instead of 1.
		sqltxt2 = "SELECT id , TITLE , MESSAGE , role   from atask \r\nwhere isnull(fclose,0) = 0 AND UPPER(FSTATUS) = 'NOTE' AND ISNULL(role,0) IN (0," + LorveVio.DataAccess.UserIdNo.ToString() + ")";
		record3 = DbConnectSqlClient.Getrecord(sqltxt2);
		IEnumerator enumerator5 = null;
		try
		{
			enumerator5 = record3.Rows.GetEnumerator();
			while (enumerator5.MoveNext())
			{
				DataRow dataRow5 = (DataRow)enumerator5.Current;
				aTaskModel.Id = Conversions.ToInteger(dataRow5["id"].ToString());
				aTaskModel.Title = dataRow5["TITLE"].ToString();
				aTaskModel.SubTitle = dataRow5["MESSAGE"].ToString();
				aTaskModel.Count = 0;
				flowLayoutPanel = FlowLayoutPanel1;
				ProjectFunction.AddPanel(aTaskModel, ref flowLayoutPanel, checked(Panel3.Width - 4), 0);
				FlowLayoutPanel1 = flowLayoutPanel;
			}
		}
		finally 
		{
			if (enumerator5 is IDisposable disposable5) disposable5.Dispose();
		}
	}

	private void FinanceMain_Shown(object sender, EventArgs e)
	{
		DashboardShow();
	}

	private void LoanEntriesNotPassedInAccountToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// The query lists accounts that have vouchers with PIAMT above 0 dated on or after their
		// company's dtfrom. ACAMT is the sum of VCHID 11 voucher amounts posted against that
		// account, and it is NULL when none exist.
		string sqltxt = "SELECT VVOUCHER.ACNO AS ID, VACCOUNT.VNAME,SUM(VVOUCHER.PIAMT),\r\n(SELECT SUM(VOUCHER.AMOUNT) FROM VOUCHER WHERE VOUCHER.VCHID = 11 AND VOUCHER.D_NAME = VVOUCHER.ACNO GROUP BY D_NAME ) AS ACAMT , COMPANY.COMPANY\r\nFROM VVOUCHER LEFT JOIN VACCOUNT ON VACCOUNT.ID = VVOUCHER.ACNO LEFT JOIN ACCOUNT ON ACCOUNT.ID = VACCOUNT.ID LEFT JOIN COMPANY ON COMPANY.ID = ACCOUNT.COMPANY\r\n WHERE VVOUCHER.PIAMT > 0 AND VVOUCHER.VDATE >= COMPANY.dtfrom GROUP BY VVOUCHER.ACNO,VNAME, COMPANY.COMPANY";
		Report report = new Report(sqltxt, blnClose: true, "VACCOUNT")
		{
			TopLevel = true,
			TopMost = false
		};
		report.Show();
		// The report is shown modeless before the question, so it stays visible while the user
		// answers. On Yes the same query is run again and processed row by row.
		if (Interaction.MsgBox("Do you want to pass all UNPASS Entries ? ", MsgBoxStyle.YesNo, MessageBoxIcon.Asterisk) == MsgBoxResult.Yes)
		{
			DataTable record = DbConnectSqlClient.Getrecord(sqltxt);
			// The report's progress bar advances once per row and ends at Maximum, which is the
			// row count.
			report.ToolStripProgressBar1.Maximum = record.Rows.Count;
			IEnumerator enumerator = null;
			try
			{
				enumerator = record.Rows.GetEnumerator();
				while (enumerator.MoveNext())
				{
					DataRow dataRow = (DataRow)enumerator.Current;
					ToolStripProgressBar toolStripProgressBar = report.ToolStripProgressBar1;
					ToolStripProgressBar toolStripProgressBar2 = toolStripProgressBar;
					toolStripProgressBar.Value = checked(toolStripProgressBar2.Value + 1);
					// A NULL ACAMT arrives as DBNull, whose text is empty, and Val of that is 0.
					// So accounts with no VCHID 11 vouchers get SaveAllEmiinAc with VchId 11, and
					// accounts that already have them are skipped.
					if (Conversion.Val(dataRow["ACAMT"]?.ToString()) == 0.0)
					{
						new LorveVio.CustomFunction.FinanceFunction
						{
							Acno = dataRow["ID"].ToString(),
							VchId = 11
						}.SaveAllEmiinAc();
					}
				}
			}
			finally
			{
				if (enumerator is IDisposable disposable)
				{
					disposable.Dispose();
				}
			}
			// The success message is shown after the loop finishes, whatever each SaveAllEmiinAc
			// call did.
			MessageBox.Show("All Entries Passed Successfully");
		}
	}

	private void AllAddressToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// NAME joins ANAME, SO and FATHER with single spaces, and AREA replaces the address's area
		// id through a left join.
		new Report("select ADDRESS.ID, CONCAT(address.ANAME,' ',address.SO,' ',address.FATHER) NAME , address.HOUSENO,address.SURVEYNO, address.ADDRESS,address.TALUQ,address.DISTRICT, address.CITY, address.STATE,address.ZIPCODE,AREA.AREA, address.PH1,address.PH2,address.MOBILE \r\n from ADDRESS LEFT JOIN AREA ON AREA.ID = ADDRESS.AREA ", blnClose: true, "ADDRESS")
		{
			TopLevel = true,
			TopMost = false
		}.Show();
	}

	private void SeizingVoucherReportToolStripMenuItem_Click(object sender, EventArgs e)
	{
		new Pos
		{
			ReportType = "SEIZINGVOUCHER"
		}.Show();
	}

	private void CheckBox2_CheckedChanged(object sender, EventArgs e)
	{
		// Index 0 is the recovery panel when DashboardShow built it. The count check avoids
		// indexing an empty panel.
		if (FlowLayoutPanel1.Controls.Count > 0)
		{
			if (CheckBox2.Checked)
			{
				FlowLayoutPanel1.Controls[0].Visible = CheckBox2.Checked;
				CheckBox2.Text = "Hide Recovery";
			}
			else
			{
				FlowLayoutPanel1.Controls[0].Visible = CheckBox2.Checked;
				CheckBox2.Text = "Show Recovery";
			}
		}
	}

	private void IconPictureBox2_Click(object sender, EventArgs e)
	{
		// This picture box opens the seizing list as a separate, modeless top-level window.
		new SeizingList
		{
			TopLevel = true,
			TopMost = false
		}.Show();
	}
}
