/*
 * Lists the finance accounts whose METHOD is below 2 (null counts as 0), with their vehicle,
 * dealer and branch, ordered by agreement date, through RowsForm.ShowRows with BranchId passed as
 * @Branch.
 */
using System;

namespace DaldeTo
{
    /// <summary>The finance accounts agreed in branch BranchId (0 is every branch), by agreement date.</summary>
    public class BusinessDone : RowsForm
    {
        /// <summary>
        /// Read in OnLoad, so it is set before the form is shown.
        /// </summary>
        public int BranchId;

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            Text = "Business Done";
            // AGREEMENT adds three installment-by-months products with nulls as 0, e.g. 2000 x 12
            // + 1500 x 6 + null = 33000.
            ShowRows("SELECT VACCOUNT.ID, VACCOUNT.AGDATE, VACCOUNT.VNAME, VEHICLE.VEHICLE_NO, DEALER.SHOP AS DEALER, VACCOUNT.DOWNPAY, VACCOUNT.FINANCE,\r\n" +
                "ISNULL(VACCOUNT.INS1,0) * ISNULL(VACCOUNT.MONTH1,0) + ISNULL(VACCOUNT.INS2,0) * ISNULL(VACCOUNT.MONTH2,0) + ISNULL(VACCOUNT.INS3,0) * ISNULL(VACCOUNT.MONTH3,0) AS AGREEMENT,\r\n" +
                "SGROUP.SNAME AS BRANCH FROM VACCOUNT LEFT JOIN ACCOUNT ON ACCOUNT.ID = VACCOUNT.ID LEFT JOIN SGROUP ON SGROUP.ID = ACCOUNT.SGROUP\r\n" +
                "LEFT JOIN VEHICLE ON VEHICLE.ID = VACCOUNT.VEHICLE LEFT JOIN DEALER ON DEALER.ID = VACCOUNT.DEALER\r\n" +
                "WHERE ISNULL(VACCOUNT.METHOD,0) < 2 AND" + BranchFilter + "ORDER BY VACCOUNT.AGDATE", "FINANCE", "@Branch", BranchId);
        }
    }
}
