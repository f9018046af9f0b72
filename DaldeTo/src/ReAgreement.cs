/*
 * Edits or adds a re-agreement row in ReAg for one account. On save, it copies the row's parties
 * (hirer, dealer, g1 to g3 and driver) onto the account in vaccount within the same statement
 * batch. The constructor first fills the fields from the account's present parties. If the id
 * matches a saved ReAg row, those values are replaced with the row's own. Whether a row was found
 * decides between insert and update.
 */
using System;
using System.Data;
using System.Windows.Forms;
using LorveVio;
using LorveVio.CustomFunction;

namespace DaldeTo
{
    /// <summary>
    /// A re-agreement of the account (table ReAg): the parties the agreement is made again with
    /// (address ids) and its charges; the account takes those parties.
    /// </summary>
    public class ReAgreement : Form
    {
        internal DateTimePicker DtpDate;
        internal TextBox TxtHirer;
        internal TextBox TxtDealer;
        internal TextBox TxtG1;
        internal TextBox TxtG2;
        internal TextBox TxtG3;
        internal TextBox TxtDriver;
        internal ComboBox CmbMode;
        internal NumericUpDown TxtAmount;
        internal Button BtnSave;
        private readonly string Id;
        private readonly string Acno;

        public ReAgreement(string id, string acno)
        {
            InitializeComponent();
            Acno = acno;
            RspData.FillModes(CmbMode);
            // A new re-agreement starts from the account's present parties.
            foreach (DataRow row in RspData.Rows("SELECT baddress AS hirer, dealer, gurantor AS g1, gurantor2 AS g2, gurantor3 AS g3, driver FROM vaccount WHERE id = @acno", "@acno", acno ?? "").Rows)
                ShowParties(row);
            // If no ReAg row matches, Id stays null and saving inserts a new row under a fresh
            // UniqueId; a match also takes Acno from the row.
            foreach (DataRow row in RspData.Rows("SELECT * FROM ReAg WHERE id = @id", "@id", id ?? "").Rows)
            {
                Id = id;
                Acno = row["acno"].ToString();
                ShowParties(row);
                DtpDate.Value = Convert.ToDateTime(row["adate"]);
                CmbMode.SelectedValue = row["mode"].ToString();
                // A null Amount is shown as zero.
                TxtAmount.Value = Convert.ToDecimal(row["Amount"] == DBNull.Value ? 0 : row["Amount"]);
            }
        }

        private void ShowParties(DataRow row)
        {
            TxtHirer.Text = row["hirer"].ToString();
            TxtDealer.Text = row["dealer"].ToString();
            TxtG1.Text = row["g1"].ToString();
            TxtG2.Text = row["g2"].ToString();
            TxtG3.Text = row["g3"].ToString();
            TxtDriver.Text = row["driver"].ToString();
        }

        private void InitializeComponent()
        {
            BtnSave = new Button();
            var layout = RspData.Dialog(this, "Re-Agreement", BtnSave);
            DtpDate = RspData.Field(layout, "Date", new DateTimePicker { Format = DateTimePickerFormat.Short });
            TxtHirer = RspData.Field(layout, "Hirer", new TextBox());
            TxtDealer = RspData.Field(layout, "Dealer", new TextBox());
            TxtG1 = RspData.Field(layout, "Gurantor 1", new TextBox());
            TxtG2 = RspData.Field(layout, "Gurantor 2", new TextBox());
            TxtG3 = RspData.Field(layout, "Gurantor 3", new TextBox());
            TxtDriver = RspData.Field(layout, "Driver", new TextBox());
            CmbMode = RspData.Field(layout, "Received In", new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList });
            TxtAmount = RspData.Field(layout, "Charges", RspData.Amount());
            BtnSave.Click += BtnSave_Click;
        }

        private void BtnSave_Click(object sender, EventArgs e)
        {
            // Both statements run in one batch, so the account's party columns are overwritten
            // with whatever the fields hold.
            string sql = (string.IsNullOrEmpty(Id)
                ? "INSERT INTO ReAg (id, adate, acno, hirer, dealer, g1, g2, g3, driver, mode, Amount, edate, userid) VALUES (@id, @adate, @acno, @hirer, @dealer, @g1, @g2, @g3, @driver, @mode, @amount, @edate, @userid) ; "
                : "UPDATE ReAg SET adate = @adate, hirer = @hirer, dealer = @dealer, g1 = @g1, g2 = @g2, g3 = @g3, driver = @driver, mode = @mode, Amount = @amount, edate = @edate, userid = @userid WHERE id = @id ; ")
                + "UPDATE vaccount SET baddress = @hirer, dealer = @dealer, gurantor = @g1, gurantor2 = @g2, gurantor3 = @g3, driver = @driver WHERE id = @acno";
            // Charges are cast to int, dropping any fraction, so 1500.75 is stored as 1500; adate
            // keeps only the date, while edate keeps the current time.
            RspData.Run(sql, "@id", string.IsNullOrEmpty(Id) ? UniqueId.UniqueIdString() : Id, "@adate", DtpDate.Value.Date, "@acno", Acno,
                "@hirer", TxtHirer.Text, "@dealer", TxtDealer.Text, "@g1", TxtG1.Text, "@g2", TxtG2.Text, "@g3", TxtG3.Text, "@driver", TxtDriver.Text,
                "@mode", Convert.ToString(CmbMode.SelectedValue), "@amount", (int)TxtAmount.Value, "@edate", DateTime.Now, "@userid", DataAccess.Username);
            // Setting DialogResult closes the modal dialog with OK, which the caller checks before
            // reloading the sheet.
            DialogResult = DialogResult.OK;
        }
    }
}
