/*
 * Declares the state of HpAccount, a Windows Forms window: the controls it lays out and the values
 * it keeps for the account it shows. Every field is private and has no initialiser, so controls,
 * grids, the other objects and strings start as null, numbers as zero, the bool as false and the
 * DateTime as DateTime.MinValue until something assigns them. The DesignerGenerated attribute
 * marks the class as output of the Windows Form Designer.
 */
using System;
using System.Data.Common;
using System.Drawing.Imaging;
using System.Runtime.Versioning;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using DaldeTo;

namespace DaldeTo;

[DesignerGenerated()]
public partial class HpAccount : Form
{
    // Required by the Windows Form Designer
    private System.ComponentModel.IContainer components;

    /// <summary>
    /// Because these control fields are private, code outside HpAccount can reach these controls
    /// only through members that HpAccount itself exposes.
    /// </summary>
    private Panel Panel2;
    private Panel Panel3;
    private Panel Panel4;
    private ToolStrip ToolStrip1;
    private ToolStripButton ToolStripButton1;
    /// <summary>
    /// Despite its name this field is a ToolStripDropDownButton, not a ToolStripButton, so clicking
    /// it opens a list of menu items; ToolStripButton10, 11, 12, 6, 5 and 2 are drop-down buttons
    /// in the same way.
    /// </summary>
    private ToolStripDropDownButton ToolStripButton8;
    private ToolStripMenuItem RepaymentSheetToolStripMenuItem;
    private ToolStripButton ToolStripButton4;
    private ToolStripDropDownButton ToolStripButton10;
    private ToolStripMenuItem CheckEntriesToolStripMenuItem;
    private ToolStripMenuItem EMICalculatorToolStripMenuItem;
    private ToolStripDropDownButton ToolStripButton11;
    private ToolStripDropDownButton ToolStripButton12;
    private ToolStripDropDownButton ToolStripButton6;
    private ToolStripMenuItem EMISheetPrintingToolStripMenuItem;
    private ToolStripMenuItem AgreementPrintingToolStripMenuItem;
    private ToolStripMenuItem TaxToolStripMenuItem;
    private ToolStripMenuItem RegistationSearchToolStripMenuItem;
    private StatusStrip StatusStrip1;
    /// <summary>
    /// A ToolStripStatusLabel is a ToolStripItem rather than a Control, so it is shown by adding it
    /// to a strip's Items collection, not to a Controls collection.
    /// </summary>
    private ToolStripStatusLabel LblAcno;
    private SplitContainer SplitContainer1;
    private FlowLayoutPanel FlowLayoutPanel1;
    private TabControl TabControl2;
    private TabPage TabPage3;
    private TabControl TabControl1;
    private TabPage TabFixed;
    private TabPage TabNotes;
    private TabPage TabPage5;
    private ToolStripStatusLabel ToolStripStatusLabel1;
    private Label LblVehicleno;
    private PictureBox PictureBox2;
    private PictureBox PictureBox1;
    private Label LblModel;
    private ToolStripButton ToolStripButton13;
    private Panel Panel5;
    private GroupBox GroupBox1;
    private Label LblRCPaper;
    private Label Label2;
    private GroupBox GBVehicle;
    private Label LblVehicleNote;
    private GroupBox GBDealer;
    private Label LblDealer;
    private GroupBox GroupBox4;
    private Label Label17;
    private Label LblFCExp;
    private Label Label19;
    private Label LblFCPaper;
    private Label Label21;
    private Label LblICExp;
    private Label Label14;
    private Label LblICPaper;
    private Label Label16;
    private Label LblPCExp;
    private Label Label8;
    private Label LblPCPaper;
    private Label Label11;
    private ToolStripDropDownButton ToolStripButton5;
    private ToolStripMenuItem AccountToolStripMenuItem;
    private ToolStripMenuItem VehicleToolStripMenuItem;
    private Label Label5;
    private Label Label3;
    /// <summary>
    /// A DateTimePicker's Value is always a DateTime and can never be null, so an empty date cannot
    /// be stored in it directly.
    /// </summary>
    private DateTimePicker DtpTimeGiven;
    private GroupBox GBSoldTO;
    private Button Button3;
    private Button Button2;
    private Button Button1;
    private Label LblSoldDAddress;
    private Label LblSoldDealer;
    private Label LblSoldDt;
    private ToolStripStatusLabel LblCompanyName;
    private Panel Panel9;
    private Label LblFolio;
    private Label LblDueUpto;
    private Label lblFinance;
    private Label LblAgdt;
    private Label LblOD;
    private DateTimePicker DtpSolddt;
    private ComboBox CmbSeized;
    private GroupBox PnlSeizingStatus;
    private GroupBox GroupBox2;
    private ComboBox CmbAddressGiven;
    private GroupBox GroupBox5;
    private Label Label9;
    private ToolStripMenuItem BorrowerToolStripMenuItem;
    private ToolStripMenuItem Gurantor1ToolStripMenuItem;
    private ToolStripMenuItem Gurantor2ToolStripMenuItem;
    private ToolStripMenuItem SeizingInfoToolStripMenuItem;
    private ToolStripDropDownButton ToolStripButton2;
    /// <summary>
    /// SezingInfoToolStripMenuItem and SeizingInfoToolStripMenuItem differ by one letter but are
    /// two separate fields, so code meant for one does not reach the other.
    /// </summary>
    private ToolStripMenuItem SezingInfoToolStripMenuItem;
    private ToolStripMenuItem SeizingVoucherToolStripMenuItem;
    private ToolStripMenuItem PaymentToolStripMenuItem;
    private GroupBox GroupBox7;
    private TextBox TxtRemark;
    private ToolStripMenuItem ContinueFinanceToolStripMenuItem;
    private ToolStripMenuItem ReAgreementToolStripMenuItem1;
    private ToolStripMenuItem ReAgreementInfoToolStripMenuItem;
    private ToolStripButton ToolStripButton9;
    private ToolStripMenuItem ContinueToolStripMenuItem;
    private Panel Panel6;
    private TabPage TabTask;
    private Panel Panel7;
    /// <summary>
    /// BtnSave, IconButton1 and IconButton2 use the FontAwesome.Sharp IconButton type rather than
    /// the standard Windows Forms Button.
    /// </summary>
    private FontAwesome.Sharp.IconButton BtnSave;
    private ToolStripMenuItem SelectLettersToolStripMenuItem;
    private ComboBox CmbAccountList;
    private ToolStripMenuItem EmiEntriesToolStripMenuItem;
    private TabPage TabGallary;
    private PictureBox PictureBoxGallary;
    private ListBox ListBox1;
    private TabPage TabUserDefine;
    private TextBox TxtUDNote;
    private Label Label7;
    private ComboBox CmbUserDefine;
    private DateTimePicker DtpUDdt;
    private Label Label6;
    private FontAwesome.Sharp.IconButton IconButton1;
    private Panel Panel8;
    private Panel Panel10;
    private Label Label10;
    private Button Button5;
    private Label LblGStatus;
    private TabPage TabSetting;
    private ComboBox ComboBox1;
    private Button Button6;
    private Button Button7;
    private TextBox TxtANote;
    private ToolStripButton ToolStripButton3;
    private TableLayoutPanel TableLayoutPanel1;
    private Label Label4;
    private Label LblHirerName;
    private Label LblHirerMobile;
    private Label LblGurantorName;
    private Panel Panel11;
    private ToolStripMenuItem RecoverySheetToolStripMenuItem;
    private Label LblTuser;
    private ToolStripMenuItem WhatsAppToolStripMenuItem;
    private ToolStripStatusLabel ToolStripStatusLabel3;
    private ToolStripStatusLabel LblVname;
    private Panel Panel12;
    private Label LblRSP;
    private Label LBLHPA;
    private Label LblMobile;
    private CheckBox CheckBox1;
    private TextBox TxtContract;
    private DateTimePicker DtpCurrentDate;
    private Label Label12;
    private ToolStripMenuItem FromListToolStripMenuItem;
    private ToolStripMenuItem FromFileToolStripMenuItem;
    private ToolStripMenuItem SMSToolStripMenuItem;
    private ToolStripMenuItem SentToolStripMenuItem;
    private ToolStripMenuItem SendToolStripMenuItem;
    private Panel Panel13;
    private ListBox ListBox2;
    private TableLayoutPanel TableLayoutPanel2;
    private TableLayoutPanel TableLayoutPanel3;
    private Label LblDueAmt;
    private Label LblDues;
    private Label LblLedgerBal;
    private TabPage TabInfo;
    private Panel Panel14;
    private ToolStripMenuItem ChequeInfoToolStripMenuItem;
    private TabPage TabIRR;
    private Panel PanelIrr;
    private FontAwesome.Sharp.IconButton IconButton2;
    private Label Label15;
    private DateTimePicker DtpIrr;
    private DateTimePicker DtpSeizeddt;
    /// <summary>
    /// Despite the Txt prefix this is a NumericUpDown, whose Value is a decimal held between
    /// Minimum and Maximum; setting a Value outside that range throws ArgumentOutOfRangeException.
    /// </summary>
    private NumericUpDown TxtIRR;
    private Label Label13;
    private ToolStripMenuItem UpdateToServerToolStripMenuItem;
    private Label LblTenur;
    /// <summary>
    /// Unlike the status labels, LblLanguage is a plain ToolStripLabel.
    /// </summary>
    private ToolStripLabel LblLanguage;
    private Panel Panel15;
    private ToolStripMenuItem OtherVoucherToolStripMenuItem;
    private ToolStripMenuItem OtherVoucherReportToolStripMenuItem;
    private CheckBox ChkKey;
    private Panel Panel16;
    private CheckBox ChkHP;
    private CheckBox ChkTo;
    private Panel Panel17;
    private Panel PnlSeizing;
    private GroupBox GroupBox9;
    private GroupBox GroupBox8;
    private ComboBox CmbGurage;
    private GroupBox GroupBox6;
    private DateTimePicker DateTimePicker1;
    private TextBox TxtSnote;
    private Panel Panel18;
    private Label LblCount;
    private Panel Panel19;
    private ToolStripMenuItem AddRefundInterestToolStripMenuItem;
    private GroupBox GroupBox3;
    private GroupBox GroupBox10;
    /// <summary>
    /// TxtTotalBalance is also a NumericUpDown, so reading it yields a decimal, not text.
    /// </summary>
    private NumericUpDown TxtTotalBalance;
    private ToolStripStatusLabel ToolStripStatusLabel2;
    private ToolStripStatusLabel ToolStripServerUpdate;

    /// <summary>
    /// Starts false and stays false until code sets it.
    /// </summary>
    private bool GallaryLoaded;

    /// <summary>
    /// The Selrebex grids are held as fields with no initialiser, so each stays null until it is
    /// created and assigned. Touching one before that throws NullReferenceException.
    /// </summary>
    private selrebex.EXGRIDLib.exgrid Exgrid1;

    private selrebex.EXGRIDLib.exgrid ExgridIrr;

    private selrebex.EXGRIDLib.exgrid ExgridTask;

    private selrebex.EXGRIDLib.exgrid ExgridUserDefine;

    private selrebex.EXGRIDLib.exgrid ExgridOtherVehicle;

    private selrebex.EXGRIDLib.exgrid ExgridInfo;

    /// <summary>
    /// Stays null until an instance is assigned, so any call through it before then throws
    /// NullReferenceException.
    /// </summary>
    private LorveVio.CustomFunction.FinanceFunction FinanceCal;

    private int FMethod;

    private LorveVio.CustomFunction.AccountInfo AcInfo;

    /// <summary>
    /// These totals and amounts are int, so they hold whole numbers only and wrap in C#'s default
    /// unchecked context: adding 1 to 2,147,483,647 gives -2,147,483,648.
    /// </summary>
    private int TotalHandloan;

    private int TotalDiminising;

    private int TotalFixed;

    private int SeizingAmt;

    /// <summary>
    /// These string fields start as null rather than an empty string, so calling a string method on
    /// one before it is assigned throws NullReferenceException.
    /// </summary>
    private string VehicleNo;

    private string OwnerName;

    private string HirerNo;

    private string G1;

    private string G2;

    /// <summary>
    /// Because NumericUpDown.Value is decimal, copying TxtIRR.Value here needs an explicit (double)
    /// cast; a Value of 12.5m becomes 12.5.
    /// </summary>
    private double IRRrate;

    /// <summary>
    /// Until assigned this holds DateTime.MinValue, which compares as earlier than every other
    /// DateTime value.
    /// </summary>
    private DateTime Agdate;

    private int LoanAmount;

    /// <summary>
    /// Another int field, so the same whole-number and wrap-around limits apply here.
    /// </summary>
    private int VASBAL;

    /// <summary>
    /// Starts at the default value of its type until assigned.
    /// </summary>
    private DbConnectSqlClient.UserRole UserRole1;

    /// <summary>
    /// An int such as LoanAmount converts to decimal without a cast, so LoanAmount 50000 plus
    /// RefundInt 250.75m gives 50250.75m; combining it with the double IRRrate needs an explicit
    /// cast.
    /// </summary>
    private decimal RefundInt;
}
