/*
 * Edits or creates one continue-finance entry, building its fields in code through RspData, and
 * saves it with TableContinue.SaveUpdate, inserting when no stored entry was found.
 */
using System;
using System.Windows.Forms;
using LorveVio;
using LorveVio.DatabaseHelper;
using LorveVio.Model;

namespace DaldeTo
{
    /// <summary>A continue-finance entry of the account (FContinue through TableContinue).</summary>
    public class EmiContinue : Form
    {
        internal DateTimePicker DtpDate;
        internal NumericUpDown TxtMonths;
        internal DateTimePicker DtpEmiDate;
        internal ComboBox CmbMode;
        internal NumericUpDown TxtAmount;
        internal TextBox TxtNote;
        internal Button BtnSave;
        private readonly ContinueModel Entry;
        private readonly bool IsNew;

        public EmiContinue(string id, string acno)
        {
            InitializeComponent();
            RspData.FillModes(CmbMode);
            Entry = string.IsNullOrEmpty(id) ? null : TableContinue.GetById(id);
            // IsNew is also true when the id is given but not found, and the new entry then
            // belongs to acno.
            IsNew = Entry == null;
            if (IsNew)
            {
                Entry = new ContinueModel { Acno = acno };
                return;
            }
            DtpDate.Value = Entry.Cdate;
            TxtMonths.Value = Entry.Cmonth;
            DtpEmiDate.Value = Entry.Emidt;
            // This matches the mode values FillModes loaded, so FillModes runs first.
            CmbMode.SelectedValue = Entry.Mode;
            TxtAmount.Value = Entry.Amount;
            TxtNote.Text = Entry.Cnote;
        }

        private void InitializeComponent()
        {
            BtnSave = new Button();
            var layout = RspData.Dialog(this, "Continue Finance", BtnSave);
            DtpDate = RspData.Field(layout, "Date", new DateTimePicker { Format = DateTimePickerFormat.Short });
            TxtMonths = RspData.Field(layout, "Months", new NumericUpDown { Maximum = 240 });
            DtpEmiDate = RspData.Field(layout, "EMI Date", new DateTimePicker { Format = DateTimePickerFormat.Short });
            CmbMode = RspData.Field(layout, "Received In", new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList });
            TxtAmount = RspData.Field(layout, "Amount", RspData.Amount());
            TxtNote = RspData.Field(layout, "Note", new TextBox { MaxLength = 40 });
            BtnSave.Click += BtnSave_Click;
        }

        private void BtnSave_Click(object sender, EventArgs e)
        {
            Entry.Cdate = DtpDate.Value.Date;
            Entry.Cmonth = (int)TxtMonths.Value;
            Entry.Emidt = DtpEmiDate.Value.Date;
            Entry.Mode = Convert.ToString(CmbMode.SelectedValue);
            // The cast drops any fraction, e.g. 1500.75 becomes 1500.
            Entry.Amount = (int)TxtAmount.Value;
            Entry.Cnote = TxtNote.Text;
            Entry.Edate = DateTime.Now;
            Entry.Userid = DataAccess.Username;
            TableContinue.SaveUpdate(Entry, IsNew);
            // Setting DialogResult on a modal form closes it with OK.
            DialogResult = DialogResult.OK;
        }
    }
}
