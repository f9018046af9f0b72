/*
 * Saves continue entries into FCONTINUE and keeps a matching Receipt row in the voucher table,
 * linked by voucher.sno = entry Id and vchid = 15. Writes are sent as multi-statement batches on
 * one command, so the entry and its voucher change in a single round trip. The reads turn NULL
 * columns back into DateTime.MinValue, 0 or an empty string, the same sentinels SaveUpdate turns
 * into NULL, so a model can be saved, read and saved again unchanged. Each method opens its own
 * connection from DataAccess.ConnectionString and shares no other state.
 */
using System;
using System.Collections.Generic;
using Microsoft.Data.SqlClient;
using LorveVio.CustomFunction;
using LorveVio.Model;

namespace LorveVio.DatabaseHelper
{
    public class TableContinue
    {

        /// <summary>
        /// Inserts add the FCONTINUE row and updates rewrite it; both write the entry's receipt
        /// voucher.
        /// </summary>
        public static int SaveUpdate(ContinueModel Group, bool IsInsert)
        {
            string connectionString = DataAccess.ConnectionString;
            // Cashid is bound as @FrmVch and stored in the voucher's c_name column, while the
            // entry's mode goes into d_name.
            string Cashid = "25D" + DataAccess.Companyid.ToString();
            // The account name is looked up before the connection opens and is used only in the
            // narration text.
            string Acname = UserDAL.GetAccountName(Group.Acno);
            int result = 0;
            string InsrtQury = "INSERT INTO FCONTINUE (Id,cdate,acno,cmonth,emidt,cnote,mode,Amount,edate,USERID) VALUES(@id,@cdate,@acno,@cmonth,@emidt,@cnote,@mode,@Amount,@edate,@userid) ;";
            // On update, the old voucher is deleted first and the voucher insert, if any, is
            // appended after the row update. This keeps an entry from gaining a second voucher on
            // each save, and it means an update that fails the date or account check is left with
            // no voucher. The statements end in semicolons so the appended voucher SQL can be
            // added after them.
            string UpdtQury = @"Delete from voucher where sno = @id AND vchid = 15 ;
                                   UPDATE FCONTINUE SET cdate=@cdate,acno=@acno,cmonth=@cmonth,emidt=@emidt,cnote=@cnote,mode=@mode,Amount=@Amount,edate=@edate,USERID=@userid WHERE Id=@id ; ";
            // A new voucher is only written when the entry date is on or after the company's start
            // date and an account number is set; otherwise the entry is saved with no voucher at
            // all.
            if (DataAccess.Companydtfrom <= Group.Cdate && !string.IsNullOrEmpty(Group.Acno))
            {
                string VchQury = @"INSERT INTO voucher (sno,vchno,v_date,d_name ,c_name ,amount ,narration ,what ,chqno ,bank ,vchtype, vchid ,edate , userid) 
                            VALUES(@id, '', @cdate, @mode, @FrmVch, @Amount, @narration, '', '', '', 'Receipt', 15, @edate, @userid); ";
                InsrtQury += VchQury;
                UpdtQury += VchQury;
            }
            string query;
            if (IsInsert)
            {
                // The ID is generated before the parameters are bound, so both the FCONTINUE row
                // and its voucher sno receive the same new value, and the caller sees it in
                // Group.Id.
                Group.Id = UniqueId.UniqueIdString();
                query = InsrtQury;
            }
            else
            {
                query = UpdtQury;
            }
            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    // @FrmVch and @narration are bound even when no voucher is written, where the
                    // SQL does not use them.
                    command.Parameters.AddWithValue("@FrmVch", Cashid);
                    command.Parameters.AddWithValue("@narration", $"Being Continue Interest of {Acname}");
                    command.Parameters.AddWithValue("@id", Group.Id);
                    // DateTime.MinValue stands for "no date" and is stored as NULL; GetById and
                    // GetAll turn NULL back into MinValue. An unset Cdate also fails the
                    // start-date check above, unless Companydtfrom is itself MinValue.
                    command.Parameters.AddWithValue("@cdate", Group.Cdate == DateTime.MinValue ? (object)DBNull.Value : Group.Cdate);
                    command.Parameters.AddWithValue("@acno", Group.Acno);
                    command.Parameters.AddWithValue("@cmonth", Group.Cmonth);
                    command.Parameters.AddWithValue("@emidt", Group.Emidt == DateTime.MinValue ? (object)DBNull.Value : Group.Emidt);
                    command.Parameters.AddWithValue("@cnote", Group.Cnote);
                    command.Parameters.AddWithValue("@mode", Group.Mode);
                    command.Parameters.AddWithValue("@Amount", Group.Amount);
                    command.Parameters.AddWithValue("@edate", Group.Edate == DateTime.MinValue ? (object)DBNull.Value : Group.Edate);
                    command.Parameters.AddWithValue("@userid", Group.Userid);
                    connection.Open();
                    // The result covers rows affected across the statements in the batch, so it
                    // counts voucher rows as well as the FCONTINUE row.
                    result = command.ExecuteNonQuery();
                }
                return result;
            }
        }
        /// <summary>
        /// Removes the entry and its Receipt voucher in one batch. The returned count includes both
        /// deletions, so it can be 1 when the entry had no voucher.
        /// </summary>
        public static int Delete(string id)
        {
            string connectionString = DataAccess.ConnectionString; ;
            int result = 0;
            string query = "DELETE FROM fcontinue WHERE ID = @id ;  Delete from voucher where sno = @id AND vchid = 15";
            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    command.Parameters.AddWithValue("@id", id);
                    connection.Open();
                    result = command.ExecuteNonQuery();
                }
                return result;
            }
        }
        /// <summary>
        /// Returns null when no entry has this ID. Each NULL column comes back as the sentinel
        /// SaveUpdate writes as NULL: MinValue for dates, 0 for cmonth and Amount, and an empty
        /// string for text.
        /// </summary>
        public static ContinueModel GetById(string id)
        {
            string connectionString = DataAccess.ConnectionString; ;
            string query = "SELECT Id, cdate, acno, cmonth, emidt, cnote, mode, Amount, edate, USERID FROM FCONTINUE WHERE Id = @id ;";

            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    command.Parameters.AddWithValue("@id", id);
                    connection.Open();
                    using (SqlDataReader reader = command.ExecuteReader())
                    {
                        if (!reader.Read()) return null;

                        // Amount and Cmonth go through Convert.ToInt32, so a stored fractional
                        // amount is rounded to the nearest integer. An amount beyond the Int32
                        // range throws.
                        var getvalue = new ContinueModel()
                        {
                            Id = reader["Id"] != DBNull.Value ? reader["id"].ToString() : string.Empty,
                            Cdate = reader["cdate"] != DBNull.Value ? Convert.ToDateTime(reader["cdate"]) : DateTime.MinValue,
                            Acno = reader["acno"] != DBNull.Value ? reader["acno"].ToString() : string.Empty,
                            Cmonth = reader["cmonth"] != DBNull.Value ? Convert.ToInt32(reader["cmonth"]) : 0,
                            Emidt = reader["emidt"] != DBNull.Value ? Convert.ToDateTime(reader["emidt"]) : DateTime.MinValue,
                            Cnote = reader["cnote"] != DBNull.Value ? reader["cnote"].ToString() : string.Empty,
                            Mode = reader["mode"] != DBNull.Value ? reader["mode"].ToString() : string.Empty,
                            Amount = reader["Amount"] != DBNull.Value ? Convert.ToInt32(reader["Amount"]) : 0,
                            Edate = reader["edate"] != DBNull.Value ? Convert.ToDateTime(reader["edate"]) : DateTime.MinValue,
                            Userid = reader["USERID"] != DBNull.Value ? reader["USERID"].ToString() : string.Empty
                        };
                        return getvalue;
                    }

                }
            }
        }
        /// <summary>
        /// Returns every FCONTINUE row in the order the database yields them, with no filter or
        /// sort, and an empty list when the table is empty. NULLs are mapped the same way as in
        /// GetById.
        /// </summary>
        public static List<ContinueModel> GetAll()
        {
            string connectionString = DataAccess.ConnectionString;
            string query = "SELECT Id, cdate, acno, cmonth, emidt, cnote, mode, Amount, edate, USERID FROM FCONTINUE ;";
            List<ContinueModel> Group = new List<ContinueModel>();

            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    connection.Open();
                    using (SqlDataReader reader = command.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            var getvalue = new ContinueModel()
                            {
                                Id = reader["Id"] != DBNull.Value ? reader["id"].ToString() : string.Empty,
                                Cdate = reader["cdate"] != DBNull.Value ? Convert.ToDateTime(reader["cdate"]) : DateTime.MinValue,
                                Acno = reader["acno"] != DBNull.Value ? reader["acno"].ToString() : string.Empty,
                                Cmonth = reader["cmonth"] != DBNull.Value ? Convert.ToInt32(reader["cmonth"]) : 0,
                                Emidt = reader["emidt"] != DBNull.Value ? Convert.ToDateTime(reader["emidt"]) : DateTime.MinValue,
                                Cnote = reader["cnote"] != DBNull.Value ? reader["cnote"].ToString() : string.Empty,
                                Mode = reader["mode"] != DBNull.Value ? reader["mode"].ToString() : string.Empty,
                                Amount = reader["Amount"] != DBNull.Value ? Convert.ToInt32(reader["Amount"]) : 0,
                                Edate = reader["edate"] != DBNull.Value ? Convert.ToDateTime(reader["edate"]) : DateTime.MinValue,
                                Userid = reader["USERID"] != DBNull.Value ? reader["USERID"].ToString() : string.Empty
                            };

                            Group.Add(getvalue);
                        }
                    }
                }
                return Group;
            }
        }
    }
}
