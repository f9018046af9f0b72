/*
 * Keeps the books for hire-purchase and loan accounts held in a SQL database. FinanceCalculation's
 * static helpers load an account's related rows into a DataSet. They also fill placeholder tags in
 * a RichTextBox letter from that DataSet, and compute EMIs, date spans, IRR and a day-based
 * running balance. The nested Finance class works on one account named in Acno. EmiSheet builds
 * the instalment schedule, spreads receipts over it, adds overdue interest and writes totals back
 * to vaccount; Diminising builds a running interest ledger and writes its balance back;
 * SaveEmiInAccount re-posts the vvoucher row named by VchId as voucher entries. Both ledger
 * builders price late periods through InterestCalculation, using an AppDefaultSetting loaded per
 * call and running interest up to the Caldate field.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using LorveVio;
using LorveVio.CustomFunction;
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace DaldeTo;

/// <summary>
/// Static helpers shared by the letter and calculation code; the nested AccountInfo and Finance
/// classes hold per-account state in their fields instead.
/// </summary>
[global::Microsoft.VisualBasic.CompilerServices.StandardModule]
public sealed class FinanceCalculation
{
    // Doubles single quotes so a value can sit inside a SQL string literal
    private static string SqlText(string value) => value?.Replace("'", "''");

    /// <summary>
    /// Builds the DataSet that ReplaceLetter reads, with one named table per query. Vaccount holds
    /// the account row. For each account row it adds VEHICLE, one Owner table per vehicle row, and
    /// the hirer, G1 and G2 address rows taken from the baddress, gurantor and gurantor2 ids. When
    /// Acno matches no row the DataSet holds only an empty Vaccount table, which ReplaceLetter
    /// handles through its null-conditional table lookups.
    /// </summary>
    public static DataSet FillCustomerDataset(string Acno)
    {
        var ds = new DataSet();
        // Left joins keep the account row even when its dealer, account or company row is missing;
        // those columns then come back as DBNull, whose ToString is an empty string.
        var strsql = "SELECT vaccount.*,dealer.shop , account.aname , company.company , company.address as caddress\r\n                    FROM VACCOUNT \r\n                    LEFT JOIN dealer ON dealer.id = vaccount.dealer \r\n                    LEFT JOIN account ON account.id = vaccount.id\r\n                    LEFT JOIN COMPANY ON COMPANY.ID = account.company\r\n                    WHERE vaccount.id = '" + SqlText(Acno) + "'";
        DataTable Dt = DbConnectSqlClient.Getrecord(strsql);
        // Table names are the keys ReplaceLetter looks up, so renaming one here means changing the
        // matching lookup there.
        Dt.TableName = "Vaccount";
        ds.Tables.Add(Dt);
        foreach (DataRow AcoRow in Dt.Rows)
        {
            // The owner's name parts are joined with spaces in SQL so the letter can read a single
            // aname column for the <<Owner>> tag.
            strsql = "SELECT vehicle.*,vtype.vname, CONCAT(address.aname , ' ' , address.so , ' ' , address.father) as aname  FROM VEHICLE LEFT JOIN VTYPE ON VTYPE.ID = VEHICLE.VTYPE LEFT JOIN address ON address.id = vehicle.owner  WHERE VEHICLE.id = '" + SqlText(AcoRow["Vehicle"].ToString()) + "'";
            Dt = DbConnectSqlClient.Getrecord(strsql);
            Dt.TableName = "VEHICLE";
            ds.Tables.Add(Dt);
            foreach (DataRow row in Dt.Rows)
            {
                // Each vehicle row adds its own Owner table, looked up by the vehicle's owner id.
                strsql = "SELECT address.*,area.area as areaname FROM ADDRESS LEFT JOIN AREA ON AREA.ID = ADDRESS.AREA WHERE ADDRESS.id = '" + SqlText(row["owner"].ToString()) + "'";
                Dt = DbConnectSqlClient.Getrecord(strsql);
                Dt.TableName = "Owner";
                ds.Tables.Add(Dt);
            }

            // The hirer and guarantor rows use the same address query as the owner, so each
            // carries areaname from the AREA join for the <<Area>> style tags.
            strsql = "SELECT address.*,area.area as areaname FROM ADDRESS LEFT JOIN AREA ON AREA.ID = ADDRESS.AREA WHERE ADDRESS.id = '" + SqlText(AcoRow["baddress"].ToString()) + "'";
            Dt = DbConnectSqlClient.Getrecord(strsql);
            Dt.TableName = "hirer";
            ds.Tables.Add(Dt);
            strsql = "SELECT address.*,area.area as areaname FROM ADDRESS LEFT JOIN AREA ON AREA.ID = ADDRESS.AREA WHERE ADDRESS.id ='" + SqlText(AcoRow["gurantor"].ToString()) + "'";
            Dt = DbConnectSqlClient.Getrecord(strsql);
            Dt.TableName = "G1";
            ds.Tables.Add(Dt);
            strsql = "SELECT address.*,area.area as areaname FROM ADDRESS LEFT JOIN AREA ON AREA.ID = ADDRESS.AREA WHERE ADDRESS.id ='" + SqlText(AcoRow["gurantor2"].ToString()) + "'";
            Dt = DbConnectSqlClient.Getrecord(strsql);
            Dt.TableName = "G2";
            ds.Tables.Add(Dt);
        }

        return ds;
    }


    /// <summary>
    /// Fills a letter template in place by swapping each &lt;&lt;Tag&gt;&gt; for a value from the
    /// current company row or from a DataSet shaped like FillCustomerDataset's. Sections run in a
    /// fixed order: date, company, account, vehicle, hirer, first guarantor. RTFReplaceText
    /// replaces every occurrence, so when a table has several rows only the first row's values
    /// reach the text; later rows find no tags left.
    /// </summary>
    public static void ReplaceLetter(ref RichTextBox RTFText, DataSet DSAc)
    {
        DataTable dcom = default;
        // The company comes from DataAccess.Companyid, not from the company joined to the account
        // in DSAc.
        string strsql = "select * from company  WHERE id = " + DataAccess.Companyid;
        dcom = DbConnectSqlClient.Getrecord(strsql);
        // The current date is written day-month-year with dashes, unlike <<Due upto>> below, which
        // uses slashes.
        RTFReplaceText(ref RTFText, "<<Current Date>>", DateTime.Now.ToString("dd-MM-yyyy"));
        // 'company Details
        if (dcom.Rows.Count > 0)
        {
            foreach (DataRow comrow in dcom.Rows)
            {
                RTFReplaceText(ref RTFText, "<<Company Name>>", comrow["COMPANY"].ToString());
                RTFReplaceText(ref RTFText, "<<Company Address>>", comrow["address"].ToString());
                RTFReplaceText(ref RTFText, "<<Company Mobile>>", comrow["mobile"].ToString());
                RTFReplaceText(ref RTFText, "<<Company GST>>", comrow["gst"].ToString());
                RTFReplaceText(ref RTFText, "<<Company Code>>", comrow["ccode"].ToString());
                // DTfrom and dtTo are parsed and reformatted so the letter shows dd-MM-yyyy
                // whatever text the column's ToString gives.
                RTFReplaceText(ref RTFText, "<<Company PeriodFrom>>", DateTime.Parse(comrow["DTfrom"].ToString()).ToString("dd-MM-yyyy"));
                RTFReplaceText(ref RTFText, "<<Company PeriodTo>>", DateTime.Parse(comrow["dtTo"].ToString()).ToString("dd-MM-yyyy"));
            }
        }

        // ' A/c Details
        if (DSAc.Tables["Vaccount"].Rows.Count > 0)
        {
            // The Vaccount table is read without a null check, so DSAc must contain it; the later
            // sections use ?. and tolerate a missing table.
            foreach (DataRow acrow in DSAc.Tables["Vaccount"].Rows)
            {
                RTFReplaceText(ref RTFText, "<<Account Name>>", acrow["aname"].ToString());
                // These date and amount tags take the column's own ToString text, with no
                // reformatting.
                RTFReplaceText(ref RTFText, "<<Agreement Date>>", acrow["agdate"].ToString());
                RTFReplaceText(ref RTFText, "<<Seized Date>>", acrow["seizeddt"].ToString());
                RTFReplaceText(ref RTFText, "<<Agreement Expiry>>", acrow["AgExpiry"].ToString());
                RTFReplaceText(ref RTFText, "<<Amount Dues>>", acrow["totaldue"].ToString());
                RTFReplaceText(ref RTFText, "<<Commencing Dt>>", acrow["commance"].ToString());
                RTFReplaceText(ref RTFText, "<<Contract No>>", acrow["contract"].ToString());
                RTFReplaceText(ref RTFText, "<<Dealer Shop>>", acrow["shop"].ToString());
                // An empty dueupto column prints a blank date mask instead of reaching
                // DateTime.Parse with empty text.
                if (acrow["dueupto"].ToString().Length > 0)
                    RTFReplaceText(ref RTFText, "<<Due upto>>", DateTime.Parse(acrow["dueupto"].ToString()).ToString("dd/MM/yyyy"));
                else
                {
                    RTFReplaceText(ref RTFText, "<<Due upto>>", "  /  /    ");
                }

                RTFReplaceText(ref RTFText, "<<Dues>>", acrow["dues"].ToString());
                RTFReplaceText(ref RTFText, "<<EMI in words>>", acrow["ins1"].ToString());
                RTFReplaceText(ref RTFText, "<<Finance Amt>>", acrow["finance"].ToString());
                RTFReplaceText(ref RTFText, "<<Instalment>>", acrow["ins1"].ToString());
                RTFReplaceText(ref RTFText, "<<Last Amt Received>>", acrow["lastreceived"].ToString());
                // <<Months>> is the total term month1 + month2 + month3, each read through
                // Conversion.Val so a blank column counts as 0; for example 12, 6 and 0 print 18.
                RTFReplaceText(ref RTFText, "<<Months>>", Conversions.ToString(Conversion.Val(acrow["month1"].ToString()) + Conversion.Val(acrow["month2"].ToString()) + Conversions.ToDouble(Conversion.Val(acrow["month3"].ToString()).ToString())));
                // The outstanding principal is the finance less its share of the instalments
                // received, in proportion to the agreement value, as in the POS report.
                double agreement = Conversion.Val(acrow["ins1"].ToString()) * Conversion.Val(acrow["month1"].ToString()) + Conversion.Val(acrow["ins2"].ToString()) * Conversion.Val(acrow["month2"].ToString()) + Conversion.Val(acrow["ins3"].ToString()) * Conversion.Val(acrow["month3"].ToString());
                double finance = Conversion.Val(acrow["finance"].ToString());
                // Worked example: finance 100000 with ins1 5000 over 24 months gives agreement
                // 120000. A receivedamt of 30000 then takes Math.Truncate(100000 × 30000 / 120000)
                // = 25000, so <<O/S Principle>> reads 75000. With no instalment terms the
                // agreement is 0 and the full finance amount is shown.
                RTFReplaceText(ref RTFText, "<<O/S Principle>>", Conversions.ToString(finance - (agreement == 0 ? 0 : Math.Truncate(finance * Conversion.Val(acrow["receivedamt"].ToString()) / agreement))));
                RTFReplaceText(ref RTFText, "<<Over Due>>", acrow["totaldue"].ToString());

            }
        }

        // ' Vehicle Details
        if (DSAc.Tables["Vehicle"]?.Rows.Count > 0)
        {
            // Tables["Vehicle"] finds the table named VEHICLE because DataTableCollection falls
            // back to a case-insensitive match when only one table fits.
            foreach (DataRow vrow in DSAc.Tables["Vehicle"].Rows)
            {
                RTFReplaceText(ref RTFText, "<<Vehicle Number>>", vrow["vehicle_no"].ToString());
                RTFReplaceText(ref RTFText, "<<Chassis Number>>", vrow["chassis"].ToString());
                RTFReplaceText(ref RTFText, "<<Engine Number>>", vrow["engine"].ToString());
                RTFReplaceText(ref RTFText, "<<Model>>", vrow["model"].ToString());
                RTFReplaceText(ref RTFText, "<<Permit Number>>", vrow["permit"].ToString());
                RTFReplaceText(ref RTFText, "<<Permit Date>>", vrow["dtpermit"].ToString());
                RTFReplaceText(ref RTFText, "<<Owner>>", vrow["aname"].ToString());
                RTFReplaceText(ref RTFText, "<<Type>>", vrow["vname"].ToString());
                RTFReplaceText(ref RTFText, "<<RTO Zone>>", vrow["rtozone"].ToString());
                RTFReplaceText(ref RTFText, "<<HP Company>>", vrow["hpa"].ToString());
            }
        }
        else
        {
            // With no vehicle data only these three tags get blank lines; the other vehicle tags
            // stay in the text as written.
            RTFReplaceText(ref RTFText, "<<Vehicle Number>>", "_________________");
            RTFReplaceText(ref RTFText, "<<Chassis Number>>", "_________________");
            RTFReplaceText(ref RTFText, "<<Engine Number>>", "__________________");
        }

        // 'hirer Details
        if (DSAc.Tables["hirer"]?.Rows.Count > 0)
        {
            // Hirer tags use short names such as <<Name>> and <<Address>>. None of these is a
            // substring of the longer company, account or G1 tags, so replacing those first does
            // not disturb them.
            foreach (DataRow hrow in DSAc.Tables["hirer"].Rows)
            {
                RTFReplaceText(ref RTFText, "<<Name>>", hrow["aname"].ToString());
                RTFReplaceText(ref RTFText, "<<S/O>>", hrow["so"].ToString());
                RTFReplaceText(ref RTFText, "<<Father>>", hrow["father"].ToString());
                RTFReplaceText(ref RTFText, "<<HouseNo>>", hrow["houseno"].ToString());
                // <<LandMark>> is filled from the surveyno column.
                RTFReplaceText(ref RTFText, "<<LandMark>>", hrow["surveyno"].ToString());
                RTFReplaceText(ref RTFText, "<<Address>>", hrow["address"].ToString());
                RTFReplaceText(ref RTFText, "<<Area>>", hrow["areaname"].ToString());
                RTFReplaceText(ref RTFText, "<<Taluq>>", hrow["taluq"].ToString());
                RTFReplaceText(ref RTFText, "<<District>>", hrow["district"].ToString());
                RTFReplaceText(ref RTFText, "<<City>>", hrow["city"].ToString());
                RTFReplaceText(ref RTFText, "<<State>>", hrow["state"].ToString());
                RTFReplaceText(ref RTFText, "<<PinCode>>", hrow["zipcode"].ToString());
                RTFReplaceText(ref RTFText, "<<Phone1>>", hrow["ph1"].ToString());
                RTFReplaceText(ref RTFText, "<<Phone2>>", hrow["ph2"].ToString());
                RTFReplaceText(ref RTFText, "<<Mobile>>", hrow["mobile"].ToString());

            }
        }

        // ' G1 Details
        if (DSAc.Tables["G1"]?.Rows.Count > 0)
        {
            // First-guarantor tags carry a G1 prefix and take the same address columns as the
            // hirer section.
            foreach (DataRow grw in DSAc.Tables["G1"].Rows)
            {
                RTFReplaceText(ref RTFText, "<<G1Name>>", grw["aname"].ToString());
                RTFReplaceText(ref RTFText, "<<G1S/O>>", grw["so"].ToString());
                RTFReplaceText(ref RTFText, "<<G1Father>>", grw["father"].ToString());
                RTFReplaceText(ref RTFText, "<<G1HouseNo>>", grw["houseno"].ToString());
                RTFReplaceText(ref RTFText, "<<G1LandMark>>", grw["surveyno"].ToString());
                RTFReplaceText(ref RTFText, "<<G1Address>>", grw["address"].ToString());
                RTFReplaceText(ref RTFText, "<<G1Area>>", grw["areaname"].ToString());
                RTFReplaceText(ref RTFText, "<<G1Taluq>>", grw["taluq"].ToString());
                RTFReplaceText(ref RTFText, "<<G1District>>", grw["district"].ToString());
                RTFReplaceText(ref RTFText, "<<G1City>>", grw["city"].ToString());
                RTFReplaceText(ref RTFText, "<<G1State>>", grw["state"].ToString());
                RTFReplaceText(ref RTFText, "<<G1PinCode>>", grw["zipcode"].ToString());
                RTFReplaceText(ref RTFText, "<<G1Phone1>>", grw["ph1"].ToString());
                RTFReplaceText(ref RTFText, "<<G1Phone2>>", grw["ph2"].ToString());
                RTFReplaceText(ref RTFText, "<<G1Mobile>>", grw["mobile"].ToString());
            }
        }
    }

    /// <summary>
    /// Replaces every occurrence of strSearchFor. Find selects a match and setting SelectedText
    /// overwrites the selection. The next search starts just past the inserted text, so a
    /// replacement that itself contains the search string is not matched again; Find returns -1
    /// when nothing more is found, which ends the loop. Example: replacing &lt;&lt;X&gt;&gt; with
    /// ABC found at index 10 resumes searching at index 13.
    /// </summary>
    public static void RTFReplaceText(ref RichTextBox Document, string strSearchFor, string strReplaceWith)
    {
        for (int CurLoc = Document.Find(strSearchFor); CurLoc != -1; CurLoc = Document.Find(strSearchFor, CurLoc + strReplaceWith.Length, RichTextBoxFinds.None))
            Document.SelectedText = strReplaceWith;
    }

    // Calculate EMI
    public static object EmiCalculator(decimal Loan, decimal AnnualRate, int Months)
    {
        // Returns the monthly instalment of a reducing-balance loan, P × r × (1+r)^n / ((1+r)^n −
        // 1) with r the monthly rate, rounded to 2 decimals and returned as object. Example: Loan
        // 100000 at AnnualRate 12 over 12 Months gives r = 0.01 and (1.01)^12 ≈ 1.126825, so
        // 100000 × 0.01 × 1.126825 / 0.126825 ≈ 8884.88.
        decimal Amount = Loan;
        // With a rate of 0 the formula would divide 0 by 0, so the loan is split evenly instead.
        decimal IntRate = AnnualRate / 12M / 100M;
        decimal NoofMonths = Months;
        decimal moon = default;
        // A loan of 0 or less skips the formula and returns 0.00. At a 0 rate, 12000 over 12
        // months gives 1000. The power terms go through double because decimal has no Pow.
        if (decimal.Compare(Amount, decimal.Zero) > 0)
            moon = IntRate == 0M ? Amount / NoofMonths : Convert.ToDecimal(Math.Abs(Convert.ToDouble(Amount) * Math.Pow(Convert.ToDouble(1M + IntRate), (double)NoofMonths) * Convert.ToDouble(IntRate) / (Math.Pow(Convert.ToDouble(1M + IntRate), (double)NoofMonths) - 1d)));
        return Math.Round(moon, 2);
    }

    // Got Date Span Calculate
    public static string GetDateSpanText(DateTime fromDate, DateTime toDate)
    {
        // Counts whole years, then whole months, then days by stepping toDate back while it stays
        // on or after fromDate. Example: 2020-01-15 to 2021-03-20 steps back one year to
        // 2020-03-20, two months to 2020-01-20, then five days, giving 1 Years 2 Months 5 Days. A
        // fromDate later than toDate gives all zeros.
        int y = 0;
        int m = 0;
        int d = 0;

        // Loop Calculate  year,month,day
        while (DateTime.Compare(toDate.AddYears(-1), fromDate) >= 0)
        {
            toDate = toDate.AddYears(-1);
            // Each counter is widened to long and cast back under checked, so an int overflow
            // would throw instead of wrapping.
            y = checked((int)unchecked(y + 1L));
        }

        while (DateTime.Compare(toDate.AddMonths(-1), fromDate) >= 0)
        {
            // Because toDate is replaced at each step, a day clamped by AddMonths at a month end
            // (31 March back to 28 or 29 February) keeps that smaller day for every later step.
            toDate = toDate.AddMonths(-1);
            m = checked((int)unchecked(m + 1L));
        }

        while (DateTime.Compare(toDate.AddDays(-1d), fromDate) >= 0)
        {
            toDate = toDate.AddDays(-1d);
            d = checked((int)unchecked(d + 1L));
        }

        return string.Format("{0} Years  {1} Months  {2} Days", y, m, d);
    }

    // Calculate IRR
    public static double IrrCalculate(double[] AmtArray)
    {
        if (AmtArray.Length == 0)
            AmtArray = new double[] { -100000.0, 11000.0, 11000.0, 11000.0, 11000.0, 11000.0, 11000.0, 11000.0, 11000.0, 11000.0, 11000.0 };
        // Takes the periodic internal rate of return of the cash flows from Financial.IRR,
        // starting from a 1% guess. It turns the rate into a percentage and multiplies by 12,
        // treating each element as one month. Example: a periodic IRR of 0.015 returns 1.5 × 12 =
        // 18.
        double guess = 0.01d;
        double IRR = 0.0d;

        // If Financial.IRR throws, the exception is recorded and cleared through ProjectData, IRR
        // stays 0, and the method returns 0.
        try
        {
            IRR = Financial.IRR(ref AmtArray, guess) * 100d;
        }

        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            Exception IRRerrer = ex;
            ProjectData.ClearProjectError();
        }

        return IRR * 12d;
    }

    // Calculate IRR based on month
    public static int IrrAccount(string ACCOUNT_NO, decimal IRRRATE, DateTime UPTODATE)
    {
        // Reruns an account's balance on a day-count basis. Starting from the finance amount, each
        // receipt voucher (iamt > 0, in date order) adds interest on the running balance for the
        // days since the previous date and subtracts the amount received. After the last receipt,
        // interest runs on to UPTODATE. The final balance is returned as an int; it is 0 when the
        // id matches no account row.
        var TestDt = DbConnectSqlClient.Getrecord("Select * from vaccount where  id ='@ACNO'".Replace("@ACNO", SqlText(ACCOUNT_NO)));
        int NPV;
        int NNETS;
        decimal PV;
        decimal DUE;
        DateTime DAT;
        decimal DRATE = IRRRATE;
        decimal DBALANCE = default;
        foreach (DataRow TestRow in TestDt.Rows)
        {
            // NPV is the total term in months across the three tiers. DUE starts as an even share
            // of finance + hpc + insurance over that term, but each voucher below overwrites it
            // before it is used.
            NPV = checked((int)Math.Round(Conversion.Val(TestRow["month1"].ToString()) + Conversion.Val(TestRow["month2"].ToString()) + Conversion.Val(TestRow["month3"].ToString())));
            PV = Conversions.ToDecimal(Conversion.Val(TestRow["finance"].ToString()));
            NNETS = NPV;
            // With no tier months NPV is 0 and there is no instalment to divide into.
            DUE = NPV == 0 ? 0M : Conversions.ToDecimal((Conversion.Val(TestRow["finance"].ToString()) + Conversion.Val(TestRow["hpc"].ToString()) + Conversion.Val(TestRow["insurance"].ToString())) / NPV);
            // DAT holds the date interest was last charged to, starting at the agreement date and
            // moving to each voucher date in turn.
            DAT = Conversions.ToDate(TestRow["Agdate"]);
            // The method column picks which voucher amount counts as received: 0 uses iamt, any
            // other value uses damt.
            var FMethod = Conversions.ToDecimal(Conversion.Val(TestRow["method"].ToString()).ToString());
            // IRRRATE is treated as an annual percentage and divided by 12 into a monthly rate; a
            // zero rate stays zero, so no interest accrues.
            if (decimal.Compare(IRRRATE, decimal.Zero) == 0)
            {
            }
            else
            {
                DRATE = decimal.Divide(IRRRATE, 12M);
            }

            int TII = 0;
            DBALANCE = PV;
            DataTable VchDt = DbConnectSqlClient.Getrecord("Select vdate,iamt,damt from vvoucher where acno = '" + SqlText(ACCOUNT_NO) + "' AND iamt > 0 order by vdate");
            // An account with no receipt vouchers never enters this loop, so its finance amount is
            // returned unchanged.
            foreach (DataRow vchRow in VchDt.Rows)
            {
                if (decimal.Compare(FMethod, decimal.Zero) == 0)
                    DUE = Conversions.ToDecimal(Conversion.Val(vchRow["iamt"].ToString()));
                else
                {
                    DUE = Conversions.ToDecimal(Conversion.Val(vchRow["damt"].ToString()));
                }

                int NNDAYS = checked((int)unchecked(Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, DAT, Conversions.ToDate(vchRow["vdate"]), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)));
                DAT = Conversions.ToDate(vchRow["vdate"]);
                // Interest is balance × monthly rate / 100, spread over a 30-day month, times the
                // days elapsed, rounded to whole units. Example: balance 100000, IRRRATE 24
                // (monthly 2) and 45 days give 100000 × 2 / 100 / 30 × 45 = 3000. A 5000 receipt
                // then leaves 100000 + 3000 − 5000 = 98000.
                var NNINTEREST = Math.Round(decimal.Multiply(decimal.Divide(decimal.Divide(decimal.Multiply(DBALANCE, DRATE), 100M), 30M), NNDAYS), 0);
                DBALANCE = Math.Round(decimal.Subtract(decimal.Add(DBALANCE, NNINTEREST), DUE), 0);
                TII = Convert.ToInt32(decimal.Add(TII, NNINTEREST));
                DUE = default;

                // After the last receipt, interest runs on to UPTODATE.
                if (vchRow == VchDt.Rows[VchDt.Rows.Count - 1])
                {
                    // DUE was set to zero just above, so this last step only adds interest from
                    // the final voucher date to UPTODATE.
                    NNDAYS = checked((int)unchecked(Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, DAT, UPTODATE, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)));
                    DAT = UPTODATE;
                    var NNINTEREST1 = Math.Round(decimal.Multiply(decimal.Divide(decimal.Divide(decimal.Multiply(DBALANCE, DRATE), 100M), 30M), NNDAYS), 0);
                    DBALANCE = Math.Round(decimal.Subtract(decimal.Add(DBALANCE, NNINTEREST1), DUE), 0);
                    TII = Convert.ToInt32(decimal.Add(TII, NNINTEREST1));
                }
            }
        }


        // ' Return Value
        return Convert.ToInt32(DBALANCE);
    }

    // AccountInfo Structure
    public class AccountInfo
    {
        /// <summary>
        /// Lookup by account id: set Acno, call GatherInfo, then read AcFound and the name and
        /// company fields.
        /// </summary>
        public string Acno;
        public string AcName;
        public string CompanyId;
        public string CompanyName;
        public DateTime CompanyFromDt;
        public bool AcFound;
        /// <summary>
        /// A new instance reports not found until GatherInfo finds a row.
        /// </summary>
        public AccountInfo() => AcFound = false;



        /// <summary>
        /// Needs Acno to be set; an empty Acno returns with AcFound false and runs no query.
        /// </summary>
        public void GatherInfo()
        {
            string strsql;
            // AcFound is cleared at the start of each call, so a failed lookup after a successful
            // one does not report the old result; the other fields keep their previous values.
            AcFound = false;
            if (string.IsNullOrEmpty(Acno))
                return;
            strsql = "Select account.aname, company.company,company.dtfrom,company.dtto,company.id as compid from account \r\n                         LEFT JOIN company ON company.id = account.company WHERE account.id = '" + SqlText(Acno) + "'";
            DataTable AcDt = DbConnectSqlClient.Getrecord(strsql);
            // A null table leaves AcFound false, and so does an empty one, since the loop sets it
            // only per row.
            if (AcDt is not null)
            {
                foreach (DataRow AcRow in AcDt.Rows)
                {
                    AcFound = true;
                    AcName = AcRow["aname"].ToString();
                    CompanyName = AcRow["company"].ToString();
                    CompanyId = AcRow["compid"].ToString();
                    // An account with no joined company shows a message box, then has company 1
                    // written back to the account table and to CompanyId. A lookup can therefore
                    // show a dialog and change data.
                    if (string.IsNullOrEmpty(AcRow["compid"].ToString()))
                    {
                        System.Windows.Forms.MessageBox.Show("Company Set to Default");
                        strsql = "Update account SET Company = 1 WHERE account.id = '" + SqlText(Acno) + "'";
                        DbConnectSqlClient.ExecuteQuery(strsql, "");
                        CompanyId = "1";
                    }

                    // CompanyFromDt is set only when dtfrom has a value; otherwise it keeps
                    // whatever it held before.
                    if (!string.IsNullOrEmpty(AcRow["dtfrom"].ToString()))
                        CompanyFromDt = DateTime.Parse(AcRow["dtfrom"].ToString());
                }
            }
        }
    }
    /// <summary>
    /// Per-account calculator. Callers set Acno, plus Caldate for the interest date and VchId for
    /// posting, then call EmiSheet, Diminising or SaveEmiInAccount. Results come back as a
    /// DataTable and in the public fields, which the next call overwrites.
    /// </summary>
    public class Finance
    {
        /// <summary>
        /// Voucher id that SaveEmiInAccount uses both to delete earlier postings and to read the
        /// vvoucher row it posts.
        /// </summary>
        public string VchId;
        public string Acno;
        /// <summary>
        /// Date up to which EmiSheet and Diminising run interest on unpaid rows and balances.
        /// </summary>
        public DateTime Caldate;
        /// <summary>
        /// Row colours set by SeizingColor.
        /// </summary>
        public System.Drawing.Color Bcolor;
        public System.Drawing.Color Fcolor;
        public int LoanAmt;
        public DateTime CommDt;
        /// <summary>
        /// Ins1 to Ins3 and Month1 to Month3 describe up to three tiers of instalment amount and
        /// count. EmiSheet loads them from vaccount and rescales them by the skip interval.
        /// </summary>
        public int Ins1;
        public int Month1;
        public int Ins2;
        public int Month2;
        public int Ins3;
        public int Month3;
        /// <summary>
        /// Overdue interest rate from vaccount.dueint, passed to InterestCalculation for late
        /// instalments.
        /// </summary>
        public decimal ODint;
        /// <summary>
        /// Method code: EmiSheet builds no schedule when it is 1, and SaveEmiInAccount picks its
        /// voucher template from it.
        /// </summary>
        public int Fmethod;
        /// <summary>
        /// These counters and dates are outputs of EmiSheet and are also written to vaccount;
        /// Diminising sets DueUPto and AgExpiry as well.
        /// </summary>
        public int MonthPassed;
        public int Dues;
        public int TotalDue;
        public int ReceiveEMi;
        public DateTime DueUPto;
        public DateTime AgExpiry;
        public DateTime LastReceived;
        public bool DbUpdateDues; // ' Database Update
        /// <summary>
        /// Starts with no voucher, a transparent background, black text, and all tier and counter
        /// fields at zero.
        /// </summary>
        public Finance()
        {
            VchId = "";
            Bcolor = System.Drawing.Color.Transparent;
            Fcolor = System.Drawing.Color.Black;
            Ins1 = 0;
            Month1 = 0;
            Ins2 = 0;
            Month2 = 0;
            Ins3 = 0;
            Month3 = 0;
            ODint = 0M;
            Fmethod = 0;
            MonthPassed = 0;
            Dues = 0;
            TotalDue = 0;
            ReceiveEMi = 0;
            DbUpdateDues = false;
        }



        /// <summary>
        /// Builds the full instalment schedule for Acno, lays receipts across the instalments in
        /// date order, adds overdue interest per row, then writes the totals back to vaccount. The
        /// Dues, MonthPassed, ReceiveEMi and DueUPto fields are reset here; TotalDue is reset before
        /// the due pass. With nothing due, no due-upto date is stored.
        /// </summary>
        public DataTable EmiSheet()
        {
            Dues = 0;
            MonthPassed = 0;
            ReceiveEMi = 0; // Due
            DueUPto = default;
            int L;
            // Get Data from Database
            AppDefaultSetting CDefault = new AppDefaultSetting();
            // CDefault carries the FINANCE interest settings that InterestCalculation applies to
            // every late instalment below: method, relief days, minimum days and flat addition.
            CDefault.GetDefaultSettings("FINANCE");
            var EmiDt = new DataTable();
            // Define Columns
            EmiDt.Columns.Add("SNO", typeof(int));
            // EMIAMT and EMIDATE are set only on scheduled instalments, while EMI and EMIDT are
            // set on every row. The due pass relies on this to tell scheduled instalments from
            // split and extra rows.
            EmiDt.Columns.Add("EMIAMT", typeof(int));
            EmiDt.Columns.Add("EMIDATE", typeof(DateTime));
            EmiDt.Columns.Add("EMIDT1", typeof(DateTime));
            EmiDt.Columns.Add("ReceiveEMI", typeof(int));
            EmiDt.Columns.Add("ReceiveDT", typeof(DateTime));
            EmiDt.Columns.Add("IPaid", typeof(int));
            EmiDt.Columns.Add("Days", typeof(int));
            EmiDt.Columns.Add("Dueint", typeof(int));
            EmiDt.Columns.Add("Onint", typeof(int));
            EmiDt.Columns.Add("ReceiveInt", typeof(int));
            EmiDt.Columns.Add("Mode", typeof(string));
            EmiDt.Columns.Add("Vchno", typeof(string));
            // SNO1 is the sort key: split remainders reuse their instalment's SNO1 so they sort
            // beside it.
            EmiDt.Columns.Add("SNO1", typeof(int));
            EmiDt.Columns.Add("EMI", typeof(int));
            EmiDt.Columns.Add("EMIDT", typeof(DateTime));
            EmiDt.Columns.Add("FContinue", typeof(string));
            EmiDt.Columns.Add("AClose", typeof(int));
            EmiDt.Columns.Add("Seizing", typeof(int));
            EmiDt.Columns.Add("Chqno", typeof(string));
            int Skip = 0;
            DateTime StartDt;
            DataTable FinDt;
            DataRow[] ftFilter;
            string VNoId;
            string mmode;
            int mint;
            string cheq0;
            // mDays is shared by the receipt pass, where it is still 0, and the interest pass,
            // where it holds the days late.
            int mDays = 0;
            // An empty Acno returns the empty table without touching the database.
            if (string.IsNullOrEmpty(Acno))
                return EmiDt;
            // get Account Data from Account Table
            FinDt = DbConnectSqlClient.Getrecord("SELECT finance,method,dueint,commance,ins1,month1,ins2,month2,ins3,month3,Dues,skipmnt FROM vaccount " + " WHERE vaccount.id = '" + SqlText(Acno) + "'");
            // When no row matches, the tier and rate fields keep the values they had before this
            // call.
            foreach (DataRow finRow in FinDt.Rows)
            {
                CommDt = DateTime.Parse(finRow["commance"].ToString());
                // AgExpiry and LastReceived start at the commencement date and only move later in
                // the due pass, so each ends at the latest date seen and never before CommDt.
                AgExpiry = CommDt; // 09/08/2021
                LastReceived = CommDt; // Last Received date intilaize
                Skip = checked((int)Math.Round(Conversion.Val(finRow["skipmnt"].ToString())));
                Ins1 = checked((int)Math.Round(Conversion.Val(finRow["ins1"].ToString())));
                Month1 = checked((int)Math.Round(Conversion.Val(finRow["Month1"].ToString())));
                Ins2 = checked((int)Math.Round(Conversion.Val(finRow["ins2"].ToString())));
                Month2 = checked((int)Math.Round(Conversion.Val(finRow["Month2"].ToString())));
                Ins3 = checked((int)Math.Round(Conversion.Val(finRow["ins3"].ToString())));
                Month3 = checked((int)Math.Round(Conversion.Val(finRow["Month3"].ToString())));
                ODint = Conversions.ToDecimal(Conversion.Val(finRow["dueint"].ToString()));
                Fmethod = checked((int)Math.Round(Conversion.Val(finRow["method"].ToString())));
                LoanAmt = checked((int)Math.Round(Conversion.Val(finRow["finance"].ToString())));
            }
            // Get Skip Data
            if (Skip == 0)
                Skip = 1;
            // Skip is the number of months between instalments: each instalment grows Skip-fold
            // and the count shrinks by the same factor. Example: ins1 2000 for 12 months with
            // skipmnt 3 becomes Ins1 6000 for 4 instalments three months apart. Math.Round rounds
            // halves to even, so 5 months at Skip 2 becomes 2.
            if (Ins1 > 0)
                Ins1 = checked(Ins1 * Skip);
            if (Ins2 > 0)
                Ins2 = checked(Ins2 * Skip);
            if (Ins3 > 0)
                Ins3 = checked(Ins3 * Skip);
            if (Month1 > 0)
                Month1 = checked((int)Math.Round(Month1 / (double)Skip));
            if (Month2 > 0)
                Month2 = checked((int)Math.Round(Month2 / (double)Skip));
            if (Month3 > 0)
                Month3 = checked((int)Math.Round(Month3 / (double)Skip));

            // ' if Skipmnth is Done
            StartDt = CommDt.AddMonths(checked(Skip * -1));
            // StartDt was set one interval before CommDt, so the first AddMonths(Skip) in the tier
            // loops puts the first instalment on the commencement date. Fmethod 1 returns here
            // with the empty schedule and leaves vaccount unchanged.
            if (Fmethod == 1)
            {
                return EmiDt;
            } // ---- No EMI Calculation


            // ' EMI Calculation
            if (Month1 > 0 & Ins1 > 0)
            {
                // The tiers share one date sequence: StartDt is not reset between them, so tier
                // two starts one interval after tier one's last instalment.
                int loopTo = checked(Month1 - 1);
                for (L = 0; L <= loopTo; L = checked(L + 1))
                {
                    DataRow DtArow = EmiDt.NewRow();
                    // SNO and SNO1 count from 1 across the tiers; tier two adds Month1 and tier
                    // three adds Month1 + Month2.
                    DtArow["SNO1"] = checked(L + 1);
                    DtArow["SNO"] = checked(L + 1);
                    DtArow["EMIAMT"] = Ins1;
                    DtArow["EMI"] = Ins1;
                    StartDt = StartDt.AddMonths(Skip);
                    DtArow["EMIDT"] = StartDt;
                    DtArow["EMIDT1"] = StartDt;
                    DtArow["EMIDATE"] = StartDt;
                    // Days and Dueint start at 0 so the later passes can read them even for rows
                    // that are never late.
                    DtArow["Days"] = 0;
                    DtArow["Dueint"] = 0;
                    EmiDt.Rows.Add(DtArow);
                }
            }

            // & on bools evaluates both sides; a tier is built only when both its count and its
            // amount are positive.
            if (Month2 > 0 & Ins2 > 0)
            {
                var loopTo1 = checked(Month2 - 1);
                for (L = 0; L <= loopTo1; L = checked(L + 1))
                {
                    DataRow DtArow = EmiDt.NewRow();
                    DtArow["SNO1"] = checked(L + 1 + Month1);
                    DtArow["SNO"] = checked(L + 1 + Month1);
                    DtArow["EMIAMT"] = Ins2;
                    DtArow["EMI"] = Ins2;
                    StartDt = StartDt.AddMonths(Skip);
                    DtArow["EMIDT"] = StartDt;
                    DtArow["EMIDT1"] = StartDt;
                    DtArow["EMIDATE"] = StartDt;
                    DtArow["Days"] = 0;
                    DtArow["Dueint"] = 0;
                    EmiDt.Rows.Add(DtArow);
                }
            }

            if (Month3 > 0 & Ins3 > 0)
            {
                var loopTo2 = checked(Month3 - 1);
                for (L = 0; L <= loopTo2; L = checked(L + 1))
                {
                    DataRow DtArow = EmiDt.NewRow();
                    DtArow["SNO1"] = checked(L + 1 + Month1 + Month2);
                    DtArow["SNO"] = checked(L + 1 + Month1 + Month2);
                    DtArow["EMIAMT"] = Ins3;
                    DtArow["EMI"] = Ins3;
                    StartDt = StartDt.AddMonths(Skip);
                    DtArow["EMIDT"] = StartDt;
                    DtArow["EMIDT1"] = StartDt;
                    DtArow["EMIDATE"] = StartDt;
                    DtArow["Days"] = 0;
                    DtArow["Dueint"] = 0;
                    EmiDt.Rows.Add(DtArow);
                }
            }

            // Each fcontinue record defers the schedule. Every instalment on or after its emidt
            // moves cmonth months later, and the first moved row is tagged cN in FContinue,
            // comma-joined when several records hit one row. Records apply in emidt order, so
            // later ones see dates already moved. Example: cmonth 2 at 2021-05-01 on monthly dates
            // moves May to July and June to August, tagging the July row c2.
            DataTable Dt = DbConnectSqlClient.Getrecord("SELECT Id,cdate,acno,cmonth,emidt FROM fcontinue " + " WHERE fcontinue.acno = '" + SqlText(Acno) + "' ORDER BY emidt");
            if (Dt.Columns.Count > 0)
            {
                foreach (DataRow VRow in Dt.Rows)
                {
                    var EmiCDt = DateTime.Parse(VRow["emidt"].ToString());
                    double MMonths = Conversion.Val(VRow["cmonth"].ToString());
                    bool NC = true;
                    foreach (DataRow Erow in EmiDt.Rows)
                    {
                        // EmiCDt takes each matched row's original date, and the rows are in date
                        // order, so every following row also passes the test and moves.
                        if (Operators.ConditionalCompareObjectGreaterEqual(Erow["EMIDT"], EmiCDt, false))
                        {
                            EmiCDt = Conversions.ToDate(Erow["EMIDT"]);
                            Erow["EMIDT"] = EmiCDt.AddMonths(checked((int)Math.Round(MMonths)));
                            Erow["EMIDT1"] = EmiCDt.AddMonths(checked((int)Math.Round(MMonths)));
                            Erow["EMIDATE"] = EmiCDt.AddMonths(checked((int)Math.Round(MMonths)));
                            if (NC)
                            {
                                if (!string.IsNullOrEmpty(Erow["FCONTINUE"].ToString()))
                                    Erow["FCONTINUE"] = Operators.AddObject(Erow["FCONTINUE"], ",c" + MMonths.ToString());
                                else
                                {
                                    Erow["FCONTINUE"] = Operators.AddObject(Erow["FCONTINUE"], "c" + MMonths.ToString());
                                }

                                NC = false;
                            }
                        }
                    }
                }
            }

            // ' Voucher All Shorting ID and Vdate  -------------- Get and Calculte Data from Voucher
            //  09/09/2021 Seize Voucher
            var VchDt = DbConnectSqlClient.Getrecord("SELECT vvoucher.id ,vvoucher.vdate ,	account.aname as mode,vvoucher.acno,vvoucher.iamt,dueint ," +
                                                       "note,chqno ,ipaid,vchtype,vvoucher.aclose,vvoucher.seizing,\r\n                                    vvoucher.edate,vvoucher.userid FROM vvoucher LEFT JOIN account ON account.id = vvoucher.mode\r\n                                    WHERE acno = '" + SqlText(Acno) + "' AND ISNULL(vchtype,0) = 0 AND ISNULL(BOUNCE,0) = 0 ORDER BY vdate  , IPAID DESC");
            // Read Voucher DataTable
            var mNosts = 1;
            // Receipts are matched to instalments in order. The vouchers come sorted by vdate then
            // ipaid descending, with bounced vouchers and non-zero vchtype left out, and mode
            // holds the joined account name. mNosts is the SNO1 of the next instalment to fill,
            // mint the amount still owed on it, and FContinued marks that the last receipt only
            // part-paid it.
            mint = 0;
            bool FContinued = false;
            if (VchDt.Columns.Count > 0)
            {
                foreach (DataRow VchRow in VchDt.Rows)
                {
                    int AClose;
                    int mIamt;
                    DateTime mVdate;
                    var RPaid = checked((int)Math.Round(Conversion.Val(VchRow["ipaid"].ToString())));
                    var mDueint = checked((int)Math.Round(Conversion.Val(VchRow["dueint"].ToString())));
                    var Seizing = checked((int)Math.Round(Conversion.Val(VchRow["seizing"].ToString())));
                    VNoId = VchRow["id"].ToString();
                    mmode = VchRow["mode"].ToString();
                    cheq0 = VchRow["chqno"].ToString();
                    AClose = checked((int)Math.Round(Conversion.Val(VchRow["aclose"].ToString())));
                    mIamt = checked((int)Math.Round(Conversion.Val(VchRow["iamt"].ToString())));
                    mVdate = DateTime.Parse(VchRow["vdate"].ToString());
                    // Only instalment receipts (iamt > 0) are spread over the schedule; a voucher
                    // with no instalment but some dueint goes to the branch below.
                    if (Conversion.Val(VchRow["iamt"].ToString()) > 0.0 & Conversion.Val(VchRow["vchtype"].ToString()) == 0.0)
                    {
                        // ' Shoring EMI Baseed on Mnths and Ins
                        while (mIamt > 0)
                        {
                            // ' print All
                            if (!FContinued)
                                ftFilter = EmiDt.Select("SNO1 = '" + Conversions.ToString(mNosts) + "'");
                            else
                            {
                                // After a part payment the next receipt must land on the remainder
                                // row. It shares SNO1 with the part-paid row, so it is picked out
                                // by an EMI equal to the amount still owed.
                                ftFilter = EmiDt.Select("SNO1 = '" + Conversions.ToString(mNosts) + "' AND EMI = " + mint.ToString());
                            }

                            if (ftFilter.Length > 0)
                            {
                                // mint takes the row's EMI and StartDt its due date, which the
                                // part-payment branch uses to date the remainder.
                                mint = checked((int)Math.Round(Conversion.Val(ftFilter[0]["EMI"].ToString())));
                                StartDt = Conversions.ToDate(ftFilter[0]["EMIDT"]);
                                // There are three cases. An exact payment closes the instalment; a
                                // larger one closes it and loops with the surplus to the next
                                // SNO1; a smaller one records what was paid and adds a remainder
                                // row.
                                if (mint == mIamt)
                                {
                                    ftFilter[0]["ReceiveEMI"] = mIamt;
                                    ftFilter[0]["ReceiveDT"] = mVdate.ToString("yyyy-MM-dd");
                                    ftFilter[0]["Ipaid"] = RPaid;
                                    ftFilter[0]["aclose"] = AClose;
                                    ftFilter[0]["Seizing"] = Seizing;
                                    ftFilter[0]["Mode"] = mmode;
                                    ftFilter[0]["vchno"] = VNoId;
                                    ftFilter[0]["ReceiveInt"] = mDueint;
                                    ftFilter[0]["Chqno"] = cheq0;
                                    // Receipt interest and voucher details go on the first row the
                                    // voucher touches; mDueint is then zeroed so a surplus carried
                                    // to later instalments does not repeat it.
                                    mDueint = checked(mDueint - mDueint);
                                    mNosts = checked(mNosts + 1);
                                    mIamt = checked(mIamt - mIamt);
                                    FContinued = false;
                                }
                                else if (mint < mIamt)
                                {
                                    // ReceiveEMI records the full EMI, and the surplus mIamt − EMI
                                    // carries to the next instalment. Example: EMI 5000 and a
                                    // 12000 receipt fill two instalments and leave 2000 for the
                                    // third.
                                    ftFilter[0]["ReceiveEMI"] = ftFilter[0]["EMI"];
                                    ftFilter[0]["ReceiveDT"] = mVdate.ToString("yyyy-MM-dd");
                                    ftFilter[0]["Ipaid"] = RPaid;
                                    ftFilter[0]["aclose"] = AClose == 0 ? 0 : AClose;
                                    ftFilter[0]["Seizing"] = Seizing;
                                    ftFilter[0]["Mode"] = mmode;
                                    ftFilter[0]["vchno"] = VNoId;
                                    ftFilter[0]["ReceiveInt"] = mDueint;
                                    ftFilter[0]["Chqno"] = cheq0;
                                    mDueint = checked(mDueint - mDueint);
                                    mNosts = checked(mNosts + 1);
                                    mIamt = Conversions.ToInteger(Operators.SubtractObject(mIamt, ftFilter[0]["EMI"]));
                                    FContinued = false;
                                }
                                else if (mint > mIamt)
                                {
                                    // Example: EMI 5000 and a 3000 receipt record 3000 here and
                                    // add a row with the same SNO1 and EMI 2000. mNosts does not
                                    // advance, so the next receipt goes to that 2000 row.
                                    ftFilter[0]["ReceiveEMI"] = mIamt;
                                    ftFilter[0]["ReceiveDT"] = mVdate.ToString("yyyy-MM-dd");
                                    ftFilter[0]["Ipaid"] = RPaid;
                                    ftFilter[0]["aclose"] = AClose == 0 ? 0 : AClose;
                                    ftFilter[0]["Seizing"] = Seizing;
                                    ftFilter[0]["Mode"] = mmode;
                                    ftFilter[0]["vchno"] = VNoId;
                                    ftFilter[0]["ReceiveInt"] = mDueint;
                                    ftFilter[0]["Chqno"] = cheq0;
                                    mDueint = checked(mDueint - mDueint);
                                    DataRow newDta = EmiDt.NewRow();
                                    newDta["SNO1"] = mNosts;
                                    mint = checked(mint - mIamt);
                                    newDta["EMI"] = mint;
                                    // The remainder falls due from the receipt date when the
                                    // payment was late, otherwise from the original due date;
                                    // EMIDT1 always keeps the original date.
                                    if (Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, StartDt, mVdate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0L)
                                    {
                                        newDta["EMIDT"] = mVdate.ToString("yyyy-MM-dd");
                                        newDta["EMIDT1"] = StartDt.ToString("yyyy-MM-dd");
                                    }
                                    else
                                    {
                                        newDta["EMIDT"] = StartDt.ToString("yyyy-MM-dd");
                                        newDta["EMIDT1"] = StartDt.ToString("yyyy-MM-dd");
                                    }

                                    newDta["Ipaid"] = 0;
                                    if (!(mDays > 0))
                                    {
                                        newDta["Days"] = 0;
                                        newDta["Dueint"] = 0;
                                    }

                                    EmiDt.Rows.Add(newDta);

                                    mIamt = checked(mIamt - mIamt);
                                    FContinued = true;
                                }
                            }
                            else
                            {
                                // No row matched, for example once the last instalment is filled.
                                // The rest of the receipt becomes an extra row with EMI 0 and SNO1
                                // one past mNosts, so it sorts after the instalment. mNosts does
                                // not advance, so each further surplus gets the same SNO1.
                                DataRow ExtraRow = EmiDt.NewRow();
                                ExtraRow["SNO1"] = checked(mNosts + 1);
                                ExtraRow["ReceiveEMI"] = mIamt;
                                ExtraRow["ReceiveDT"] = mVdate.ToString("yyyy-MM-dd");
                                ExtraRow["Ipaid"] = RPaid;
                                ExtraRow["aclose"] = AClose == 0 ? 0 : AClose;
                                ExtraRow["Seizing"] = Seizing;
                                ExtraRow["Mode"] = mmode;
                                ExtraRow["vchno"] = VNoId;
                                ExtraRow["ReceiveInt"] = mDueint;
                                ExtraRow["Chqno"] = cheq0;
                                ExtraRow["EMI"] = 0;
                                ExtraRow["EMIDT"] = mVdate.ToString("yyyy-MM-dd");
                                ExtraRow["EMIDT1"] = mVdate.ToString("yyyy-MM-dd");
                                ExtraRow["Ipaid"] = 0;
                                ExtraRow["Days"] = 0;
                                ExtraRow["Dueint"] = 0;
                                EmiDt.Rows.Add(ExtraRow);
                                mIamt = 0;
                            }
                        }
                    }
                    else if (Conversion.Val(VchRow["DUEINT"].ToString()) > 0.0 & Conversion.Val(VchRow["vchtype"].ToString()) == 0.0)
                    {
                        // 09/08/2021                    
                        // ' Updated Receive Int => dueint
                        DataRow ExtraRow = EmiDt.NewRow();
                        // An interest-only voucher gets SNO1 one less than mNosts, the last
                        // instalment filled, so after sorting it sits beside that instalment. Its
                        // ReceiveEMI is this voucher's iamt, which is never positive on this
                        // branch.
                        ExtraRow["SNO1"] = checked(mNosts - 1);
                        ExtraRow["ReceiveEMI"] = mIamt;
                        ExtraRow["ReceiveDT"] = mVdate.ToString("yyyy-MM-dd");
                        ExtraRow["Ipaid"] = RPaid;
                        ExtraRow["aclose"] = AClose == 0 ? 0 : AClose;
                        ExtraRow["Seizing"] = Seizing;
                        ExtraRow["Mode"] = mmode;
                        ExtraRow["vchno"] = VNoId;
                        ExtraRow["ReceiveInt"] = mDueint;
                        ExtraRow["Chqno"] = cheq0;
                        ExtraRow["EMI"] = 0;
                        ExtraRow["EMIDT"] = mVdate.ToString("yyyy-MM-dd");
                        ExtraRow["EMIDT1"] = mVdate.ToString("yyyy-MM-dd");
                        ExtraRow["Ipaid"] = 0;
                        ExtraRow["Days"] = 0;
                        ExtraRow["Dueint"] = 0;
                        EmiDt.Rows.Add(ExtraRow);
                        mIamt = 0;
                    }
                }
            }

            // DSort ends as the index of the last sorted row whose IPAID is positive; −1 means
            // there is none.
            var DSort = -1;
            // Sorting by SNO1 places split and extra rows beside their instalments; ToTable
            // returns a new table in that order, and the loops below work on it.
            EmiDt.DefaultView.Sort = "SNO1 ASC";
            EmiDt = EmiDt.DefaultView.ToTable();
            // ' Calculate Interest and Due
            foreach (DataRow emRow in EmiDt.Rows)
            {
                // Each row's lateness runs from its due date to its receipt date, or to Caldate
                // when nothing was received on it. Interest is charged on the row's EMI, so a paid
                // row is charged for how late it was paid and an open remainder row for how long
                // it has waited.
                DateTime EDt = Conversions.ToDate(emRow["EmiDt"]);
                DateTime RDt = Caldate;
                int mEmi = checked((int)Math.Round(Conversion.Val(emRow["Emi"].ToString())));
                int mrEmi = checked((int)Math.Round(Conversion.Val(emRow["ReceiveEmi"].ToString())));
                if (mrEmi > 0)
                    RDt = Conversions.ToDate(emRow["ReceiveDt"]);
                mDays = checked((int)Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, EDt, RDt, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1));
                if (mDays > 0)
                {
                    emRow["Days"] = mDays;
                    // InterestCalculation takes EDt by reference and may move it; EDt is local to
                    // this row, so nothing else sees the change.
                    emRow["Dueint"] = InterestCalculation(mEmi, ODint, ref EDt, RDt, CDefault);
                }
                // Receive Int

                if (!string.IsNullOrEmpty(emRow["ReceiveDt"].ToString()) & Conversion.Val(emRow["Dueint"].ToString()) > 0.0 & Conversion.Val(emRow["IPAID"].ToString()) == 0.0)
                {
                    //            '09/08/2021   Receive Int
                    var RSDt = Conversions.ToDate(emRow["ReceiveDt"]);
                    // Onint charges interest on the overdue interest itself, from the receipt date
                    // to Caldate. It applies only to rows received without interest marked paid
                    // (IPAID 0).
                    mDays = checked((int)Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, RSDt, Caldate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1));
                    if (mDays > 0)
                        emRow["Onint"] = InterestCalculation(checked((int)Math.Round(Conversion.Val(emRow["Dueint"].ToString()))), ODint, ref RSDt, Caldate, CDefault);
                }
                // Record Voucher Upto Date
                if (Conversion.Val(emRow["IPAID"].ToString()) > 0.0)
                    DSort = EmiDt.Rows.IndexOf(emRow);
            }

            // 'Due Calculation
            TotalDue = 0;
            foreach (DataRow EmiDueRow in EmiDt.Rows)
            {
                // Every row up to the last one with interest paid has its interest figures
                // cleared, so interest shows only after the latest interest settlement.
                if (EmiDt.Rows.IndexOf(EmiDueRow) <= DSort)
                {
                    EmiDueRow["Dueint"] = 0;
                    EmiDueRow["Onint"] = 0;
                    EmiDueRow["Days"] = 0;
                    EmiDueRow["ReceiveInt"] = 0;
                }

                // MonthPassed counts scheduled instalments (EMIAMT > 0) whose EMIDT is before now;
                // this pass compares with DateTime.Now, not Caldate.
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectLess(EmiDueRow["EMIDT"], DateTime.Now, false), Conversion.Val(EmiDueRow["EMIAMT"].ToString()) > 0.0)))
                    MonthPassed = checked(MonthPassed + 1);
                if (!string.IsNullOrEmpty(EmiDueRow["EMIDATE"].ToString()))
                {
                    // Dues counts scheduled instalments past due with nothing received. The rows
                    // are in SNO1 order, so DueUPto ends at the latest such date.
                    if (DateTime.Compare(DateTime.Parse(EmiDueRow["EMIDATE"].ToString()), DateTime.Now) < 0 & Conversion.Val(EmiDueRow["ReceiveEMI"].ToString()) == 0.0)
                    {
                        Dues = checked(Dues + 1);
                        DueUPto = Conversions.ToDate(EmiDueRow["EMIDATE"]);
                    }
                }

                // TotalDue sums the EMI of every unpaid row past due, so a part payment's
                // remainder row adds its outstanding amount even though it does not count in Dues.
                // Example: a 2000 remainder and two untouched 5000 instalments past due give
                // TotalDue 12000 and Dues 2.
                if (DateTime.Compare(DateTime.Parse(EmiDueRow["EMIDT"].ToString()), DateTime.Now) < 0 & Conversion.Val(EmiDueRow["EMI"].ToString()) > 0.0 & Conversion.Val(EmiDueRow["ReceiveEMI"].ToString()) == 0.0)
                {
                    TotalDue = checked((int)Math.Round(TotalDue + Conversion.Val(EmiDueRow["EMI"].ToString())));
                }

                if (EmiDueRow["ReceiveDT"].ToString().Length > 0)
                {
                    if (DateTime.Compare(LastReceived, DateTime.Parse(EmiDueRow["ReceiveDT"].ToString())) < 0)
                        LastReceived = DateTime.Parse(EmiDueRow["ReceiveDT"].ToString());
                }

                // ReceiveEMi totals every amount received across all rows, extra rows included.
                ReceiveEMi = checked((int)Math.Round(ReceiveEMi + Conversion.Val(EmiDueRow["ReceiveEMI"].ToString())));
                if (EmiDueRow["EMIDATE"].ToString().Length > 0)
                {
                    if (DateTime.Compare(AgExpiry, DateTime.Parse(EmiDueRow["EMIDATE"].ToString())) < 0)
                        AgExpiry = DateTime.Parse(EmiDueRow["EMIDATE"].ToString());
                }
            }

            // ' Check month passed but not done first due date
            if (DateTime.Compare(DueUPto, DateTime.Now) < 0)
                MonthPassed = checked(MonthPassed + 1);
            // ' Display Calculation
            EmiDt.DefaultView.Sort = "SNO1 ASC";
            // EmiDt was already sorted by SNO1, so this second sort returns a fresh copy in the
            // same order.
            EmiDt = EmiDt.DefaultView.ToTable();
            // ' Update Database
            var UpStr = "UPDATE vaccount SET totaldue=@totaldue,lastreceived = '@lastreceived', monthpassed = @monthpassed, dues=@dues,receivedamt=@receivedamt," + "dueupto='@dueupto', agexpiry='@agexpiry' WHERE vaccount.id = '" + SqlText(Acno) + "'";
            // DueUPto is either unset or a date before now, so the check above always adds one;
            // writing MonthPassed - 1 here stores the count from the due loop.
            UpStr = UpStr.Replace("@monthpassed", checked(MonthPassed - 1).ToString());
            UpStr = UpStr.Replace("@dues", Dues.ToString());
            UpStr = UpStr.Replace("@totaldue", TotalDue.ToString());
            UpStr = UpStr.Replace("@receivedamt", ReceiveEMi.ToString());
            // The quotes are part of the search text, so a missing due date writes a bare SQL NULL
            // while a real date goes in quoted.
            UpStr = UpStr.Replace("'@dueupto'", DueUPto == default ? "NULL" : "'" + DueUPto.ToString("yyyy-MM-dd") + "'");
            UpStr = UpStr.Replace("@agexpiry", AgExpiry.ToString("yyyy-MM-dd"));
            UpStr = UpStr.Replace("@lastreceived", LastReceived.ToString("yyyy-MM-dd"));
            // Every call that reaches here writes back, so building a schedule also updates
            // vaccount.
            DbConnectSqlClient.ExecuteQuery(UpStr, "");
            return EmiDt;
        }


        // ' this function post transaction and save in vouhcer (Account Updation)
        public void SaveEmiInAccount()
        {

            // Posting replaces earlier entries. Voucher rows with sno equal to VchId and the
            // seizing row with that ID are deleted first, then the vvoucher row is posted again.
            string strsql = "DELETE FROM voucher where sno = '@VchID' ;  DELETE FROM SEIZING WHERE ID = '@VchID'";
            strsql = strsql.Replace("@VchID", SqlText(VchId));
            DbConnectSqlClient.ExecuteQuery(strsql, "");
            // Fmethod chooses the template. For 2, the values filled for d_name and c_name land in
            // each other's columns and vchtype is fixed as Payment. Any other method posts d_name
            // and c_name straight and takes vchtype from each entry.
            string QstrSql;
            // check Fmethod
            if (Fmethod == 2) // HP Method
                QstrSql = "INSERT INTO voucher (sno,vchno,v_date,c_name ,d_name ,amount ,narration ,	what ,chqno ,bank ,	vchtype, vchid ,edate , userid) VALUES ('@sno','@vchno','@v_date','@d_name' ,'@c_name' , @amount ,'@narration' ,'' ,'@chqno' ,'@bank' ,'Payment', @vchid ,'@edate' , '@userid') ; \r\n";
            else if (Fmethod == 0 | Fmethod == 1) // Non HP Method
                QstrSql = "INSERT INTO voucher (sno,vchno,v_date,d_name ,c_name ,amount ,narration ,	what ,chqno ,bank ,	vchtype, vchid ,edate , userid) VALUES ('@sno','@vchno','@v_date','@d_name' ,'@c_name' , @amount ,'@narration' ,'' ,'@chqno' ,'@bank' ,'@vchtype', @vchid ,'@edate' , '@userid') ; \r\n";
            else
            {
                QstrSql = "INSERT INTO voucher (sno,vchno,v_date,d_name ,c_name ,amount ,narration ,	what ,chqno ,bank ,	vchtype, vchid ,edate , userid) VALUES ('@sno','@vchno','@v_date','@d_name' ,'@c_name' , @amount ,'@narration' ,'' ,'@chqno' ,'@bank' ,'@vchtype', @vchid ,'@edate' , '@userid') ; \r\n";
            }

            string Qstr;
            string Estr;
            string MstrSQL = "";
            // 19/07/2021
            string IntName = "2D" + Conversions.ToString(DataAccess.Companyid);
            string FIRName = "4D" + Conversions.ToString(DataAccess.Companyid);
            // The vvoucher row is read only when its date is on or after the start date of the
            // company linked to its account. An earlier voucher matches nothing, so after the
            // deletes above nothing is posted.
            var Vdt = DbConnectSqlClient.Getrecord("select vvoucher.* from vvoucher " + " LEFT JOIN account ON vvoucher.acno = account.id LEFT JOIN company ON account.company = company.id " + " where vvoucher.vdate >= company.dtfrom AND " + "vvoucher.id = '" + SqlText(VchId) + "'");
            foreach (DataRow vRow in Vdt.Rows)
            {
                // Qstr fills the fields common to every entry for this voucher; each entry below
                // copies it and fills in the names, amount, type and vchid.
                Qstr = QstrSql;
                Qstr = Qstr.Replace("@sno", SqlText(vRow["id"].ToString()));
                Qstr = Qstr.Replace("@vchno", SqlText(vRow["vchno"].ToString()));
                Qstr = Qstr.Replace("@v_date", DateTime.Parse(vRow["vdate"].ToString()).ToString("yyyy/MM/dd"));
                Qstr = Qstr.Replace("@narration", SqlText(vRow["note"].ToString()));
                Qstr = Qstr.Replace("@chqno", SqlText(vRow["chqno"].ToString()));
                Qstr = Qstr.Replace("@bank", "");
                Qstr = Qstr.Replace("@edate", DateTime.Parse(vRow["edate"].ToString()).ToString("yyyy/MM/dd"));
                Qstr = Qstr.Replace("@userid", SqlText(vRow["userid"].ToString()));
                bool BCharge = false;
                // Bounce and aclose go through Convert.ToBoolean, which accepts only True or False
                // text, so other column text such as 1 makes it throw.
                if (!string.IsNullOrEmpty(vRow["Bounce"].ToString()))
                    BCharge = Convert.ToBoolean(vRow["Bounce"].ToString());
                bool aClose = false;
                if (!string.IsNullOrEmpty(vRow["aclose"].ToString()))
                    aClose = Convert.ToBoolean(vRow["aclose"].ToString());
                if (!BCharge)
                {
                    // Each positive amount column adds one INSERT. iamt, damt and hamt each add a
                    // Receipt with the account in c_name and mode in d_name.
                    if (Conversion.Val(vRow["iamt"].ToString()) > 0.0)
                    {
                        Estr = Qstr;
                        Estr = Estr.Replace("@c_name", SqlText(vRow["acno"].ToString()));
                        Estr = Estr.Replace("@d_name", SqlText(vRow["mode"].ToString()));
                        Estr = Estr.Replace("@amount", vRow["iamt"].ToString());
                        Estr = Estr.Replace("@vchtype", "Receipt");
                        Estr = Estr.Replace("@vchid", "10");
                        MstrSQL += Estr;
                    }

                    if (Conversion.Val(vRow["damt"].ToString()) > 0.0)
                    {
                        Estr = Qstr;
                        Estr = Estr.Replace("@c_name", SqlText(vRow["acno"].ToString()));
                        Estr = Estr.Replace("@d_name", SqlText(vRow["mode"].ToString()));
                        Estr = Estr.Replace("@amount", vRow["damt"].ToString());
                        Estr = Estr.Replace("@vchtype", "Receipt");
                        Estr = Estr.Replace("@vchid", "10");
                        MstrSQL += Estr;
                    }

                    if (Conversion.Val(vRow["hamt"].ToString()) > 0.0)
                    {
                        Estr = Qstr;
                        Estr = Estr.Replace("@c_name", SqlText(vRow["acno"].ToString()));
                        Estr = Estr.Replace("@d_name", SqlText(vRow["mode"].ToString()));
                        Estr = Estr.Replace("@amount", vRow["hamt"].ToString());
                        Estr = Estr.Replace("@vchtype", "Receipt");
                        Estr = Estr.Replace("@vchid", "10");
                        MstrSQL += Estr;
                    }

                    // hlastamt and dlastamt turn the sides round: the account goes in d_name and a
                    // company ledger code in c_name, as a Journal.
                    if (Conversion.Val(vRow["hlastamt"].ToString()) > 0.0)
                    {
                        Estr = Qstr;
                        Estr = Estr.Replace("@c_name", "12D" + DataAccess.Companyid.ToString());
                        Estr = Estr.Replace("@d_name", SqlText(vRow["acno"].ToString()));
                        Estr = Estr.Replace("@amount", vRow["hlastamt"].ToString());
                        Estr = Estr.Replace("@vchtype", "Journal");
                        Estr = Estr.Replace("@vchid", "10");
                        MstrSQL += Estr;
                    }

                    if (Conversion.Val(vRow["dlastamt"].ToString()) > 0.0)
                    {
                        Estr = Qstr;
                        Estr = Estr.Replace("@c_name", IntName);
                        Estr = Estr.Replace("@d_name", SqlText(vRow["acno"].ToString()));
                        Estr = Estr.Replace("@amount", vRow["dlastamt"].ToString());
                        Estr = Estr.Replace("@vchtype", "Journal");
                        Estr = Estr.Replace("@vchid", "10");
                        MstrSQL += Estr;
                    }

                    // phamt also turns the receipt layout round, with the account in d_name and
                    // mode in c_name, posted as a Payment with vchid 12.
                    if (Conversion.Val(vRow["phamt"].ToString()) > 0.0)
                    {
                        Estr = Qstr;
                        Estr = Estr.Replace("@d_name", SqlText(vRow["acno"].ToString()));
                        Estr = Estr.Replace("@c_name", SqlText(vRow["mode"].ToString()));
                        Estr = Estr.Replace("@amount", vRow["phamt"].ToString());
                        Estr = Estr.Replace("@vchtype", "Payment");
                        Estr = Estr.Replace("@vchid", "12");
                        MstrSQL += Estr;
                    }

                    // dueint posts a Receipt with FIRName in c_name and mode in d_name.
                    if (Conversion.Val(vRow["dueint"].ToString()) > 0.0 & !string.IsNullOrEmpty(FIRName)) // Charge Int Name
                    {
                        Estr = Qstr;
                        Estr = Estr.Replace("@c_name", FIRName);
                        Estr = Estr.Replace("@d_name", SqlText(vRow["mode"].ToString()));
                        Estr = Estr.Replace("@amount", vRow["dueint"].ToString());
                        Estr = Estr.Replace("@vchtype", "Receipt");
                        Estr = Estr.Replace("@vchid", "10");
                        MstrSQL += Estr;
                    }

                    // rhpa posts only when DataAccess.CompanyAutoHPBlock is set or the voucher has
                    // aclose true; otherwise it is left out of this posting.
                    if (!string.IsNullOrEmpty(IntName) & Conversion.Val(vRow["rhpa"].ToString()) > 0.0)
                    {
                        if (DataAccess.CompanyAutoHPBlock) // this is take from Company Auto HP Block while Voucher Creation 06/09/2021
                        {
                            Estr = Qstr;
                            Estr = Estr.Replace("@c_name", IntName);
                            Estr = Estr.Replace("@d_name", SqlText(vRow["acno"].ToString()));
                            Estr = Estr.Replace("@amount", vRow["rhpa"].ToString());
                            Estr = Estr.Replace("@vchtype", "Journal");
                            Estr = Estr.Replace("@vchid", "10");
                            MstrSQL += Estr;
                        } // ' When User Dec Completed
                        else if (aClose)
                        {
                            Estr = Qstr;
                            Estr = Estr.Replace("@c_name", IntName);
                            Estr = Estr.Replace("@d_name", SqlText(vRow["acno"].ToString()));
                            Estr = Estr.Replace("@amount", vRow["rhpa"].ToString());
                            Estr = Estr.Replace("@vchtype", "Journal");
                            Estr = Estr.Replace("@vchid", "10");
                            MstrSQL += Estr;
                        }
                    }

                    // loss posts a Journal with IntName in d_name and the account in c_name, the
                    // reverse of the rhpa entry.
                    if (Conversion.Val(vRow["loss"].ToString()) > 0.0 & !string.IsNullOrEmpty(IntName))
                    {
                        Estr = Qstr;
                        Estr = Estr.Replace("@d_name", IntName);
                        Estr = Estr.Replace("@c_name", SqlText(vRow["acno"].ToString()));
                        Estr = Estr.Replace("@amount", vRow["loss"].ToString());
                        Estr = Estr.Replace("@vchtype", "Journal");
                        Estr = Estr.Replace("@vchid", "10");
                        MstrSQL += Estr;
                    }
                }
                else
                {
                    // A bounced voucher posts none of the amounts above. Instead the bounce
                    // charges set on its mode account (cbounce, cbparty) are posted, and nothing
                    // is added when mode is empty.
                    if (!string.IsNullOrEmpty(vRow["mode"].ToString())) // Bank Name
                    {
                        var R_bounce = DbConnectSqlClient.Getrecord("select cbounce,cbparty from account where id = '" + SqlText(vRow["mode"].ToString()) + "'");
                        foreach (DataRow Br in R_bounce.Rows)
                        {
                            if (Conversion.Val(Br["cbounce"].ToString()) > 0.0)
                            {
                                // cbounce adds a Payment with mode in c_name and a company ledger
                                // code in d_name.
                                Estr = Qstr;
                                Estr = Estr.Replace("@c_name", SqlText(vRow["mode"].ToString()));
                                Estr = Estr.Replace("@d_name", "24D" + Conversions.ToString(DataAccess.Companyid));
                                Estr = Estr.Replace("@amount", Br["cbounce"].ToString());
                                Estr = Estr.Replace("@vchtype", "Payment");
                                Estr = Estr.Replace("@vchid", "10");
                                MstrSQL += Estr;
                            }

                            if (Conversion.Val(Br["cbParty"].ToString()) > 0.0)
                            {
                                // cbparty adds a seizing row keyed by VchId, which the delete at
                                // the top of this method removes at the next posting; amount,
                                // token and gurage are fixed values.
                                var Bqstrsql = "INSERT INTO seizing (ID,pamount,mode,amount,token,sdate,acno,snote,gurage,sname,edate,userid) \r\n                                                VALUES('@ID',@pamount,'@mode',@amount,'@token','@sdate','@acno','@snote','@gurage','@sname','@edate','@userid') ;";
                                Bqstrsql = Bqstrsql.Replace("@ID", SqlText(VchId));
                                Bqstrsql = Bqstrsql.Replace("@pamount", Br["cbParty"].ToString());
                                Bqstrsql = Bqstrsql.Replace("@mode", SqlText(vRow["mode"].ToString()));
                                Bqstrsql = Bqstrsql.Replace("@amount", "0.1");
                                Bqstrsql = Bqstrsql.Replace("@token", "");
                                Bqstrsql = Bqstrsql.Replace("@sdate", DateTime.Parse(vRow["vdate"].ToString()).ToString("yyyy/MM/dd"));
                                Bqstrsql = Bqstrsql.Replace("@acno", SqlText(vRow["acno"].ToString()));
                                Bqstrsql = Bqstrsql.Replace("@snote", "Cheque Bounce Charges");
                                Bqstrsql = Bqstrsql.Replace("@gurage", "");
                                Bqstrsql = Bqstrsql.Replace("@sname", "Cheque Bounce Charges");
                                Bqstrsql = Bqstrsql.Replace("@edate", DateTime.Now.ToString("yyyy-MM-dd"));
                                Bqstrsql = Bqstrsql.Replace("@userid", SqlText(DataAccess.Username));
                                MstrSQL += Bqstrsql;
                            }
                        }
                    }
                }

                // The statements gathered in MstrSQL run in a single ExecuteQuery call.
                DbConnectSqlClient.ExecuteQuery(MstrSQL, "");
            }
        }

        public void SeizingColor(int SType)
        {
            // Sets row colours from a seizing code 0 to 8. Codes 4 and 5 change only Bcolor, so
            // Fcolor keeps its previous value, and any other code leaves both colours as they
            // were.
            switch (SType)
            {
                case 0:
                    {
                        Bcolor = System.Drawing.Color.Transparent;
                        Fcolor = System.Drawing.Color.DarkGray;
                        break;
                    }

                case 1:
                    {
                        Bcolor = System.Drawing.Color.Green;
                        Fcolor = System.Drawing.Color.White;
                        break;
                    }

                case 2:
                    {
                        Bcolor = System.Drawing.Color.Red;
                        Fcolor = System.Drawing.Color.White;
                        break;
                    }

                case 3:
                    {
                        Bcolor = System.Drawing.Color.Blue;
                        Fcolor = System.Drawing.Color.White;
                        break;
                    }

                case 4:
                    {
                        Bcolor = System.Drawing.Color.Pink;
                        break;
                    }

                case 5:
                    {
                        Bcolor = System.Drawing.Color.LightBlue;
                        break;
                    }

                case 6:
                    {
                        Bcolor = System.Drawing.Color.Purple;
                        Fcolor = System.Drawing.Color.White;
                        break;
                    }

                case 7:
                    {
                        Bcolor = System.Drawing.Color.Orange;
                        Fcolor = System.Drawing.Color.Black;
                        break;
                    }

                case 8:
                    {
                        Bcolor = System.Drawing.Color.Firebrick;
                        Fcolor = System.Drawing.Color.White;
                        break;
                    }
            }
        }

        /// <summary>
        /// Builds a running ledger for Acno and writes its result back. DH 0 starts from the
        /// finance amount at rate dimint; any other DH is the hand loan at rate HLINT, starting
        /// from a zero balance. Each voucher adds interest on the balance up to its date, then its
        /// payment as a debit and its receipt as a credit. A final interest row runs to Caldate.
        /// </summary>
        public DataTable Diminising(int DH) // ' 0 - Diminish 1 - Handloan
        {
            var DiDt = new DataTable();
            AppDefaultSetting CDefault = new AppDefaultSetting();
            // Get Default Setting
            CDefault.GetDefaultSettings("DIMINISING");
            DiDt.Columns.Add("DATE", typeof(DateTime));
            DiDt.Columns.Add("PARTICULAR", typeof(string));
            DiDt.Columns.Add("LASTINTDT", typeof(DateTime));
            DiDt.Columns.Add("DEBIT", typeof(int));
            DiDt.Columns.Add("CREDIT", typeof(int));
            DiDt.Columns.Add("BALANCE", typeof(int));
            DiDt.Columns.Add("Mode", typeof(string));
            DiDt.Columns.Add("Vchno", typeof(string));
            DiDt.Columns.Add("OPENFORM", typeof(string));
            DateTime lastintdt = default;
            decimal Rate;
            Rate = 0M;
            decimal TamtBal;
            TamtBal = 0M;
            DataRow DtArow;
            // Set Account Details in intial values
            DateTime toUpto = default;
            DateTime LstDt = default;
            int LastAmt;
            DataTable FinDt = DbConnectSqlClient.Getrecord("SELECT finance,commance,dimint,HLINT,HLUPTO,dueupto FROM vaccount " + " WHERE vaccount.id = '" + SqlText(Acno) + "'");
            foreach (DataRow finRow in FinDt.Rows)
            {
                // For DH 0 the opening row is the loan itself: DEBIT and BALANCE are the finance
                // amount, and interest starts from the commencement date. toUpto is the stored
                // dueupto, or the commencement date when none is stored, and is compared at the
                // end to decide whether to write back.
                if (DH == 0)
                {
                    Rate = Conversions.ToDecimal(Conversion.Val(finRow["dimint"].ToString()));
                    DtArow = DiDt.NewRow();
                    DtArow["DATE"] = DateTime.Parse(finRow["commance"].ToString());
                    if (finRow["dueupto"].ToString().Length == 0)
                        toUpto = DateTime.Parse(finRow["commance"].ToString());
                    else
                    {
                        toUpto = DateTime.Parse(finRow["dueupto"].ToString());
                    }

                    lastintdt = DateTime.Parse(finRow["commance"].ToString());
                    AgExpiry = lastintdt; // Agreement Expiry
                    DtArow["PARTICULAR"] = "Loan Amount Paid";
                    DtArow["LASTINTDT"] = lastintdt;
                    DtArow["DEBIT"] = Conversion.Val(finRow["finance"]);
                    DtArow["BALANCE"] = Conversion.Val(finRow["finance"]);
                    DtArow["OPENFORM"] = "HPCREATE";
                    TamtBal = Conversions.ToDecimal(Conversion.Val(finRow["finance"]));
                    DiDt.Rows.Add(DtArow);
                }
                else
                {
                    // The hand loan has no opening row; toUpto is the stored HLUPTO when present,
                    // and lastintdt stays at its default.
                    Rate = Conversions.ToDecimal(Conversion.Val(finRow["HLINT"].ToString()));
                    if (finRow["HLupto"].ToString().Length > 0)
                        toUpto = DateTime.Parse(finRow["HLupto"].ToString());
                }
            }

            // if dh = 0 then diminising else Handloan
            DataTable VchDt;
            // Both queries alias their columns to damt, pdamt, dlastdt and dlastamt, so the loop
            // reads receive and hand-loan vouchers alike. Only vouchers with a receipt or payment
            // amount come back, in date order.
            if (DH == 0) // Receive
                VchDt = DbConnectSqlClient.Getrecord("SELECT vvoucher.id ,vvoucher.vdate ,account.aname as mode,vvoucher.acno,vvoucher.damt ,pdamt,dlastdt,dlastamt ,note,chqno ,vchtype," + "vvoucher.edate,vvoucher.userid FROM vvoucher LEFT JOIN account ON account.id = vvoucher.mode" + " WHERE acno = '" + SqlText(Acno) + "' AND ISNULL(vchtype,0) = 0 AND ISNULL(vvoucher.damt,0) + ISNULL(vvoucher.pdamt,0) > 0 ORDER BY vdate");
            else // Handloan
                VchDt = DbConnectSqlClient.Getrecord("SELECT vvoucher.id ,vvoucher.vdate ,account.aname as mode,vvoucher.acno,vvoucher.hamt as damt,phamt as pdamt,hlastdt as dlastdt,hlastamt as dlastamt ," + "note,chqno ,vchtype,\r\n                                    vvoucher.edate,vvoucher.userid FROM vvoucher LEFT JOIN account ON account.id = vvoucher.mode\r\n                                    WHERE acno = '" + SqlText(Acno) + "' AND ISNULL(vchtype,0) = 0 AND (ISNULL(vvoucher.hamt,0) + ISNULL(vvoucher.phamt,0)) > 0 ORDER BY vdate");
            if (VchDt.Columns.Count > 0)
            {
                foreach (DataRow VRow in VchDt.Rows)
                {
                    // dlastamt and dlastdt hold an interest amount and date already fixed on the
                    // voucher; when present they take the place of a new calculation.
                    LastAmt = checked((int)Math.Round(Conversion.Val(VRow["dlastamt"].ToString())));
                    // ' this is devalvation hold transactionn LastAmount and Last Dates Are Available
                    if (DateTime.Compare(lastintdt, DateTime.Parse(VRow["vdate"].ToString())) >= 0)
                    {
                        // A voucher dated on or before the last interest date takes its stored
                        // interest date if it has one, else stays at lastintdt. A later voucher
                        // takes its stored date, or else its own date.
                        if (LastAmt > 0)
                            LstDt = DateTime.Parse(VRow["dlastdt"].ToString());
                        else
                        {
                            LstDt = lastintdt;
                        }
                    }
                    else if (LastAmt > 0)
                        // Last Interest is Archieve
                        LstDt = DateTime.Parse(VRow["dlastdt"].ToString());
                    else
                    {
                        // vchDate is Archieve
                        LstDt = DateTime.Parse(VRow["vdate"].ToString());
                    }

                    // A stored date equal to the current interest date means that interest is
                    // already in the ledger, so it is not added again.
                    if (DateTime.Compare(LstDt, lastintdt) == 0)
                        LastAmt = 0;
                    int TIamt = checked((int)Math.Round(Conversion.Val(VRow["damt"].ToString())));
                    int TLamt = checked((int)Math.Round(Conversion.Val(VRow["pdamt"].ToString())));
                    DateTime the03Ondt = DateTime.Parse(VRow["vdate"].ToString());
                    string vchmode = VRow["mode"].ToString();
                    string idval = VRow["ID"].ToString();
                    // ' Int Calculate
                    if (LastAmt > 0)
                    {
                        DtArow = DiDt.NewRow();
                        DtArow["PARTICULAR"] = "Add Interest upto : " + LstDt.ToShortDateString();
                        DtArow["LASTINTDT"] = LstDt;
                        // A stored amount of exactly 1 is listed with DEBIT 0 and not added to the
                        // balance, though lastintdt still moves to its date.
                        if (LastAmt == 1)
                            DtArow["DEBIT"] = 0;
                        else
                        {
                            DtArow["DEBIT"] = LastAmt;
                            TamtBal = decimal.Add(TamtBal, new decimal(LastAmt));
                        }

                        lastintdt = LstDt;
                        DtArow["BALANCE"] = TamtBal;
                        DiDt.Rows.Add(DtArow);
                    }
                    else if (DateTime.Compare(LstDt, lastintdt) > 0 & DateTime.Compare(lastintdt, DateTime.Parse("1900-01-01")) != 0)
                    {
                        // Without a stored amount, interest on the balance is worked out from
                        // lastintdt to the voucher date. InterestCalculation moves lastintdt
                        // forward through its ref parameter, and a row is added only for a
                        // positive amount.
                        LastAmt = InterestCalculation(Convert.ToInt32(TamtBal), Rate, ref lastintdt, the03Ondt, CDefault);
                        if (LastAmt > 0)
                        {
                            DtArow = DiDt.NewRow();
                            DtArow["PARTICULAR"] = "Add Interest upto : " + lastintdt.ToShortDateString();
                            DtArow["LASTINTDT"] = lastintdt;
                            DtArow["DEBIT"] = LastAmt;
                            TamtBal = decimal.Add(TamtBal, new decimal(LastAmt));
                            DtArow["BALANCE"] = TamtBal;
                            DiDt.Rows.Add(DtArow);
                        }
                    }

                    // A payment adds to the balance and a receipt subtracts from it, in that order
                    // when one voucher carries both. Example: balance 50000, interest 1000, a 5000
                    // payment and an 8000 receipt give 51000, 56000 and 48000.
                    if (TLamt > 0) // Payment
                    {
                        DtArow = DiDt.NewRow();
                        DtArow["DATE"] = the03Ondt;
                        DtArow["PARTICULAR"] = "Being Loan Given " + VRow["note"].ToString();
                        DtArow["LASTINTDT"] = lastintdt;
                        DtArow["DEBIT"] = TLamt;
                        DtArow["MODE"] = vchmode;
                        DtArow["Vchno"] = idval;
                        TamtBal = decimal.Add(TamtBal, new decimal(TLamt));
                        DtArow["BALANCE"] = TamtBal;
                        DtArow["OPENFORM"] = "HANDLOANPAYMENT";
                        LstDt = lastintdt;
                        lastintdt = LstDt; // Set Appropirate Last Int Dt
                        DiDt.Rows.Add(DtArow);
                    }

                    if (TIamt > 0) // Receive 
                    {
                        DtArow = DiDt.NewRow();
                        DtArow["DATE"] = the03Ondt;
                        DtArow["PARTICULAR"] = "Amount Receive ";
                        DtArow["LASTINTDT"] = lastintdt;
                        DtArow["CREDIT"] = TIamt;
                        DtArow["MODE"] = vchmode;
                        DtArow["Vchno"] = idval;
                        TamtBal = decimal.Subtract(TamtBal, new decimal(TIamt));
                        DtArow["BALANCE"] = TamtBal;
                        DtArow["OPENFORM"] = "VOUCHER";
                        DiDt.Rows.Add(DtArow);
                    }
                }
            }

            if (DiDt.Rows.Count > 0)
            {
                // Closing interest runs on the final balance from the last interest date to
                // Caldate; it is skipped when the ledger has no rows at all.
                LastAmt = InterestCalculation(Convert.ToInt32(TamtBal), Rate, ref lastintdt, Caldate, CDefault);
                if (LastAmt > 0)
                {
                    DtArow = DiDt.NewRow();
                    DtArow["PARTICULAR"] = "Add Interest upto : " + lastintdt.ToShortDateString();
                    DtArow["LASTINTDT"] = lastintdt;
                    DtArow["DEBIT"] = LastAmt;
                    TamtBal = decimal.Add(TamtBal, new decimal(LastAmt));
                    DtArow["BALANCE"] = TamtBal;
                    DiDt.Rows.Add(DtArow);
                }
            }

            // DueUPto reports how far interest now runs. vaccount is updated only when that
            // differs from toUpto, so a rerun with nothing new writes nothing.
            DueUPto = lastintdt;
            if (DateTime.Compare(toUpto, DueUPto) != 0)
            {
                if (DH == 0)
                {
                    // For DH 0 the balance with interest goes into totaldue, dues and monthpassed
                    // are zeroed, lastreceived takes LstDt, and agexpiry is set 30 months after
                    // commencement. receivedamt is the ReceiveEMi field as left by any earlier
                    // EmiSheet call, since this method does not set it.
                    var Ustr = "UPDATE vaccount SET totaldue=@totaldue,lastreceived = '@lastreceived', monthpassed = @monthpassed, dues=@dues,receivedamt=@receivedamt," + "dueupto='@dueupto', agexpiry='@agexpiry' WHERE vaccount.id = '" + SqlText(Acno) + "'";
                    Ustr = Ustr.Replace("@monthpassed", "0");
                    Ustr = Ustr.Replace("@dues", "0");
                    Ustr = Ustr.Replace("@totaldue", TamtBal.ToString());
                    Ustr = Ustr.Replace("@receivedamt", ReceiveEMi.ToString());
                    Ustr = Ustr.Replace("@dueupto", lastintdt.ToString("yyyy-MM-dd"));
                    Ustr = Ustr.Replace("@agexpiry", AgExpiry.AddMonths(30).ToString("yyyy-MM-dd"));
                    Ustr = Ustr.Replace("@lastreceived", LstDt.ToString("yyyy-MM-dd"));
                    DbConnectSqlClient.ExecuteQuery(Ustr, ""); // Saved Successfully
                }
                else // if Handloan
                {
                    // The hand loan writes only its balance and its interest date.
                    var Ustr = "UPDATE vaccount SET hlamt=@hlamt,hlupto = '@hlupto' WHERE vaccount.id = '" + SqlText(Acno) + "'";
                    Ustr = Ustr.Replace("@hlamt", TamtBal.ToString());
                    Ustr = Ustr.Replace("@hlupto", lastintdt.ToString("yyyy-MM-dd"));
                    DbConnectSqlClient.ExecuteQuery(Ustr, "");
                }
            }

            return DiDt;
        }


        // ' Internal function
        public static int InterestCalculation(int Amount, decimal Rate, ref DateTime Fdt, DateTime Tdt, AppDefaultSetting DefInt)
        {
            // Returns interest on Amount at Rate percent per month from Fdt to Tdt by the method
            // in DefInt.IType, adds DefInt.PlusInt, and converts with Convert.ToInt32, which
            // rounds halves to even. Fdt is passed by reference and moved to the date interest now
            // runs to, so callers can chain periods. An IType outside 0 to 2 returns PlusInt and
            // leaves Fdt unchanged.
            decimal TNamt = default;
            switch (DefInt.IType) // 0- 09-01-2018
            {
                case 0:
                    {
                        // Method 0 charges whole months plus leftover days at a thirtieth of the
                        // monthly rate. DateDiff by month counts month boundaries crossed and
                        // ignores the day of the month.
                        long Mint = Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Month, Fdt, Tdt, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1);
                        int Dint;
                        // A span crossing one boundary or fewer is charged by days alone. Example:
                        // Amount 10000 at Rate 2 from 15 Jan to 20 Feb crosses one boundary, so
                        // Mint is 0 and Dint 36, giving 10000 × 2 / 100 / 30 × 36 = 240.
                        if (Mint > 1L)
                            Dint = checked((int)Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, Fdt.AddMonths((int)Mint), Tdt, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1));
                        else
                        {
                            Mint = 0L;
                            Dint = checked((int)Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, Fdt, Tdt, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1));
                        }

                        // Negative leftover days borrow a month counted as 30 days. Example: 15
                        // Jan to 10 Apr gives Mint 3 and Dint −5 (15 Apr to 10 Apr), corrected to
                        // 2 months and 25 days. That is 400 + 166.67 = 566.67, returned as 567
                        // when PlusInt is 0.
                        if (Dint < 0)
                        {
                            Mint = checked(Mint - 1L);
                            Dint = checked(30 + Dint);
                        }

                        TNamt = decimal.Multiply(decimal.Divide(decimal.Multiply(new decimal(Amount), Rate), 100M), Mint);
                        TNamt = decimal.Add(TNamt, decimal.Multiply(decimal.Divide(decimal.Divide(decimal.Multiply(new decimal(Amount), Rate), 100M), 30M), Dint));
                        // ' (if No of Months is 0 and less day is Relieff)
                        if (Mint == 0L & Dint <= DefInt.Relief)
                            TNamt = default;
                        // ' If no Order Month Method is Day - Relief + Minimum interest
                        if (Mint == 0L & Dint > DefInt.Relief & DefInt.MDays > 0)
                        {
                            // Within the first month, spans of up to Relief days cost nothing, and
                            // longer ones are charged for at least MDays days when MDays is set.
                            // Example: with Relief 5 and MDays 15 a 10-day delay is charged as 15
                            // days, 10000 × 2 / 100 / 30 × 15 = 100.
                            if (Dint > DefInt.MDays)
                                TNamt = decimal.Multiply(decimal.Divide(decimal.Divide(decimal.Multiply(new decimal(Amount), Rate), 100M), 30M), Dint);
                            else
                            {
                                TNamt = decimal.Multiply(decimal.Divide(decimal.Divide(decimal.Multiply(new decimal(Amount), Rate), 100M), 30M), DefInt.MDays);
                            }
                        }

                        // Method 0 always moves Fdt to Tdt, even when no interest was charged.
                        Fdt = Tdt;
                        break;
                    }

                case 1:
                    {
                        // Method 1 charges only the months counted by DateDiff. In a span with no
                        // such month, days are charged only when they exceed Relief and MDays is
                        // set, at the larger of Dint and MDays. A Tdt before Fdt charges nothing,
                        // and Fdt moves to Tdt either way.
                        if (DateTime.Compare(Fdt, Tdt) <= 0)
                        {
                            long Mint = Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Month, Fdt, Tdt, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1);
                            long Dint = Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, Fdt.AddMonths(checked((int)Mint)), Tdt, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1);
                            TNamt = decimal.Multiply(decimal.Divide(decimal.Multiply(new decimal(Amount), Rate), 100M), Mint);
                            if (Mint == 0L & Dint > DefInt.Relief & DefInt.MDays > 0)
                            {
                                if (Dint > DefInt.MDays)
                                    TNamt = decimal.Multiply(decimal.Divide(decimal.Divide(decimal.Multiply(new decimal(Amount), Rate), 100M), 30M), Dint);
                                else
                                {
                                    TNamt = decimal.Multiply(decimal.Divide(decimal.Divide(decimal.Multiply(new decimal(Amount), Rate), 100M), 30M), DefInt.MDays);
                                }
                            }
                        }

                        Fdt = Tdt;
                        break;
                    }

                case 2:
                    {
                        // Method 2 rounds a part month up to a full month unless its leftover days
                        // fall within a positive Relief. It moves Fdt by whole months, not to Tdt,
                        // so the next period starts on the same day of the month. Example: Amount
                        // 10000, Rate 2, Fdt 15 Jan, Relief 7. Tdt 20 Mar gives 2 months, 400, and
                        // Fdt 15 Mar; Tdt 25 Mar gives 3 months, 600, and Fdt 15 Apr.
                        if (DateTime.Compare(Fdt, Tdt) == -1)
                        {
                            long Mint = Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Month, Fdt, Tdt, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1);
                            long Dint = Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, Fdt.AddMonths(checked((int)Mint)), Tdt, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1);
                            if (Dint <= DefInt.Relief & DefInt.Relief > 0)
                            {
                            }
                            else
                            {
                                Mint = checked(Mint + 1L);
                            }

                            TNamt = decimal.Multiply(decimal.Divide(decimal.Multiply(new decimal(Amount), Rate), 100M), Mint);
                            Fdt = Fdt.AddMonths(checked((int)Mint));
                        }

                        break;
                    }
            }

            // Insert PlusINt
            // ' Convert to Int
            TNamt = decimal.Add(TNamt, new decimal(DefInt.PlusInt));
            // PlusInt is added whatever the method computed, so a call that charged nothing still
            // returns PlusInt.
            return Convert.ToInt32(TNamt);
        }
    }
}
