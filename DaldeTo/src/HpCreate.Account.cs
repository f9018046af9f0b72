/*
 * Creates and edits a vehicle finance account on a form: it fills the controls from the stored
 * account, keeps the charges, EMI and IRR in step as the finance, rate and months change, looks up
 * the vehicle and people from a typed fragment, and saves. Saving fills @-placeholders in SQL
 * templates with control values whose single quotes are doubled, then writes the vaccount row and,
 * when Status is 0, the account ledger row under the same id. For an account not loaded through
 * LoadAccount, PassVchEntries then turns the payment grids into voucher and task rows, deleting
 * that account's earlier ones first. Label58 carries the duplicate-name result from TxtAname_Leave
 * to BtnSave_Click.
 */
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Forms;
using System.Xml;
using Microsoft.Data.SqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using LorveVio;
using LorveVio.CustomFunction;
using FinanceFunction = LorveVio.CustomFunction.FinanceFunction;

namespace DaldeTo
{
    public partial class HpCreate : Form
    {
        /// <summary>
        /// Doubles each single quote so the value can sit inside '...' in the SQL text, e.g. O'Neil
        /// becomes O''Neil. Null passes through, and string.Replace with a null new value deletes
        /// the placeholder, which leaves '' in the statement.
        /// </summary>
        private static string SqlQuoteEscape(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        private void BtnSave_Click(object sender, EventArgs e)
        {
            if (TxtAname.TextLength == 0)
            {
                Interaction.MsgBox("Please Enter Account name First", MsgBoxStyle.ApplicationModal, null);
                TxtAname.Focus();
            }
            else
            {
                // Reruns the duplicate-name check before saving, because the name may have been
                // typed without leaving the box. When the name is taken, that check appends the
                // agreement date to the name and writes a message longer than one character to
                // Label58.
                TxtAname_Leave(sender, e);
                // Label58 holds "*" (length 1) when the name is free, so any longer text means a
                // clash and the save stops here. Clicking Save again rechecks the name that now
                // carries the date suffix.
                if (Label58.Text.Length > 1)
                {
                    return;
                }
                else
                {
                    // Blocks a finance of zero or one smaller than the total payment entered, e.g.
                    // finance 50000 against a payment total of 60000. The single | evaluates both
                    // sides.
                    if (Conversions.ToDecimal(TxtFinance.Value) == 0m | Conversions.ToDecimal(TxtFinance.Value) < Conversions.ToDecimal(TxtTotalPayment.Value))
                    {
                        Interaction.MsgBox("Please Check Finance Amount", MsgBoxStyle.ApplicationModal, null);
                    }
                    else
                    {
                        // Disabled before any database work so a second click cannot start another
                        // save. It is enabled again only on the missing-create-right path, because
                        // every other path closes the form.
                        BtnSave.Enabled = false;
                        string query;
                        // A non-empty TxtID means the account already exists, so it is updated.
                        // The UPDATE has no soldto, solddt, timeupto or seized placeholders, so
                        // the replacements for those below change nothing in it.
                        if (TxtID.TextLength > 0)
                        {
                            query = "UPDATE vaccount SET id = '@id',vname='@aname', vehicle = '@vehicle', baddress = '@baddress', gurantor = '@gurantor1', gurantor2 = '@gurantor2', gurantor3 = '@gurantor3', driver = '@driver',dealer='@dealer' ,\r\n                           agdate = '@agdate', commance = '@commance', ins1 = @ins1 , ins2 = @ins2, ins3 = @ins3, month1 = @month1, month2 = @month2, month3 = @month3, dueint = @dueint, hlint = @hlint, fixint = @fixint,                           \r\n                           remark = '@remark', method = @method, hpadt = '@hpadt', downpay = @downpay ,  finance = @finance , \r\n                           hpc = @hpc , insurance = @insurance, contract = '@contract' , foliono = '@foliono', dimint = @dimint , tic = @tic , mode = '@mode' ,\r\n                           cheques = '@cheques', cdeposit = @cdeposit,cnote='@cnote', transfer = @transfer, skipmnt = @skipmnt,\r\n                           stime=@stime, aclosed = @aclosed,  edate = '@edate', userid = '@userid', RspEmi=@RspEmi,RspSecu=@RspSecu,RspDoc=@RspDoc,status=@status  WHERE ID = '@id' ; ";
                        }
                        else
                        {
                            if (UserRole1.Create)
                            {
                                // The new id is written into TxtID before any placeholder is
                                // filled, so the vaccount row, the account row and the vouchers
                                // from PassVchEntries all share it.
                                TxtID.Text = ProjectFunction.UniqueId();
                                query = "INSERT INTO vaccount (id ,vname,vehicle ,baddress ,gurantor ,gurantor2 ,gurantor3 ,driver , dealer,\r\n                           agdate ,commance ,ins1 ,ins2 ,ins3 ,month1 ,month2 ,month3 ,dueint ,hlint ,fixint ,remark , method , hpadt, downpay , finance,\r\n                           hpc , insurance, contract, foliono, dimint  , tic, mode , cheques, cdeposit ,cnote,\r\n                           transfer, skipmnt, soldto , solddt,stime, timeupto, seized , aclosed,  edate, userid, RspEmi,RspSecu,RspDoc,status) \r\n                           VALUES ('@id','@aname', '@vehicle', '@baddress', '@gurantor1', '@gurantor2', '@gurantor3', '@driver', '@dealer',\r\n                           '@agdate', '@commance', @ins1 , @ins2, @ins3, @month1, @month2, @month3, @dueint, @hlint, @fixint,                           \r\n                           '@remark', @method, '@hpadt', @downpay ,  @finance ,\r\n                           @hpc , @insurance, '@contract' , '@foliono', @dimint , @tic , '@mode' ,\r\n                           '@cheques', @cdeposit,'@cnote', @transfer, @skipmnt, '@soldto', '@solddt',@stime, '@timeupto', @seized, @aclosed, '@edate', '@userid', @RspEmi,@RspSecu,@RspDoc,@status) ;";
                            }
                            else
                            {
                                DbConnectSqlClient.UserRole.ErrorMsg();
                                BtnSave.Enabled = true;
                                return;
                            }
                        }
                        // Status is numeric and goes in unquoted. From here on the statement is
                        // filled in place; text values pass through SqlQuoteEscape because the
                        // templates wrap them in quotes.
                        query = query.Replace("@status", Status.ToString());
                        query = query.Replace("@id", SqlQuoteEscape(TxtID.Text));
                        query = query.Replace("@aname", SqlQuoteEscape(TxtAname.Text));
                        query = query.Replace("@vehicle", SqlQuoteEscape(Conversions.ToString(TxtVehicle.Tag)));
                        query = query.Replace("@baddress", SqlQuoteEscape(Conversions.ToString(TxtHirer.Tag)));
                        query = query.Replace("@gurantor1", SqlQuoteEscape(Conversions.ToString(TxtG1.Tag)));
                        query = query.Replace("@gurantor2", SqlQuoteEscape(Conversions.ToString(TxtG2.Tag)));
                        query = query.Replace("@gurantor3", SqlQuoteEscape(Conversions.ToString(TxtG3.Tag)));
                        query = query.Replace("@driver", SqlQuoteEscape(Conversions.ToString(TxtDriver.Tag)));
                        query = query.Replace("@dealer", SqlQuoteEscape(Conversions.ToString(CmbDealer.SelectedValue)));
                        // Dates are written as yyyy/MM/dd text inside the quotes of the template.
                        query = query.Replace("@agdate", DtpAgdt.Value.ToString("yyyy/MM/dd"));
                        query = query.Replace("@commance", DtpCommance.Value.ToString("yyyy/MM/dd"));
                        query = query.Replace("@ins1", TxtEmi1.Value.ToString());
                        query = query.Replace("@ins2", TxtEmi2.Value.ToString());
                        query = query.Replace("@ins3", TxtEmi3.Value.ToString());
                        query = query.Replace("@month1", TxtEmiM1.Value.ToString());
                        query = query.Replace("@month2", TxtEmiM2.Value.ToString());
                        query = query.Replace("@month3", TxtEmiM3.Value.ToString());
                        query = query.Replace("@dueint", TxtDueint.Value.ToString());
                        query = query.Replace("@hlint", TxtHLint.Value.ToString());
                        query = query.Replace("@fixint", TxtFixInt.Value.ToString());
                        query = query.Replace("@remark", SqlQuoteEscape(TxtRemark.Text));
                        // The method is stored as the combo index. PassVchEntries and
                        // InstalmentFigures branch on the same index, so the item order in
                        // Cmbmethod must stay stable.
                        query = query.Replace("@method", Cmbmethod.SelectedIndex.ToString());
                        query = query.Replace("@hpadt", DtpVDate.Value.ToString("yyyy/MM/dd"));
                        // A down payment amount is never stored on the account. The fixed 0 here,
                        // and the fixed values for the sold, seized and closed fields, apply to
                        // new rows; aclosed is also in the UPDATE, so an update writes it as 0 as
                        // well.
                        query = query.Replace("@downpay", "0");
                        query = query.Replace("@finance", TxtFinance.Value.ToString());
                        query = query.Replace("@hpc", TxtHpc.Value.ToString());
                        query = query.Replace("@insurance", TxtInsurance.Value.ToString());
                        query = query.Replace("@contract", SqlQuoteEscape(Txtcontract.Text));
                        query = query.Replace("@foliono", SqlQuoteEscape(Txtfoliono.Text));
                        query = query.Replace("@dimint", TxtDimInt.Value.ToString());
                        // Check boxes are stored as 1 or 0.
                        query = query.Replace("@tic", Conversions.ToString(Interaction.IIf(ChkInsurance.Checked, "1", "0")));
                        query = query.Replace("@mode", SqlQuoteEscape(Conversions.ToString(CmbMode.SelectedValue)));
                        query = query.Replace("@cheques", SqlQuoteEscape(TxtCheques.Text));
                        query = query.Replace("@cdeposit", TxtCdeposit.Value.ToString());
                        query = query.Replace("@cnote", SqlQuoteEscape(TxtCNote.Text));
                        query = query.Replace("@transfer", Conversions.ToString(Interaction.IIf(ChkTransfer.Checked, "1", "0")));
                        query = query.Replace("@skipmnt", TxtSkipMnt.Value.ToString());
                        query = query.Replace("@soldto", "");
                        query = query.Replace("@solddt", "");
                        query = query.Replace("@timeupto", "");
                        query = query.Replace("@stime", TxtStime.Value.ToString());
                        query = query.Replace("@seized", "0");
                        query = query.Replace("@aclosed", "0");
                        query = query.Replace("@RspEmi", TxtRspEmi.Value.ToString());
                        query = query.Replace("@RspSecu", TxtTotalSecurity.Value.ToString());
                        query = query.Replace("@RspDoc", TxtTotalDocument.Value.ToString());
                        query = query.Replace("@edate", DateTime.Now.ToString("yyyy/MM/dd"));
                        query = query.Replace("@userid", SqlQuoteEscape(DataAccess.Username));
                        // Only Status 0 also writes the ledger row in account. The existence check
                        // picks INSERT or UPDATE, so saving a loaded account whose ledger row is
                        // missing creates it again.
                        if (Status == 0)
                        {
                            if (DbConnectSqlClient.GetRecordCount("FROM account where id = '" + SqlQuoteEscape(TxtID.Text) + "'") == 0)
                                query = query + " INSERT INTO account (id,company,opening,dc,fgroup, sgroup,aname,UMRN,BACNAME,BIFSC,BACNO,BREFID) VALUES('@id',@cmpid,@opening,@dc,17, @sgroup,'@aname','@UMRN','@BACNAME','@BIFSC','@BACNO','@BREFID') ;";
                            else
                                query = query + "UPDATE account SET  company = @cmpid, opening=@opening,dc=@dc,fgroup = 17, sgroup=@sgroup, aname='@aname', UMRN='@UMRN',BACNAME = '@BACNAME',BIFSC = '@BIFSC',BACNO = '@BACNO',BREFID='@BREFID' Where ID = '@id' ;";
                            // The vaccount part already had its @id and @aname filled, so these
                            // calls change only the newly appended account statement.
                            query = query.Replace("@id", SqlQuoteEscape(TxtID.Text));
                            query = query.Replace("@cmpid", Conversions.ToString(TxtCCode.Tag));
                            query = query.Replace("@sgroup", ExCmbGroup.SelectedValue.ToString());
                            query = query.Replace("@UMRN", SqlQuoteEscape(TxtBankUMRN.Text));
                            query = query.Replace("@BACNAME", SqlQuoteEscape(TxtBankname.Text));
                            query = query.Replace("@BIFSC", SqlQuoteEscape(TxtBankIFSC.Text));
                            query = query.Replace("@BACNO", SqlQuoteEscape(TxtBankAcno.Text));
                            query = query.Replace("@BREFID", SqlQuoteEscape(TxtBankRef.Text));
                            // A DC combo with nothing selected (-1) is stored as 0, the same as
                            // the first item.
                            if (CmbDC.SelectedIndex == -1)
                                query = query.Replace("@dc", "0");
                            else
                                query = query.Replace("@dc", Conversions.ToString(CmbDC.SelectedIndex));
                            query = query.Replace("@opening", TxtOpening.Value.ToString());
                            query = query.Replace("@aname", SqlQuoteEscape(TxtAname.Text));
                            // The vaccount and account statements go to the database together as
                            // one batch.
                            DbConnectSqlClient.ExecuteQuery(query, "Data Saved");
                            // BtnSavePayment becomes visible only when LoadAccount opened an
                            // existing account; such an account saves its payments on its own, so
                            // the vouchers are passed here only for an account created on this
                            // form.
                            if (!BtnSavePayment.Visible)
                                PassVchEntries();
                            // After the save, the advance-EMI check box opens the EMI receipt for
                            // the new id; otherwise ChkShowAc can open the account view. Both are
                            // modal and run before the form closes.
                            if (ChkAdvEmi.Checked)
                            {
                                EmiReceive emiReceive = new EmiReceive("", TxtID.Text);
                                emiReceive.ShowDialog();
                            }
                            else if (ChkShowAc.Checked)
                            {
                                HpAccount hpAccount = new HpAccount(TxtID.Text);
                                hpAccount.ShowDialog();
                            }
                        }
                        else
                        {
                            // A non-zero Status saves only the vaccount row, with no message, and
                            // reports OK to the caller before closing.
                            DbConnectSqlClient.ExecuteQuery(query, "");
                            this.DialogResult = DialogResult.OK;
                        }

                        this.Close();
                    }
                }
            }
        }

        /// <summary>
        /// Shared handler for the rate, finance and months boxes (wired in the constructor). It
        /// acts only when the changed box has focus, so values set in code, such as those in
        /// LoadAccount or Calculation, do not trigger a recompute. Example: finance 100000 at 1.5
        /// over 12 months gives HP charges 100000 × 1.5 / 100 × 12 = 18000.
        /// </summary>
        private void TxtFixInt_ValueChanged(object sender, EventArgs e)
        {
            if (NewLateBinding.LateGet(sender, null, "Focused", new object[0], null, null, null).Equals(true))
            {
                TxtHpc.Value = (TxtFinance.Value * TxtFixInt.Value / 100m) * TxtMonth.Value;
                Calculation();
            }
        }

        private void DtpAgdt_ValueChanged(object sender, EventArgs e)
        {
            // Moves the commencement date one month past the agreement date only while it still
            // shows today's date and advance EMI is off; e.g. agreement on the 15th gives
            // commencement on the 15th of the next month. Comparing the formatted dates ignores
            // the time of day.
            if (Operators.CompareString(DtpCommance.Value.ToString("yyyy/MM/dd"), DateTime.Now.ToString("yyyy/MM/dd"), false) == 0 & !ChkAdvEmi.Checked)
                DtpCommance.Value = DtpAgdt.Value.AddMonths(1);
        }

        private void TxtVehicle_KeyDown(object sender, KeyEventArgs e)
        {
            // Key value 13 is Enter. The typed text is matched anywhere in the vehicle number, and
            // the owner's name comes from ADDRESS through a left join, so a vehicle without an
            // owner still matches.
            if (e.KeyValue == 13)
            {
                DataTable record = DbConnectSqlClient.Getrecord("Select VEHICLE.id,VEHICLE.vehicle_no,VEHICLE.OWNER , ADDRESS.ANAME from vehicle LEFT JOIN ADDRESS ON ADDRESS.ID = VEHICLE.OWNER where VEHICLE.vehicle_no LIKE '%" + SqlQuoteEscape(TxtVehicle.Text) + "%'");
                // Exactly one match fills the vehicle, keeps its id in Tag and shows the owner.
                // The hirer takes the owner only when no hirer has been entered yet.
                if (record.Rows.Count == 1)
                {
                    foreach (DataRow row in record.Rows)
                    {
                        TxtVehicle.Text = row["vehicle_no"].ToString();
                        TxtVehicle.Tag = row["id"].ToString();
                        TxtOwner.Text = row["ANAME"].ToString();
                        if (string.IsNullOrEmpty(TxtHirer.Text))
                        {
                            TxtHirer.Tag = row["OWNER"].ToString();
                            TxtHirer.Text = row["ANAME"].ToString();
                        }
                    }

                    // The account name is filled from the vehicle only when it is empty or equal
                    // to the vehicle number just written back into TxtVehicle. Method 2 gives "RSP
                    // " plus the number; the other methods give the number, a space and the
                    // owner's name. The duplicate-name check then runs on the new name.
                    if (string.IsNullOrEmpty(TxtAname.Text) | Operators.CompareString(TxtAname.Text, TxtVehicle.Text, false) == 0)
                    {
                        if (Cmbmethod.SelectedIndex == 2)
                            TxtAname.Text = "RSP " + TxtVehicle.Text;
                        else
                            TxtAname.Text = TxtVehicle.Text + " " + TxtOwner.Text;
                        TxtAname_Leave(sender, e);
                    }
                }
                else if (record.Rows.Count > 1)
                {
                    // Several matches hand over to Button2.
                    Button2.PerformClick();
                }
                else
                {
                    // No match clears the stored vehicle id and opens the vehicle form. Only an OK
                    // result fills the id and number from it.
                    TxtVehicle.Tag = "";
                    Vehicle hpVehicle = new Vehicle("");
                    if (hpVehicle.ShowDialog() == DialogResult.OK)
                    {
                        TxtVehicle.Tag = hpVehicle.txtsno.Text;
                        TxtVehicle.Text = hpVehicle.TxtVehicle_no.Text;
                    }
                }

                // Runs after every Enter, whichever branch was taken.
                PhotoUpdate();
            }
        }

        /// <summary>
        /// Points the two picture boxes at the hirer's and the first guarantor's photo files, built
        /// from the PhotoPath setting, "P1" and the trimmed id in the box's Tag, with no separator
        /// between them: with id 42 the file is PhotoPath followed by P142. A box with an empty Tag
        /// leaves its picture as it was.
        /// </summary>
        public void PhotoUpdate()
        {
            if (TxtHirer.Name.Equals("TXTHIRER", StringComparison.CurrentCultureIgnoreCase) & !string.IsNullOrEmpty(Conversions.ToString(TxtHirer.Tag)))
                IconPictureBox1.ImageLocation = Conversions.ToString(Operators.ConcatenateObject(My.MySettingsProperty.Settings.PhotoPath + "P1", NewLateBinding.LateGet(TxtHirer.Tag, null, "Trim", new object[0], null, null, null)));
            if (TxtG1.Name.Equals("TXTG1", StringComparison.CurrentCultureIgnoreCase) & !string.IsNullOrEmpty(Conversions.ToString(TxtG1.Tag)))
                IconPictureBox2.ImageLocation = Conversions.ToString(Operators.ConcatenateObject(My.MySettingsProperty.Settings.PhotoPath + "P1", NewLateBinding.LateGet(TxtG1.Tag, null, "Trim", new object[0], null, null, null)));
        }

        /// <summary>
        /// Shared Enter handler for the hirer, guarantor and driver boxes. It searches one string
        /// made of the name, mobile, two phones and unique id; SQL Server's CONCAT treats NULL
        /// parts as empty, so a missing phone does not drop the row.
        /// </summary>
        private void TxtHirer_KeyDown(TextBox sender, KeyEventArgs e)
        {
            if (e.KeyValue == 13)
            {
                DataTable record = DbConnectSqlClient.Getrecord("Select id,aname from address where CONCAT(aname , mobile , ph1 , ph2 , uniqueid) LIKE '%" + SqlQuoteEscape(sender.Text) + "%'");
                // A single match fills the name and id and refreshes the photos.
                if (record.Rows.Count == 1)
                {
                    foreach (DataRow row in record.Rows)
                    {
                        sender.Text = row["aname"].ToString();
                        sender.Tag = row["id"].ToString();
                        PhotoUpdate();
                    }
                }
                else
                {
                    // No match and several matches both clear the id and click the button that
                    // belongs to the box. The switch goes by the upper-cased control name, so
                    // renaming a box breaks this mapping.
                    sender.Tag = "";
                    switch (sender.Name.ToUpper())
                    {
                        case "TXTHIRER":
                            Button4.PerformClick();
                            break;
                        case "TXTG1":
                            Button5.PerformClick();
                            break;
                        case "TXTG2":
                            Button6.PerformClick();
                            break;
                        case "TXTG3":
                            Button7.PerformClick();
                            break;
                        case "TXTDRIVER":
                            Button8.PerformClick();
                            break;
                    }
                }
            }
        }

        /// <summary>
        /// Rewrites the account's payment records from the three grids. It first deletes the type-1
        /// vouchers and the tasks and task vouchers for this account, so running it again replaces
        /// the rows instead of adding copies. The EMI entries are saved through FinanceFunction
        /// even when no payment total was entered.
        /// </summary>
        public void PassVchEntries()
        {
            string query = "Delete from vvoucher where acno = '@acno' AND vchtype = 1 ;\r\n         DELETE FROM wtask where sno = '@acno' ; DELETE FROM taskvch where sno = '@acno' ;";
            query = query.Replace("@acno", SqlQuoteEscape(TxtID.Text));
            DbConnectSqlClient.ExecuteQuery(query, "");
            FinanceFunction financeFunction;
            // With a zero payment total, no grid row is read and only the EMI step below runs.
            if (Conversions.ToDecimal(TxtTotalPayment.Value) != 0m)
            {
                // All rows from the three grids are collected into one SQL text. Each pass appends
                // a fresh template and runs Replace over the whole string; earlier rows already
                // have their placeholders filled, so the calls act on the new template.
                query = "";
                selrebex.EXGRIDLib.Items items = ExgridLP.Items;
                int num = checked(items.ItemCount - 1);
                for (int i = 0; i <= num; i = checked(i + 1))
                {
                    string id = ProjectFunction.UniqueId();
                    // Rows are read through the grid's item handle for that position. Columns: 0
                    // date, 1 mode, 2 amount, 3 note, 4 entry type. The mode is stored from the
                    // cell's data value, not its displayed text.
                    int num2 = items.get_ItemByIndex(i);

                    query = query + "INSERT INTO vvoucher (id ,vchno,vdate ,acno ,mode ,iamt  ,damt ,hamt ,dueint ,ipaid ,bounce ,vchtype ,note ,chqno ,dlastdt,dlastamt ,hlastdt,hlastamt ,rhpa ,loss ,aclose ,aint ,discount ,piamt  ,pdamt ,phamt,seizing,doc,spayment ,edate ,userid) \r\n                            VALUES('@id' ,'','@vdate' ,'@acno' ,'@mode' ,@iamt ,@damt ,0 ,0 ,0 ,0 ,1 ,'@note' ,'' ,'',0 ,'',0 ,0 ,0 ,0 ,0 ,0 ,@piamt  ,@pdamt ,0 ,0,@doc,@spayment,'@edate' ,'@userid') ; ";
                    query = query.Replace("@id", id);
                    query = query.Replace("@vdate", Convert.ToDateTime(items.get_CellValue(num2, 0)).ToString("yyyy/MM/dd"));
                    query = query.Replace("@acno", SqlQuoteEscape(TxtID.Text));
                    query = query.Replace("@mode", SqlQuoteEscape(items.get_CellData(num2, 1).ToString()));
                    // An empty note gets a generated one naming the account.
                    if (items.get_CellValue(num2, 3).ToString().Length > 0)
                        query = query.Replace("@note", SqlQuoteEscape(items.get_CellValue(num2, 3).ToString()));
                    else
                        query = query.Replace("@note", SqlQuoteEscape("Being Finance Payment of " + TxtAname.Text));
                    // Entry type 1 puts the amount in doc, type 2 in spayment. Conversion.Val
                    // reads a blank or non-numeric cell as 0, which counts as an ordinary payment.
                    if (Conversion.Val(items.get_CellValue(num2, 4).ToString()) == 1.0)
                        query = query.Replace("@doc", Conversions.ToDecimal(items.get_CellValue(num2, 2)).ToString());
                    else
                        query = query.Replace("@doc", "0");
                    if (Conversion.Val(items.get_CellValue(num2, 4).ToString()) == 2.0)
                        query = query.Replace("@spayment", Conversions.ToDecimal(items.get_CellValue(num2, 2)).ToString());
                    else
                        query = query.Replace("@spayment", "0");
                    // An ordinary payment goes to a column chosen by the method: method 1 to
                    // pdamt, method 2 to iamt, any other to piamt. Example: 5000 under method 1
                    // stores pdamt 5000 and zero in the other three. Entry types other than 0
                    // leave all four at zero.
                    if (Conversion.Val(items.get_CellValue(num2, 4).ToString()) == 0.0)
                    {
                        switch (Cmbmethod.SelectedIndex)
                        {
                            case 1:
                                query = query.Replace("@piamt", "0");
                                query = query.Replace("@pdamt", Conversions.ToDecimal(items.get_CellValue(num2, 2)).ToString());
                                query = query.Replace("@iamt", "0");
                                query = query.Replace("@damt", "0");
                                break;
                            case 2:
                                query = query.Replace("@piamt", "0");
                                query = query.Replace("@pdamt", "0");
                                query = query.Replace("@iamt", Conversions.ToDecimal(items.get_CellValue(num2, 2)).ToString());
                                query = query.Replace("@damt", "0");
                                break;
                            default:
                                query = query.Replace("@piamt", Conversions.ToDecimal(items.get_CellValue(num2, 2)).ToString());
                                query = query.Replace("@pdamt", "0");
                                query = query.Replace("@iamt", "0");
                                query = query.Replace("@damt", "0");
                                break;
                        }
                    }
                    else
                    {
                        query = query.Replace("@piamt", "0");
                        query = query.Replace("@pdamt", "0");
                        query = query.Replace("@iamt", "0");
                        query = query.Replace("@damt", "0");
                    }

                    query = query.Replace("@edate", DateTime.Now.ToString("yyyy/MM/dd"));
                    query = query.Replace("@userid", SqlQuoteEscape(DataAccess.Username));
                }

                items = null;
                // Down payment grid: same column layout, without an entry-type column; doc and
                // spayment are always 0.
                items = ExgridDP.Items;
                int num3 = checked(items.ItemCount - 1);
                for (int j = 0; j <= num3; j = checked(j + 1))
                {
                    string id = ProjectFunction.UniqueId();
                    int num2 = items.get_ItemByIndex(j);

                    query = query + "INSERT INTO vvoucher (id ,vchno,vdate ,acno ,mode ,iamt  ,damt ,hamt ,dueint ,ipaid ,bounce ,vchtype ,note ,chqno ,dlastdt,dlastamt ,hlastdt,hlastamt ,rhpa ,loss ,aclose ,aint ,discount ,piamt  ,pdamt ,phamt,seizing,doc,spayment ,edate ,userid) \r\n                            VALUES('@id' ,'','@vdate' ,'@acno' ,'@mode' ,@iamt ,@damt ,0 ,0 ,0 ,0 ,1 ,'@note' ,'' ,'',0 ,'',0 ,0 ,0 ,0 ,0 ,0 ,@piamt  ,@pdamt ,0 ,0,@doc,@spayment,'@edate' ,'@userid') ; ";
                    query = query.Replace("@id", id);
                    query = query.Replace("@vdate", Convert.ToDateTime(items.get_CellValue(num2, 0)).ToString("yyyy/MM/dd"));
                    query = query.Replace("@acno", SqlQuoteEscape(TxtID.Text));
                    query = query.Replace("@mode", SqlQuoteEscape(items.get_CellData(num2, 1).ToString()));
                    if (items.get_CellValue(num2, 3).ToString().Length > 0)
                        query = query.Replace("@note", SqlQuoteEscape(items.get_CellValue(num2, 3).ToString()));
                    else
                        query = query.Replace("@note", SqlQuoteEscape("Being DownPayment of " + TxtAname.Text));
                    query = query.Replace("@doc", "0");
                    query = query.Replace("@spayment", "0");
                    // Method 2 stores the amount in damt; method 1 and every other method store it
                    // in iamt.
                    switch (Cmbmethod.SelectedIndex)
                    {
                        case 1:
                            query = query.Replace("@piamt", "0");
                            query = query.Replace("@pdamt", "0");
                            query = query.Replace("@iamt", Conversions.ToDecimal(items.get_CellValue(num2, 2)).ToString());
                            query = query.Replace("@damt", "0");
                            break;
                        case 2:
                            query = query.Replace("@piamt", "0");
                            query = query.Replace("@pdamt", "0");
                            query = query.Replace("@iamt", "0");
                            query = query.Replace("@damt", Conversions.ToDecimal(items.get_CellValue(num2, 2)).ToString());
                            break;
                        default:
                            query = query.Replace("@piamt", "0");
                            query = query.Replace("@pdamt", "0");
                            query = query.Replace("@iamt", Conversions.ToDecimal(items.get_CellValue(num2, 2)).ToString());
                            query = query.Replace("@damt", "0");
                            break;
                    }

                    query = query.Replace("@edate", DateTime.Now.ToString("yyyy/MM/dd"));
                    query = query.Replace("@userid", SqlQuoteEscape(DataAccess.Username));
                }

                items = null;
                // Each row of this grid writes a wtask row and a taskvch row. The new id is both
                // the task's id and the taskvch wtask value that links them, and @Cmode stores the
                // account id as the taskvch mode.
                items = ExgridVS.Items;
                int num4 = checked(items.ItemCount - 1);
                for (int k = 0; k <= num4; k = checked(k + 1))
                {
                    string id = ProjectFunction.UniqueId();
                    int num2 = items.get_ItemByIndex(k);

                    query = query + "INSERT INTO wtask (id,pamount,Title,Vehicle,aname,tdate,wtask,ACType ,tnote ,fstatus,fclose,userid,sno) \r\n                    VALUES ('@id',0,'@note','@Vehicle','','@vdate','@note' , '@mode','@note' ,'None',@fclose,'@userid','@acno') ; \r\n                    INSERT INTO taskvch (vdate,mode,acname ,receive ,paid,vnote,wtask,userid,sno) \r\n                    VALUES ('@vdate','@Cmode','@mode' ,@doc ,0,'@note',@id,'@userid','@acno') ;";
                    query = query.Replace("@id", id);
                    query = query.Replace("@vdate", Convert.ToDateTime(items.get_CellValue(num2, 0)).ToString("yyyy/MM/dd"));
                    query = query.Replace("@acno", SqlQuoteEscape(TxtID.Text));
                    // @Cmode is filled before @mode; the two placeholders do not overlap, since
                    // "@Cmode" does not contain "@mode".
                    query = query.Replace("@Cmode", SqlQuoteEscape(TxtID.Text));
                    query = query.Replace("@Vehicle", SqlQuoteEscape(Conversions.ToString(TxtVehicle.Tag)));
                    // A mode whose displayed text contains INCOME is stored with fclose 1, any
                    // other with 0. The test reads the displayed text, while @mode below stores
                    // the cell's data value.
                    if (items.get_CellValue(num2, 1).ToString().ToUpper().Contains("INCOME", StringComparison.CurrentCultureIgnoreCase))
                        query = query.Replace("@fclose", "1");
                    else
                        query = query.Replace("@fclose", "0");
                    query = query.Replace("@mode", SqlQuoteEscape(items.get_CellData(num2, 1).ToString()));
                    if (items.get_CellValue(num2, 3).ToString().Length > 0)
                        query = query.Replace("@note", SqlQuoteEscape(items.get_CellValue(num2, 3).ToString()));
                    else
                        query = query.Replace("@note", SqlQuoteEscape("Being VAS of " + TxtAname.Text));
                    // The amount goes into @doc, the taskvch receive column; paid is always 0.
                    query = query.Replace("@doc", Conversions.ToDecimal(items.get_CellValue(num2, 2)).ToString());
                    query = query.Replace("@edate", DateTime.Now.ToString("yyyy/MM/dd"));
                    query = query.Replace("@userid", SqlQuoteEscape(DataAccess.Username));
                }

                items = null;
                // Runs only when at least one grid had rows.
                if (!string.IsNullOrEmpty(query))
                    DbConnectSqlClient.ExecuteQuery(query, "");
            }

            // Runs for every call, after the grid rows are saved.
            financeFunction = new FinanceFunction();
            financeFunction.Acno = TxtID.Text;
            financeFunction.VchId = 11;
            financeFunction.SaveAllEmiinAc();
            ProjectFunction.AlertMessage("Account Voucher Saved", "SyletorQ", 0);
        }

        /// <summary>
        /// Opens the account acno for editing, or a new account when acno is "". The payment grids
        /// sit in their panels; the lookups come from the sub groups, the cash and bank ledgers and
        /// the dealers; the rights are those of the signed-in user on this screen.
        /// </summary>
        public HpCreate(string acno)
        {
            // The three grids are created here and docked into their panels, so they exist before
            // any handler or PassVchEntries reads them.
            InitializeComponent();
            ExgridDP = new selrebex.EXGRIDLib.exgrid { Dock = DockStyle.Fill };
            PanelDP.Controls.Add(ExgridDP);
            ExgridLP = new selrebex.EXGRIDLib.exgrid { Dock = DockStyle.Fill };
            PanelLP.Controls.Add(ExgridLP);
            ExgridVS = new selrebex.EXGRIDLib.exgrid { Dock = DockStyle.Fill };
            PanelVS.Controls.Add(ExgridVS);
            BtnSave.Click += BtnSave_Click;
            TxtFixInt.ValueChanged += TxtFixInt_ValueChanged;
            // Finance and months share the rate handler, so a change to any of the three
            // recomputes the HP charges and the instalments.
            TxtFinance.ValueChanged += TxtFixInt_ValueChanged;
            TxtMonth.ValueChanged += TxtFixInt_ValueChanged;
            DtpAgdt.ValueChanged += DtpAgdt_ValueChanged;
            TxtAname.Leave += TxtAname_Leave;
            TxtVehicle.KeyDown += TxtVehicle_KeyDown;
            // The five person boxes share one handler, which reads the box from the sender.
            foreach (TextBox person in new[] { TxtHirer, TxtG1, TxtG2, TxtG3, TxtDriver })
                person.KeyDown += (s, e) => TxtHirer_KeyDown((TextBox)s, e);

            // The create right in this role decides whether BtnSave_Click may insert a new
            // account.
            UserRole1 = DbConnectSqlClient.GetUserRole(DataAccess.USERID, "HpCreate");
            DtGroup = DbConnectSqlClient.Getrecord("SELECT id, sname FROM sgroup WHERE fgroup = 17 ORDER BY sname");
            ExCmbGroup.DisplayMember = "sname";
            ExCmbGroup.ValueMember = "id";
            ExCmbGroup.DataSource = DtGroup;
            // Cash-in-hand, bank, bank OCC and bank OD ledgers take the payments.
            DtMode = DbConnectSqlClient.Getrecord("SELECT id, aname FROM account WHERE fgroup IN (1, 4, 25, 26) ORDER BY aname");
            foreach (ComboBox mode in new[] { CmbMode, CmdModeDP, CmdModeVA })
            {
                mode.DisplayMember = "aname";
                mode.ValueMember = "id";
                // Each combo gets its own DataView over the shared table, so each has its own
                // binding position and choosing a mode in one does not change the others.
                mode.DataSource = new DataView(DtMode);
            }
            CmbDealer.DisplayMember = "shop";
            CmbDealer.ValueMember = "id";
            CmbDealer.DataSource = DbConnectSqlClient.Getrecord("SELECT id, shop FROM dealer ORDER BY shop");
            // Starts with the first method and the first DC choice; LoadAccount overwrites these
            // for an existing account.
            Cmbmethod.SelectedIndex = 0;
            CmbDC.SelectedIndex = 0;
            CmbPaymentType.SelectedIndex = 0;
            // New accounts go to the signed-in company, whose id is kept in Tag and used by the
            // save and the name check.
            TxtCCode.Text = DataAccess.Companycode;
            TxtCCode.Tag = DataAccess.Companyid;
            // An empty acno leaves the form blank for a new account.
            if (!string.IsNullOrEmpty(acno))
                LoadAccount(acno);
        }

        /// <summary>
        /// Shows the saved account in the controls, from the vaccount and account columns that
        /// BtnSave_Click writes, so that saving it again updates what is shown. Its payments stay
        /// as they are: they are saved on their own (BtnSavePayment), not with the account.
        /// </summary>
        private void LoadAccount(string acno)
        {
            // AccountRow returns one row for an existing id and none for an unknown one; with
            // none, the form stays as set up by the constructor.
            foreach (DataRow row in AccountRow(acno).Rows)
            {
                string Str(string column) => row[column].ToString();
                // Conversion.Val reads empty text, including a DBNull column shown as "", as 0, so
                // missing numbers load as zero.
                decimal Num(string column) => Conversions.ToDecimal(Conversion.Val(row[column].ToString()));
                // A NULL flag reads as false.
                bool Flag(string column) => row[column] != DBNull.Value && Convert.ToBoolean(row[column]);

                TxtID.Text = Str("id");
                TxtAname.Text = Str("vname");
                TxtVehicle.Tag = Str("vehicle");
                TxtVehicle.Text = Str("vehicle_no");
                TxtOwner.Text = Str("ownername");
                TxtHirer.Tag = Str("baddress");
                TxtHirer.Text = Str("hirername");
                TxtG1.Tag = Str("gurantor");
                TxtG1.Text = Str("g1name");
                TxtG2.Tag = Str("gurantor2");
                TxtG2.Text = Str("g2name");
                TxtG3.Tag = Str("gurantor3");
                TxtG3.Text = Str("g3name");
                TxtDriver.Tag = Str("driver");
                TxtDriver.Text = Str("drivername");
                // The stored dealer id selects the matching dealer.
                CmbDealer.SelectedValue = Str("dealer");
                // The agreement date first: its handler may move the commencement date.
                if (row["agdate"] != DBNull.Value)
                    DtpAgdt.Value = Conversions.ToDate(row["agdate"]);
                if (row["commance"] != DBNull.Value)
                    DtpCommance.Value = Conversions.ToDate(row["commance"]);
                if (row["hpadt"] != DBNull.Value)
                    DtpVDate.Value = Conversions.ToDate(row["hpadt"]);
                // The method is restored before the amounts so the combo shows the saved choice;
                // the handlers for the amounts do nothing here because those boxes do not have
                // focus.
                Cmbmethod.SelectedIndex = Conversions.ToInteger(Num("method"));
                TxtFinance.Value = Num("finance");
                TxtFixInt.Value = Num("fixint");
                TxtDimInt.Value = Num("dimint");
                TxtDueint.Value = Num("dueint");
                TxtHLint.Value = Num("hlint");
                TxtHpc.Value = Num("hpc");
                TxtInsurance.Value = Num("insurance");
                // The total is rebuilt from the saved parts instead of being stored.
                TxtTotal.Value = TxtFinance.Value + TxtHpc.Value + TxtInsurance.Value;
                TxtEmi1.Value = Num("ins1");
                TxtEmi2.Value = Num("ins2");
                TxtEmi3.Value = Num("ins3");
                TxtEmiM1.Value = Num("month1");
                TxtEmiM2.Value = Num("month2");
                TxtEmiM3.Value = Num("month3");
                // The EMI box shows the first tier, and the months are the sum of the three tiers;
                // e.g. 12 months at 5000 and 6 at 4000 show EMI 5000 over 18 months.
                TxtEMI.Value = TxtEmi1.Value;
                TxtMonth.Value = TxtEmiM1.Value + TxtEmiM2.Value + TxtEmiM3.Value;
                TxtRemark.Text = Str("remark");
                Txtcontract.Text = Str("contract");
                Txtfoliono.Text = Str("foliono");
                ChkInsurance.Checked = Flag("tic");
                ChkTransfer.Checked = Flag("transfer");
                CmbMode.SelectedValue = Str("mode");
                TxtCheques.Text = Str("cheques");
                TxtCdeposit.Value = Num("cdeposit");
                TxtCNote.Text = Str("cnote");
                TxtSkipMnt.Value = Num("skipmnt");
                TxtStime.Value = Num("stime");
                TxtRspEmi.Value = Num("RspEmi");
                TxtTotalSecurity.Value = Num("RspSecu");
                TxtTotalDocument.Value = Num("RspDoc");
                // Status decides on the next save whether the account ledger row is written.
                Status = Conversions.ToInteger(Num("status"));
                TxtCCode.Tag = Conversions.ToInteger(Num("company"));
                TxtCCode.Text = Str("ccode");
                TxtOpening.Value = Num("opening");
                // A true dc selects the second item, matching the index that BtnSave_Click stores.
                CmbDC.SelectedIndex = Flag("dc") ? 1 : 0;
                if (row["sgroup"] != DBNull.Value)
                    ExCmbGroup.SelectedValue = Conversions.ToInteger(row["sgroup"]);
                TxtBankUMRN.Text = Str("UMRN");
                TxtBankname.Text = Str("BACNAME");
                TxtBankIFSC.Text = Str("BIFSC");
                TxtBankAcno.Text = Str("BACNO");
                TxtBankRef.Text = Str("BREFID");
                LblUser.Text = "User : " + Str("userid");
                LblEdited.Text = "Edited : " + Str("edate");
                // With this button visible, BtnSave_Click no longer rewrites the payments.
                BtnSavePayment.Visible = true;
                PhotoUpdate();
            }
        }

        /// <summary>
        /// The account's vaccount row with its account columns, its company code and the names of
        /// its vehicle and people.
        /// </summary>
        internal static DataTable AccountRow(string acno)
        {
            // The query is parameterised. Left joins keep the account row when its ledger row,
            // company, vehicle or people are missing; those columns then come back as DBNull and
            // load as empty text.
            var table = new DataTable();
            using (var con = new SqlConnection(DataAccess.ConnectionString))
            using (var cmd = new SqlCommand(@"SELECT vaccount.*, account.company, account.opening, account.dc, account.sgroup, account.UMRN, account.BACNAME,
                    account.BIFSC, account.BACNO, account.BREFID, company.ccode, vehicle.vehicle_no, o.aname AS ownername, h.aname AS hirername,
                    g1.aname AS g1name, g2.aname AS g2name, g3.aname AS g3name, d.aname AS drivername
                FROM vaccount LEFT JOIN account ON account.id = vaccount.id LEFT JOIN company ON company.id = account.company
                LEFT JOIN vehicle ON vehicle.id = vaccount.vehicle LEFT JOIN address o ON o.id = vehicle.owner
                LEFT JOIN address h ON h.id = vaccount.baddress LEFT JOIN address g1 ON g1.id = vaccount.gurantor
                LEFT JOIN address g2 ON g2.id = vaccount.gurantor2 LEFT JOIN address g3 ON g3.id = vaccount.gurantor3
                LEFT JOIN address d ON d.id = vaccount.driver WHERE vaccount.id = @id", con))
            {
                cmd.Parameters.AddWithValue("@id", acno);
                con.Open();
                table.Load(cmd.ExecuteReader());
            }
            return table;
        }

        /// <summary>
        /// Marks an account name that another account of the company already has: the agreement
        /// date is added to the name and Label58 tells of it, which keeps BtnSave_Click from saving
        /// until the name is free.
        /// </summary>
        private void TxtAname_Leave(object sender, EventArgs e)
        {
            // The company id in TxtCCode.Tag is compared with ISNULL(company, 0), so an account
            // with no company clashes with the names of accounts saved under company 0.
            if (AccountNameTaken(TxtAname.Text, TxtID.Text, Conversions.ToInteger(TxtCCode.Tag)))
            {
                // The date suffix keeps the name distinct; if the new name is still taken, the
                // next check adds another suffix.
                TxtAname.Text = TxtAname.Text + " DT(" + DtpAgdt.Text + ")";
                Label58.Text = "* This Same Name Account Already Exist";
                TxtAname.Focus();
            }
            else
            {
                Label58.Text = "*";
            }
        }

        /// <summary>Whether another account of the company has the name.</summary>
        internal static bool AccountNameTaken(string name, string acno, int company)
        {
            // The account's own id is excluded, so saving an unchanged name does not clash with
            // itself; a new account with an empty id is checked against all of its company's
            // accounts.
            using (var con = new SqlConnection(DataAccess.ConnectionString))
            using (var cmd = new SqlCommand("SELECT COUNT(*) FROM account WHERE aname = @name AND id <> @id AND ISNULL(company, 0) = @cmpid", con))
            {
                cmd.Parameters.AddWithValue("@name", name);
                cmd.Parameters.AddWithValue("@id", acno);
                cmd.Parameters.AddWithValue("@cmpid", company);
                con.Open();
                return Conversions.ToInteger(cmd.ExecuteScalar()) > 0;
            }
        }

        /// <summary>
        /// Works out the instalment figures from the finance, the charges and the months: the total,
        /// the EMI as the single instalment tier over all the months, and the IRR of that schedule.
        /// </summary>
        private void Calculation()
        {
            // Calculation fills one instalment tier with all the months and clears tiers two and
            // three, which replaces any split schedule that was loaded.
            int months = Conversions.ToInteger(TxtMonth.Value);
            decimal[] figures = InstalmentFigures(Cmbmethod.SelectedIndex, TxtFinance.Value, TxtHpc.Value, TxtInsurance.Value, TxtDimInt.Value, months);
            TxtTotal.Value = figures[0];
            TxtEMI.Value = figures[1];
            TxtEmi1.Value = figures[1];
            TxtEmiM1.Value = months;
            TxtEmi2.Value = 0m;
            TxtEmiM2.Value = 0m;
            TxtEmi3.Value = 0m;
            TxtEmiM3.Value = 0m;
            // The IRR is left unchanged when there are no months or no finance. The cash flows are
            // the finance paid out, then one EMI each month: finance 100000 and 12 EMIs of 10000
            // give flows of -100000 and twelve of 10000.
            if (months > 0 && TxtFinance.Value > 0m)
            {
                double[] flows = new double[months + 1];
                flows[0] = -(double)TxtFinance.Value;
                for (int i = 1; i <= months; i++)
                    flows[i] = (double)figures[1];
                LblIRR.Text = "IRR : " + FinanceCalculation.IrrCalculate(flows).ToString("0.00") + " %";
            }
        }

        /// <summary>
        /// The total to repay and the EMI of a loan. The diminishing method (1) with a rate takes
        /// EmiCalculator's EMI on the finance and insurance and repays it every month; the other
        /// methods repay finance, HP charges and insurance in equal instalments. The EMI is rounded
        /// up to whole units, so the instalments cover the total; no months give no EMI.
        /// </summary>
        internal static decimal[] InstalmentFigures(int method, decimal finance, decimal hpc, decimal insurance, decimal dimRate, int months)
        {
            // Zero or negative months give the plain total and an EMI of 0.
            if (months <= 0)
                return new[] { finance + hpc + insurance, 0m };
            // Method 1 with a positive rate uses EmiCalculator on finance plus insurance, leaving
            // out the HP charges, rounds the EMI up to a whole unit and reports the total as EMI ×
            // months.
            if (method == 1 && dimRate > 0m)
            {
                decimal emi = Math.Ceiling(Conversions.ToDecimal(FinanceCalculation.EmiCalculator(finance + insurance, dimRate, months)));
                return new[] { emi * months, emi };
            }
            // Other methods split finance, charges and insurance evenly: total 100001 over 12
            // months gives 8333.42, rounded up to 8334. The returned total stays 100001, while the
            // twelve instalments add to 100008.
            decimal total = finance + hpc + insurance;
            return new[] { total, Math.Ceiling(total / months) };
        }
    }
}
