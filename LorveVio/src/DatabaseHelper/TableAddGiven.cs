/*
 * Provides static SQL Server access for the ADDGIVEN table, whose rows hold a name, an address and
 * two phone fields. It follows the account helper's pattern: each call opens its own connection
 * from DataAccess.ConnectionString, runs one parameterized command and disposes everything before
 * returning. SaveUpdate inserts with a fresh id or updates by id, and Delete removes a single row.
 * GetById and GetAll map rows into AddGivenModel with NULL read as "". RecordValidation counts
 * duplicate names across the whole table, with no company filter.
 */
using Microsoft.Data.SqlClient;
using LorveVio.CustomFunction;
using LorveVio.Model;
using System;
using System.Collections.Generic;
using System.Text;

namespace LorveVio.DatabaseHelper
{
    public class TableAddGiven
    {

        /// <summary>
        /// Returns ExecuteNonQuery's row count: 1 after an insert, and 1 or 0 after an update
        /// depending on whether Group.Id matches a row.
        /// </summary>
        public static int SaveUpdate(AddGivenModel Group, Boolean IsInsert)
        {
            string connectionString = DataAccess.ConnectionString;
            int rowAffected = 0;

            string insertQuery = @"INSERT INTO ADDGIVEN (id,sname,saddress,ph1,ph2) VALUES(@id,@sname,@saddress,@ph1,@ph2)";
            string updateQuery = @"UPDATE ADDGIVEN SET sname = @sname , saddress = @saddress, ph1 = @ph1, ph2 = @ph2 WHERE id = @id";
            string query;

            if (IsInsert)
            {
                // Stores the new key on the passed model, so the caller sees the id that was
                // inserted.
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
                cmd.Parameters.AddWithValue("@id", Group.Id);
                cmd.Parameters.AddWithValue("@sname", Group.SName);
                cmd.Parameters.AddWithValue("@saddress", Group.SAddress);
                cmd.Parameters.AddWithValue("@ph1", Group.Ph1);
                cmd.Parameters.AddWithValue("@ph2", Group.Ph2);
                conn.Open();
                rowAffected = cmd.ExecuteNonQuery();
            }
            return rowAffected;
        }

        /// <summary>
        /// Deletes only from ADDGIVEN. It returns 1 when the id existed and 0 otherwise.
        /// </summary>
        public static int Delete(string id)
        {
            string connectionString = DataAccess.ConnectionString;
            int rowAffected = 0;
            string query = @"DELETE FROM ADDGIVEN WHERE id = @id ";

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
        /// Returns null when no row has the id. The column ordinals are resolved once after the
        /// first Read and then reused for each field.
        /// </summary>
        public static AddGivenModel? GetById(string id)
        {
            string connectionString = DataAccess.ConnectionString;
            string query = @"SELECT id, sname, saddress, ph1, ph2 FROM ADDGIVEN WHERE id = @id";

            using (SqlConnection conn = new SqlConnection(connectionString))
            using (SqlCommand cmd = new SqlCommand(query, conn))
            {
                cmd.Parameters.AddWithValue("@id", id);
                conn.Open();

                using (var reader = cmd.ExecuteReader())
                {
                    if (!reader.Read()) return null;

                    // GetOrdinal tries a case-sensitive match first and then a case-insensitive
                    // one, so "ID" resolves to the selected id column.
                    int Id = reader.GetOrdinal("ID");
                    int SName = reader.GetOrdinal("sname");
                    int SAddr = reader.GetOrdinal("saddress");
                    int Ph1 = reader.GetOrdinal("ph1");
                    int Ph2 = reader.GetOrdinal("ph2");

                    // GetString needs each column to hold string data. A column of another type
                    // throws InvalidCastException instead of being converted.
                    AddGivenModel item = new AddGivenModel
                    {
                        Id = reader.IsDBNull(Id) ? "" : reader.GetString(Id),
                        SName = reader.IsDBNull(SName) ? "" : reader.GetString(SName),
                        SAddress = reader.IsDBNull(SAddr) ? "" : reader.GetString(SAddr),
                        Ph1 = reader.IsDBNull(Ph1) ? "" : reader.GetString(Ph1),
                        Ph2 = reader.IsDBNull(Ph2) ? "" : reader.GetString(Ph2),
                    };

                    return item;
                }
            }
        }

        /// <summary>
        /// Loads every contact with no filter or order. As in GetById, NULL columns come back as
        /// empty strings.
        /// </summary>
        public static List<AddGivenModel> GetAll()
        {
            string connectionString = DataAccess.ConnectionString;
            string query = @"SELECT id, sname, saddress, ph1, ph2 FROM ADDGIVEN";

            List<AddGivenModel> groups = new List<AddGivenModel>();

            // An empty table yields an empty list, never null.
            using (SqlConnection conn = new SqlConnection(connectionString))
            using (SqlCommand cmd = new SqlCommand(query, conn))
            {
                conn.Open();

                using (SqlDataReader reader = cmd.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        AddGivenModel item = new AddGivenModel
                        {
                            Id = reader.IsDBNull(reader.GetOrdinal("ID")) ? "" : reader.GetString(reader.GetOrdinal("ID")),
                            SName = reader.IsDBNull(reader.GetOrdinal("sname")) ? "" : reader.GetString(reader.GetOrdinal("sname")),
                            SAddress = reader.IsDBNull(reader.GetOrdinal("saddress")) ? "" : reader.GetString(reader.GetOrdinal("saddress")),
                            Ph1 = reader.IsDBNull(reader.GetOrdinal("ph1")) ? "" : reader.GetString(reader.GetOrdinal("ph1")),
                            Ph2 = reader.IsDBNull(reader.GetOrdinal("ph2")) ? "" : reader.GetString(reader.GetOrdinal("ph2"))
                        };

                        groups.Add(item);
                    }
                }
                return groups;
            }
        }

        /// <summary>
        /// Returns how many other rows already use Name, excluding the row with id, so an edit does
        /// not count itself. Example: rows X and Y both named "Shop"; validating X with "Shop"
        /// returns 1. The match is not limited to a company.
        /// </summary>
        public static int RecordValidation(string id, string Name)
        {
            string connectionString = DataAccess.ConnectionString;
            int rowAffected = 0;
            string query = "Select count(*) from addgiven where sname = @Name AND id <> @id";

            using (SqlConnection conn = new SqlConnection(connectionString))
            using (SqlCommand cmd = new SqlCommand(query, conn))
            {
                cmd.Parameters.AddWithValue("@id", id);
                cmd.Parameters.AddWithValue("@Name", Name);
                conn.Open();
                // ExecuteScalar yields the single count(*) value, which the cast unboxes to int.
                int count = rowAffected = (int)cmd.ExecuteScalar();
            }
            return rowAffected;
        }
    }
}
