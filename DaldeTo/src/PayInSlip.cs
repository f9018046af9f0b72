using System;

namespace DaldeTo
{
    /// <summary>The cheques received and not yet deposited (nor bounced), by cheque date.</summary>
    public class PayInSlip : RowsForm
    {
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            Text = "Pay in Slip";
            ShowRows("SELECT CHEQUE.ID, CHEQUE.CDATE, CHEQUE.CNO, CHEQUE.BANK, CHEQUE.CAMT, CHEQUE.ACNO, VACCOUNT.VNAME, CHEQUE.MODE\r\n" +
                "FROM CHEQUE LEFT JOIN VACCOUNT ON VACCOUNT.ID = CHEQUE.ACNO\r\n" +
                "WHERE ISNULL(CHEQUE.POSTED,0) = 0 AND ISNULL(CHEQUE.BOUNCE,0) = 0 ORDER BY CHEQUE.CDATE", "CAMT");
        }
    }
}
