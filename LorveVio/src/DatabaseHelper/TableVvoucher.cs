/*
 * Saves, deletes and reads rows of the vvoucher table through static methods that open their own
 * SQL Server connection for each call. SaveUpdate can first give a new voucher a number. It does
 * this when a default setting switches numbering on, the number is blank and the date falls in the
 * company period. It then runs an insert or update batch that also changes the related VACCOUNT
 * row, and hands the voucher id to FinanceFunction.SaveEmiInAccount. Delete removes the voucher
 * together with its linked voucher rows. GetById and GetVvoucherForSavingInAc map one row into a
 * VvoucherModel, and the second also adds vaccount.method.
 */
using global::System;
using Microsoft.VisualBasic;
using Microsoft.Data.SqlClient;
using LorveVio.CustomFunction;
using LorveVio.Model;

namespace LorveVio.DatabaseHelper
{
    /// <summary>
    /// Holds no state of its own; every method reads DataAccess.ConnectionString and, when saving,
    /// the company period in DataAccess.Companydtfrom and DataAccess.Companydtto.
    /// </summary>
    public class TableVvoucher
    {
        /// <summary>
        /// Inserts when IsInsert is true and otherwise updates the row whose id is Group.Id. It
        /// returns the total rows affected by every statement in the batch. For example, an insert
        /// on a closed account counts the voucher row, the SEIZED update and the ACLOSED update,
        /// giving 3 when the account row exists. Group is changed in place: it may receive a
        /// generated Vchno, and on insert it always receives a new Id.
        /// </summary>
        public static int SaveUpdate(VvoucherModel Group, bool IsInsert)
        {
            AppDefaultSetting obj = new AppDefaultSetting();
            // The settings must be loaded before S1 is read on the next lines; only the value "1"
            // turns automatic numbering on.
            obj.GetDefaultSettings("EMIVOUCHER");

            bool automanual = false;
            automanual = obj.S1 == "1";
            if (automanual)
            {
                // A number the caller already filled in is kept as it is, so numbering only ever
                // fills a blank Vchno.
                if (string.IsNullOrEmpty(Group.Vchno))
                {
                    // Both ends of the period are inclusive. A voucher dated outside it keeps its
                    // blank number and is still saved.
                    if (Group.Vdate >= DataAccess.Companydtfrom && Group.Vdate <= DataAccess.Companydtto)
                    {
                        long Vno = 0;
                        string? lastno = "";

                        // Group.Mode holds an account id, and that account's Scode is the series
                        // prefix. Single quotes are doubled because the value is pasted into the
                        // SQL text.
                        var scode = DataAccess.GetSingleRecord("select Scode from account where id = '" + Group.Mode?.Replace("'", "''") + "'");

                        if (string.IsNullOrEmpty(scode))
                        {
                            // Without a code, the counter runs over every voucher in the period
                            // whatever its mode. Letters A to Z, '/' and '-' are stripped before
                            // the cast, so "12", "A/15" and "CH-20" read as 12, 15 and 20, and the
                            // next number is 21.
                            lastno = DataAccess.GetSingleRecord($"SELECT Try_Cast(MAX(CAST(REPLACE(TRANSLATE(vchno, 'ABCDEFGHIJKLMNOPQRSTUVWXYZ/-', REPLICATE('#', 28)), '#', '') AS BIGINT)) AS CHAR(40))  FROM vvoucher WHERE vdate BETWEEN '{DataAccess.Companydtfrom.ToString("yyyy/MM/dd")}' AND '{DataAccess.Companydtto.ToString("yyyy/MM/dd")}'");
                        }
                        else
                        {
                            // With a series code, only vouchers of this mode whose number starts
                            // with the code are read, and all the characters after the code
                            // are taken as the counter. For example, code "CH" and "CH007" give 7,
                            // so the next number is "CH8"; a counter of any length is read whole.
                            lastno = DataAccess.GetSingleRecord($"SELECT Try_Cast(MAX(CAST(SUBSTRING(vchno, LEN('{scode.Replace("'", "''")}') + 1, LEN(vchno)) AS BIGINT)) AS CHAR(40) ) FROM vvoucher WHERE vchno LIKE '{scode.Replace("'", "''")}%' AND vdate BETWEEN '{DataAccess.Companydtfrom.ToString("yyyy/MM/dd")}' AND '{DataAccess.Companydtto.ToString("yyyy/MM/dd")}' AND mode = '{Group.Mode?.Replace("'", "''")}'");
                        }

                        // When lastno is null or empty, such as when no voucher matched, Vno stays
                        // 0, so the first voucher of a series gets 1.
                        if (!string.IsNullOrEmpty(lastno))
                        {
                            // Convert.ToInt64 throws if the text returned is not a whole number,
                            // and the save stops before any row is written.
                            Vno = Convert.ToInt64(lastno);
                        }
                        Vno = Vno + 1;

                        // An empty code still passes this test, so the voucher gets a bare number
                        // such as "21". A null code leaves Vchno blank.
                        if (scode != null)
                        {
                            Group.Vchno = scode + Vno.ToString();
                        }
                    }
                }
            }

            string? connectionstring = DataAccess.ConnectionString;
            int returnvalue = 0;
            // Every insert also resets SEIZED to 0 on the VACCOUNT row whose ID matches the
            // voucher's acno; an update leaves SEIZED alone.
            string? sqlQuery = "INSERT INTO vvoucher (id ,vchno,vdate ,acno ,mode ,iamt  ,damt ,hamt ,dueint ,ipaid ,bounce ,vchtype ,note ,chqno ,dlastdt,dlastamt ,hlastdt,hlastamt ,rhpa ,loss ,aclose ,aint ,discount ,piamt  ,pdamt ,phamt,seizing ,edate ,userid,emino1,emidt1,emiamt1,emino2,emidt2,emiamt2,emino3,emidt3,emiamt3) \r\n                    VALUES(@id, @vchno, @vdate, @acno, @mode, @iamt, @damt, @hamt, @dueint, @ipaid, @bounce, @vchtype, @note, @chqno, @dlastdt, @dlastamt, @hlastdt, @hlastamt, @rhpa, @loss, @aclose, @aint, @discount, @piamt, @pdamt, @phamt, @seizing, @edate, @userid, @emino1, @emidt1, @emiamt1, @emino2, @emidt2, @emiamt2, @emino3, @emidt3, @emiamt3) ;  \r\n                    UPDATE VACCOUNT SET SEIZED = 0 WHERE ID = @acno ; ";

            // Every column except id is overwritten, so the caller must pass a fully loaded model,
            // such as one from GetById. Otherwise the fields it leaves at their defaults replace
            // the stored values.
            string? updateQuery = "UPDATE vvoucher SET vchno=@vchno,vdate=@vdate ,acno=@acno ,mode=@mode ,iamt=@iamt ,damt=@damt ,hamt=@hamt ,\r\n                    dueint = @dueint ,ipaid = @ipaid ,bounce = @bounce ,vchtype = @vchtype ,note = @note ,chqno = @chqno ,dlastdt = @dlastdt,dlastamt = @dlastamt ,\r\n                    hlastdt = @hlastdt,hlastamt = @hlastamt ,rhpa = @rhpa ,loss = @loss ,aclose = @aclose ,aint = @aint ,\r\n                    discount = @discount ,piamt = @piamt ,pdamt = @pdamt ,phamt = @phamt,seizing = @seizing ,edate = @edate ,userid = @userid,emino1 = @emino1,emidt1 = @emidt1,emiamt1 = @emiamt1,emino2 = @emino2,emidt2 = @emidt2,emiamt2 = @emiamt2,emino3 = @emino3,emidt3 = @emidt3,emiamt3 = @emiamt3 WHERE id = @id ; "
            ;

            string? slug;

            // The id must be set on Group before the parameters are added on the lines below,
            // because @id is read from Group.Id.
            if (IsInsert)
            {
                // The new id is also kept in the static DataAccess.LastGeneratedId, where other
                // code can read the id of the last voucher inserted.
                DataAccess.LastGeneratedId = UniqueId.UniqueIdString();
                Group.Id = DataAccess.LastGeneratedId;
                slug = sqlQuery;
            }
            else
            {
                slug = updateQuery;
            }

            // The extra statement goes in the same batch, and it is added for both insert and
            // update whenever Aclose is set. Clearing Aclose later does not reset ACLOSED.
            if (Group.Aclose)
            {
                slug += "UPDATE VACCOUNT SET ACLOSED = 1 WHERE ID = @acno ;";
            }

            // Each call opens its own connection, and the using blocks close it even when a
            // statement throws.
            using (SqlConnection connSave = new SqlConnection(connectionstring))
            {
                using (SqlCommand command = new SqlCommand(slug, connSave))
                {
                    // Assign Parameters
                    command.Parameters.AddWithValue("@id", Group.Id);
                    // AddWithValue takes the SQL type from the .NET value, so a null string
                    // property becomes a parameter with no value rather than DBNull.
                    command.Parameters.AddWithValue("@vchno", Group.Vchno);
                    command.Parameters.AddWithValue("@vdate", Group.Vdate);
                    command.Parameters.AddWithValue("@acno", Group.Acno);
                    command.Parameters.AddWithValue("@mode", Group.Mode);
                    command.Parameters.AddWithValue("@iamt", Group.Iamt);
                    command.Parameters.AddWithValue("@damt", Group.Damt);
                    command.Parameters.AddWithValue("@hamt", Group.Hamt);
                    command.Parameters.AddWithValue("@dueint", Group.Dueint);
                    command.Parameters.AddWithValue("@ipaid", Group.Ipaid);
                    command.Parameters.AddWithValue("@bounce", Group.Bounce);
                    command.Parameters.AddWithValue("@vchtype", Group.Vchtype);
                    command.Parameters.AddWithValue("@note", Group.Note);
                    command.Parameters.AddWithValue("@chqno", Group.Chqno);
                    command.Parameters.AddWithValue("@dlastdt", Group.Dlastdt);
                    command.Parameters.AddWithValue("@dlastamt", Group.Dlastamt);
                    command.Parameters.AddWithValue("@hlastdt", Group.Hlastdt);
                    command.Parameters.AddWithValue("@hlastamt", Group.Hlastamt);
                    command.Parameters.AddWithValue("@rhpa", Group.Rhpa);
                    command.Parameters.AddWithValue("@loss", Group.Loss);
                    command.Parameters.AddWithValue("@aclose", Group.Aclose);
                    command.Parameters.AddWithValue("@aint", Group.Aint);
                    command.Parameters.AddWithValue("@discount", Group.Discount);
                    command.Parameters.AddWithValue("@piamt", Group.Piamt);
                    command.Parameters.AddWithValue("@pdamt", Group.Pdamt);
                    command.Parameters.AddWithValue("@phamt", Group.Phamt);
                    command.Parameters.AddWithValue("@seizing", Group.Seizing);
                    command.Parameters.AddWithValue("@edate", Group.Edate);
                    command.Parameters.AddWithValue("@userid", Group.Userid);
                    command.Parameters.AddWithValue("@emino1", Group.Emino1);
                    command.Parameters.AddWithValue("@emidt1", Group.Emidt1);
                    command.Parameters.AddWithValue("@emiamt1", Group.Emiamt1);
                    command.Parameters.AddWithValue("@emino2", Group.Emino2);
                    command.Parameters.AddWithValue("@emidt2", Group.Emidt2);
                    command.Parameters.AddWithValue("@emiamt2", Group.Emiamt2);
                    command.Parameters.AddWithValue("@emino3", Group.Emino3);
                    command.Parameters.AddWithValue("@emidt3", Group.Emidt3);
                    command.Parameters.AddWithValue("@emiamt3", Group.Emiamt3);

                    // The connection is opened only after the whole batch and all parameters are
                    // built, so numbering errors above never open it.
                    connSave.Open();

                    // The statements run in order as one batch. If one fails partway, earlier
                    // statements in the batch may already have taken effect.
                    returnvalue = command.ExecuteNonQuery();

                    // This runs only after ExecuteNonQuery has returned, so the voucher row with
                    // this id is already stored when SaveEmiInAccount receives it. It runs inside
                    // the using block, while the connection here is still open.
                    FinanceFunction obj1 = new FinanceFunction();
                    obj1.VchSno = Group.Id;
                    obj1.SaveEmiInAccount();
                }
                // The count from ExecuteNonQuery is returned; the EMI step above adds nothing to
                // it.
                return returnvalue;
            }
        }

        /// <summary>
        /// Returns the total rows removed by both statements, for example 1 voucher plus 1 linked
        /// voucher row gives 2, and 0 when the id matches nothing.
        /// </summary>
        public static int Delete(string id)
        {
            string? connectionstring = DataAccess.ConnectionString;
            int returnvalue = 0;

            // Linked rows in voucher are found by sno equal to this voucher's id, and only those
            // with vchid 10 are removed.
            string? query = "DELETE FROM vvoucher WHERE ID = @id ; DELETE FROM voucher WHERE sno = @id AND vchid = 10";

            using (SqlConnection connSave = new SqlConnection(connectionstring))
            {
                using (SqlCommand command = new SqlCommand(query, connSave))
                {
                    command.Parameters.AddWithValue("@id", id);
                    connSave.Open();
                    returnvalue = command.ExecuteNonQuery();
                }
                return returnvalue;
            }
        }

        /// <summary>
        /// Returns the matching row, or null when no row has that id, even though the return type
        /// is not marked nullable.
        /// </summary>
        public static VvoucherModel GetById(string VId)
        {
            string? connectionstring = DataAccess.ConnectionString;

            string? query = "select vvoucher.* from vvoucher where vvoucher.id = @id";

            var vvoucherdata = new VvoucherModel();
            using (SqlConnection conn = new SqlConnection(connectionstring))
            {
                using (SqlCommand command = new SqlCommand(query, conn))
                {
                    command.Parameters.AddWithValue("@id", VId);
                    conn.Open();
                    using (var reader = command.ExecuteReader())
                    {
                        // Only the first row is read; the id is expected to match at most one row.
                        if (!reader.Read()) return null!;
                        // Missing values fall back to defaults rather than failing: dates become
                        // DateTime.Now, numbers 0, flags false and text empty. A saved NULL date
                        // therefore comes back as the time of reading.
                        var data = new VvoucherModel()
                        {
                            Id = reader["id"] != DBNull.Value ? reader["id"]?.ToString() ?? string.Empty : string.Empty,
                            Vchno = reader["vchno"] != DBNull.Value ? reader["vchno"]?.ToString() ?? string.Empty : string.Empty,
                            Vdate = reader["vdate"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["vdate"]),
                            Acno = reader["acno"] != DBNull.Value ? reader["acno"]?.ToString() ?? string.Empty : string.Empty,
                            Mode = reader["mode"] != DBNull.Value ? reader["mode"]?.ToString() ?? string.Empty : string.Empty,
                            Iamt = reader["iamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["iamt"]),
                            Damt = reader["damt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["damt"]),
                            Hamt = reader["hamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["hamt"]),
                            Dueint = reader["dueint"] == DBNull.Value ? 0 : Convert.ToInt32(reader["dueint"]),
                            Ipaid = reader["ipaid"] == DBNull.Value ? 0 : Convert.ToInt32(reader["ipaid"]),
                            Bounce = reader["bounce"] != DBNull.Value && Convert.ToBoolean(reader["bounce"]),
                            Vchtype = reader["vchtype"] == DBNull.Value ? 0 : Convert.ToInt32(reader["vchtype"]),
                            Note = reader["note"] != DBNull.Value ? reader["note"]?.ToString() ?? string.Empty : string.Empty,
                            Chqno = reader["chqno"] != DBNull.Value ? reader["chqno"]?.ToString() ?? string.Empty : string.Empty,
                            Dlastdt = reader["dlastdt"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["dlastdt"]),
                            Dlastamt = reader["dlastamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["dlastamt"]),
                            Hlastdt = reader["hlastdt"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["hlastdt"]),
                            Hlastamt = reader["hlastamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["hlastamt"]),
                            Rhpa = reader["rhpa"] == DBNull.Value ? 0 : Convert.ToInt32(reader["rhpa"]),
                            Loss = reader["loss"] == DBNull.Value ? 0 : Convert.ToInt32(reader["loss"]),
                            Aclose = reader["aclose"] != DBNull.Value && Convert.ToBoolean(reader["aclose"]),
                            Aint = reader["aint"] == DBNull.Value ? 0 : Convert.ToInt32(reader["aint"]),
                            Discount = reader["discount"] == DBNull.Value ? 0 : Convert.ToInt32(reader["discount"]),
                            Piamt = reader["piamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["piamt"]),
                            Pdamt = reader["pdamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["pdamt"]),
                            Phamt = reader["phamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["phamt"]),
                            Seizing = reader["seizing"] == DBNull.Value ? 0 : Convert.ToInt32(reader["seizing"]),
                            Emino1 = reader["emino1"] == DBNull.Value ? 0 : Convert.ToInt32(reader["emino1"]),
                            Emidt1 = reader["emidt1"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["emidt1"]),
                            Emiamt1 = reader["emiamt1"] == DBNull.Value ? decimal.Zero : Convert.ToDecimal(reader["emiamt1"]),
                            Emino2 = reader["emino2"] == DBNull.Value ? 0 : Convert.ToInt32(reader["emino2"]),
                            Emidt2 = reader["emidt2"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["emidt2"]),
                            Emiamt2 = reader["emiamt2"] == DBNull.Value ? decimal.Zero : Convert.ToDecimal(reader["emiamt2"]),
                            Emino3 = reader["emino3"] == DBNull.Value ? 0 : Convert.ToInt32(reader["emino3"]),
                            Emidt3 = reader["emidt3"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["emidt3"]),
                            Emiamt3 = reader["emiamt3"] == DBNull.Value ? decimal.Zero : Convert.ToDecimal(reader["emiamt3"]),
                            Edate = reader["edate"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["edate"]),
                            Userid = reader["userid"] != DBNull.Value ? reader["userid"]?.ToString() ?? string.Empty : string.Empty,
                            Doc = reader["doc"] == DBNull.Value ? decimal.Zero : Convert.ToDecimal(reader["doc"]),
                            Spayment = reader["spayment"] == DBNull.Value ? decimal.Zero : Convert.ToDecimal(reader["spayment"]),
                        };
                        return data;
                    }
                }
            }
        }

        /// <summary>
        /// Reads the same voucher fields as GetById plus the account's method. It returns null when
        /// the voucher is missing or fails the date condition in the query.
        /// </summary>
        public static VvoucherModel GetVvoucherForSavingInAc(string VId)
        {
            string? connectionstring = DataAccess.ConnectionString;

            // The LEFT JOINs still act as inner joins for company, because comparing vdate with a
            // NULL company.dtfrom is never true. A voucher with no account or company, or dated
            // before the company start, returns no row. A missing vaccount row only leaves method
            // NULL.
            string? query = "select vvoucher.*, vaccount.method from vvoucher \r\n                             LEFT JOIN account ON vvoucher.acno = account.id LEFT JOIN company ON account.company = company.id \r\n                            LEFT JOIN vaccount ON account.id = vaccount.id\r\n                             where vvoucher.vdate >= company.dtfrom AND\r\n                             vvoucher.id = @id";

            var vvoucherdata = new VvoucherModel();
            using (SqlConnection conn = new SqlConnection(connectionstring))
            {
                using (SqlCommand command = new SqlCommand(query, conn))
                {
                    command.Parameters.AddWithValue("@id", VId);
                    conn.Open();
                    using (var reader = command.ExecuteReader())
                    {
                        // The method column is mapped to AMethod, with 0 when vaccount had no
                        // matching row.
                        if (!reader.Read()) return null!;
                        var data = new VvoucherModel()
                        {
                            Id = reader["id"] != DBNull.Value ? reader["id"]?.ToString() ?? string.Empty : string.Empty,
                            Vchno = reader["vchno"] != DBNull.Value ? reader["vchno"]?.ToString() ?? string.Empty : string.Empty,
                            Vdate = reader["vdate"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["vdate"]),
                            Acno = reader["acno"] != DBNull.Value ? reader["acno"]?.ToString() ?? string.Empty : string.Empty,
                            Mode = reader["mode"] != DBNull.Value ? reader["mode"]?.ToString() ?? string.Empty : string.Empty,
                            Iamt = reader["iamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["iamt"]),
                            Damt = reader["damt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["damt"]),
                            Hamt = reader["hamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["hamt"]),
                            Dueint = reader["dueint"] == DBNull.Value ? 0 : Convert.ToInt32(reader["dueint"]),
                            Ipaid = reader["ipaid"] == DBNull.Value ? 0 : Convert.ToInt32(reader["ipaid"]),
                            Bounce = reader["bounce"] != DBNull.Value && Convert.ToBoolean(reader["bounce"]),
                            Vchtype = reader["vchtype"] == DBNull.Value ? 0 : Convert.ToInt32(reader["vchtype"]),
                            Note = reader["note"] != DBNull.Value ? reader["note"]?.ToString() ?? string.Empty : string.Empty,
                            Chqno = reader["chqno"] != DBNull.Value ? reader["chqno"]?.ToString() ?? string.Empty : string.Empty,
                            Dlastdt = reader["dlastdt"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["dlastdt"]),
                            Dlastamt = reader["dlastamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["dlastamt"]),
                            Hlastdt = reader["hlastdt"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["hlastdt"]),
                            Hlastamt = reader["hlastamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["hlastamt"]),
                            Rhpa = reader["rhpa"] == DBNull.Value ? 0 : Convert.ToInt32(reader["rhpa"]),
                            Loss = reader["loss"] == DBNull.Value ? 0 : Convert.ToInt32(reader["loss"]),
                            Aclose = reader["aclose"] != DBNull.Value && Convert.ToBoolean(reader["aclose"]),
                            Aint = reader["aint"] == DBNull.Value ? 0 : Convert.ToInt32(reader["aint"]),
                            Discount = reader["discount"] == DBNull.Value ? 0 : Convert.ToInt32(reader["discount"]),
                            Piamt = reader["piamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["piamt"]),
                            Pdamt = reader["pdamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["pdamt"]),
                            Phamt = reader["phamt"] == DBNull.Value ? 0 : Convert.ToInt32(reader["phamt"]),
                            Seizing = reader["seizing"] == DBNull.Value ? 0 : Convert.ToInt32(reader["seizing"]),
                            Emino1 = reader["emino1"] == DBNull.Value ? 0 : Convert.ToInt32(reader["emino1"]),
                            Emidt1 = reader["emidt1"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["emidt1"]),
                            Emiamt1 = reader["emiamt1"] == DBNull.Value ? decimal.Zero : Convert.ToDecimal(reader["emiamt1"]),
                            Emino2 = reader["emino2"] == DBNull.Value ? 0 : Convert.ToInt32(reader["emino2"]),
                            Emidt2 = reader["emidt2"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["emidt2"]),
                            Emiamt2 = reader["emiamt2"] == DBNull.Value ? decimal.Zero : Convert.ToDecimal(reader["emiamt2"]),
                            Emino3 = reader["emino3"] == DBNull.Value ? 0 : Convert.ToInt32(reader["emino3"]),
                            Emidt3 = reader["emidt3"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["emidt3"]),
                            Emiamt3 = reader["emiamt3"] == DBNull.Value ? decimal.Zero : Convert.ToDecimal(reader["emiamt3"]),
                            Edate = reader["edate"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(reader["edate"]),
                            Userid = reader["userid"] != DBNull.Value ? reader["userid"]?.ToString() ?? string.Empty : string.Empty,
                            Doc = reader["doc"] == DBNull.Value ? decimal.Zero : Convert.ToDecimal(reader["doc"]),
                            Spayment = reader["spayment"] == DBNull.Value ? decimal.Zero : Convert.ToDecimal(reader["spayment"]),
                            AMethod = reader["method"] == DBNull.Value ? 0 : Convert.ToInt32(reader["method"])
                        };
                        // The rest of the mapping matches GetById, so a change to the column list
                        // or the defaults has to be made in both methods.
                        return data;
                    }
                }
            }
        }

    }
}
