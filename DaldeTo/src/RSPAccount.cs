/*
 * Declares the controls and per-account figures of the RSP account form. The constructor builds
 * the three grids in code and attaches the event handlers. The account number passed to the
 * constructor goes into LblAcno, which the handlers use as the key for their queries, note files
 * and child forms. FinanceCal is the single FinanceFunction instance the handlers share for
 * colours, totals and letter data. When the form loads, ToolStripButton13_Click runs, so the first
 * display follows the same path as that button.
 */
using System;
using System.Windows.Forms;

namespace DaldeTo
{
    /// <summary>
    /// The RSP account screen: the controls its designer creates, the grids, the account's figures,
    /// and the wiring of the handlers of RSPAccount.EmiSheet.cs and RSPAccount.Menus.cs.
    /// </summary>
    public partial class RSPAccount : Form
    {
        private Panel Panel2;
        private Panel Panel11;
        private Label LblTenur;
        private Label Label12;
        private Label LblOD;
        private Panel Panel9;
        private Label lblFinance;
        private Label LblAgdt;
        private Label LblFolio;
        private Label LblContract;
        private Panel Panel5;
        private Label LblHirerName;
        private Label Label4;
        private Label LblHirerMobile;
        private Label LblGurantorName;
        private Panel Panel1;
        /// <summary>
        /// Its Tag, not its Text, holds the vehicle key that the task list and new tasks use.
        /// </summary>
        private Label LblVehicleno;
        private Label LblModel;
        private Label Label1;
        private Panel Panel3;
        private Panel Panel6;
        private Label LblDueUpto;
        private StatusStrip StatusStrip1;
        /// <summary>
        /// Holds the account number; the handlers read its Text for queries, note paths and child
        /// forms.
        /// </summary>
        private ToolStripStatusLabel LblAcno;
        private ToolStripStatusLabel ToolStripStatusLabel1;
        private ToolStripStatusLabel ToolStripStatusLabel2;
        private ToolStripStatusLabel ToolStripStatusLabel3;
        private ToolStripStatusLabel LblVname;
        private Panel Panel4;
        private GroupBox GroupBox8;
        private GroupBox GroupBox6;
        private TextBox TxtRemark;
        private GroupBox GroupBox5;
        private Label Label9;
        private GroupBox GroupBox7;
        private DateTimePicker DtpTimeGiven;
        private ToolStrip ToolStrip1;
        private ToolStripButton ToolStripButton1;
        private ToolStripDropDownButton ToolStripButton2;
        private ToolStripMenuItem SeizingVoucherToolStripMenuItem;
        private ToolStripMenuItem ContinueFinanceToolStripMenuItem;
        private ToolStripMenuItem ReAgreementToolStripMenuItem1;
        private ToolStripButton ToolStripButton9;
        private ToolStripDropDownButton ToolStripButton8;
        private ToolStripMenuItem RepaymentSheetToolStripMenuItem;
        private ToolStripMenuItem SezingInfoToolStripMenuItem;
        private ToolStripMenuItem ReAgreementInfoToolStripMenuItem;
        private ToolStripMenuItem ContinueToolStripMenuItem;
        private ToolStripMenuItem EmiEntriesToolStripMenuItem;
        private ToolStripDropDownButton ToolStripButton6;
        private ToolStripMenuItem EMISheetPrintingToolStripMenuItem;
        private ToolStripMenuItem AgreementPrintingToolStripMenuItem;
        private ToolStripMenuItem SelectLettersToolStripMenuItem;
        private ToolStripDropDownButton ToolStripButton5;
        private ToolStripMenuItem AccountToolStripMenuItem;
        private ToolStripMenuItem VehicleToolStripMenuItem;
        private ToolStripMenuItem BorrowerToolStripMenuItem;
        private ToolStripMenuItem Gurantor1ToolStripMenuItem;
        private ToolStripMenuItem Gurantor2ToolStripMenuItem;
        private ToolStripButton ToolStripButton4;
        private ToolStripDropDownButton ToolStripButton3;
        private ToolStripDropDownButton ToolStripButton10;
        private ToolStripMenuItem CheckEntriesToolStripMenuItem;
        private ToolStripMenuItem EMICalculatorToolStripMenuItem;
        private ToolStripDropDownButton ToolStripButton11;
        private ToolStripDropDownButton ToolStripButton12;
        private ToolStripMenuItem TaxToolStripMenuItem;
        private ToolStripMenuItem RegistationSearchToolStripMenuItem;
        private ToolStripButton ToolStripButton13;
        private ToolStripButton ToolStripButton7;
        private SplitContainer SplitContainer1;
        private TabControl TabControl2;
        private TabPage TabPage3;
        private Label Label5;
        private Label Label3;
        private PictureBox PictureBox2;
        private PictureBox PictureBox1;
        private TabPage TabPage5;
        private TabControl TabControl1;
        private TabPage TabPage1;
        private TabPage TabPage2;
        private Button Button4;
        private RichTextBox RichTextBox1;
        private TabPage TabPage4;
        private FontAwesome.Sharp.IconButton BtnSave;
        private Panel Panel7;
        private TabPage TabIRR;
        private Panel PanelIrr;
        private Panel Panel8;
        private Label Label13;
        private FontAwesome.Sharp.IconButton IconButton2;
        /// <summary>
        /// Annual rate for the IRR tab; a value of zero or below leaves the grid unbuilt.
        /// </summary>
        private NumericUpDown TxtIRR;
        private Label Label15;
        /// <summary>
        /// End date of the IRR schedule; interest after the last receipt runs up to this date.
        /// </summary>
        private DateTimePicker DtpIrr;
        private FlowLayoutPanel FlowLayoutPanel1;
        private GroupBox GBDealer;
        private Label LblDealer;
        private GroupBox GroupBox3;
        /// <summary>
        /// Two handlers run on each selection change, in the order the constructor attaches them.
        /// </summary>
        private ComboBox CmbSeized;
        private GroupBox GroupBox1;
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
        private Label LblRCPaper;
        private Label Label2;
        private GroupBox GBVehicle;
        private Label LblVehicleNote;

        /// <summary>
        /// Created in the constructor rather than by the designer, this grid fills TabPage1 and
        /// calls ExgridDbl on double-click.
        /// </summary>
        private selrebex.EXGRIDLib.exgrid Exgrid1;

        /// <summary>
        /// Hosted in PanelIrr; IconButton2_Click rebuilds its columns and rows each time.
        /// </summary>
        private selrebex.EXGRIDLib.exgrid ExgridIrr;

        /// <summary>
        /// Hosted in Panel7, this grid lists tasks for the vehicle and is refilled when TabPage4 is
        /// entered and after an OK task edit.
        /// </summary>
        private selrebex.EXGRIDLib.exgrid ExgridTask;

        /// <summary>
        /// Shared by the handlers for seizing colours, foreclosure figures and the data set merged
        /// into letters.
        /// </summary>
        private LorveVio.CustomFunction.FinanceFunction FinanceCal;

        private int FMethod;

        /// <summary>
        /// Passed to the foreclosure window as its hand-loan total.
        /// </summary>
        private int TotalHandloan;

        private int TotalDiminising;

        private string VehicleNo;

        private string OwnerName;

        private string HirerNo;

        private string G1;

        private string G2;

        /// <summary>
        /// Agreement date; the IRR schedule counts days from it to the first receipt.
        /// </summary>
        private DateTime Agdate;

        /// <summary>
        /// Opening principal of the IRR schedule.
        /// </summary>
        private int LoanAmount;

        public RSPAccount(string acno)
        {
            // InitializeComponent must come first so the controls exist before the account number
            // and grids are placed on them.
            InitializeComponent();
            LblAcno.Text = acno;
            // FinanceCal is created here, before the Load event, so handlers running from Load
            // find it set.
            FinanceCal = new LorveVio.CustomFunction.FinanceFunction();
            // Each grid is docked to fill its host, so it resizes with that host.
            Exgrid1 = new selrebex.EXGRIDLib.exgrid { Dock = DockStyle.Fill };
            TabPage1.Controls.Add(Exgrid1);
            ExgridIrr = new selrebex.EXGRIDLib.exgrid { Dock = DockStyle.Fill };
            PanelIrr.Controls.Add(ExgridIrr);
            ExgridTask = new selrebex.EXGRIDLib.exgrid { Dock = DockStyle.Fill };
            Panel7.Controls.Add(ExgridTask);
            // Double-clicks go through lambdas because ExgridDbl and ExgridTaskDbl take no event
            // arguments.
            Exgrid1.DoubleClick += (sender, e) => ExgridDbl();
            ExgridTask.DoubleClick += (sender, e) => ExgridTaskDbl();
            SplitContainer1.SplitterMoved += SplitContainer1_SplitterMoved;
            ToolStripButton1.Click += ToolStripButton1_Click;
            ToolStripButton13.Click += ToolStripButton13_Click;
            DtpTimeGiven.DragLeave += DateTimePicker1_DragLeave;
            VehicleToolStripMenuItem.Click += VehicleToolStripMenuItem_Click;
            AccountToolStripMenuItem.Click += AccountToolStripMenuItem_Click;
            // Both seizing handlers are attached; CmbSeized_SelectedIndexChanged runs before the
            // colouring one.
            CmbSeized.SelectedIndexChanged += CmbSeized_SelectedIndexChanged;
            CmbSeized.SelectedIndexChanged += CmbSeized_SelectedIndexChanged_1;
            Label9.Click += Label9_Click;
            BorrowerToolStripMenuItem.Click += BorrowerToolStripMenuItem_Click;
            Gurantor1ToolStripMenuItem.Click += Gurantor1ToolStripMenuItem_Click;
            Gurantor2ToolStripMenuItem.Click += Gurantor2ToolStripMenuItem_Click;
            Button4.Click += Button4_Click;
            TabControl1.SelectedIndexChanged += TabControl1_SelectedIndexChanged;
            SeizingVoucherToolStripMenuItem.Click += SeizingVoucherToolStripMenuItem_Click;
            ContinueFinanceToolStripMenuItem.Click += ContinueFinanceToolStripMenuItem_Click;
            ReAgreementToolStripMenuItem1.Click += ReAgreementToolStripMenuItem1_Click;
            ToolStripButton9.Click += ToolStripButton9_Click;
            SezingInfoToolStripMenuItem.Click += SezingInfoToolStripMenuItem_Click;
            ReAgreementInfoToolStripMenuItem.Click += ReAgreementInfoToolStripMenuItem_Click;
            ContinueToolStripMenuItem.Click += ContinueToolStripMenuItem_Click;
            ToolStripButton4.Click += ToolStripButton4_Click;
            BtnSave.Click += BtnSave_Click;
            TabPage4.Enter += TabPage4_Enter;
            SelectLettersToolStripMenuItem.Click += SelectLettersToolStripMenuItem_Click;
            EmiEntriesToolStripMenuItem.Click += EmiEntriesToolStripMenuItem_Click;
            IconButton2.Click += IconButton2_Click;
            CheckEntriesToolStripMenuItem.Click += CheckEntriesToolStripMenuItem_Click;
            // Loading the form runs the same handler as ToolStripButton13, with the form as
            // sender.
            Load += (sender, e) => ToolStripButton13_Click(sender, e);
        }
    }
}
