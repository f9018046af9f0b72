using System.Data;
using System.Windows.Forms;

namespace DaldeTo
{
    /// <summary>
    /// What closing the loan now takes, from the account's figures: the loan and the hand loan,
    /// less what has been received, after the months passed.
    /// </summary>
    public class ForeCloser : Form
    {
        public int Finance;
        public int TotalReceived;
        public int TotalHandloan;
        public int CMonths;
        internal DataGridView DataGridView1;

        public ForeCloser()
        {
            DataGridView1 = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill };
            Controls.Add(DataGridView1);
            ClientSize = new System.Drawing.Size(420, 260);
            Text = "Fore Closure";
            Load += (sender, e) => ShowStatement();
        }

        private void ShowStatement()
        {
            var statement = new DataTable();
            statement.Columns.Add("Particular");
            statement.Columns.Add("Amount", typeof(decimal));
            statement.Rows.Add("Loan Amount", (decimal)Finance);
            statement.Rows.Add("Hand Loan", (decimal)TotalHandloan);
            statement.Rows.Add($"Less Received in {CMonths} months", (decimal)TotalReceived);
            statement.Rows.Add("Amount to Close", (decimal)(Finance + TotalHandloan - TotalReceived));
            DataGridView1.DataSource = statement;
        }
    }
}
