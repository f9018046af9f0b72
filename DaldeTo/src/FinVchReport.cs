/*
 * Shows one account's seizing, continue-finance or re-agreement vouchers in a read-only grid,
 * picking the window title and the query by the same kind index.
 */
using System.Windows.Forms;

namespace DaldeTo
{
    /// <summary>
    /// The account's seizing (kind 0), continue (1) or re-agreement (2) vouchers.
    /// </summary>
    public class FinVchReport : Form
    {
        /// <summary>
        /// Titles and Queries are read at the same index, so their entries must stay in matching
        /// order; a kind outside 0 to 2 throws IndexOutOfRangeException here.
        /// </summary>
        private static readonly string[] Titles = { "Seizing Vouchers", "Continue Finance", "Re-Agreements" };
        private static readonly string[] Queries =
        {
            "SELECT id, sdate, Token, sname, gurage, Pamount, mode, Amount, snote FROM seizing WHERE acno = @acno ORDER BY sdate",
            "SELECT id, cdate, cmonth, emidt, mode, Amount, cnote FROM FContinue WHERE acno = @acno ORDER BY cdate",
            "SELECT id, adate, hirer, dealer, g1, g2, g3, driver, mode, Amount FROM ReAg WHERE acno = @acno ORDER BY adate"
        };
        internal DataGridView DataGridView1;

        public FinVchReport(string acno, int kind)
        {
            // AllowUserToAddRows false removes the blank entry row that a read-only grid could not
            // use.
            DataGridView1 = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells };
            Controls.Add(DataGridView1);
            ClientSize = new System.Drawing.Size(800, 400);
            Text = Titles[kind] + " : " + acno;
            DataGridView1.DataSource = RspData.Rows(Queries[kind], "@acno", acno);
        }
    }
}
