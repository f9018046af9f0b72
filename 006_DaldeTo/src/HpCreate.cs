using DbConnectSqlClient;
using selrebex.EXGRIDLib;
using selrebex.EXPIVOTLib;
using FinanceCalculation;
using FontAwesome.Sharp;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;


#nullable disable
namespace DaldeTo
{
  [DesignerGenerated]
  public partial class HpCreate : Form
  {
    /// <summary>
    /// The container that Windows Forms components register with, so they can be disposed together
    /// with the form. It stays null until something assigns it, because nullable checking is turned
    /// off for this file.
    /// </summary>
    private IContainer components;
    /// <summary>
    /// Every control field follows the same pattern. DebuggerBrowsable(Never) hides the raw backing
    /// field from debugger variable windows. AccessedThroughProperty records the name of the
    /// property that wraps the field. If you rename a field or its property, update the attribute
    /// string too. Tools that rely on the attribute will otherwise link the wrong member.
    /// </summary>
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmbDC")]
    private ComboBox _CmbDC;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label17")]
    private Label _Label17;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label16")]
    private Label _Label16;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("LblEdited")]
    private Label _LblEdited;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("LblUser")]
    private Label _LblUser;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ChkShowAc")]
    private CheckBox _ChkShowAc;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label34")]
    private Label _Label34;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnDelete")]
    private Button _BtnDelete;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnSave")]
    private Button _BtnSave;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox1")]
    private GroupBox _GroupBox1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label5")]
    private Label _Label5;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label3")]
    private Label _Label3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Txtcontract")]
    private TextBox _Txtcontract;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label1")]
    private Label _Label1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Txtfoliono")]
    private TextBox _Txtfoliono;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label4")]
    private Label _Label4;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TabControl1")]
    private TabControl _TabControl1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TabPage1")]
    private TabPage _TabPage1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label61")]
    private Label _Label61;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label60")]
    private Label _Label60;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ChkInsurance")]
    private CheckBox _ChkInsurance;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ChkTransfer")]
    private CheckBox _ChkTransfer;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label33")]
    private Label _Label33;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label32")]
    private Label _Label32;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label31")]
    private Label _Label31;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label30")]
    private Label _Label30;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label29")]
    private Label _Label29;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("LblDInt")]
    private Label _LblDInt;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label26")]
    private Label _Label26;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label28")]
    private Label _Label28;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TabPage3")]
    private TabPage _TabPage3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox2")]
    private GroupBox _GroupBox2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label38")]
    private Label _Label38;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label39")]
    private Label _Label39;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label40")]
    private Label _Label40;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TabPage5")]
    private TabPage _TabPage5;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox4")]
    private GroupBox _GroupBox4;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtCheques")]
    private TextBox _TxtCheques;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label49")]
    private Label _Label49;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtCNote")]
    private TextBox _TxtCNote;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label51")]
    private Label _Label51;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label50")]
    private Label _Label50;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtOpening")]
    private NumericUpDown _TxtOpening;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtDueint")]
    private NumericUpDown _TxtDueint;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtHLint")]
    private NumericUpDown _TxtHLint;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEMI")]
    private NumericUpDown _TxtEMI;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtTotal")]
    private NumericUpDown _TxtTotal;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtInsurance")]
    private NumericUpDown _TxtInsurance;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtHpc")]
    private NumericUpDown _TxtHpc;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtMonth")]
    private NumericUpDown _TxtMonth;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtDimInt")]
    private NumericUpDown _TxtDimInt;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtFixInt")]
    private NumericUpDown _TxtFixInt;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ExCmbGroup")]
    private ComboBox _ExCmbGroup;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtFinance")]
    private NumericUpDown _TxtFinance;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtSkipMnt")]
    private NumericUpDown _TxtSkipMnt;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmi3")]
    private NumericUpDown _TxtEmi3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmi2")]
    private NumericUpDown _TxtEmi2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmi1")]
    private NumericUpDown _TxtEmi1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmiM3")]
    private NumericUpDown _TxtEmiM3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmiM2")]
    private NumericUpDown _TxtEmiM2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmiM1")]
    private NumericUpDown _TxtEmiM1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtStime")]
    private NumericUpDown _TxtStime;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtCdeposit")]
    private NumericUpDown _TxtCdeposit;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label35")]
    private Label _Label35;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DataGridView1")]
    private DataGridView _DataGridView1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TabPage2")]
    private TabPage _TabPage2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtAmtPaid")]
    private NumericUpDown _TxtAmtPaid;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtAmtRecd")]
    private NumericUpDown _TxtAmtRecd;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmbMode")]
    private ComboBox _CmbMode;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtVchIDLP")]
    private TextBox _TxtVchIDLP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtTotalPayment")]
    private NumericUpDown _TxtTotalPayment;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label63")]
    private Label _Label63;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label41")]
    private Label _Label41;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtRspEmi")]
    private NumericUpDown _TxtRspEmi;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label44")]
    private Label _Label44;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtDocNotes")]
    private TextBox _TxtDocNotes;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox6")]
    private GroupBox _GroupBox6;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtBankAcno")]
    private TextBox _TxtBankAcno;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtBankIFSC")]
    private TextBox _TxtBankIFSC;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtBankname")]
    private TextBox _TxtBankname;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtBankUMRN")]
    private TextBox _TxtBankUMRN;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtBankRef")]
    private TextBox _TxtBankRef;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button3")]
    private Button _Button3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox7")]
    private GroupBox _GroupBox7;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("PanelDP")]
    private Panel _PanelDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DtpVDate")]
    private DateTimePicker _DtpVDate;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox8")]
    private GroupBox _GroupBox8;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("PanelLP")]
    private Panel _PanelLP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnAddDP")]
    private IconButton _BtnAddDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnAddLP")]
    private IconButton _BtnAddLP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnAddVA")]
    private IconButton _BtnAddVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox9")]
    private GroupBox _GroupBox9;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("PanelVS")]
    private Panel _PanelVS;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox10")]
    private GroupBox _GroupBox10;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtID")]
    private TextBox _TxtID;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label10")]
    private Label _Label10;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label11")]
    private Label _Label11;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label9")]
    private Label _Label9;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmbDealer")]
    private ComboBox _CmbDealer;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label8")]
    private Label _Label8;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label12")]
    private Label _Label12;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label7")]
    private Label _Label7;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label13")]
    private Label _Label13;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label53")]
    private Label _Label53;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button8")]
    private Button _Button8;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ChkAdvEmi")]
    private CheckBox _ChkAdvEmi;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label14")]
    private Label _Label14;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label6")]
    private Label _Label6;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtAname")]
    private TextBox _TxtAname;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("LblDealer")]
    private Label _LblDealer;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label37")]
    private Label _Label37;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label2")]
    private Label _Label2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtCCode")]
    private TextBox _TxtCCode;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button7")]
    private Button _Button7;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DtpCommance")]
    private DateTimePicker _DtpCommance;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("IconPictureBox1")]
    private IconPictureBox _IconPictureBox1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtOwner")]
    private TextBox _TxtOwner;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DtpAgdt")]
    private DateTimePicker _DtpAgdt;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Cmbmethod")]
    private ComboBox _Cmbmethod;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label59")]
    private Label _Label59;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button6")]
    private Button _Button6;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtRemark")]
    private TextBox _TxtRemark;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("IconPictureBox2")]
    private IconPictureBox _IconPictureBox2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button2")]
    private Button _Button2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label18")]
    private Label _Label18;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtVehicle")]
    private TextBox _TxtVehicle;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtG2")]
    private TextBox _TxtG2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label58")]
    private Label _Label58;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button5")]
    private Button _Button5;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtDriver")]
    private TextBox _TxtDriver;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtG1")]
    private TextBox _TxtG1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button1")]
    private Button _Button1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button4")]
    private Button _Button4;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtHirer")]
    private TextBox _TxtHirer;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtG3")]
    private TextBox _TxtG3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label54")]
    private Label _Label54;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtNoteDP")]
    private TextBox _TxtNoteDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmdModeDP")]
    private ComboBox _CmdModeDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DtpDateDP")]
    private DateTimePicker _DtpDateDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtNoteVA")]
    private TextBox _TxtNoteVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmdModeVA")]
    private ComboBox _CmdModeVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DtpDateVA")]
    private DateTimePicker _DtpDateVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtAmtVA")]
    private NumericUpDown _TxtAmtVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtVchidDP")]
    private TextBox _TxtVchidDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtVchidVA")]
    private TextBox _TxtVchidVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmbPaymentType")]
    private ComboBox _CmbPaymentType;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label42")]
    private Label _Label42;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label43")]
    private Label _Label43;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtTotalSecurity")]
    private NumericUpDown _TxtTotalSecurity;
    /// <summary>
    /// Total for documents, kept as a separate control from the security total above. Each total
    /// can be shown or saved on its own.
    /// </summary>
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtTotalDocument")]
    private NumericUpDown _TxtTotalDocument;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnSavePayment")]
    private Button _BtnSavePayment;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("LblIRR")]
    private Label _LblIRR;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtTotalFinance")]
    private NumericUpDown _TxtTotalFinance;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label15")]
    private Label _Label15;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ChkApproved")]
    private CheckBox _ChkApproved;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label19")]
    private Label _Label19;
    /// <summary>
    /// Disbursement amount, held in a NumericUpDown. Its Minimum, Maximum and DecimalPlaces limit
    /// what the user can enter. A value assigned from code outside that range throws
    /// ArgumentOutOfRangeException.
    /// </summary>
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtDisbusment")]
    private NumericUpDown _TxtDisbusment;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label24")]
    private Label _Label24;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label23")]
    private Label _Label23;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label22")]
    private Label _Label22;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label21")]
    private Label _Label21;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label20")]
    private Label _Label20;
    /// <summary>
    /// Group lookup data for the form. It is null until loaded, so code that reads it before
    /// loading must allow for null.
    /// </summary>
    private DataTable DtGroup;
    /// <summary>
    /// Payment mode lookup data. Like DtGroup, it is null until assigned.
    /// </summary>
    private DataTable DtMode;
    /// <summary>
    /// Account details used by the form. The type comes from elsewhere in the program, and the
    /// field is null until set.
    /// </summary>
    private AccountInfo AcInfo;
    /// <summary>
    /// The mode to preselect when a new payment entry starts. A null or empty value means no
    /// default applies, so callers should check for both.
    /// </summary>
    private string DefaultMode;
    /// <summary>
    /// The current user's role, stored with the form. It is null until assigned, so any permission
    /// check must happen after it is set.
    /// </summary>
    private UserRole UserRole1;
    /// <summary>
    /// Grid for down payments. Selrebex grids are not declared with the designer-managed controls
    /// above. They have no AccessedThroughProperty wrapper, so they must be created and placed in a
    /// panel before use.
    /// </summary>
    private selrebex.EXGRIDLib.exgrid ExgridDP;
    /// <summary>
    /// Grid for loan payments, handled the same way as ExgridDP.
    /// </summary>
    private selrebex.EXGRIDLib.exgrid ExgridLP;
    /// <summary>
    /// Grid for vendor payments, handled the same way as ExgridDP.
    /// </summary>
    private selrebex.EXGRIDLib.exgrid ExgridVS;
    /// <summary>
    /// Running total of down payments. Decimal is used so currency sums keep exact cents. For
    /// example, 0.10 added ten times gives exactly 1.00, which double would not guarantee. A
    /// decimal field starts at 0, so an empty grid gives a total of zero.
    /// </summary>
    private Decimal TotalDP;
    /// <summary>
    /// Running total of loan payments, following the same decimal rules as TotalDP.
    /// </summary>
    private Decimal TotalLP;
    /// <summary>
    /// Running total of vendor payments, following the same decimal rules as TotalDP.
    /// </summary>
    private Decimal TotalVA;
    /// <summary>
    /// A public status code that code outside the form can read or set. Its value starts at 0 until
    /// something assigns it.
    /// </summary>
    public int Status;
  }
}
