/*
 * Shows one account's vouchers in a read-only grid, with a balance column computed in memory after
 * the query. Rows come back ordered by date then id, so the running total follows that order.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace DaldeTo
{
    /// <summary>The account's ledger: its rows of voucher by date, debit and credit, with the running balance.</summary>
    public class AccountLedger : Form
    {
        internal DataGridView DataGridView1;

        public AccountLedger(string acno)
        {
            DataGridView1 = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells };
            Controls.Add(DataGridView1);
            ClientSize = new System.Drawing.Size(800, 500);
            Text = "Ledger : " + acno;
            // Each amount lands in Debit or Credit depending on which side names the account; a
            // voucher naming it on both sides fills both.
            DataTable ledger = RspData.Rows("SELECT v_date AS Date, narration AS Particular, vchtype AS Type, CASE WHEN d_name = @acno THEN amount ELSE 0 END AS Debit, CASE WHEN c_name = @acno THEN amount ELSE 0 END AS Credit FROM voucher WHERE d_name = @acno OR c_name = @acno ORDER BY v_date, id", "@acno", acno);
            ledger.Columns.Add("Balance", typeof(decimal));
            decimal balance = 0m;
            foreach (DataRow row in ledger.Rows)
            {
                // Debit 500 then credit 200 gives balances 500, then 300.
                balance += Convert.ToDecimal(row["Debit"]) - Convert.ToDecimal(row["Credit"]);
                row["Balance"] = balance;
            }
            DataGridView1.DataSource = ledger;
        }
    }
}
