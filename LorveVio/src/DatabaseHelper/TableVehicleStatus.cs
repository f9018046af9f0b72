/*
 * Keeps the vehiclestatus table of named statuses, each an ID and an sname, with static methods
 * that open their own connection per call and run one parameterized statement. SaveUpdate and
 * Delete report the affected row count, and GetById and GetAll turn rows into VehicleStatusModel
 * objects. RecordValidation counts the rows that already use a name, so a caller can check for a
 * duplicate before saving.
 */
using Microsoft.Data.SqlClient;
using LorveVio.Model;
using System;
using System.Collections.Generic;
using System.Data;
using System.Text;

namespace LorveVio.DatabaseHelper
{
    public class TableVehicleStatus
    {
        public static int SaveUpdate(VehicleStatusModel Group, Boolean IsInsert)
        {
            String ConnectionString = DataAccess.ConnectionString;
            int RecordSaved = 0;
            String InsertQuery = "INSERT INTO vehiclestatus (sname) VALUES(@sname)";
            String UpdateQuery = "UPDATE vehiclestatus SET sname=@sname Where ID = @ID";
            String myQuery = (IsInsert) ? InsertQuery : UpdateQuery;

            using (SqlConnection conn = new SqlConnection(ConnectionString))
            using (SqlCommand cmd = new SqlCommand(myQuery, conn))
            {
                cmd.Parameters.AddWithValue("@id", Group.Id);
                cmd.Parameters.AddWithValue("@sname", Group.Sname);                
                conn.Open();
                RecordSaved = cmd.ExecuteNonQuery();
            }
            return RecordSaved;
        }

        /// <summary>
        /// Returns 1 when a row with that ID is removed and 0 when none exists.
        /// </summary>
        public static int Delete(int id)
        {
            String ConnectionString = DataAccess.ConnectionString;
            int RecordSaved = 0;
            String myQuery = "DELETE FROM vehiclestatus Where ID = @id ";
            using (SqlConnection conn = new SqlConnection(ConnectionString))
            using (SqlCommand cmd = new SqlCommand(myQuery, conn))
            {
                cmd.Parameters.AddWithValue("@id", id);

                conn.Open();
                RecordSaved = cmd.ExecuteNonQuery();
            }
            return RecordSaved;
        }                

        public static VehicleStatusModel GetById(int id)
        {
            String ConnectionString = DataAccess.ConnectionString;
            String Query = "SELECT ID, sname FROM vehiclestatus WHERE ID = @id";

            VehicleStatusModel obj = new VehicleStatusModel();

            using (SqlConnection conn = new SqlConnection(ConnectionString))
            using (SqlCommand cmd = new SqlCommand(Query, conn))
            {
                cmd.Parameters.AddWithValue("@id", id);
                conn.Open();

                using (SqlDataReader reader = cmd.ExecuteReader())
                {
                    // With no matching row the caller gets null instead of the VehicleStatusModel
                    // created above.
                    if (!reader.Read()) return null;

                    int idOrd = reader.GetOrdinal("ID");
                    int nameOrd = reader.GetOrdinal("sname");                    

                    obj = new VehicleStatusModel
                    {
                        Id = reader.IsDBNull(idOrd) ? 0 : reader.GetInt32(idOrd),
                        Sname = reader.IsDBNull(nameOrd) ? string.Empty : reader.GetString(nameOrd)
                    };
                }
                return obj;
            }
        }

        public static List<VehicleStatusModel> GetAll()
        {
            String ConnectionString = DataAccess.ConnectionString;
            String Query = "SELECT ID,sname FROM vehiclestatus";
            List<VehicleStatusModel> list = new List<VehicleStatusModel>();
            using (SqlConnection conn = new SqlConnection(ConnectionString))
            using (SqlCommand cmd = new SqlCommand(Query, conn))
            {
                conn.Open();
                SqlDataReader reader = cmd.ExecuteReader();
                // ID is read without a DBNull check, so a NULL ID would throw, while a NULL sname
                // becomes an empty string; an empty table gives an empty list.
                while (reader.Read())
                {
                    VehicleStatusModel obj = new VehicleStatusModel
                    {
                        Id = reader.GetInt32(reader.GetOrdinal("ID")),
                        Sname = reader.IsDBNull(reader.GetOrdinal("sname")) ? string.Empty : reader.GetString(reader.GetOrdinal("sname"))
                    };
                    list.Add(obj);
                }
                return list;
            }
        }

        /// <summary>
        /// Counts rows named Name other than the row with this id. Editing row 5 while keeping its
        /// own name returns 0, and a result above 0 means another row already has that name.
        /// </summary>
        public static int RecordValidation(int id, String Name)
        {
            var ConnectionString = DataAccess.ConnectionString;
            int intudn = 0;
            String Query = "Select count(*) from vehiclestatus where sname = @Name AND id <> @id";
            using (SqlConnection conn = new SqlConnection(ConnectionString))
            using (SqlCommand cmd = new SqlCommand(Query, conn))
            {
                cmd.Parameters.AddWithValue("@id", id);
                cmd.Parameters.AddWithValue("@Name", Name);
                conn.Open();
                // COUNT(*) returns an int, so the boxed scalar unboxes straight to int.
                intudn = (int)cmd.ExecuteScalar();
            }
            return intudn;
        }
    }
}
