/*
 * Builds one SQL report per ReportType and passes it to ShowRows with a column name and the
 * @Branch parameter bound to BranchId. The caller must set both public fields before the form
 * loads, since OnLoad reads them once; an unrecognised ReportType leaves only the title. Each
 * query splices AccountJoins and BranchFilter straight into its text, so both pieces must carry
 * their own surrounding spaces.
 */
using System;

namespace DaldeTo
{
    /// <summary>
    /// The branch and voucher reports of the main window, one query a ReportType: RECOVERY,
    /// POS, TIMEGIVEN, SEIZINGVOUCHER and CHEQUE DEPOSITED; BranchId 0 is every branch.
    /// </summary>
    public class Pos : RowsForm
    {
        public string ReportType = "";
        public int BranchId;

        /// <summary>
        /// Joins ACCOUNT and VEHICLE through VACCOUNT, so it only works after VACCOUNT is in the
        /// FROM clause. Its leading and trailing spaces keep it from fusing with the words beside
        /// it.
        /// </summary>
        private const string AccountJoins = " LEFT JOIN ACCOUNT ON ACCOUNT.ID = VACCOUNT.ID LEFT JOIN VEHICLE ON VEHICLE.ID = VACCOUNT.VEHICLE ";

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            // With the default empty ReportType the title is just " Report".
            Text = ReportType + " Report";
            switch (ReportType)
            {
                // Each part is wrapped in ISNULL because NULL plus a number is NULL in SQL. For
                // example, IAMT 900, DAMT NULL, DUEINT 50 and HAMT NULL give EMI 900 and TOTAL 950
                // instead of NULL.
                case "RECOVERY":
                    // The receipts (voucher type 0, not bounced) collected from each account.
                    ShowRows("SELECT VACCOUNT.ID, VACCOUNT.VNAME, VEHICLE.VEHICLE_NO, COUNT(*) AS RECEIPTS, MAX(VVOUCHER.VDATE) AS LASTRECEIVED,\r\n" +
                        "SUM(ISNULL(VVOUCHER.IAMT,0) + ISNULL(VVOUCHER.DAMT,0)) AS EMI, SUM(ISNULL(VVOUCHER.DUEINT,0)) AS ODINT, SUM(ISNULL(VVOUCHER.HAMT,0)) AS HANDLOAN,\r\n" +
                        "SUM(ISNULL(VVOUCHER.IAMT,0) + ISNULL(VVOUCHER.DAMT,0) + ISNULL(VVOUCHER.DUEINT,0) + ISNULL(VVOUCHER.HAMT,0)) AS TOTAL\r\n" +
                        "FROM VVOUCHER INNER JOIN VACCOUNT ON VACCOUNT.ID = VVOUCHER.ACNO" + AccountJoins +
                        "WHERE ISNULL(VVOUCHER.VCHTYPE,0) = 0 AND ISNULL(VVOUCHER.BOUNCE,0) = 0 AND" + BranchFilter +
                        "GROUP BY VACCOUNT.ID, VACCOUNT.VNAME, VEHICLE.VEHICLE_NO ORDER BY VACCOUNT.VNAME", "TOTAL", "@Branch", BranchId);
                    break;
                // The BIGINT cast keeps the product FINANCE times RECEIVED in 64-bit arithmetic.
                // NULLIF turns a zero agreement into NULL, which ISNULL maps to 0, so such an
                // account shows its whole finance as POS instead of raising a divide-by-zero
                // error.
                case "POS":
                    // Principal outstanding of each live account: the finance less its share of
                    // the instalments received, in proportion to the agreement value. For example,
                    // finance 10000 on 12 x 1000 with 3000 received leaves 7500.
                    ShowRows("SELECT ID, VNAME, VEHICLE_NO, AGDATE, FINANCE, AGREEMENT, RECEIVED,\r\n" +
                        "FINANCE - ISNULL(CAST(FINANCE AS BIGINT) * RECEIVED / NULLIF(AGREEMENT,0),0) AS POS FROM (\r\n" +
                        "SELECT VACCOUNT.ID, VACCOUNT.VNAME, VEHICLE.VEHICLE_NO, VACCOUNT.AGDATE, ISNULL(VACCOUNT.FINANCE,0) AS FINANCE,\r\n" +
                        "ISNULL(VACCOUNT.INS1,0) * ISNULL(VACCOUNT.MONTH1,0) + ISNULL(VACCOUNT.INS2,0) * ISNULL(VACCOUNT.MONTH2,0) + ISNULL(VACCOUNT.INS3,0) * ISNULL(VACCOUNT.MONTH3,0) AS AGREEMENT,\r\n" +
                        "(SELECT ISNULL(SUM(ISNULL(VVOUCHER.IAMT,0) + ISNULL(VVOUCHER.DAMT,0)),0) FROM VVOUCHER WHERE VVOUCHER.ACNO = VACCOUNT.ID AND ISNULL(VVOUCHER.VCHTYPE,0) = 0 AND ISNULL(VVOUCHER.BOUNCE,0) = 0) AS RECEIVED\r\n" +
                        "FROM VACCOUNT" + AccountJoins +
                        "WHERE ISNULL(VACCOUNT.METHOD,0) < 2 AND ISNULL(VACCOUNT.ACLOSED,0) = 0 AND" + BranchFilter + ") A ORDER BY VNAME", "POS", "@Branch", BranchId);
                    break;
                // The comparison also drops NULL dates, and this is the only report passed null
                // instead of a column name.
                case "TIMEGIVEN":
                    // Live accounts given time up to a date (a blank date is stored as 1900-01-01).
                    ShowRows("SELECT VACCOUNT.ID, VACCOUNT.VNAME, VEHICLE.VEHICLE_NO, ADDRESS.ANAME AS HIRER, ADDRESS.MOBILE, VACCOUNT.TIMEUPTO,\r\n" +
                        "VACCOUNT.DUES, VACCOUNT.TOTALDUE, VACCOUNT.LASTRECEIVED FROM VACCOUNT" + AccountJoins +
                        "LEFT JOIN ADDRESS ON ADDRESS.ID = VACCOUNT.BADDRESS\r\n" +
                        "WHERE VACCOUNT.TIMEUPTO > '1900-01-01' AND ISNULL(VACCOUNT.METHOD,0) < 2 AND ISNULL(VACCOUNT.ACLOSED,0) = 0 AND" + BranchFilter +
                        "ORDER BY VACCOUNT.TIMEUPTO", null, "@Branch", BranchId);
                    break;
                // With no other condition, BranchFilter here must stand as a complete predicate
                // right after WHERE.
                case "SEIZINGVOUCHER":
                    ShowRows("SELECT SEIZING.ID, SEIZING.SDATE, SEIZING.ACNO, VACCOUNT.VNAME, VEHICLE.VEHICLE_NO, SEIZING.TOKEN, SEIZING.SNAME, SEIZING.GURAGE, SEIZING.SNOTE,\r\n" +
                        "SEIZING.PAMOUNT, SEIZING.MODE, SEIZING.AMOUNT, SEIZING.RDATE, SEIZING.RMODE, SEIZING.RAMOUNT, SEIZING.RNOTE\r\n" +
                        "FROM SEIZING LEFT JOIN VACCOUNT ON VACCOUNT.ID = SEIZING.ACNO" + AccountJoins +
                        "WHERE" + BranchFilter + "ORDER BY SEIZING.SDATE", "AMOUNT", "@Branch", BranchId);
                    break;
                // Bounced cheques are not filtered out here, only shown in the BOUNCE column,
                // unlike PayInSlip, which excludes them.
                case "CHEQUE DEPOSITED":
                    // A cheque voucher marked Posted has gone to the bank.
                    ShowRows("SELECT CHEQUE.ID, CHEQUE.DDATE, CHEQUE.CDATE, CHEQUE.CNO, CHEQUE.BANK, CHEQUE.CAMT, CHEQUE.ACNO, VACCOUNT.VNAME, CHEQUE.MODE, CHEQUE.BOUNCE\r\n" +
                        "FROM CHEQUE LEFT JOIN VACCOUNT ON VACCOUNT.ID = CHEQUE.ACNO" + AccountJoins +
                        "WHERE ISNULL(CHEQUE.POSTED,0) = 1 AND" + BranchFilter + "ORDER BY CHEQUE.DDATE", "CAMT", "@Branch", BranchId);
                    break;
            }
        }
    }
}
