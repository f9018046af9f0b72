using System.Data;
using System.Windows.Forms;

namespace DaldeTo
{
    /// <summary>
    /// Shows the rows of a query over the table named; with blnClose the Escape key closes it.
    /// </summary>
    public class Report : Form
    {
        public DataGridView DataGridView1;
        public StatusStrip StatusStrip1;
        public ToolStripProgressBar ToolStripProgressBar1;
        public ToolStripStatusLabel LblCount;
        private readonly bool CloseOnEscape;

        public Report(string sql, bool blnClose, string table)
        {
            InitializeComponent();
            CloseOnEscape = blnClose;
            Text = "Report : " + table;
            DataTable rows = DbConnectSqlClient.Getrecord(sql);
            DataGridView1.DataSource = rows;
            LblCount.Text = rows.Rows.Count + " rows";
        }

        private void InitializeComponent()
        {
            DataGridView1 = new DataGridView();
            StatusStrip1 = new StatusStrip();
            ToolStripProgressBar1 = new ToolStripProgressBar();
            LblCount = new ToolStripStatusLabel();
            DataGridView1.Dock = DockStyle.Fill;
            DataGridView1.ReadOnly = true;
            DataGridView1.AllowUserToAddRows = false;
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells;
            StatusStrip1.Items.AddRange(new ToolStripItem[] { LblCount, ToolStripProgressBar1 });
            ClientSize = new System.Drawing.Size(900, 500);
            Controls.Add(DataGridView1);
            Controls.Add(StatusStrip1);
            KeyPreview = true;
            KeyDown += (sender, e) => { if (CloseOnEscape && e.KeyCode == Keys.Escape) Close(); };
        }
    }
}
