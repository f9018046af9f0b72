/*
 * Reads one row of the msetting table, chosen by an upper-cased module name, and copies its
 * integer settings and ten string slots, S1 to S10, into properties. Callers construct the object
 * and call GetDefaultSettings; until then, every property holds its zero or empty default. When no
 * row matches, the properties keep whatever values they had before the call.
 */
using System;

namespace LorveVio.CustomFunction
{
    public class AppDefaultSetting
    {
        public int IType { get; set; } = 0;
        public int Relief { get; set; } = 0;
        public int MDays { get; set; } = 0;
        public int Cmonths { get; set; } = 0;
        public int PlusInt { get; set; } = 0;
        public string S1 { get; set; } = string.Empty;
        public string S2{ get; set; } = string.Empty;
        public string S3{get; set; } = string.Empty;
        public string S4{get; set; } = string.Empty;
        public string S5{get; set; } = string.Empty;
        public string S6{get; set; } = string.Empty;
        public string S7{get; set; } = string.Empty;
        public string S8{ get; set; } = string.Empty;
        public string S9 {get; set; } = string.Empty;
        public string S10{ get; set; } = string.Empty;

        public void GetDefaultSettings(string Mname)
        {
            // Mname is upper-cased before matching, so "sales" and "SALES" select the same row. A
            // null Mname throws here. Single quotes are doubled so the name stays inside the SQL
            // literal.
            var GetAppDt = DataAccess.GetRecordsByQuery("select * from msetting where mname = '" + Mname.ToUpperInvariant().Replace("'", "''") + "'");
            if (GetAppDt.Rows.Count > 0)
            {
                // Only the first row is read if several rows share the name.
                var FR = GetAppDt.Rows[0];
                IType = System.Convert.ToInt32(FR["itype"]);
                Relief = System.Convert.ToInt32(FR["relief"]);
                MDays= System.Convert.ToInt32(FR["mdays"]);
                // The cmonth column feeds the Cmonths property.
                Cmonths= System.Convert.ToInt32(FR["cmonth"]);
                // Only plusint and S1 to S10 are checked for DBNull and fall back to 0 or empty.
                // The itype, relief, mdays and cmonth columns are converted as they stand.
                PlusInt = ((FR["plusint"] != DBNull.Value ? System.Convert.ToInt32(FR["plusint"]) : 0)); 
                S1 = (FR["S1"] != DBNull.Value ? FR["S1"]?.ToString() ?? string.Empty : string.Empty);
                S2  = (FR["S2"] != DBNull.Value ? FR["S2"]?.ToString() ?? string.Empty : string.Empty);
                S3 = (FR["S3"] != DBNull.Value ? FR["S3"]?.ToString() ?? string.Empty : string.Empty);
                S4 = (FR["S4"] != DBNull.Value ? FR["S4"]?.ToString() ?? string.Empty : string.Empty);
                S5 = (FR["S5"] != DBNull.Value ? FR["S5"]?.ToString() ?? string.Empty : string.Empty);
                S6 = (FR["S6"] != DBNull.Value ? FR["S6"]?.ToString() ?? string.Empty : string.Empty);
                S7 = (FR["S7"] != DBNull.Value ? FR["S7"]?.ToString() ?? string.Empty : string.Empty);
                S8 = (FR["S8"] != DBNull.Value ? FR["S8"]?.ToString() ?? string.Empty : string.Empty);
                S9 = (FR["S9"] != DBNull.Value ? FR["S9"]?.ToString() ?? string.Empty : string.Empty);
                S10 = (FR["S10"] != DBNull.Value ? FR["S10"]?.ToString() ?? string.Empty : string.Empty);

            }
        }

    }
}
