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
    /// The control fields are private, so code outside this form can reach these parts only through
    /// members that HpAccount exposes itself.
    /// </summary>
    private Panel _Panel2;
    private Panel _Panel3;
    private Panel _Panel4;
    private ToolStrip _ToolStrip1;
    private ToolStripButton _ToolStripButton1;
    private ToolStripDropDownButton _ToolStripButton8;
    private ToolStripMenuItem _RepaymentSheetToolStripMenuItem;
    private ToolStripButton _ToolStripButton4;
    private ToolStripDropDownButton _ToolStripButton10;
    private ToolStripMenuItem _CheckEntriesToolStripMenuItem;
    private ToolStripMenuItem _EMICalculatorToolStripMenuItem;
    private ToolStripDropDownButton _ToolStripButton11;
    private ToolStripDropDownButton _ToolStripButton12;
    private ToolStripDropDownButton _ToolStripButton6;
    private ToolStripMenuItem _EMISheetPrintingToolStripMenuItem;
    private ToolStripMenuItem _AgreementPrintingToolStripMenuItem;
    private ToolStripMenuItem _TaxToolStripMenuItem;
    private ToolStripMenuItem _RegistationSearchToolStripMenuItem;
    private StatusStrip _StatusStrip1;
    private ToolStripStatusLabel _LblAcno;
    private SplitContainer _SplitContainer1;
    private FlowLayoutPanel _FlowLayoutPanel1;
    private TabControl _TabControl2;
    private TabPage _TabPage3;
    private TabControl _TabControl1;
    private TabPage _TabFixed;
    private TabPage _TabNotes;
    private TabPage _TabPage5;
    private ToolStripStatusLabel _ToolStripStatusLabel1;
    private Label _LblVehicleno;
    private PictureBox _PictureBox2;
    private PictureBox _PictureBox1;
    private Label _LblModel;
    private ToolStripButton _ToolStripButton13;
    private Panel _Panel5;
    private GroupBox _GroupBox1;
    private Label _LblRCPaper;
    private Label _Label2;
    private GroupBox _GBVehicle;
    private Label _LblVehicleNote;
    private GroupBox _GBDealer;
    private Label _LblDealer;
    private GroupBox _GroupBox4;
    private Label _Label17;
    private Label _LblFCExp;
    private Label _Label19;
    private Label _LblFCPaper;
    private Label _Label21;
    private Label _LblICExp;
    private Label _Label14;
    private Label _LblICPaper;
    private Label _Label16;
    private Label _LblPCExp;
    private Label _Label8;
    private Label _LblPCPaper;
    private Label _Label11;
    private ToolStripDropDownButton _ToolStripButton5;
    private ToolStripMenuItem _AccountToolStripMenuItem;
    private ToolStripMenuItem _VehicleToolStripMenuItem;
    private Label _Label5;
    private Label _Label3;
    private DateTimePicker _DtpTimeGiven;
    private GroupBox _GBSoldTO;
    private Button _Button3;
    private Button _Button2;
    private Button _Button1;
    private Label _LblSoldDAddress;
    private Label _LblSoldDealer;
    private Label _LblSoldDt;
    private ToolStripStatusLabel _LblCompanyName;
    private Panel _Panel9;
    private Label _LblFolio;
    private Label _LblDueUpto;
    private Label _lblFinance;
    private Label _LblAgdt;
    private Label _LblOD;
    private DateTimePicker _DtpSolddt;
    private ComboBox _CmbSeized;
    private GroupBox _PnlSeizingStatus;
    private GroupBox _GroupBox2;
    private ComboBox _CmbAddressGiven;
    private GroupBox _GroupBox5;
    private Label _Label9;
    private ToolStripMenuItem _BorrowerToolStripMenuItem;
    private ToolStripMenuItem _Gurantor1ToolStripMenuItem;
    private ToolStripMenuItem _Gurantor2ToolStripMenuItem;
    private ToolStripMenuItem _SeizingInfoToolStripMenuItem;
    private ToolStripDropDownButton _ToolStripButton2;
    private ToolStripMenuItem _SezingInfoToolStripMenuItem;
    private ToolStripMenuItem _SeizingVoucherToolStripMenuItem;
    private ToolStripMenuItem _PaymentToolStripMenuItem;
    private GroupBox _GroupBox7;
    private TextBox _TxtRemark;
    private ToolStripMenuItem _ContinueFinanceToolStripMenuItem;
    private ToolStripMenuItem _ReAgreementToolStripMenuItem1;
    private ToolStripMenuItem _ReAgreementInfoToolStripMenuItem;
    private ToolStripButton _ToolStripButton9;
    private ToolStripMenuItem _ContinueToolStripMenuItem;
    private Panel _Panel6;
    private TabPage _TabTask;
    private Panel _Panel7;
    private FontAwesome.Sharp.IconButton _BtnSave;
    private ToolStripMenuItem _SelectLettersToolStripMenuItem;
    private ComboBox _CmbAccountList;
    private ToolStripMenuItem _EmiEntriesToolStripMenuItem;
    private TabPage _TabGallary;
    private PictureBox _PictureBoxGallary;
    private ListBox _ListBox1;
    private TabPage _TabUserDefine;
    private TextBox _TxtUDNote;
    private Label _Label7;
    private ComboBox _CmbUserDefine;
    private DateTimePicker _DtpUDdt;
    private Label _Label6;
    private FontAwesome.Sharp.IconButton _IconButton1;
    private Panel _Panel8;
    private Panel _Panel10;
    private Label _Label10;
    private Button _Button5;
    private Label _LblGStatus;
    private TabPage _TabSetting;
    private ComboBox _ComboBox1;
    private Button _Button6;
    private Button _Button7;
    private TextBox _TxtANote;
    private ToolStripButton _ToolStripButton3;
    private TableLayoutPanel _TableLayoutPanel1;
    private Label _Label4;
    private Label _LblHirerName;
    private Label _LblHirerMobile;
    private Label _LblGurantorName;
    private Panel _Panel11;
    private ToolStripMenuItem _RecoverySheetToolStripMenuItem;
    private Label _LblTuser;
    private ToolStripMenuItem _WhatsAppToolStripMenuItem;
    private ToolStripStatusLabel _ToolStripStatusLabel3;
    private ToolStripStatusLabel _LblVname;
    private Panel _Panel12;
    private Label _LblRSP;
    private Label _LBLHPA;
    private Label _LblMobile;
    private CheckBox _CheckBox1;
    private TextBox _TxtContract;
    private DateTimePicker _DtpCurrentDate;
    private Label _Label12;
    private ToolStripMenuItem _FromListToolStripMenuItem;
    private ToolStripMenuItem _FromFileToolStripMenuItem;
    private ToolStripMenuItem _SMSToolStripMenuItem;
    private ToolStripMenuItem _SentToolStripMenuItem;
    private ToolStripMenuItem _SendToolStripMenuItem;
    private Panel _Panel13;
    private ListBox _ListBox2;
    private TableLayoutPanel _TableLayoutPanel2;
    private TableLayoutPanel _TableLayoutPanel3;
    private Label _LblDueAmt;
    private Label _LblDues;
    private Label _LblLedgerBal;
    private TabPage _TabInfo;
    private Panel _Panel14;
    private ToolStripMenuItem _ChequeInfoToolStripMenuItem;
    private TabPage _TabIRR;
    private Panel _PanelIrr;
    private FontAwesome.Sharp.IconButton _IconButton2;
    private Label _Label15;
    private DateTimePicker _DtpIrr;
    private DateTimePicker _DtpSeizeddt;
    private NumericUpDown _TxtIRR;
    private Label _Label13;
    private ToolStripMenuItem _UpdateToServerToolStripMenuItem;
    private Label _LblTenur;
    private ToolStripLabel _LblLanguage;
    private Panel _Panel15;
    private ToolStripMenuItem _OtherVoucherToolStripMenuItem;
    private ToolStripMenuItem _OtherVoucherReportToolStripMenuItem;
    private CheckBox _ChkKey;
    private Panel _Panel16;
    private CheckBox _ChkHP;
    private CheckBox _ChkTo;
    private Panel _Panel17;
    private Panel _PnlSeizing;
    private GroupBox _GroupBox9;
    private GroupBox _GroupBox8;
    private ComboBox _CmbGurage;
    private GroupBox _GroupBox6;
    private DateTimePicker _DateTimePicker1;
    private TextBox _TxtSnote;
    private Panel _Panel18;
    private Label _LblCount;
    private Panel _Panel19;
    private ToolStripMenuItem _AddRefundInterestToolStripMenuItem;
    private GroupBox _GroupBox3;
    private GroupBox _GroupBox10;
    private NumericUpDown _TxtTotalBalance;
    private ToolStripStatusLabel _ToolStripStatusLabel2;
    private ToolStripStatusLabel _ToolStripServerUpdate;

    /// <summary>
    /// This is false until something sets it. A reader can test it to tell whether the gallery tab
    /// has been filled yet.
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
    /// This is null until it is assigned. Nothing declared here creates it.
    /// </summary>
    private LorveVio.CustomFunction.FinanceFunction FinanceCal;

    private int FMethod;

    /// <summary>
    /// This is also null until it is assigned, so any read of account details has to happen after
    /// it is set.
    /// </summary>
    private LorveVio.CustomFunction.AccountInfo AcInfo;

    /// <summary>
    /// The totals and the seizing amount are int, so they hold whole units only. Converting a
    /// decimal or double into them drops the fraction, for example 1250.75 becomes 1250 under an
    /// explicit cast. Summing large amounts can also overflow past 2,147,483,647 unless the
    /// arithmetic is checked.
    /// </summary>
    private int TotalHandloan;

    private int TotalDiminising;

    private int TotalFixed;

    private int SeizingAmt;

    /// <summary>
    /// These strings are null until they are assigned. Compare with string.IsNullOrEmpty rather
    /// than ==, or a missing value and an empty one will be treated differently.
    /// </summary>
    private string VehicleNo;

    private string OwnerName;

    private string HirerNo;

    private string G1;

    private string G2;

    /// <summary>
    /// The IRR rate is a double, while the refund below is a decimal. Mixing the two in one
    /// expression needs an explicit cast. The double also cannot hold every decimal fraction
    /// exactly, so compare it with a tolerance rather than ==.
    /// </summary>
    private double IRRrate;

    /// <summary>
    /// Until it is set, this holds DateTime.MinValue (0001-01-01). Any tenure or interest-day count
    /// taken from it before loading would come out as thousands of years.
    /// </summary>
    private DateTime Agdate;

    /// <summary>
    /// The loan amount is an int, like the totals above. A decimal result must be rounded or cast
    /// explicitly before it is stored here, and the chosen rounding decides whether paise or cents
    /// are dropped or carried.
    /// </summary>
    private int LoanAmount;

    private int VASBAL;

    /// <summary>
    /// This is null until a role is assigned. Checks that gate actions on the user's role must run
    /// only after it is set.
    /// </summary>
    private DbConnectSqlClient.UserRole UserRole1;

    /// <summary>
    /// The refund interest is kept as a decimal so fractional interest survives. Storing it into
    /// one of the int amounts above needs an explicit conversion, which truncates toward zero, for
    /// example 99.9m becomes 99.
    /// </summary>
    private decimal RefundInt;
}
