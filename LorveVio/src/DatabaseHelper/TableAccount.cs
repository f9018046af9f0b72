/*
 * Provides static SQL Server access for the account table through ADO.NET. Each method opens its
 * own SqlConnection from DataAccess.ConnectionString, runs one parameterized command, and the
 * using blocks dispose the command and connection before it returns. SaveUpdate writes an
 * AccountModel as a new or existing row. Delete removes an account together with rows in other
 * tables keyed to its id. GetByID maps one row back to a model, and RecordValidation counts name
 * clashes within the current company.
 */
using Microsoft.Data.SqlClient;
using LorveVio.CustomFunction;
using LorveVio.Model;
using System;

namespace LorveVio.DatabaseHelper
{
    public class TableAccount
    {

        /// <summary>
        /// Runs the INSERT or the UPDATE depending on IsInsert and returns ExecuteNonQuery's row
        /// count. For an update it is 0 when no row has Group.Id.
        /// </summary>
        public static int SaveUpdate(AccountModel Group, Boolean IsInsert)
        {
            string connectionString = DataAccess.ConnectionString;
            int rowAffected = 0;

            string insertQuery = @"INSERT INTO account (id,company,opening,dc,fgroup, sgroup, area,aname,address,mobile,anote,gstno,person,cbounce,cbParty,SCODE) VALUES(@ID,@cmpid,@opening,@dc,@fgroup, @sgroup, @area, @aname,@address,@mobile,@anote,@gstno,@person,@cbounce,@cbParty,@SCODE)";
            string updateQuery = @"UPDATE account SET  company = @cmpid, opening=@opening,dc=@dc,fgroup = @fgroup, sgroup=@sgroup, area=@area, aname=@aname,address=@address,mobile=@mobile,anote=@anote,gstno=@gstno,person=@person,cbounce=@cbounce,cbParty=@cbParty,SCODE=@SCODE Where ID = @ID ";
            string query;

            if (IsInsert)
            {
                // Writes the generated key into the caller's model, so after an insert the caller
                // can read the new id from the same object.
                Group.Id = UniqueId.UniqueIdString();
                query = insertQuery;
            }
            else
            {
                query = updateQuery;
            }

            using (SqlConnection conn = new SqlConnection(connectionString))
            using (SqlCommand cmd = new SqlCommand(query, conn))
            {
                // @ID is bound in both branches: the insert stores it as the key and the update
                // uses it in the WHERE clause.
                cmd.Parameters.AddWithValue("@ID", Group.Id);
                cmd.Parameters.AddWithValue("@cmpid", Group.Company);
                cmd.Parameters.AddWithValue("@opening", Group.Opening);
                cmd.Parameters.AddWithValue("@dc", Group.Dc);
                cmd.Parameters.AddWithValue("@fgroup", Group.Fgroup);
                cmd.Parameters.AddWithValue("@sgroup", Group.Sgroup);
                cmd.Parameters.AddWithValue("@area", Group.Area);
                cmd.Parameters.AddWithValue("@aname", Group.Aname);
                cmd.Parameters.AddWithValue("@address", Group.Address);
                cmd.Parameters.AddWithValue("@mobile", Group.Mobile);
                cmd.Parameters.AddWithValue("@anote", Group.Anote);
                cmd.Parameters.AddWithValue("@gstno", Group.Gstno);
                cmd.Parameters.AddWithValue("@person", Group.Person);
                cmd.Parameters.AddWithValue("@cbounce", Group.Cbounce);
                cmd.Parameters.AddWithValue("@cbParty", Group.CbParty);
                cmd.Parameters.AddWithValue("@SCODE", Group.SCODE);

                conn.Open();
                rowAffected = cmd.ExecuteNonQuery();
            }
            return rowAffected;
        }

        /// <summary>
        /// Sends every DELETE as one batch on a single command and returns ExecuteNonQuery's count
        /// for that batch, which can exceed 1 when related rows exist.
        /// </summary>
        public static int Delete(string id)
        {
            string connectionString = DataAccess.ConnectionString;
            int rowAffected = 0;
            // taskvch rows are found through a join to wtask on vehicle, so they must be deleted
            // before the wtask rows. In the reverse order the subquery would match nothing.
            // Voucher rows go if the id appears on either side, d_name or c_name.
            string query = @"DELETE FROM vaccount WHERE id = @id ;
                                        DELETE FROM account WHERE id = @id;
            DELETE FROM vvoucher WHERE acno = @id;
            DELETE FROM voucher WHERE d_name = @id OR c_name = @id;
            DELETE FROM seizing WHERE acno = @id;
            DELETE FROM fcontinue WHERE acno = @id;
            DELETE FROM duserdefine WHERE acno = @id;
            DELETE FROM reag WHERE acno = @id;
            DELETE FROM taskvch WHERE taskvch.ID IN(SELECT taskvch.ID FROM TASKvch LEFT JOIN wtask ON wtask.id = taskvch.wtask where wtask.vehicle = @id);
            DELETE FROM wtask WHERE vehicle = @id ; ";

            using (SqlConnection conn = new SqlConnection(connectionString))
            using (SqlCommand cmd = new SqlCommand(query, conn))
            {
                cmd.Parameters.AddWithValue("@id", id);
                conn.Open();
                rowAffected = cmd.ExecuteNonQuery();
            }
            return rowAffected;
        }

        /// <summary>
        /// Returns null when no row has the id. Otherwise NULL columns become "", 0, 0m or false,
        /// so callers always get non-null fields.
        /// </summary>
        public static AccountModel? GetByID(string id)
        {
            string connectionString = DataAccess.ConnectionString;
            string query = "SELECT id,company,opening,dc,fgroup, sgroup, area,aname,address,mobile,anote,gstno,person,cbounce,cbParty,SCODE FROM account WHERE ID = @id";

            AccountModel modal = new AccountModel();

            using (SqlConnection conn = new SqlConnection(connectionString))
            using (SqlCommand cmd = new SqlCommand(query, conn))
            {
                cmd.Parameters.AddWithValue("@id", id);
                conn.Open();
                using (SqlDataReader reader = cmd.ExecuteReader())
                {
                    if (!reader.Read()) return null;
                    // The direct casts need the columns to be int, decimal and bit. A column of
                    // another type throws InvalidCastException here instead of being converted.
                    modal = new AccountModel
                    {
                        Id = reader["ID"] == DBNull.Value ? "" : reader["ID"].ToString()!,
                        Company = reader["company"] == DBNull.Value ? 0 : (int)reader["company"],
                        Opening = reader["opening"] == DBNull.Value ? 0m : (decimal)reader["opening"],
                        Dc = !reader.IsDBNull(reader.GetOrdinal("dc")) && (bool)reader["dc"],
                        Fgroup = reader["fgroup"] == DBNull.Value ? 0 : (int)reader["fgroup"],
                        Sgroup = reader["sgroup"] == DBNull.Value ? 0 : (int)reader["sgroup"],
                        Area = reader["area"] == DBNull.Value ? "" : reader["area"].ToString()!,
                        Aname = reader["aname"] == DBNull.Value ? "" : reader["aname"].ToString()!,
                        Address = reader["address"] == DBNull.Value ? "" : reader["address"].ToString()!,
                        Mobile = reader["mobile"] == DBNull.Value ? "" : reader["mobile"].ToString()!,
                        Anote = reader["anote"] == DBNull.Value ? "" : reader["anote"].ToString()!,
                        Gstno = reader["gstno"] == DBNull.Value ? "" : reader["gstno"].ToString()!,
                        Person = reader["person"] == DBNull.Value ? "" : reader["person"].ToString()!,
                        Cbounce = reader["cbounce"] == DBNull.Value ? 0m : (decimal)reader["cbounce"],
                        CbParty = reader["cbParty"] == DBNull.Value ? 0m : (decimal)reader["cbParty"],
                        SCODE = reader["SCODE"] == DBNull.Value ? "" : reader["SCODE"].ToString()!
                    };
                }
                return modal;
            }
        }

        /// <summary>
        /// Counts accounts in the current company, DataAccess.Companyid, that have the same aname
        /// but a different id. Passing the edited record's own id keeps it from counting itself.
        /// Example: ids A and B are both named "Ram" in that company; validating id A with "Ram"
        /// returns 1, and a new name returns 0.
        /// </summary>
        public static int RecordValidation(string id, string Name)
        {
            string connectionString = DataAccess.ConnectionString;
            int rowAffected = 0;
            string query = "Select count(*) from account where aname = @Name AND id <> @id AND COMPANY = @COMPANY ;";

            using (SqlConnection conn = new SqlConnection(connectionString))
            using (SqlCommand cmd = new SqlCommand(query, conn))
            {
                cmd.Parameters.AddWithValue("@id", id);
                cmd.Parameters.AddWithValue("@Name", Name);
                cmd.Parameters.AddWithValue("@COMPANY", DataAccess.Companyid);
                conn.Open();
                // count(*) comes back from ExecuteScalar as a boxed int, which the cast unboxes.
                int count = rowAffected = (int)cmd.ExecuteScalar();
            }
            return rowAffected;
        }
    } 

}
