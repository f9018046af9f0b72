using System.Windows.Forms;

namespace DaldeTo
{
    /// <summary>
    /// Shows the rows of a query over the table named; with blnClose the Escape key closes it.
    /// </summary>
    public class Report : RowsForm
    {
        public StatusStrip StatusStrip1;
        public ToolStripProgressBar ToolStripProgressBar1;
        private readonly bool CloseOnEscape;

        public Report(string sql, bool blnClose, string table)
        {
            StatusStrip1 = new StatusStrip();
            ToolStripProgressBar1 = new ToolStripProgressBar();
            StatusStrip1.Items.Add(ToolStripProgressBar1);
            Controls.Add(StatusStrip1);
            CloseOnEscape = blnClose;
            KeyPreview = true;
            KeyDown += (sender, e) => { if (CloseOnEscape && e.KeyCode == Keys.Escape) Close(); };
            Text = "Report : " + table;
            ShowRows(DbConnectSqlClient.Getrecord(sql), null);
        }
    }
}
