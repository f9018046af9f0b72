/*
 * Lists open accounts with dues above zero, most dues first, joined to the hirer's address,
 * vehicle and branch, and passes BranchId to RowsForm.ShowRows as @Branch.
 */
using System;

namespace DaldeTo
{
    /// <summary>
    /// The live accounts that have dues, in branch BranchId (0 is every branch), narrowed by the
    /// caller's ReportExtraSearch, a condition over VACCOUNT.
    /// </summary>
    public class DueReport : RowsForm
    {
        public int BranchId;
        /// <summary>
        /// Starts empty, so the report shows every due account unless a caller sets a condition.
        /// </summary>
        public string ReportExtraSearch = "";

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            Text = "Due Report";
            // PAIDDAYS counts days since the last receipt, e.g. a payment ten days ago gives 10; a
            // null LASTRECEIVED gives null.
            string sql = "SELECT VACCOUNT.ID, VACCOUNT.VNAME, VEHICLE.VEHICLE_NO, ADDRESS.ANAME AS HIRER, ADDRESS.MOBILE, VACCOUNT.FINANCE, VACCOUNT.DUES, VACCOUNT.TOTALDUE,\r\n" +
                "VACCOUNT.DUEUPTO, VACCOUNT.LASTRECEIVED, DATEDIFF(Day, VACCOUNT.LASTRECEIVED, GETDATE()) AS PAIDDAYS, SGROUP.SNAME AS BRANCH\r\n" +
                "FROM VACCOUNT LEFT JOIN ACCOUNT ON ACCOUNT.ID = VACCOUNT.ID LEFT JOIN SGROUP ON SGROUP.ID = ACCOUNT.SGROUP\r\n" +
                "LEFT JOIN VEHICLE ON VEHICLE.ID = VACCOUNT.VEHICLE LEFT JOIN ADDRESS ON ADDRESS.ID = VACCOUNT.BADDRESS\r\n" +
                "WHERE ISNULL(VACCOUNT.METHOD,0) < 2 AND ISNULL(VACCOUNT.ACLOSED,0) = 0 AND ISNULL(VACCOUNT.DUES,0) > 0 AND" + BranchFilter;
            // A blank or spaces-only condition adds nothing; otherwise the parentheses keep any OR
            // inside it from escaping the AND chain.
            if (ReportExtraSearch.Trim().Length > 0)
                sql += " AND (" + ReportExtraSearch + ")";
            ShowRows(sql + " ORDER BY VACCOUNT.DUES DESC, VACCOUNT.VNAME", "TOTALDUE", "@Branch", BranchId);
        }
    }
}
