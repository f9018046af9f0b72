/*
 * Creates or edits one hand-loan payment voucher for an account. The constructor loads the voucher
 * by number, or starts a new one for the account when the number is empty or the lookup finds
 * nothing. The HandLoan flag set there decides whether the amount box maps to Phamt or Pdamt.
 * Saving writes the same field back, stamps the edit time and user, and calls SaveUpdate with
 * IsNew.
 */
using System;
using System.Windows.Forms;
using LorveVio;
using LorveVio.DatabaseHelper;
using LorveVio.Model;

namespace DaldeTo
{
    /// <summary>
    /// A hand-loan payment of the account: a vvoucher of a loan given out, phamt in the hand-loan
    /// ledger or pdamt in the diminishing ledger ("Being Loan Given"), whichever the voucher holds;
    /// saving posts it to the accounts.
    /// </summary>
    public class HandloanPayment : Form
    {
        internal DateTimePicker DtpDate;
        internal ComboBox CmbMode;
        internal NumericUpDown TxtAmount;
        internal TextBox TxtChqno;
        internal TextBox TxtNote;
        internal Button BtnSave;
        private readonly VvoucherModel Voucher;
        private readonly bool IsNew;
        private readonly bool HandLoan;

        public HandloanPayment(string vchno, string acno)
        {
            InitializeComponent();
            RspData.FillModes(CmbMode);
            // An empty or null number skips the lookup; a lookup that returns null also leads to a
            // new voucher.
            Voucher = string.IsNullOrEmpty(vchno) ? null : TableVvoucher.GetById(vchno);
            IsNew = Voucher == null;
            if (IsNew)
            {
                Voucher = new VvoucherModel { Acno = acno };
                HandLoan = true;
                return;
            }
            DtpDate.Value = Voucher.Vdate;
            CmbMode.SelectedValue = Voucher.Mode;
            // A loaded voucher with Phamt of zero or less counts as diminishing, so its Pdamt is
            // shown and saved.
            HandLoan = Voucher.Phamt > 0;
            TxtAmount.Value = HandLoan ? Voucher.Phamt : Voucher.Pdamt;
            TxtChqno.Text = Voucher.Chqno;
            TxtNote.Text = Voucher.Note;
        }

        private void InitializeComponent()
        {
            BtnSave = new Button();
            var layout = RspData.Dialog(this, "Hand Loan Payment", BtnSave);
            DtpDate = RspData.Field(layout, "Date", new DateTimePicker { Format = DateTimePickerFormat.Short });
            CmbMode = RspData.Field(layout, "Paid Through", new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList });
            TxtAmount = RspData.Field(layout, "Amount", RspData.Amount());
            TxtChqno = RspData.Field(layout, "Chq No.", new TextBox());
            TxtNote = RspData.Field(layout, "Note", new TextBox());
            BtnSave.Click += BtnSave_Click;
        }

        private void BtnSave_Click(object sender, EventArgs e)
        {
            // Only the date part is stored; the picker's time of day is dropped.
            Voucher.Vdate = DtpDate.Value.Date;
            Voucher.Mode = Convert.ToString(CmbMode.SelectedValue);
            if (HandLoan)
                Voucher.Phamt = (int)TxtAmount.Value;
            else
                Voucher.Pdamt = (int)TxtAmount.Value;
            Voucher.Chqno = TxtChqno.Text;
            Voucher.Note = TxtNote.Text;
            Voucher.Edate = DateTime.Now;
            Voucher.Userid = DataAccess.Username;
            TableVvoucher.SaveUpdate(Voucher, IsNew);
            DialogResult = DialogResult.OK;
        }
    }
}
