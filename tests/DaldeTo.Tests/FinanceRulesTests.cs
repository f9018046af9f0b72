/*
 * Checks FinanceCalculation's money rules against hand-worked figures: the EMI and IRR formulas,
 * the interest modes, the date span text, and the Finance object's EMI sheet, diminishing and
 * hand-loan ledgers and voucher posting. Ledger tests seed a loan with Loan and its receipts with
 * Voucher, run the calculation at a fixed Caldate, then check both the returned table and the
 * figures Finance writes back to vaccount. Every key comes from Database.NewId, so each test reads
 * only its own account. Posting tests read entries through Entries, ordered by amount, so the
 * expected arrays list the smaller amount first.
 */
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using LorveVio;
using LorveVio.CustomFunction;

namespace DaldeTo.Tests
{
    /// <summary>
    /// The finance rules: FinanceCalculation's EMI, IRR, interest and date span, and the EMI
    /// sheet, diminishing ledger and posting of Finance on accounts the tests seed.
    /// </summary>
    public class FinanceRulesTests
    {
        /// <summary>
        /// Start runs the program's start-up only once, however many test classes are built.
        /// </summary>
        public FinanceRulesTests() => Database.Start();

        /// <summary>
        /// A loan of 10000 in the selected company from 15 Jan 2024: three instalments of 1000,
        /// overdue interest 2, diminishing interest 2, hand-loan interest 3.
        /// </summary>
        private static string Loan(int method = 0)
        {
            // Only the method differs between loans. Method 0 builds the EMI schedule, method 1
            // leaves EmiSheet empty and makes IrrAccount use damt, and method 2 swaps the posting
            // sides, as the tests below show.
            string acno = Database.NewId("Loan");
            Database.Run($"INSERT INTO account (id, aname, company) VALUES ('{acno}', 'Hirer', {DataAccess.Companyid}); " +
                         $"INSERT INTO vaccount (id, finance, hpc, insurance, method, dueint, agdate, commance, ins1, month1, skipmnt, dimint, hlint) VALUES ('{acno}', 10000, 0, 0, {method}, 2, '2024-01-01', '2024-01-15', 1000, 3, 0, 2, 3)");
            return acno;
        }

        /// <summary>A voucher of the account with the given columns; not bounced, of type 0.</summary>
        private static string Voucher(string acno, string vdate, string columns, string values)
        {
            // Every voucher uses CASH1 as its mode, which the posting tests expect on the cash
            // side of each entry.
            string id = Database.NewId("Voucher");
            // The caller's column list and value list are appended after the fixed ones, so the
            // two must be given in the same order.
            Database.Run($"INSERT INTO vvoucher (id, acno, vdate, mode, vchtype, bounce, edate, userid, {columns}) VALUES ('{id}', '{acno}', '{vdate}', 'CASH1', 0, 0, '2024-05-01', 'admin', {values})");
            return id;
        }

        private static DataRow Account(string acno) => Database.Rows($"SELECT * FROM vaccount WHERE id = '{acno}'").Rows[0];

        /// <summary>
        /// Ordering by amount makes the array comparison independent of insert order.
        /// </summary>
        private static (string, string, decimal, string, int)[] Entries(string sno) =>
            Database.Rows($"SELECT d_name, c_name, amount, vchtype, vchid FROM voucher WHERE sno = '{sno}' ORDER BY amount").Rows.Cast<DataRow>()
                .Select(r => ((string)r["d_name"], (string)r["c_name"], Convert.ToDecimal(r["amount"]), (string)r["vchtype"], Convert.ToInt32(r["vchid"]))).ToArray();

        [Fact]
        public void EmiCalculatorGivesTheMonthlyInstalment()
        {
            // 100000 at 12 a year over 12 months gives 8884.88, and a zero principal gives 0.
            Assert.Equal(8884.88m, FinanceCalculation.EmiCalculator(100000m, 12m, 12));
            Assert.Equal(0m, FinanceCalculation.EmiCalculator(0m, 12m, 12));
            // At no interest the loan is split evenly.
            Assert.Equal(1000m, FinanceCalculation.EmiCalculator(12000m, 0m, 12));
        }

        [Fact]
        public void IrrIsTheYearlyPercentOfTheMonthlyFlows()
        {
            // Paying out 1000 and getting back 1100 a month later is 10 a month, which is 120 a
            // year.
            Assert.Equal(120d, FinanceCalculation.IrrCalculate(new[] { -1000d, 1100d }), 6);
            // No flows take the sample loan of 100000 repaid by ten instalments of 11000.
            Assert.Equal(21.26d, FinanceCalculation.IrrCalculate(new double[0]), 2);
            // Flows with no outlay have no IRR: 0.
            Assert.Equal(0d, FinanceCalculation.IrrCalculate(new[] { 1000d, 1100d }));
        }

        [Fact]
        public void IrrAccountRunsInterestOnTheBalanceBetweenReceipts()
        {
            string acno = Loan();
            // The receipt holds 1000 in iamt and 400 in damt. Method 0 takes the iamt.
            Voucher(acno, "2024-01-31", "iamt, damt", "1000, 400");
            // 30 days at 1 a month on 10000 add 100, the receipt takes 1000: 9100; 30 more days add 91.
            Assert.Equal(9191, FinanceCalculation.IrrAccount(acno, 12m, new DateTime(2024, 3, 1)));
            // An account with no instalment months is run the same way.
            Database.Run($"UPDATE vaccount SET month1 = 0 WHERE id = '{acno}'");
            Assert.Equal(9191, FinanceCalculation.IrrAccount(acno, 12m, new DateTime(2024, 3, 1)));
            // Two receipts: 15 days on 9100 add 46, the receipt takes 1000: 8146; interest runs on
            // to the end only after the last receipt: 15 days add 41.
            string twice = Loan();
            Voucher(twice, "2024-01-31", "iamt, damt", "1000, 400");
            Voucher(twice, "2024-02-15", "iamt, damt", "1000, 400");
            Assert.Equal(8187, FinanceCalculation.IrrAccount(twice, 12m, new DateTime(2024, 3, 1)));
        }

        [Fact]
        public void IrrAccountOfAnotherMethodTakesTheDiminishingAmount()
        {
            string acno = Loan(method: 1);
            Voucher(acno, "2024-01-31", "iamt, damt", "1000, 400");
            // Method 1 takes the damt of 400: 10000 + 100 − 400 = 9700 on 31 Jan, then 30 days at
            // 1 a month add 97, giving 9797.
            Assert.Equal(9797, FinanceCalculation.IrrAccount(acno, 12m, new DateTime(2024, 3, 1)));
        }

        /// <summary>
        /// Every case charges 2 a month on 10000, which is 200 a whole month and 200/30 a day. For
        /// example, 10 Jan to 25 Feb is 46 days: 46 × 200 / 30 = 306.67, expected as 307. In mode
        /// 2, 3 months 15 days is past the 5 relief days, so 4 months are charged (800) and the
        /// date moves to 10 May.
        /// </summary>
        [Theory]
        // Mode 0: whole months and leftover days; one counted month goes by days; relief; minimum days.
        [InlineData(0, 5, 0, 0, "2024-01-10", "2024-04-25", 700, "2024-04-25")]
        [InlineData(0, 5, 0, 0, "2024-01-10", "2024-02-25", 307, "2024-02-25")]
        [InlineData(0, 5, 10, 0, "2024-01-10", "2024-01-13", 0, "2024-01-13")]
        [InlineData(0, 5, 10, 0, "2024-01-10", "2024-01-16", 67, "2024-01-16")]
        // Mode 1: whole months only, plus PlusInt.
        [InlineData(1, 5, 10, 7, "2024-01-10", "2024-04-25", 607, "2024-04-25")]
        // Mode 1 inside one month: days past the minimum days are charged by the day.
        [InlineData(1, 5, 10, 7, "2024-01-10", "2024-01-25", 107, "2024-01-25")]
        // Mode 2: a part month past the relief counts whole and moves the date by the months charged.
        [InlineData(2, 5, 0, 0, "2024-01-10", "2024-04-25", 800, "2024-05-10")]
        [InlineData(2, 5, 0, 0, "2024-01-10", "2024-04-13", 600, "2024-04-10")]
        public void InterestCalculationFollowsTheInterestMode(int mode, int relief, int mdays, int plus, string from, string to, int interest, string movedTo)
        {
            // The settings are passed in rather than read from the database, so each case sets
            // only these four fields.
            var settings = new AppDefaultSetting { IType = mode, Relief = relief, MDays = mdays, PlusInt = plus };
            DateTime fdt = DateTime.Parse(from);
            // fdt is passed by ref. Mode 2 moves it by the months charged, while in the other
            // cases it ends at the to date.
            Assert.Equal(interest, FinanceCalculation.Finance.InterestCalculation(10000, 2m, ref fdt, DateTime.Parse(to), settings));
            Assert.Equal(DateTime.Parse(movedTo), fdt);
        }

        [Fact]
        public void DateSpanCountsYearsMonthsAndDays()
        {
            // From 15 Jan 2020, three years reach 15 Jan 2023 and two months reach 15 Mar, leaving
            // 5 days. The parts are separated by two spaces.
            Assert.Equal("3 Years  2 Months  5 Days", FinanceCalculation.GetDateSpanText(new DateTime(2020, 1, 15), new DateTime(2023, 3, 20)));
        }

        [Fact]
        public void EmiSheetCountsDuesAndOverdueInterestAndStoresThem()
        {
            string acno = Loan();
            Voucher(acno, "2024-01-15", "iamt", "1000");
            var finance = new FinanceCalculation.Finance { Acno = acno, Caldate = new DateTime(2024, 3, 15) };
            DataTable sheet = finance.EmiSheet();
            // The 1000 received on 15 Jan fills only the first instalment. Rows are compared in
            // schedule order.
            Assert.Equal(new[] { 1000, 0, 0 }, sheet.Rows.Cast<DataRow>().Select(r => r["ReceiveEMI"] is int i ? i : 0));
            // The second instalment, 29 days late, is charged the 30 minimum days: 1000 × 2 / 100.
            Assert.Equal((29, 20), ((int)sheet.Rows[1]["Days"], (int)sheet.Rows[1]["Dueint"]));
            // Instalments of 15 Feb and 15 Mar are unpaid by 15 Mar, giving 2 dues and 2000 due.
            // DueUPto takes the calculation date.
            Assert.Equal((2, 2000, 1000, new DateTime(2024, 3, 15)), (finance.Dues, finance.TotalDue, finance.ReceiveEMi, finance.DueUPto));
            DataRow stored = Account(acno);
            // monthpassed is 3 because the 15 Jan date is counted. agexpiry is 15 Mar, the third
            // monthly instalment from 15 Jan.
            Assert.Equal((2, 2000, 1000m, 3, new DateTime(2024, 3, 15), new DateTime(2024, 3, 15)),
                (Convert.ToInt32(stored["dues"]), Convert.ToInt32(stored["totaldue"]), Convert.ToDecimal(stored["receivedamt"]), Convert.ToInt32(stored["monthpassed"]), (DateTime)stored["dueupto"], (DateTime)stored["agexpiry"]));
            // Used again for an account with nothing due yet, no due-upto date is kept or stored.
            finance.Acno = Loan();
            // Moving the start past both Caldate and today leaves no instalment due.
            Database.Run($"UPDATE vaccount SET commance = '{DateTime.Today.AddMonths(1):yyyy-MM-dd}' WHERE id = '{finance.Acno}'");
            finance.EmiSheet();
            // The reused Finance must not carry over the earlier DueUPto, and vaccount keeps
            // dueupto null.
            Assert.Equal((0, default(DateTime), (object)DBNull.Value), (finance.Dues, finance.DueUPto, Account(finance.Acno)["dueupto"]));
        }

        [Fact]
        public void LetterOfAnAccountNumberWithNoAccountRowIsFilledWithoutFailing()
        {
            // Mono's RichTextBox finds a tag without selecting it, so this letter holds none.
            var letter = new RichTextBox { Text = "Dear Sir" };
            // An id with no account row must still give a dataset that ReplaceLetter accepts,
            // leaving the text unchanged.
            FinanceCalculation.ReplaceLetter(ref letter, FinanceCalculation.FillCustomerDataset(Database.NewId()));
            Assert.Equal("Dear Sir", letter.Text);
        }

        [Fact]
        public void EmiSheetSpreadsAReceiptAndLeavesThePartPaidRemainderDue()
        {
            string acno = Loan();
            // The 2500 covers the first two instalments and 500 of the third.
            Voucher(acno, "2024-01-15", "iamt", "2500");
            var finance = new FinanceCalculation.Finance { Acno = acno, Caldate = new DateTime(2024, 3, 15) };
            DataTable sheet = finance.EmiSheet();
            // The part-paid third instalment gets a second row with no EMIAMT, holding the 500
            // still owed.
            Assert.Equal(4, sheet.Rows.Count);
            Assert.Equal(500, (int)sheet.Select("SNO1 = 3 AND EMIAMT IS NULL")[0]["EMI"]);
            // The remaining 500 adds to TotalDue but is not counted as a due.
            Assert.Equal((0, 500, 2500), (finance.Dues, finance.TotalDue, finance.ReceiveEMi));
        }

        [Fact]
        public void EmiSheetShiftsInstalmentsByAContinuation()
        {
            string acno = Loan();
            // A continuation of 2 months, attached to the instalment dated 15 Feb.
            Database.Run($"INSERT INTO fcontinue (id, cdate, acno, cmonth, emidt) VALUES ('{Database.NewId()}', '2024-02-10', '{acno}', 2, '2024-02-15')");
            var finance = new FinanceCalculation.Finance { Acno = acno, Caldate = new DateTime(2024, 1, 15) };
            DataTable sheet = finance.EmiSheet();
            // The first instalment stays on 15 Jan, the 15 Feb one moves two months to 15 Apr, and
            // the next follows a month later.
            Assert.Equal(new[] { new DateTime(2024, 1, 15), new DateTime(2024, 4, 15), new DateTime(2024, 5, 15) }, sheet.Rows.Cast<DataRow>().Select(r => (DateTime)r["EMIDATE"]));
            // The moved row is marked c2 for its 2-month continuation.
            Assert.Equal("c2", sheet.Rows[1]["FContinue"]);
            // The agreement expiry follows the shifted last instalment rather than the original 15
            // Mar.
            Assert.Equal(new DateTime(2024, 5, 15), finance.AgExpiry);
        }

        [Fact]
        public void EmiSheetOfMethodOneHasNoScheduleAndStoresNothing()
        {
            string acno = Loan(method: 1);
            var finance = new FinanceCalculation.Finance { Acno = acno, Caldate = new DateTime(2024, 3, 15) };
            Assert.Empty(finance.EmiSheet().Rows);
            // No schedule is built, so dues stays null in vaccount.
            Assert.Equal(DBNull.Value, Account(acno)["dues"]);
        }

        [Fact]
        public void DiminishingLedgerAddsInterestBetweenReceiptsAndStoresTheBalance()
        {
            string acno = Loan();
            Voucher(acno, "2024-03-15", "damt", "3000");
            var finance = new FinanceCalculation.Finance { Acno = acno, Caldate = new DateTime(2024, 4, 15) };
            // Argument 0 runs the loan ledger at the dimint rate, and 1 runs the hand loan at
            // hlint.
            DataTable ledger = finance.Diminising(0);
            // Loan 10000; two months at 2: 400; receipt 3000; 31 days on 7400: 153.
            Assert.Equal(new[] { 10000, 10400, 7400, 7553 }, ledger.Rows.Cast<DataRow>().Select(r => (int)r["BALANCE"]));
            Assert.Equal(new DateTime(2024, 4, 15), finance.DueUPto);
            DataRow stored = Account(acno);
            // totaldue gets the closing balance, and lastreceived gets the date of the 3000
            // receipt.
            Assert.Equal((7553, new DateTime(2024, 4, 15), new DateTime(2026, 7, 15), new DateTime(2024, 3, 15)),
                (Convert.ToInt32(stored["totaldue"]), (DateTime)stored["dueupto"], (DateTime)stored["agexpiry"], (DateTime)stored["lastreceived"]));
        }

        [Fact]
        public void HandLoanLedgerStartsFromItsPayoutAndStoresItsOwnBalance()
        {
            string acno = Loan();
            // The phamt of 5000 on 1 Feb opens the hand-loan ledger, and the hamt of 1000 on 1 Mar
            // is taken off it.
            Voucher(acno, "2024-02-01", "phamt", "5000");
            Voucher(acno, "2024-03-01", "hamt", "1000");
            var finance = new FinanceCalculation.Finance { Acno = acno, Caldate = new DateTime(2024, 3, 1) };
            DataTable ledger = finance.Diminising(1);
            // 29 days on 5000 at 3 are charged the 30 minimum days: 150.
            Assert.Equal(new[] { 5000, 5150, 4150 }, ledger.Rows.Cast<DataRow>().Select(r => (int)r["BALANCE"]));
            DataRow stored = Account(acno);
            // The hand loan's balance goes to hlamt and hlupto, and totaldue is left null.
            Assert.Equal((4150, new DateTime(2024, 3, 1), (object)DBNull.Value), (Convert.ToInt32(stored["hlamt"]), (DateTime)stored["hlupto"], stored["totaldue"]));
        }

        [Fact]
        public void SaveEmiInAccountReplacesTheVoucherEntries()
        {
            string acno = Loan();
            // Dated on the first day of the company year, so the voucher is posted.
            string vid = Voucher(acno, DataAccess.Companydtfrom.ToString("yyyy-MM-dd"), "iamt, dueint", "1000, 50");
            // A stale entry that the posting must remove.
            Database.Run($"INSERT INTO voucher (sno, d_name, c_name, amount, vchid) VALUES ('{vid}', 'OLD', 'OLD', 1, 10)");
            new FinanceCalculation.Finance { VchId = vid, Fmethod = 0 }.SaveEmiInAccount();
            // Both amounts debit CASH1 as Receipt: the 1000 credits the hirer, and the dueint of
            // 50 credits "4D" followed by the company id.
            Assert.Equal(new[] { ("CASH1", "4D" + DataAccess.Companyid, 50m, "Receipt", 10), ("CASH1", acno, 1000m, "Receipt", 10) }, Entries(vid));
        }

        [Fact]
        public void SaveEmiInAccountOfMethodTwoSwapsTheSides()
        {
            string acno = Loan(method: 2);
            string vid = Voucher(acno, DataAccess.Companydtfrom.ToString("yyyy-MM-dd"), "iamt", "1000");
            new FinanceCalculation.Finance { VchId = vid, Fmethod = 2 }.SaveEmiInAccount();
            // Method 2 debits the hirer and credits CASH1, entered as a Payment.
            Assert.Equal(new[] { (acno, "CASH1", 1000m, "Payment", 10) }, Entries(vid));
        }

        [Fact]
        public void SaveEmiInAccountPostsNothingForAVoucherBeforeTheCompanyYear()
        {
            string acno = Loan();
            // One day before the company year: old entries are deleted and none are posted.
            string vid = Voucher(acno, DataAccess.Companydtfrom.AddDays(-1).ToString("yyyy-MM-dd"), "iamt", "1000");
            Database.Run($"INSERT INTO voucher (sno, d_name, c_name, amount, vchid) VALUES ('{vid}', 'OLD', 'OLD', 1, 10)");
            new FinanceCalculation.Finance { VchId = vid }.SaveEmiInAccount();
            Assert.Empty(Entries(vid));
        }

        [Fact]
        public void SaveEmiInAccountOfABouncedChequePostsTheBankChargesOnly()
        {
            string acno = Loan();
            string bank = Database.NewId();
            // The bank account carries a bounce charge of 100 and a party charge of 50.
            Database.Run($"INSERT INTO account (id, aname, company, cbounce, cbparty) VALUES ('{bank}', 'Bank', {DataAccess.Companyid}, 100, 50)");
            string vid = Database.NewId();
            // Bounce is 1 and the mode is the bank, so the 1000 iamt is not posted.
            Database.Run($"INSERT INTO vvoucher (id, acno, vdate, mode, iamt, bounce, edate) VALUES ('{vid}', '{acno}', '{DataAccess.Companydtfrom:yyyy-MM-dd}', '{bank}', 1000, 1, '2024-05-01')");
            new FinanceCalculation.Finance { VchId = vid }.SaveEmiInAccount();
            // Only the bank's 100 is posted, debiting "24D" followed by the company id and
            // crediting the bank.
            Assert.Equal(new[] { ("24D" + DataAccess.Companyid, bank, 100m, "Payment", 10) }, Entries(vid));
            // The party charge of 50 goes to the hirer through a seizing row keyed by the voucher
            // id.
            DataRow party = Database.Rows($"SELECT pamount, acno, sname FROM seizing WHERE id = '{vid}'").Rows[0];
            Assert.Equal((50, acno, "Cheque Bounce Charges"), (Convert.ToInt32(party["pamount"]), (string)party["acno"], (string)party["sname"]));
        }

        [Fact]
        public void SeizingColourFollowsTheSeizingState()
        {
            var finance = new FinanceCalculation.Finance();
            // State 2 gives red; states 4 and 9 both give pink. The fore colour is white in each
            // case.
            finance.SeizingColor(2);
            Assert.Equal((Color.Red, Color.White), (finance.Bcolor, finance.Fcolor));
            finance.SeizingColor(4);
            Assert.Equal((Color.Pink, Color.White), (finance.Bcolor, finance.Fcolor));
            finance.SeizingColor(9);
            Assert.Equal((Color.Pink, Color.White), (finance.Bcolor, finance.Fcolor));
        }
    }
}
