using System.Data;
using System.Windows.Forms;
using Microsoft.Data.SqlClient;

namespace DaldeTo
{
    /// <summary>
    /// A window listing the rows of one query in a grid, with a line under it that counts them;
    /// the report and search windows of the main window build on it.
    /// </summary>
    public class RowsForm : Form
    {
        public DataGridView DataGridView1;
        public Label LblTotal;

        /// <summary>Matches the accounts of branch @Branch (a row of sgroup); 0 matches all.</summary>
        protected const string BranchFilter = " (@Branch = 0 OR ACCOUNT.SGROUP = @Branch) ";

        public RowsForm()
        {
            DataGridView1 = new DataGridView
            {
                Dock = DockStyle.Fill,
                ReadOnly = true,
                AllowUserToAddRows = false,
                AllowUserToDeleteRows = false,
                MultiSelect = false,
                SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            };
            LblTotal = new Label { Dock = DockStyle.Bottom, Height = 22 };
            ClientSize = new System.Drawing.Size(900, 500);
            StartPosition = FormStartPosition.CenterScreen;
            Controls.Add(DataGridView1);
            Controls.Add(LblTotal);
        }

        /// <summary>
        /// Shows the rows of the query; the line under the grid counts them and, when a column is
        /// named, adds up that column.
        /// </summary>
        protected DataTable ShowRows(string sql, string sumColumn, params SqlParameter[] parameters)
        {
            DataTable rows = Rows(sql, parameters);
            DataGridView1.DataSource = rows;
            LblTotal.Text = rows.Rows.Count + " rows";
            if (sumColumn != null)
                LblTotal.Text += " : " + sumColumn + " = " + rows.Compute("SUM(" + sumColumn + ")", "");
            return rows;
        }

        /// <summary>The rows of a query whose values come as parameters.</summary>
        internal static DataTable Rows(string sql, params SqlParameter[] parameters)
        {
            var rows = new DataTable();
            using (var connection = new SqlConnection(LorveVio.DataAccess.ConnectionString))
            using (var command = new SqlCommand(sql, connection))
            {
                command.Parameters.AddRange(parameters);
                connection.Open();
                rows.Load(command.ExecuteReader());
            }
            return rows;
        }
    }
}
