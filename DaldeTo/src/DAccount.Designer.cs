using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace DaldeTo;

public partial class DAccount : Form
{

    private static string SqlText(string value)
    {
        return (value ?? "").Replace("'", "''");
    }

    private void TxtAname_Leave(object sender, EventArgs e)
    {
        if (string.IsNullOrEmpty(Conversions.ToString(CmbCompany.SelectedValue)))
        {
            MessageBox.Show("Please Select Company");
            return;
        }

        string Query = "from account where aname = '@name' AND id <> '@id' AND ISNULL(COMPANY,0) = @cmpid";
        Query = Query.Replace("@name", SqlText("SP - " + TxtAname.Text));
        Query = Query.Replace("@id", SqlText(LblAcno.Text));
        Query = Query.Replace("@cmpid", CmbCompany.SelectedValue.ToString());
        int Count = DbConnectSqlClient.GetRecordCount(Query);
        if (Count > 0)

        {
            TxtAname.Text = TxtAname.Text + " DT(" + DtpAgDt.Text + ")";
            Label58.Text = "* This Same Name Account Already Exist";
            TxtAname.Focus();
        }
        else
        {
            Label58.Text = "*";
        }
    }

    private void IconMenuItem1_Click(object sender, EventArgs e)
    {
        LoadGrid();
        SaleInfo();
    }

    private void SaveToolStripMenuItem_Click(object sender, EventArgs e)
    {
        if (TxtAname.Text.Length == 0)
        {
            MessageBox.Show("Please Enter Account Name ");
        }
        else
        {
            CreateRecord();
            if (LblAcno.Text.Length > 0)
            {
                string Query;
                Query = "UPDATE dealing SET seized = @seized, addgiven = '@addgiven', booking=@booking,balfromfin=@balfromfin, pnote='@pnote',snote='@snote',pfname=@pfname,pint=@pint,pagdt='@pagdt',pfinance=@pfinance,pemi=@pemi,pfotherbal=@pfotherbal,pfbal=@pfbal,psetcomm=@psetcomm Where ID = '@id' ";
                Query = Query.Replace("@seized", CmbSeized.SelectedIndex.ToString());
                Query = Query.Replace("@addgiven", SqlText(CmbAddressGiven.Text.ToString()));
                Query = Query.Replace("@booking", TxtBooking.Value.ToString());
                Query = Query.Replace("@pfname", Conversions.ToString(TxtPFname.Tag));
                Query = Query.Replace("@pnote", SqlText(TxtPNote.Text));
                Query = Query.Replace("@snote", SqlText(TxtSNote.Text));
                Query = Query.Replace("@pint", NudInt.Value.ToString());
                Query = Query.Replace("@pagdt", DtpAgDt.Value.ToString("yyyy/MM/dd"));
                Query = Query.Replace("@pfinance", NudFinance.Value.ToString());
                Query = Query.Replace("@pdt", DtpPurchaseDt.Value.ToString("yyyy/MM/dd"));
                Query = Query.Replace("@pemi", NudEmiPaid.Value.ToString());
                Query = Query.Replace("@pfotherbal", NudOtherBal.Value.ToString());
                Query = Query.Replace("@pfbal", NudBalFinance.Value.ToString());
                Query = Query.Replace("@psetcomm", NudSetComm.Value.ToString());
                Query = Query.Replace("@balfromfin", NudBalFromFin.Value.ToString());
                Query = Query.Replace("@id", SqlText(LblAcno.Text));
                DbConnectSqlClient.ExecuteQuery(Query, "");
                Query = "UPDATE dealing SET prate=@prate, pfitness=@pfitness, ppermit=@ppermit, podoc=@podoc, powner=@powner, pechallan=@pechallan, pfinamt=@pfinamt, ppaid=@ppaid, ptopay=@ptopay, pcomm=@pcomm,\r\n                            seller='@seller', pdealer='@pdealer', poname='@poname', pgname='@pgname' Where ID = '@id' ";
                Query = Query.Replace("@prate", NudRate.Value.ToString());
                Query = Query.Replace("@pfitness", NudFitness.Value.ToString());
                Query = Query.Replace("@ppermit", NudPermit.Value.ToString());
                Query = Query.Replace("@podoc", NudODoc.Value.ToString());
                Query = Query.Replace("@powner", NudOwner.Value.ToString());
                Query = Query.Replace("@pechallan", NudEchallan.Value.ToString());
                Query = Query.Replace("@pfinamt", NudFinAmt.Value.ToString());
                Query = Query.Replace("@ppaid", NudPaid2pary.Value.ToString());
                Query = Query.Replace("@ptopay", NudTopay.Value.ToString());
                Query = Query.Replace("@pcomm", NudSetComm.Value.ToString());
                Query = Query.Replace("@id", SqlText(LblAcno.Text.ToString()));
                Query = Query.Replace("@seller", SqlText(Conversions.ToString(TxtSeller.Tag)));
                Query = Query.Replace("@pdealer", SqlText(Conversions.ToString(TxtPdealer.Tag)));
                Query = Query.Replace("@poname", SqlText(Conversions.ToString(TxtPOname.Tag)));
                Query = Query.Replace("@pgname", SqlText(Conversions.ToString(TxtPGname.Tag)));
                DbConnectSqlClient.ExecuteQuery(Query, "");
                Query = "UPDATE dealing SET sfname=@sfname,sfagdt='@sfdtag',sfinance=@sfinance,sag=@sag,sfag=@sfag,sfinamt=@sfinamt,payout=@payout,\r\n                            srate=@srate, sfitness=@sfitness, spermit=@spermit, sotherdoc=@sodoc, sowner='@sowner', sechallan=@sechallan,  storeceive=@storeceive, \r\n                            ssetcomm=@ssetcomm,\r\n                            sname='@sname', sdealer='@sdealer', sgname='@sgname',\r\n                            tpurchase=@tpurchase,tsale=@tsale,stransfer=@stransfer\r\n                            Where ID = '@id' ";
                Query = Query.Replace("@sfname", Conversions.ToString(TxtSfname.Tag));
                Query = Query.Replace("@sfdtag", DtpSfag.Value.ToString("yyyy/MM/dd"));
                Query = Query.Replace("@sfinance", NudSfinance.Value.ToString());
                Query = Query.Replace("@sfag", NudSfag.Value.ToString());
                Query = Query.Replace("@sag", NudSag.Value.ToString());
                Query = Query.Replace("@sfinamt", NudSfinamt.Value.ToString());
                Query = Query.Replace("@payout", NudPayout.Value.ToString());
                Query = Query.Replace("@srate", NudSrate.Value.ToString());
                Query = Query.Replace("@sfitness", NudSfitness.Value.ToString());
                Query = Query.Replace("@spermit", NudSpermit.Value.ToString());
                Query = Query.Replace("@sodoc", NudSotherdoc.Value.ToString());
                Query = Query.Replace("@sowner", NudSowner.Value.ToString());
                Query = Query.Replace("@sechallan", NudSechallan.Value.ToString());
                Query = Query.Replace("@storeceive", NudStoreceive.Value.ToString());
                Query = Query.Replace("@stransfer", NudSTransfer.Value.ToString());
                Query = Query.Replace("@ssetcomm", NudSsetcomm.Value.ToString());
                Query = Query.Replace("@sname", SqlText(TxtSname.Tag.ToString()));
                Query = Query.Replace("@sdealer", SqlText(TxtSdealer.Tag.ToString()));
                Query = Query.Replace("@sgname", SqlText(TxtSgname.Tag.ToString()));
                Query = Query.Replace("@tpurchase", NudPurchase.Value.ToString());
                Query = Query.Replace("@tsale", NudTotalsale.Value.ToString());
                Query = Query.Replace("@id", SqlText(LblAcno.Text));
                DbConnectSqlClient.ExecuteQuery(Query, "");
                Query = "UPDATE dealing SET sffitness=@sffitness, sfpermit=@sfpermit, sfodoc=@sfodoc, sfowner=@sfowner, sfechallan=@sfechallan, sftransfer = @sftransfer , stransfer = @stransfer,\r\n                            pc=@pc,ic=@ic,fc=@fc,tx=@tx,owner=@owner,echallan=@echallan,transfer=@1to, hpdone=@hpdone Where ID = '@id' ";
                Query = Query.Replace("@sffitness", NudSFfitness.Value.ToString());
                Query = Query.Replace("@sfpermit", NudSFpermit.Value.ToString());
                Query = Query.Replace("@sfodoc", NudSFodoc.Value.ToString());
                Query = Query.Replace("@sfowner", NudSFowner.Value.ToString());
                Query = Query.Replace("@sfechallan", NudSFchallan.Value.ToString());
                Query = Query.Replace("@sftransfer", NudSFtransfer.Value.ToString());
                Query = Query.Replace("@stransfer", NudSTransfer.Value.ToString());
                Query = Query.Replace("@pc", ChkPc.Checked ? "1" : "0");
                Query = Query.Replace("@ic", ChkIC.Checked ? "1" : "0");
                Query = Query.Replace("@fc", ChkFc.Checked ? "1" : "0");
                Query = Query.Replace("@tx", ChkTax.Checked ? "1" : "0");
                Query = Query.Replace("@owner", ChkOwner.Checked ? "1" : "0");
                Query = Query.Replace("@echallan", ChkEchallan.Checked ? "1" : "0");
                Query = Query.Replace("@1to", ChkTo.Checked ? "1" : "0");
                Query = Query.Replace("@hpdone", ChkHPDone.Checked ? "1" : "0");
                Query = Query.Replace("@id", SqlText(LblAcno.Text));
                DbConnectSqlClient.ExecuteQuery(Query, "Data Saved");
            }

            DialogResult = DialogResult.OK;
            Close();
        }
    }

    private void VoucherToolStripMenuItem_Click(object sender, EventArgs e)
    {
        var voucher = new DVoucher("", LblAcno.Text);
        voucher.TopLevel = true;
        voucher.TopMost = false;
        if (voucher.ShowDialog() == DialogResult.OK)
            LoadGrid();
    }

    public void Vehicleinfo()
    {
        TxtVehicle.Text = "";
        LblRCPaper.Text = "";
        LblPCPaper.Text = "";
        LblICPaper.Text = "";
        LblFCPaper.Text = "";
        ChkKey.CheckState = CheckState.Unchecked;
        ChkHP.CheckState = CheckState.Unchecked;
        ChkTo.CheckState = CheckState.Unchecked;
        ChkHP.Visible = false;
        ChkTo.Visible = false;
        LblPCExp.Text = "";
        LblFCExp.Text = "";
        LblICExp.Text = "";
        LblHPA.Text = "";
        LblVehicleNote.Text = "";
        LblModel.Text = "";
        OwnerName.Text = "";
        if (TxtVehicle.Tag == null)
            TxtVehicle.Tag = "";
        string SQLQuery = "SELECT vehicle.*,vtype.vname, CONCAT(address.aname , ' ' , address.so , ' ' , address.father) as aname  FROM VEHICLE LEFT JOIN VTYPE ON VTYPE.ID = VEHICLE.VTYPE LEFT JOIN address ON address.id = vehicle.owner  WHERE VEHICLE.id = '" + SqlText(Conversions.ToString(TxtVehicle.Tag)) + "'";
        var DT1 = DbConnectSqlClient.Getrecord(Conversions.ToString(SQLQuery));
        DT1.TableName = "VEHICLE";
        GroupBox1.Visible = false;
        if (DT1.Rows.Count > 0)
        {
            GroupBox1.Visible = true;
            foreach (DataRow DR in DT1.Rows)
            {
                TxtVehicle.Text = DR["vehicle_no"].ToString();
                LblRCPaper.Text = DR["rc"].ToString();
                LblPCPaper.Text = DR["pc"].ToString();
                LblICPaper.Text = DR["ic"].ToString();
                LblFCPaper.Text = DR["fc"].ToString();
                ChkKey.CheckState = Conversion.Val(DR["Extrakey"].ToString()) == 1d ? CheckState.Checked : CheckState.Unchecked;
                ChkHP.CheckState = Conversion.Val(DR["hpdone"].ToString()) == 1d ? CheckState.Checked : CheckState.Unchecked;
                ChkTo.CheckState = Conversion.Val(DR["ToDone"].ToString()) == 1d ? CheckState.Checked : CheckState.Unchecked;
                ChkHP.Visible = Conversion.Val(DR["hpdone"].ToString()) == 1d;
                ChkTo.Visible = Conversion.Val(DR["ToDone"].ToString()) == 1d;
                LblPCExp.Text = DR["dtpermit"].ToString();
                LblFCExp.Text = DR["dtfitness"].ToString();
                LblICExp.Text = DR["icdt"].ToString();
                LblHPA.Text = DR["hpa"].ToString();
                LblVehicleNote.Text = DR["note1"].ToString();
                LblModel.Text = DR["vname"].ToString() + " / " + DR["model"].ToString();
                OwnerName.Text = ProjectFunction.ProperCase(Conversions.ToCharArrayRankOne(DR["aname"].ToString()));
                GBVehicle.Visible = LblVehicleNote.Text.Length > 0;
            }
        }
    }

    private void Label1_Click(object sender, EventArgs e)
    {
        var vehicleForm = new Vehicle(Conversions.ToString(TxtVehicle.Tag));
        if (vehicleForm.ShowDialog() == DialogResult.OK)
            Vehicleinfo();
    }
}
