/*
 * Reads and writes rows of the duserdefine table through static methods that each open their own
 * SqlConnection from DataAccess.ConnectionString, run one parameterized statement and dispose
 * everything before returning. SaveUpdate writes a DuserDefineModel either by inserting it or by
 * updating the row with its id, and GetById and GetAll build models back from rows. Dates pass
 * between model and table with DateTime.MinValue standing for NULL in both directions, so a model
 * read here and saved again keeps its empty dates empty. GetNextId supplies the next uid value
 * from the current maximum, and no method here needs another to be called first.
 */
using LorveVio.Model;
using Microsoft.Data.SqlClient;
using System;
using System.Collections.Generic;
using System.Text;
using System.Data;

namespace LorveVio.DatabaseHelper
{
    public class TableDUserDefine
    {
        /// <summary>
        /// IsInsert picks the statement; both statements share the same parameter set, and the
        /// result is the affected row count from ExecuteNonQuery.
        /// </summary>
        public static int SaveUpdate(DuserDefineModel DuserDefine, Boolean IsInsert)
        {
            String ConnectionString = DataAccess.ConnectionString;
            int RecordSaved = 0;
            String InsertQuery = "INSERT INTO duserdefine (uid,udate,udnote,acno,edate,userid) VALUES(@uid,@udate,@udnote,@acno,@edate,@userid)";
            String UpdateQuery = "UPDATE duserdefine SET uid=@uid,udate=@udate,udnote=@udnote,acno=@acno,edate=@edate,userid=@userid Where id = @id";
            String myQuery = (IsInsert) ? InsertQuery : UpdateQuery;

            using (SqlConnection conn = new SqlConnection(ConnectionString))
            using (SqlCommand cmd = new SqlCommand(myQuery, conn))
            {
                // The insert text does not reference @id, so Id matters only for an update, where
                // it selects the row; an update whose Id matches no row changes nothing and
                // returns 0.
                cmd.Parameters.AddWithValue("@id", DuserDefine.Id);
                cmd.Parameters.AddWithValue("@uid", DuserDefine.UId);
                // A UDate left at DateTime.MinValue, the default for an unset DateTime, is stored
                // as NULL; the cast to object lets both branches of the conditional share one
                // type.
                cmd.Parameters.AddWithValue("@udate", DuserDefine.UDate == DateTime.MinValue ? (object)DBNull.Value : DuserDefine.UDate);
                cmd.Parameters.AddWithValue("@udnote", DuserDefine.Note);
                cmd.Parameters.AddWithValue("@acno", DuserDefine.Acno);
                cmd.Parameters.AddWithValue("@edate", DuserDefine.EditDate == DateTime.MinValue ? (object)DBNull.Value : DuserDefine.EditDate);
                cmd.Parameters.AddWithValue("@userid", DuserDefine.Userid);

                conn.Open();
                RecordSaved = cmd.ExecuteNonQuery();
            }
            return RecordSaved;
        }

        /// <summary>
        /// Returns the number of rows removed: 1 for an existing id and 0 when none matches.
        /// </summary>
        public static int Delete(int id)
        {
            String ConnectionString = DataAccess.ConnectionString;
            int RecordSaved = 0;           
            String myQuery = "DELETE FROM duserdefine Where id = @id ";
            using (SqlConnection conn = new SqlConnection(ConnectionString))
            using (SqlCommand cmd = new SqlCommand(myQuery, conn))
            {
                cmd.Parameters.AddWithValue("@id", id);

                conn.Open();
                RecordSaved = cmd.ExecuteNonQuery();
            }
            return RecordSaved;
        }

        /// <summary>
        /// Reads at most the first matching row and returns null when there is none; NULL columns
        /// come back as 0, empty strings or DateTime.MinValue rather than throwing.
        /// </summary>
        public static DuserDefineModel GetById(string id)
        {
            String ConnectionString = DataAccess.ConnectionString;
            String Query = "SELECT id,udate,udnote,acno,edate,userid,uid FROM duserdefine WHERE id = @id";

            DuserDefineModel obj = null;

            using (SqlConnection conn = new SqlConnection(ConnectionString))
            using (SqlCommand cmd = new SqlCommand(Query, conn))
            {
                cmd.Parameters.AddWithValue("@id", id);
                conn.Open();

                using (SqlDataReader reader = cmd.ExecuteReader())
                {
                    // Returning here still leaves the using blocks, so the reader and the
                    // connection are disposed.
                    if (!reader.Read()) return null;

                    int idOrd = reader.GetOrdinal("id");
                    int udateOrd = reader.GetOrdinal("udate");
                    int noteOrd = reader.GetOrdinal("udnote");
                    int acnoOrd = reader.GetOrdinal("acno");
                    int editdateOrd = reader.GetOrdinal("edate");
                    int useridOrd = reader.GetOrdinal("userid");
                    int uidOrd = reader.GetOrdinal("uid");

                    obj = new DuserDefineModel
                    {
                        Id = reader.IsDBNull(idOrd) ? 0 : reader.GetInt32(idOrd),
                        UDate = reader.IsDBNull(udateOrd) ? DateTime.MinValue : reader.GetDateTime(udateOrd),
                        Note = reader.IsDBNull(noteOrd) ? string.Empty : reader.GetString(noteOrd),
                        Acno = reader.IsDBNull(acnoOrd) ? string.Empty : reader.GetString(acnoOrd),
                        EditDate = reader.IsDBNull(editdateOrd) ? DateTime.MinValue : reader.GetDateTime(editdateOrd),
                        UId = reader.IsDBNull(uidOrd) ? 0 : reader.GetInt32(uidOrd),
                        Userid = reader.IsDBNull(useridOrd) ? string.Empty : reader.GetString(useridOrd)
                    };
                }
                return obj;
            }
        }

        /// <summary>
        /// Gives one more than the largest uid, not id; for uids 3 and 7 it returns 8, and for an
        /// empty table ISNULL turns the NULL maximum into 0, so it returns 1.
        /// </summary>
        public static int GetNextId()
        {
            String ConnectionString = DataAccess.ConnectionString;
            
            int NextId = 1;
            String Query = "SELECT ISNULL(MAX(uid), 0) + 1 AS NextId FROM duserdefine";

            using (SqlConnection conn = new SqlConnection(ConnectionString))
            using (SqlCommand cmd = new SqlCommand(Query, conn))
            {
                conn.Open();

                object result = cmd.ExecuteScalar();
                // If the scalar is null or does not parse as an int, the starting value of 1 is
                // kept.
                if (result != null && int.TryParse(result.ToString(), out int nextId))
                {
                    NextId = nextId;
                }
            }
            return NextId;
        }

        /// <summary>
        /// Returns every row in whatever order SQL Server yields them, since the query has no ORDER
        /// BY, and an empty list for an empty table; columns are mapped with the same NULL defaults
        /// as GetById.
        /// </summary>
        public static List<DuserDefineModel> GetAll()
        {
            String ConnectionString = DataAccess.ConnectionString;
            String Query = "SELECT id,uid,udate,udnote,acno,edate,userid FROM duserdefine";

            List<DuserDefineModel> list = new List<DuserDefineModel>();
            using (SqlConnection conn = new SqlConnection(ConnectionString))
            using (SqlCommand cmd = new SqlCommand(Query, conn))
            {
                conn.Open();
                using (SqlDataReader reader = cmd.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        int idOrd = reader.GetOrdinal("id");
                        int uidOrd = reader.GetOrdinal("uid");
                        int udateOrd = reader.GetOrdinal("udate");
                        int noteOrd = reader.GetOrdinal("udnote");
                        int acnoOrd = reader.GetOrdinal("acno");
                        int edateOrd = reader.GetOrdinal("edate");
                        int useridOrd = reader.GetOrdinal("userid");

                        DuserDefineModel obj = new DuserDefineModel
                        {
                            Id = reader.IsDBNull(idOrd) ? 0 : reader.GetInt32(idOrd),
                            UId = reader.IsDBNull(uidOrd) ? 0 : reader.GetInt32(uidOrd),
                            UDate = reader.IsDBNull(udateOrd) ? DateTime.MinValue : reader.GetDateTime(udateOrd),
                            Note = reader.IsDBNull(noteOrd) ? string.Empty : reader.GetString(noteOrd),
                            Acno = reader.IsDBNull(acnoOrd) ? string.Empty : reader.GetString(acnoOrd),
                            EditDate = reader.IsDBNull(edateOrd) ? DateTime.MinValue : reader.GetDateTime(edateOrd),
                            Userid = reader.IsDBNull(useridOrd) ? string.Empty : reader.GetString(useridOrd),
                        };
                        list.Add(obj);
                    }
                }
                return list;
            }
        }
    }

}
