/*
 * Runs the program's startup in a fixed order: visual styles, then Start's database setup, then a
 * login dialog that must return OK before the message filter is added and the main window runs.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using DaldeTo.My;

namespace DaldeTo
{
    internal static class Program
    {
        [STAThread]
        private static void Main()
        {
            Application.EnableVisualStyles();
            // Must run before any window is created, so it stays ahead of Start and the login
            // dialog.
            Application.SetCompatibleTextRenderingDefault(false);
            Start();
            using (var login = new Login())
                if (login.ShowDialog() != DialogResult.OK)
                    return;
            Application.AddMessageFilter(new MessageFilter());
            Application.Run(MyProject.Forms.Main);
        }

        /// <summary>
        /// Connects to the server of the settings, creates the tables a first run lacks without
        /// their notices, and selects the default company.
        /// </summary>
        internal static void Start()
        {
            LorveVio.DataAccess.SetConnection(MySettingsProperty.Settings.ServerString);
            DbConnectSqlClient.dbconnected = LorveVio.CustomFunction.UserDAL.IsServerConnected();
            // Set only around table creation; it is reset below so the notices of later saves show
            // again.
            ProjectFunction.SilentAlert = true;
            CreateSqliteTable.Createtable();
            CreateSqliteTable.FinanceCreatetable();
            CreateSqliteTable.DealingCreatetable();
            CreateSqliteTable.PawnCreatetable();
            ProjectFunction.SilentAlert = false;
            LorveVio.DataAccess.SelectCompany((int)Conversion.Val(DbConnectSqlClient.GetRecordName("SELECT id FROM company WHERE CDefault = 1")));
        }
    }
}
