/*
 * Lists the accounts whose SEIZED value is above zero, treating null as not seized, with the
 * vehicle number joined in and the oldest seizure first. The query runs when the form loads, and
 * no column is summed.
 */
using System;

namespace DaldeTo
{
    /// <summary>The seized vehicles: accounts whose seized state is set.</summary>
    public class SeizingList : RowsForm
    {
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            Text = "Seizing List";
            ShowRows("SELECT VACCOUNT.ID, VACCOUNT.VNAME, VEHICLE.VEHICLE_NO, VACCOUNT.SEIZED, VACCOUNT.SEIZEDDT, VACCOUNT.GUARAGE, VACCOUNT.SNOTE,\r\n" +
                "VACCOUNT.FINANCE, VACCOUNT.DUES, VACCOUNT.TOTALDUE, VACCOUNT.LASTRECEIVED\r\n" +
                "FROM VACCOUNT LEFT JOIN VEHICLE ON VEHICLE.ID = VACCOUNT.VEHICLE\r\n" +
                "WHERE ISNULL(VACCOUNT.SEIZED,0) > 0 ORDER BY VACCOUNT.SEIZEDDT", null);
        }
    }
}
