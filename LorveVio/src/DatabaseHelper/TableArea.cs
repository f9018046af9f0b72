/*
 * Keeps the area table in step with AreaModel objects, using string IDs that are generated in code
 * on insert rather than by the database. Each method opens its own connection from
 * DataAccess.ConnectionString and runs one parameterised statement. Writes return affected-row
 * counts, reads return a model, a list or null, and RecordValidation returns a duplicate count.
 * That count is meant to be checked before SaveUpdate so that two rows do not share an area name.
 */
using System.Collections.Generic;
using Microsoft.Data.SqlClient;
using System.Data;
using LorveVio.Model;
using LorveVio.CustomFunction;
namespace LorveVio.DatabaseHelper
{
    public class TableArea
    {
        /// <summary>
        /// On insert a fresh ID is generated and written into Group.Id before binding, so the
        /// caller holds the new key once the call returns. On update the caller's Group.Id selects
        /// the row and is not changed.
        /// </summary>
        public static int SaveUpdate(AreaModel Group, bool IsInsert)
        {
            string connectionString = DataAccess.ConnectionString;
            int result = 0;


            string InsrtQury = "INSERT INTO area (ID,area,pincode) VALUES(@ID,@area,@pincode)";
            string UpdtQury = "UPDATE area SET area=@area,pincode=@pincode Where ID = @ID";           
            string query;
            if (IsInsert)
            {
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
                    command.Parameters.AddWithValue("@id", Group.Id);
                    command.Parameters.AddWithValue("@area", Group.Area);
                    // A null Pincode is bound as DBNull.Value, which stores SQL NULL. A plain null
                    // would leave the parameter with no value, and the command would fail.
                    command.Parameters.AddWithValue("@pincode", (object)Group.Pincode ?? System.DBNull.Value);
                   
                    connection.Open();
                    result = command.ExecuteNonQuery();
                }
                return result;
            }
        }
        /// <summary>
        /// Returns the number of rows removed, which is 0 for an unknown ID.
        /// </summary>
        public static int Delete(string id)
        {            
            string connectionString = DataAccess.ConnectionString;
            int result = 0;
            string query = "DELETE FROM area Where ID = @id ";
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
        /// Returns null when no row matches. A NULL ID or area becomes an empty string, while a
        /// NULL pincode stays null, matching how SaveUpdate stores a missing pincode.
        /// </summary>
        public static AreaModel GetById(string id)
        {
            string connectionString = DataAccess.ConnectionString;
            string query = "SELECT ID, area, pincode FROM area WHERE ID = @id";
            // This initial instance is either replaced by the mapped row or discarded by the early
            // null return, so it is never handed back as it is.
            AreaModel Group = new AreaModel();
            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    command.Parameters.AddWithValue("@id", id);
                    connection.Open();
                    using (SqlDataReader reader = command.ExecuteReader())
                    {
                        if (!reader.Read()) return null;

                        int idIdx = reader.GetOrdinal("ID");
                        int areaIdx = reader.GetOrdinal("area");
                        int pincodeIdx = reader.GetOrdinal("pincode");

                        Group = new AreaModel
                        {
                            Id = reader.IsDBNull(idIdx) ? string.Empty : reader.GetString(idIdx),
                            Area = reader.IsDBNull(areaIdx) ? string.Empty : reader.GetString(areaIdx),
                            Pincode = reader.IsDBNull(pincodeIdx) ? null : reader.GetString(pincodeIdx)
                        };
                    }
                }
                return Group;
            }
        }
        /// <summary>
        /// Unlike GetById, this reads ID and area without DBNull checks, so a NULL in either throws
        /// while reading; a NULL pincode stays null.
        /// </summary>
        public static List<AreaModel> GetAll()
        {
            string connectionString = DataAccess.ConnectionString;
            string query = "SELECT ID,area,pincode FROM area";
            List<AreaModel> Group = new List<AreaModel>();
            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    connection.Open();
                    SqlDataReader reader = command.ExecuteReader();
                    while (reader.Read())
                    {
                        AreaModel getvalue = new AreaModel
                        {
                            Id = reader.GetString(reader.GetOrdinal("ID")),
                            Area = reader.GetString(reader.GetOrdinal("area")),
                            Pincode = reader.IsDBNull(reader.GetOrdinal("pincode")) ? null : reader.GetString(reader.GetOrdinal("pincode"))
                        };
                        Group.Add(getvalue);
                    }
                }
                return Group;

            }
        }
        /// <summary>
        /// Counts the other rows that already use Name, leaving out the row whose ID is id. For
        /// example, with one row (ID "A", area "North"), checking ("A", "North") gives 0 because a
        /// record may keep its own name, while checking ("B", "North") gives 1, which marks a
        /// duplicate.
        /// </summary>
        public static int RecordValidation(string id, string Name)
        {
            string connectionString = DataAccess.ConnectionString;
            int result = 0;
            string query = "Select count(*) from area where area = @Name AND id <> @id";

            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    command.Parameters.AddWithValue("@id", id);
                    command.Parameters.AddWithValue("@Name", Name);
                    connection.Open();
                    result = (int)command.ExecuteScalar();
                }
                return result;
            }
        }
    }
}
