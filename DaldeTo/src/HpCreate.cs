/*
 * Holds the state of the HpCreate form: the Windows Forms controls a user reads and fills in, plus
 * lookup tables, account and role data, three selrebex grids and three decimal running totals. No
 * methods are declared here, so each field is only a slot that other code fills and reads. Each
 * reference field is null until assigned, and each numeric field starts at zero. Entered values
 * arrive in different shapes: TextBox fields give strings, NumericUpDown fields give decimals,
 * DateTimePicker fields give DateTime values that carry a time part, and CheckBox and ComboBox
 * fields give flags and selections. The using static lines let code in this class call members of
 * DbConnectSqlClient and FinanceCalculation without naming those classes.
 */
using static DaldeTo.DbConnectSqlClient;
using selrebex.EXGRIDLib;
using selrebex.EXPIVOTLib;
using static DaldeTo.FinanceCalculation;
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
    private ComboBox CmbDC;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label17")]
    private Label Label17;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label16")]
    private Label Label16;
    /// <summary>
    /// A Label only displays text the user cannot edit. Whatever it shows must be written into Text
    /// by code, and it reads back only as a string.
    /// </summary>
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("LblEdited")]
    private Label LblEdited;
    /// <summary>
    /// Like LblEdited, this holds display text only. Any value placed here has to be kept in step
    /// by whatever code sets it, because the label does not update itself.
    /// </summary>
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("LblUser")]
    private Label LblUser;
    /// <summary>
    /// Checked is false by default. If ThreeState is turned on, the Indeterminate state also
    /// reports Checked as true, so test CheckState when all three states matter.
    /// </summary>
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ChkShowAc")]
    private CheckBox ChkShowAc;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label34")]
    private Label Label34;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnDelete")]
    private Button BtnDelete;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnSave")]
    private Button BtnSave;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox1")]
    private GroupBox GroupBox1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label5")]
    private Label Label5;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label3")]
    private Label Label3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Txtcontract")]
    private TextBox Txtcontract;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label1")]
    private Label Label1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Txtfoliono")]
    private TextBox Txtfoliono;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label4")]
    private Label Label4;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TabControl1")]
    private TabControl TabControl1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TabPage1")]
    private TabPage TabPage1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label61")]
    private Label Label61;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label60")]
    private Label Label60;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ChkInsurance")]
    private CheckBox ChkInsurance;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ChkTransfer")]
    private CheckBox ChkTransfer;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label33")]
    private Label Label33;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label32")]
    private Label Label32;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label31")]
    private Label Label31;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label30")]
    private Label Label30;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label29")]
    private Label Label29;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("LblDInt")]
    private Label LblDInt;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label26")]
    private Label Label26;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label28")]
    private Label Label28;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TabPage3")]
    private TabPage TabPage3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox2")]
    private GroupBox GroupBox2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label38")]
    private Label Label38;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label39")]
    private Label Label39;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label40")]
    private Label Label40;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TabPage5")]
    private TabPage TabPage5;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox4")]
    private GroupBox GroupBox4;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtCheques")]
    private TextBox TxtCheques;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label49")]
    private Label Label49;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtCNote")]
    private TextBox TxtCNote;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label51")]
    private Label Label51;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label50")]
    private Label Label50;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtOpening")]
    private NumericUpDown TxtOpening;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtDueint")]
    private NumericUpDown TxtDueint;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtHLint")]
    private NumericUpDown TxtHLint;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEMI")]
    private NumericUpDown TxtEMI;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtTotal")]
    private NumericUpDown TxtTotal;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtInsurance")]
    private NumericUpDown TxtInsurance;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtHpc")]
    private NumericUpDown TxtHpc;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtMonth")]
    private NumericUpDown TxtMonth;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtDimInt")]
    private NumericUpDown TxtDimInt;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtFixInt")]
    private NumericUpDown TxtFixInt;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ExCmbGroup")]
    private ComboBox ExCmbGroup;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtFinance")]
    private NumericUpDown TxtFinance;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtSkipMnt")]
    private NumericUpDown TxtSkipMnt;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmi3")]
    private NumericUpDown TxtEmi3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmi2")]
    private NumericUpDown TxtEmi2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmi1")]
    private NumericUpDown TxtEmi1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmiM3")]
    private NumericUpDown TxtEmiM3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmiM2")]
    private NumericUpDown TxtEmiM2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtEmiM1")]
    private NumericUpDown TxtEmiM1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtStime")]
    private NumericUpDown TxtStime;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtCdeposit")]
    private NumericUpDown TxtCdeposit;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label35")]
    private Label Label35;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DataGridView1")]
    private DataGridView DataGridView1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TabPage2")]
    private TabPage TabPage2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtAmtPaid")]
    private NumericUpDown TxtAmtPaid;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtAmtRecd")]
    private NumericUpDown TxtAmtRecd;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmbMode")]
    private ComboBox CmbMode;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtVchIDLP")]
    private TextBox TxtVchIDLP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtTotalPayment")]
    private NumericUpDown TxtTotalPayment;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label63")]
    private Label Label63;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label41")]
    private Label Label41;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtRspEmi")]
    private NumericUpDown TxtRspEmi;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label44")]
    private Label Label44;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtDocNotes")]
    private TextBox TxtDocNotes;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox6")]
    private GroupBox GroupBox6;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtBankAcno")]
    private TextBox TxtBankAcno;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtBankIFSC")]
    private TextBox TxtBankIFSC;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtBankname")]
    private TextBox TxtBankname;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtBankUMRN")]
    private TextBox TxtBankUMRN;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtBankRef")]
    private TextBox TxtBankRef;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button3")]
    private Button Button3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox7")]
    private GroupBox GroupBox7;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("PanelDP")]
    private Panel PanelDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DtpVDate")]
    private DateTimePicker DtpVDate;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox8")]
    private GroupBox GroupBox8;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("PanelLP")]
    private Panel PanelLP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnAddDP")]
    private IconButton BtnAddDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnAddLP")]
    private IconButton BtnAddLP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnAddVA")]
    private IconButton BtnAddVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox9")]
    private GroupBox GroupBox9;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("PanelVS")]
    private Panel PanelVS;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox10")]
    private GroupBox GroupBox10;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtID")]
    private TextBox TxtID;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label10")]
    private Label Label10;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label11")]
    private Label Label11;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label9")]
    private Label Label9;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmbDealer")]
    private ComboBox CmbDealer;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label8")]
    private Label Label8;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label12")]
    private Label Label12;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label7")]
    private Label Label7;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label13")]
    private Label Label13;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label53")]
    private Label Label53;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button8")]
    private Button Button8;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ChkAdvEmi")]
    private CheckBox ChkAdvEmi;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label14")]
    private Label Label14;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label6")]
    private Label Label6;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtAname")]
    private TextBox TxtAname;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("LblDealer")]
    private Label LblDealer;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label37")]
    private Label Label37;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label2")]
    private Label Label2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtCCode")]
    private TextBox TxtCCode;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button7")]
    private Button Button7;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DtpCommance")]
    private DateTimePicker DtpCommance;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("IconPictureBox1")]
    private IconPictureBox IconPictureBox1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtOwner")]
    private TextBox TxtOwner;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DtpAgdt")]
    private DateTimePicker DtpAgdt;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Cmbmethod")]
    private ComboBox Cmbmethod;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label59")]
    private Label Label59;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button6")]
    private Button Button6;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtRemark")]
    private TextBox TxtRemark;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("IconPictureBox2")]
    private IconPictureBox IconPictureBox2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button2")]
    private Button Button2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label18")]
    private Label Label18;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtVehicle")]
    private TextBox TxtVehicle;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtG2")]
    private TextBox TxtG2;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label58")]
    private Label Label58;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button5")]
    private Button Button5;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtDriver")]
    private TextBox TxtDriver;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtG1")]
    private TextBox TxtG1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button1")]
    private Button Button1;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button4")]
    private Button Button4;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtHirer")]
    private TextBox TxtHirer;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtG3")]
    private TextBox TxtG3;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label54")]
    private Label Label54;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtNoteDP")]
    private TextBox TxtNoteDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmdModeDP")]
    private ComboBox CmdModeDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DtpDateDP")]
    private DateTimePicker DtpDateDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtNoteVA")]
    private TextBox TxtNoteVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmdModeVA")]
    private ComboBox CmdModeVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("DtpDateVA")]
    private DateTimePicker DtpDateVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtAmtVA")]
    private NumericUpDown TxtAmtVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtVchidDP")]
    private TextBox TxtVchidDP;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtVchidVA")]
    private TextBox TxtVchidVA;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("CmbPaymentType")]
    private ComboBox CmbPaymentType;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label42")]
    private Label Label42;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label43")]
    private Label Label43;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtTotalSecurity")]
    private NumericUpDown TxtTotalSecurity;
    /// <summary>
    /// Total for documents, kept as a separate control from the security total above. Each total
    /// can be shown or saved on its own.
    /// </summary>
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtTotalDocument")]
    private NumericUpDown TxtTotalDocument;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("BtnSavePayment")]
    private Button BtnSavePayment;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("LblIRR")]
    private Label LblIRR;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtTotalFinance")]
    private NumericUpDown TxtTotalFinance;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label15")]
    private Label Label15;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("ChkApproved")]
    private CheckBox ChkApproved;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label19")]
    private Label Label19;
    /// <summary>
    /// Disbursement amount, held in a NumericUpDown. Its Minimum, Maximum and DecimalPlaces limit
    /// what the user can enter. A value assigned from code outside that range throws
    /// ArgumentOutOfRangeException.
    /// </summary>
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TxtDisbusment")]
    private NumericUpDown TxtDisbusment;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label24")]
    private Label Label24;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label23")]
    private Label Label23;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label22")]
    private Label Label22;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label21")]
    private Label Label21;
    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label20")]
    private Label Label20;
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
