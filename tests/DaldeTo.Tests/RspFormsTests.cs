/*
 * Drives each form that the RSP account screen opens, one test per form, against tables the test
 * seeds itself. Each test writes account rows with SeedAccount, opens a form on them, sets its
 * public controls and calls Save, which runs the form's save handler. It then reads the tables
 * back through Database.Rows to see what the form wrote. The last tests check read-only views:
 * ledger running balances, the per-kind voucher report, the fore-closure figures and the screen's
 * embedded image.
 */
using System.Data;
using System.Linq;
using System.Windows.Forms;
using LorveVio;

namespace DaldeTo.Tests
{
    /// <summary>The forms the RSP account screen opens, each through its own code on the stand-in.</summary>
    public class RspFormsTests
    {
        /// <summary>
        /// xUnit builds a new instance for each test, so Database.Start runs before every test in
        /// this class.
        /// </summary>
        public RspFormsTests() => Database.Start();

        /// <summary>
        /// Runs the form's BtnSave_Click handler by name through FormInternals, as a click on the
        /// save button would, so the tests never show a save dialog.
        /// </summary>
        private static void Save(Form form) => FormInternals.Invoke(form, "BtnSave_Click");

        /// <summary>An account of the company with a cash account to pay through; returns (account, cash).</summary>
        private static (string acno, string cash) SeedAccount()
        {
            // Each call makes fresh ids, so tests that seed several accounts, as FinVchReport
            // does, never collide. Both rows take the current DataAccess.Companyid.
            string acno = Database.NewId(), cash = Database.NewId();
            Database.Run($"INSERT INTO account (id, aname, Company) VALUES ('{acno}', 'Hirer', {DataAccess.Companyid}), ('{cash}', 'Cash', {DataAccess.Companyid})");
            // Only the hirer gets a vaccount row. Its baddress H1 and gurantor G1 are what
            // ReAgreement later loads as the hirer and first guarantor.
            Database.Run($"INSERT INTO vaccount (id, vname, method, baddress, gurantor, finance, agdate, commance) VALUES ('{acno}', 'Hirer', 1, 'H1', 'G1', 100000, '2025-01-01', '2025-01-01')");
            return (acno, cash);
        }

        [Fact]
        public void HandloanPaymentChangesTheLoanGivenOfItsVoucher()
        {
            var (acno, cash) = SeedAccount();
            string id = Database.NewId();
            // The voucher carries its amount in pdamt and its payment account in mode; the form
            // must show both on opening before the edit is tried.
            Database.Run($"INSERT INTO vvoucher (id, vchno, vdate, acno, mode, pdamt, vchtype, note, edate) VALUES ('{id}', '', '{DateTime.Today:yyyy-MM-dd}', '{acno}', '{cash}', 5000, 0, 'loan', GETDATE())");
            using var form = new HandloanPayment(id, acno);
            Assert.Equal(5000m, form.TxtAmount.Value);
            Assert.Equal(cash, form.CmbMode.SelectedValue);
            form.TxtAmount.Value = 7000;
            Save(form);
            Assert.Equal(DialogResult.OK, form.DialogResult);
            // The edited 7000 must land on the same voucher id, so saving updates this row rather
            // than adding one.
            Assert.Equal(7000, Convert.ToInt32(Database.Rows($"SELECT pdamt FROM vvoucher WHERE id = '{id}'").Rows[0]["pdamt"]));
        }

        [Fact]
        public void HandloanPaymentOfAHandLoanPostsItToTheAccounts()
        {
            var (acno, cash) = SeedAccount();
            string id = Database.NewId();
            // This voucher fills phamt instead of pdamt. That is the case in which saving also
            // posts to the voucher table.
            Database.Run($"INSERT INTO vvoucher (id, vchno, vdate, acno, mode, phamt, vchtype, note, edate) VALUES ('{id}', '', '{DateTime.Today:yyyy-MM-dd}', '{acno}', '{cash}', 3000, 0, 'hand loan', GETDATE())");
            using var form = new HandloanPayment(id, acno);
            form.TxtAmount.Value = 4000;
            Save(form);
            Assert.Equal(4000, Convert.ToInt32(Database.Rows($"SELECT phamt FROM vvoucher WHERE id = '{id}'").Rows[0]["phamt"]));
            // Single() requires exactly one posted row for this voucher id with vchid 12, so a
            // save must not post twice.
            var posted = Database.Rows($"SELECT d_name, c_name, amount FROM voucher WHERE sno = '{id}' AND vchid = 12").Rows.Cast<DataRow>().Single();
            // The posting debits the hirer account and credits the cash account with the edited
            // 4000, not the seeded 3000.
            Assert.Equal((acno, cash, 4000m), (posted["d_name"].ToString(), posted["c_name"].ToString(), Convert.ToDecimal(posted["amount"])));
        }

        [Fact]
        public void SeizingSavesAVoucherOfTheAccount()
        {
            var (acno, cash) = SeedAccount();
            // An empty id opens the form for a new entry on the given account.
            using var form = new Seizing("", acno);
            form.TxtSname.Text = "Agent";
            form.TxtAmount.Value = 2500;
            form.CmbMode.SelectedValue = cash;
            Save(form);
            Assert.Equal(DialogResult.OK, form.DialogResult);
            // Single() proves the save added exactly one seizing row for the account, with the
            // chosen mode stored as the cash account id.
            var row = Database.Rows($"SELECT sname, Amount, mode FROM seizing WHERE acno = '{acno}'").Rows.Cast<DataRow>().Single();
            Assert.Equal("Agent", row["sname"]);
            Assert.Equal(2500m, Convert.ToDecimal(row["Amount"]));
            Assert.Equal(cash, row["mode"]);
        }

        [Fact]
        public void EmiContinueSavesAContinueEntry()
        {
            var (acno, _) = SeedAccount();
            using var form = new EmiContinue("", acno);
            form.TxtMonths.Value = 6;
            form.TxtAmount.Value = 1200;
            Save(form);
            Assert.Equal(DialogResult.OK, form.DialogResult);
            var row = Database.Rows($"SELECT cmonth, Amount FROM FContinue WHERE acno = '{acno}'").Rows.Cast<DataRow>().Single();
            Assert.Equal(6, Convert.ToInt32(row["cmonth"]));
            Assert.Equal(1200, Convert.ToInt32(row["Amount"]));
        }

        [Fact]
        public void ReAgreementSavesAndTheAccountTakesTheNewParties()
        {
            var (acno, _) = SeedAccount();
            // On opening, the form fills TxtHirer from vaccount.baddress, H1, as the next line
            // checks.
            using var form = new ReAgreement("", acno);
            Assert.Equal("H1", form.TxtHirer.Text);
            form.TxtHirer.Text = "H2";
            form.TxtAmount.Value = 500;
            Save(form);
            Assert.Equal(DialogResult.OK, form.DialogResult);
            var row = Database.Rows($"SELECT hirer, g1, Amount FROM ReAg WHERE acno = '{acno}'").Rows.Cast<DataRow>().Single();
            Assert.Equal("H2", row["hirer"]);
            // g1 keeps G1 from the account's gurantor because only the hirer was changed.
            Assert.Equal("G1", row["g1"]);
            // Saving also rewrites the account's own baddress, so vaccount carries the new hirer.
            Assert.Equal("H2", Database.Rows($"SELECT baddress FROM vaccount WHERE id = '{acno}'").Rows[0]["baddress"]);
        }

        [Fact]
        public void RtaworkSavesATaskOfTheVehicleAndEditingKeepsItsVehicle()
        {
            string vehicle = Database.NewId();
            // Id "0" opens a new task for the given vehicle.
            using (var form = new Rtawork("0", vehicle))
            {
                form.TxtTitle.Text = "RC transfer";
                Save(form);
                Assert.Equal(DialogResult.OK, form.DialogResult);
            }
            string id = Database.Rows($"SELECT id FROM WTASK WHERE vehicle = '{vehicle}'").Rows[0]["id"].ToString();
            // Reopening by id with an empty vehicle must load the saved title and keep the stored
            // vehicle on save.
            using (var form = new Rtawork(id, ""))
            {
                Assert.Equal("RC transfer", form.TxtTitle.Text);
                form.ChkClose.Checked = true;
                Save(form);
            }
            // Querying by vehicle with Single() shows the edit kept the vehicle and added no
            // second row.
            var row = Database.Rows($"SELECT Title, fstatus, fclose FROM WTASK WHERE vehicle = '{vehicle}'").Rows.Cast<DataRow>().Single();
            Assert.Equal("NONE", row["fstatus"]);
            Assert.True(Convert.ToBoolean(row["fclose"]));
        }

        [Fact]
        public void AccountLedgerRunsTheBalanceOverDebitsAndCredits()
        {
            var (acno, cash) = SeedAccount();
            // Worked balance: the 100000 debit to the account gives 100000, the 30000 credit gives
            // 70000 and the 20000 credit gives 50000.
            Database.Run($"INSERT INTO voucher (sno, v_date, d_name, c_name, amount, narration, vchid) VALUES ('1', '2025-01-01', '{acno}', '{cash}', 100000, 'loan', 11), ('2', '2025-02-01', '{cash}', '{acno}', 30000, 'emi', 10), ('3', '2025-03-01', '{cash}', '{acno}', 20000, 'emi', 10)");
            using var form = new AccountLedger(acno);
            var balances = ((DataTable)form.DataGridView1.DataSource).Rows.Cast<DataRow>().Select(row => Convert.ToDecimal(row["Balance"]));
            Assert.Equal(new[] { 100000m, 70000m, 50000m }, balances);
        }

        [Fact]
        public void FinVchReportListsTheAccountsVouchersOfEachKind()
        {
            var (acno, _) = SeedAccount();
            var (other, _) = SeedAccount();
            // Both accounts get one row of each kind, so a report that ignored acno would show two
            // rows.
            foreach (string account in new[] { acno, other })
            {
                Database.Run($"INSERT INTO seizing (id, sdate, acno, sname) VALUES ('{Database.NewId()}', '2025-05-01', '{account}', 'Agent')");
                Database.Run($"INSERT INTO FContinue (id, cdate, acno, cmonth) VALUES ('{Database.NewId()}', '2025-05-01', '{account}', 3)");
                Database.Run($"INSERT INTO ReAg (id, adate, acno, hirer) VALUES ('{Database.NewId()}', '2025-05-01', '{account}', 'H3')");
            }
            // Kinds 0, 1 and 2 are told apart by a column only their own table has: seizing's
            // sname, FContinue's cmonth and ReAg's hirer.
            string[] marks = { "sname", "cmonth", "hirer" };
            for (int kind = 0; kind < 3; kind++)
            {
                using var form = new FinVchReport(acno, kind);
                var rows = ((DataTable)form.DataGridView1.DataSource).Rows;
                Assert.Single(rows);
                Assert.True(rows[0].Table.Columns.Contains(marks[kind]));
            }
        }

        [Fact]
        public void ForeCloserStatesWhatClosingTheLoanTakes()
        {
            using var form = new ForeCloser { Finance = 100000, TotalReceived = 40000, TotalHandloan = 5000, CMonths = 10 };
            // The grid is read only after Show.
            form.Show();
            // Rows are keyed by the first word of Particular, such as Less and Amount.
            var amounts = ((DataTable)form.DataGridView1.DataSource).Rows.Cast<DataRow>().ToDictionary(row => row["Particular"].ToString().Split(' ')[0], row => (decimal)row["Amount"]);
            Assert.Equal(40000m, amounts["Less"]);
            // Worked figure: finance 100000 plus hand loan 5000 less 40000 received gives 65000.
            Assert.Equal(65000m, amounts["Amount"]);
            form.Close();
        }

        [Fact]
        public void RspAccountFindsItsImages()
        {
            // Reads the image resources that are compiled with RSPAccount, so a missing or broken
            // image entry fails here.
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(RSPAccount));
            Assert.IsType<System.Drawing.Bitmap>(resources.GetObject("ToolStripButton13.Image"));
        }
    }
}
