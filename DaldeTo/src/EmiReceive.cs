using System;
using System.Data;
using System.Windows.Forms;
using LorveVio;
using LorveVio.DatabaseHelper;
using LorveVio.Model;
using Microsoft.VisualBasic;

namespace DaldeTo
{
    /// <summary>
    /// An EMI receipt of an account: the date, the cash or bank ledger it is received in, the EMI
    /// amount and any due interest. Saved through TableVvoucher, which posts its ledger entries;
    /// a vchId of "" is a new receipt.
    /// </summary>
    public partial class EmiReceive : Form
    {
        private readonly VvoucherModel Voucher;
        private readonly bool IsNew;
        private readonly int Method;

        public EmiReceive(string vchId, string acno)
        {
            InitializeComponent();
            BtnSave.Click += BtnSave_Click;
            BtnExit.Click += BtnExit_Click;
            // Cash-in-hand, bank, bank OCC and bank OD ledgers take the receipts.
            CmbMode.DisplayMember = "aname";
            CmbMode.ValueMember = "id";
            CmbMode.DataSource = DbConnectSqlClient.Getrecord("SELECT id, aname FROM account WHERE fgroup IN (1, 4, 25, 26) ORDER BY aname");
            Voucher = string.IsNullOrEmpty(vchId) ? null : TableVvoucher.GetById(vchId);
            IsNew = Voucher == null;
            if (IsNew)
                Voucher = new VvoucherModel { Acno = acno };
            var account = new LorveVio.CustomFunction.AccountInfo { Acno = Voucher.Acno };
            account.GatherInfo();
            LblAcname.Text = account.AcName;
            foreach (DataRow row in RspData.Rows("SELECT method FROM vaccount WHERE id = @id", "@id", Voucher.Acno).Rows)
                Method = (int)Conversion.Val(row["method"].ToString());
            if (!IsNew)
            {
                DtpVdate.Value = Voucher.Vdate;
                CmbMode.SelectedValue = Voucher.Mode;
                TxtAmount.Value = Method == 1 ? Voucher.Damt : Voucher.Iamt;
                TxtDueint.Value = Voucher.Dueint;
                TxtChqno.Text = Voucher.Chqno;
                TxtNote.Text = Voucher.Note;
            }
        }

        /// <summary>
        /// Saves the receipt; a diminishing account (method 1) receives the amount as damt, any
        /// other as iamt. Closes with OK.
        /// </summary>
        private void BtnSave_Click(object sender, EventArgs e)
        {
            Voucher.Vdate = DtpVdate.Value.Date;
            Voucher.Mode = Convert.ToString(CmbMode.SelectedValue);
            if (Method == 1)
                Voucher.Damt = (int)TxtAmount.Value;
            else
                Voucher.Iamt = (int)TxtAmount.Value;
            Voucher.Dueint = (int)TxtDueint.Value;
            Voucher.Chqno = TxtChqno.Text;
            Voucher.Note = TxtNote.TextLength > 0 ? TxtNote.Text : "Being EMI Received of " + LblAcname.Text;
            Voucher.Edate = DateTime.Now;
            Voucher.Userid = DataAccess.Username;
            TableVvoucher.SaveUpdate(Voucher, IsNew);
            DialogResult = DialogResult.OK;
            Close();
        }

        private void BtnExit_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
