/*
 * Runs SQL Server reads, writes and schema changes through Microsoft.Data.SqlClient, reports
 * outcomes in WinForms message boxes and alerts, and resolves per-window permissions. Most helpers
 * open a short-lived connection from the settings' ServerString; PerformBulkCopy and
 * CreateLocalMdf take a connection string from the caller instead. Two static fields are shared
 * state: dbconnected gates ExecuteQuery, Getrecord and GetRecordCount, and DbLastID is filled by
 * ExecuteQuery from @@IDENTITY. Higher-level helpers build SQL text and send reads through
 * Getrecord and writes through ExecuteQuery, so code that reads DbLastID depends on no other write
 * running in between. Blocking HTTP GET/POST wrappers and small string utilities are included.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using LorveVio;
using Microsoft.Data.SqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace DaldeTo
{
    internal static class DbConnectSqlClient
    {
        public static string? DbLastID;

        /// <summary>
        /// Starts false, so ExecuteQuery returns 0 and Getrecord returns an empty table until it is
        /// set to true.
        /// </summary>
        public static bool dbconnected = false;

        /// <summary>
        /// Reads through Getrecord and keeps only the first column of each row; the inner break
        /// leaves the column loop but not the row loop, so with several rows the last row's first
        /// value wins, and with no rows or an empty query the result is "".
        /// </summary>
        public static string GetRecordName(string Query1)
        {
            DataTable table;
            string Sresult = "";
            if (Query1.Length > 0)
            {
                table = Getrecord(Query1);
                foreach (DataRow RowRes in table.Rows)
                {
                    foreach (DataColumn Item in table.Columns)
                    {
                        Sresult = RowRes[Item].ToString();
                        break;
                    }
                }
            }
            return Sresult;
        }

        /// <summary>
        /// Returns the ExecuteNonQuery row count, forced to 1 for TRUNCATE and CREATE statements,
        /// or 0 when not connected, the query is empty or an exception occurs before the count is
        /// read; SavedMsg is shown only for a positive result.
        /// </summary>
        public static int ExecuteQuery(string query, string SavedMsg)
        {
            int ExecuteQuery1 = 0;
            if (!string.IsNullOrEmpty(My.MySettingsProperty.Settings.ServerString))
            {
                // With dbconnected false or an empty query the method returns 0 without opening a
                // connection and without any alert.
                if (!(dbconnected && !string.IsNullOrEmpty(query)))
                    return ExecuteQuery1;
                var connection = new SqlConnection(My.MySettingsProperty.Settings.ServerString);
                try
                {
                    var objCommand = new SqlCommand(query, connection);
                    connection.Open();
                    ExecuteQuery1 = objCommand.ExecuteNonQuery();
                    // The case-insensitive checks skip the identity read for TRUNCATE or CREATE,
                    // because ExecuteNonQuery returns -1 for such statements.
                    bool IDSet = true;
                    if (query.ToUpper().Contains("TRUNCATE", StringComparison.CurrentCultureIgnoreCase))
                        IDSet = false;
                    if (query.TrimStart().StartsWith("CREATE", StringComparison.CurrentCultureIgnoreCase))
                        IDSet = false;

                    if (IDSet)
                    {
                        // @@IDENTITY is scoped to the session, so it must run on this same open
                        // connection, directly after the insert; a new connection would not see
                        // the identity.
                        objCommand.CommandText = "select @@IDENTITY";
                        object res = objCommand.ExecuteScalar();
                        if (Information.IsDBNull(res))
                            DbLastID = Conversions.ToString(0);
                        else
                        {
                            DbLastID = Conversions.ToString(res);
                        }
                    }
                    else
                    {
                        // Turns the -1 from DDL into a success so the SavedMsg alert below is
                        // shown and the failure branch is not taken.
                        ExecuteQuery1 = 1;
                    }
                    if (connection.State != ConnectionState.Closed)
                        connection.Close();
                }
                catch (Exception ex)
                {
                    // An exception leaves the result at 0 if it happened before the count was
                    // read, which matches neither alert branch below, so only this message box
                    // reports it.
                    if (!ProjectFunction.StopError)
                        MessageBox.Show(ex.Message + query);
                }

                if (connection.State != ConnectionState.Closed)
                    connection.Close();
                // A positive count shows SavedMsg; a negative count shows the failure text and the
                // query, and either can be suppressed by SilentAlert, the failure also by
                // StopError.
                if (ExecuteQuery1 > 0)
                {
                    if (!ProjectFunction.SilentAlert)
                        ProjectFunction.AlertMessage(SavedMsg, "DaldeTo", 0);
                }
                else
                {
                    if (ExecuteQuery1 < 0 && !ProjectFunction.StopError)
                    {
                        if (!ProjectFunction.SilentAlert)
                        {
                            ProjectFunction.AlertMessage("Data Not Saved try again " + ExecuteQuery1.ToString(), "Syletor", 0);
                            MessageBox.Show(ExecuteQuery1.ToString() + query);
                        }
                    }
                }
                GC.Collect();
                GC.WaitForPendingFinalizers();
            }
            else
            {
                MessageBox.Show("Please Set Connection String");
            }
            return ExecuteQuery1;
        }

        /// <summary>
        /// Replaces each of the listed punctuation characters with a space; the loop starts at
        /// index 1, so the double quote at index 0 stays in the result.
        /// </summary>
        public static object RemoveChrFromString(object stringToCleanUp)
        {
            string removestr = "\"#$%&'()*+,-./\\~";
            char[] chrToReplace = removestr.Take(16).ToArray();
            for (int q = 1, loopTo = chrToReplace.Length - 1; q <= loopTo; q++)
                stringToCleanUp = stringToCleanUp.ToString().Replace(Conversions.ToString(chrToReplace[q]), " ");
            return stringToCleanUp;
        }

        /// <summary>
        /// Returns an empty DataTable when the query is empty or dbconnected is false; otherwise
        /// loads every row the reader returns into a fresh table.
        /// </summary>
        public static DataTable Getrecord(string Squary)
        {
            var Dataset = new DataTable();
            string ErrorMsg = "";
            if (string.IsNullOrEmpty(Squary))
                return Dataset;
            if (!string.IsNullOrEmpty(Conversions.ToString(My.MySettingsProperty.Settings.ServerString.Length)))
            {
                if (!dbconnected)
                    return Dataset;

                SqlConnection MyConnection = new SqlConnection(My.MySettingsProperty.Settings.ServerString);

                // Open sits before the try, so a failure to connect is thrown to the caller rather
                // than shown in a message box.
                MyConnection.Open();
                try
                {
                    using (var SqlDataAdapter = new SqlCommand(Squary, MyConnection))
                    {
                        SqlDataAdapter.CommandTimeout = 300; // 300 seconds = 5 minutes
                        Dataset.Load(SqlDataAdapter.ExecuteReader());
                    }
                }
                catch (Exception ex)
                {
                    // A failed query is reported twice, as a message box with the SQL text and as
                    // an alert, and the table is still returned, empty or partly filled.
                    MessageBox.Show(ex.Message + Squary);
                    ProjectFunction.AlertMessage(ex.Message, "Database Error", 0);
                }

                MyConnection.Close();
            }
            else
            {
                MessageBox.Show("Please Set Connection String");
            }

            return Dataset;
        }

        /// <summary>
        /// Squary is the part of a SELECT that comes after the column list, such as "FROM Orders
        /// WHERE Paid = 1"; returns 0 when not connected or when no row comes back.
        /// </summary>
        public static int GetRecordCount(string Squary)
        {
            if (!dbconnected)
                return 0;
            // With the example above the text sent is "Select count(*) As Trecord FROM Orders
            // WHERE Paid = 1".
            Squary = "Select count(*) As Trecord " + Squary;
            int Val1 = 0;
            DataTable dt = Getrecord(Squary);
            if (dt.Rows.Count > 0)
            {
                // Conversion.Val parses the count as a double, and it is then rounded to int; with
                // several rows, as with a GROUP BY, the last row's count is returned.
                foreach (DataRow DR in dt.Rows)
                    Val1 = (int)Math.Round(Conversion.Val(DR["Trecord"].ToString()));
            }

            return Val1;
        }

        /// <summary>
        /// Asks the connection's Tables schema collection, whose third restriction is the table
        /// name, so any schema owning a table with that name counts; dbconnected is not checked
        /// here.
        /// </summary>
        public static bool DoesTableExist(string tblName)
        {
            bool ReturnVal;
            var MyConnection = new SqlConnection(My.MySettingsProperty.Settings.ServerString);
            MyConnection.Open();
            // Get the table schema
            DataTable schemaTable = MyConnection.GetSchema(SqlClientMetaDataCollectionNames.Tables, new[] { null, null, tblName, null });


            // Check if the table exists
            if (schemaTable.Rows.Count == 0)
                ReturnVal = false;
            else
                ReturnVal = true;
            schemaTable.Dispose();
            MyConnection.Close();
            MyConnection.Dispose();
            return ReturnVal;
        }

        /// <summary>
        /// Returns whether the column existed before this call; with a non-empty Datatype, a
        /// missing column is added and a column whose type differs is altered, so the schema may
        /// change even when false is returned.
        /// </summary>
        public static bool DoesFieldExist(string tblName, string fldName, string Datatype)
        {
            bool ReturnVal;
            using var MyConnection = new SqlConnection(My.MySettingsProperty.Settings.ServerString);
            MyConnection.Open();
            var dt = new DataTable();
            string SqlQry = @"SELECT * from
                     INFORMATION_SCHEMA.columns
               where
                     table_name = 'MyTable'
                     and column_name = 'MyColumn' ";

            // Single quotes in the names are doubled because they are inserted inside the quoted
            // literals of the INFORMATION_SCHEMA query.
            SqlQry = SqlQry.Replace("MyTable", tblName.Replace("'", "''"));
            SqlQry = SqlQry.Replace("MyColumn", fldName.Replace("'", "''"));
            dt = Getrecord(SqlQry);
            int rowcount = dt.Rows.Count;
            // Nothing was found, so the ADD runs through ExecuteQuery, which applies the
            // dbconnected gate and the alerts.
            if (rowcount == 0)
            {
                ReturnVal = false;

                if (!string.IsNullOrEmpty(Datatype))
                    ExecuteQuery("Alter table " + tblName + " ADD " + fldName + " " + Datatype, "");
            }
            else
            {
                foreach (DataRow Rw in dt.Rows)
                {
                    // The check is a substring match against the stored DATA_TYPE: requesting
                    // "NVARCHAR(50)" for an nvarchar column matches, and so does "BIGINT" for an
                    // int column, so no ALTER is issued in either case.
                    if (!Datatype.ToUpper().ToString().Contains(Rw["DATA_TYPE"].ToString().ToUpper()))
                    {
                        // A bare "DECIMAL" becomes "DECIMAL(14,2)" before the ALTER, for example
                        // when the stored type is int.
                        if (Datatype ==  "DECIMAL")
                            Datatype = Datatype + "(14,2)";
                        if (!string.IsNullOrEmpty(Datatype))
                            ExecuteQuery("Alter table " + tblName + " ALTER COLUMN " + fldName + " " + Datatype, "");
                    }
                }

                ReturnVal = true;
            }

            return ReturnVal;
        }

        /// <summary>
        /// Returns true when the column was found and the DROP was sent; the ExecuteQuery result is
        /// not checked, so a failed drop still returns true.
        /// </summary>
        public static bool DropColomn(string tblName, string fldName)
        {
            using var MyConnection = new SqlConnection(My.MySettingsProperty.Settings.ServerString);
            MyConnection.Open();
            var dt = new DataTable();
            string SqlQry = @"SELECT * from
                     INFORMATION_SCHEMA.columns
               where
                     table_name = 'MyTable'
                     and column_name = 'MyColumn' ";
            SqlQry = SqlQry.Replace("MyTable", tblName.Replace("'", "''"));
            SqlQry = SqlQry.Replace("MyColumn", fldName.Replace("'", "''"));
            dt = Getrecord(SqlQry);
            int rowcount = dt.Rows.Count;
            if (rowcount == 0)
            {
                return false;
            }
            else
            {
                ExecuteQuery("ALTER TABLE " + tblName + " DROP COLUMN " + fldName, "");
                return true;
            }
        }

        /// <summary>
        /// After a Yes from the user, empties every base table except USERLOGIN, WINDOW, ROLE and
        /// COMPANY, then resets identity seeds; errors are not caught and go to the caller.
        /// </summary>
        public static void DeleteAllData()
        {
            if (Interaction.MsgBox("Do you want to Delete All Data ?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                var MyConnection = new SqlConnection(My.MySettingsProperty.Settings.ServerString);
                MyConnection.Open();
                // Get the table schema
                string Tname;
                // The fourth restriction of the Tables collection is the table type, so views are
                // left out.
                DataTable schemaTable = MyConnection.GetSchema("Tables", new string[] { null, null, null, "BASE TABLE" });
                for (int N = 0, loopTo = schemaTable.Rows.Count - 1; N <= loopTo; N++)
                {
                    // Column 2 of a Tables schema row holds the table name.
                    Tname = schemaTable.Rows[N][2].ToString();
                    // The name is upper-cased before comparing, so "UserLogin" is also skipped.
                    if (string.Equals(Tname.ToUpper(), "USERLOGIN") | string.Equals(Tname.ToUpper(), "WINDOW") | string.Equals(Tname.ToUpper(), "ROLE") | string.Equals(Tname.ToUpper(), "COMPANY"))
                    {
                    }
                    else
                    {
                        string SqlQry = "Delete from " + Tname;
                        var cmd = new SqlCommand(SqlQry, MyConnection);
                        cmd.ExecuteNonQuery();
                        // Runs after the DELETE; with a reseed to 0 and an increment of 1, the
                        // next row inserted into a table that has had rows gets identity 1. Tables
                        // without an identity column are left alone.
                        SqlQry = "IF OBJECTPROPERTY(OBJECT_ID(@table), 'TableHasIdentity') = 1 DBCC CHECKIDENT (@table, RESEED, 0)";
                        var cmd1 = new SqlCommand(SqlQry, MyConnection);
                        cmd1.Parameters.AddWithValue("@table", Tname);
                        cmd1.ExecuteNonQuery();
                    }
                }

                schemaTable.Dispose();
                MyConnection.Close();
                MyConnection.Dispose();
                MessageBox.Show("Completed, All Data has DELETED");
            }
        }

        /// <summary>
        /// Returns all-false rights when no user is signed in, all-true rights for Roleid 0 or 1,
        /// and otherwise the rolelist flags for this window; the window row is created on first
        /// use.
        /// </summary>
        public static UserRole GetUserRole(int Roleid, string Winname)
        {
            var Role = new UserRole();
            int WinId;
            // DataAccess.USERID 0 means no user is signed in, so every right is denied before any
            // query runs.
            if (DataAccess.USERID == 0)
            {
                Role.Alter = false;
                Role.Delete = false;
                Role.Show = false;
                Role.Create = false;
                Role.BlockDate = false;
                return Role;
            }
            // Window names are matched case-insensitively; an empty lookup result makes
            // Conversion.Val return 0, which is handled as "window not registered".
            WinId = (int)Math.Round(Conversion.Val(GetRecordName("SELECT ID FROM WINDOW WHERE UPPER(wname) = '" + Winname.ToUpper().Replace("'", "''") + "'")));
            if (WinId == 0)
            {
                // The new window's ID comes from DbLastID, which ExecuteQuery has just set from
                // @@IDENTITY; this also shows the "Data Saved" alert unless SilentAlert is set.
                ExecuteQuery("Insert INTO window (wname) VALUES('" + Winname.Replace("'", "''") + "')", "Data Saved");
                WinId = Conversions.ToInteger(DbLastID);
            }

            // Roles above 1 are looked up in rolelist; with no matching row, the constructor's
            // all-false values are returned.
            if (Roleid > 1)
            {
                string LQry1 = "select * FROM rolelist where roleid = @roleid And windowid = " + WinId.ToString();
                LQry1 = LQry1.Replace("@roleid", Roleid.ToString());
                LQry1 = LQry1.Replace("@wid", Roleid.ToString());
                LQry1 = LQry1.Replace("@wname", Winname.ToString());

                var Ds1 = Getrecord(LQry1);
                if (Ds1.Rows.Count > 0)
                {
                    // With several rolelist rows for the same role and window, the last row's
                    // flags win.
                    foreach (DataRow UDs in Ds1.Rows)
                    {
                        Role.Alter = Conversions.ToBoolean(UDs["ralter"]);
                        Role.Delete = Conversions.ToBoolean(UDs["rdelete"]);
                        Role.Show = Conversions.ToBoolean(UDs["rshow"]);
                        Role.Create = Conversions.ToBoolean(UDs["rcreate"]);
                        Role.BlockDate = Conversions.ToBoolean(UDs["bdate"]);
                    }
                }
            }
            else
            {
                Role.Alter = true;
                Role.Delete = true;
                Role.Show = true;
                Role.Create = true;
                Role.BlockDate = true;
            }

            return Role;
        }

        /// <summary>
        /// Returns true for Roleid 0 or 1, false when a higher role has no rolelist row for the
        /// window, and otherwise the flag named by Atype: A alter, D delete, S show, C create.
        /// </summary>
        public static bool RoleAccess(int Roleid, int Winid, string Atype)
        {
            if (Roleid > 1)
            {
                var Ds1 = Getrecord("select * FROM rolelist where roleid = " + Roleid.ToString() + " And windowid = " + Winid.ToString());
                if (Ds1.Rows.Count > 0)
                {
                    // The first row decides for A, D, S and C; any other Atype, including null,
                    // leaves the loop without returning and ends at the final return true.
                    foreach (DataRow UDs in Ds1.Rows)
                    {
                        string Qtype = Atype;
                        switch (Qtype ?? "")
                        {
                            case "A":
                                {
                                    return Conversions.ToBoolean(UDs["ralter"]);
                                }

                            case "D":
                                {
                                    return Conversions.ToBoolean(UDs["rdelete"]);
                                }

                            case "S":
                                {
                                    return Conversions.ToBoolean(UDs["rshow"]);
                                }

                            case "C":
                                {
                                    return Conversions.ToBoolean(UDs["rcreate"]);
                                }
                        }
                    }
                }
                else
                {
                    return false;
                }
            }

            return true;
        }

        /// <summary>
        /// Any exception from the ping, such as a failed name lookup, is taken as having no
        /// connection.
        /// </summary>
        public static bool HaveInternetConnection()
        {
            bool HaveInternetConnection1;
            try
            {
                HaveInternetConnection1 = My.MyProject.Computer.Network.Ping("www.google.com");
            }
            catch (Exception ex)
            {
                HaveInternetConnection1 = false;
            }

            return HaveInternetConnection1;
        }

        /// <summary>
        /// Builds a number from the current month m and year y: the digits of m*m and of y*m are
        /// joined and the result multiplied by m. For month 3, MVal is 9; if MYVal were 6000 the
        /// text "96000" times 3 gives "288000".
        /// </summary>
        public static string FKey()
        {
            int MVal = DateAndTime.Month(DateAndTime.Now) * DateAndTime.Month(DateAndTime.Now);
            int MYVal = DateAndTime.Year(DateAndTime.Now) * DateAndTime.Month(DateAndTime.Now);
            var FKey1 = (int)Math.Round(Conversion.Val(MVal.ToString() + MYVal.ToString()) * DateAndTime.Month(DateAndTime.Now));
            return FKey1.ToString();
        }

        /// <summary>
        /// Repeats until no double space or CRLF pair is left, because one pass turns three spaces
        /// into two. CRLF is removed without adding a space, so "SELECT *\r\nFROM" becomes "SELECT
        /// *FROM", while a lone \n or \r is kept.
        /// </summary>
        public static string SetSqlString(string SSquery)
        {
            while (SSquery.Contains("  ") | SSquery.Contains(Constants.vbCrLf))
            {
                SSquery = SSquery.Replace("  ", " ");
                SSquery = SSquery.Replace(Constants.vbCrLf, "");
            }

            return SSquery;
        }
        /// <summary>
        /// Posts jsonData as UTF-8 with contentType as both Content-Type and Accept, blocks until
        /// the body arrives and returns it whatever the status code; send errors show a message box
        /// and return "{}".
        /// </summary>
        public static string SendPostRequest(string url, string jsonData, string contentType)
        {
            using var client = new System.Net.Http.HttpClient
            {
                BaseAddress = new Uri(url)
            };
            client.DefaultRequestHeaders.Accept.Add(new System.Net.Http.Headers.MediaTypeWithQualityHeaderValue(contentType));

            var request = new System.Net.Http.HttpRequestMessage(System.Net.Http.HttpMethod.Post, client.BaseAddress)
            {
                Content = new System.Net.Http.StringContent(jsonData, System.Text.Encoding.UTF8, contentType)
            };

            try
            {
                // .Result blocks the calling thread, the UI thread when called from a form, until
                // the response arrives.
                using var response = client.SendAsync(request).Result;
                var resultTask = response.Content.ReadAsStringAsync();
                return resultTask.Result;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
                return "{}";
            }
        }
        /// <summary>
        /// Replaces every row of TableName with the rows of dt inside one transaction, so a failure
        /// rolls back the truncate as well; columns of dt that the table lacks are removed from the
        /// caller's dt.
        /// </summary>
        public static void PerformBulkCopy(DataTable dt, string Mycon,string TableName)
        {
            var connection = new SqlConnection(Mycon);
            connection.Open();
            // Every command below, including the schema checks, must be given this transaction,
            // because SqlClient rejects commands on a connection with a pending local transaction
            // unless they carry it.
            var transaction = connection.BeginTransaction();
            string MissingTables = "";

            try
            {
                // Create a command to truncate the target table
                using (var truncateCmd = new SqlCommand("TRUNCATE Table " + TableName, connection, transaction))
                {
                    truncateCmd.ExecuteNonQuery();
                }

                // Create a bulk copy object and set the destination table name
                using (var bulkCopy = new SqlBulkCopy(connection, SqlBulkCopyOptions.Default, transaction))
                {
                    bulkCopy.DestinationTableName = TableName;

                    // Map the columns in the DataTable to the columns in the database table
                    foreach (DataColumn column in dt.Columns.Cast<DataColumn>().ToList())
                    {
                        // The loop runs over a ToList copy of the columns, so removing a column
                        // from dt inside it does not break the enumeration.
                        string columnName = column.ColumnName;
                        // SQL query to check if column exists in the table
                        string query = "SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS " +
                                   " WHERE TABLE_NAME = '" + TableName.Replace("'", "''") + "' AND COLUMN_NAME = '" + columnName.Replace("'", "''") + "'";

                        // Execute the query and check if any rows are returned
                        var PDt = new DataTable();
                        // Holds the last column-check query, so the error box shows which check
                        // ran last.
                        MissingTables = query;
                        using (var cmd = new SqlCommand(query, connection, transaction))
                        {
                            // A CommandTimeout of 0 lets the check wait with no time limit.
                            cmd.CommandTimeout = 0;
                            PDt.Load(cmd.ExecuteReader());
                        }

                        // If the column doesn't exist, remove it from the DataTable
                        if (PDt.Rows.Count == 0)
                        {
                            dt.Columns.Remove(columnName);
                            MessageBox.Show("Column Removed : " + columnName);
                        }
                        else
                        {
                            // Mapping by name lets dt columns differ in order from the table;
                            // unmapped table columns get their defaults or NULL.
                            bulkCopy.ColumnMappings.Add(column.ColumnName, column.ColumnName);
                        }
                    }

                    // Perform the bulk copy operation
                    bulkCopy.WriteToServer(dt);
                    bulkCopy.Close();
                    transaction.Commit();
                }
            }
            catch (Exception ex)
            {
                // After a commit or rollback, transaction.Connection is null, which keeps a
                // failure after Commit from attempting a second rollback.
                if (transaction.Connection != null)
                    transaction.Rollback();
                MessageBox.Show(TableName + " - " + ex.Message + MissingTables);
            }
            connection.Close();
        }

        /// <summary>
        /// Holds one yes/no flag per action for a window; the constructor starts every flag at
        /// false, which is what GetUserRole returns when no rule applies.
        /// </summary>
        public class UserRole
        {
            public bool Alter;

            public bool Create, Show, Delete, BlockDate;

            public UserRole()
            {
                Alter = false;
                Create = false;
                Show = false;
                Delete = false;
                BlockDate = false;
            }

            public static void ErrorMsg()
            {
                MessageBox.Show("Access Denied");
            }
        }

        /// <summary>
        /// Creates a database whose logical data-file name is FName and whose file is FPath + FName
        /// + ".mdf"; FPath must end with a path separator, since it is joined without one. Errors
        /// appear in a message box and are not thrown.
        /// </summary>
        public static  void CreateLocalMdf(string FName,string FPath, string SqlConnectionString)
        {
            string connectionString = SqlConnectionString;

            // Initialize the sql server database file and command
            using SqlConnection dbConnection = new SqlConnection(connectionString);

            // Initialize the Destination Database file
            SqlCommand sDatabaseCreator;
            // Only the file path has its single quotes doubled, as it is the one quoted literal;
            // FName is placed into the statement as it is.
            string strdbCreate = "CREATE DATABASE " + FName + " ON PRIMARY (NAME = " + FName + ",  FILENAME = '" + (FPath + FName).Replace("'", "''") + ".mdf')";
            try
            {
                // Open the connection to sql server
                dbConnection.Open();

                // Initialise the database creator
                sDatabaseCreator = dbConnection.CreateCommand();
                sDatabaseCreator.CommandText = strdbCreate;

                // Execute and close the database creator and sql server
                sDatabaseCreator.ExecuteNonQuery();
                dbConnection.Close();
            }
            catch(Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
        }

        /// <summary>
        /// Sends a GET to url, blocks until the body arrives and returns it whatever the status
        /// code; send errors show a message box and return "{}".
        /// </summary>
        public static string SendGetRequest(string url)
        {
            using var client = new System.Net.Http.HttpClient
            {
                BaseAddress = new Uri(url)
            };

            var request = new System.Net.Http.HttpRequestMessage(System.Net.Http.HttpMethod.Get, client.BaseAddress);

            try
            {
                using var response = client.SendAsync(request).Result;
                var resultTask = response.Content.ReadAsStringAsync();
                return resultTask.Result;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
                return "{}";
            }
        }

        /// <summary>
        /// Appends the rows of dt to destinationTableName on the settings connection without
        /// truncating; a connection failure is thrown, while a copy failure is shown in a message
        /// box.
        /// </summary>
        public static void BulkInsertDataTable(DataTable dt, string destinationTableName)
        {
            using (SqlConnection connection = new SqlConnection(My.MySettingsProperty.Settings.ServerString))
            {
                connection.Open();

                using (SqlBulkCopy bulkCopy = new SqlBulkCopy(connection))
                {
                    // No ColumnMappings are added, so SqlBulkCopy maps columns by position and
                    // dt's column order must match the table's.
                    bulkCopy.DestinationTableName = destinationTableName;

                    try
                    {
                        // Perform the bulk insert
                        bulkCopy.WriteToServer(dt);
                        MessageBox.Show("Bulk insert completed successfully.");
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show("Error during bulk insert: " + ex.Message);
                    }
                }
            }
        }
    }
}
