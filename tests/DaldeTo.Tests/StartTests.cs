/*
 * Checks start-up, sign-in and the main window's dashboard against tables it seeds itself.
 * Program.Start must pick the default company and create the schema, and Login must set the static
 * user fields in DataAccess only on a right password. Dashboard tests point DataAccess.Companyid
 * at a company of their own, so the recovery counts come only from its seeded accounts. Private
 * controls and handlers of the forms are reached through FormInternals.Field and
 * FormInternals.Invoke.
 */
using System.Linq;
using System.Windows.Forms;
using DaldeTo.My;
using LorveVio;
using static DaldeTo.Tests.FormInternals;

namespace DaldeTo.Tests
{
    public class StartTests
    {
        public StartTests() => Database.Start();

        /// <summary>A company of its own with live accounts of 0, 3, 6 and 10 dues and one closed.</summary>
        private static int SeedCompany()
        {
            // A fresh company name makes the id lookup below match only this company.
            string company = Database.NewId();
            Database.Run($"INSERT INTO company (company, dtfrom, dtto, ELastYear, CDefault) VALUES ('{company}', '2020-04-01', '2030-03-31', 0, 0)");
            int id = (int)Database.Rows($"SELECT id FROM company WHERE company = '{company}'").Rows[0]["id"];
            // Each tuple is (dues, closed). The closed account has 1 due, which would fall in the
            // 0 to 1 bucket if closed accounts were counted.
            foreach (var (dues, closed) in new[] { (0, 0), (3, 0), (6, 0), (10, 0), (1, 1) })
            {
                string acno = Database.NewId();
                Database.Run($"INSERT INTO account (id, aname, Company) VALUES ('{acno}', 'Hirer', {id})");
                Database.Run($"INSERT INTO vaccount (id, vname, method, aclosed, Dues) VALUES ('{acno}', 'Hirer', 0, {closed}, {dues})");
            }
            return id;
        }

        [Fact]
        public void StartCreatesTheSchemaAndSelectsTheDefaultCompany()
        {
            Assert.True(DbConnectSqlClient.dbconnected);
            // The default company is read before Start, so the test can check that Start selected
            // it.
            var company = Database.Rows("SELECT id, company FROM company WHERE CDefault = 1").Rows[0];
            Program.Start();
            ProjectFunction.SilentAlert = true;
            Assert.Equal((int)company["id"], DataAccess.Companyid);
            Assert.Equal(company["company"].ToString(), DataAccess.Companyname);
            // GetRecordCount takes a FROM clause fragment. A count of 1 means a user table named
            // vaccount exists.
            Assert.Equal(1, DbConnectSqlClient.GetRecordCount(" FROM sys.Tables WHERE  Type = N'U' AND Name = N'vaccount'"));
        }

        [Fact]
        public void SeededAdminSignsInAndAWrongPasswordIsRefused()
        {
            using var login = new Login();
            login.TxtUserId.Text = "admin";
            login.TxtPassword.Text = "wrong";
            // MessageBoxes counts the message boxes shown during the call; a wrong password must
            // show exactly one and sign no one in.
            Assert.Equal(1, MessageBoxes(() => Invoke(login, "BtnLogin_Click")));
            Assert.Equal(0, DataAccess.USERID);
            Assert.Equal(DialogResult.None, login.DialogResult);
            login.TxtPassword.Text = "admin";
            try
            {
                Invoke(login, "BtnLogin_Click");
                Assert.Equal(DialogResult.OK, login.DialogResult);
                Assert.Equal((1, "Admin"), (DataAccess.USERID, DataAccess.Username));
                Assert.Equal((int)Database.Rows("SELECT id FROM userlogin WHERE userid = 'admin'").Rows[0]["id"], DataAccess.UserIdNo);
            }
            finally { (DataAccess.USERID, DataAccess.UserIdNo, DataAccess.Username) = (0, 0, ""); }
        }

        [Fact]
        public void DashboardDrawsTheRecoveryBarsAndTilesFromTheData()
        {
            int before = DataAccess.Companyid;
            // DataAccess.Companyid is swapped so the dashboard counts only the accounts seeded
            // here; the value is put back at the end.
            DataAccess.Companyid = SeedCompany();
            string title = Database.NewId();
            // Two open tasks share one fresh title, so their tile must show a count of 2.
            Database.Run($"INSERT INTO ATask (tdate, Title, Message, Role, fstatus, fclose) VALUES ('2026-01-01', '{title}', 'call', 0, 'OPEN', 0), ('2026-01-02', '{title}', 'visit', 0, 'OPEN', 0)");
            using var main = new FinanceMain();
            Field<CheckBox>(main, "ChkDashboard").Checked = true;
            main.DashboardShow();
            var tiles = Field<FlowLayoutPanel>(main, "FlowLayoutPanel1").Controls;
            var bars = tiles[0].Controls.OfType<CustomProgressBar>().Select(bar => bar.Tag?.ToString()).ToList();
            Assert.Equal("RecoveryPanel", tiles[0].Name);
            // Worked count: 5 accounts with 4 live and 1 closed. The live dues 0, 3, 6 and 10 each
            // fall into a different bucket, once apiece.
            Assert.Contains("Total = 5 : Live = 4 : Closed = 1", bars);
            Assert.Contains("Dues 0 to 1 = 1", bars);
            Assert.Contains("Dues 2 to 4 = 1", bars);
            Assert.Contains("Dues 5 to 8 = 1", bars);
            Assert.Contains("9 & Above = 1", bars);
            var tile = tiles.Cast<Control>().Single(t => t.Controls["Title"]?.Text == title);
            Assert.Equal("2", tile.Controls["Count"].Text);
            DataAccess.Companyid = before;
        }

        [Fact]
        public void DashboardBoxesHideAndShowTheirParts()
        {
            using var main = new FinanceMain();
            main.Show();
            main.DashboardShow();
            var recovery = Field<CheckBox>(main, "CheckBox2");
            var tiles = Field<FlowLayoutPanel>(main, "FlowLayoutPanel1");
            recovery.Checked = true;
            Assert.True(tiles.Controls[0].Visible);
            Assert.Equal("Hide Recovery", recovery.Text);
            var dashboard = Field<CheckBox>(main, "CheckBox1");
            // Unchecking the dashboard box also clears ProjectFunction.ShowDashboard, so the
            // DashboardShow call below adds no tiles.
            dashboard.Checked = false;
            Assert.False(ProjectFunction.ShowDashboard);
            Assert.False(tiles.Visible);
            Assert.Equal("Show Dashboard", dashboard.Text);
            int count = tiles.Controls.Count;
            main.DashboardShow();
            Assert.Equal(count, tiles.Controls.Count);
            dashboard.Checked = true;
            Assert.True(tiles.Visible);
        }

        [Fact]
        public void RecoveryBarOpensTheDueReportOfItsBucket()
        {
            using var main = new FinanceMain();
            // The fourth bar's click opens a DueReport filtered to dues above 8, the same range as
            // the 9 & Above bar; Last() takes the newest one open.
            Invoke(main, "ProgressBar4_Click_1");
            var report = Application.OpenForms.OfType<DueReport>().Last();
            Assert.Equal(" ISNULL(VACCOUNT.Dues,0) > 8", report.ReportExtraSearch);
            report.Close();
        }

        [Fact]
        public void KeyOrMouseInputSetsTheWelcomeMessage()
        {
            MyProject.Forms.Main.LblMessage.Text = "";
            ProjectFunction.IdelTime = 30;
            var key = new Message { Msg = 256 };
            // A false result lets the message go on. The filter resets the idle counter from 30 to
            // 0 and sets the welcome text.
            Assert.False(new MessageFilter().PreFilterMessage(ref key));
            Assert.Equal("Welcome", MyProject.Forms.Main.LblMessage.Text);
            Assert.Equal(0, ProjectFunction.IdelTime);
        }
    }
}
