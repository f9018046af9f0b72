/*
 * Loads an account's name and its company's name, id and start date into the properties, looked up
 * by Acno in the account and company tables. Callers set Acno and then call GatherInfo.
 * Afterwards, AcFound tells whether a row matched.
 */
using System;

namespace LorveVio.CustomFunction
 {
    public class AccountInfo
    {
        public string Acno { get; set; } = string.Empty;
        public string AcName { get; set; } = string.Empty;
        public int CompanyId { get; set; } = 0;
        public string CompanyName { get; set; } = string.Empty;
        public DateTime CompanyFromDt { get; set; } = DateTime.Now;
        public bool AcFound { get; set; } = false;

        //RE call instance of the object to get refreshed information 

        public void GatherInfo()
        {
            // This is cleared first so that an earlier successful lookup cannot leave AcFound true
            // when the new Acno matches nothing.
            AcFound = false;
            if (string.IsNullOrEmpty(Acno) == true) { }
            else
            {
                // Doubling single quotes keeps the id inside the quoted SQL literal; for example,
                // O'B becomes O''B.
                string safeAcno = Acno.Replace("'", "''");
                string cmdtext = @"Select account.aname, company.company,company.dtfrom,company.dtto,company.id as compid from account 
                      LEFT JOIN company ON company.id = account.company WHERE account.id = '" + safeAcno + @"'";
                var FRow = DataAccess.GetRecordsByQuery(cmdtext);
                if (FRow != null)
                {
                    // If several rows match, each one overwrites the properties, so the last row's
                    // values remain.
                    foreach (System.Data.DataRow row in FRow.Rows)
                    {
                        AcFound = true;
                        AcName = (string)(row["aname"] != DBNull.Value ? row["aname"] : string.Empty);
                        CompanyName = (string)(row["company"] != DBNull.Value ? row["company"] : string.Empty);
                        CompanyId = (int)(row["compid"] != DBNull.Value ? row["compid"] : 0);
                        // A null start date falls back to the current time rather than leaving the
                        // earlier value.
                        CompanyFromDt = (DateTime)(row["dtfrom"] != DBNull.Value ? row["dtfrom"] : DateTime.Now);
                        // A null company id becomes 0 above. The account row is then updated to
                        // company 1, and the property is set to match.
                        if (CompanyId == 0)
                        {
                            cmdtext = @"Update account SET Company = 1 WHERE account.id = '" + safeAcno + @"'";
                            DataAccess.ExecuteByQuery(cmdtext);
                            CompanyId = 1;//idenfity default company

                        }
                    }


                }
            }
        }
    }
}
