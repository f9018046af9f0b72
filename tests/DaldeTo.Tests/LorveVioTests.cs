/*
 * Drives the LorveVio data layer against the database that Database.Start readies before each
 * test. Each table helper goes through insert, update, read, duplicate check and delete, and its
 * rows are then checked with raw SQL through the Row and Count helpers. Names, titles and keys
 * come from Database.NewId, so each test finds only its own rows among whatever other tests left
 * behind. SaveUpdate with true inserts and with false updates the row the model's Id names, so a
 * test must set Id on the model before it updates. Several tests lean on DataAccess static state
 * (the selected company, its year start and LastGeneratedId), and those that change shared rows or
 * the selection restore them in finally blocks.
 */
using System.Data;
using System.Linq;
using LorveVio;
using LorveVio.CustomFunction;
using LorveVio.DatabaseHelper;
using LorveVio.Model;

namespace DaldeTo.Tests
{
    /// <summary>
    /// The data library LorveVio: each table helper of LorveVio.DatabaseHelper, DataAccess,
    /// AccountInfo and AppDefaultSetting, on rows the tests write.
    /// </summary>
    public class LorveVioTests
    {
        /// <summary>
        /// xUnit builds a new instance for every test, so this constructor calls Database.Start
        /// once per test, before the test body runs.
        /// </summary>
        public LorveVioTests() => Database.Start();

        /// <summary>
        /// Returns the first row of the query, or null when there is none. Callers index the result
        /// directly, so a query that finds nothing fails at the indexer, not at an assertion.
        /// </summary>
        private static DataRow Row(string sql) => Database.Rows(sql).Rows.Cast<DataRow>().FirstOrDefault();

        /// <summary>
        /// Reads the first column of the first row as an int. It suits COUNT queries and single
        /// flag columns; an empty result throws at Rows[0].
        /// </summary>
        private static int Count(string sql) => Convert.ToInt32(Database.Rows(sql).Rows[0][0]);

        /// <summary>A new account of the selected company, saved through TableAccount.</summary>
        private static AccountModel NewAccount(string name)
        {
            // Uses whatever company DataAccess.SelectCompany last set. The returned model carries
            // the Id that the insert fills in, so callers can use account.Id at once.
            var account = new AccountModel { Company = DataAccess.Companyid, Aname = name, Fgroup = 34 };
            // The row count is not checked here; callers only need the Id the insert set.
            TableAccount.SaveUpdate(account, true);
            return account;
        }

        [Fact]
        public void TaskSavesUpdatesClosesAndDeletes()
        {
            // The unique title is the only way the test finds the row again: the task's id is read
            // back from ATask by this title.
            string title = Database.NewId();
            var task = new ATaskModel { Date = new DateTime(2024, 5, 1), Title = title, Message = "Call hirer", Fstatus = "OPEN", Userid = "admin", Role = 1 };
            Assert.Equal(1, TableATask.SaveUpdate(task, true));
            // Id must be on the model before the update, because SaveUpdate with false finds the
            // row by Id.
            task.Id = Convert.ToInt32(Row($"SELECT id FROM ATask WHERE Title = '{title}'")["id"]);
            task.Message = "Visit hirer";
            Assert.Equal(1, TableATask.SaveUpdate(task, false));
            // CloseTask sets the close flag only. As the next assertion shows, Fstatus stays
            // "OPEN", because the flag and the status are separate columns.
            Assert.Equal(1, TableATask.CloseTask(task.Id));
            var saved = TableATask.GetTaskById(task.Id);
            // One tuple checks all four fields at once: the new message, the unchanged status, the
            // close flag, and the date read back unchanged.
            Assert.Equal(("Visit hirer", "OPEN", true, new DateTime(2024, 5, 1)), (saved.Message, saved.Fstatus, saved.Fclose, saved.Date));
            Assert.Equal(1, TableATask.Delete(task.Id));
            // Once the row is deleted, GetTaskById returns null rather than throwing.
            Assert.Null(TableATask.GetTaskById(task.Id));
        }

        [Fact]
        public void AccountInsertTakesANewIdThatUpdateAndValidationUse()
        {
            // No Id is set; the insert gives the model its key.
            var account = new AccountModel { Company = DataAccess.Companyid, Aname = Database.NewId(), Fgroup = 34, Sgroup = 2, Opening = 1500.50m, Dc = true, Mobile = "98450" };
            Assert.Equal(1, TableAccount.SaveUpdate(account, true));
            // The insert writes a 32-character key back onto the model, and the update, GetByID
            // and RecordValidation below all use it.
            Assert.Equal(32, account.Id.Length);
            account.Mobile = "99000";
            Assert.Equal(1, TableAccount.SaveUpdate(account, false));
            var saved = TableAccount.GetByID(account.Id);
            // Company reads back as the selected company id, and the decimal opening balance keeps
            // its two places.
            Assert.Equal((account.Aname, DataAccess.Companyid, 2, 1500.50m, true, "99000"), (saved.Aname, saved.Company, saved.Sgroup, saved.Opening, saved.Dc, saved.Mobile));
            // The account itself is left out of the duplicate count; another id sees the name.
            Assert.Equal(0, TableAccount.RecordValidation(account.Id, account.Aname));
            // An empty id excludes no row, so the same check used for a new record counts the one
            // saved account with this name.
            Assert.Equal(1, TableAccount.RecordValidation("", account.Aname));
        }

        [Fact]
        public void AccountDeleteAlsoRemovesItsVehicleAccountVouchersAndEntries()
        {
            // A fresh account keeps the delete count to rows this test made.
            var account = NewAccount(Database.NewId());
            string acno = account.Id;
            // Writes one linked row keyed by the account into each of vaccount, vvoucher and
            // voucher. The voucher row carries the account in both sno and c_name.
            Database.Run($"INSERT INTO vaccount (id, finance) VALUES ('{acno}', 1000); INSERT INTO vvoucher (id, acno, iamt) VALUES ('{Database.NewId()}', '{acno}', 100); INSERT INTO voucher (sno, d_name, c_name, amount, vchid) VALUES ('{acno}', 'CASH', '{acno}', 100, 10)");
            // 4 is the account row plus the three linked rows, so Delete returns the total removed
            // across all four tables.
            Assert.Equal(4, TableAccount.Delete(acno));
            Assert.Null(TableAccount.GetByID(acno));
            // The three counts are added in one query, so a single zero proves every linked table
            // was cleared.
            Assert.Equal(0, Count($"SELECT (SELECT COUNT(*) FROM vaccount WHERE id = '{acno}') + (SELECT COUNT(*) FROM vvoucher WHERE acno = '{acno}') + (SELECT COUNT(*) FROM voucher WHERE c_name = '{acno}')"));
        }

        [Fact]
        public void AddressGivenSavesUpdatesValidatesAndDeletes()
        {
            // Ph2 starts empty so that the update below shows a change.
            var given = new AddGivenModel { SName = Database.NewId(), SAddress = "2nd Cross", Ph1 = "080", Ph2 = "" };
            Assert.Equal(1, TableAddGiven.SaveUpdate(given, true));
            given.Ph2 = "99001";
            Assert.Equal(1, TableAddGiven.SaveUpdate(given, false));
            // Each GetById call reads the row again; all three must agree with the update.
            Assert.Equal((given.SName, "2nd Cross", "99001"), (TableAddGiven.GetById(given.Id).SName, TableAddGiven.GetById(given.Id).SAddress, TableAddGiven.GetById(given.Id).Ph2));
            Assert.Contains(TableAddGiven.GetAll(), g => g.Id == given.Id);
            // With an empty id, the saved name counts once as a duplicate.
            Assert.Equal(1, TableAddGiven.RecordValidation("", given.SName));
            Assert.Equal(1, TableAddGiven.Delete(given.Id));
            Assert.Null(TableAddGiven.GetById(given.Id));
        }

        [Fact]
        public void AddressSavesUpdatesListsValidatesAndDeletes()
        {
            // Mail and Uniqueid are made unique here because each has its own duplicate check
            // below, which must count exactly this row.
            var address = new AddressModel { Aname = Database.NewId(), So = "S/O", Father = "Ramesh", City = "Mysuru", Age = 41, Category = 1, Mail = Database.NewId() + "@mail.in", Uniqueid = Database.NewId(), Dob = new DateTime(1983, 6, 2), Edate = new DateTime(2024, 5, 1) };
            Assert.Equal(1, TableAddress.SaveUpdate(address, true));
            // The insert fills the model's Id and also leaves the same value in
            // DataAccess.LastGeneratedId for code that reads it after a save.
            Assert.Equal(address.Id, DataAccess.LastGeneratedId);
            address.City = "Mandya";
            Assert.Equal(1, TableAddress.SaveUpdate(address, false));
            var saved = TableAddress.GetById(address.Id);
            Assert.Equal((address.Aname, "S/O", "Mandya", 41, new DateTime(1983, 6, 2)), (saved.Aname, saved.So, saved.City, saved.Age, saved.Dob));
            // GetRecordtoDt and GetAllAddresses take a WHERE clause as text. Filtering on the id
            // gives exactly one row.
            Assert.Single(TableAddress.GetRecordtoDt($"WHERE id = '{address.Id}'").Rows);
            Assert.Equal("Mandya", TableAddress.GetAllAddresses($"WHERE id = '{address.Id}'").Single().City);
            // There is one duplicate check per unique field (name, mail and unique id), and each
            // finds the saved row once when no id is excluded.
            Assert.Equal((1, 1, 1), (TableAddress.RecordValidation("", address.Aname), TableAddress.MailRecordValidation("", address.Mail), TableAddress.UniqueRecordValidation("", address.Uniqueid)));
            Assert.Equal(1, TableAddress.Delete(address.Id));
            Assert.Null(TableAddress.GetById(address.Id));
        }

        [Fact]
        public void AreaSavesUpdatesValidatesAndDeletes()
        {
            // The pincode is the field the update changes.
            var area = new AreaModel { Area = Database.NewId(), Pincode = "570001" };
            Assert.Equal(1, TableArea.SaveUpdate(area, true));
            area.Pincode = "570002";
            Assert.Equal(1, TableArea.SaveUpdate(area, false));
            Assert.Equal((area.Area, "570002"), (TableArea.GetById(area.Id).Area, TableArea.GetById(area.Id).Pincode));
            Assert.Contains(TableArea.GetAll(), a => a.Id == area.Id);
            // Passing the row's own id leaves it out and gives 0, while an empty id counts it and
            // gives 1.
            Assert.Equal((0, 1), (TableArea.RecordValidation(area.Id, area.Area), TableArea.RecordValidation("", area.Area)));
            Assert.Equal(1, TableArea.Delete(area.Id));
            Assert.Null(TableArea.GetById(area.Id));
        }

        [Fact]
        public void ListsReadRowsWithNullColumns()
        {
            string given = Database.NewId(), status = Database.NewId();
            // Raw inserts leave the addgiven phone columns unset. The vehiclestatus row gets an id
            // from the table, which is read back by its unique name.
            Database.Run($"INSERT INTO addgiven (id, sname) VALUES ('{given}', 'No phone'); INSERT INTO vehiclestatus (sname) VALUES ('{status}')");
            int statusId = Convert.ToInt32(Row($"SELECT id FROM vehiclestatus WHERE sname = '{status}'")["id"]);
            // The name is nulled only after the lookup above has found the row by that name.
            Database.Run($"UPDATE vehiclestatus SET sname = NULL WHERE id = {statusId}");
            var area = new AreaModel { Area = Database.NewId(), Pincode = null };
            try
            {
                Assert.Equal(1, TableArea.SaveUpdate(area, true));
                // The area list keeps a null pincode as null.
                Assert.Null(TableArea.GetAll().Single(a => a.Id == area.Id).Pincode);
                // The addgiven and vehiclestatus lists turn the same kind of null column into an
                // empty string, so the list readers differ in how they map nulls.
                Assert.Equal(("", ""), (TableAddGiven.GetAll().Single(g => g.Id == given).Ph1, TableVehicleStatus.GetAll().Single(s => s.Id == statusId).Sname));
            }
            finally
            {
                // Removes the nameless status row even when an assertion fails. The area and
                // addgiven rows are left in place.
                Database.Run($"DELETE FROM vehiclestatus WHERE id = {statusId}");
            }
        }

        [Fact]
        public void RecordsWithoutDatesAreSavedWithNoDate()
        {
            // Dob is never set, so the model holds DateTime's default.
            var address = new AddressModel { Aname = Database.NewId(), Mail = Database.NewId(), Uniqueid = Database.NewId() };
            Assert.Equal(1, TableAddress.SaveUpdate(address, true));
            // The missing date reads back as DateTime.MinValue.
            Assert.Equal(DateTime.MinValue, TableAddress.GetById(address.Id).Dob);
            // Cdate is left unset, the same case as the address above but for another table.
            var entry = new ContinueModel { Acno = NewAccount(Database.NewId()).Id, Mode = "CASH1", Amount = 500 };
            Assert.Equal(1, TableContinue.SaveUpdate(entry, true));
            Assert.Equal(DateTime.MinValue, TableContinue.GetById(entry.Id).Cdate);
        }

        [Fact]
        public void ContinueUpdatePostsItsReceiptAndDeleteRemovesBoth()
        {
            var account = NewAccount(Database.NewId());
            // Cdate equals the start of the company year, the earliest date that still gets a
            // receipt voucher; the next test shows the day before gets none.
            var entry = new ContinueModel { Cdate = DataAccess.Companydtfrom, Acno = account.Id, Cmonth = 2, Emidt = new DateTime(2024, 3, 15), Cnote = "two months", Mode = "CASH1", Amount = 500, Userid = "admin" };
            // A new entry is stored with its receipt voucher; saving it again replaces the voucher.
            Assert.Equal(2, TableContinue.SaveUpdate(entry, true));
            // Exactly one voucher row carries the entry's id in sno.
            Assert.Equal(1, Count($"SELECT COUNT(*) FROM voucher WHERE sno = '{entry.Id}'"));
            // 3 on the update matches one entry row updated, plus the voucher removed and written
            // again.
            Assert.Equal(3, TableContinue.SaveUpdate(entry, false));
            Assert.Equal((2, "two months"), (TableContinue.GetById(entry.Id).Cmonth, TableContinue.GetById(entry.Id).Cnote));
            // Reads the single replacement voucher for the entry.
            var v = Row($"SELECT d_name, c_name, amount, narration, vchtype, vchid FROM voucher WHERE sno = '{entry.Id}'");
            // The debit side is the entry's Mode and the credit side is "25D" joined to the
            // selected company id. The narration ends with the account's name, and the voucher id
            // must be 15.
            Assert.Equal(("CASH1", "25D" + DataAccess.Companyid, 500m, "Being Continue Interest of " + account.Aname, "Receipt", 15),
                ((string)v["d_name"], (string)v["c_name"], Convert.ToDecimal(v["amount"]), (string)v["narration"], (string)v["vchtype"], Convert.ToInt32(v["vchid"])));
            Assert.Contains(TableContinue.GetAll(), c => c.Id == entry.Id);
            // 2 is the entry and its one voucher.
            Assert.Equal(2, TableContinue.Delete(entry.Id));
            Assert.Null(TableContinue.GetById(entry.Id));
        }

        [Fact]
        public void ContinueDatedBeforeTheCompanyYearGetsNoReceipt()
        {
            // Dated one day before the company year starts.
            var entry = new ContinueModel { Cdate = DataAccess.Companydtfrom.AddDays(-1), Acno = NewAccount(Database.NewId()).Id, Emidt = new DateTime(2024, 3, 15), Mode = "CASH1", Amount = 500 };
            // The insert's count is not checked; the update and the voucher count below carry the
            // test.
            TableContinue.SaveUpdate(entry, true);
            // Only the entry row changes, because no voucher is posted for a date outside the
            // year.
            Assert.Equal(1, TableContinue.SaveUpdate(entry, false));
            Assert.Equal(0, Count($"SELECT COUNT(*) FROM voucher WHERE sno = '{entry.Id}'"));
        }

        [Fact]
        public void UserDefineNoteTakesTheNextNumberAndUpdatesAndDeletes()
        {
            // The number is read before saving, and the note is saved with it as UId.
            int next = TableDUserDefine.GetNextId();
            var note = new DuserDefineModel { UId = next, UDate = new DateTime(2024, 5, 1), Note = Database.NewId(), Acno = "AC1", Userid = "admin" };
            Assert.Equal(1, TableDUserDefine.SaveUpdate(note, true));
            // After the save, the next number has moved on by one, for example 7 then 8.
            Assert.Equal(next + 1, TableDUserDefine.GetNextId());
            // The table key Id is separate from UId and is read back by the unique note text.
            note.Id = Convert.ToInt32(Row($"SELECT id FROM duserdefine WHERE udnote = '{note.Note}'")["id"]);
            note.Acno = "AC2";
            Assert.Equal(1, TableDUserDefine.SaveUpdate(note, false));
            // GetById takes the key as a string, while Delete below takes the int.
            var saved = TableDUserDefine.GetById(note.Id.ToString());
            // UId keeps the number handed out before the save, through the update.
            Assert.Equal((next, "AC2", new DateTime(2024, 5, 1)), (saved.UId, saved.Acno, saved.UDate));
            Assert.Contains(TableDUserDefine.GetAll(), n => n.Id == note.Id);
            Assert.Equal(1, TableDUserDefine.Delete(note.Id));
            Assert.Null(TableDUserDefine.GetById(note.Id.ToString()));
        }

        [Fact]
        public void DealerSavesUpdatesValidatesAndDeletes()
        {
            // Ph2 is not set.
            var dealer = new DealerModel { Shop = Database.NewId(), Dname = "Suresh", Daddress = "KR Road", Ph1 = "080" };
            Assert.Equal(1, TableDealer.SaveUpdate(dealer, true));
            dealer.Dname = "Mahesh";
            Assert.Equal(1, TableDealer.SaveUpdate(dealer, false));
            // The unset Ph2 reads back as an empty string, not null.
            Assert.Equal((dealer.Shop, "Mahesh", ""), (TableDealer.GetDealerById(dealer.Id).Shop, TableDealer.GetDealerById(dealer.Id).Dname, TableDealer.GetDealerById(dealer.Id).Ph2));
            Assert.Equal((0, 1), (TableDealer.RecordValidation(dealer.Id, dealer.Shop), TableDealer.RecordValidation("", dealer.Shop)));
            Assert.Equal(1, TableDealer.Delete(dealer.Id));
            Assert.Null(TableDealer.GetDealerById(dealer.Id));
        }

        [Fact]
        public void SubGroupSavesUpdatesAndDeletes()
        {
            var group = new SubGroupModel { Sname = Database.NewId(), Group = 17 };
            Assert.Equal(1, TableSubGroup.SaveUpdate(group, true));
            // The id is found through GetAll by the unique name before the update, which needs it.
            group.Id = TableSubGroup.GetAll().Single(g => g.Sname == group.Sname).Id;
            group.Group = 2;
            Assert.Equal(1, TableSubGroup.SaveUpdate(group, false));
            Assert.Equal((group.Sname, 2), (TableSubGroup.GetById(group.Id).Sname, TableSubGroup.GetById(group.Id).Group));
            Assert.Equal(1, TableSubGroup.Delete(group.Id));
            Assert.Null(TableSubGroup.GetById(group.Id));
        }

        [Fact]
        public void VehicleStatusSavesUpdatesValidatesAndDeletes()
        {
            var status = new VehicleStatusModel { Sname = Database.NewId() };
            Assert.Equal(1, TableVehicleStatus.SaveUpdate(status, true));
            status.Id = TableVehicleStatus.GetAll().Single(s => s.Sname == status.Sname).Id;
            // This RecordValidation takes an int id. 0 excludes nothing, so the saved name counts
            // once.
            Assert.Equal(1, TableVehicleStatus.RecordValidation(0, status.Sname));
            // The name itself is the field the update changes, so GetById must return the new
            // name.
            status.Sname += "X";
            Assert.Equal(1, TableVehicleStatus.SaveUpdate(status, false));
            Assert.Equal(status.Sname, TableVehicleStatus.GetById(status.Id).Sname);
            Assert.Equal(1, TableVehicleStatus.Delete(status.Id));
            Assert.Null(TableVehicleStatus.GetById(status.Id));
        }

        [Fact]
        public void VoucherInsertClearsSeizedAndPostsItsInstalmentToTheLedger()
        {
            string acno = NewAccount(Database.NewId()).Id;
            // The account starts with method 0 and seized set to 1.
            Database.Run($"INSERT INTO vaccount (id, method, seized) VALUES ('{acno}', 0, 1)");
            // Vdate is the company year start, so the instalment is posted.
            var voucher = new VvoucherModel { Vdate = DataAccess.Companydtfrom, Acno = acno, Mode = "CASH1", Iamt = 1000, Note = "EMI 1", Userid = "admin" };
            // 2 is the vvoucher row plus its ledger row in voucher.
            Assert.Equal(2, TableVvoucher.SaveUpdate(voucher, true));
            Assert.Equal(voucher.Id, DataAccess.LastGeneratedId);
            Assert.Equal((acno, 1000, "EMI 1"), (TableVvoucher.GetById(voucher.Id).Acno, TableVvoucher.GetById(voucher.Id).Iamt, TableVvoucher.GetById(voucher.Id).Note));
            // Saving the instalment set seized back to 0.
            Assert.Equal(0, Count($"SELECT seized FROM vaccount WHERE id = '{acno}'"));
            var entry = Row($"SELECT d_name, c_name, amount, vchtype, vchid FROM voucher WHERE sno = '{voucher.Id}'");
            // The ledger row debits the Mode, credits the account id with the full Iamt, and must
            // have voucher id 10.
            Assert.Equal(("CASH1", acno, 1000m, "Receipt", 10), ((string)entry["d_name"], (string)entry["c_name"], Convert.ToDecimal(entry["amount"]), (string)entry["vchtype"], Convert.ToInt32(entry["vchid"])));
        }

        [Fact]
        public void VoucherUpdateRepostsAndClosesTheAccountAndDeleteRemovesItsEntries()
        {
            string acno = NewAccount(Database.NewId()).Id;
            // The account starts open with method 2.
            Database.Run($"INSERT INTO vaccount (id, method, aclosed) VALUES ('{acno}', 2, 0)");
            var voucher = new VvoucherModel { Vdate = DataAccess.Companydtfrom, Acno = acno, Mode = "CASH1", Iamt = 1000 };
            TableVvoucher.SaveUpdate(voucher, true);
            voucher.Iamt = 1200;
            // Aclose on the update is what closes the account.
            voucher.Aclose = true;
            TableVvoucher.SaveUpdate(voucher, false);
            // The update wrote aclosed = 1 on vaccount.
            Assert.Equal(1, Count($"SELECT aclosed FROM vaccount WHERE id = '{acno}'"));
            // The sum is 1200, not 1000 + 1200 = 2200, so the update replaced the first posting
            // rather than adding to it.
            Assert.Equal(1200m, Convert.ToDecimal(Row($"SELECT SUM(amount) FROM voucher WHERE sno = '{voucher.Id}'")[0]));
            // GetVvoucherForSavingInAc returns the updated amount together with the account's
            // method as AMethod.
            Assert.Equal((1200, 2), (TableVvoucher.GetVvoucherForSavingInAc(voucher.Id).Iamt, TableVvoucher.GetVvoucherForSavingInAc(voucher.Id).AMethod));
            // 2 is the vvoucher row and its ledger row.
            Assert.Equal(2, TableVvoucher.Delete(voucher.Id));
            Assert.Null(TableVvoucher.GetById(voucher.Id));
            Assert.Equal(0, Count($"SELECT COUNT(*) FROM voucher WHERE sno = '{voucher.Id}'"));
        }

        [Fact]
        public void VoucherBeforeTheCompanyYearIsNotFoundForPosting()
        {
            string acno = NewAccount(Database.NewId()).Id;
            // Dated one day before the company year.
            var voucher = new VvoucherModel { Vdate = DataAccess.Companydtfrom.AddDays(-1), Acno = acno, Mode = "CASH1", Iamt = 1000 };
            TableVvoucher.SaveUpdate(voucher, true);
            // The posting lookup returns null for this voucher, and no ledger row was written for
            // it.
            Assert.Null(TableVvoucher.GetVvoucherForSavingInAc(voucher.Id));
            Assert.Equal(0, Count($"SELECT COUNT(*) FROM voucher WHERE sno = '{voucher.Id}'"));
        }

        [Fact]
        public void AutomaticNumberingCountsOnFromTheModeSeriesCode()
        {
            // "S" plus five upper-case hex characters makes a series code no other test has used,
            // so its counter starts from nothing.
            string code = "S" + Guid.NewGuid().ToString("N").Substring(0, 5).ToUpperInvariant();
            // The series code sits on an account, and vouchers name that account by Id in Mode.
            var mode = new AccountModel { Company = DataAccess.Companyid, Aname = Database.NewId(), SCODE = code };
            TableAccount.SaveUpdate(mode, true);
            // The numbering checked below runs with this EMIVOUCHER row present, and the finally
            // block removes it again.
            Database.Run("INSERT INTO msetting (mname, itype, relief, mdays, cmonth, plusint, S1) VALUES ('EMIVOUCHER', 0, 0, 0, 0, 0, '1')");
            try
            {
                // Acno "none" is enough here; only the voucher number is checked.
                var first = new VvoucherModel { Vdate = DataAccess.Companydtfrom, Acno = "none", Mode = mode.Id, Iamt = 10 };
                var second = new VvoucherModel { Vdate = DataAccess.Companydtfrom, Acno = "none", Mode = mode.Id, Iamt = 10 };
                var typed = new VvoucherModel { Vchno = "R77", Vdate = DataAccess.Companydtfrom, Acno = "none", Mode = mode.Id, Iamt = 10 };
                TableVvoucher.SaveUpdate(first, true);
                TableVvoucher.SaveUpdate(second, true);
                TableVvoucher.SaveUpdate(typed, true);
                // Blank numbers get the code plus 1, then 2. A typed number such as R77 is kept as
                // given and does not advance the series.
                Assert.Equal((code + "1", code + "2", "R77"), (first.Vchno, second.Vchno, typed.Vchno));
                // A counter of four digits is read whole.
                var thousandth = new VvoucherModel { Vchno = code + "1000", Vdate = DataAccess.Companydtfrom, Acno = "none", Mode = mode.Id, Iamt = 10 };
                var next = new VvoucherModel { Vdate = DataAccess.Companydtfrom, Acno = "none", Mode = mode.Id, Iamt = 10 };
                TableVvoucher.SaveUpdate(thousandth, true);
                TableVvoucher.SaveUpdate(next, true);
                // After code + "1000", the counter is the whole tail read as a number, so 1000 + 1
                // gives code + "1001" rather than a result from only some of the digits.
                Assert.Equal(code + "1001", next.Vchno);
            }
            finally
            {
                // Removes the setting even when an assertion fails, so other tests run without it.
                Database.Run("DELETE FROM msetting WHERE mname = 'EMIVOUCHER'");
            }
        }

        [Fact]
        public void DataAccessRunsAndReadsQueries()
        {
            string id = Database.NewId();
            // ExecuteByQuery returns the affected row count, 1 for a single insert.
            Assert.Equal(1, DataAccess.ExecuteByQuery($"INSERT INTO area (id, area, pincode) VALUES ('{id}', 'Hebbal', '560024')"));
            Assert.Equal("Hebbal", DataAccess.GetRecordsByQuery($"SELECT area FROM area WHERE id = '{id}'").Rows[0]["area"]);
            // GetSingleRecord returns the first column of the first row as a string; the extra
            // area column is ignored.
            Assert.Equal("560024", DataAccess.GetSingleRecord($"SELECT pincode, area FROM area WHERE id = '{id}'"));
            // When no row matches, the result is an empty string rather than null.
            Assert.Equal("", DataAccess.GetSingleRecord($"SELECT pincode FROM area WHERE id = '{id}X'"));
            // An empty query runs nothing and returns 0.
            Assert.Equal(0, DataAccess.ExecuteByQuery(""));
        }

        [Fact]
        public void SelectCompanyLoadsItsRowAndKeepsTheOldOneForAnUnknownId()
        {
            // Keeps the current selection so the finally block can restore it.
            int old = DataAccess.Companyid;
            string name = Database.NewId();
            // The company row sets ELastYear and blockod to 1, autohpa to 0, and blockvas to NULL.
            Database.Run($"INSERT INTO company (company, mobile, dtfrom, dtto, ccode, ELastYear, autohpa, CDefault, blockod, blockvas) VALUES ('{name}', '9845', '2024-04-01', '2025-03-31', 'SC', 1, 0, 0, 1, NULL)");
            int id = Convert.ToInt32(Row($"SELECT id FROM company WHERE company = '{name}'")["id"]);
            try
            {
                DataAccess.SelectCompany(id);
                Assert.Equal((id, name, "9845", new DateTime(2024, 4, 1), new DateTime(2025, 3, 31), "SC"), (DataAccess.Companyid, DataAccess.Companyname, DataAccess.CompanyMobile, DataAccess.Companydtfrom, DataAccess.Companydtto, DataAccess.Companycode));
                // The NULL blockvas reads as false, like the 0 in autohpa.
                Assert.Equal((true, false, true, false), (DataAccess.CompanyLastYear, DataAccess.CompanyAutoHPBlock, DataAccess.CompanyBlockOD, DataAccess.CompanyBlockVAS));
                // An unknown id leaves the previous selection in place.
                DataAccess.SelectCompany(-1);
                Assert.Equal(id, DataAccess.Companyid);
            }
            finally
            {
                // Selects the old company again before its test row is deleted, so the shared
                // state never points at a missing company.
                DataAccess.SelectCompany(old);
                Database.Run($"DELETE FROM company WHERE id = {id}");
            }
        }

        [Fact]
        public void AccountInfoGathersTheNameAndCompany()
        {
            var account = NewAccount(Database.NewId());
            // Only Acno is set; GatherInfo fills every other field.
            var info = new AccountInfo { Acno = account.Id };
            info.GatherInfo();
            Assert.Equal((true, account.Aname, DataAccess.Companyid, DataAccess.Companyname, DataAccess.Companydtfrom), (info.AcFound, info.AcName, info.CompanyId, info.CompanyName, info.CompanyFromDt));
            // The same instance is reused with an empty account number, and AcFound turns false.
            info.Acno = "";
            info.GatherInfo();
            Assert.False(info.AcFound);
        }

        [Fact]
        public void AccountInfoGivesAnAccountWithoutCompanyCompanyOne()
        {
            string acno = Database.NewId();
            // The account row is written with no company.
            Database.Run($"INSERT INTO account (id, aname) VALUES ('{acno}', 'No company')");
            var info = new AccountInfo { Acno = acno };
            info.GatherInfo();
            // Such an account is reported as company 1.
            Assert.Equal((true, 1), (info.AcFound, info.CompanyId));
            // The account row holds company 1 afterwards as well.
            Assert.Equal(1, Count($"SELECT company FROM account WHERE id = '{acno}'"));
        }

        [Fact]
        public void DefaultSettingsLoadTheModuleRowWhateverTheCase()
        {
            // The module name is stored in upper case but looked up in lower case below, so the
            // lookup ignores case.
            string module = "T" + Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant();
            // plusint is NULL and S2 is never written.
            Database.Run($"INSERT INTO msetting (mname, itype, relief, mdays, cmonth, plusint, S1, S10) VALUES ('{module}', 2, 3, 10, 1, NULL, 'A', 'Z')");
            // S2 starts with a value so the test can show that loading replaces it.
            var settings = new AppDefaultSetting { S2 = "kept only when no row" };
            settings.GetDefaultSettings(module.ToLowerInvariant());
            // The NULL plusint reads as 0, and the unset S2 becomes an empty string, replacing the
            // preset value.
            Assert.Equal((2, 3, 10, 1, 0, "A", "", "Z"), (settings.IType, settings.Relief, settings.MDays, settings.Cmonths, settings.PlusInt, settings.S1, settings.S2, settings.S10));
        }
    }
}
