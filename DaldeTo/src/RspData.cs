using System.Data;
using System.Windows.Forms;
using LorveVio;
using Microsoft.Data.SqlClient;

namespace DaldeTo
{
    /// <summary>
    /// Queries with their values as parameters, for the forms written for the program, and the
    /// field layout shared by the vouchers and reports that the RSP account screen opens.
    /// </summary>
    internal static class RspData
    {
        /// <summary>The rows of a query; parameters come as name, value, name, value ...</summary>
        public static DataTable Rows(string sql, params object[] parameters)
        {
            var table = new DataTable();
            using (var connection = new SqlConnection(DataAccess.ConnectionString))
            using (var command = Command(sql, connection, parameters))
            using (var adapter = new SqlDataAdapter(command))
                adapter.Fill(table);
            return table;
        }

        /// <summary>Runs a statement batch; parameters come as name, value, name, value ...</summary>
        public static int Run(string sql, params object[] parameters)
        {
            using (var connection = new SqlConnection(DataAccess.ConnectionString))
            using (var command = Command(sql, connection, parameters))
            {
                connection.Open();
                return command.ExecuteNonQuery();
            }
        }

        private static SqlCommand Command(string sql, SqlConnection connection, object[] parameters)
        {
            var command = new SqlCommand(sql, connection);
            for (int i = 0; i < parameters.Length; i += 2)
                command.Parameters.AddWithValue((string)parameters[i], parameters[i + 1] ?? System.DBNull.Value);
            return command;
        }

        /// <summary>The company's accounts a voucher can be paid or received through.</summary>
        public static void FillModes(ComboBox combo)
        {
            combo.DisplayMember = "aname";
            combo.ValueMember = "id";
            combo.DataSource = Rows("SELECT id, aname FROM account WHERE company = @company ORDER BY aname", "@company", DataAccess.Companyid);
        }

        /// <summary>Adds a captioned field as the next row of a two-column layout.</summary>
        public static T Field<T>(TableLayoutPanel layout, string caption, T control) where T : Control
        {
            control.Dock = DockStyle.Fill;
            layout.Controls.Add(new Label { Text = caption, AutoSize = true, Anchor = AnchorStyles.Left });
            layout.Controls.Add(control);
            return control;
        }

        /// <summary>A voucher dialog's layout: fields in two columns, Save at the foot.</summary>
        public static TableLayoutPanel Dialog(Form form, string title, Button save)
        {
            var layout = new TableLayoutPanel { Dock = DockStyle.Fill, ColumnCount = 2, AutoScroll = true, Padding = new Padding(8) };
            layout.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 130));
            layout.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100));
            save.Text = "&Save";
            save.Dock = DockStyle.Bottom;
            save.Height = 32;
            form.Text = title;
            form.ClientSize = new System.Drawing.Size(420, 360);
            form.StartPosition = FormStartPosition.CenterParent;
            form.Controls.Add(layout);
            form.Controls.Add(save);
            form.AcceptButton = save;
            return layout;
        }

        public static NumericUpDown Amount() => new NumericUpDown { Maximum = 999999999, ThousandsSeparator = true };
    }
}
