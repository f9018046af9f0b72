/*
 * Runs FinanceMain's non-public click handlers by reflection and checks the rows that the windows
 * they open display. Click invokes a handler through FormInternals.Answering, and Answer deals
 * with each window that was not open before the call. Answer passes a SearchRecord to the test's
 * callback and collects the DataTable behind each Report or RowsForm grid. Any other window counts
 * as an error, and a window still visible with no DialogResult is closed. Errors are held until
 * every window has been dealt with and then thrown. The Account, NewBranch and Receipt helpers
 * write the fixture rows with raw SQL, and results are compared by their ID or name columns.
 */
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using LorveVio;

namespace DaldeTo.Tests
{
    /// <summary>
    /// The menu jobs, button and tiles of the main window, through its own handlers: each shows the
    /// rows its query gives over data the test writes, with the branch and due filters applied.
    /// </summary>
    public class MainWindowTests
    {
        /// <summary>
        /// xUnit makes a new instance per test, so Database.Start runs before each one.
        /// </summary>
        public MainWindowTests() => Database.Start();

        /// <summary>
        /// Runs a handler of the main window. A search window it opens goes to <paramref name="search"/>
        /// when given; every other window it opens, modal or not, is read and closed. Returns the reports'
        /// rows in the order they opened.
        /// </summary>
        private static List<DataTable> Click(FinanceMain main, string handler, Action<SearchRecord> search = null)
        {
            // Collects the grid tables in the order the windows were answered.
            var shown = new List<DataTable>();
            // Windows open before the handler runs go into seen, so only windows the handler opens
            // are answered.
            var seen = new HashSet<Form>(Application.OpenForms.Cast<Form>());
            // Errors are stored rather than thrown inside Answer. Every window still gets closed,
            // and the last error is the one thrown.
            Exception error = null;
            void Answer(Form form)
            {
                try
                {
                    // A SearchRecord with no callback falls through to the final branch and is
                    // reported as an unexpected window.
                    if (form is SearchRecord searchRecord && search != null) search(searchRecord);
                    else if (form is Report report) shown.Add((DataTable)report.DataGridView1.DataSource);
                    else if (form is RowsForm rows) shown.Add((DataTable)rows.DataGridView1.DataSource);
                    else error = new Exception("Unexpected window: " + form.Text + " " + string.Join(" ", form.Controls.Cast<Control>().Select(c => c.Text)));
                }
                catch (Exception ex) { error = ex; }
                finally { if (form.Visible && form.DialogResult == DialogResult.None) form.Close(); }
            }
            // The handler is looked up by name among non-public instance methods and called with
            // the main window as sender and empty event args. The seen set and Answer go to
            // FormInternals.Answering with the call.
            FormInternals.Answering(seen, () => typeof(FinanceMain).GetMethod(handler, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(main, new object[] { main, EventArgs.Empty }), Answer);
            // After the handler returns, any visible window not yet seen is answered. ToList
            // copies OpenForms first, because closing a form changes that collection.
            foreach (Form form in Application.OpenForms.Cast<Form>().Where(f => f.Visible).ToList())
                if (seen.Add(form)) Answer(form);
            // Thrown only after every window is closed, so a failure leaves no window open for the
            // next test.
            if (error != null) throw error;
            return shown;
        }

        /// <summary>Picks the row of the given id and presses OK.</summary>
        private static void Pick(SearchRecord search, object id)
        {
            // Matches the first cell's text against id.ToString(), so an int branch id matches its
            // grid text. Single fails if the id appears in no row or in several.
            var row = search.DataGridView1.Rows.Cast<DataGridViewRow>().Single(r => r.Cells[0].Value.ToString() == id.ToString());
            // Setting CurrentCell selects the row that OK then acts on.
            search.DataGridView1.CurrentCell = row.Cells[0];
            search.BtnOk.PerformClick();
        }

        /// <summary>
        /// Reads a column as strings; a DBNull value becomes an empty string.
        /// </summary>
        private static List<string> Column(DataTable rows, string column) => rows.Rows.Cast<DataRow>().Select(r => r[column].ToString()).ToList();

        private static int NewBranch()
        {
            string name = Database.NewId();
            // A branch is an sgroup row with fgroup 17, and its id is read back by the unique
            // name.
            Database.Run($"INSERT INTO sgroup (fgroup, sname) VALUES (17, '{name}')");
            return Convert.ToInt32(Database.Rows($"SELECT id FROM sgroup WHERE sname = '{name}'").Rows[0]["id"]);
        }

        /// <summary>A live flat account of branch <paramref name="branch"/>: 10000 financed on 12 x 1000.</summary>
        private static string Account(int branch, string set = null)
        {
            string id = Database.NewId("Account");
            Database.Run($"INSERT INTO account (id, aname, fgroup, sgroup, Company) VALUES ('{id}', '{id}', 17, {branch}, {DataAccess.Companyid})");
            // Every fixture account starts open and not seized, with 10000 financed on 12
            // instalments of 1000.
            Database.Run($"INSERT INTO vaccount (id, vname, method, aclosed, finance, ins1, month1, agdate, seized) VALUES ('{id}', '{id}', 0, 0, 10000, 1000, 12, '2024-01-01', 0)");
            // set is a raw SQL SET clause applied after the insert, so a test can override any of
            // the columns above.
            if (set != null) Database.Run($"UPDATE vaccount SET {set} WHERE id = '{id}'");
            return id;
        }

        private static void Receipt(string acno, int amount, int bounce = 0) =>
            Database.Run($"INSERT INTO vvoucher (id, vdate, acno, iamt, damt, hamt, dueint, vchtype, bounce) VALUES ('{Database.NewId("Receipt")}', '2024-02-01', '{acno}', {amount}, 0, 0, 0, 0, {bounce})");

        [Theory]
        [InlineData("DueReportToolStripMenuItem1_Click", "TOTALDUE", 3000)]
        [InlineData("RecoveryToolStripMenuItem_Click", "TOTAL", 3000)]
        [InlineData("POSReportToolStripMenuItem2_Click", "POS", 7500)]
        [InlineData("BusinessDoneToolStripMenuItem2_Click", "FINANCE", 10000)]
        public void BranchReportListsThePickedBranchOnly(string handler, string column, int expected)
        {
            int branch = NewBranch();
            // The account in the picked branch and one in another branch get the same dues, so
            // only the branch filter can tell them apart.
            string mine = Account(branch, "dues = 3, totaldue = 3000");
            string other = Account(NewBranch(), "dues = 3, totaldue = 3000");
            foreach (var acno in new[] { mine, other })
            {
                Receipt(acno, 3000);
                // Each account gets a 3000 receipt plus a 500 receipt marked bounced.
                Receipt(acno, 500, bounce: 1);
            }
            using var main = new FinanceMain();
            // Each handler opens exactly one report, after its search window picks the branch id.
            var rows = Click(main, handler, search => Pick(search, branch)).Single();
            var row = rows.Rows.Cast<DataRow>().Single(r => r["ID"].ToString() == mine);
            // The column and the expected value come from each InlineData row.
            Assert.Equal(expected, Convert.ToDecimal(row[column]));
            Assert.DoesNotContain(other, Column(rows, "ID"));
        }

        [Fact]
        public void NpaCasesListOldDuesOfThreeOrMore()
        {
            // Two hundred days before today, well past the ten days used for the recent account.
            string old = DateTime.Today.AddDays(-200).ToString("yyyy-MM-dd");
            string npa = Account(0, $"dues = 4, lastreceived = '{old}'");
            string recent = Account(0, $"dues = 4, lastreceived = '{DateTime.Today.AddDays(-10):yyyy-MM-dd}'");
            // This account has old dues but only two, which is below the three the case needs.
            string fewDues = Account(0, $"dues = 2, lastreceived = '{old}'");
            using var main = new FinanceMain();
            var ids = Column(Click(main, "NPACasesToolStripMenuItem_Click").Single(), "ID");
            Assert.Contains(npa, ids);
            Assert.DoesNotContain(recent, ids);
            Assert.DoesNotContain(fewDues, ids);
        }

        [Fact]
        public void TimeGivenReportListsAccountsGivenTime()
        {
            // Time is given up to ten days ahead; the other account has no timeupto value.
            string given = Account(0, $"timeupto = '{DateTime.Today.AddDays(10):yyyy-MM-dd}'");
            string notGiven = Account(0);
            using var main = new FinanceMain();
            var ids = Column(Click(main, "TimeGivenReportToolStripMenuItem_Click").Single(), "ID");
            Assert.Contains(given, ids);
            Assert.DoesNotContain(notGiven, ids);
        }

        [Theory]
        [InlineData("ToolStripMenuItem1_Click", true, true)]
        [InlineData("ToolStripMenuItem2_Click", true, false)]
        [InlineData("ToolStripMenuItem3_Click", false, true)]
        public void AsignTaskListsAllPendingOrClosedTasks(string handler, bool listsOpen, bool listsClosed)
        {
            string open = Database.NewId(), closed = Database.NewId();
            // Both tasks have fstatus OPEN and differ only in fclose. Each InlineData row says
            // which of the two its handler lists.
            Database.Run($"INSERT INTO ATask (tdate, Title, Message, Role, fstatus, fclose) VALUES ('2026-01-01', '{open}', 'call', 0, 'OPEN', 0), ('2026-01-01', '{closed}', 'visit', 0, 'OPEN', 1)");
            using var main = new FinanceMain();
            var titles = Column(Click(main, handler).Single(), "TITLE");
            Assert.Equal(listsOpen, titles.Contains(open));
            Assert.Equal(listsClosed, titles.Contains(closed));
        }

        [Fact]
        public void DisbursmentPendingListsFinanceNotYetPaidOut()
        {
            string pending = Account(0), paid = Account(0), untouched = Account(0);
            // The pending account has 6000 of its 10000 paid out, and the paid account has all
            // 10000 paid out.
            Database.Run($"INSERT INTO vvoucher (id, vdate, acno, piamt, pdamt, vchtype) VALUES ('{Database.NewId()}', '2024-01-01', '{pending}', 6000, 0, 1), ('{Database.NewId()}', '2024-01-01', '{paid}', 10000, 0, 1)");
            // The pending account also has 1000 received in TaskVch, so its expected 3000 equals
            // 10000 less 6000 less 1000.
            Database.Run($"INSERT INTO TaskVch (vdate, receive, sno) VALUES ('2024-01-01', 1000, '{pending}'), ('2024-01-01', 0, '{paid}')");
            using var main = new FinanceMain();
            var rows = Click(main, "DisbursmentPendingToolStripMenuItem_Click").Single();
            Assert.Equal(3000, Convert.ToInt32(rows.Rows.Cast<DataRow>().Single(r => r["ID"].ToString() == pending)["PENDING"]));
            // The untouched account has no payout rows, so its whole 10000 is pending.
            Assert.Equal(10000, Convert.ToInt32(rows.Rows.Cast<DataRow>().Single(r => r["ID"].ToString() == untouched)["PENDING"]));
            Assert.DoesNotContain(paid, Column(rows, "ID"));
        }

        [Fact]
        public void AllAddressListsEveryAddressWithItsArea()
        {
            string area = Database.NewId(), person = Database.NewId();
            // The address row points at the new area by its id.
            Database.Run($"INSERT INTO area (id, area, pincode) VALUES ('{area}', 'North', '570001'); INSERT INTO address (id, aname, area, mobile) VALUES ('{person}', 'Ravi', '{area}', '98450')");
            using var main = new FinanceMain();
            var row = Click(main, "AllAddressToolStripMenuItem_Click").Single().Rows.Cast<DataRow>().Single(r => r["ID"].ToString() == person);
            Assert.Equal("North", row["AREA"].ToString());
        }

        [Fact]
        public void PayInSlipListsChequesToDepositAndDepositedChequesTheRest()
        {
            string acno = Account(0);
            string toDeposit = Database.NewId(), deposited = Database.NewId(), bounced = Database.NewId();
            // Three cheques on one account: one neither posted nor bounced, one posted, one
            // bounced.
            Database.Run($"INSERT INTO Cheque (AcNo, CDate, Cno, CAmt, Bounce, Posted) VALUES ('{acno}', '2024-03-01', '{toDeposit}', 1000, 0, 0), ('{acno}', '2024-03-01', '{deposited}', 1000, 0, 1), ('{acno}', '2024-03-01', '{bounced}', 1000, 1, 0)");
            using var main = new FinanceMain();
            var slip = Column(Click(main, "PayInSlipToolStripMenuItem_Click").Single(), "CNO");
            var done = Column(Click(main, "DepositedChequesToolStripMenuItem_Click").Single(), "CNO");
            Assert.Contains(toDeposit, slip);
            Assert.DoesNotContain(deposited, slip);
            Assert.DoesNotContain(bounced, slip);
            // Intersecting with this test's cheque numbers ignores rows from other tests. Only the
            // posted cheque is listed as deposited.
            Assert.Equal(new[] { deposited }, done.Intersect(new[] { toDeposit, deposited, bounced }));
        }

        [Fact]
        public void SeizingVoucherReportListsTheSeizingVouchers()
        {
            string acno = Account(0), voucher = Database.NewId();
            Database.Run($"INSERT INTO seizing (id, sdate, acno, sname, amount) VALUES ('{voucher}', '2024-04-01', '{acno}', 'Seizer', 2500)");
            using var main = new FinanceMain();
            var row = Click(main, "SeizingVoucherReportToolStripMenuItem_Click").Single().Rows.Cast<DataRow>().Single(r => r["ID"].ToString() == voucher);
            // VNAME shows the account id, because Account stores the id as vname.
            Assert.Equal(acno, row["VNAME"].ToString());
        }

        [Fact]
        public void UserDefineOpensOnlyForASignedInUser()
        {
            string acno = Account(0), note = Database.NewId();
            Database.Run($"INSERT INTO duserdefine (uid, udate, acno, udnote) VALUES (2, '2024-05-01', '{acno}', '{note}')");
            using var main = new FinanceMain();
            // With USERID 0 the handler opens no window at all.
            DataAccess.USERID = 0;
            Assert.Empty(Click(main, "UserDefineToolStripMenuItem_Click"));
            // Signed in as user 1; the finally block puts 0 back so other tests see no user.
            DataAccess.USERID = 1;
            try
            {
                var rows = Click(main, "UserDefineToolStripMenuItem_Click").Single();
                // The note saved with uid 2 must show "Call and Informed" as its UNAME.
                Assert.Equal("Call and Informed", rows.Rows.Cast<DataRow>().Single(r => r["UDNOTE"].ToString() == note)["UNAME"].ToString());
            }
            finally { DataAccess.USERID = 0; }
        }

        [Fact]
        public void ManageTaskAddsAndClosesATaskAndTheDashboardFollows()
        {
            string title = Database.NewId();
            using var main = new FinanceMain();
            // The dashboard tiles sit in the private FlowLayoutPanel1, which is read by
            // reflection.
            var tiles = (FlowLayoutPanel)typeof(FinanceMain).GetField("FlowLayoutPanel1", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(main);
            // A tile counts as this task's when it has a child control named "Title" carrying the
            // task's title.
            bool Shown() => tiles.Controls.Cast<Control>().Any(t => t.Controls["Title"]?.Text == title);
            // The task window arrives as a SearchRecord, and the callback fills in and adds the
            // new task.
            Click(main, "IconButton6_Click", search =>
            {
                search.TxtTitle.Text = title;
                search.TxtMessage.Text = "Visit the dealer";
                search.BtnAdd.PerformClick();
            });
            Assert.True(Shown());
            Click(main, "IconButton6_Click", search =>
            {
                var row = search.DataGridView1.Rows.Cast<DataGridViewRow>().Single(r => r.Cells["TITLE"].Value.ToString() == title);
                search.DataGridView1.CurrentCell = row.Cells[0];
                // The second opening finds the task by its TITLE cell and closes it.
                search.BtnCloseTask.PerformClick();
            });
            // The tile is gone once the task is closed.
            Assert.False(Shown());
        }

        [Fact]
        public void TrTileListsLiveAccountsOfTrVehicles()
        {
            string tr = Database.NewId(), registered = Database.NewId();
            // One vehicle is flagged TR and the other is not.
            Database.Run($"INSERT INTO vehicle (id, vehicle_no, TR) VALUES ('{tr}', 'TR', 1), ('{registered}', 'KA01', 0)");
            string onTr = Account(0, $"vehicle = '{tr}'"), onRegistered = Account(0, $"vehicle = '{registered}'");
            using var main = new FinanceMain();
            var ids = Column(Click(main, "LblTR_Click").Single(), "ID");
            Assert.Contains(onTr, ids);
            Assert.DoesNotContain(onRegistered, ids);
        }

        [Fact]
        public void SeizedPictureListsTheSeizedVehicles()
        {
            // The seized account has seized = 2, while the other keeps the 0 that Account writes.
            string seized = Account(0, "seized = 2"), free = Account(0);
            using var main = new FinanceMain();
            var ids = Column(Click(main, "IconPictureBox2_Click").Single(), "ID");
            Assert.Contains(seized, ids);
            Assert.DoesNotContain(free, ids);
        }
    }
}
