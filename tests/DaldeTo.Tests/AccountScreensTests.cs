/*
 * Drives the account screens through their private controls and click handlers, which
 * FormInternals reaches by reflection, and checks the rows the screens leave in the shared test
 * database. Each test calls Database.Start from the constructor and seeds its own rows with keys
 * from Database.NewId, so no test sees another's data. It then fills controls, invokes a save or
 * delete handler and reads the tables back with SQL. DataAccess.USERID is a static shared by every
 * test, so the tests that set it put it back to 0 in a finally block.
 */
using System.Linq;
using System.Windows.Forms;
using LorveVio;
using static DaldeTo.Tests.FormInternals;

namespace DaldeTo.Tests
{
    public class AccountScreensTests
    {
        /// <summary>
        /// Start runs the program's start-up only on its first call, so every test class can call
        /// it from its constructor.
        /// </summary>
        public AccountScreensTests() => Database.Start();

        /// <summary>A person of the given id, named after it, aged 40, of Nashik.</summary>
        private static string SeedPerson([System.Runtime.CompilerServices.CallerMemberName] string name = "")
        {
            // The caller's member name becomes the key prefix. The name column is set to the key
            // itself, so later assertions can compare names with ids.
            string id = Database.NewId(name);
            Database.Run($"INSERT INTO address (id, aname, city, age) VALUES ('{id}', '{id}', 'Nashik', 40)");
            return id;
        }

        /// <summary>An account of the selected company with the given method, and a cash ledger.</summary>
        private static (string acno, string cash) SeedAccount(int method)
        {
            // Two fresh keys: the hirer's account, and a cash ledger that receipts select as their
            // mode.
            string acno = Database.NewId(), cash = Database.NewId();
            // Both rows belong to the selected company, and the hirer's name carries its key,
            // which the AccountNameTaken test looks up.
            Database.Run($"INSERT INTO account (id, aname, Company, fgroup) VALUES ('{acno}', 'Hirer {acno}', {DataAccess.Companyid}, 17), ('{cash}', 'Cash {cash}', {DataAccess.Companyid}, 4)");
            // The method set here decides where a receipt's amount is stored: method 0 uses iamt
            // and method 1 uses damt, as the receipt tests show.
            Database.Run($"INSERT INTO vaccount (id, vname, method) VALUES ('{acno}', 'Hirer {acno}', {method})");
            return (acno, cash);
        }

        /// <summary>
        /// Opens EmiReceive for a voucher id (empty for a new receipt) and an account, sets the
        /// mode and amount, and runs the save handler. The caller disposes the returned form.
        /// </summary>
        private static EmiReceive Receipt(string vchId, string acno, string cash, int amount)
        {
            var receipt = new EmiReceive(vchId, acno);
            Field<ComboBox>(receipt, "CmbMode").SelectedValue = cash;
            Field<NumericUpDown>(receipt, "TxtAmount").Value = amount;
            // Invoke passes the form as sender and EventArgs.Empty, as a real click would.
            Invoke(receipt, "BtnSave_Click");
            return receipt;
        }

        [Fact]
        public void MastersAddressOpensACardThatSavesANewPerson()
        {
            using var main = new FinanceMain();
            Field<ToolStripMenuItem>(main, "LedgerToolStripMenuItem").PerformClick();
            // Single fails unless the menu click opened exactly one Address card.
            var card = Application.OpenForms.OfType<Address>().Single();
            string name = Database.NewId();
            Field<TextBox>(card, "Txtname").Text = name;
            Field<TextBox>(card, "TxtMail").Text = name + "@mail";
            Invoke(card, "BtnSave_Click");
            // Single asserts that the save wrote exactly one row with that name. A zipcode left
            // blank on the card is stored as an empty string.
            var row = Database.Rows($"SELECT mail, zipcode FROM address WHERE aname = '{name}'").Rows.Cast<System.Data.DataRow>().Single();
            Assert.Equal(name + "@mail", row["mail"]);
            Assert.Equal("", row["zipcode"]);
            Assert.Equal(DialogResult.OK, card.DialogResult);
        }

        [Fact]
        public void AddressShowsThePersonAndSavesTheChange()
        {
            string id = SeedPerson();
            using var card = new Address(id);
            Assert.Equal(id, Field<TextBox>(card, "Txtname").Text);
            // The card loads the seeded person by id: the name is the id and the age is the 40
            // from SeedPerson.
            Assert.Equal(40, Field<NumericUpDown>(card, "TxtAge").Value);
            Field<TextBox>(card, "Txtcity").Text = "Pune";
            // Only the city is changed, and the assertion checks that the name and age are written
            // back unchanged.
            Invoke(card, "BtnSave_Click");
            var row = Database.Rows($"SELECT aname, city, age FROM address WHERE id = '{id}'").Rows[0];
            Assert.Equal((id, "Pune", 40), (row["aname"].ToString(), row["city"].ToString(), Convert.ToInt32(row["age"])));
            Assert.Equal(DialogResult.OK, card.DialogResult);
        }

        [Fact]
        public void AddressDeletesThePersonForAUserWithTheRight()
        {
            string id = SeedPerson();
            // User 1 enables delete. The finally resets the shared static, because
            // AddressKeepsDeleteOffWhenNobodyIsSignedIn relies on it being 0.
            DataAccess.USERID = 1;
            try
            {
                using var card = new Address(id);
                Assert.True(Field<Button>(card, "BtnDelete").Enabled);
                Invoke(card, "BtnDelete_Click");
            }
            finally
            {
                DataAccess.USERID = 0;
            }
            // The row count is read after the finally, so the deletion is checked with the user
            // already back at 0.
            Assert.Equal(0, Database.Rows($"SELECT id FROM address WHERE id = '{id}'").Rows.Count);
        }

        [Fact]
        public void AScreenSeenFirstIsRegisteredUnderItsNewWindowId()
        {
            // A fresh screen name that no window row holds yet.
            string screen = Database.NewId();
            DataAccess.USERID = 2;
            try
            {
                // Asking for a role on an unknown screen registers a window row for it, and
                // DbLastID is expected to hold that new row's id.
                DbConnectSqlClient.GetUserRole(2, screen);
            }
            finally
            {
                DataAccess.USERID = 0;
            }
            Assert.Equal(Database.Rows($"SELECT id FROM window WHERE wname = '{screen}'").Rows[0]["id"].ToString(), DbConnectSqlClient.DbLastID);
        }

        [Fact]
        public void AddressKeepsDeleteOffWhenNobodyIsSignedIn()
        {
            using var card = new Address(SeedPerson());
            // With USERID left at 0, the delete button stays disabled.
            Assert.False(Field<Button>(card, "BtnDelete").Enabled);
        }

        [Fact]
        public void EmiReceiveSavesTheReceiptAndPostsItToTheLedger()
        {
            var (acno, cash) = SeedAccount(0);
            EmiReceive receipt = null;
            // MessageBoxes turns notices on and counts the boxes shown during the save, so 0 means
            // the save raised no notice. The form is assigned inside the lambda so it can be
            // disposed and inspected afterwards.
            Assert.Equal(0, MessageBoxes(() => receipt = Receipt("", acno, cash, 1500)));
            using var _ = receipt;
            var vch = Database.Rows($"SELECT id, iamt, damt, vchtype FROM vvoucher WHERE acno = '{acno}'").Rows[0];
            // For method 0 the 1500 is stored as iamt, with damt 0 and voucher type 0.
            Assert.Equal((1500, 0, 0), (Convert.ToInt32(vch["iamt"]), Convert.ToInt32(vch["damt"]), Convert.ToInt32(vch["vchtype"])));
            // Ledger entries point back to vvoucher through sno. Single requires exactly one
            // entry: cash debited, hirer credited, 1500.
            var entry = Database.Rows($"SELECT d_name, c_name, amount, vchid FROM voucher WHERE sno = '{vch["id"]}'").Rows.Cast<System.Data.DataRow>().Single();
            Assert.Equal((cash, acno, 1500m, 10), (entry["d_name"].ToString(), entry["c_name"].ToString(), Convert.ToDecimal(entry["amount"]), Convert.ToInt32(entry["vchid"])));
            Assert.Equal(DialogResult.OK, receipt.DialogResult);
        }

        [Fact]
        public void EmiReceiveOfADiminishingAccountReceivesTheAmountAsDamt()
        {
            var (acno, cash) = SeedAccount(1);
            // Method 1 stores the same receipt as damt and leaves iamt at 0.
            using var receipt = Receipt("", acno, cash, 2000);
            var vch = Database.Rows($"SELECT iamt, damt FROM vvoucher WHERE acno = '{acno}'").Rows[0];
            Assert.Equal((0, 2000), (Convert.ToInt32(vch["iamt"]), Convert.ToInt32(vch["damt"])));
        }

        [Fact]
        public void EmiReceiveEditsAReceiptAndReplacesItsLedgerEntry()
        {
            var (acno, cash) = SeedAccount(0);
            // The first receipt's form is disposed at once. The edit below reopens the receipt by
            // its vvoucher id.
            using (Receipt("", acno, cash, 1500)) { }
            string vchId = Database.Rows($"SELECT id FROM vvoucher WHERE acno = '{acno}'").Rows[0]["id"].ToString();
            using var edit = Receipt(vchId, acno, cash, 1700);
            // Single on both tables shows that editing replaces the vvoucher row and its ledger
            // entry with 1700 rather than adding new ones.
            Assert.Equal(1700, Convert.ToInt32(Database.Rows($"SELECT iamt FROM vvoucher WHERE acno = '{acno}'").Rows.Cast<System.Data.DataRow>().Single()["iamt"]));
            Assert.Equal(1700m, Convert.ToDecimal(Database.Rows($"SELECT amount FROM voucher WHERE sno = '{vchId}'").Rows.Cast<System.Data.DataRow>().Single()["amount"]));
        }

        [Fact]
        public void VehicleSavesTheVehicleRowAndGivesItsId()
        {
            string owner = SeedPerson();
            // An empty id opens a blank vehicle. After the save, txtsno holds the new row's id,
            // which the query below uses.
            using var vehicle = new Vehicle("");
            vehicle.TxtVehicle_no.Text = "MH15 AB 1234";
            Field<ComboBox>(vehicle, "CmbOwner").SelectedValue = owner;
            Invoke(vehicle, "BtnSave_Click");
            var row = Database.Rows($"SELECT vehicle_no, owner FROM vehicle WHERE id = '{vehicle.txtsno.Text}'").Rows[0];
            Assert.Equal(("MH15 AB 1234", owner), (row["vehicle_no"].ToString(), row["owner"].ToString()));
            Assert.Equal(DialogResult.OK, vehicle.DialogResult);
        }

        [Fact]
        public void HpCreateLoadsTheAccountWithItsCompanyAndTheNamesOfItsVehicleAndPeople()
        {
            var (acno, _) = SeedAccount(0);
            // Owner and hirer are separate people whose names equal their ids, so the joined name
            // columns can be compared with the keys.
            string owner = SeedPerson(), hirer = SeedPerson(), vehicle = Database.NewId();
            Database.Run($"INSERT INTO vehicle (id, vehicle_no, owner) VALUES ('{vehicle}', 'MH15 CD 9', '{owner}')");
            Database.Run($"UPDATE vaccount SET vehicle = '{vehicle}', baddress = '{hirer}', finance = 90000 WHERE id = '{acno}'");
            // AccountRow returns the account together with the vehicle number, the names of the
            // owner and the hirer (baddress), and the company id and code.
            var row = HpCreate.AccountRow(acno).Rows[0];
            Assert.Equal(("MH15 CD 9", owner, hirer, 90000), (row["vehicle_no"].ToString(), row["ownername"].ToString(), row["hirername"].ToString(), Convert.ToInt32(row["finance"])));
            Assert.Equal((DataAccess.Companyid, DataAccess.Companycode), (Convert.ToInt32(row["company"]), row["ccode"].ToString()));
        }

        [Fact]
        public void HpCreateFindsANameTakenByAnotherAccountOfTheCompany()
        {
            var (acno, _) = SeedAccount(0);
            // A name counts as taken only when another account of the same company holds it.
            // Passing the account's own id, or another company, gives false.
            Assert.True(HpCreate.AccountNameTaken("Hirer " + acno, "", DataAccess.Companyid));
            Assert.False(HpCreate.AccountNameTaken("Hirer " + acno, acno, DataAccess.Companyid));
            Assert.False(HpCreate.AccountNameTaken("Hirer " + acno, "", DataAccess.Companyid + 1));
        }

        [Fact]
        public void HpCreateSpreadsFinanceChargesAndInsuranceOverTheMonthsRoundedUp()
        {
            // Method 0 adds finance, charges and insurance: 100000 + 19000 + 1001 = 120001. The
            // instalment is 120001 / 12 = 10000.08, rounded up to 10001. Zero months gives an
            // instalment of 0.
            Assert.Equal(new[] { 120001m, 10001m }, HpCreate.InstalmentFigures(0, 100000m, 19000m, 1001m, 0m, 12));
            Assert.Equal(new[] { 120001m, 0m }, HpCreate.InstalmentFigures(0, 100000m, 19000m, 1001m, 0m, 0));
        }

        [Fact]
        public void HpCreateTakesTheDiminishingEmiFromTheEmiCalculator()
        {
            // Method 1 ignores the 24000 of charges. EmiCalculator(100000, 12, 12) = 8884.88
            // rounds up to 8885, and 8885 × 12 gives the total of 106620.
            Assert.Equal(new[] { 106620m, 8885m }, HpCreate.InstalmentFigures(1, 100000m, 24000m, 0m, 12m, 12));
        }
    }
}
