using LorveVio.Model;
using Microsoft.Data.SqlClient;
using System;
using System.Collections.Generic;
using System.Text;

namespace LorveVio.DatabaseHelper
{

    /// <summary>
    /// Data access for the sgroup table, in which fgroup holds the number of the main group that a
    /// sub-group belongs to.
    /// </summary>
    public class TableSubGroup
    {
        
        /// <summary>
        /// Errors are written to the console and then passed on to the caller, so a returned 0
        /// means an update that matched no row.
        /// </summary>
        public static int SaveUpdate(SubGroupModel Group, Boolean IsInsert)
        {
            String ConnectionString = DataAccess.ConnectionString;
            int RecordSaved = 0;
            String InsertQuery = "INSERT INTO sgroup (sname,fgroup) VALUES(@sname,@fgroup)";
            String UpdateQuery = "UPDATE sgroup SET sname=@sname,fgroup=@fgroup Where ID = @id ";            
            try
            {
                String myQuery = (IsInsert) ? InsertQuery : UpdateQuery;

                using (SqlConnection conn = new SqlConnection(ConnectionString))
                {
                    conn.Open();
                    using (SqlCommand cmd = new SqlCommand(myQuery, conn))
                    {
                        // @id is bound even for the insert, which does not use it.
                        cmd.Parameters.AddWithValue("@id", Group.Id);
                        cmd.Parameters.AddWithValue("@sname", Group.Sname);
                        cmd.Parameters.AddWithValue("@fgroup", Group.Group);
                        RecordSaved = cmd.ExecuteNonQuery();
                    }
                }
            }
            catch (SqlException ex)
            {
                // Handle SQL-specific errors (e.g., connection issues, query errors)
                Console.WriteLine("SQL Error: " + ex.Message);                
                throw;
            }
            catch (Exception ex)
            {
                // Handle other potential errors
                Console.WriteLine("General Error: " + ex.Message);
                throw;
            }
            return RecordSaved;
        }

        /// <summary>
        /// Returns 0 both when no row matched and when the delete threw, for example when a row
        /// elsewhere still refers to this group.
        /// </summary>
        public static int Delete(int id)
        {
            String ConnectionString = DataAccess.ConnectionString;
            int RecordSaved = 0;
            String Query = "DELETE FROM sgroup Where ID = @id ";
            try
            {
                using (SqlConnection conn = new SqlConnection(ConnectionString))
                using (SqlCommand cmd = new SqlCommand(Query, conn))
                {
                    cmd.Parameters.AddWithValue("@id", id);
                    conn.Open();
                    RecordSaved = cmd.ExecuteNonQuery();
                }
            }
            catch (SqlException ex)
            {
                // Handle SQL-specific errors (e.g., connection issues, query errors)
                Console.WriteLine("SQL Error: " + ex.Message);                
            }
            catch (Exception ex)
            {
                // Handle other potential errors
                Console.WriteLine("General Error: " + ex.Message);
            }
            return RecordSaved;
        }

        /// <summary>
        /// Returns null when no row matches. A NULL sname or fgroup makes GetString or GetInt32
        /// throw; errors are written to the console and then passed on to the caller instead of
        /// returning a partly filled group.
        /// </summary>
        public static SubGroupModel GetById(int id)
        {
            String ConnectionString = DataAccess.ConnectionString;
            String Query = "SELECT ID,sname,fgroup FROM sgroup Where ID = @id";
            using SqlConnection conn = new SqlConnection(ConnectionString);
            SubGroupModel group = null;
            try
            {
                using (SqlCommand cmd = new SqlCommand(Query, conn))
                {
                    cmd.Parameters.AddWithValue("@id", id);
                    conn.Open();
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.Read())
                        {
                            group = new SubGroupModel
                            {
                                Id = reader.GetInt32(reader.GetOrdinal("ID")),
                                Sname = reader.GetString(reader.GetOrdinal("sname")),
                                Group = reader.GetInt32(reader.GetOrdinal("fgroup"))
                            };                            
                        }
                    }
                }
            }
            catch (SqlException ex)
            {
                // Handle SQL-specific errors (e.g., connection issues, query errors)
                Console.WriteLine("SQL Error: " + ex.Message);               
                throw;
            }
            catch (Exception ex)
            {
                // Handle other potential errors
                Console.WriteLine("General Error: " + ex.Message);
                throw;
            }
            return group;
        }

        /// <summary>
        /// There is no try/catch here, so database errors and NULL columns throw to the caller.
        /// </summary>
        public static List<SubGroupModel> GetAll()
        {
            String ConnectionString = DataAccess.ConnectionString;
            String Query = "SELECT ID,sname,fgroup FROM sgroup";            
            using SqlConnection conn = new SqlConnection(ConnectionString);
            List<SubGroupModel> list = new List<SubGroupModel>();
            using (SqlCommand cmd = new SqlCommand(Query, conn))
            {
                conn.Open();
                using (SqlDataReader reader = cmd.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        SubGroupModel group = new SubGroupModel
                        {
                            Id = reader.GetInt32(reader.GetOrdinal("ID")),
                            Sname = reader.GetString(reader.GetOrdinal("sname")),
                            Group = reader.GetInt32(reader.GetOrdinal("fgroup")),
                        };
                        list.Add(group);
                    }
                }
                return list;
            }
        }

    }
}
