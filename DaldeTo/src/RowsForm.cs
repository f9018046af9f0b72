using System.Data;
using System.Windows.Forms;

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
        /// Shows the rows of the query, whose parameters come as name, value, name, value ...; the
        /// line under the grid counts them and, when a column is named, adds up that column.
        /// </summary>
        protected DataTable ShowRows(string sql, string sumColumn, params object[] parameters) => ShowRows(RspData.Rows(sql, parameters), sumColumn);

        protected DataTable ShowRows(DataTable rows, string sumColumn)
        {
            DataGridView1.DataSource = rows;
            LblTotal.Text = rows.Rows.Count + " rows";
            if (sumColumn != null)
                LblTotal.Text += " : " + sumColumn + " = " + rows.Compute("SUM(" + sumColumn + ")", "");
            return rows;
        }
    }
}
