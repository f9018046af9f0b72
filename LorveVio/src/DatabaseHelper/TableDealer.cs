/*
 * Keeps the dealer table in step with DealerModel objects. IDs are generated in code on insert,
 * and a shop name is checked for duplicates with RecordValidation before saving. Each method opens
 * its own connection from DataAccess.ConnectionString and runs a single parameterised statement.
 * Writes return affected-row counts, GetDealerById returns a model or null, and nothing is shared
 * between calls.
 */
using Microsoft.Data.SqlClient;
using LorveVio.CustomFunction;
using LorveVio.Model;

namespace LorveVio.DatabaseHelper
{
    public class TableDealer
    {
        /// <summary>
        /// The same six parameters are bound for both statements. On insert the newly generated ID
        /// is stored in dealer.Id first, so the caller sees it after the call; on update the
        /// existing dealer.Id selects the row. The result is 1 when a row was written, or 0 when an
        /// update's ID matches nothing.
        /// </summary>
        public static int SaveUpdate(DealerModel dealer, bool IsInsert)
        {
            string connectionString = DataAccess.ConnectionString;
            int result = 0;
            string InsrtQury = "INSERT INTO dealer (ID,shop,dname,daddress,ph1,ph2) VALUES(@id,@shop,@dname,@daddress,@ph1,@ph2)";
            string UpdtQury = "UPDATE dealer SET shop=@shop,dname=@dname,daddress=@daddress,ph1=@ph1,ph2=@ph2 Where ID = @id";
            string query;
            if (IsInsert)
            {
                dealer.Id = UniqueId.UniqueIdString();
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
                    command.Parameters.AddWithValue("@id", dealer.Id);
                    command.Parameters.AddWithValue("@shop", dealer.Shop);
                    command.Parameters.AddWithValue("@dname", dealer.Dname);
                    command.Parameters.AddWithValue("@daddress", dealer.Daddress);
                    command.Parameters.AddWithValue("@ph1", dealer.Ph1);
                    command.Parameters.AddWithValue("@ph2", dealer.Ph2);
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
            string connectionString = DataAccess.ConnectionString; ;
            int result = 0;
            string query = "DELETE FROM dealer Where ID = @id ";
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
        /// Returns null when no dealer has this ID. A matched row is mapped column by column into a
        /// new DealerModel.
        /// </summary>
        public static DealerModel GetDealerById(string id)
        {
            string connectionString = DataAccess.ConnectionString;
            DealerModel dealer = null;

            string query = "SELECT ID, shop, dname, daddress, ph1, ph2 FROM dealer WHERE ID = @id";

            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    command.Parameters.AddWithValue("@id", id);
                    connection.Open();
                    using (SqlDataReader reader = command.ExecuteReader())
                    {
                        if (reader.Read())
                        {
                            // A NULL column arrives as DBNull, whose ToString() is an empty
                            // string, so missing values become "" rather than null.
                            dealer = new DealerModel
                            {
                                Id = reader["ID"].ToString() ?? string.Empty,
                                Shop = reader["shop"].ToString() ?? string.Empty,
                                Dname = reader["dname"].ToString() ?? string.Empty,
                                Daddress = reader["daddress"].ToString() ?? string.Empty,
                                Ph1 = reader["ph1"].ToString() ?? string.Empty,
                                Ph2 = reader["ph2"].ToString() ?? string.Empty
                            };
                        }
                    }
                }
                return dealer;
            }
        }
        
        /// <summary>
        /// Counts dealers other than id that already use this shop name. For example, with one
        /// dealer (ID "X", shop "Star"), checking ("X", "Star") returns 0, while checking with any
        /// other ID and "Star" returns 1.
        /// </summary>
        public static int RecordValidation(string id, string shop)
        {
            string connectionString = DataAccess.ConnectionString;
            int validationResult = 0;
            string query = @"SELECT COUNT(*) FROM dealer WHERE shop = @shop AND ID <> @id";

            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    command.Parameters.AddWithValue("@id", id);
                    command.Parameters.AddWithValue("@shop", shop);
                    connection.Open();
                    validationResult = (int)command.ExecuteScalar();
                }
                return validationResult;
            }
        }
    }
}
