/*
 * Three menu and label handlers on the finance form each open a separate window: a report over a
 * SQL query of open vehicle accounts, a pay-in slip window, and a Pos window set to a
 * deposited-cheques report type; the report and Pos windows open modally, the pay-in slip
 * modelessly.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace DaldeTo;

public partial class FinanceMain : Form
{
	private void LblTR_Click(object sender, EventArgs e)
	{
		// Keeps accounts that are not closed, have method below 2 and a vehicle with TR = 1;
		// because that vehicle test sits in WHERE, accounts with no matching vehicle drop out
		// despite the LEFT JOIN; PaidDays counts days since LastReceived; INFORMED counts UID 2
		// entries whose year and month, the first seven characters of style 102, match today's.
		string text = "Select ACCOUNT.ANAME,VACCOUNT.AGDATE, VEHICLE.vehicle_no,VTYPE.VNAME,VACCOUNT.contract, DEALER.SHOP AS DEALER , VACCOUNT.FINANCE , DATEDIFF(Day, vaccount.LastReceived,getdate()) as PaidDays,\r\n                ADDRESS.ANAME AS OWNER, address.Mobile, VACCOUNT.Dues ,VACCOUNT.Dueupto ,\r\n                VACCOUNT.LastReceived, area.Area , VACCOUNT.SEIZED , ADDGIVEN.SNAME AS AddGiven,vACCOUNT.ID,COMPANY.COMPANY ,\r\n                (SELECT COUNT(*) FROM DUSERDEFINE WHERE DUSERDEFINE.ACNO = VACCOUNT.ID AND convert(varchar(7), udate, 102) = convert(varchar(7), getdate(), 102) AND UID = 2) AS INFORMED\r\n                from Vaccount \r\n                LEFT JOIN DEALER ON DEALER.ID = VACCOUNT.DEALER\r\n                LEFT JOIN ADDRESS ON ADDRESS.ID = VACCOUNT.BADDRESS\r\n                LEFT JOIN ADDGIVEN ON ADDGIVEN.ID = VACCOUNT.ADDGIVEN\r\n                LEFT JOIN AREA ON AREA.ID = ADDRESS.AREA\r\n                LEFT JOIN VEHICLE ON VEHICLE.ID = VACCOUNT.VEHICLE\r\n                LEFT JOIN VTYPE ON VTYPE.ID = VEHICLE.VTYPE\r\n                LEFT JOIN ACCOUNT ON ACCOUNT.ID = VACCOUNT.ID\r\n                LEFT JOIN COMPANY ON COMPANY.ID = ACCOUNT.COMPANY \r\n                WHERE CAST(ACLOSED AS INT ) = 0 and cast(method as int) < 2 \r\n                AND VEHICLE.TR = 1   ";
		Report report = new Report(text, blnClose: true, "VACCOUNT")
		{
			TopLevel = true,
			TopMost = false
		};
		// ShowDialog blocks this handler until the report closes.
		report.ShowDialog();
	}

	private void PayInSlipToolStripMenuItem_Click(object sender, EventArgs e)
	{
		PayInSlip payInSlip = new PayInSlip
		{
			TopLevel = true,
			TopMost = false
		};
		// Show returns at once, so repeated clicks can open several slips.
		payInSlip.Show();
	}

	private void DepositedChequesToolStripMenuItem_Click(object sender, EventArgs e)
	{
		// ReportType is set in the initializer, before the window is shown.
		Pos pos = new Pos
		{
			ReportType = "CHEQUE DEPOSITED",
			TopLevel = true,
			TopMost = false
		};
		pos.ShowDialog();
	}
}
