using System.Windows.Forms;

namespace DaldeTo
{
    /// <summary>
    /// The account's seizing (kind 0), continue (1) or re-agreement (2) vouchers; a double-click
    /// opens the voucher, and the list is read again after it is saved.
    /// </summary>
    public class FinVchReport : Form
    {
        private static readonly string[] Titles = { "Seizing Vouchers", "Continue Finance", "Re-Agreements" };
        private static readonly string[] Queries =
        {
            "SELECT id, sdate, Token, sname, gurage, Pamount, mode, Amount, snote FROM seizing WHERE acno = @acno ORDER BY sdate",
            "SELECT id, cdate, cmonth, emidt, mode, Amount, cnote FROM FContinue WHERE acno = @acno ORDER BY cdate",
            "SELECT id, adate, hirer, dealer, g1, g2, g3, driver, mode, Amount FROM ReAg WHERE acno = @acno ORDER BY adate"
        };
        internal DataGridView DataGridView1;
        private readonly string Acno;
        private readonly int Kind;

        public FinVchReport(string acno, int kind)
        {
            Acno = acno;
            Kind = kind;
            DataGridView1 = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells };
            DataGridView1.CellDoubleClick += DataGridView1_CellDoubleClick;
            Controls.Add(DataGridView1);
            ClientSize = new System.Drawing.Size(800, 400);
            Text = Titles[kind] + " : " + acno;
            LoadRows();
        }

        private void LoadRows() => DataGridView1.DataSource = RspData.Rows(Queries[Kind], "@acno", Acno);

        private void DataGridView1_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex < 0) return;
            string id = DataGridView1.Rows[e.RowIndex].Cells["id"].Value.ToString();
            Form voucher = Kind == 0 ? new Seizing(id, Acno) : Kind == 1 ? new EmiContinue(id, Acno) : (Form)new ReAgreement(id, Acno);
            if (voucher.ShowDialog() == DialogResult.OK)
                LoadRows();
        }
    }
}
