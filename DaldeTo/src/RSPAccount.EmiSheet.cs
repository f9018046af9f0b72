using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace DaldeTo
{
	public partial class RSPAccount : global::System.Windows.Forms.Form
	{
		public void LoadEmiSheet()
		{
			FinanceCal.GetDataSet.Tables.Clear();
			LblVehicleno.Tag = "";
			FinanceCal.Acno = LblAcno.Text;
			checked
			{
				FinanceCal.FillCustomerDataset();
				global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
				if (FinanceCal.GetDataSet.Tables["vaccount"].Rows.Count > 0)
				{
					try
					{
						enumerator = FinanceCal.GetDataSet.Tables["vaccount"].Rows.GetEnumerator();
						while (enumerator.MoveNext())
						{
							global::System.Data.DataRow row = (global::System.Data.DataRow)enumerator.Current;
							FMethod = (int)Math.Round(Conversion.Val(row["method"].ToString()));
							LblVehicleno.Tag = VehicleNo = row["vehicle"].ToString();
							BorrowerToolStripMenuItem.Tag = HirerNo = row["baddress"].ToString();
							Gurantor1ToolStripMenuItem.Tag = G1 = row["gurantor"].ToString();
							Gurantor2ToolStripMenuItem.Tag = G2 = row["gurantor2"].ToString();
							CmbSeized.SelectedIndex = (int)Math.Round(Conversion.Val(row["seized"].ToString()));
							if (Conversions.ToBoolean(row["aclosed"]))
							{
								Label9.BackColor = global::System.Drawing.Color.Red;
								Label9.ForeColor = global::System.Drawing.Color.White;
								Label9.Text = "A/c Closed";
							}
							else
							{
								Label9.BackColor = global::System.Drawing.Color.Transparent;
								Label9.ForeColor = global::System.Drawing.Color.DarkGray;
								Label9.Text = "Active";
							}
							if (string.IsNullOrEmpty(row["baddress"].ToString()))
							{
								PictureBox1.ImageLocation = "";
							}
							else
							{
								PictureBox1.ImageLocation = My.MySettingsProperty.Settings.PhotoPath + "P1" + row["baddress"].ToString();
							}
							if (string.IsNullOrEmpty(row["gurantor"].ToString()))
							{
								PictureBox2.ImageLocation = "";
							}
							else
							{
								PictureBox2.ImageLocation = My.MySettingsProperty.Settings.PhotoPath + "P1" + row["gurantor"].ToString();
							}
							LblVname.Text = row["vname"].ToString();
							TxtRemark.Text = row["remark"].ToString();
							LblContract.Text = row["contract"].ToString();
							LblFolio.Text = "Folio No.: " + row["foliono"].ToString();
							LblOD.Text = "OD @ : " + row["dueint"].ToString();
							LblAgdt.Text = "Agreement Dt.: " + DateTime.Parse(row["agdate"].ToString()).ToString("dd/MM/yyyy");
							Agdate = DateTime.Parse(row["agdate"].ToString());
							lblFinance.Text = "Loan Amount : " + row["finance"].ToString();
							LoanAmount = (int)Math.Round(Conversion.Val(row["finance"].ToString()));
							LblTenur.Text = "Tenure : " + (Conversion.Val(row["month1"].ToString()) + Conversion.Val(row["month2"].ToString()) + Conversion.Val(row["month3"].ToString())).ToString() + " X " + Conversions.ToString(Conversion.Val(row["ins1"].ToString()));
							if (row["timeupto"].ToString().Length > 0)
							{
								DtpTimeGiven.Value = DateTime.Parse(row["timeupto"].ToString());
							}
							else
							{
								DtpTimeGiven.Text = "";
							}
							if (!string.IsNullOrEmpty(row["shop"].ToString()))
							{
								LblDealer.Text = row["shop"].ToString();
								GBDealer.Visible = true;
							}
							else
							{
								GBDealer.Visible = false;
							}
							double[] schedule = new double[(int)Math.Round(Conversion.Val(row["month1"].ToString()) + Conversion.Val(row["month2"].ToString()) + Conversion.Val(row["month3"].ToString()) + 1.0) + 1];
							schedule[0] = Conversion.Val(row["finance"].ToString()) * -1.0;
							int firstMonths = (int)Math.Round(Conversion.Val(row["month1"].ToString()));
							for (int month = 1; month <= firstMonths; month++)
							{
								if (Conversion.Val(row["ins1"].ToString()) > 0.0)
								{
									schedule[month] = Conversion.Val(row["ins1"].ToString());
								}
							}
							int secondMonths = (int)Math.Round(Conversion.Val(row["month2"].ToString()));
							for (int month = 1; month <= secondMonths; month++)
							{
								if (Conversion.Val(row["ins2"].ToString()) > 0.0)
								{
									schedule[(int)Math.Round((double)month + Conversion.Val(row["month1"].ToString()))] = Conversion.Val(row["ins2"].ToString());
								}
							}
							int thirdMonths = (int)Math.Round(Conversion.Val(row["month3"].ToString()));
							for (int month = 1; month <= thirdMonths; month++)
							{
								if (Conversion.Val(row["ins3"].ToString()) > 0.0)
								{
									schedule[(int)Math.Round((double)month + Conversion.Val(row["month2"].ToString()) + Conversion.Val(row["month1"].ToString()))] = Conversion.Val(row["ins3"].ToString());
								}
							}
						}
					}
					finally
					{
						if (enumerator is global::System.IDisposable)
						{
							(enumerator as global::System.IDisposable).Dispose();
						}
					}
				}
				Vehicleinfo();
				BeginInvoke(new global::System.Action(Borrower));
			}
		}

		public void Borrower()
		{
			global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
			checked
			{
				if (FinanceCal.GetDataSet.Tables["hirer"].Rows.Count > 0)
				{
					GroupBox1.Visible = true;
					try
					{
						enumerator = FinanceCal.GetDataSet.Tables["hirer"].Rows.GetEnumerator();
						while (enumerator.MoveNext())
						{
							global::System.Data.DataRow row = (global::System.Data.DataRow)enumerator.Current;
							LblHirerName.Text = (row["aname"].ToString() + " " + row["so"].ToString() + " " + row["father"].ToString()).ToUpper();
							LblHirerMobile.Text = row["mobile"].ToString();
							if (!string.IsNullOrEmpty(row["ph1"].ToString()))
							{
								LblHirerMobile.Text = LblHirerMobile.Text + " , " + row["ph1"].ToString();
							}
							if (!string.IsNullOrEmpty(row["ph2"].ToString()))
							{
								LblHirerMobile.Text = LblHirerMobile.Text + " , " + row["ph2"].ToString();
							}
							if (Conversion.Val(row["blacklist"].ToString()) == 1.0)
							{
								LblHirerName.BackColor = global::System.Drawing.Color.Red;
							}
							else
							{
								LblHirerName.BackColor = global::System.Drawing.Color.Transparent;
							}
						}
					}
					finally
					{
						if (enumerator is global::System.IDisposable)
						{
							(enumerator as global::System.IDisposable).Dispose();
						}
					}
				}
				else
				{
					LblHirerName.Text = "";
					LblHirerMobile.Text = "";
					GroupBox1.Visible = false;
					PictureBox1.ImageLocation = "";
				}
			}
		}

		public void Vehicleinfo()
		{
			OwnerName = "";
			LblVehicleNote.Text = "";
			LblModel.Text = "";
			Label4.Text = "";
			LblVehicleno.Text = "";
			GroupBox1.Visible = false;
			global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
			checked
			{
				if (FinanceCal.GetDataSet.Tables["vehicle"].Columns.Count > 0)
				{
					GroupBox1.Visible = true;
					try
					{
						enumerator = FinanceCal.GetDataSet.Tables["vehicle"].Rows.GetEnumerator();
						while (enumerator.MoveNext())
						{
							global::System.Data.DataRow row = (global::System.Data.DataRow)enumerator.Current;
							OwnerName = row["owner"].ToString();
							LblVehicleno.Text = row["vehicle_no"].ToString();
							LblRCPaper.Text = row["rc"].ToString();
							LblPCPaper.Text = row["pc"].ToString();
							LblICPaper.Text = row["ic"].ToString();
							LblFCPaper.Text = row["fc"].ToString();
							LblPCExp.Text = row["dtpermit"].ToString();
							LblFCExp.Text = row["dtfitness"].ToString();
							LblICExp.Text = row["icdt"].ToString();
							LblVehicleNote.Text = row["note1"].ToString();
							LblModel.Text = "Type :" + row["vname"].ToString() + " / " + row["model"].ToString();
							Label4.Text = ProjectFunction.ProperCase(row["aname"].ToString().ToCharArray());
							if (LblVehicleNote.Text.Length == 0)
							{
								GBVehicle.Visible = false;
							}
							else
							{
								GBVehicle.Visible = true;
							}
						}
					}
					finally
					{
						if (enumerator is global::System.IDisposable)
						{
							(enumerator as global::System.IDisposable).Dispose();
						}
					}
				}
			}
		}

		public void FixedEmi()
		{
			FinanceCal.Acno = LblAcno.Text;
			FinanceCal.Caldate = DateTime.Now;
			global::System.Data.DataTable emiTable = FinanceCal.EmiSheet();
			LblDueUpto.Text = FinanceCal.Dues.ToString() + " Due Upto " + FinanceCal.DueUPto.ToString();
			if (emiTable.Rows.Count > 0)
			{
				checked
				{
					int parentItem = Exgrid1.Items.AddItem("Fixed Bal : ");
					global::selrebex.EXGRIDLib.Items items = Exgrid1.Items;
					items.set_CellMerge(parentItem, 0, 1);
					items.set_CellData(parentItem, 0, "MTOTAL");
					items.set_SelectableItem(parentItem, true);
					int headerItem = items.InsertItem(parentItem, "", "");
					items.set_ItemBackColor(headerItem, global::System.Drawing.Color.DimGray);
					items.set_ItemForeColor(headerItem, global::System.Drawing.Color.White);
					items.set_ItemHeight(headerItem, 30);
					items.set_ItemBold(headerItem, true);
					items.set_CellValue(headerItem, 0, "Srno");
					items.set_CellValue(headerItem, 1, "EMI<BR>Amt");
					items.set_CellValueFormat(headerItem, 1, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 1, false);
					items.set_CellValue(headerItem, 2, "EMI<BR>Date");
					items.set_CellValueFormat(headerItem, 2, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 2, false);
					items.set_CellValue(headerItem, 3, "Receive<BR>Amount");
					items.set_CellValueFormat(headerItem, 3, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 3, false);
					items.set_CellValue(headerItem, 4, "Receive<BR>Date");
					items.set_CellValueFormat(headerItem, 4, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 4, false);
					items.set_CellValue(headerItem, 5, "Int.<BR>Paid");
					items.set_CellValueFormat(headerItem, 5, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 5, false);
					items.set_CellValue(headerItem, 6, "Late<BR>Days");
					items.set_CellValueFormat(headerItem, 6, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 6, false);
					items.set_CellValue(headerItem, 7, "Due<BR>Int");
					items.set_CellValueFormat(headerItem, 7, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 7, false);
					items.set_CellValue(headerItem, 8, "On<BR>Int");
					items.set_CellValueFormat(headerItem, 8, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 8, false);
					items.set_CellValue(headerItem, 9, "Recd<BR>O.D");
					items.set_CellValueFormat(headerItem, 9, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 9, false);
					items.set_CellValue(headerItem, 10, "Mode");
					items.set_CellValue(headerItem, 11, "Chq<BR>No.");
					items.set_CellValueFormat(headerItem, 11, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 11, false);
					items.set_CellValue(headerItem, 12, "Rcpt<BR>No");
					items.set_CellValueFormat(headerItem, 12, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellSingleLine(headerItem, 12, false);
					items.set_SelectableItem(headerItem, false);
					int totalEmi = 0;
					int totalReceived = 0;
					int totalDueInt = 0;
					int totalReceivedInt = 0;
					global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
					try
					{
						enumerator = emiTable.Rows.GetEnumerator();
						while (enumerator.MoveNext())
						{
							global::System.Data.DataRow row = (global::System.Data.DataRow)enumerator.Current;
							totalEmi = (int)Math.Round((double)totalEmi + Conversion.Val(row["EMIAMT"].ToString()));
							totalReceived = (int)Math.Round((double)totalReceived + Conversion.Val(row["ReceiveEmi"].ToString()));
							totalDueInt = (int)Math.Round((double)totalDueInt + Conversion.Val(row["dueint"].ToString()));
							totalReceivedInt = (int)Math.Round((double)totalReceivedInt + Conversion.Val(row["Receiveint"].ToString()));
							int rowItem = items.InsertItem(parentItem, "", "");
							if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectLessEqual(row["EMIDT"], DateTime.Now, false), Operators.CompareObjectEqual(Conversion.Val(row["receiveemi"].ToString()), 0, false))))
							{
								items.set_ItemBackColor(rowItem, global::System.Drawing.Color.LemonChiffon);
							}
							else if (Conversion.Val(row["sno1"].ToString()) % 2.0 != 0.0)
							{
								items.set_ItemBackColor(rowItem, global::System.Drawing.Color.White);
							}
							else
							{
								items.set_ItemBackColor(rowItem, global::System.Drawing.Color.LightGray);
							}
							items.set_CellValue(rowItem, 0, row["sno"].ToString());
							items.set_CellData(rowItem, 0, "VOUCHER");
							items.set_ItemHeight(rowItem, 20);
							if (Conversion.Val(row["aclose"].ToString()) == 1.0)
							{
								items.set_ItemBackColor(rowItem, global::System.Drawing.Color.AntiqueWhite);
							}
							if (Conversion.Val(row["FCONTINUE"].ToString()) > 0.0)
							{
								items.set_CellValueFormat(rowItem, 0, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
								items.set_CellValue(rowItem, 0, items.get_CellCaption(rowItem, 0).ToString() + "<fgcolor=FF0000><sha FFFFFF;2>" + row["FCONTINUE"].ToString() + "</sha></fgcolor>");
							}
							items.set_CellValue(rowItem, 1, Conversion.Val(row["emiamt"].ToString()));
							items.set_CellBold(rowItem, 1, true);
							if (row["emidate"].ToString().Length > 4)
							{
								items.set_CellValue(rowItem, 2, DateTime.Parse(row["emidate"].ToString()));
							}
							items.set_CellBold(rowItem, 2, true);
							items.set_CellValue(rowItem, 3, Conversion.Val(row["receiveemi"].ToString()));
							items.set_CellBold(rowItem, 3, true);
							if (row["receivedt"].ToString().Length > 0)
							{
								items.set_CellValue(rowItem, 4, DateTime.Parse(row["receivedt"].ToString()));
							}
							items.set_CellBold(rowItem, 4, true);
							items.set_CellHasCheckBox(rowItem, 5, true);
							items.set_CellState(rowItem, 5, (int)Math.Round(Conversion.Val(row["ipaid"].ToString())));
							items.set_CellEnabled(rowItem, 5, false);
							items.set_CellValue(rowItem, 6, Interaction.IIf(Conversion.Val(row["days"].ToString()) == 0.0, "", Conversion.Val(row["days"].ToString())));
							items.set_CellValue(rowItem, 7, Interaction.IIf(Conversion.Val(row["dueint"].ToString()) == 0.0, "", Conversion.Val(row["dueint"].ToString())));
							items.set_CellValue(rowItem, 9, Interaction.IIf(Conversion.Val(row["Receiveint"].ToString()) == 0.0, "", Conversion.Val(row["Receiveint"].ToString())));
							items.set_CellValue(rowItem, 10, row["Mode"].ToString());
							items.set_CellValue(rowItem, 12, row["vchno"].ToString());
							items.set_CellData(rowItem, 1, row["vchno"].ToString());
							items.set_CellHAlignment(rowItem, 6, global::selrebex.EXGRIDLib.AlignmentEnum.CenterAlignment);
							items.set_CellHAlignment(rowItem, 3, global::selrebex.EXGRIDLib.AlignmentEnum.CenterAlignment);
							items.set_CellHAlignment(rowItem, 7, global::selrebex.EXGRIDLib.AlignmentEnum.CenterAlignment);
							items.set_CellHAlignment(rowItem, 8, global::selrebex.EXGRIDLib.AlignmentEnum.CenterAlignment);
							items.set_CellHAlignment(rowItem, 9, global::selrebex.EXGRIDLib.AlignmentEnum.CenterAlignment);
							items.set_CellHAlignment(rowItem, 4, global::selrebex.EXGRIDLib.AlignmentEnum.CenterAlignment);
						}
					}
					finally
					{
						if (enumerator is global::System.IDisposable)
						{
							(enumerator as global::System.IDisposable).Dispose();
						}
					}
					global::selrebex.EXGRIDLib.Columns columns = Exgrid1.Columns;
					columns[1].WidthAutoResize = true;
					columns[2].WidthAutoResize = true;
					columns[3].WidthAutoResize = true;
					columns[4].WidthAutoResize = true;
					columns[5].WidthAutoResize = true;
					int summaryItem = items.InsertItem(parentItem, "", "");
					items.set_ItemBackColor(summaryItem, global::System.Drawing.Color.DarkCyan);
					items.set_ItemForeColor(summaryItem, global::System.Drawing.Color.White);
					items.set_ItemBold(summaryItem, true);
					items.set_CellValue(summaryItem, 1, totalEmi);
					items.set_CellValue(summaryItem, 3, totalReceived);
					items.set_CellValue(summaryItem, 7, totalDueInt);
					items.set_CellValue(summaryItem, 8, 0);
					items.set_CellValue(summaryItem, 9, totalReceivedInt);
					summaryItem = items.InsertItem(parentItem, "", "");
					items.set_ItemBackColor(summaryItem, global::System.Drawing.Color.DimGray);
					items.set_ItemForeColor(summaryItem, global::System.Drawing.Color.Wheat);
					items.set_ItemBold(summaryItem, true);
					items.set_CellValue(summaryItem, 1, "BALANCE:");
					items.set_CellMerge(summaryItem, 1, 2);
					items.set_CellValue(summaryItem, 3, totalEmi - totalReceived);
					items.set_CellValue(summaryItem, 7, "BAL INT:");
					items.set_CellValue(summaryItem, 8, totalDueInt - totalReceivedInt);
					summaryItem = items.InsertItem(parentItem, "", "");
					items.set_ItemBackColor(summaryItem, global::System.Drawing.Color.DarkGray);
					items.set_ItemForeColor(summaryItem, global::System.Drawing.Color.DarkRed);
					items.set_ItemBold(summaryItem, true);
					items.set_CellValue(summaryItem, 1, "RECEIVABLE: ");
					items.set_CellSingleLine(summaryItem, 1, false);
					items.set_CellMerge(summaryItem, 1, 2);
					items.set_CellValue(summaryItem, 3, totalEmi - totalReceived + (totalDueInt - totalReceivedInt));
					items.set_CellValue(parentItem, 2, totalEmi - totalReceived + (totalDueInt - totalReceivedInt));
					items.set_ExpandItem(parentItem, true);
				}
			}
		}

		public void DiminisingEmi()
		{
			FinanceCal.Acno = LblAcno.Text;
			FinanceCal.Caldate = DateTime.Now;
			global::System.Data.DataTable ledgerTable = FinanceCal.Diminising(0);
			if (ledgerTable.Rows.Count > 0)
			{
				global::selrebex.EXGRIDLib.Items items = Exgrid1.Items;
				int parentItem = items.AddItem("Diminising Bal : ");
				items.set_CellMerge(parentItem, 0, 1);
				items.set_SelectableItem(parentItem, true);
				int rowItem = items.InsertItem(parentItem, "", "");
				items.set_ItemBackColor(rowItem, global::System.Drawing.Color.DarkGray);
				items.set_ItemForeColor(rowItem, global::System.Drawing.Color.Black);
				items.set_ItemHeight(rowItem, 25);
				items.set_ItemBold(rowItem, true);
				checked
				{
					items.set_CellValue(rowItem, 1, "DATE");
					items.set_CellValue(rowItem, 2, "Particular");
					items.set_CellValue(rowItem, 5, "Debit");
					items.set_CellValueFormat(rowItem, 5, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellValue(rowItem, 6, "Credit");
					items.set_CellValueFormat(rowItem, 6, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellValueFormat(rowItem, 7, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellValue(rowItem, 7, "Balance");
					items.set_CellValueFormat(rowItem, 8, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellValue(rowItem, 8, "Mode");
					items.set_CellValue(rowItem, 9, "Vch<BR>No.");
					items.set_CellValueFormat(rowItem, 9, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_CellValue(rowItem, 10, "Rcpt<BR>No");
					items.set_CellValueFormat(rowItem, 10, global::selrebex.EXGRIDLib.ValueFormatEnum.exHTML);
					items.set_SelectableItem(rowItem, false);
					items.set_CellMerge(rowItem, 2, 3);
					items.set_CellMerge(rowItem, 2, 4);
					items.set_ExpandItem(parentItem, true);
					TotalDiminising = 0;
					global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
					try
					{
						enumerator = ledgerTable.Rows.GetEnumerator();
						while (enumerator.MoveNext())
						{
							global::System.Data.DataRow row = (global::System.Data.DataRow)enumerator.Current;
							rowItem = items.InsertItem(parentItem, "", "");
							if (string.IsNullOrEmpty(row["date"].ToString()))
							{
								items.set_ItemBold(rowItem, false);
							}
							else
							{
								items.set_ItemBold(rowItem, true);
							}
							items.set_CellValue(rowItem, 1, row["date"].ToString());
							items.set_CellData(rowItem, 0, row["OPENFORM"].ToString());
							items.set_CellData(rowItem, 1, row["vchno"].ToString());
							items.set_CellValue(rowItem, 2, row["particular"].ToString());
							items.set_CellValue(rowItem, 5, row["debit"].ToString());
							items.set_CellValue(rowItem, 6, row["credit"].ToString());
							items.set_CellValue(rowItem, 7, row["balance"].ToString());
							TotalDiminising = (int)Math.Round(Conversion.Val(row["balance"].ToString()));
							items.set_CellValue(rowItem, 8, row["MODE"].ToString());
							items.set_CellValue(rowItem, 9, row["VCHNO"].ToString());
							items.set_CellMerge(rowItem, 2, 3);
							items.set_CellMerge(rowItem, 2, 4);
						}
					}
					finally
					{
						if (enumerator is global::System.IDisposable)
						{
							(enumerator as global::System.IDisposable).Dispose();
						}
					}
					items.InsertItem(parentItem, "", "");
					items.set_CellValue(parentItem, 2, TotalDiminising);
				}
			}
		}

		public void EmiAmtLoad()
		{
			Exgrid1.BeginUpdate();
			global::selrebex.EXGRIDLib.exgrid exgrid = Exgrid1;
			((global::System.Collections.CollectionBase)exgrid.Columns).Clear();
			exgrid.ColumnAutoResize = false;
			exgrid.LinesAtRoot = global::selrebex.EXGRIDLib.LinesAtRootEnum.exGroupLinesAtRoot;
			global::selrebex.EXGRIDLib.Columns columns = exgrid.Columns;
			checked
			{
				int missingColumns = 13 - ((global::System.Collections.CollectionBase)columns).Count;
				for (int i = 1; i <= missingColumns; i++)
				{
					columns.Add("");
				}
				if (FMethod == 0)
				{
					FixedEmi();
				}
				if (FMethod == 1)
				{
					DiminisingEmi();
				}
				if (FMethod == 2)
				{
					FixedEmi();
				}
				Exgrid1.EndUpdate();
			}
		}

		private void SplitContainer1_SplitterMoved(object sender, global::System.Windows.Forms.SplitterEventArgs e)
		{
			Panel1.Width = SplitContainer1.Panel1.Width;
		}

		private void ExgridDbl()
		{
			global::selrebex.EXGRIDLib.exgrid exgrid = Exgrid1;
			global::selrebex.EXGRIDLib.Items items = exgrid.Items;
			if (Operators.CompareString(items.get_CellData(items.FocusItem, 0).ToString(), "HANDLOANPAYMENT", false) == 0)
			{
				global::DaldeTo.HandloanPayment handloanPayment = new global::DaldeTo.HandloanPayment(Conversions.ToString(items.get_CellData(items.FocusItem, 1)), LblAcno.Text)
				{
					TopLevel = true,
					TopMost = false
				};
				if (handloanPayment.ShowDialog() == global::System.Windows.Forms.DialogResult.OK)
				{
					EmiAmtLoad();
				}
			}
			else if (Operators.CompareString(items.get_CellData(items.FocusItem, 0).ToString(), "HPCREATE", false) == 0)
			{
				global::DaldeTo.HpCreate hpCreate = new global::DaldeTo.HpCreate(LblAcno.Text)
				{
					TopLevel = true,
					TopMost = false
				};
				if (hpCreate.ShowDialog() == global::System.Windows.Forms.DialogResult.OK)
				{
					EmiAmtLoad();
				}
			}
			else if (Operators.CompareString(items.get_CellData(items.FocusItem, 0).ToString(), "VOUCHER", false) == 0)
			{
				global::DaldeTo.EmiReceive emiReceive = new global::DaldeTo.EmiReceive(Conversions.ToString(items.get_CellData(items.FocusItem, 1)), LblAcno.Text)
				{
					TopLevel = true,
					TopMost = false
				};
				if (emiReceive.ShowDialog() == global::System.Windows.Forms.DialogResult.OK)
				{
					EmiAmtLoad();
				}
			}
		}

		private void ToolStripButton1_Click(object sender, global::System.EventArgs e)
		{
			global::DaldeTo.EmiReceive emiReceive = new global::DaldeTo.EmiReceive("", LblAcno.Text)
			{
				TopLevel = true,
				TopMost = false
			};
			emiReceive.Show();
		}

		private void ToolStripButton13_Click(object sender, global::System.EventArgs e)
		{
			LoadEmiSheet();
			EmiAmtLoad();
		}

		private void DateTimePicker1_DragLeave(object sender, global::System.EventArgs e)
		{
			UpdateData("timeupto = '" + DtpTimeGiven.Value.ToString("yyyy-MM-dd") + "'");
		}

		private void VehicleToolStripMenuItem_Click(object sender, global::System.EventArgs e)
		{
			global::DaldeTo.Vehicle vehicle = new global::DaldeTo.Vehicle(Conversions.ToString(LblVehicleno.Tag));
			if (vehicle.ShowDialog() == global::System.Windows.Forms.DialogResult.OK)
			{
				LoadEmiSheet();
			}
		}

		private void AccountToolStripMenuItem_Click(object sender, global::System.EventArgs e)
		{
			global::DaldeTo.HpCreate hpCreate = new global::DaldeTo.HpCreate(LblAcno.Text);
			if (hpCreate.ShowDialog() == global::System.Windows.Forms.DialogResult.OK)
			{
				LoadEmiSheet();
			}
		}

		private void CmbSeized_SelectedIndexChanged(object sender, global::System.EventArgs e)
		{
			UpdateData("seized = " + CmbSeized.SelectedIndex);
		}

		private void Label9_Click(object sender, global::System.EventArgs e)
		{
			if (Label9.BackColor == global::System.Drawing.Color.Red)
			{
				Label9.BackColor = global::System.Drawing.Color.Transparent;
				Label9.ForeColor = global::System.Drawing.Color.DarkGray;
				Label9.Text = "Active";
				UpdateData("aclosed = 0");
			}
			else
			{
				Label9.BackColor = global::System.Drawing.Color.Red;
				Label9.ForeColor = global::System.Drawing.Color.AntiqueWhite;
				UpdateData("aclosed = 1");
				Label9.Text = "A/c Closed";
			}
		}
	}
}
