using System.Drawing;
using System.Windows.Forms;

namespace DaldeTo
{
    public partial class HpAccount : Form
    {
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(HpAccount));
            Panel2 = new Panel();
            TableLayoutPanel1 = new TableLayoutPanel();
            Panel5 = new Panel();
            LblGurantorName = new Label();
            LblHirerMobile = new Label();
            LblHirerName = new Label();
            Label4 = new Label();
            Panel9 = new Panel();
            TxtContract = new TextBox();
            lblFinance = new Label();
            LblAgdt = new Label();
            Panel11 = new Panel();
            LblTenur = new Label();
            Label12 = new Label();
            LblFolio = new Label();
            LblOD = new Label();
            Panel12 = new Panel();
            DtpCurrentDate = new DateTimePicker();
            LBLHPA = new Label();
            LblRSP = new Label();
            GroupBox3 = new GroupBox();
            LblVehicleno = new Label();
            LblModel = new Label();
            Panel3 = new Panel();
            TableLayoutPanel3 = new TableLayoutPanel();
            LblLedgerBal = new Label();
            LblDueAmt = new Label();
            LblDues = new Label();
            CmbAccountList = new ComboBox();
            LblDueUpto = new Label();
            Panel6 = new Panel();
            StatusStrip1 = new StatusStrip();
            LblAcno = new ToolStripStatusLabel();
            ToolStripStatusLabel1 = new ToolStripStatusLabel();
            LblCompanyName = new ToolStripStatusLabel();
            ToolStripStatusLabel3 = new ToolStripStatusLabel();
            LblVname = new ToolStripStatusLabel();
            ToolStripStatusLabel2 = new ToolStripStatusLabel();
            ToolStripServerUpdate = new ToolStripStatusLabel();
            Panel4 = new Panel();
            TableLayoutPanel2 = new TableLayoutPanel();
            ListBox2 = new ListBox();
            Panel13 = new Panel();
            GroupBox10 = new GroupBox();
            TxtTotalBalance = new NumericUpDown();
            TxtRemark = new TextBox();
            GroupBox7 = new GroupBox();
            LblTuser = new Label();
            DtpTimeGiven = new DateTimePicker();
            GroupBox5 = new GroupBox();
            Label9 = new Label();
            ToolStrip1 = new ToolStrip();
            ToolStripButton1 = new ToolStripButton();
            ToolStripButton2 = new ToolStripDropDownButton();
            SeizingVoucherToolStripMenuItem = new ToolStripMenuItem();
            PaymentToolStripMenuItem = new ToolStripMenuItem();
            ContinueFinanceToolStripMenuItem = new ToolStripMenuItem();
            ReAgreementToolStripMenuItem1 = new ToolStripMenuItem();
            OtherVoucherToolStripMenuItem = new ToolStripMenuItem();
            ToolStripButton9 = new ToolStripButton();
            ToolStripButton8 = new ToolStripDropDownButton();
            RepaymentSheetToolStripMenuItem = new ToolStripMenuItem();
            SezingInfoToolStripMenuItem = new ToolStripMenuItem();
            ReAgreementInfoToolStripMenuItem = new ToolStripMenuItem();
            ContinueToolStripMenuItem = new ToolStripMenuItem();
            EmiEntriesToolStripMenuItem = new ToolStripMenuItem();
            ChequeInfoToolStripMenuItem = new ToolStripMenuItem();
            OtherVoucherReportToolStripMenuItem = new ToolStripMenuItem();
            ToolStripButton6 = new ToolStripDropDownButton();
            EMISheetPrintingToolStripMenuItem = new ToolStripMenuItem();
            AgreementPrintingToolStripMenuItem = new ToolStripMenuItem();
            SelectLettersToolStripMenuItem = new ToolStripMenuItem();
            FromListToolStripMenuItem = new ToolStripMenuItem();
            FromFileToolStripMenuItem = new ToolStripMenuItem();
            RecoverySheetToolStripMenuItem = new ToolStripMenuItem();
            ToolStripButton5 = new ToolStripDropDownButton();
            AccountToolStripMenuItem = new ToolStripMenuItem();
            VehicleToolStripMenuItem = new ToolStripMenuItem();
            BorrowerToolStripMenuItem = new ToolStripMenuItem();
            Gurantor1ToolStripMenuItem = new ToolStripMenuItem();
            Gurantor2ToolStripMenuItem = new ToolStripMenuItem();
            ToolStripButton4 = new ToolStripButton();
            ToolStripButton10 = new ToolStripDropDownButton();
            CheckEntriesToolStripMenuItem = new ToolStripMenuItem();
            EMICalculatorToolStripMenuItem = new ToolStripMenuItem();
            UpdateToServerToolStripMenuItem = new ToolStripMenuItem();
            AddRefundInterestToolStripMenuItem = new ToolStripMenuItem();
            ToolStripButton11 = new ToolStripDropDownButton();
            WhatsAppToolStripMenuItem = new ToolStripMenuItem();
            SMSToolStripMenuItem = new ToolStripMenuItem();
            SentToolStripMenuItem = new ToolStripMenuItem();
            SendToolStripMenuItem = new ToolStripMenuItem();
            ToolStripButton12 = new ToolStripDropDownButton();
            TaxToolStripMenuItem = new ToolStripMenuItem();
            RegistationSearchToolStripMenuItem = new ToolStripMenuItem();
            ToolStripButton13 = new ToolStripButton();
            ToolStripButton3 = new ToolStripButton();
            LblLanguage = new ToolStripLabel();
            SplitContainer1 = new SplitContainer();
            TabControl2 = new TabControl();
            TabPage3 = new TabPage();
            GBSoldTO = new GroupBox();
            LblMobile = new Label();
            DtpSolddt = new DateTimePicker();
            LblSoldDAddress = new Label();
            LblSoldDealer = new Label();
            LblSoldDt = new Label();
            Button3 = new Button();
            Button2 = new Button();
            Button1 = new Button();
            Label5 = new Label();
            Label3 = new Label();
            PictureBox2 = new PictureBox();
            PictureBox1 = new PictureBox();
            TabPage5 = new TabPage();
            TabControl1 = new TabControl();
            TabFixed = new TabPage();
            Panel10 = new Panel();
            Panel18 = new Panel();
            GBDealer = new GroupBox();
            LblDealer = new Label();
            GBVehicle = new GroupBox();
            LblVehicleNote = new Label();
            GroupBox1 = new GroupBox();
            Panel16 = new Panel();
            Label2 = new Label();
            LblRCPaper = new Label();
            Label11 = new Label();
            LblFCExp = new Label();
            LblPCPaper = new Label();
            Label19 = new Label();
            Label8 = new Label();
            LblFCPaper = new Label();
            LblPCExp = new Label();
            Label21 = new Label();
            Label16 = new Label();
            LblICExp = new Label();
            LblICPaper = new Label();
            Label14 = new Label();
            ChkHP = new CheckBox();
            ChkTo = new CheckBox();
            ChkKey = new CheckBox();
            GroupBox2 = new GroupBox();
            CmbAddressGiven = new ComboBox();
            PnlSeizing = new Panel();
            GroupBox9 = new GroupBox();
            TxtSnote = new TextBox();
            GroupBox8 = new GroupBox();
            CmbGurage = new ComboBox();
            GroupBox6 = new GroupBox();
            DtpSeizeddt = new DateTimePicker();
            PnlSeizingStatus = new GroupBox();
            CmbSeized = new ComboBox();
            TabNotes = new TabPage();
            TxtANote = new TextBox();
            TabTask = new TabPage();
            BtnSave = new FontAwesome.Sharp.IconButton();
            Panel7 = new Panel();
            TabGallary = new TabPage();
            LblGStatus = new Label();
            Button5 = new Button();
            ListBox1 = new ListBox();
            PictureBoxGallary = new PictureBox();
            TabUserDefine = new TabPage();
            Panel8 = new Panel();
            Panel17 = new Panel();
            LblCount = new Label();
            TxtUDNote = new TextBox();
            Label10 = new Label();
            IconButton1 = new FontAwesome.Sharp.IconButton();
            Label6 = new Label();
            Label7 = new Label();
            DtpUDdt = new DateTimePicker();
            CmbUserDefine = new ComboBox();
            TabSetting = new TabPage();
            CheckBox1 = new CheckBox();
            Button7 = new Button();
            Button6 = new Button();
            GroupBox4 = new GroupBox();
            ComboBox1 = new ComboBox();
            TabInfo = new TabPage();
            Panel14 = new Panel();
            TabIRR = new TabPage();
            PanelIrr = new Panel();
            Panel19 = new Panel();
            IconButton2 = new FontAwesome.Sharp.IconButton();
            TxtIRR = new NumericUpDown();
            DtpIrr = new DateTimePicker();
            Label15 = new Label();
            Label13 = new Label();
            Panel15 = new Panel();
            Label17 = new Label();
            Panel2.SuspendLayout();
            TableLayoutPanel1.SuspendLayout();
            Panel5.SuspendLayout();
            Panel9.SuspendLayout();
            Panel11.SuspendLayout();
            Panel12.SuspendLayout();
            GroupBox3.SuspendLayout();
            Panel3.SuspendLayout();
            TableLayoutPanel3.SuspendLayout();
            StatusStrip1.SuspendLayout();
            Panel4.SuspendLayout();
            TableLayoutPanel2.SuspendLayout();
            Panel13.SuspendLayout();
            GroupBox10.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)TxtTotalBalance).BeginInit();
            GroupBox7.SuspendLayout();
            GroupBox5.SuspendLayout();
            ToolStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)SplitContainer1).BeginInit();
            SplitContainer1.Panel1.SuspendLayout();
            SplitContainer1.Panel2.SuspendLayout();
            SplitContainer1.SuspendLayout();
            TabControl2.SuspendLayout();
            TabPage3.SuspendLayout();
            GBSoldTO.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)PictureBox2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox1).BeginInit();
            TabControl1.SuspendLayout();
            TabFixed.SuspendLayout();
            Panel18.SuspendLayout();
            GBDealer.SuspendLayout();
            GBVehicle.SuspendLayout();
            GroupBox1.SuspendLayout();
            Panel16.SuspendLayout();
            GroupBox2.SuspendLayout();
            PnlSeizing.SuspendLayout();
            GroupBox9.SuspendLayout();
            GroupBox8.SuspendLayout();
            GroupBox6.SuspendLayout();
            PnlSeizingStatus.SuspendLayout();
            TabNotes.SuspendLayout();
            TabTask.SuspendLayout();
            TabGallary.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)PictureBoxGallary).BeginInit();
            TabUserDefine.SuspendLayout();
            Panel17.SuspendLayout();
            TabSetting.SuspendLayout();
            GroupBox4.SuspendLayout();
            TabInfo.SuspendLayout();
            TabIRR.SuspendLayout();
            Panel19.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)TxtIRR).BeginInit();
            Panel15.SuspendLayout();
            SuspendLayout();
            // 
            // Panel2
            // 
            Panel2.BackColor = Color.FromArgb(64, 64, 64);
            Panel2.Controls.Add(TableLayoutPanel1);
            Panel2.Controls.Add(GroupBox3);
            Panel2.Dock = DockStyle.Top;
            Panel2.Location = new Point(5, 31);
            Panel2.Name = "Panel2";
            Panel2.Padding = new Padding(1);
            Panel2.Size = new Size(1053, 79);
            Panel2.TabIndex = 1;
            // 
            // TableLayoutPanel1
            // 
            TableLayoutPanel1.ColumnCount = 4;
            TableLayoutPanel1.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 35.74051f));
            TableLayoutPanel1.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 16.40147f));
            TableLayoutPanel1.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 26.28032f));
            TableLayoutPanel1.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 21.56334f));
            TableLayoutPanel1.Controls.Add(Panel5, 0, 0);
            TableLayoutPanel1.Controls.Add(Panel9, 2, 0);
            TableLayoutPanel1.Controls.Add(Panel11, 1, 0);
            TableLayoutPanel1.Controls.Add(Panel12, 3, 0);
            TableLayoutPanel1.Dock = DockStyle.Fill;
            TableLayoutPanel1.Location = new Point(240, 1);
            TableLayoutPanel1.Name = "TableLayoutPanel1";
            TableLayoutPanel1.RowCount = 1;
            TableLayoutPanel1.RowStyles.Add(new RowStyle(SizeType.Percent, 100f));
            TableLayoutPanel1.Size = new Size(812, 77);
            TableLayoutPanel1.TabIndex = 5;
            // 
            // Panel5
            // 
            Panel5.AutoScroll = true;
            Panel5.Controls.Add(LblGurantorName);
            Panel5.Controls.Add(LblHirerMobile);
            Panel5.Controls.Add(LblHirerName);
            Panel5.Controls.Add(Label4);
            Panel5.Dock = DockStyle.Fill;
            Panel5.Location = new Point(1, 1);
            Panel5.Margin = new Padding(1);
            Panel5.Name = "Panel5";
            Panel5.Padding = new Padding(5, 1, 5, 1);
            Panel5.Size = new Size(288, 75);
            Panel5.TabIndex = 3;
            // 
            // LblGurantorName
            // 
            LblGurantorName.Dock = DockStyle.Bottom;
            LblGurantorName.Font = new Font("Segoe UI", 8f);
            LblGurantorName.ForeColor = Color.PeachPuff;
            LblGurantorName.Location = new Point(5, 56);
            LblGurantorName.Name = "LblGurantorName";
            LblGurantorName.Size = new Size(278, 18);
            LblGurantorName.TabIndex = 3;
            LblGurantorName.Text = "Gurantor :";
            LblGurantorName.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // LblHirerMobile
            // 
            LblHirerMobile.Dock = DockStyle.Top;
            LblHirerMobile.Font = new Font("Segoe UI", 9f);
            LblHirerMobile.ForeColor = SystemColors.Control;
            LblHirerMobile.Location = new Point(5, 33);
            LblHirerMobile.Name = "LblHirerMobile";
            LblHirerMobile.Size = new Size(278, 15);
            LblHirerMobile.TabIndex = 2;
            LblHirerMobile.Text = "Mobile No.";
            LblHirerMobile.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // LblHirerName
            // 
            LblHirerName.Dock = DockStyle.Top;
            LblHirerName.Font = new Font("Segoe UI", 12f, FontStyle.Bold);
            LblHirerName.ForeColor = SystemColors.ControlLight;
            LblHirerName.Location = new Point(5, 14);
            LblHirerName.Margin = new Padding(0);
            LblHirerName.Name = "LblHirerName";
            LblHirerName.Size = new Size(278, 19);
            LblHirerName.TabIndex = 1;
            LblHirerName.Text = "Hirer Name";
            LblHirerName.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label4
            // 
            Label4.Dock = DockStyle.Top;
            Label4.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label4.ForeColor = SystemColors.ActiveCaption;
            Label4.Location = new Point(5, 1);
            Label4.Name = "Label4";
            Label4.Size = new Size(278, 13);
            Label4.TabIndex = 0;
            Label4.Text = "Owner Name";
            // 
            // Panel9
            // 
            Panel9.Controls.Add(TxtContract);
            Panel9.Controls.Add(lblFinance);
            Panel9.Controls.Add(LblAgdt);
            Panel9.Dock = DockStyle.Fill;
            Panel9.Location = new Point(426, 3);
            Panel9.Name = "Panel9";
            Panel9.Size = new Size(207, 71);
            Panel9.TabIndex = 4;
            // 
            // TxtContract
            // 
            TxtContract.BackColor = SystemColors.ScrollBar;
            TxtContract.BorderStyle = BorderStyle.FixedSingle;
            TxtContract.Dock = DockStyle.Bottom;
            TxtContract.Location = new Point(0, 48);
            TxtContract.Margin = new Padding(0);
            TxtContract.Name = "TxtContract";
            TxtContract.Size = new Size(207, 23);
            TxtContract.TabIndex = 10;
            TxtContract.TabStop = false;
            // 
            // lblFinance
            // 
            lblFinance.Dock = DockStyle.Top;
            lblFinance.Font = new Font("Segoe UI", 10f, FontStyle.Bold);
            lblFinance.ForeColor = Color.Pink;
            lblFinance.Location = new Point(0, 13);
            lblFinance.Name = "lblFinance";
            lblFinance.Size = new Size(207, 19);
            lblFinance.TabIndex = 8;
            lblFinance.Text = "Loan Amount :";
            // 
            // LblAgdt
            // 
            LblAgdt.Dock = DockStyle.Top;
            LblAgdt.Font = new Font("Segoe UI", 8f);
            LblAgdt.ForeColor = SystemColors.Control;
            LblAgdt.Location = new Point(0, 0);
            LblAgdt.Name = "LblAgdt";
            LblAgdt.Size = new Size(207, 13);
            LblAgdt.TabIndex = 7;
            LblAgdt.Text = "Ag Date :";
            // 
            // Panel11
            // 
            Panel11.AutoScroll = true;
            Panel11.AutoSize = true;
            Panel11.Controls.Add(LblTenur);
            Panel11.Controls.Add(Label12);
            Panel11.Controls.Add(LblFolio);
            Panel11.Controls.Add(LblOD);
            Panel11.Dock = DockStyle.Fill;
            Panel11.Location = new Point(291, 1);
            Panel11.Margin = new Padding(1);
            Panel11.Name = "Panel11";
            Panel11.Size = new Size(131, 75);
            Panel11.TabIndex = 5;
            // 
            // LblTenur
            // 
            LblTenur.Dock = DockStyle.Bottom;
            LblTenur.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            LblTenur.ForeColor = Color.PaleTurquoise;
            LblTenur.Location = new Point(0, 47);
            LblTenur.Name = "LblTenur";
            LblTenur.Size = new Size(131, 13);
            LblTenur.TabIndex = 10;
            LblTenur.Text = "Tenure : ";
            LblTenur.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Label12
            // 
            Label12.Dock = DockStyle.Bottom;
            Label12.Font = new Font("Segoe UI", 9f);
            Label12.ForeColor = SystemColors.Control;
            Label12.Location = new Point(0, 60);
            Label12.Name = "Label12";
            Label12.Size = new Size(131, 15);
            Label12.TabIndex = 7;
            Label12.Text = "IRR@ : ";
            Label12.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // LblFolio
            // 
            LblFolio.Dock = DockStyle.Top;
            LblFolio.Font = new Font("Segoe UI", 10f, FontStyle.Bold);
            LblFolio.ForeColor = SystemColors.Control;
            LblFolio.Location = new Point(0, 15);
            LblFolio.Name = "LblFolio";
            LblFolio.Size = new Size(131, 19);
            LblFolio.TabIndex = 5;
            LblFolio.Text = "Folio No.:";
            // 
            // LblOD
            // 
            LblOD.Dock = DockStyle.Top;
            LblOD.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            LblOD.ForeColor = Color.Cyan;
            LblOD.Location = new Point(0, 0);
            LblOD.Name = "LblOD";
            LblOD.Size = new Size(131, 15);
            LblOD.TabIndex = 6;
            LblOD.Text = "OD @ :";
            // 
            // Panel12
            // 
            Panel12.Controls.Add(DtpCurrentDate);
            Panel12.Controls.Add(LBLHPA);
            Panel12.Controls.Add(LblRSP);
            Panel12.Dock = DockStyle.Fill;
            Panel12.Location = new Point(639, 3);
            Panel12.Name = "Panel12";
            Panel12.Size = new Size(170, 71);
            Panel12.TabIndex = 6;
            // 
            // DtpCurrentDate
            // 
            DtpCurrentDate.Dock = DockStyle.Bottom;
            DtpCurrentDate.Location = new Point(0, 48);
            DtpCurrentDate.Name = "DtpCurrentDate";
            DtpCurrentDate.Size = new Size(170, 23);
            DtpCurrentDate.TabIndex = 11;
            DtpCurrentDate.TabStop = false;
            // 
            // LBLHPA
            // 
            LBLHPA.AutoSize = true;
            LBLHPA.Dock = DockStyle.Top;
            LBLHPA.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            LBLHPA.ForeColor = Color.LavenderBlush;
            LBLHPA.Location = new Point(0, 15);
            LBLHPA.Name = "LBLHPA";
            LBLHPA.Size = new Size(39, 15);
            LBLHPA.TabIndex = 10;
            LBLHPA.Text = "HPA : ";
            // 
            // LblRSP
            // 
            LblRSP.AutoSize = true;
            LblRSP.Dock = DockStyle.Top;
            LblRSP.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            LblRSP.ForeColor = Color.LightSteelBlue;
            LblRSP.Location = new Point(0, 0);
            LblRSP.Name = "LblRSP";
            LblRSP.Size = new Size(38, 15);
            LblRSP.TabIndex = 9;
            LblRSP.Text = "RSP : ";
            // 
            // GroupBox3
            // 
            GroupBox3.Controls.Add(LblVehicleno);
            GroupBox3.Controls.Add(LblModel);
            GroupBox3.Dock = DockStyle.Left;
            GroupBox3.Font = new Font("Segoe UI", 8f);
            GroupBox3.ForeColor = SystemColors.ButtonShadow;
            GroupBox3.Location = new Point(1, 1);
            GroupBox3.Name = "GroupBox3";
            GroupBox3.Size = new Size(239, 77);
            GroupBox3.TabIndex = 0;
            GroupBox3.TabStop = false;
            GroupBox3.Text = "Vehicle Number";
            // 
            // LblVehicleno
            // 
            LblVehicleno.Dock = DockStyle.Top;
            LblVehicleno.Font = new Font("Segoe UI", 12f, FontStyle.Bold);
            LblVehicleno.ForeColor = Color.Gold;
            LblVehicleno.Location = new Point(3, 18);
            LblVehicleno.Margin = new Padding(0);
            LblVehicleno.Name = "LblVehicleno";
            LblVehicleno.Size = new Size(233, 32);
            LblVehicleno.TabIndex = 1;
            LblVehicleno.Text = "Vehicle Number";
            LblVehicleno.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // LblModel
            // 
            LblModel.Dock = DockStyle.Bottom;
            LblModel.Font = new Font("Segoe UI Semibold", 9f, FontStyle.Bold, GraphicsUnit.Point, 0);
            LblModel.ForeColor = SystemColors.Control;
            LblModel.Location = new Point(3, 57);
            LblModel.Name = "LblModel";
            LblModel.Size = new Size(233, 17);
            LblModel.TabIndex = 2;
            LblModel.Text = "Vehicle Model";
            // 
            // Panel3
            // 
            Panel3.BackColor = Color.FromArgb(64, 64, 64);
            Panel3.Controls.Add(TableLayoutPanel3);
            Panel3.Controls.Add(Panel6);
            Panel3.Dock = DockStyle.Bottom;
            Panel3.Location = new Point(5, 523);
            Panel3.Name = "Panel3";
            Panel3.Padding = new Padding(2);
            Panel3.Size = new Size(1053, 31);
            Panel3.TabIndex = 1;
            // 
            // TableLayoutPanel3
            // 
            TableLayoutPanel3.ColumnCount = 5;
            TableLayoutPanel3.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 30.96591f));
            TableLayoutPanel3.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 69.03409f));
            TableLayoutPanel3.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 156f));
            TableLayoutPanel3.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 174f));
            TableLayoutPanel3.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 361f));
            TableLayoutPanel3.Controls.Add(LblLedgerBal, 3, 0);
            TableLayoutPanel3.Controls.Add(LblDueAmt, 2, 0);
            TableLayoutPanel3.Controls.Add(LblDues, 0, 0);
            TableLayoutPanel3.Controls.Add(CmbAccountList, 4, 0);
            TableLayoutPanel3.Controls.Add(LblDueUpto, 1, 0);
            TableLayoutPanel3.Dock = DockStyle.Fill;
            TableLayoutPanel3.Location = new Point(4, 2);
            TableLayoutPanel3.Name = "TableLayoutPanel3";
            TableLayoutPanel3.RowCount = 1;
            TableLayoutPanel3.RowStyles.Add(new RowStyle(SizeType.Percent, 50f));
            TableLayoutPanel3.Size = new Size(1047, 27);
            TableLayoutPanel3.TabIndex = 1;
            // 
            // LblLedgerBal
            // 
            LblLedgerBal.AutoSize = true;
            LblLedgerBal.Dock = DockStyle.Fill;
            LblLedgerBal.ForeColor = SystemColors.ButtonFace;
            LblLedgerBal.Location = new Point(514, 0);
            LblLedgerBal.Name = "LblLedgerBal";
            LblLedgerBal.Size = new Size(168, 27);
            LblLedgerBal.TabIndex = 10;
            LblLedgerBal.Text = "Ledger Bal  :";
            LblLedgerBal.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // LblDueAmt
            // 
            LblDueAmt.AutoSize = true;
            LblDueAmt.Dock = DockStyle.Fill;
            LblDueAmt.ForeColor = SystemColors.ButtonFace;
            LblDueAmt.Location = new Point(358, 0);
            LblDueAmt.Name = "LblDueAmt";
            LblDueAmt.Size = new Size(150, 27);
            LblDueAmt.TabIndex = 9;
            LblDueAmt.Text = "Due Amt :";
            LblDueAmt.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // LblDues
            // 
            LblDues.AutoSize = true;
            LblDues.Dock = DockStyle.Fill;
            LblDues.ForeColor = SystemColors.ButtonFace;
            LblDues.Location = new Point(3, 0);
            LblDues.Name = "LblDues";
            LblDues.Size = new Size(104, 27);
            LblDues.TabIndex = 8;
            LblDues.Text = "Dues  :";
            LblDues.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // CmbAccountList
            // 
            CmbAccountList.BackColor = SystemColors.ControlDarkDark;
            CmbAccountList.Dock = DockStyle.Fill;
            CmbAccountList.DropDownStyle = ComboBoxStyle.DropDownList;
            CmbAccountList.Font = new Font("Segoe UI", 10f, FontStyle.Bold);
            CmbAccountList.ForeColor = Color.White;
            CmbAccountList.FormattingEnabled = true;
            CmbAccountList.Location = new Point(688, 3);
            CmbAccountList.Name = "CmbAccountList";
            CmbAccountList.Size = new Size(356, 25);
            CmbAccountList.TabIndex = 7;
            CmbAccountList.Visible = false;
            // 
            // LblDueUpto
            // 
            LblDueUpto.AutoSize = true;
            LblDueUpto.Dock = DockStyle.Fill;
            LblDueUpto.ForeColor = SystemColors.ButtonFace;
            LblDueUpto.Location = new Point(113, 0);
            LblDueUpto.Name = "LblDueUpto";
            LblDueUpto.Size = new Size(239, 27);
            LblDueUpto.TabIndex = 2;
            LblDueUpto.Text = "DueUpto :";
            LblDueUpto.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // Panel6
            // 
            Panel6.AutoSize = true;
            Panel6.BackColor = Color.Transparent;
            Panel6.BorderStyle = BorderStyle.FixedSingle;
            Panel6.Dock = DockStyle.Left;
            Panel6.ForeColor = SystemColors.Control;
            Panel6.Location = new Point(2, 2);
            Panel6.Name = "Panel6";
            Panel6.Size = new Size(2, 27);
            Panel6.TabIndex = 0;
            // 
            // StatusStrip1
            // 
            StatusStrip1.ImageScalingSize = new Size(20, 20);
            StatusStrip1.Items.AddRange(new ToolStripItem[] { LblAcno, ToolStripStatusLabel1, LblCompanyName, ToolStripStatusLabel3, LblVname, ToolStripStatusLabel2, ToolStripServerUpdate });
            StatusStrip1.Location = new Point(5, 554);
            StatusStrip1.Name = "StatusStrip1";
            StatusStrip1.RenderMode = ToolStripRenderMode.Professional;
            StatusStrip1.Size = new Size(1053, 22);
            StatusStrip1.TabIndex = 0;
            StatusStrip1.Text = "StatusStrip1";
            // 
            // LblAcno
            // 
            LblAcno.BackColor = Color.Transparent;
            LblAcno.Name = "LblAcno";
            LblAcno.Size = new Size(99, 17);
            LblAcno.Text = "Account Number";
            // 
            // ToolStripStatusLabel1
            // 
            ToolStripStatusLabel1.BackColor = Color.Transparent;
            ToolStripStatusLabel1.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            ToolStripStatusLabel1.ForeColor = SystemColors.ControlDarkDark;
            ToolStripStatusLabel1.Name = "ToolStripStatusLabel1";
            ToolStripStatusLabel1.Size = new Size(11, 17);
            ToolStripStatusLabel1.Text = "|";
            // 
            // LblCompanyName
            // 
            LblCompanyName.BackColor = Color.Transparent;
            LblCompanyName.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            LblCompanyName.ForeColor = SystemColors.ControlText;
            LblCompanyName.Name = "LblCompanyName";
            LblCompanyName.Size = new Size(94, 17);
            LblCompanyName.Text = "Company Name";
            // 
            // ToolStripStatusLabel3
            // 
            ToolStripStatusLabel3.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            ToolStripStatusLabel3.Name = "ToolStripStatusLabel3";
            ToolStripStatusLabel3.Size = new Size(11, 17);
            ToolStripStatusLabel3.Text = "|";
            // 
            // LblVname
            // 
            LblVname.Name = "LblVname";
            LblVname.Size = new Size(44, 17);
            LblVname.Text = "Vname";
            // 
            // ToolStripStatusLabel2
            // 
            ToolStripStatusLabel2.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            ToolStripStatusLabel2.Name = "ToolStripStatusLabel2";
            ToolStripStatusLabel2.Size = new Size(11, 17);
            ToolStripStatusLabel2.Text = "|";
            // 
            // ToolStripServerUpdate
            // 
            ToolStripServerUpdate.Name = "ToolStripServerUpdate";
            ToolStripServerUpdate.Size = new Size(80, 17);
            ToolStripServerUpdate.Text = "Server Update";
            // 
            // Panel4
            // 
            Panel4.Controls.Add(TableLayoutPanel2);
            Panel4.Dock = DockStyle.Bottom;
            Panel4.Location = new Point(5, 458);
            Panel4.Name = "Panel4";
            Panel4.Size = new Size(1053, 65);
            Panel4.TabIndex = 1;
            // 
            // TableLayoutPanel2
            // 
            TableLayoutPanel2.BackColor = SystemColors.AppWorkspace;
            TableLayoutPanel2.ColumnCount = 5;
            TableLayoutPanel2.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 200f));
            TableLayoutPanel2.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 180f));
            TableLayoutPanel2.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100f));
            TableLayoutPanel2.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 200f));
            TableLayoutPanel2.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 200f));
            TableLayoutPanel2.Controls.Add(ListBox2, 3, 0);
            TableLayoutPanel2.Controls.Add(Panel13, 4, 0);
            TableLayoutPanel2.Controls.Add(TxtRemark, 2, 0);
            TableLayoutPanel2.Controls.Add(GroupBox7, 0, 0);
            TableLayoutPanel2.Controls.Add(GroupBox5, 1, 0);
            TableLayoutPanel2.Dock = DockStyle.Fill;
            TableLayoutPanel2.Location = new Point(0, 0);
            TableLayoutPanel2.Name = "TableLayoutPanel2";
            TableLayoutPanel2.RowCount = 1;
            TableLayoutPanel2.RowStyles.Add(new RowStyle(SizeType.Percent, 100f));
            TableLayoutPanel2.Size = new Size(1053, 65);
            TableLayoutPanel2.TabIndex = 0;
            // 
            // ListBox2
            // 
            ListBox2.BackColor = SystemColors.AppWorkspace;
            ListBox2.BorderStyle = BorderStyle.FixedSingle;
            ListBox2.Dock = DockStyle.Fill;
            ListBox2.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            ListBox2.ForeColor = SystemColors.Desktop;
            ListBox2.FormattingEnabled = true;
            ListBox2.Items.AddRange(new object[] { "Fixed Total :", "Diminising Total :", "Handloan Total :" });
            ListBox2.Location = new Point(656, 3);
            ListBox2.Name = "ListBox2";
            ListBox2.Size = new Size(194, 59);
            ListBox2.TabIndex = 0;
            ListBox2.TabStop = false;
            // 
            // Panel13
            // 
            Panel13.Controls.Add(GroupBox10);
            Panel13.Dock = DockStyle.Fill;
            Panel13.Location = new Point(856, 3);
            Panel13.Name = "Panel13";
            Panel13.Size = new Size(194, 59);
            Panel13.TabIndex = 12;
            // 
            // GroupBox10
            // 
            GroupBox10.Controls.Add(TxtTotalBalance);
            GroupBox10.Dock = DockStyle.Fill;
            GroupBox10.Location = new Point(0, 0);
            GroupBox10.Name = "GroupBox10";
            GroupBox10.Size = new Size(194, 59);
            GroupBox10.TabIndex = 0;
            GroupBox10.TabStop = false;
            GroupBox10.Text = "Total Balance";
            // 
            // TxtTotalBalance
            // 
            TxtTotalBalance.BackColor = Color.Silver;
            TxtTotalBalance.Dock = DockStyle.Fill;
            TxtTotalBalance.Enabled = false;
            TxtTotalBalance.Font = new Font("Segoe UI", 12f, FontStyle.Bold);
            TxtTotalBalance.Location = new Point(3, 19);
            TxtTotalBalance.Maximum = new decimal(new int[] { 276447231, 23283, 0, 0 });
            TxtTotalBalance.Name = "TxtTotalBalance";
            TxtTotalBalance.Size = new Size(188, 29);
            TxtTotalBalance.TabIndex = 0;
            // 
            // TxtRemark
            // 
            TxtRemark.BackColor = SystemColors.AppWorkspace;
            TxtRemark.Dock = DockStyle.Fill;
            TxtRemark.Enabled = false;
            TxtRemark.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            TxtRemark.ForeColor = SystemColors.Desktop;
            TxtRemark.Location = new Point(383, 3);
            TxtRemark.Multiline = true;
            TxtRemark.Name = "TxtRemark";
            TxtRemark.Size = new Size(267, 59);
            TxtRemark.TabIndex = 0;
            // 
            // GroupBox7
            // 
            GroupBox7.Controls.Add(LblTuser);
            GroupBox7.Controls.Add(DtpTimeGiven);
            GroupBox7.Dock = DockStyle.Fill;
            GroupBox7.Location = new Point(3, 3);
            GroupBox7.Name = "GroupBox7";
            GroupBox7.Padding = new Padding(0);
            GroupBox7.Size = new Size(194, 59);
            GroupBox7.TabIndex = 10;
            GroupBox7.TabStop = false;
            GroupBox7.Text = "Time Given";
            // 
            // LblTuser
            // 
            LblTuser.Dock = DockStyle.Bottom;
            LblTuser.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            LblTuser.ForeColor = Color.Brown;
            LblTuser.Location = new Point(0, 46);
            LblTuser.Name = "LblTuser";
            LblTuser.Size = new Size(194, 13);
            LblTuser.TabIndex = 7;
            LblTuser.Text = "User";
            LblTuser.TextAlign = ContentAlignment.BottomCenter;
            // 
            // DtpTimeGiven
            // 
            DtpTimeGiven.Dock = DockStyle.Fill;
            DtpTimeGiven.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            DtpTimeGiven.Location = new Point(0, 16);
            DtpTimeGiven.Name = "DtpTimeGiven";
            DtpTimeGiven.Size = new Size(194, 23);
            DtpTimeGiven.TabIndex = 0;
            DtpTimeGiven.TabStop = false;
            // 
            // GroupBox5
            // 
            GroupBox5.Controls.Add(Label9);
            GroupBox5.Dock = DockStyle.Fill;
            GroupBox5.Location = new Point(203, 3);
            GroupBox5.Name = "GroupBox5";
            GroupBox5.Padding = new Padding(5);
            GroupBox5.Size = new Size(174, 59);
            GroupBox5.TabIndex = 8;
            GroupBox5.TabStop = false;
            GroupBox5.Text = "Account Status";
            // 
            // Label9
            // 
            Label9.Dock = DockStyle.Fill;
            Label9.Font = new Font("Segoe UI", 12f, FontStyle.Bold);
            Label9.ForeColor = Color.DarkGray;
            Label9.Location = new Point(5, 21);
            Label9.Name = "Label9";
            Label9.Size = new Size(164, 33);
            Label9.TabIndex = 5;
            Label9.Text = "Active";
            Label9.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // ToolStrip1
            // 
            ToolStrip1.Font = new Font("Segoe UI", 10f);
            ToolStrip1.ImageScalingSize = new Size(20, 20);
            ToolStrip1.Items.AddRange(new ToolStripItem[] { ToolStripButton1, ToolStripButton2, ToolStripButton9, ToolStripButton8, ToolStripButton6, ToolStripButton5, ToolStripButton4, ToolStripButton10, ToolStripButton11, ToolStripButton12, ToolStripButton13, ToolStripButton3, LblLanguage });
            ToolStrip1.Location = new Point(5, 5);
            ToolStrip1.Name = "ToolStrip1";
            ToolStrip1.Size = new Size(1053, 26);
            ToolStrip1.TabIndex = 5;
            ToolStrip1.Text = "ToolStrip1";
            // 
            // ToolStripButton1
            // 
            ToolStripButton1.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton1.Image = (Image)resources.GetObject("ToolStripButton1.Image");
            ToolStripButton1.ImageTransparentColor = Color.Magenta;
            ToolStripButton1.Name = "ToolStripButton1";
            ToolStripButton1.Size = new Size(57, 23);
            ToolStripButton1.Text = "&Receipt";
            // 
            // ToolStripButton2
            // 
            ToolStripButton2.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton2.DropDownItems.AddRange(new ToolStripItem[] { SeizingVoucherToolStripMenuItem, PaymentToolStripMenuItem, ContinueFinanceToolStripMenuItem, ReAgreementToolStripMenuItem1, OtherVoucherToolStripMenuItem });
            ToolStripButton2.Image = (Image)resources.GetObject("ToolStripButton2.Image");
            ToolStripButton2.ImageTransparentColor = Color.Magenta;
            ToolStripButton2.Name = "ToolStripButton2";
            ToolStripButton2.Size = new Size(72, 23);
            ToolStripButton2.Text = "Voucher";
            // 
            // SeizingVoucherToolStripMenuItem
            // 
            SeizingVoucherToolStripMenuItem.Name = "SeizingVoucherToolStripMenuItem";
            SeizingVoucherToolStripMenuItem.Size = new Size(191, 24);
            SeizingVoucherToolStripMenuItem.Text = "Seizing && Other";
            SeizingVoucherToolStripMenuItem.ToolTipText = "Seizing & Value Add Services";
            // 
            // PaymentToolStripMenuItem
            // 
            PaymentToolStripMenuItem.Name = "PaymentToolStripMenuItem";
            PaymentToolStripMenuItem.Size = new Size(191, 24);
            PaymentToolStripMenuItem.Text = "Handloan Voucher";
            // 
            // ContinueFinanceToolStripMenuItem
            // 
            ContinueFinanceToolStripMenuItem.Name = "ContinueFinanceToolStripMenuItem";
            ContinueFinanceToolStripMenuItem.Size = new Size(191, 24);
            ContinueFinanceToolStripMenuItem.Text = "Continue Finance";
            // 
            // ReAgreementToolStripMenuItem1
            // 
            ReAgreementToolStripMenuItem1.Name = "ReAgreementToolStripMenuItem1";
            ReAgreementToolStripMenuItem1.Size = new Size(191, 24);
            ReAgreementToolStripMenuItem1.Text = "Re-Agreement";
            // 
            // OtherVoucherToolStripMenuItem
            // 
            OtherVoucherToolStripMenuItem.Name = "OtherVoucherToolStripMenuItem";
            OtherVoucherToolStripMenuItem.Size = new Size(191, 24);
            OtherVoucherToolStripMenuItem.Text = "Other Voucher";
            // 
            // ToolStripButton9
            // 
            ToolStripButton9.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton9.Image = (Image)resources.GetObject("ToolStripButton9.Image");
            ToolStripButton9.ImageTransparentColor = Color.Magenta;
            ToolStripButton9.Name = "ToolStripButton9";
            ToolStripButton9.Size = new Size(55, 23);
            ToolStripButton9.Text = "Ledger";
            // 
            // ToolStripButton8
            // 
            ToolStripButton8.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton8.DropDownItems.AddRange(new ToolStripItem[] { RepaymentSheetToolStripMenuItem, SezingInfoToolStripMenuItem, ReAgreementInfoToolStripMenuItem, ContinueToolStripMenuItem, EmiEntriesToolStripMenuItem, ChequeInfoToolStripMenuItem, OtherVoucherReportToolStripMenuItem });
            ToolStripButton8.Image = (Image)resources.GetObject("ToolStripButton8.Image");
            ToolStripButton8.ImageTransparentColor = Color.Magenta;
            ToolStripButton8.Name = "ToolStripButton8";
            ToolStripButton8.Size = new Size(69, 23);
            ToolStripButton8.Text = "Reports";
            // 
            // RepaymentSheetToolStripMenuItem
            // 
            RepaymentSheetToolStripMenuItem.Name = "RepaymentSheetToolStripMenuItem";
            RepaymentSheetToolStripMenuItem.Size = new Size(213, 24);
            RepaymentSheetToolStripMenuItem.Text = "Repayment Sheet";
            // 
            // SezingInfoToolStripMenuItem
            // 
            SezingInfoToolStripMenuItem.Name = "SezingInfoToolStripMenuItem";
            SezingInfoToolStripMenuItem.Size = new Size(213, 24);
            SezingInfoToolStripMenuItem.Text = "Sezing && Other Info";
            // 
            // ReAgreementInfoToolStripMenuItem
            // 
            ReAgreementInfoToolStripMenuItem.Name = "ReAgreementInfoToolStripMenuItem";
            ReAgreementInfoToolStripMenuItem.Size = new Size(213, 24);
            ReAgreementInfoToolStripMenuItem.Text = "Re-Agreement Info";
            // 
            // ContinueToolStripMenuItem
            // 
            ContinueToolStripMenuItem.Name = "ContinueToolStripMenuItem";
            ContinueToolStripMenuItem.Size = new Size(213, 24);
            ContinueToolStripMenuItem.Text = "Continue Finance Info";
            // 
            // EmiEntriesToolStripMenuItem
            // 
            EmiEntriesToolStripMenuItem.Name = "EmiEntriesToolStripMenuItem";
            EmiEntriesToolStripMenuItem.Size = new Size(213, 24);
            EmiEntriesToolStripMenuItem.Text = "Emi Entries";
            // 
            // ChequeInfoToolStripMenuItem
            // 
            ChequeInfoToolStripMenuItem.Name = "ChequeInfoToolStripMenuItem";
            ChequeInfoToolStripMenuItem.Size = new Size(213, 24);
            ChequeInfoToolStripMenuItem.Text = "Cheque Info";
            // 
            // OtherVoucherReportToolStripMenuItem
            // 
            OtherVoucherReportToolStripMenuItem.Name = "OtherVoucherReportToolStripMenuItem";
            OtherVoucherReportToolStripMenuItem.Size = new Size(213, 24);
            OtherVoucherReportToolStripMenuItem.Text = "Other Voucher Report";
            // 
            // ToolStripButton6
            // 
            ToolStripButton6.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton6.DropDownItems.AddRange(new ToolStripItem[] { EMISheetPrintingToolStripMenuItem, AgreementPrintingToolStripMenuItem, SelectLettersToolStripMenuItem, RecoverySheetToolStripMenuItem });
            ToolStripButton6.Image = (Image)resources.GetObject("ToolStripButton6.Image");
            ToolStripButton6.ImageTransparentColor = Color.Magenta;
            ToolStripButton6.Name = "ToolStripButton6";
            ToolStripButton6.Size = new Size(51, 23);
            ToolStripButton6.Text = "Print";
            // 
            // EMISheetPrintingToolStripMenuItem
            // 
            EMISheetPrintingToolStripMenuItem.Name = "EMISheetPrintingToolStripMenuItem";
            EMISheetPrintingToolStripMenuItem.Size = new Size(198, 24);
            EMISheetPrintingToolStripMenuItem.Text = "EMI Sheet Printing";
            // 
            // AgreementPrintingToolStripMenuItem
            // 
            AgreementPrintingToolStripMenuItem.Name = "AgreementPrintingToolStripMenuItem";
            AgreementPrintingToolStripMenuItem.Size = new Size(198, 24);
            AgreementPrintingToolStripMenuItem.Text = "Agreement Printing";
            // 
            // SelectLettersToolStripMenuItem
            // 
            SelectLettersToolStripMenuItem.DropDownItems.AddRange(new ToolStripItem[] { FromListToolStripMenuItem, FromFileToolStripMenuItem });
            SelectLettersToolStripMenuItem.Name = "SelectLettersToolStripMenuItem";
            SelectLettersToolStripMenuItem.Size = new Size(198, 24);
            SelectLettersToolStripMenuItem.Text = "Select Letters";
            // 
            // FromListToolStripMenuItem
            // 
            FromListToolStripMenuItem.Name = "FromListToolStripMenuItem";
            FromListToolStripMenuItem.Size = new Size(135, 24);
            FromListToolStripMenuItem.Text = "From List";
            // 
            // FromFileToolStripMenuItem
            // 
            FromFileToolStripMenuItem.Name = "FromFileToolStripMenuItem";
            FromFileToolStripMenuItem.Size = new Size(135, 24);
            FromFileToolStripMenuItem.Text = "From File";
            // 
            // RecoverySheetToolStripMenuItem
            // 
            RecoverySheetToolStripMenuItem.Name = "RecoverySheetToolStripMenuItem";
            RecoverySheetToolStripMenuItem.Size = new Size(198, 24);
            RecoverySheetToolStripMenuItem.Text = "Recovery Sheet";
            // 
            // ToolStripButton5
            // 
            ToolStripButton5.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton5.DropDownItems.AddRange(new ToolStripItem[] { AccountToolStripMenuItem, VehicleToolStripMenuItem, BorrowerToolStripMenuItem, Gurantor1ToolStripMenuItem, Gurantor2ToolStripMenuItem });
            ToolStripButton5.Image = (Image)resources.GetObject("ToolStripButton5.Image");
            ToolStripButton5.ImageTransparentColor = Color.Magenta;
            ToolStripButton5.Name = "ToolStripButton5";
            ToolStripButton5.Size = new Size(98, 23);
            ToolStripButton5.Text = "Modify Data";
            // 
            // AccountToolStripMenuItem
            // 
            AccountToolStripMenuItem.Name = "AccountToolStripMenuItem";
            AccountToolStripMenuItem.ShortcutKeys = Keys.Alt | Keys.A;
            AccountToolStripMenuItem.Size = new Size(192, 24);
            AccountToolStripMenuItem.Text = "Account";
            // 
            // VehicleToolStripMenuItem
            // 
            VehicleToolStripMenuItem.Name = "VehicleToolStripMenuItem";
            VehicleToolStripMenuItem.ShortcutKeys = Keys.Alt | Keys.V;
            VehicleToolStripMenuItem.Size = new Size(192, 24);
            VehicleToolStripMenuItem.Text = "Vehicle";
            // 
            // BorrowerToolStripMenuItem
            // 
            BorrowerToolStripMenuItem.Name = "BorrowerToolStripMenuItem";
            BorrowerToolStripMenuItem.ShortcutKeys = Keys.Alt | Keys.B;
            BorrowerToolStripMenuItem.Size = new Size(192, 24);
            BorrowerToolStripMenuItem.Text = "Borrower";
            // 
            // Gurantor1ToolStripMenuItem
            // 
            Gurantor1ToolStripMenuItem.Name = "Gurantor1ToolStripMenuItem";
            Gurantor1ToolStripMenuItem.ShortcutKeys = Keys.Alt | Keys.G;
            Gurantor1ToolStripMenuItem.Size = new Size(192, 24);
            Gurantor1ToolStripMenuItem.Text = "Gurantor 1";
            // 
            // Gurantor2ToolStripMenuItem
            // 
            Gurantor2ToolStripMenuItem.Name = "Gurantor2ToolStripMenuItem";
            Gurantor2ToolStripMenuItem.Size = new Size(192, 24);
            Gurantor2ToolStripMenuItem.Text = "Gurantor 2";
            // 
            // ToolStripButton4
            // 
            ToolStripButton4.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton4.Image = (Image)resources.GetObject("ToolStripButton4.Image");
            ToolStripButton4.ImageTransparentColor = Color.Magenta;
            ToolStripButton4.Name = "ToolStripButton4";
            ToolStripButton4.Size = new Size(75, 23);
            ToolStripButton4.Text = "Forecloser";
            // 
            // ToolStripButton10
            // 
            ToolStripButton10.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton10.DropDownItems.AddRange(new ToolStripItem[] { CheckEntriesToolStripMenuItem, EMICalculatorToolStripMenuItem, UpdateToServerToolStripMenuItem, AddRefundInterestToolStripMenuItem });
            ToolStripButton10.Image = (Image)resources.GetObject("ToolStripButton10.Image");
            ToolStripButton10.ImageTransparentColor = Color.Magenta;
            ToolStripButton10.Name = "ToolStripButton10";
            ToolStripButton10.Size = new Size(53, 23);
            ToolStripButton10.Text = "Tools";
            // 
            // CheckEntriesToolStripMenuItem
            // 
            CheckEntriesToolStripMenuItem.Name = "CheckEntriesToolStripMenuItem";
            CheckEntriesToolStripMenuItem.Size = new Size(218, 24);
            CheckEntriesToolStripMenuItem.Text = "Check Entries";
            // 
            // EMICalculatorToolStripMenuItem
            // 
            EMICalculatorToolStripMenuItem.Name = "EMICalculatorToolStripMenuItem";
            EMICalculatorToolStripMenuItem.Size = new Size(218, 24);
            EMICalculatorToolStripMenuItem.Text = "EMI Calculator";
            // 
            // UpdateToServerToolStripMenuItem
            // 
            UpdateToServerToolStripMenuItem.Name = "UpdateToServerToolStripMenuItem";
            UpdateToServerToolStripMenuItem.Size = new Size(218, 24);
            UpdateToServerToolStripMenuItem.Text = "Update to Syletor Cibil";
            // 
            // AddRefundInterestToolStripMenuItem
            // 
            AddRefundInterestToolStripMenuItem.Name = "AddRefundInterestToolStripMenuItem";
            AddRefundInterestToolStripMenuItem.Size = new Size(218, 24);
            AddRefundInterestToolStripMenuItem.Text = "Add Refund Interest";
            // 
            // ToolStripButton11
            // 
            ToolStripButton11.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton11.DropDownItems.AddRange(new ToolStripItem[] { WhatsAppToolStripMenuItem, SMSToolStripMenuItem });
            ToolStripButton11.Image = (Image)resources.GetObject("ToolStripButton11.Image");
            ToolStripButton11.ImageTransparentColor = Color.Magenta;
            ToolStripButton11.Name = "ToolStripButton11";
            ToolStripButton11.Size = new Size(116, 23);
            ToolStripButton11.Text = "Send Messages";
            // 
            // WhatsAppToolStripMenuItem
            // 
            WhatsAppToolStripMenuItem.Name = "WhatsAppToolStripMenuItem";
            WhatsAppToolStripMenuItem.Size = new Size(142, 24);
            WhatsAppToolStripMenuItem.Text = "WhatsApp";
            // 
            // SMSToolStripMenuItem
            // 
            SMSToolStripMenuItem.DropDownItems.AddRange(new ToolStripItem[] { SentToolStripMenuItem, SendToolStripMenuItem });
            SMSToolStripMenuItem.Name = "SMSToolStripMenuItem";
            SMSToolStripMenuItem.Size = new Size(142, 24);
            SMSToolStripMenuItem.Text = "SMS";
            // 
            // SentToolStripMenuItem
            // 
            SentToolStripMenuItem.Name = "SentToolStripMenuItem";
            SentToolStripMenuItem.Size = new Size(122, 24);
            SentToolStripMenuItem.Text = "History";
            // 
            // SendToolStripMenuItem
            // 
            SendToolStripMenuItem.Name = "SendToolStripMenuItem";
            SendToolStripMenuItem.Size = new Size(122, 24);
            SendToolStripMenuItem.Text = "Send";
            // 
            // ToolStripButton12
            // 
            ToolStripButton12.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton12.DropDownItems.AddRange(new ToolStripItem[] { TaxToolStripMenuItem, RegistationSearchToolStripMenuItem });
            ToolStripButton12.Image = (Image)resources.GetObject("ToolStripButton12.Image");
            ToolStripButton12.ImageTransparentColor = Color.Magenta;
            ToolStripButton12.Name = "ToolStripButton12";
            ToolStripButton12.Size = new Size(96, 23);
            ToolStripButton12.Text = "Rto Support";
            // 
            // TaxToolStripMenuItem
            // 
            TaxToolStripMenuItem.Name = "TaxToolStripMenuItem";
            TaxToolStripMenuItem.Size = new Size(190, 24);
            TaxToolStripMenuItem.Text = "Tax && Fitness";
            // 
            // RegistationSearchToolStripMenuItem
            // 
            RegistationSearchToolStripMenuItem.Name = "RegistationSearchToolStripMenuItem";
            RegistationSearchToolStripMenuItem.Size = new Size(190, 24);
            RegistationSearchToolStripMenuItem.Text = "Registation Search";
            // 
            // ToolStripButton13
            // 
            ToolStripButton13.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton13.Image = (Image)resources.GetObject("ToolStripButton13.Image");
            ToolStripButton13.ImageTransparentColor = Color.Magenta;
            ToolStripButton13.Name = "ToolStripButton13";
            ToolStripButton13.Size = new Size(58, 23);
            ToolStripButton13.Text = "Refresh";
            // 
            // ToolStripButton3
            // 
            ToolStripButton3.DisplayStyle = ToolStripItemDisplayStyle.Text;
            ToolStripButton3.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            ToolStripButton3.ForeColor = Color.Brown;
            ToolStripButton3.Image = (Image)resources.GetObject("ToolStripButton3.Image");
            ToolStripButton3.ImageTransparentColor = Color.Magenta;
            ToolStripButton3.Name = "ToolStripButton3";
            ToolStripButton3.Size = new Size(32, 23);
            ToolStripButton3.Text = "E&xit";
            // 
            // LblLanguage
            // 
            LblLanguage.Alignment = ToolStripItemAlignment.Right;
            LblLanguage.Font = new Font("Segoe UI", 10f, FontStyle.Bold);
            LblLanguage.Name = "LblLanguage";
            LblLanguage.Size = new Size(74, 23);
            LblLanguage.Text = "Language";
            // 
            // SplitContainer1
            // 
            SplitContainer1.BorderStyle = BorderStyle.FixedSingle;
            SplitContainer1.Dock = DockStyle.Fill;
            SplitContainer1.FixedPanel = FixedPanel.Panel1;
            SplitContainer1.Location = new Point(5, 110);
            SplitContainer1.Name = "SplitContainer1";
            // 
            // SplitContainer1.Panel1
            // 
            SplitContainer1.Panel1.Controls.Add(TabControl2);
            SplitContainer1.Panel1.Padding = new Padding(5);
            // 
            // SplitContainer1.Panel2
            // 
            SplitContainer1.Panel2.BackColor = SystemColors.GradientInactiveCaption;
            SplitContainer1.Panel2.Controls.Add(TabControl1);
            SplitContainer1.Panel2.Controls.Add(Panel15);
            SplitContainer1.Panel2.Padding = new Padding(5);
            SplitContainer1.Size = new Size(1053, 348);
            SplitContainer1.SplitterDistance = 233;
            SplitContainer1.TabIndex = 6;
            // 
            // TabControl2
            // 
            TabControl2.Controls.Add(TabPage3);
            TabControl2.Controls.Add(TabPage5);
            TabControl2.Dock = DockStyle.Fill;
            TabControl2.Location = new Point(5, 5);
            TabControl2.Name = "TabControl2";
            TabControl2.SelectedIndex = 0;
            TabControl2.Size = new Size(221, 336);
            TabControl2.TabIndex = 0;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(GBSoldTO);
            TabPage3.Controls.Add(Label5);
            TabPage3.Controls.Add(Label3);
            TabPage3.Controls.Add(PictureBox2);
            TabPage3.Controls.Add(PictureBox1);
            TabPage3.Location = new Point(4, 24);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new Padding(3);
            TabPage3.Size = new Size(213, 308);
            TabPage3.TabIndex = 0;
            TabPage3.Text = "Photo";
            TabPage3.UseVisualStyleBackColor = true;
            // 
            // GBSoldTO
            // 
            GBSoldTO.Controls.Add(LblMobile);
            GBSoldTO.Controls.Add(DtpSolddt);
            GBSoldTO.Controls.Add(LblSoldDAddress);
            GBSoldTO.Controls.Add(LblSoldDealer);
            GBSoldTO.Controls.Add(LblSoldDt);
            GBSoldTO.Controls.Add(Button3);
            GBSoldTO.Controls.Add(Button2);
            GBSoldTO.Controls.Add(Button1);
            GBSoldTO.Dock = DockStyle.Bottom;
            GBSoldTO.Location = new Point(3, 160);
            GBSoldTO.Name = "GBSoldTO";
            GBSoldTO.Size = new Size(207, 145);
            GBSoldTO.TabIndex = 0;
            GBSoldTO.TabStop = false;
            GBSoldTO.Text = "Sold To";
            // 
            // LblMobile
            // 
            LblMobile.AutoSize = true;
            LblMobile.Font = new Font("Arial", 9f, FontStyle.Bold);
            LblMobile.ForeColor = Color.NavajoWhite;
            LblMobile.Location = new Point(10, 100);
            LblMobile.Name = "LblMobile";
            LblMobile.Size = new Size(77, 15);
            LblMobile.TabIndex = 0;
            LblMobile.Text = "9999999999";
            // 
            // DtpSolddt
            // 
            DtpSolddt.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            DtpSolddt.Format = DateTimePickerFormat.Short;
            DtpSolddt.Location = new Point(72, 16);
            DtpSolddt.Name = "DtpSolddt";
            DtpSolddt.Size = new Size(128, 23);
            DtpSolddt.TabIndex = 5;
            DtpSolddt.TabStop = false;
            // 
            // LblSoldDAddress
            // 
            LblSoldDAddress.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            LblSoldDAddress.Font = new Font("Arial Narrow", 8f);
            LblSoldDAddress.ForeColor = SystemColors.ControlDarkDark;
            LblSoldDAddress.Location = new Point(8, 68);
            LblSoldDAddress.Name = "LblSoldDAddress";
            LblSoldDAddress.Size = new Size(199, 32);
            LblSoldDAddress.TabIndex = 6;
            LblSoldDAddress.Text = "Mobile";
            // 
            // LblSoldDealer
            // 
            LblSoldDealer.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            LblSoldDealer.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            LblSoldDealer.ForeColor = SystemColors.ControlDarkDark;
            LblSoldDealer.Location = new Point(8, 40);
            LblSoldDealer.Name = "LblSoldDealer";
            LblSoldDealer.Size = new Size(197, 28);
            LblSoldDealer.TabIndex = 5;
            LblSoldDealer.Text = "Dealer :";
            // 
            // LblSoldDt
            // 
            LblSoldDt.AutoSize = true;
            LblSoldDt.ForeColor = SystemColors.ControlDarkDark;
            LblSoldDt.Location = new Point(8, 19);
            LblSoldDt.Name = "LblSoldDt";
            LblSoldDt.Size = new Size(63, 15);
            LblSoldDt.TabIndex = 4;
            LblSoldDt.Text = "Sold Date :";
            // 
            // Button3
            // 
            Button3.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            Button3.Location = new Point(133, 117);
            Button3.Name = "Button3";
            Button3.Size = new Size(69, 22);
            Button3.TabIndex = 2;
            Button3.Text = "Other";
            Button3.UseVisualStyleBackColor = true;
            // 
            // Button2
            // 
            Button2.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            Button2.Location = new Point(69, 117);
            Button2.Name = "Button2";
            Button2.Size = new Size(59, 22);
            Button2.TabIndex = 1;
            Button2.Text = "Clear";
            Button2.UseVisualStyleBackColor = true;
            // 
            // Button1
            // 
            Button1.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            Button1.Location = new Point(4, 117);
            Button1.Name = "Button1";
            Button1.Size = new Size(59, 22);
            Button1.TabIndex = 0;
            Button1.Text = "Add";
            Button1.UseVisualStyleBackColor = true;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.ForeColor = SystemColors.ControlDarkDark;
            Label5.Location = new Point(132, 125);
            Label5.Name = "Label5";
            Label5.Size = new Size(54, 15);
            Label5.TabIndex = 3;
            Label5.Text = "Gurantor";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.ForeColor = SystemColors.ControlDarkDark;
            Label3.Location = new Point(25, 125);
            Label3.Name = "Label3";
            Label3.Size = new Size(55, 15);
            Label3.TabIndex = 2;
            Label3.Text = "Borrower";
            // 
            // PictureBox2
            // 
            PictureBox2.BorderStyle = BorderStyle.FixedSingle;
            PictureBox2.Location = new Point(110, 6);
            PictureBox2.Name = "PictureBox2";
            PictureBox2.Size = new Size(95, 116);
            PictureBox2.SizeMode = PictureBoxSizeMode.StretchImage;
            PictureBox2.TabIndex = 1;
            PictureBox2.TabStop = false;
            // 
            // PictureBox1
            // 
            PictureBox1.BorderStyle = BorderStyle.FixedSingle;
            PictureBox1.Location = new Point(6, 6);
            PictureBox1.Name = "PictureBox1";
            PictureBox1.Size = new Size(99, 116);
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage;
            PictureBox1.TabIndex = 0;
            PictureBox1.TabStop = false;
            // 
            // TabPage5
            // 
            TabPage5.Location = new Point(4, 24);
            TabPage5.Name = "TabPage5";
            TabPage5.Padding = new Padding(3);
            TabPage5.Size = new Size(213, 308);
            TabPage5.TabIndex = 2;
            TabPage5.Text = "Total Vehicle";
            TabPage5.UseVisualStyleBackColor = true;
            // 
            // TabControl1
            // 
            TabControl1.Controls.Add(TabFixed);
            TabControl1.Controls.Add(TabNotes);
            TabControl1.Controls.Add(TabTask);
            TabControl1.Controls.Add(TabGallary);
            TabControl1.Controls.Add(TabUserDefine);
            TabControl1.Controls.Add(TabSetting);
            TabControl1.Controls.Add(TabInfo);
            TabControl1.Controls.Add(TabIRR);
            TabControl1.Dock = DockStyle.Fill;
            TabControl1.Location = new Point(5, 31);
            TabControl1.Name = "TabControl1";
            TabControl1.SelectedIndex = 0;
            TabControl1.Size = new Size(804, 310);
            TabControl1.TabIndex = 1;
            // 
            // TabFixed
            // 
            TabFixed.BackColor = Color.Transparent;
            TabFixed.Controls.Add(Panel10);
            TabFixed.Controls.Add(Panel18);
            TabFixed.Location = new Point(4, 24);
            TabFixed.Name = "TabFixed";
            TabFixed.Padding = new Padding(5);
            TabFixed.Size = new Size(796, 282);
            TabFixed.TabIndex = 0;
            TabFixed.Text = "Schedule";
            // 
            // Panel10
            // 
            Panel10.Dock = DockStyle.Fill;
            Panel10.Location = new Point(5, 5);
            Panel10.Name = "Panel10";
            Panel10.Size = new Size(585, 272);
            Panel10.TabIndex = 0;
            // 
            // Panel18
            // 
            Panel18.AutoScroll = true;
            Panel18.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            Panel18.BorderStyle = BorderStyle.FixedSingle;
            Panel18.Controls.Add(GBDealer);
            Panel18.Controls.Add(GBVehicle);
            Panel18.Controls.Add(GroupBox1);
            Panel18.Controls.Add(GroupBox2);
            Panel18.Controls.Add(PnlSeizing);
            Panel18.Controls.Add(PnlSeizingStatus);
            Panel18.Dock = DockStyle.Right;
            Panel18.Location = new Point(590, 5);
            Panel18.Name = "Panel18";
            Panel18.Size = new Size(201, 272);
            Panel18.TabIndex = 1;
            // 
            // GBDealer
            // 
            GBDealer.Controls.Add(LblDealer);
            GBDealer.Dock = DockStyle.Top;
            GBDealer.Location = new Point(0, 567);
            GBDealer.Name = "GBDealer";
            GBDealer.Size = new Size(182, 59);
            GBDealer.TabIndex = 5;
            GBDealer.TabStop = false;
            GBDealer.Text = "Dealer";
            // 
            // LblDealer
            // 
            LblDealer.Dock = DockStyle.Fill;
            LblDealer.Font = new Font("Segoe UI", 8f);
            LblDealer.ForeColor = Color.DimGray;
            LblDealer.Location = new Point(3, 19);
            LblDealer.Name = "LblDealer";
            LblDealer.Size = new Size(176, 37);
            LblDealer.TabIndex = 1;
            LblDealer.Text = "Original";
            LblDealer.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // GBVehicle
            // 
            GBVehicle.Controls.Add(LblVehicleNote);
            GBVehicle.Dock = DockStyle.Top;
            GBVehicle.Location = new Point(0, 489);
            GBVehicle.Name = "GBVehicle";
            GBVehicle.Size = new Size(182, 78);
            GBVehicle.TabIndex = 4;
            GBVehicle.TabStop = false;
            GBVehicle.Text = "Vehicle Notes";
            // 
            // LblVehicleNote
            // 
            LblVehicleNote.Dock = DockStyle.Fill;
            LblVehicleNote.Font = new Font("Segoe UI", 8f);
            LblVehicleNote.ForeColor = Color.DimGray;
            LblVehicleNote.Location = new Point(3, 19);
            LblVehicleNote.Name = "LblVehicleNote";
            LblVehicleNote.Size = new Size(176, 56);
            LblVehicleNote.TabIndex = 1;
            LblVehicleNote.Text = "Original";
            LblVehicleNote.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // GroupBox1
            // 
            GroupBox1.Controls.Add(Panel16);
            GroupBox1.Controls.Add(ChkHP);
            GroupBox1.Controls.Add(ChkTo);
            GroupBox1.Controls.Add(ChkKey);
            GroupBox1.Dock = DockStyle.Top;
            GroupBox1.Font = new Font("Segoe UI", 9f);
            GroupBox1.Location = new Point(0, 332);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new Size(182, 157);
            GroupBox1.TabIndex = 0;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Paper Status";
            // 
            // Panel16
            // 
            Panel16.Controls.Add(Label2);
            Panel16.Controls.Add(LblRCPaper);
            Panel16.Controls.Add(Label11);
            Panel16.Controls.Add(LblFCExp);
            Panel16.Controls.Add(LblPCPaper);
            Panel16.Controls.Add(Label19);
            Panel16.Controls.Add(Label8);
            Panel16.Controls.Add(LblFCPaper);
            Panel16.Controls.Add(LblPCExp);
            Panel16.Controls.Add(Label21);
            Panel16.Controls.Add(Label16);
            Panel16.Controls.Add(LblICExp);
            Panel16.Controls.Add(LblICPaper);
            Panel16.Controls.Add(Label14);
            Panel16.Dock = DockStyle.Top;
            Panel16.Location = new Point(3, 76);
            Panel16.Name = "Panel16";
            Panel16.Size = new Size(176, 81);
            Panel16.TabIndex = 0;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label2.ForeColor = Color.Brown;
            Label2.Location = new Point(36, 3);
            Label2.Name = "Label2";
            Label2.Size = new Size(27, 13);
            Label2.TabIndex = 0;
            Label2.Text = "RC :";
            // 
            // LblRCPaper
            // 
            LblRCPaper.AutoSize = true;
            LblRCPaper.Font = new Font("Segoe UI", 8f);
            LblRCPaper.ForeColor = Color.DimGray;
            LblRCPaper.Location = new Point(61, 3);
            LblRCPaper.Name = "LblRCPaper";
            LblRCPaper.Size = new Size(49, 13);
            LblRCPaper.TabIndex = 1;
            LblRCPaper.Text = "Original";
            // 
            // Label11
            // 
            Label11.AutoSize = true;
            Label11.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label11.ForeColor = Color.Brown;
            Label11.Location = new Point(1, 22);
            Label11.Name = "Label11";
            Label11.Size = new Size(27, 13);
            Label11.TabIndex = 4;
            Label11.Text = "PC :";
            // 
            // LblFCExp
            // 
            LblFCExp.AutoSize = true;
            LblFCExp.Font = new Font("Segoe UI", 8f);
            LblFCExp.ForeColor = Color.DimGray;
            LblFCExp.Location = new Point(95, 58);
            LblFCExp.Name = "LblFCExp";
            LblFCExp.Size = new Size(63, 13);
            LblFCExp.TabIndex = 15;
            LblFCExp.Text = "12/12/2024";
            // 
            // LblPCPaper
            // 
            LblPCPaper.AutoSize = true;
            LblPCPaper.Font = new Font("Segoe UI", 8f);
            LblPCPaper.ForeColor = Color.DimGray;
            LblPCPaper.Location = new Point(26, 22);
            LblPCPaper.Name = "LblPCPaper";
            LblPCPaper.Size = new Size(49, 13);
            LblPCPaper.TabIndex = 5;
            LblPCPaper.Text = "Original";
            // 
            // Label19
            // 
            Label19.AutoSize = true;
            Label19.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label19.ForeColor = Color.Brown;
            Label19.Location = new Point(74, 58);
            Label19.Name = "Label19";
            Label19.Size = new Size(32, 13);
            Label19.TabIndex = 14;
            Label19.Text = "Exp :";
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label8.ForeColor = Color.Brown;
            Label8.Location = new Point(74, 22);
            Label8.Name = "Label8";
            Label8.Size = new Size(32, 13);
            Label8.TabIndex = 6;
            Label8.Text = "Exp :";
            // 
            // LblFCPaper
            // 
            LblFCPaper.AutoSize = true;
            LblFCPaper.Font = new Font("Segoe UI", 8f);
            LblFCPaper.ForeColor = Color.DimGray;
            LblFCPaper.Location = new Point(26, 58);
            LblFCPaper.Name = "LblFCPaper";
            LblFCPaper.Size = new Size(49, 13);
            LblFCPaper.TabIndex = 13;
            LblFCPaper.Text = "Original";
            // 
            // LblPCExp
            // 
            LblPCExp.AutoSize = true;
            LblPCExp.Font = new Font("Segoe UI", 8f);
            LblPCExp.ForeColor = Color.DimGray;
            LblPCExp.Location = new Point(95, 22);
            LblPCExp.Name = "LblPCExp";
            LblPCExp.Size = new Size(63, 13);
            LblPCExp.TabIndex = 7;
            LblPCExp.Text = "12/12/2024";
            // 
            // Label21
            // 
            Label21.AutoSize = true;
            Label21.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label21.ForeColor = Color.Brown;
            Label21.Location = new Point(1, 58);
            Label21.Name = "Label21";
            Label21.Size = new Size(26, 13);
            Label21.TabIndex = 12;
            Label21.Text = "FC :";
            // 
            // Label16
            // 
            Label16.AutoSize = true;
            Label16.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label16.ForeColor = Color.Brown;
            Label16.Location = new Point(1, 40);
            Label16.Name = "Label16";
            Label16.Size = new Size(23, 13);
            Label16.TabIndex = 8;
            Label16.Text = "IC :";
            // 
            // LblICExp
            // 
            LblICExp.AutoSize = true;
            LblICExp.Font = new Font("Segoe UI", 8f);
            LblICExp.ForeColor = Color.DimGray;
            LblICExp.Location = new Point(95, 40);
            LblICExp.Name = "LblICExp";
            LblICExp.Size = new Size(63, 13);
            LblICExp.TabIndex = 11;
            LblICExp.Text = "12/12/2024";
            // 
            // LblICPaper
            // 
            LblICPaper.AutoSize = true;
            LblICPaper.Font = new Font("Segoe UI", 8f);
            LblICPaper.ForeColor = Color.DimGray;
            LblICPaper.Location = new Point(26, 40);
            LblICPaper.Name = "LblICPaper";
            LblICPaper.Size = new Size(49, 13);
            LblICPaper.TabIndex = 9;
            LblICPaper.Text = "Original";
            // 
            // Label14
            // 
            Label14.AutoSize = true;
            Label14.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label14.ForeColor = Color.Brown;
            Label14.Location = new Point(74, 40);
            Label14.Name = "Label14";
            Label14.Size = new Size(32, 13);
            Label14.TabIndex = 10;
            Label14.Text = "Exp :";
            // 
            // ChkHP
            // 
            ChkHP.AutoSize = true;
            ChkHP.Dock = DockStyle.Top;
            ChkHP.Enabled = false;
            ChkHP.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            ChkHP.ForeColor = Color.Maroon;
            ChkHP.Location = new Point(3, 57);
            ChkHP.Name = "ChkHP";
            ChkHP.Size = new Size(176, 19);
            ChkHP.TabIndex = 18;
            ChkHP.Text = "Hp Pending";
            ChkHP.UseVisualStyleBackColor = true;
            // 
            // ChkTo
            // 
            ChkTo.AutoSize = true;
            ChkTo.Dock = DockStyle.Top;
            ChkTo.Enabled = false;
            ChkTo.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            ChkTo.ForeColor = Color.Maroon;
            ChkTo.Location = new Point(3, 38);
            ChkTo.Name = "ChkTo";
            ChkTo.Size = new Size(176, 19);
            ChkTo.TabIndex = 17;
            ChkTo.Text = "Transfer Pending";
            ChkTo.UseVisualStyleBackColor = true;
            // 
            // ChkKey
            // 
            ChkKey.AutoSize = true;
            ChkKey.Dock = DockStyle.Top;
            ChkKey.Enabled = false;
            ChkKey.ForeColor = SystemColors.ControlDarkDark;
            ChkKey.Location = new Point(3, 19);
            ChkKey.Name = "ChkKey";
            ChkKey.Size = new Size(176, 19);
            ChkKey.TabIndex = 16;
            ChkKey.Text = "Duplicate Key";
            ChkKey.UseVisualStyleBackColor = true;
            // 
            // GroupBox2
            // 
            GroupBox2.Controls.Add(CmbAddressGiven);
            GroupBox2.Dock = DockStyle.Top;
            GroupBox2.Location = new Point(0, 275);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new Size(182, 57);
            GroupBox2.TabIndex = 9;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "Address Given";
            // 
            // CmbAddressGiven
            // 
            CmbAddressGiven.BackColor = SystemColors.Control;
            CmbAddressGiven.FlatStyle = FlatStyle.Flat;
            CmbAddressGiven.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            CmbAddressGiven.ForeColor = Color.DarkGreen;
            CmbAddressGiven.FormattingEnabled = true;
            CmbAddressGiven.Items.AddRange(new object[] { "Released", "In Seizing List", "Seized", "Auction", "Vehicle Theft", "Re-Agrement", "Police Station", "A/c Closed Pending", "Gurantor Vehicle Seized" });
            CmbAddressGiven.Location = new Point(3, 19);
            CmbAddressGiven.Name = "CmbAddressGiven";
            CmbAddressGiven.Size = new Size(176, 23);
            CmbAddressGiven.TabIndex = 8;
            CmbAddressGiven.TabStop = false;
            // 
            // PnlSeizing
            // 
            PnlSeizing.Controls.Add(GroupBox9);
            PnlSeizing.Controls.Add(GroupBox8);
            PnlSeizing.Controls.Add(GroupBox6);
            PnlSeizing.Dock = DockStyle.Top;
            PnlSeizing.Location = new Point(0, 57);
            PnlSeizing.Name = "PnlSeizing";
            PnlSeizing.Size = new Size(182, 218);
            PnlSeizing.TabIndex = 10;
            // 
            // GroupBox9
            // 
            GroupBox9.Controls.Add(TxtSnote);
            GroupBox9.Dock = DockStyle.Fill;
            GroupBox9.Location = new Point(0, 104);
            GroupBox9.Name = "GroupBox9";
            GroupBox9.Size = new Size(182, 114);
            GroupBox9.TabIndex = 2;
            GroupBox9.TabStop = false;
            GroupBox9.Text = "Seizing Note";
            // 
            // TxtSnote
            // 
            TxtSnote.Dock = DockStyle.Fill;
            TxtSnote.Location = new Point(3, 19);
            TxtSnote.Multiline = true;
            TxtSnote.Name = "TxtSnote";
            TxtSnote.Size = new Size(176, 92);
            TxtSnote.TabIndex = 0;
            // 
            // GroupBox8
            // 
            GroupBox8.Controls.Add(CmbGurage);
            GroupBox8.Dock = DockStyle.Top;
            GroupBox8.Location = new Point(0, 46);
            GroupBox8.Name = "GroupBox8";
            GroupBox8.Size = new Size(182, 58);
            GroupBox8.TabIndex = 1;
            GroupBox8.TabStop = false;
            GroupBox8.Text = "Gurage";
            // 
            // CmbGurage
            // 
            CmbGurage.Dock = DockStyle.Fill;
            CmbGurage.FormattingEnabled = true;
            CmbGurage.Location = new Point(3, 19);
            CmbGurage.Name = "CmbGurage";
            CmbGurage.Size = new Size(176, 23);
            CmbGurage.TabIndex = 0;
            // 
            // GroupBox6
            // 
            GroupBox6.Controls.Add(DtpSeizeddt);
            GroupBox6.Dock = DockStyle.Top;
            GroupBox6.Location = new Point(0, 0);
            GroupBox6.Name = "GroupBox6";
            GroupBox6.Size = new Size(182, 46);
            GroupBox6.TabIndex = 0;
            GroupBox6.TabStop = false;
            GroupBox6.Text = "Seized Date";
            // 
            // DtpSeizeddt
            // 
            DtpSeizeddt.Dock = DockStyle.Fill;
            DtpSeizeddt.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            DtpSeizeddt.Format = DateTimePickerFormat.Short;
            DtpSeizeddt.Location = new Point(3, 19);
            DtpSeizeddt.Name = "DtpSeizeddt";
            DtpSeizeddt.Size = new Size(176, 23);
            DtpSeizeddt.TabIndex = 0;
            // 
            // PnlSeizingStatus
            // 
            PnlSeizingStatus.Controls.Add(CmbSeized);
            PnlSeizingStatus.Dock = DockStyle.Top;
            PnlSeizingStatus.Location = new Point(0, 0);
            PnlSeizingStatus.Name = "PnlSeizingStatus";
            PnlSeizingStatus.Size = new Size(182, 57);
            PnlSeizingStatus.TabIndex = 0;
            PnlSeizingStatus.TabStop = false;
            PnlSeizingStatus.Text = "Vehicle Status";
            // 
            // CmbSeized
            // 
            CmbSeized.Dock = DockStyle.Fill;
            CmbSeized.DropDownStyle = ComboBoxStyle.DropDownList;
            CmbSeized.Font = new Font("Segoe UI", 11f);
            CmbSeized.FormattingEnabled = true;
            CmbSeized.Items.AddRange(new object[] { "Released", "In Seizing List", "Seized", "Auction", "Vehicle Theft", "Re-Agrement", "Police Station", "A/c Closed Pending", "Gurantor Vehicle Seized" });
            CmbSeized.Location = new Point(3, 19);
            CmbSeized.Name = "CmbSeized";
            CmbSeized.Size = new Size(176, 28);
            CmbSeized.TabIndex = 8;
            CmbSeized.TabStop = false;
            // 
            // TabNotes
            // 
            TabNotes.Controls.Add(TxtANote);
            TabNotes.Location = new Point(4, 24);
            TabNotes.Name = "TabNotes";
            TabNotes.Padding = new Padding(3);
            TabNotes.Size = new Size(796, 282);
            TabNotes.TabIndex = 1;
            TabNotes.Text = "Notes";
            TabNotes.UseVisualStyleBackColor = true;
            // 
            // TxtANote
            // 
            TxtANote.Dock = DockStyle.Fill;
            TxtANote.Location = new Point(3, 3);
            TxtANote.Multiline = true;
            TxtANote.Name = "TxtANote";
            TxtANote.Size = new Size(790, 276);
            TxtANote.TabIndex = 8;
            // 
            // TabTask
            // 
            TabTask.Controls.Add(BtnSave);
            TabTask.Controls.Add(Panel7);
            TabTask.Location = new Point(4, 24);
            TabTask.Name = "TabTask";
            TabTask.Padding = new Padding(3);
            TabTask.Size = new Size(796, 282);
            TabTask.TabIndex = 2;
            TabTask.Text = "VAS";
            TabTask.UseVisualStyleBackColor = true;
            // 
            // BtnSave
            // 
            BtnSave.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            BtnSave.Font = new Font("Segoe UI", 10f, FontStyle.Bold);
            BtnSave.ForeColor = Color.RosyBrown;
            BtnSave.IconChar = FontAwesome.Sharp.IconChar.Add;
            BtnSave.IconColor = Color.RosyBrown;
            BtnSave.IconFont = FontAwesome.Sharp.IconFont.Auto;
            BtnSave.ImageAlign = ContentAlignment.TopCenter;
            BtnSave.Location = new Point(672, 6);
            BtnSave.Name = "BtnSave";
            BtnSave.Size = new Size(101, 67);
            BtnSave.TabIndex = 84;
            BtnSave.Text = "&Add New";
            BtnSave.TextAlign = ContentAlignment.BottomCenter;
            BtnSave.UseVisualStyleBackColor = true;
            // 
            // Panel7
            // 
            Panel7.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            Panel7.Location = new Point(6, 79);
            Panel7.Name = "Panel7";
            Panel7.Size = new Size(770, 190);
            Panel7.TabIndex = 0;
            // 
            // TabGallary
            // 
            TabGallary.AutoScroll = true;
            TabGallary.Controls.Add(LblGStatus);
            TabGallary.Controls.Add(Button5);
            TabGallary.Controls.Add(ListBox1);
            TabGallary.Controls.Add(PictureBoxGallary);
            TabGallary.Location = new Point(4, 24);
            TabGallary.Name = "TabGallary";
            TabGallary.Padding = new Padding(3);
            TabGallary.Size = new Size(796, 282);
            TabGallary.TabIndex = 3;
            TabGallary.Text = "Gallary";
            TabGallary.UseVisualStyleBackColor = true;
            // 
            // LblGStatus
            // 
            LblGStatus.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            LblGStatus.ForeColor = SystemColors.ControlDarkDark;
            LblGStatus.Location = new Point(7, 273);
            LblGStatus.Name = "LblGStatus";
            LblGStatus.Size = new Size(234, 29);
            LblGStatus.TabIndex = 4;
            LblGStatus.Text = "Status :";
            // 
            // Button5
            // 
            Button5.Location = new Point(7, 9);
            Button5.Name = "Button5";
            Button5.Size = new Size(234, 39);
            Button5.TabIndex = 6;
            Button5.Text = "Refresh";
            Button5.UseVisualStyleBackColor = true;
            // 
            // ListBox1
            // 
            ListBox1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
            ListBox1.FormattingEnabled = true;
            ListBox1.Location = new Point(7, 54);
            ListBox1.Name = "ListBox1";
            ListBox1.Size = new Size(234, 214);
            ListBox1.TabIndex = 5;
            // 
            // PictureBoxGallary
            // 
            PictureBoxGallary.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            PictureBoxGallary.BorderStyle = BorderStyle.FixedSingle;
            PictureBoxGallary.Location = new Point(247, 9);
            PictureBoxGallary.Name = "PictureBoxGallary";
            PictureBoxGallary.Size = new Size(468, 288);
            PictureBoxGallary.SizeMode = PictureBoxSizeMode.StretchImage;
            PictureBoxGallary.TabIndex = 4;
            PictureBoxGallary.TabStop = false;
            // 
            // TabUserDefine
            // 
            TabUserDefine.Controls.Add(Panel8);
            TabUserDefine.Controls.Add(Panel17);
            TabUserDefine.Location = new Point(4, 24);
            TabUserDefine.Name = "TabUserDefine";
            TabUserDefine.Padding = new Padding(3);
            TabUserDefine.Size = new Size(796, 282);
            TabUserDefine.TabIndex = 4;
            TabUserDefine.Text = "User Define";
            TabUserDefine.UseVisualStyleBackColor = true;
            // 
            // Panel8
            // 
            Panel8.Dock = DockStyle.Fill;
            Panel8.Location = new Point(3, 94);
            Panel8.Name = "Panel8";
            Panel8.Size = new Size(790, 185);
            Panel8.TabIndex = 85;
            // 
            // Panel17
            // 
            Panel17.Controls.Add(LblCount);
            Panel17.Controls.Add(TxtUDNote);
            Panel17.Controls.Add(Label10);
            Panel17.Controls.Add(IconButton1);
            Panel17.Controls.Add(Label6);
            Panel17.Controls.Add(Label7);
            Panel17.Controls.Add(DtpUDdt);
            Panel17.Controls.Add(CmbUserDefine);
            Panel17.Dock = DockStyle.Top;
            Panel17.Location = new Point(3, 3);
            Panel17.Name = "Panel17";
            Panel17.Size = new Size(790, 91);
            Panel17.TabIndex = 91;
            // 
            // LblCount
            // 
            LblCount.AutoSize = true;
            LblCount.Location = new Point(12, 73);
            LblCount.Name = "LblCount";
            LblCount.Size = new Size(40, 15);
            LblCount.TabIndex = 91;
            LblCount.Text = "Count";
            // 
            // TxtUDNote
            // 
            TxtUDNote.Location = new Point(303, 40);
            TxtUDNote.Name = "TxtUDNote";
            TxtUDNote.Size = new Size(364, 23);
            TxtUDNote.TabIndex = 89;
            // 
            // Label10
            // 
            Label10.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            Label10.AutoSize = true;
            Label10.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label10.ForeColor = SystemColors.ControlDarkDark;
            Label10.Location = new Point(303, 17);
            Label10.Name = "Label10";
            Label10.Size = new Size(33, 13);
            Label10.TabIndex = 90;
            Label10.Text = "Note";
            // 
            // IconButton1
            // 
            IconButton1.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            IconButton1.Font = new Font("Segoe UI", 10f, FontStyle.Bold);
            IconButton1.ForeColor = Color.RosyBrown;
            IconButton1.IconChar = FontAwesome.Sharp.IconChar.Add;
            IconButton1.IconColor = Color.RosyBrown;
            IconButton1.IconFont = FontAwesome.Sharp.IconFont.Auto;
            IconButton1.ImageAlign = ContentAlignment.TopCenter;
            IconButton1.Location = new Point(679, 10);
            IconButton1.Name = "IconButton1";
            IconButton1.Size = new Size(101, 67);
            IconButton1.TabIndex = 86;
            IconButton1.Text = "&Add New";
            IconButton1.TextAlign = ContentAlignment.BottomCenter;
            IconButton1.UseVisualStyleBackColor = true;
            // 
            // Label6
            // 
            Label6.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            Label6.AutoSize = true;
            Label6.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label6.ForeColor = SystemColors.ControlDarkDark;
            Label6.Location = new Point(12, 17);
            Label6.Name = "Label6";
            Label6.Size = new Size(31, 13);
            Label6.TabIndex = 7;
            Label6.Text = "Date";
            // 
            // Label7
            // 
            Label7.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            Label7.AutoSize = true;
            Label7.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label7.ForeColor = SystemColors.ControlDarkDark;
            Label7.Location = new Point(130, 17);
            Label7.Name = "Label7";
            Label7.Size = new Size(88, 13);
            Label7.TabIndex = 88;
            Label7.Text = "User Define List";
            // 
            // DtpUDdt
            // 
            DtpUDdt.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            DtpUDdt.Format = DateTimePickerFormat.Short;
            DtpUDdt.Location = new Point(12, 40);
            DtpUDdt.Name = "DtpUDdt";
            DtpUDdt.Size = new Size(112, 23);
            DtpUDdt.TabIndex = 7;
            DtpUDdt.TabStop = false;
            // 
            // CmbUserDefine
            // 
            CmbUserDefine.FormattingEnabled = true;
            CmbUserDefine.Location = new Point(130, 40);
            CmbUserDefine.Name = "CmbUserDefine";
            CmbUserDefine.Size = new Size(167, 23);
            CmbUserDefine.TabIndex = 87;
            // 
            // TabSetting
            // 
            TabSetting.Controls.Add(CheckBox1);
            TabSetting.Controls.Add(Button7);
            TabSetting.Controls.Add(Button6);
            TabSetting.Controls.Add(GroupBox4);
            TabSetting.Location = new Point(4, 24);
            TabSetting.Name = "TabSetting";
            TabSetting.Padding = new Padding(3);
            TabSetting.Size = new Size(796, 282);
            TabSetting.TabIndex = 5;
            TabSetting.Text = "Settings";
            TabSetting.UseVisualStyleBackColor = true;
            // 
            // CheckBox1
            // 
            CheckBox1.AutoSize = true;
            CheckBox1.Location = new Point(32, 142);
            CheckBox1.Name = "CheckBox1";
            CheckBox1.Size = new Size(185, 19);
            CheckBox1.TabIndex = 3;
            CheckBox1.Text = "Vehicle Detail Disable On Load";
            CheckBox1.UseVisualStyleBackColor = true;
            // 
            // Button7
            // 
            Button7.Location = new Point(367, 125);
            Button7.Name = "Button7";
            Button7.Size = new Size(123, 51);
            Button7.TabIndex = 2;
            Button7.Text = "Check All Entries";
            Button7.UseVisualStyleBackColor = true;
            // 
            // Button6
            // 
            Button6.Location = new Point(367, 43);
            Button6.Name = "Button6";
            Button6.Size = new Size(123, 51);
            Button6.TabIndex = 1;
            Button6.Text = "Show All Entries";
            Button6.UseVisualStyleBackColor = true;
            // 
            // GroupBox4
            // 
            GroupBox4.Controls.Add(ComboBox1);
            GroupBox4.Location = new Point(29, 43);
            GroupBox4.Name = "GroupBox4";
            GroupBox4.Size = new Size(317, 51);
            GroupBox4.TabIndex = 0;
            GroupBox4.TabStop = false;
            GroupBox4.Text = "Account List Setting";
            // 
            // ComboBox1
            // 
            ComboBox1.Dock = DockStyle.Fill;
            ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            ComboBox1.FormattingEnabled = true;
            ComboBox1.Items.AddRange(new object[] { "Blank List", "Unclose Vehicles", "Closed Vehicles", "Seized Vehicles", "Auction Vehicles", "InSeizing", "Close Pending", "Vehicle In Police Station" });
            ComboBox1.Location = new Point(3, 19);
            ComboBox1.Name = "ComboBox1";
            ComboBox1.Size = new Size(311, 23);
            ComboBox1.TabIndex = 0;
            // 
            // TabInfo
            // 
            TabInfo.Controls.Add(Panel14);
            TabInfo.Location = new Point(4, 24);
            TabInfo.Name = "TabInfo";
            TabInfo.Padding = new Padding(3);
            TabInfo.Size = new Size(796, 282);
            TabInfo.TabIndex = 6;
            TabInfo.Text = "Information";
            TabInfo.UseVisualStyleBackColor = true;
            // 
            // Panel14
            // 
            Panel14.Dock = DockStyle.Fill;
            Panel14.Location = new Point(3, 3);
            Panel14.Name = "Panel14";
            Panel14.Size = new Size(790, 276);
            Panel14.TabIndex = 0;
            // 
            // TabIRR
            // 
            TabIRR.Controls.Add(PanelIrr);
            TabIRR.Controls.Add(Panel19);
            TabIRR.Location = new Point(4, 24);
            TabIRR.Name = "TabIRR";
            TabIRR.Padding = new Padding(3);
            TabIRR.Size = new Size(796, 282);
            TabIRR.TabIndex = 7;
            TabIRR.Text = "IRR";
            TabIRR.UseVisualStyleBackColor = true;
            // 
            // PanelIrr
            // 
            PanelIrr.Dock = DockStyle.Fill;
            PanelIrr.Location = new Point(3, 89);
            PanelIrr.Name = "PanelIrr";
            PanelIrr.Size = new Size(790, 190);
            PanelIrr.TabIndex = 1;
            // 
            // Panel19
            // 
            Panel19.Controls.Add(IconButton2);
            Panel19.Controls.Add(TxtIRR);
            Panel19.Controls.Add(DtpIrr);
            Panel19.Controls.Add(Label15);
            Panel19.Controls.Add(Label13);
            Panel19.Dock = DockStyle.Top;
            Panel19.Location = new Point(3, 3);
            Panel19.Name = "Panel19";
            Panel19.Padding = new Padding(5);
            Panel19.Size = new Size(790, 86);
            Panel19.TabIndex = 95;
            // 
            // IconButton2
            // 
            IconButton2.IconChar = FontAwesome.Sharp.IconChar.Nutritionix;
            IconButton2.IconColor = Color.RosyBrown;
            IconButton2.IconFont = FontAwesome.Sharp.IconFont.Auto;
            IconButton2.IconSize = 32;
            IconButton2.Location = new Point(307, 18);
            IconButton2.Name = "IconButton2";
            IconButton2.Size = new Size(111, 39);
            IconButton2.TabIndex = 93;
            IconButton2.Text = "Calculate";
            IconButton2.TextImageRelation = TextImageRelation.ImageBeforeText;
            IconButton2.UseVisualStyleBackColor = true;
            // 
            // TxtIRR
            // 
            TxtIRR.DecimalPlaces = 2;
            TxtIRR.Font = new Font("Segoe UI", 10f, FontStyle.Bold);
            TxtIRR.Location = new Point(9, 34);
            TxtIRR.Maximum = new decimal(new int[] { 999999, 0, 0, 0 });
            TxtIRR.Name = "TxtIRR";
            TxtIRR.Size = new Size(79, 25);
            TxtIRR.TabIndex = 90;
            // 
            // DtpIrr
            // 
            DtpIrr.Location = new Point(94, 34);
            DtpIrr.Name = "DtpIrr";
            DtpIrr.Size = new Size(200, 23);
            DtpIrr.TabIndex = 91;
            // 
            // Label15
            // 
            Label15.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            Label15.AutoSize = true;
            Label15.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label15.ForeColor = SystemColors.ControlDarkDark;
            Label15.Location = new Point(99, 17);
            Label15.Name = "Label15";
            Label15.Size = new Size(60, 13);
            Label15.TabIndex = 92;
            Label15.Text = "Date Upto";
            // 
            // Label13
            // 
            Label13.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            Label13.AutoSize = true;
            Label13.Font = new Font("Segoe UI", 8f, FontStyle.Bold);
            Label13.ForeColor = SystemColors.ControlDarkDark;
            Label13.Location = new Point(14, 17);
            Label13.Name = "Label13";
            Label13.Size = new Size(50, 13);
            Label13.TabIndex = 89;
            Label13.Text = "IRR Rate";
            // 
            // Panel15
            // 
            Panel15.Controls.Add(Label17);
            Panel15.Dock = DockStyle.Top;
            Panel15.Location = new Point(5, 5);
            Panel15.Name = "Panel15";
            Panel15.Size = new Size(804, 26);
            Panel15.TabIndex = 0;
            // 
            // Label17
            // 
            Label17.AutoSize = true;
            Label17.Font = new Font("Segoe UI", 9f, FontStyle.Bold);
            Label17.ForeColor = Color.Maroon;
            Label17.Location = new Point(9, 6);
            Label17.Name = "Label17";
            Label17.Size = new Size(126, 15);
            Label17.TabIndex = 0;
            Label17.Text = "Disbursment Pending";
            // 
            // HpAccount
            // 
            AutoScaleDimensions = new SizeF(7f, 15f);
            AutoScaleMode = AutoScaleMode.Font;
            BackColor = SystemColors.ControlLight;
            ClientSize = new Size(1063, 581);
            Controls.Add(SplitContainer1);
            Controls.Add(Panel4);
            Controls.Add(Panel3);
            Controls.Add(StatusStrip1);
            Controls.Add(Panel2);
            Controls.Add(ToolStrip1);
            Name = "HpAccount";
            Padding = new Padding(5);
            Text = "HpAccount";
            Panel2.ResumeLayout(false);
            TableLayoutPanel1.ResumeLayout(false);
            TableLayoutPanel1.PerformLayout();
            Panel5.ResumeLayout(false);
            Panel9.ResumeLayout(false);
            Panel9.PerformLayout();
            Panel11.ResumeLayout(false);
            Panel12.ResumeLayout(false);
            Panel12.PerformLayout();
            GroupBox3.ResumeLayout(false);
            Panel3.ResumeLayout(false);
            Panel3.PerformLayout();
            TableLayoutPanel3.ResumeLayout(false);
            TableLayoutPanel3.PerformLayout();
            StatusStrip1.ResumeLayout(false);
            StatusStrip1.PerformLayout();
            Panel4.ResumeLayout(false);
            TableLayoutPanel2.ResumeLayout(false);
            TableLayoutPanel2.PerformLayout();
            Panel13.ResumeLayout(false);
            GroupBox10.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)TxtTotalBalance).EndInit();
            GroupBox7.ResumeLayout(false);
            GroupBox5.ResumeLayout(false);
            ToolStrip1.ResumeLayout(false);
            ToolStrip1.PerformLayout();
            SplitContainer1.Panel1.ResumeLayout(false);
            SplitContainer1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)SplitContainer1).EndInit();
            SplitContainer1.ResumeLayout(false);
            TabControl2.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            TabPage3.PerformLayout();
            GBSoldTO.ResumeLayout(false);
            GBSoldTO.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)PictureBox2).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox1).EndInit();
            TabControl1.ResumeLayout(false);
            TabFixed.ResumeLayout(false);
            Panel18.ResumeLayout(false);
            GBDealer.ResumeLayout(false);
            GBVehicle.ResumeLayout(false);
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            Panel16.ResumeLayout(false);
            Panel16.PerformLayout();
            GroupBox2.ResumeLayout(false);
            PnlSeizing.ResumeLayout(false);
            GroupBox9.ResumeLayout(false);
            GroupBox9.PerformLayout();
            GroupBox8.ResumeLayout(false);
            GroupBox6.ResumeLayout(false);
            PnlSeizingStatus.ResumeLayout(false);
            TabNotes.ResumeLayout(false);
            TabNotes.PerformLayout();
            TabTask.ResumeLayout(false);
            TabGallary.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)PictureBoxGallary).EndInit();
            TabUserDefine.ResumeLayout(false);
            Panel17.ResumeLayout(false);
            Panel17.PerformLayout();
            TabSetting.ResumeLayout(false);
            TabSetting.PerformLayout();
            GroupBox4.ResumeLayout(false);
            TabInfo.ResumeLayout(false);
            TabIRR.ResumeLayout(false);
            Panel19.ResumeLayout(false);
            Panel19.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)TxtIRR).EndInit();
            Panel15.ResumeLayout(false);
            Panel15.PerformLayout();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
