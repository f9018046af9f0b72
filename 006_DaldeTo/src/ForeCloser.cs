using System;
using System.Data;
using System.Windows.Forms;

namespace DaldeTo
{
    /// <summary>
    /// What closing the loan now takes: the loan, its interest at the rate entered (percent a
    /// month) for the months passed and the hand loan, less what has been received.
    /// </summary>
    public class ForeCloser : Form
    {
        public int Finance;
        public int TotalReceived;
        public int TotalHandloan;
        public int CMonths;
        internal NumericUpDown TxtRate;
        internal DataGridView DataGridView1;

        public ForeCloser()
        {
            TxtRate = new NumericUpDown { Dock = DockStyle.Top, DecimalPlaces = 2, Increment = 0.25m };
            DataGridView1 = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill };
            Controls.Add(DataGridView1);
            Controls.Add(new Label { Text = "Interest % a month", Dock = DockStyle.Top });
            Controls.Add(TxtRate);
            ClientSize = new System.Drawing.Size(420, 300);
            Text = "Fore Closure";
            Load += (sender, e) => ShowStatement();
            TxtRate.ValueChanged += (sender, e) => ShowStatement();
        }

        private void ShowStatement()
        {
            decimal interest = Math.Round(Finance * TxtRate.Value / 100m * CMonths, 0);
            decimal total = Finance + interest + TotalHandloan;
            var statement = new DataTable();
            statement.Columns.Add("Particular");
            statement.Columns.Add("Amount", typeof(decimal));
            statement.Rows.Add("Loan Amount", (decimal)Finance);
            statement.Rows.Add($"Interest @ {TxtRate.Value}% for {CMonths} months", interest);
            statement.Rows.Add("Hand Loan", (decimal)TotalHandloan);
            statement.Rows.Add("Total", total);
            statement.Rows.Add("Less Received", (decimal)TotalReceived);
            statement.Rows.Add("Amount to Close", total - TotalReceived);
            DataGridView1.DataSource = statement;
        }
    }
}
