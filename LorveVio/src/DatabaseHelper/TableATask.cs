/*
 * Writes ATaskModel values into the ATask table, marks or removes rows by ID, and maps one row
 * back into a model. Each static method opens its own SqlConnection from
 * DataAccess.ConnectionString, runs one parameterised command and lets the using blocks close it.
 * No state is shared beyond that connection string, so the methods need no particular call order.
 * The write methods return the affected-row count, so 0 means no row had the given ID.
 */
using Microsoft.Data.SqlClient;
using System.Data;
using LorveVio.Model;

namespace LorveVio.DatabaseHelper
{
    public class TableATask
    {
        /// <summary>
        /// IsInsert picks the SQL text, but the same parameters are bound either way. The insert
        /// leaves ID out of its column list, so Group.Id is used only by the update's WHERE clause
        /// and is ignored on insert. The result is the affected-row count: 1 when the row is
        /// written, 0 when an update's ID matches nothing.
        /// </summary>
        public static int SaveUpdate(ATaskModel Group, bool IsInsert)
        {
            string connectionString = DataAccess.ConnectionString;
            int result = 0;
            string InsrtQury = "INSERT INTO ATask (TDATE,TITLE,MESSAGE,TNote,FSTATUS, Fclose,Userid,role) VALUES(@TDATE,@TITLE,@MESSAGE,@TNote,@FSTATUS, @Fclose,@Userid,@role)";
            string UpdtQury = "UPDATE atask SET TDATE=@TDATE,TITLE=@TITLE,MESSAGE=@MESSAGE,TNote=@TNote,FSTATUS=@FSTATUS, Fclose=@Fclose,Userid=@Userid,role=@role Where ID = @ID";
            string query;
            if (IsInsert)
            {               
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
                    command.Parameters.AddWithValue("@ID", Group.Id);
                    command.Parameters.AddWithValue("@TDATE", Group.Date);
                    command.Parameters.AddWithValue("@TITLE", Group.Title);
                    command.Parameters.AddWithValue("@MESSAGE", Group.Message);
                    command.Parameters.AddWithValue("@TNote", Group.TNote);
                    command.Parameters.AddWithValue("@FSTATUS", Group.Fstatus);
                    command.Parameters.AddWithValue("@Fclose", Group.Fclose);
                    command.Parameters.AddWithValue("@Userid", Group.Userid);
                    command.Parameters.AddWithValue("@role", Group.Role);
                    connection.Open();
                    result = command.ExecuteNonQuery();
                }
                return result;
            }
        }
        
        /// <summary>
        /// Returns the number of rows removed, which is 0 when no task has this ID.
        /// </summary>
        public static int Delete(int id)
        {
            string connectionString = DataAccess.ConnectionString;
            int result = 0;
            string query = "DELETE FROM ATask Where ID = @id ";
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
        /// Only Fclose is changed and every other column is left as it was. Calling it again on the
        /// same ID still returns 1, because the WHERE clause still matches the row.
        /// </summary>
        public static int CloseTask(int id)
        {
            string connectionString = DataAccess.ConnectionString;
            int result = 0;
            string query = "UPDATE ATask SET Fclose=1 Where ID = @ID";
            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    command.Parameters.AddWithValue("@ID", id);
                    connection.Open();
                    result = command.ExecuteNonQuery();
                }
                return result;
            }
        }
        /// <summary>
        /// Returns null when no row has this ID. Each column is read with a typed getter and no
        /// DBNull check, so a NULL in any of them throws while the model is built. A column whose
        /// type differs from its getter also throws.
        /// </summary>
        public static ATaskModel GetTaskById(int id)
        {
            string connectionString = DataAccess.ConnectionString;
            ATaskModel Group = null;

            string query = "SELECT * FROM ATask WHERE ID = @ID";

            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    command.Parameters.AddWithValue("@ID", id);
                    connection.Open();
                    using (SqlDataReader reader = command.ExecuteReader())
                    {
                        // Only the first row returned is mapped, and any further rows are not
                        // read.
                        if (reader.Read())
                        {
                            Group = new ATaskModel()
                            {
                                Id = reader.GetInt32(reader.GetOrdinal("ID")),
                                Title = reader.GetString(reader.GetOrdinal("Title")),
                                Date = reader.GetDateTime(reader.GetOrdinal("TDATE")),
                                Message = reader.GetString(reader.GetOrdinal("MESSAGE")),
                                TNote = reader.GetString(reader.GetOrdinal("TNote")),
                                Fstatus = reader.GetString(reader.GetOrdinal("FSTATUS")),
                                Fclose = reader.GetBoolean(reader.GetOrdinal("Fclose")),
                                Userid = reader.GetString(reader.GetOrdinal("Userid")),
                                Role = reader.GetInt32(reader.GetOrdinal("role"))
                            };
                        }
                    }
                }
                return Group;
            }
        }
    }
}
