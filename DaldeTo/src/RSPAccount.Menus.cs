/*
 * Handles the RSP account screen's menus, buttons and tabs. Most handlers open another form for
 * the account number in LblAcno and, when that form returns OK, reload the part of the screen it
 * affects. Notes are stored as one RTF file per account under the data path. Tasks are listed per
 * vehicle using the key in LblVehicleno.Tag. The IRR tab rebuilds a repayment schedule from the
 * loan amount, the agreement date and the account's receipts. FinanceCal supplies the seizing
 * colours, the foreclosure figures and the data merged into letters.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace DaldeTo;

public partial class RSPAccount : global::System.Windows.Forms.Form
{
	/// <summary>
	/// The menu item's Tag carries the key handed to Address; only an OK result reloads the EMI
	/// sheet, so a cancelled edit leaves the screen as it was.
	/// </summary>
	private void BorrowerToolStripMenuItem_Click(object sender, EventArgs e)
	{
		var fobj = new Address(Conversions.ToString(BorrowerToolStripMenuItem.Tag));
		if (fobj.ShowDialog() == DialogResult.OK)
			LoadEmiSheet();
	}

	/// <summary>
	/// Same as the borrower item, keyed by this item's own Tag.
	/// </summary>
	private void Gurantor1ToolStripMenuItem_Click(object sender, EventArgs e)
	{
		var fobj = new Address(Conversions.ToString(Gurantor1ToolStripMenuItem.Tag));
		if (fobj.ShowDialog() == DialogResult.OK)
			LoadEmiSheet();
	}

	/// <summary>
	/// Same as the borrower item, keyed by this item's own Tag.
	/// </summary>
	private void Gurantor2ToolStripMenuItem_Click(object sender, EventArgs e)
	{
		var fobj = new Address(Conversions.ToString(Gurantor2ToolStripMenuItem.Tag));
		if (fobj.ShowDialog() == DialogResult.OK)
			LoadEmiSheet();
	}

	private void CmbSeized_SelectedIndexChanged_1(object sender, EventArgs e)
	{
		// SeizingColor sets FinanceCal.Fcolor and Bcolor from the chosen index, so it must run
		// before the two colours are read below.
		FinanceCal.SeizingColor(CmbSeized.SelectedIndex);
		CmbSeized.FlatStyle = FlatStyle.Flat;
		GroupBox3.ForeColor = FinanceCal.Fcolor;
		GroupBox3.BackColor = FinanceCal.Bcolor;
	}

	private void Button4_Click(object sender, EventArgs e)
	{
		// Notes live at DataPath + Notes\ + the trimmed account number, with no extension; the
		// load handlers build the same path, so a change here needs the same change there.
		string path = My.MySettings.Default.DataPath + "Notes\\" + LblAcno.Text.Trim();
		RichTextBox1.SaveFile(path);
	}

	public void UpdateData(string UData)
	{
		// UData is a ready SET clause; the account number replaces the quoted placeholder with
		// single quotes doubled, so an account O'N is written as 'O''N'.
		var qry = "Update vaccount SET " + UData + " where id ='@acno'";
		qry = qry.Replace("@acno", LblAcno.Text.Replace("'", "''"));
		DbConnectSqlClient.ExecuteQuery(qry, "");
	}

	private void Button5_Click(object sender, EventArgs e)
	{
		if (System.IO.File.Exists(My.MySettings.Default.DataPath + "Notes\\" + LblAcno.Text.Trim()))
			RichTextBox1.LoadFile(My.MySettings.Default.DataPath + "Notes\\" + LblAcno.Text.Trim());
	}

	private void TabControl1_SelectedIndexChanged(object sender, EventArgs e)
	{
		// Only the second tab reloads the notes, and only when the file exists, so switching to it
		// shows what was last saved.
		if (TabControl1.SelectedIndex == 1)
		{
			if (System.IO.File.Exists(My.MySettings.Default.DataPath + "Notes\\" + LblAcno.Text.Trim()))
				RichTextBox1.LoadFile(My.MySettings.Default.DataPath + "Notes\\" + LblAcno.Text.Trim());
		}
	}

	private void SeizingVoucherToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// The dialog's result is not acted on here.
		var fobj = new Seizing("", LblAcno.Text);
		if (fobj.ShowDialog() == DialogResult.OK)
		{
		}
	}

	private void ContinueFinanceToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// After an OK, EmiAmtLoad refreshes the amounts rather than the whole sheet.
		var fobj = new EmiContinue("", LblAcno.Text);
		if (fobj.ShowDialog() == DialogResult.OK)
			EmiAmtLoad();
	}

	private void ReAgreementToolStripMenuItem1_Click(object sender, EventArgs e)
	{
		var fobj = new ReAgreement("", LblAcno.Text);
		if (fobj.ShowDialog() == DialogResult.OK)
			LoadEmiSheet();
	}

	private void ToolStripButton9_Click(object sender, EventArgs e)
	{
		var obj = new DaldeTo.AccountLedger(LblAcno.Text)
		{
			TopLevel = true,
			TopMost = false
		};
		obj.Show();
	}

	private void SezingInfoToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// The second argument picks the voucher kind: 0 here for seizing, 1 from the continue item
		// and 2 from the re-agreement item below.
		var objFr = new DaldeTo.FinVchReport(LblAcno.Text, 0)
		{
			TopLevel = true,
			TopMost = false
		};
		objFr.Show();
	}

	private void ReAgreementInfoToolStripMenuItem_Click(object sender, EventArgs e)
	{
		var objFr = new DaldeTo.FinVchReport(LblAcno.Text, 2)
		{
			TopLevel = true,
			TopMost = false
		};
		objFr.Show();
	}

	private void ContinueToolStripMenuItem_Click(object sender, EventArgs e)
	{
		var objFr = new DaldeTo.FinVchReport(LblAcno.Text, 1)
		{
			TopLevel = true,
			TopMost = false
		};
		objFr.Show();
	}

	private void ToolStripButton4_Click(object sender, EventArgs e)
	{
		// The foreclosure window opens modeless and receives the figures as they stand when the
		// button is clicked.
		var obj = new DaldeTo.ForeCloser
		{
			TopLevel = true,
			TopMost = false,
			Finance = FinanceCal.LoanAmt,
			TotalReceived = FinanceCal.ReceiveEmi,
			TotalHandloan = TotalHandloan,
			CMonths = FinanceCal.MonthPassed
		};
		obj.Show();
	}

	private void BtnSave_Click(object sender, EventArgs e)
	{
		var objSave = new Rtawork(0.ToString(), Conversions.ToString(LblVehicleno.Tag));
		objSave.Show();
	}

	private void TabPage4_Enter(object sender, EventArgs e)
	{
		ExgridTaskLoad();
	}

	public void ExgridTaskLoad()
	{
		// Lists the tasks whose VEHICLE equals LblVehicleno.Tag, with quotes doubled; column 0
		// holds the ID that ExgridTaskDbl reads.
		ExgridTask.DataSource = DbConnectSqlClient.Getrecord("SELECT ID, TDATE,TITLE,WTASK,FSTATUS,FCLOSE,USERID   FROM WTASK WHERE VEHICLE = '" + LblVehicleno.Tag.ToString().Replace("'", "''") + "'");
	}

	private void ExgridTaskDbl()
	{
		// Opens the focused row's ID from cell 0 and refills the list only after an OK.
		var objWT = new Rtawork(ExgridTask.Items.get_CellValue(ExgridTask.Items.FocusItem, 0).ToString(), "");
		if (objWT.ShowDialog() == DialogResult.OK)
			ExgridTaskLoad();
	}

	private void SelectLettersToolStripMenuItem_Click(object sender, EventArgs e)
	{
		var frm = new SearchRecord("LETTER", "")
		{
			SelectOnly = 1
		};
		if (frm.ShowDialog() == DialogResult.OK)
		{
			var dtl = DbConnectSqlClient.Getrecord("select * from letter where id = " + frm.SelectedSno);
			foreach (DataRow ldr in dtl.Rows)
			{
				var ltter = new RichTextBox()
				{
					Rtf = ldr["Letter"].ToString().Replace("\\\\", "\\")
				};
				// ReplaceLetter fills the letter from FinanceCal's data set; the result is written
				// to Letter.rtf in the temp folder and opened with the shell's program for that
				// file type.
				FinanceCalculation.ReplaceLetter(ref ltter, FinanceCal.GetDataSet);
				ltter.SaveFile(System.IO.Path.GetTempPath() + "Letter.rtf");
				ProjectFunction.ShellExecute(System.IO.Path.GetTempPath() + "Letter.rtf");
			}
		}
	}

	private void EmiEntriesToolStripMenuItem_Click(object sender, EventArgs e)
	{
		var objFr = new DaldeTo.Report("select * from vvoucher where acno = '" + LblAcno.Text.Replace("'", "''") + "' ORDER BY vdate", false, "");
		objFr.Show();
	}

	private void IconButton2_Click(object sender, EventArgs e)
	{
		// Nothing is built unless a rate above zero is entered.
		if (TxtIRR.Value > 0)
		{
			// make grid
			{
				ExgridIrr.BeginUpdate();
				ExgridIrr.ColumnAutoResize = false;
				ExgridIrr.SortOnClick = selrebex.EXGRIDLib.SortOnClickEnum.exNoSort;
				var columns = ExgridIrr.Columns;
				columns.Clear();
				columns.Add("Opening Principal").Width = 80;
				columns.Add("Receive Date").Width = 80;
				columns.Add("Receive Amount").Width = 80;
				columns.Add("Intrest").Width = 80;
				columns.Add("CL.Principal").Width = 80;
				columns.Add("Rate").Width = 80;
			}

			decimal FinIntrest;
			decimal MonthIntrest;
			decimal MIntrestRate;
			decimal RPinciple;
			decimal InterestPer30day;
			decimal CPincilpe;
			InterestPer30day = 0M;
			FinIntrest = 0M;
			MonthIntrest = 0M;
			// make First Row Value
			MIntrestRate = Math.Round(TxtIRR.Value / 12M, 2);
			RPinciple = default;
			// The first row is the loan amount on the agreement date, with nothing received and no
			// interest.
			RPinciple = LoanAmount;
			var item = ExgridIrr.Items;
			var itm = item.AddItem("");
			item.set_CellValue(itm, 0, RPinciple);
			item.set_CellValue(itm, 1, Agdate);
			item.set_CellValue(itm, 2, 0);
			item.set_CellValue(itm, 3, 0);
			item.set_CellValue(itm, 4, RPinciple);
			item.set_CellValue(itm, 5, MIntrestRate.ToString() + " %");
			item = null;
			// Each voucher counts iamt plus spayment with nulls as zero; only vouchers with a
			// positive sum are taken, in date order.
			var TbIrr = DbConnectSqlClient.Getrecord("Select vdate,isnull(iamt,0)+isnull(spayment,0) as iamt from vvoucher where acno = '" + LblAcno.Text.Replace("'", "''") + "' AND isnull(iamt,0)+isnull(spayment,0) > 0 order by vdate");
			var CrDate = Agdate;
			decimal Ramount = default;
			int DaysPassed;
			foreach (DataRow ldr in TbIrr.Rows)
			{
				Ramount = (decimal)Conversion.Val(ldr["iamt"].ToString());
				DaysPassed = Conversions.ToInteger(DateAndTime.DateDiff(DateInterval.Day, CrDate, Conversions.ToDate(ldr["vdate"]), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1));
				CrDate = Conversions.ToDate(ldr["vdate"]);
				// Interest uses a 30-day month for the days since the previous date, rounded to
				// whole units: 100000 at 1.5 over 30 days gives 1500, and with 5000 received the
				// closing principal is 96500, which opens the next row.
				InterestPer30day = Math.Round(RPinciple * MIntrestRate / 100M / 30M * DaysPassed, 0);
				CPincilpe = RPinciple;
				RPinciple = Math.Round(RPinciple + InterestPer30day - Ramount, 0);
				FinIntrest = Math.Round(FinIntrest + InterestPer30day, 2);
				item = ExgridIrr.Items;
				itm = item.AddItem("");
				item.set_CellValue(itm, 0, CPincilpe);
				item.set_CellValue(itm, 1, CrDate);
				item.set_CellValue(itm, 2, Ramount);
				item.set_CellValue(itm, 3, InterestPer30day);
				item.set_CellValue(itm, 4, RPinciple);
				item.set_CellValue(itm, 5, MIntrestRate.ToString() + " %");
				item = null;
			}

			Ramount = 0M;
			// A final row carries interest from the last receipt to DtpIrr with nothing received;
			// a DtpIrr before that receipt gives negative days and so negative interest.
			DaysPassed = Conversions.ToInteger(DateAndTime.DateDiff(DateInterval.Day, CrDate, DtpIrr.Value, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1));
			CrDate = DtpIrr.Value;
			InterestPer30day = Math.Round(RPinciple * MIntrestRate / 100M / 30M * DaysPassed, 0);
			CPincilpe = RPinciple;
			RPinciple = Math.Round(RPinciple + InterestPer30day - Ramount, 0);
			FinIntrest = Math.Round(FinIntrest + InterestPer30day, 2);
			item = ExgridIrr.Items;
			itm = item.AddItem("");
			item.set_CellValue(itm, 0, CPincilpe);
			item.set_CellValue(itm, 1, CrDate);
			item.set_CellValue(itm, 2, Ramount);
			item.set_CellValue(itm, 3, InterestPer30day);
			item.set_CellValue(itm, 4, RPinciple);
			item.set_CellValue(itm, 5, MIntrestRate.ToString() + " %");
			itm = item.AddItem("");
			// After a blank row, an HTML row shows the closing principal as the total payable.
			itm = item.AddItem("Total Payable is :<b> " + RPinciple.ToString() + "</b>");
			item.set_ItemDivider(itm, 0);
			item.set_ItemHeight(itm, 90);
			item.set_CellValueFormat(itm, 0, selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
			item.set_CellSingleLine(itm, 0, false);
			item.set_CellFont(itm, 0, ExgridIrr.Font);
			item = null;
			ExgridIrr.EndUpdate();
		}
	}

	private void CheckEntriesToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// SaveAllEmiinAc runs only after a Yes, for this account with VchId 0.
		if (Interaction.MsgBox("Do you want to Delete and Re-Enter all Entries ?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
		{
			var objFinSeize = new LorveVio.CustomFunction.FinanceFunction { Acno = LblAcno.Text, VchId = 0 };
			objFinSeize.SaveAllEmiinAc();
		}
	}
}
