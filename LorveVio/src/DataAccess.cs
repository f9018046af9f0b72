/*
 * Holds process-wide static state (the connection string, the selected company's settings and the
 * current user fields) and static helpers that send raw SQL text to SQL Server. Each helper opens
 * a new SqlConnection from ConnectionString for the single call and disposes it afterwards, so
 * SetConnection must run before any query that needs a different server. GetRecordsByQuery and
 * ExecuteByQuery first call UserDAL.IsServerConnected and quietly return an empty table or 0 when
 * it reports false; GetSingleRecord skips that check. SelectCompany reads one Company row through
 * GetRecordsByQuery and copies its columns into the static company properties, which stay at their
 * defaults until a matching row is found.
 */
using Microsoft.Data.Sql;
using Microsoft.Data.SqlClient;
using LorveVio.CustomFunction;
using System.Data;

namespace LorveVio
{
    public class DataAccess
    {
        /// <summary>
        /// Read fresh by every query method at call time, so replacing it affects only later calls;
        /// open connections are never shared between calls.
        /// </summary>
        public static string ConnectionString { get; set; } = "Data Source=MySqlServer;Initial Catalog=AdventureWorks;Integrated Security=True";

        /// <summary>
        /// Stores the connection string in app memory
        /// </summary>
        public static void SetConnection(string connectionString)
        {
            // Nothing checks the value here; a malformed or empty string only fails when a query
            // method builds or opens its SqlConnection.
            ConnectionString = connectionString;
        }


        /// <summary>
        /// Stays 0, and the company fields below keep their initial values, until SelectCompany
        /// finds a row for the requested id.
        /// </summary>
        public static int Companyid { get; set; } = 0;
        public static string Companyname { get; set; } = "Syletor";
        public static string CompanyMobile { get; set; } = "";
        /// <summary>
        /// Both dates take the time at which the class is first initialized, not the time they are
        /// read.
        /// </summary>
        public static DateTime Companydtfrom { get; set; } = DateTime.Now;
        public static DateTime Companydtto { get; set; } = DateTime.Now;
        public static string Companycode { get; set; } = "SHTL";
        public static bool CompanyLastYear { get; set; } = false;
        public static bool CompanyAutoHPBlock { get; set; } = false;
        public static bool CompanyBlockVAS { get; set; } = false;
        public static bool CompanyBlockOD { get; set; } = false;
        public static int USERID { get; set; } = 0;
        public static string Username { get; set; } = "";
        /// <summary>
        /// Generated once per process, when the class is first initialized, and then reused for the
        /// life of the process unless reassigned.
        /// </summary>
        public static string ProcessAppId { get; set; } = UniqueId.UniqueIdString();
        public static int UserIdNo { get; set; } = 0;
        public static int SGROUPBRANCH { get; set; } = 0;
        public static string LastGeneratedId { get; set; } = "";


        /// <summary>
        /// Runs the query text exactly as given, with no parameters, and loads every result row
        /// into a new DataTable.
        /// </summary>
        public static DataTable GetRecordsByQuery(string query)
        {
            DataTable PdtTable = new();
            // When this reports false, no connection is attempted and the caller receives a table
            // with no columns and no rows.
            if (UserDAL.IsServerConnected())
            {
                // The using block closes the connection even when Open or Fill throws; the
                // exception itself still reaches the caller.
                using (SqlConnection psqlConn = new(ConnectionString))
                {
                    psqlConn.Open();

                    using SqlCommand SqlCmd = new(query, psqlConn);
                    using SqlDataAdapter SqlDa = new(SqlCmd);
                    SqlDa.Fill(PdtTable);
                }
            }
            // Zero rows here can mean the query matched nothing or that the server check failed;
            // only a zero column count marks the second case.
            return PdtTable;
        }
        /// <summary>
        /// Returns the affected-row count from ExecuteNonQuery, which is -1 for statements that
        /// report no count. Returns 0 for a null or empty query or a failed server check, so 0
        /// alone cannot tell those cases from a statement that changed nothing.
        /// </summary>
        public static int ExecuteByQuery(string query)
        {
            int ExecuteReturn = 0;
            // The empty-text test comes first, so a blank query returns without calling the server
            // check at all.
            if (string.IsNullOrEmpty(query) || !UserDAL.IsServerConnected())
            {
                return 0;
            }
            else
            {
                using (SqlConnection psqlConn = new(ConnectionString))
                {
                    psqlConn.Open();
                    using SqlCommand sqlComm = new(query, psqlConn);
                    ExecuteReturn = sqlComm.ExecuteNonQuery();
                }
                return ExecuteReturn;
            }
        }

        /// <summary>
        /// The id is an int, so the interpolated text can only hold digits. For example, companyId
        /// 3 yields SELECT * FROM Company WHERE ID = 3.
        /// </summary>
        public static void SelectCompany(int companyId)
        {
            DataTable dtCompany = GetRecordsByQuery($"SELECT * FROM Company WHERE ID = {companyId}");

            if (dtCompany.Rows.Count > 0)
            {
                // Only the first returned row is read; any further rows with the same ID are
                // ignored.
                DataRow comprow = dtCompany.Rows[0];

                Companyid = companyId;
                // Null text columns become empty strings rather than the text "DBNull".
                Companyname = comprow["Company"] == DBNull.Value ? string.Empty : comprow["Company"]?.ToString() ?? string.Empty;
                CompanyMobile = comprow["Mobile"] == DBNull.Value ? string.Empty : comprow["Mobile"]?.ToString() ?? string.Empty;
                // DtFrom, DtTo and ELastYear have no null fallback. A null in any of them throws
                // InvalidCastException after Companyid, Companyname and CompanyMobile have already
                // changed.
                Companydtfrom = Convert.ToDateTime(comprow["DtFrom"]);
                Companydtto = Convert.ToDateTime(comprow["DtTo"]);
                Companycode = comprow["Ccode"] == DBNull.Value ? string.Empty : comprow["Ccode"]?.ToString() ?? string.Empty;
                CompanyLastYear = Convert.ToBoolean(comprow["ELastYear"]);
                // Null flag columns fall back to false before conversion, so these three settings
                // never throw on DBNull.
                CompanyAutoHPBlock = Convert.ToBoolean(comprow["AutoHPa"] != DBNull.Value ? comprow["AutoHPa"] : false);
                CompanyBlockOD = Convert.ToBoolean(comprow["BlockOD"] != DBNull.Value ? comprow["BlockOD"] : false);
                CompanyBlockVAS = Convert.ToBoolean(comprow["BlockVAS"] != DBNull.Value ? comprow["BlockVAS"] : false);
            }
        }

        /// <summary>
        /// Returns the first column of the first row as text, or an empty string when there are no
        /// rows or the value is NULL. For example, a count query returning 5 yields "5".
        /// </summary>
        public static string GetSingleRecord(string SQuery)
        {
            string result = string.Empty;
            string cs = ConnectionString;
            using (SqlConnection con = new SqlConnection(cs))
            using (SqlCommand cmd = new SqlCommand(SQuery, con))
            {
                con.Open();
                object obj = cmd.ExecuteScalar();
              

                if (obj != null && !Convert.IsDBNull(obj))
                {
                    result = Convert.ToString(obj) ?? string.Empty;
                    return result;
                }

                return result;
            }
        }

        /// <summary>
        /// Asks the network for visible SQL Server instances and returns them in a table with
        /// ServerName, InstanceName, IsClustered and Version columns.
        /// </summary>
        public static DataTable ListSqlServers()
        {
            SqlDataSourceEnumerator instance = SqlDataSourceEnumerator.Instance;
            DataTable dataSources = instance.GetDataSources();
            return dataSources;
        }
    }
}
