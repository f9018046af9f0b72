/*
 * Two database helpers that each open their own connection from DataAccess.ConnectionString: one
 * checks that the server can be reached, the other reads an account name by id.
 */
using Microsoft.Data.SqlClient;

namespace LorveVio.CustomFunction
{
    public static class UserDAL
    {
        /// <summary>True when a connection to DataAccess.ConnectionString opens.</summary>
        public static bool IsServerConnected()
        {
            try
            {
                using SqlConnection connection = new(DataAccess.ConnectionString);
                connection.Open();
                return true;
            }
            catch (Exception)
            {
                // Any exception, from a bad connection string to an unreachable server, is
                // reported as false.
                return false;
            }
        }

        /// <summary>The name of account acno, or "" when there is none.</summary>
        public static string GetAccountName(string acno)
        {
            using SqlConnection connection = new(DataAccess.ConnectionString);
            using SqlCommand command = new("SELECT aname FROM account WHERE id = @id", connection);
            command.Parameters.AddWithValue("@id", acno ?? string.Empty);
            connection.Open();
            // When no row matches, ExecuteScalar returns null, which falls back to an empty
            // string.
            return command.ExecuteScalar()?.ToString() ?? string.Empty;
        }
    }
}
