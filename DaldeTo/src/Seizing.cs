/*
 * Edits one row of table seizing in an RspData dialog. The constructor builds the fields, fills
 * the gurage list from table gurage and the payment list from the company's accounts, and then
 * reads the row for the id. A found row sets Id and replaces the account number that was passed
 * in. Both lists are filled before the row is read, so the stored ids can be selected. Save
 * inserts a row with a new id or updates the found row, stamps edate with the current time and
 * answers OK.
 */
using System;
using System.Data;
using System.Windows.Forms;
using LorveVio;
using LorveVio.CustomFunction;

namespace DaldeTo
{
    /// <summary>A seizing voucher of the account (table seizing): when, by whom, where kept, what it cost.</summary>
    public class Seizing : Form
    {
        internal DateTimePicker DtpDate;
        internal TextBox TxtToken;
        internal TextBox TxtSname;
        internal ComboBox CmbGurage;
        internal NumericUpDown TxtPamount;
        internal ComboBox CmbMode;
        internal NumericUpDown TxtAmount;
        internal TextBox TxtNote;
        internal Button BtnSave;
        private readonly string Id;
        private readonly string Acno;

        public Seizing(string id, string acno)
        {
            InitializeComponent();
            Acno = acno;
            CmbGurage.DisplayMember = "shop";
            CmbGurage.ValueMember = "id";
            CmbGurage.DataSource = RspData.Rows("SELECT id, shop FROM gurage ORDER BY shop");
            RspData.FillModes(CmbMode);
            // A null id is sent as an empty string; Id is only set inside this loop, so it stays
            // null unless a row comes back.
            foreach (DataRow row in RspData.Rows("SELECT * FROM seizing WHERE id = @id", "@id", id ?? "").Rows)
            {
                Id = id;
                Acno = row["acno"].ToString();
                DtpDate.Value = Convert.ToDateTime(row["sdate"]);
                TxtToken.Text = row["Token"].ToString();
                TxtSname.Text = row["sname"].ToString();
                CmbGurage.SelectedValue = row["gurage"].ToString();
                // Null amounts show as 0.
                TxtPamount.Value = Convert.ToDecimal(row["Pamount"] == DBNull.Value ? 0 : row["Pamount"]);
                CmbMode.SelectedValue = row["mode"].ToString();
                TxtAmount.Value = Convert.ToDecimal(row["Amount"] == DBNull.Value ? 0 : row["Amount"]);
                TxtNote.Text = row["snote"].ToString();
            }
        }

        private void InitializeComponent()
        {
            BtnSave = new Button();
            var layout = RspData.Dialog(this, "Seizing Voucher", BtnSave);
            DtpDate = RspData.Field(layout, "Seized On", new DateTimePicker { Format = DateTimePickerFormat.Short });
            TxtToken = RspData.Field(layout, "Token", new TextBox());
            TxtSname = RspData.Field(layout, "Seized By", new TextBox());
            CmbGurage = RspData.Field(layout, "Gurage", new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList });
            TxtPamount = RspData.Field(layout, "Paid Amount", RspData.Amount());
            CmbMode = RspData.Field(layout, "Paid Through", new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList });
            TxtAmount = RspData.Field(layout, "Seizing Charges", RspData.Amount());
            TxtNote = RspData.Field(layout, "Note", new TextBox());
            BtnSave.Click += BtnSave_Click;
        }

        private void BtnSave_Click(object sender, EventArgs e)
        {
            // The update keeps the account the voucher was first saved under; @acno is only used
            // by the insert.
            string sql = string.IsNullOrEmpty(Id)
                ? "INSERT INTO seizing (id, Token, sdate, acno, snote, gurage, sname, Pamount, mode, Amount, edate, userid) VALUES (@id, @token, @sdate, @acno, @snote, @gurage, @sname, @pamount, @mode, @amount, @edate, @userid)"
                : "UPDATE seizing SET Token = @token, sdate = @sdate, snote = @snote, gurage = @gurage, sname = @sname, Pamount = @pamount, mode = @mode, Amount = @amount, edate = @edate, userid = @userid WHERE id = @id";
            // The paid amount is cast to int and loses any fraction, while the charges are sent as
            // decimal. A combo with nothing selected sends an empty string, because
            // Convert.ToString of null gives "".
            RspData.Run(sql, "@id", string.IsNullOrEmpty(Id) ? UniqueId.UniqueIdString() : Id, "@token", TxtToken.Text, "@sdate", DtpDate.Value.Date,
                "@acno", Acno, "@snote", TxtNote.Text, "@gurage", Convert.ToString(CmbGurage.SelectedValue), "@sname", TxtSname.Text,
                "@pamount", (int)TxtPamount.Value, "@mode", Convert.ToString(CmbMode.SelectedValue), "@amount", TxtAmount.Value,
                "@edate", DateTime.Now, "@userid", DataAccess.Username);
            DialogResult = DialogResult.OK;
        }
    }
}
