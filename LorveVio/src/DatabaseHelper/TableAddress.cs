/*
 * Maps AddressModel objects to rows of the SQL Server address table and back. Each static method
 * opens its own connection from DataAccess.ConnectionString, runs one command and disposes it.
 * SaveUpdate chooses an INSERT or an UPDATE statement and binds the same named parameters from the
 * model in both cases. The readers either fill a DataTable or build AddressModel objects column by
 * column, turning NULLs into empty strings, zero or DateTime.MinValue. The only shared state is
 * DataAccess.LastGeneratedId, which each insert sets, and the three validation methods count other
 * rows that already hold a given name, mail or unique id.
 */
using Microsoft.Data.SqlClient;
using LorveVio.CustomFunction;
using LorveVio.Model;
using System;
using System.Collections.Generic;
using System.Data;

namespace LorveVio.DatabaseHelper
{
    /// <summary>
    /// Every member is static and no call depends on an earlier one, because each method creates
    /// and disposes its own connection and command.
    /// </summary>
    public class TableAddress
    {
        /// Insert or Update address Record
        public static int SaveUpdate(AddressModel Group, bool IsInsert)
        {
            string conString = DataAccess.ConnectionString;
            // Stays 0 unless the command runs; otherwise it takes the affected row count from
            // ExecuteNonQuery.
            int result = 0;

          // The UPDATE writes every column except ID, which appears only in the WHERE clause, so a
          // record's key never changes here. The model field Owork is bound through the parameter
          // named @work, not @owork.
          string updateQuery = @"UPDATE address SET mail=@mail,aname=@aname,father=@father,houseno=@houseno,address=@address,city=@city,state=@state,surveyno=@surveyno,taluq=@taluq,
                district = @district,zipcode = @zipcode,area = @area,ph1 = @ph1,ph2 = @ph2,mobile = @mobile,age = @age,v_no = @v_no,sex = @sex,owork = @work,bankname = @bankname,
                bankbranch = @bankbranch,bankno = @bankno,properties = @properties,pvalue = @pvalue,village = @village,income = @income,itno = @itno,tinno = @tinno,intro = @intro,
                category = @category,ownhouse = @ownhouse,driving = @driving,voter = @voter,rasanno = @rasanno,uniqueid = @uniqueid,email = @email,so = @so,dob = @dob,ifsc = @ifsc,
                since = @since,anote = @anote,mother = @mother,spouse = @spouse,edate = @edate,userid = @userid,blacklist = @blacklist,location = @location,language = @language Where ID = @id ";
       
        // The INSERT lists ID explicitly, so this code supplies the key rather than the database.
        // The column list and the VALUES list must stay in the same order, and any column added
        // here also needs a matching AddWithValue below.
        string insertQuery = @"INSERT INTO address (mail,ID,aname,father,houseno,address,city,state,surveyno,taluq,district,zipcode,area,ph1,ph2,mobile,age,v_no,sex,owork,bankname,bankbranch,bankno,properties
                ,pvalue,village,income,itno,tinno,intro,category,ownhouse,driving,voter,rasanno,uniqueid,email,so,dob,ifsc,since,anote,mother,spouse,edate,userid,blacklist,location,language)
                VALUES(@mail,@id,@aname,@father,@houseno,@address,@city,@state,@surveyno,@taluq,@district,@zipcode,@area,@ph1,@ph2,@mobile,@age,@v_no,@sex,@work,@bankname,@bankbranch,@bankno,@properties
                ,@pvalue,@village,@income,@itno,@tinno,@intro,@category,@ownhouse,@driving,@voter,@rasanno,@uniqueid,@email,@so,@dob,@ifsc,@since,@anote,@mother,@spouse,@edate,@userid,@blacklist,@location,@language)";

            string query;

            // On the insert path a fresh id is generated before any parameter is bound, so @id
            // below carries the new key instead of whatever the caller left in Group.Id.
            if (IsInsert)
            {
                // The id is also stored in the shared static DataAccess.LastGeneratedId, where
                // code elsewhere can read the key of the most recent insert; each later insert
                // overwrites it.
                DataAccess.LastGeneratedId = UniqueId.UniqueIdString();
                // Because this writes into the caller's model, the same object holds the saved key
                // after the method returns.
                Group.Id = DataAccess.LastGeneratedId; // Ensure model has ID
                query = insertQuery;
            }
            else
            {
                query = updateQuery;
            }

            // Both statements share one parameter list. The UPDATE uses @id only in its WHERE
            // clause, while the INSERT stores it in the ID column.
            using (SqlConnection con = new SqlConnection(conString))
            using (SqlCommand cmd = new SqlCommand(query, con))
            {
                // AddWithValue infers each SQL type from the runtime type of the model property,
                // so changing a property's C# type also changes the type sent to the server.
                cmd.Parameters.AddWithValue("@id", Group.Id);
                cmd.Parameters.AddWithValue("@aname", Group.Aname);
                cmd.Parameters.AddWithValue("@so", Group.So);
                cmd.Parameters.AddWithValue("@father", Group.Father);
                cmd.Parameters.AddWithValue("@houseno", Group.Houseno);
                cmd.Parameters.AddWithValue("@address", Group.Address);
                cmd.Parameters.AddWithValue("@city", Group.City);
                cmd.Parameters.AddWithValue("@state", Group.State);
                cmd.Parameters.AddWithValue("@surveyno", Group.Surveyno);
                cmd.Parameters.AddWithValue("@taluq", Group.Taluq);
                cmd.Parameters.AddWithValue("@district", Group.District);
                cmd.Parameters.AddWithValue("@zipcode", Group.Zipcode);
                cmd.Parameters.AddWithValue("@area", Group.Area);
                cmd.Parameters.AddWithValue("@ph1", Group.Ph1);
                cmd.Parameters.AddWithValue("@ph2", Group.Ph2);
                cmd.Parameters.AddWithValue("@mobile", Group.Mobile);
                cmd.Parameters.AddWithValue("@age", Group.Age);
                cmd.Parameters.AddWithValue("@v_no", Group.V_no);
                cmd.Parameters.AddWithValue("@sex", Group.Sex);
                cmd.Parameters.AddWithValue("@work", Group.Owork);
                cmd.Parameters.AddWithValue("@bankname", Group.Bankname);
                cmd.Parameters.AddWithValue("@bankbranch", Group.Bankbranch);
                cmd.Parameters.AddWithValue("@bankno", Group.Bankno);
                cmd.Parameters.AddWithValue("@properties", Group.Properties);
                cmd.Parameters.AddWithValue("@pvalue", Group.Pvalue);
                cmd.Parameters.AddWithValue("@village", Group.Village);
                cmd.Parameters.AddWithValue("@income", Group.Income);
                cmd.Parameters.AddWithValue("@itno", Group.Itno);
                cmd.Parameters.AddWithValue("@tinno", Group.Tinno);
                cmd.Parameters.AddWithValue("@intro", Group.Intro);
                cmd.Parameters.AddWithValue("@category", Group.Category);
                cmd.Parameters.AddWithValue("@ownhouse", Group.Ownhouse);
                cmd.Parameters.AddWithValue("@driving", Group.Driving);
                cmd.Parameters.AddWithValue("@voter", Group.Voter);
                cmd.Parameters.AddWithValue("@rasanno", Group.Rasanno);
                cmd.Parameters.AddWithValue("@uniqueid", Group.Uniqueid);
                cmd.Parameters.AddWithValue("@email", Group.Email);
                // DateTime.MinValue is the no-date marker. It is sent as NULL, and the readers
                // below map a NULL dob back to MinValue, so an empty date survives a save and a
                // reload. The (object) cast gives both branches of the conditional one common
                // type.
                cmd.Parameters.AddWithValue("@dob", Group.Dob == DateTime.MinValue ? (object)DBNull.Value : Group.Dob);
                cmd.Parameters.AddWithValue("@ifsc", Group.Ifsc);
                cmd.Parameters.AddWithValue("@since", Group.Since);
                cmd.Parameters.AddWithValue("@anote", Group.Anote);
                cmd.Parameters.AddWithValue("@mother", Group.Mother);
                cmd.Parameters.AddWithValue("@spouse", Group.Spouse);
                // The MinValue-to-NULL rule used for dob applies here to edate.
                cmd.Parameters.AddWithValue("@edate", Group.Edate == DateTime.MinValue ? (object)DBNull.Value : Group.Edate);
                cmd.Parameters.AddWithValue("@userid", Group.Userid);
                cmd.Parameters.AddWithValue("@blacklist", Group.Blacklist);
                cmd.Parameters.AddWithValue("@location", Group.Location);
                cmd.Parameters.AddWithValue("@language", Group.Language);
                cmd.Parameters.AddWithValue("@mail", Group.Mail);
                // The connection opens only after all parameters are bound. If ExecuteNonQuery
                // throws, the using blocks still close the connection and the exception reaches
                // the caller, so no result is returned.
                con.Open();
                result = cmd.ExecuteNonQuery();
            }
            // An insert normally returns 1. An update returns 0 when no row has the given Id,
            // which lets callers tell a missed update from a successful one.
            return result;
        }

        /// Delete address Record
        public static int Delete(string id)
        {
            string conString = DataAccess.ConnectionString;
            int result = 0;

            // Removes the row whose ID matches the argument.
            string query = "DELETE FROM address WHERE ID = @ID";

            using (SqlConnection con = new SqlConnection(conString))
            using (SqlCommand cmd = new SqlCommand(query, con))
            {
                cmd.Parameters.AddWithValue("@ID", id);
                con.Open();
                // The result is the number of rows removed. It is 0 when no ID matched, and that
                // case is returned rather than raised as an error.
                result = cmd.ExecuteNonQuery();
            }

            return result;
        }

        /// Get address Record by Primary Key
        public static AddressModel GetById(string id)
        {
            string conString = DataAccess.ConnectionString;
            // This empty model is replaced once a row is read. When no row matches, the method
            // returns null instead, so callers must check for null.
            AddressModel Group = new AddressModel();

            // With SELECT * the readers below look columns up by name, so a renamed or dropped
            // column makes the dr[...] lookup throw IndexOutOfRangeException.
            string query = "SELECT * FROM address WHERE ID = @ID";

            using (SqlConnection con = new SqlConnection(conString))
            using (SqlCommand cmd = new SqlCommand(query, con))
            {
                cmd.Parameters.AddWithValue("@ID", id);

                con.Open();
                using (SqlDataReader dr = cmd.ExecuteReader())
                {
                    // Only the first row is read, so any further rows with the same ID would be
                    // ignored.
                    if (!dr.Read())
                        return null;

                    // Each column is checked against DBNull before conversion. Text columns fall
                    // back to an empty string; age, category, since and blacklist fall back to 0;
                    // dob and edate fall back to DateTime.MinValue. For example, a row with a NULL
                    // mobile and an age of 42 yields Mobile "" and Age 42.
                    Group = new AddressModel
                    {
                       Id = dr["ID"] != DBNull.Value ? dr["ID"].ToString() : string.Empty,
                       Aname = dr["aname"] != DBNull.Value ? dr["aname"].ToString() : string.Empty,
                       So = dr["so"] != DBNull.Value ? dr["so"].ToString() : string.Empty,
                       Father = dr["father"] != DBNull.Value ? dr["father"].ToString() : string.Empty,
                       Houseno = dr["houseno"] != DBNull.Value ? dr["houseno"].ToString() : string.Empty,
                       Address = dr["address"] != DBNull.Value ? dr["address"].ToString() : string.Empty,
                       City = dr["city"] != DBNull.Value ? dr["city"].ToString() : string.Empty,
                       State = dr["state"] != DBNull.Value ? dr["state"].ToString() : string.Empty,
                       Surveyno = dr["surveyno"] != DBNull.Value ? dr["surveyno"].ToString() : string.Empty,
                       Taluq = dr["taluq"] != DBNull.Value ? dr["taluq"].ToString() : string.Empty,
                       District = dr["district"] != DBNull.Value ? dr["district"].ToString() : string.Empty,
                       Zipcode = dr["zipcode"] != DBNull.Value ? dr["zipcode"].ToString() : string.Empty,
                       Area = dr["area"] != DBNull.Value ? dr["area"].ToString() : string.Empty,
                       Ph1 = dr["ph1"] != DBNull.Value ? dr["ph1"].ToString() : string.Empty,
                       Ph2 = dr["ph2"] != DBNull.Value ? dr["ph2"].ToString() : string.Empty,
                       Mobile = dr["mobile"] != DBNull.Value ? dr["mobile"].ToString() : string.Empty,
                       Age = dr["age"] != DBNull.Value ? Convert.ToInt32(dr["age"]) : 0,
                       V_no = dr["v_no"] != DBNull.Value ? dr["v_no"].ToString() : string.Empty,
                       Sex = dr["sex"] != DBNull.Value ? dr["sex"].ToString() : string.Empty,
                       Owork = dr["owork"] != DBNull.Value ? dr["owork"].ToString() : string.Empty,
                       Bankname = dr["bankname"] != DBNull.Value ? dr["bankname"].ToString() : string.Empty,
                       Bankbranch = dr["bankbranch"] != DBNull.Value ? dr["bankbranch"].ToString() : string.Empty,
                       Bankno = dr["bankno"] != DBNull.Value ? dr["bankno"].ToString() : string.Empty,
                       Properties = dr["properties"] != DBNull.Value ? dr["properties"].ToString() : string.Empty,
                       Pvalue = dr["pvalue"] != DBNull.Value ? dr["pvalue"].ToString() : string.Empty,
                       Village = dr["village"] != DBNull.Value ? dr["village"].ToString() : string.Empty,
                       Income = dr["income"] != DBNull.Value ? dr["income"].ToString() : string.Empty,
                       Itno = dr["itno"] != DBNull.Value ? dr["itno"].ToString() : string.Empty,
                       Tinno = dr["tinno"] != DBNull.Value ? dr["tinno"].ToString() : string.Empty,
                       Intro = dr["intro"] != DBNull.Value ? dr["intro"].ToString() : string.Empty,
                       Category = dr["category"] != DBNull.Value ? Convert.ToInt32(dr["category"]) : 0,
                       Ownhouse = dr["ownhouse"] != DBNull.Value ? dr["ownhouse"].ToString() : string.Empty,
                       Driving = dr["driving"] != DBNull.Value ? dr["driving"].ToString() : string.Empty,
                       Voter = dr["voter"] != DBNull.Value ? dr["voter"].ToString() : string.Empty,
                       Rasanno = dr["rasanno"] != DBNull.Value ? dr["rasanno"].ToString() : string.Empty,
                       Uniqueid = dr["uniqueid"] != DBNull.Value ? dr["uniqueid"].ToString() : string.Empty,
                       Email = dr["email"] != DBNull.Value ? dr["email"].ToString() : string.Empty,
                       Dob = dr["dob"] != DBNull.Value ? Convert.ToDateTime(dr["dob"]) : DateTime.MinValue,
                       Ifsc = dr["ifsc"] != DBNull.Value ? dr["ifsc"].ToString() : string.Empty,
                       Since = dr["since"] != DBNull.Value ? Convert.ToInt32(dr["since"]) : 0,
                       Anote = dr["anote"] != DBNull.Value ? dr["anote"].ToString() : string.Empty,
                       Mother = dr["mother"] != DBNull.Value ? dr["mother"].ToString() : string.Empty,
                       Spouse = dr["spouse"] != DBNull.Value ? dr["spouse"].ToString() : string.Empty,
                       Edate = dr["edate"] != DBNull.Value ? Convert.ToDateTime(dr["edate"]) : DateTime.MinValue,
                       Userid = dr["userid"] != DBNull.Value ? dr["userid"].ToString() : string.Empty,
                       Blacklist = dr["blacklist"] != DBNull.Value ? Convert.ToInt32(dr["blacklist"]) : 0,
                       Location = dr["location"] != DBNull.Value ? dr["location"].ToString() : string.Empty,
                       Language = dr["language"] != DBNull.Value ? dr["language"].ToString() : string.Empty,
                       Mail = dr["mail"] != DBNull.Value ? dr["mail"].ToString() : string.Empty
                    };
                }
            }

            // Reached only after a row was read, so the model holds that row's values.
            return Group;
        }

        /// Get all address
        public static DataTable GetRecordtoDt(string SWhere)
        {
            // Returns the rows as a DataTable with the database's own column names and NULLs left
            // as DBNull, unlike the methods that map rows to AddressModel.
            string conString = DataAccess.ConnectionString;
            DataTable dataGrd = new DataTable();

            // SWhere is appended verbatim after the table name. It must be an empty string or a
            // complete clause with its keyword, such as a WHERE or an ORDER BY, and an empty
            // string returns every row.
            string query = "SELECT * FROM address " + SWhere;

            using (SqlConnection con = new SqlConnection(conString))
            using (SqlCommand cmd = new SqlCommand(query, con))
            using (SqlDataAdapter da = new SqlDataAdapter(cmd))
            {
                con.Open();
                // Fill only opens a connection that is closed, so opening it first keeps it open
                // for the fill; the using block closes it afterwards.
                da.Fill(dataGrd);
            }
            return dataGrd;
        }

        /// Get all addresss as List
        public static List<AddressModel> GetAllAddresses(string SWhere)
        {
            // Builds one AddressModel per returned row with the same NULL defaults as GetById.
            // When no rows match, the list is empty, never null.
            string conString = DataAccess.ConnectionString;
            List<AddressModel> list = new List<AddressModel>();

            // SWhere follows the same verbatim rule as in GetRecordtoDt.
            string query = "SELECT * FROM address " + SWhere;

            using (SqlConnection con = new SqlConnection(conString))
            using (SqlCommand cmd = new SqlCommand(query, con))
            {
                con.Open();
                using (SqlDataReader dr = cmd.ExecuteReader())
                {
                    // Each Read advances one row and returns false after the last, so an empty
                    // result never enters the loop.
                    while (dr.Read())
                    {
                        // This initializer must be kept in step with the one in GetById; otherwise
                        // the two readers return different models for the same row.
                        AddressModel Group = new AddressModel
                        {
                           Id = dr["ID"] != DBNull.Value ? dr["ID"].ToString() : string.Empty,
                           Aname = dr["aname"] != DBNull.Value ? dr["aname"].ToString() : string.Empty,
                           So = dr["so"] != DBNull.Value ? dr["so"].ToString() : string.Empty,
                           Father = dr["father"] != DBNull.Value ? dr["father"].ToString() : string.Empty,
                           Houseno = dr["houseno"] != DBNull.Value ? dr["houseno"].ToString() : string.Empty,
                           Address = dr["address"] != DBNull.Value ? dr["address"].ToString() : string.Empty,
                           City = dr["city"] != DBNull.Value ? dr["city"].ToString() : string.Empty,
                           State = dr["state"] != DBNull.Value ? dr["state"].ToString() : string.Empty,
                           Surveyno = dr["surveyno"] != DBNull.Value ? dr["surveyno"].ToString() : string.Empty,
                           Taluq = dr["taluq"] != DBNull.Value ? dr["taluq"].ToString() : string.Empty,
                           District = dr["district"] != DBNull.Value ? dr["district"].ToString() : string.Empty,
                           Zipcode = dr["zipcode"] != DBNull.Value ? dr["zipcode"].ToString() : string.Empty,
                           Area = dr["area"] != DBNull.Value ? dr["area"].ToString() : string.Empty,
                           Ph1 = dr["ph1"] != DBNull.Value ? dr["ph1"].ToString() : string.Empty,
                           Ph2 = dr["ph2"] != DBNull.Value ? dr["ph2"].ToString() : string.Empty,
                           Mobile = dr["mobile"] != DBNull.Value ? dr["mobile"].ToString() : string.Empty,
                           Age = dr["age"] != DBNull.Value ? Convert.ToInt32(dr["age"]) : 0,
                           V_no = dr["v_no"] != DBNull.Value ? dr["v_no"].ToString() : string.Empty,
                           Sex = dr["sex"] != DBNull.Value ? dr["sex"].ToString() : string.Empty,
                           Owork = dr["owork"] != DBNull.Value ? dr["owork"].ToString() : string.Empty,
                           Bankname = dr["bankname"] != DBNull.Value ? dr["bankname"].ToString() : string.Empty,
                           Bankbranch = dr["bankbranch"] != DBNull.Value ? dr["bankbranch"].ToString() : string.Empty,
                           Bankno = dr["bankno"] != DBNull.Value ? dr["bankno"].ToString() : string.Empty,
                           Properties = dr["properties"] != DBNull.Value ? dr["properties"].ToString() : string.Empty,
                           Pvalue = dr["pvalue"] != DBNull.Value ? dr["pvalue"].ToString() : string.Empty,
                           Village = dr["village"] != DBNull.Value ? dr["village"].ToString() : string.Empty,
                           Income = dr["income"] != DBNull.Value ? dr["income"].ToString() : string.Empty,
                           Itno = dr["itno"] != DBNull.Value ? dr["itno"].ToString() : string.Empty,
                           Tinno = dr["tinno"] != DBNull.Value ? dr["tinno"].ToString() : string.Empty,
                           Intro = dr["intro"] != DBNull.Value ? dr["intro"].ToString() : string.Empty,
                           Category = dr["category"] != DBNull.Value ? Convert.ToInt32(dr["category"]) : 0,
                           Ownhouse = dr["ownhouse"] != DBNull.Value ? dr["ownhouse"].ToString() : string.Empty,
                           Driving = dr["driving"] != DBNull.Value ? dr["driving"].ToString() : string.Empty,
                           Voter = dr["voter"] != DBNull.Value ? dr["voter"].ToString() : string.Empty,
                           Rasanno = dr["rasanno"] != DBNull.Value ? dr["rasanno"].ToString() : string.Empty,
                           Uniqueid = dr["uniqueid"] != DBNull.Value ? dr["uniqueid"].ToString() : string.Empty,
                           Email = dr["email"] != DBNull.Value ? dr["email"].ToString() : string.Empty,
                           Dob = dr["dob"] != DBNull.Value ? Convert.ToDateTime(dr["dob"]) : DateTime.MinValue,
                           Ifsc = dr["ifsc"] != DBNull.Value ? dr["ifsc"].ToString() : string.Empty,
                           Since = dr["since"] != DBNull.Value ? Convert.ToInt32(dr["since"]) : 0,
                           Anote = dr["anote"] != DBNull.Value ? dr["anote"].ToString() : string.Empty,
                           Mother = dr["mother"] != DBNull.Value ? dr["mother"].ToString() : string.Empty,
                           Spouse = dr["spouse"] != DBNull.Value ? dr["spouse"].ToString() : string.Empty,
                           Edate = dr["edate"] != DBNull.Value ? Convert.ToDateTime(dr["edate"]) : DateTime.MinValue,
                           Userid = dr["userid"] != DBNull.Value ? dr["userid"].ToString() : string.Empty,
                           Blacklist = dr["blacklist"] != DBNull.Value ? Convert.ToInt32(dr["blacklist"]) : 0,
                           Location = dr["location"] != DBNull.Value ? dr["location"].ToString() : string.Empty,
                           Language = dr["language"] != DBNull.Value ? dr["language"].ToString() : string.Empty,
                           Mail = dr["mail"] != DBNull.Value ? dr["mail"].ToString() : string.Empty
                        };

                        list.Add(Group);
                    }
                }
            }

            return list;
        }

        /// <summary>
        /// Counts every row of the address table with no filter.
        /// </summary>
        public static int GetAddressCount()
        {
            string conString = DataAccess.ConnectionString;
            int count = 0;

            string query = "SELECT COUNT(*) FROM address";

            using (SqlConnection con = new SqlConnection(conString))
            using (SqlCommand cmd = new SqlCommand(query, con))
            {
                con.Open();
                // SQL Server returns COUNT(*) as an int boxed in an object, so the direct cast
                // works; an empty table gives 0.
                count = (int)cmd.ExecuteScalar();
            }

            return count;
        }

        /// <summary>
        /// Returns how many other rows already use the given aname, where 0 means the name is free.
        /// For example, with rows A and B both named X, RecordValidation("A", "X") returns 1,
        /// because A itself is excluded.
        /// </summary>
        public static int RecordValidation(string id, string Name)
        {
            // A null or empty name counts as no conflict and skips the database round trip.
            if (string.IsNullOrEmpty(Name))
                return 0;
            string conString = DataAccess.ConnectionString; ;
            int result = 0;

            // The id <> @id filter leaves out the record being edited, so saving a record with its
            // name unchanged does not report a clash with itself.
            string query = "Select count(*) from address where aname = @Name AND id <> @id";

            using (SqlConnection con = new SqlConnection(conString))
            using (SqlCommand cmd = new SqlCommand(query, con))
            {
                cmd.Parameters.AddWithValue("@id", id);
                cmd.Parameters.AddWithValue("@Name", Name);
                con.Open();
                result = (int)cmd.ExecuteScalar();
            }

            return result;
        }

        /// <summary>
        /// Applies the RecordValidation pattern to the mail column: a null or empty value returns 0
        /// and the record with the given id is excluded from the count.
        /// </summary>
        public static int MailRecordValidation(string id, string Mail)
        {
            if (string.IsNullOrEmpty(Mail))
                return 0;
            string conString = DataAccess.ConnectionString; ;
            int result = 0;

            // This checks the mail column, not the separate email column, which the model also
            // carries.
            string query = "Select count(*) from address where mail = @Mail AND id <> @id";

            using (SqlConnection con = new SqlConnection(conString))
            using (SqlCommand cmd = new SqlCommand(query, con))
            {
                cmd.Parameters.AddWithValue("@id", id);
                cmd.Parameters.AddWithValue("@Mail", Mail);
                con.Open();
                result = (int)cmd.ExecuteScalar();
            }

            return result;
        }

        /// <summary>
        /// Applies the same pattern to the uniqueid column. The connection string is read before
        /// the empty check, but the early return opens no connection.
        /// </summary>
        public static int UniqueRecordValidation(string id, string Uniqueid)
        {
            string conString = DataAccess.ConnectionString; ;
            int result = 0;
            if (string.IsNullOrEmpty(Uniqueid))
                return 0;

            // Counts rows other than the given id that hold this uniqueid.
            string query = "Select count(*) from address where uniqueid = @Uniqueid AND id <> @id";

            using (SqlConnection con = new SqlConnection(conString))
            using (SqlCommand cmd = new SqlCommand(query, con))
            {
                cmd.Parameters.AddWithValue("@id", id);
                cmd.Parameters.AddWithValue("@Uniqueid", Uniqueid);
                con.Open();
                result = (int)cmd.ExecuteScalar();
            }
            // Any value above 0 means another record already holds this uniqueid.
            return result;
        }

    }
}
