namespace DaldeTo;

public partial class FinanceMain : System.Windows.Forms.Form
{
    [System.Diagnostics.DebuggerStepThrough()]
    private void InitializeComponent()
    {
        Panel2 = new System.Windows.Forms.Panel();
        FlowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
        TableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
        Panel7 = new System.Windows.Forms.Panel();
        LblSoldto = new System.Windows.Forms.Label();
        LblTR = new System.Windows.Forms.Label();
        LblBusiness = new System.Windows.Forms.Label();
        Label5 = new System.Windows.Forms.Label();
        IconPictureBox4 = new FontAwesome.Sharp.IconPictureBox();
        Panel5 = new System.Windows.Forms.Panel();
        Label6 = new System.Windows.Forms.Label();
        LblVas = new System.Windows.Forms.Label();
        LblHPpending = new System.Windows.Forms.Label();
        Label4 = new System.Windows.Forms.Label();
        IconPictureBox3 = new FontAwesome.Sharp.IconPictureBox();
        Panel4 = new System.Windows.Forms.Panel();
        ListBox1 = new System.Windows.Forms.ListBox();
        IconPictureBox2 = new FontAwesome.Sharp.IconPictureBox();
        Panel3 = new System.Windows.Forms.Panel();
        LblPendingCall = new System.Windows.Forms.Label();
        LblTotalCalls = new System.Windows.Forms.Label();
        Label1 = new System.Windows.Forms.Label();
        IconPictureBox1 = new FontAwesome.Sharp.IconPictureBox();
        Panel6 = new System.Windows.Forms.Panel();
        CheckBox2 = new System.Windows.Forms.CheckBox();
        CheckBox1 = new System.Windows.Forms.CheckBox();
        Label2 = new System.Windows.Forms.Label();
        ChkDashboard = new System.Windows.Forms.CheckBox();
        MenuStrip1 = new System.Windows.Forms.MenuStrip();
        AccountsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        LedgerToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        ProductToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        DealerToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        InsuranceToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        GuarageToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        UserDefineToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        AgreementLocationToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        AreaCreationToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        VehicleTypeToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        HPCreatToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        AddressGivenToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        LetterCreationToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        SMSCreationToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        AllAddressToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        MasterToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        PurityToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        DealerLotToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        ImportEmiEntriesToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        OrderToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        VoucherToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        CustomToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        NormalToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        PivotToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        NPACasesToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        GroupSummaryToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        RecoveryReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        DocumentReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        MultiEmiReceiveReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        SeizingListToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        POSReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        PortfolioReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        AllToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        ClosedToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        RunningToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        EmiChequesToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
        ChequeDepositToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        ChequeVoucherToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        PayInSlipToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        DepositedChequesToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        ChequesBalToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        ClosedVehicleAccountToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        UserDefineToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
        ByGroupToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        ListToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        DealerToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
        SoldToListToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        BusinessDoneToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        DueReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        FindDuplicateVehicleAcToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        VehicleWithoutNumberToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        SMSToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        PendingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        SentToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        BranchReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        DueReportToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
        RecoveryToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        BusinessDoneToolStripMenuItem2 = new System.Windows.Forms.ToolStripMenuItem();
        POSReportToolStripMenuItem2 = new System.Windows.Forms.ToolStripMenuItem();
        TimeGivenReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        AsignTaskToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        ToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
        ToolStripMenuItem2 = new System.Windows.Forms.ToolStripMenuItem();
        ToolStripMenuItem3 = new System.Windows.Forms.ToolStripMenuItem();
        ToolStripMenuItem4 = new System.Windows.Forms.ToolStripMenuItem();
        DisbursmentPendingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        SeizingVoucherReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        RSPToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        SearchVehicleToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        RSPMultiVoucherToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        POSReportToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
        EmiReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        BusinessDoneToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
        RequestReportToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        OptionsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        SettingsToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        ImportOldDataToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        APISettingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        MaintainanceToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        LoanEntriesNotPassedInAccountToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
        TableLayoutPanel2 = new System.Windows.Forms.TableLayoutPanel();
        GroupBox1 = new System.Windows.Forms.GroupBox();
        TextBox1 = new System.Windows.Forms.TextBox();
        GroupBox2 = new System.Windows.Forms.GroupBox();
        TextBox2 = new System.Windows.Forms.TextBox();
        IconButton4 = new FontAwesome.Sharp.IconButton();
        IconButton1 = new FontAwesome.Sharp.IconButton();
        BtnAccount = new FontAwesome.Sharp.IconButton();
        Panel1 = new System.Windows.Forms.Panel();
        IconButton6 = new FontAwesome.Sharp.IconButton();
        IconButton5 = new FontAwesome.Sharp.IconButton();
        IconButton3 = new FontAwesome.Sharp.IconButton();
        IconButton2 = new FontAwesome.Sharp.IconButton();
        Panel2.SuspendLayout();
        TableLayoutPanel1.SuspendLayout();
        Panel7.SuspendLayout();
        ((System.ComponentModel.ISupportInitialize)IconPictureBox4).BeginInit();
        Panel5.SuspendLayout();
        ((System.ComponentModel.ISupportInitialize)IconPictureBox3).BeginInit();
        Panel4.SuspendLayout();
        ((System.ComponentModel.ISupportInitialize)IconPictureBox2).BeginInit();
        Panel3.SuspendLayout();
        ((System.ComponentModel.ISupportInitialize)IconPictureBox1).BeginInit();
        Panel6.SuspendLayout();
        MenuStrip1.SuspendLayout();
        TableLayoutPanel2.SuspendLayout();
        GroupBox1.SuspendLayout();
        GroupBox2.SuspendLayout();
        Panel1.SuspendLayout();
        SuspendLayout();
        // 
        // Panel2
        // 
        Panel2.BackColor = System.Drawing.SystemColors.AppWorkspace;
        Panel2.Controls.Add(FlowLayoutPanel1);
        Panel2.Controls.Add(TableLayoutPanel1);
        Panel2.Controls.Add(Panel6);
        Panel2.Controls.Add(MenuStrip1);
        Panel2.Controls.Add(TableLayoutPanel2);
        Panel2.Dock = System.Windows.Forms.DockStyle.Fill;
        Panel2.Location = new System.Drawing.Point(201, 0);
        Panel2.Name = "Panel2";
        Panel2.Size = new System.Drawing.Size(803, 450);
        Panel2.TabIndex = 3;
        // 
        // FlowLayoutPanel1
        // 
        FlowLayoutPanel1.AutoScroll = true;
        FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
        FlowLayoutPanel1.ForeColor = System.Drawing.SystemColors.ControlLightLight;
        FlowLayoutPanel1.Location = new System.Drawing.Point(0, 174);
        FlowLayoutPanel1.Name = "FlowLayoutPanel1";
        FlowLayoutPanel1.Padding = new System.Windows.Forms.Padding(5);
        FlowLayoutPanel1.Size = new System.Drawing.Size(803, 216);
        FlowLayoutPanel1.TabIndex = 7;
        // 
        // TableLayoutPanel1
        // 
        TableLayoutPanel1.ColumnCount = 4;
        TableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25f));
        TableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25f));
        TableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25f));
        TableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25f));
        TableLayoutPanel1.Controls.Add(Panel7, 3, 0);
        TableLayoutPanel1.Controls.Add(Panel5, 2, 0);
        TableLayoutPanel1.Controls.Add(Panel4, 1, 0);
        TableLayoutPanel1.Controls.Add(Panel3, 0, 0);
        TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top;
        TableLayoutPanel1.Location = new System.Drawing.Point(0, 58);
        TableLayoutPanel1.Name = "TableLayoutPanel1";
        TableLayoutPanel1.Padding = new System.Windows.Forms.Padding(5);
        TableLayoutPanel1.RowCount = 1;
        TableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100f));
        TableLayoutPanel1.Size = new System.Drawing.Size(803, 116);
        TableLayoutPanel1.TabIndex = 4;
        // 
        // Panel7
        // 
        Panel7.BackColor = System.Drawing.Color.Gray;
        Panel7.Controls.Add(this.LblSoldto);
        Panel7.Controls.Add(this.LblTR);
        Panel7.Controls.Add(this.LblBusiness);
        Panel7.Controls.Add(this.Label5);
        Panel7.Controls.Add(this.IconPictureBox4);
        Panel7.Dock = System.Windows.Forms.DockStyle.Fill;
        Panel7.Location = new System.Drawing.Point(602, 8);
        Panel7.Name = "Panel7";
        Panel7.Size = new System.Drawing.Size(193, 100);
        Panel7.TabIndex = 5;
        // 
        // LblSoldto
        // 
        this.LblSoldto.AutoSize = true;
        this.LblSoldto.Font = new System.Drawing.Font("Calibri", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.LblSoldto.ForeColor = System.Drawing.SystemColors.ButtonFace;
        this.LblSoldto.Location = new System.Drawing.Point(17, 76);
        this.LblSoldto.Name = "LblSoldto";
        this.LblSoldto.Size = new System.Drawing.Size(54, 17);
        this.LblSoldto.TabIndex = 4;
        this.LblSoldto.Text = "Sold To :";
        // 
        // LblTR
        // 
        this.LblTR.AutoSize = true;
        this.LblTR.Font = new System.Drawing.Font("Calibri", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.LblTR.ForeColor = System.Drawing.SystemColors.ControlLight;
        this.LblTR.Location = new System.Drawing.Point(17, 59);
        this.LblTR.Name = "LblTR";
        this.LblTR.Size = new System.Drawing.Size(34, 17);
        this.LblTR.TabIndex = 3;
        this.LblTR.Text = "T/R :";
        // 
        // LblBusiness
        // 
        this.LblBusiness.AutoSize = true;
        this.LblBusiness.Font = new System.Drawing.Font("Calibri", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
        this.LblBusiness.ForeColor = System.Drawing.SystemColors.ButtonFace;
        this.LblBusiness.Location = new System.Drawing.Point(17, 32);
        this.LblBusiness.Name = "LblBusiness";
        this.LblBusiness.Size = new System.Drawing.Size(33, 19);
        this.LblBusiness.TabIndex = 2;
        this.LblBusiness.Text = "500";
        // 
        // Label5
        // 
        this.Label5.AutoSize = true;
        this.Label5.Font = new System.Drawing.Font("Calibri", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.Label5.ForeColor = System.Drawing.SystemColors.ControlLight;
        this.Label5.Location = new System.Drawing.Point(17, 15);
        this.Label5.Name = "Label5";
        this.Label5.Size = new System.Drawing.Size(88, 17);
        this.Label5.TabIndex = 1;
        this.Label5.Text = "Business Done";
        // 
        // IconPictureBox4
        // 
        this.IconPictureBox4.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
        this.IconPictureBox4.BackColor = System.Drawing.Color.Transparent;
        this.IconPictureBox4.ForeColor = System.Drawing.SystemColors.ButtonHighlight;
        this.IconPictureBox4.IconChar = FontAwesome.Sharp.IconChar.NoteSticky;
        this.IconPictureBox4.IconColor = System.Drawing.SystemColors.ButtonHighlight;
        this.IconPictureBox4.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.IconPictureBox4.IconSize = 47;
        this.IconPictureBox4.Location = new System.Drawing.Point(138, 17);
        this.IconPictureBox4.Name = "IconPictureBox4";
        this.IconPictureBox4.Size = new System.Drawing.Size(47, 58);
        this.IconPictureBox4.TabIndex = 0;
        this.IconPictureBox4.TabStop = false;
        // 
        // Panel5
        // 
        Panel5.BackColor = System.Drawing.Color.CadetBlue;
        Panel5.Controls.Add(this.Label6);
        Panel5.Controls.Add(this.LblVas);
        Panel5.Controls.Add(this.LblHPpending);
        Panel5.Controls.Add(this.Label4);
        Panel5.Controls.Add(this.IconPictureBox3);
        Panel5.Dock = System.Windows.Forms.DockStyle.Fill;
        Panel5.Location = new System.Drawing.Point(404, 8);
        Panel5.Name = "Panel5";
        Panel5.Size = new System.Drawing.Size(192, 100);
        Panel5.TabIndex = 4;
        // 
        // Label6
        // 
        this.Label6.AutoSize = true;
        this.Label6.Font = new System.Drawing.Font("Calibri", 9F);
        this.Label6.ForeColor = System.Drawing.SystemColors.InactiveBorder;
        this.Label6.Location = new System.Drawing.Point(17, 51);
        this.Label6.Name = "Label6";
        this.Label6.Size = new System.Drawing.Size(49, 14);
        this.Label6.TabIndex = 6;
        this.Label6.Text = "Seized :";
        // 
        // LblVas
        // 
        this.LblVas.AutoSize = true;
        this.LblVas.Font = new System.Drawing.Font("Calibri", 9F);
        this.LblVas.ForeColor = System.Drawing.SystemColors.InactiveBorder;
        this.LblVas.Location = new System.Drawing.Point(17, 70);
        this.LblVas.Name = "LblVas";
        this.LblVas.Size = new System.Drawing.Size(35, 14);
        this.LblVas.TabIndex = 4;
        this.LblVas.Text = "VAS : ";
        // 
        // LblHPpending
        // 
        this.LblHPpending.AutoSize = true;
        this.LblHPpending.Font = new System.Drawing.Font("Calibri", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
        this.LblHPpending.ForeColor = System.Drawing.SystemColors.ButtonFace;
        this.LblHPpending.Location = new System.Drawing.Point(17, 28);
        this.LblHPpending.Name = "LblHPpending";
        this.LblHPpending.Size = new System.Drawing.Size(33, 19);
        this.LblHPpending.TabIndex = 2;
        this.LblHPpending.Text = "500";
        // 
        // Label4
        // 
        this.Label4.AutoSize = true;
        this.Label4.Font = new System.Drawing.Font("Calibri", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.Label4.ForeColor = System.Drawing.SystemColors.ControlLight;
        this.Label4.Location = new System.Drawing.Point(17, 10);
        this.Label4.Name = "Label4";
        this.Label4.Size = new System.Drawing.Size(78, 17);
        this.Label4.TabIndex = 1;
        this.Label4.Text = "RTA Pending";
        // 
        // IconPictureBox3
        // 
        this.IconPictureBox3.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
        this.IconPictureBox3.BackColor = System.Drawing.Color.Transparent;
        this.IconPictureBox3.ForeColor = System.Drawing.SystemColors.ButtonHighlight;
        this.IconPictureBox3.IconChar = (FontAwesome.Sharp.IconChar)0xE4A0;
        this.IconPictureBox3.IconColor = System.Drawing.SystemColors.ButtonHighlight;
        this.IconPictureBox3.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.IconPictureBox3.IconSize = 47;
        this.IconPictureBox3.Location = new System.Drawing.Point(139, 17);
        this.IconPictureBox3.Name = "IconPictureBox3";
        this.IconPictureBox3.Size = new System.Drawing.Size(47, 55);
        this.IconPictureBox3.TabIndex = 0;
        this.IconPictureBox3.TabStop = false;
        // 
        // Panel4
        // 
        Panel4.BackColor = System.Drawing.Color.IndianRed;
        Panel4.Controls.Add(this.ListBox1);
        Panel4.Controls.Add(this.IconPictureBox2);
        Panel4.Dock = System.Windows.Forms.DockStyle.Fill;
        Panel4.Location = new System.Drawing.Point(206, 8);
        Panel4.Name = "Panel4";
        Panel4.Size = new System.Drawing.Size(192, 100);
        Panel4.TabIndex = 3;
        // 
        // ListBox1
        // 
        this.ListBox1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
        this.ListBox1.BackColor = System.Drawing.Color.IndianRed;
        this.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None;
        this.ListBox1.Font = new System.Drawing.Font("Calibri", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.ListBox1.ForeColor = System.Drawing.SystemColors.Window;
        this.ListBox1.FormattingEnabled = true;
        this.ListBox1.Location = new System.Drawing.Point(8, 7);
        this.ListBox1.Name = "ListBox1";
        this.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.None;
        this.ListBox1.Size = new System.Drawing.Size(130, 90);
        this.ListBox1.TabIndex = 0;
        // 
        // IconPictureBox2
        // 
        this.IconPictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
        this.IconPictureBox2.BackColor = System.Drawing.Color.Transparent;
        this.IconPictureBox2.IconChar = FontAwesome.Sharp.IconChar.CarRear;
        this.IconPictureBox2.IconColor = System.Drawing.Color.White;
        this.IconPictureBox2.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.IconPictureBox2.IconSize = 47;
        this.IconPictureBox2.Location = new System.Drawing.Point(141, 15);
        this.IconPictureBox2.Name = "IconPictureBox2";
        this.IconPictureBox2.Size = new System.Drawing.Size(47, 52);
        this.IconPictureBox2.TabIndex = 0;
        this.IconPictureBox2.TabStop = false;
        // 
        // Panel3
        // 
        Panel3.BackColor = System.Drawing.Color.MediumSlateBlue;
        Panel3.Controls.Add(this.LblPendingCall);
        Panel3.Controls.Add(this.LblTotalCalls);
        Panel3.Controls.Add(this.Label1);
        Panel3.Controls.Add(this.IconPictureBox1);
        Panel3.Dock = System.Windows.Forms.DockStyle.Fill;
        Panel3.Location = new System.Drawing.Point(8, 8);
        Panel3.Name = "Panel3";
        Panel3.Size = new System.Drawing.Size(192, 100);
        Panel3.TabIndex = 0;
        // 
        // LblPendingCall
        // 
        this.LblPendingCall.AutoSize = true;
        this.LblPendingCall.Font = new System.Drawing.Font("Calibri", 9F);
        this.LblPendingCall.ForeColor = System.Drawing.SystemColors.InactiveBorder;
        this.LblPendingCall.Location = new System.Drawing.Point(17, 63);
        this.LblPendingCall.Name = "LblPendingCall";
        this.LblPendingCall.Size = new System.Drawing.Size(60, 14);
        this.LblPendingCall.TabIndex = 3;
        this.LblPendingCall.Text = "Pending : ";
        // 
        // LblTotalCalls
        // 
        this.LblTotalCalls.AutoSize = true;
        this.LblTotalCalls.Font = new System.Drawing.Font("Calibri", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
        this.LblTotalCalls.ForeColor = System.Drawing.SystemColors.ButtonFace;
        this.LblTotalCalls.Location = new System.Drawing.Point(17, 37);
        this.LblTotalCalls.Name = "LblTotalCalls";
        this.LblTotalCalls.Size = new System.Drawing.Size(33, 19);
        this.LblTotalCalls.TabIndex = 2;
        this.LblTotalCalls.Text = "500";
        // 
        // Label1
        // 
        this.Label1.AutoSize = true;
        this.Label1.Font = new System.Drawing.Font("Calibri", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.Label1.ForeColor = System.Drawing.SystemColors.ControlLight;
        this.Label1.Location = new System.Drawing.Point(17, 12);
        this.Label1.Name = "Label1";
        this.Label1.Size = new System.Drawing.Size(64, 17);
        this.Label1.TabIndex = 1;
        this.Label1.Text = "Total Calls";
        // 
        // IconPictureBox1
        // 
        this.IconPictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
        this.IconPictureBox1.BackColor = System.Drawing.Color.Transparent;
        this.IconPictureBox1.ForeColor = System.Drawing.SystemColors.ButtonHighlight;
        this.IconPictureBox1.IconChar = FontAwesome.Sharp.IconChar.Phone;
        this.IconPictureBox1.IconColor = System.Drawing.SystemColors.ButtonHighlight;
        this.IconPictureBox1.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.IconPictureBox1.IconSize = 47;
        this.IconPictureBox1.Location = new System.Drawing.Point(139, 17);
        this.IconPictureBox1.Name = "IconPictureBox1";
        this.IconPictureBox1.Size = new System.Drawing.Size(47, 77);
        this.IconPictureBox1.TabIndex = 0;
        this.IconPictureBox1.TabStop = false;
        // 
        // Panel6
        // 
        Panel6.Controls.Add(this.CheckBox2);
        Panel6.Controls.Add(this.CheckBox1);
        Panel6.Controls.Add(this.Label2);
        Panel6.Controls.Add(this.ChkDashboard);
        Panel6.Dock = System.Windows.Forms.DockStyle.Top;
        Panel6.Location = new System.Drawing.Point(0, 24);
        Panel6.Name = "Panel6";
        Panel6.Size = new System.Drawing.Size(803, 34);
        Panel6.TabIndex = 3;
        // 
        // CheckBox2
        // 
        this.CheckBox2.Appearance = System.Windows.Forms.Appearance.Button;
        this.CheckBox2.AutoSize = true;
        this.CheckBox2.BackColor = System.Drawing.Color.Transparent;
        this.CheckBox2.Dock = System.Windows.Forms.DockStyle.Right;
        this.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
        this.CheckBox2.ForeColor = System.Drawing.SystemColors.Control;
        this.CheckBox2.Location = new System.Drawing.Point(470, 0);
        this.CheckBox2.Name = "CheckBox2";
        this.CheckBox2.Size = new System.Drawing.Size(97, 34);
        this.CheckBox2.TabIndex = 4;
        this.CheckBox2.Text = "Show Recovery";
        this.CheckBox2.UseVisualStyleBackColor = false;
        // 
        // CheckBox1
        // 
        this.CheckBox1.Appearance = System.Windows.Forms.Appearance.Button;
        this.CheckBox1.AutoSize = true;
        this.CheckBox1.BackColor = System.Drawing.Color.Transparent;
        this.CheckBox1.Checked = true;
        this.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked;
        this.CheckBox1.Dock = System.Windows.Forms.DockStyle.Right;
        this.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
        this.CheckBox1.ForeColor = System.Drawing.SystemColors.Control;
        this.CheckBox1.Location = new System.Drawing.Point(567, 0);
        this.CheckBox1.Name = "CheckBox1";
        this.CheckBox1.Size = new System.Drawing.Size(102, 34);
        this.CheckBox1.TabIndex = 3;
        this.CheckBox1.Text = "Hide Dashboard";
        this.CheckBox1.UseVisualStyleBackColor = false;
        // 
        // Label2
        // 
        this.Label2.BackColor = System.Drawing.Color.FromArgb(41, 53, 65);
        this.Label2.Dock = System.Windows.Forms.DockStyle.Fill;
        this.Label2.Font = new System.Drawing.Font("Segoe UI", 10F);
        this.Label2.ForeColor = System.Drawing.SystemColors.ActiveBorder;
        this.Label2.Location = new System.Drawing.Point(0, 0);
        this.Label2.Name = "Label2";
        this.Label2.Size = new System.Drawing.Size(669, 34);
        this.Label2.TabIndex = 0;
        this.Label2.Text = "Loan Management Dashboard";
        this.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
        // 
        // ChkDashboard
        // 
        this.ChkDashboard.Appearance = System.Windows.Forms.Appearance.Button;
        this.ChkDashboard.AutoSize = true;
        this.ChkDashboard.BackColor = System.Drawing.Color.Transparent;
        this.ChkDashboard.Dock = System.Windows.Forms.DockStyle.Right;
        this.ChkDashboard.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
        this.ChkDashboard.ForeColor = System.Drawing.SystemColors.Control;
        this.ChkDashboard.Location = new System.Drawing.Point(669, 0);
        this.ChkDashboard.Name = "ChkDashboard";
        this.ChkDashboard.Size = new System.Drawing.Size(134, 34);
        this.ChkDashboard.TabIndex = 2;
        this.ChkDashboard.Text = "Multi Cmp Dashboard";
        this.ChkDashboard.UseVisualStyleBackColor = false;
        // 
        // MenuStrip1
        // 
        this.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveBorder;
        this.MenuStrip1.ImageScalingSize = new System.Drawing.Size(20, 20);
        this.MenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { this.AccountsToolStripMenuItem, this.MasterToolStripMenuItem, this.OrderToolStripMenuItem, this.RSPToolStripMenuItem, this.OptionsToolStripMenuItem });
        this.MenuStrip1.Location = new System.Drawing.Point(0, 0);
        this.MenuStrip1.Name = "MenuStrip1";
        this.MenuStrip1.Size = new System.Drawing.Size(803, 24);
        this.MenuStrip1.TabIndex = 1;
        this.MenuStrip1.Text = "MenuStrip1";
        // 
        // AccountsToolStripMenuItem
        // 
        this.AccountsToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.LedgerToolStripMenuItem, this.ProductToolStripMenuItem, this.DealerToolStripMenuItem, this.InsuranceToolStripMenuItem, this.GuarageToolStripMenuItem, this.UserDefineToolStripMenuItem, this.AgreementLocationToolStripMenuItem, this.AreaCreationToolStripMenuItem, this.VehicleTypeToolStripMenuItem, this.HPCreatToolStripMenuItem, this.AddressGivenToolStripMenuItem, this.LetterCreationToolStripMenuItem, this.SMSCreationToolStripMenuItem, this.AllAddressToolStripMenuItem });
        this.AccountsToolStripMenuItem.Name = "AccountsToolStripMenuItem";
        this.AccountsToolStripMenuItem.Size = new System.Drawing.Size(60, 20);
        this.AccountsToolStripMenuItem.Text = "Masters";
        // 
        // LedgerToolStripMenuItem
        // 
        this.LedgerToolStripMenuItem.Name = "LedgerToolStripMenuItem";
        this.LedgerToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.LedgerToolStripMenuItem.Text = "Address";
        // 
        // ProductToolStripMenuItem
        // 
        this.ProductToolStripMenuItem.Name = "ProductToolStripMenuItem";
        this.ProductToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.ProductToolStripMenuItem.Text = "Vehicle";
        // 
        // DealerToolStripMenuItem
        // 
        this.DealerToolStripMenuItem.Name = "DealerToolStripMenuItem";
        this.DealerToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.DealerToolStripMenuItem.Text = "Dealer";
        // 
        // InsuranceToolStripMenuItem
        // 
        this.InsuranceToolStripMenuItem.Name = "InsuranceToolStripMenuItem";
        this.InsuranceToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.InsuranceToolStripMenuItem.Text = "Insurance";
        // 
        // GuarageToolStripMenuItem
        // 
        this.GuarageToolStripMenuItem.Name = "GuarageToolStripMenuItem";
        this.GuarageToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.GuarageToolStripMenuItem.Text = "Guarage";
        // 
        // UserDefineToolStripMenuItem
        // 
        this.UserDefineToolStripMenuItem.Name = "UserDefineToolStripMenuItem";
        this.UserDefineToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.UserDefineToolStripMenuItem.Text = "UserDefine";
        // 
        // AgreementLocationToolStripMenuItem
        // 
        this.AgreementLocationToolStripMenuItem.Name = "AgreementLocationToolStripMenuItem";
        this.AgreementLocationToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.AgreementLocationToolStripMenuItem.Text = "Agreement Location";
        // 
        // AreaCreationToolStripMenuItem
        // 
        this.AreaCreationToolStripMenuItem.Name = "AreaCreationToolStripMenuItem";
        this.AreaCreationToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.AreaCreationToolStripMenuItem.Text = "Area Creation";
        // 
        // VehicleTypeToolStripMenuItem
        // 
        this.VehicleTypeToolStripMenuItem.Name = "VehicleTypeToolStripMenuItem";
        this.VehicleTypeToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.VehicleTypeToolStripMenuItem.Text = "Vehicle Type";
        // 
        // HPCreatToolStripMenuItem
        // 
        this.HPCreatToolStripMenuItem.Name = "HPCreatToolStripMenuItem";
        this.HPCreatToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.HPCreatToolStripMenuItem.Text = "HP Creation";
        // 
        // AddressGivenToolStripMenuItem
        // 
        this.AddressGivenToolStripMenuItem.Name = "AddressGivenToolStripMenuItem";
        this.AddressGivenToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.AddressGivenToolStripMenuItem.Text = "Address Given";
        // 
        // LetterCreationToolStripMenuItem
        // 
        this.LetterCreationToolStripMenuItem.Name = "LetterCreationToolStripMenuItem";
        this.LetterCreationToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.LetterCreationToolStripMenuItem.Text = "Letter Creation";
        // 
        // SMSCreationToolStripMenuItem
        // 
        this.SMSCreationToolStripMenuItem.Name = "SMSCreationToolStripMenuItem";
        this.SMSCreationToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.SMSCreationToolStripMenuItem.Text = "SMS Creation";
        // 
        // AllAddressToolStripMenuItem
        // 
        this.AllAddressToolStripMenuItem.Name = "AllAddressToolStripMenuItem";
        this.AllAddressToolStripMenuItem.Size = new System.Drawing.Size(182, 22);
        this.AllAddressToolStripMenuItem.Text = "All Address";
        // 
        // MasterToolStripMenuItem
        // 
        this.MasterToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.PurityToolStripMenuItem, this.DealerLotToolStripMenuItem, this.ImportEmiEntriesToolStripMenuItem });
        this.MasterToolStripMenuItem.Name = "MasterToolStripMenuItem";
        this.MasterToolStripMenuItem.Size = new System.Drawing.Size(117, 20);
        this.MasterToolStripMenuItem.Text = "Transaction Entries";
        // 
        // PurityToolStripMenuItem
        // 
        this.PurityToolStripMenuItem.Name = "PurityToolStripMenuItem";
        this.PurityToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
        this.PurityToolStripMenuItem.Text = "Receipt";
        // 
        // DealerLotToolStripMenuItem
        // 
        this.DealerLotToolStripMenuItem.Name = "DealerLotToolStripMenuItem";
        this.DealerLotToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
        this.DealerLotToolStripMenuItem.Text = "Payment";
        // 
        // ImportEmiEntriesToolStripMenuItem
        // 
        this.ImportEmiEntriesToolStripMenuItem.Name = "ImportEmiEntriesToolStripMenuItem";
        this.ImportEmiEntriesToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
        this.ImportEmiEntriesToolStripMenuItem.Text = "Import Emi Entries";
        // 
        // OrderToolStripMenuItem
        // 
        this.OrderToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.VoucherToolStripMenuItem, this.GroupSummaryToolStripMenuItem, this.RecoveryReportToolStripMenuItem, this.DocumentReportToolStripMenuItem, this.MultiEmiReceiveReportToolStripMenuItem, this.SeizingListToolStripMenuItem, this.POSReportToolStripMenuItem, this.PortfolioReportToolStripMenuItem, this.EmiChequesToolStripMenuItem1, this.ClosedVehicleAccountToolStripMenuItem, this.UserDefineToolStripMenuItem1, this.DealerToolStripMenuItem1, this.FindDuplicateVehicleAcToolStripMenuItem, this.VehicleWithoutNumberToolStripMenuItem, this.SMSToolStripMenuItem, this.BranchReportToolStripMenuItem, this.TimeGivenReportToolStripMenuItem, this.AsignTaskToolStripMenuItem, this.DisbursmentPendingToolStripMenuItem, this.SeizingVoucherReportToolStripMenuItem });
        this.OrderToolStripMenuItem.Name = "OrderToolStripMenuItem";
        this.OrderToolStripMenuItem.Size = new System.Drawing.Size(59, 20);
        this.OrderToolStripMenuItem.Text = "Reports";
        // 
        // VoucherToolStripMenuItem
        // 
        this.VoucherToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.CustomToolStripMenuItem, this.NormalToolStripMenuItem, this.PivotToolStripMenuItem, this.NPACasesToolStripMenuItem });
        this.VoucherToolStripMenuItem.Name = "VoucherToolStripMenuItem";
        this.VoucherToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.VoucherToolStripMenuItem.Text = "Due Report";
        // 
        // CustomToolStripMenuItem
        // 
        this.CustomToolStripMenuItem.Name = "CustomToolStripMenuItem";
        this.CustomToolStripMenuItem.Size = new System.Drawing.Size(130, 22);
        this.CustomToolStripMenuItem.Text = "Custom";
        // 
        // NormalToolStripMenuItem
        // 
        this.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem";
        this.NormalToolStripMenuItem.Size = new System.Drawing.Size(130, 22);
        this.NormalToolStripMenuItem.Text = "Normal";
        // 
        // PivotToolStripMenuItem
        // 
        this.PivotToolStripMenuItem.Name = "PivotToolStripMenuItem";
        this.PivotToolStripMenuItem.Size = new System.Drawing.Size(130, 22);
        this.PivotToolStripMenuItem.Text = "Pivot View";
        // 
        // NPACasesToolStripMenuItem
        // 
        this.NPACasesToolStripMenuItem.Name = "NPACasesToolStripMenuItem";
        this.NPACasesToolStripMenuItem.Size = new System.Drawing.Size(130, 22);
        this.NPACasesToolStripMenuItem.Text = "NPA Cases";
        // 
        // GroupSummaryToolStripMenuItem
        // 
        this.GroupSummaryToolStripMenuItem.Name = "GroupSummaryToolStripMenuItem";
        this.GroupSummaryToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.GroupSummaryToolStripMenuItem.Text = "Business Done Report";
        // 
        // RecoveryReportToolStripMenuItem
        // 
        this.RecoveryReportToolStripMenuItem.Name = "RecoveryReportToolStripMenuItem";
        this.RecoveryReportToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.RecoveryReportToolStripMenuItem.Text = "Recovery Report";
        // 
        // DocumentReportToolStripMenuItem
        // 
        this.DocumentReportToolStripMenuItem.Name = "DocumentReportToolStripMenuItem";
        this.DocumentReportToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.DocumentReportToolStripMenuItem.Text = "Document Report";
        // 
        // MultiEmiReceiveReportToolStripMenuItem
        // 
        this.MultiEmiReceiveReportToolStripMenuItem.Name = "MultiEmiReceiveReportToolStripMenuItem";
        this.MultiEmiReceiveReportToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.MultiEmiReceiveReportToolStripMenuItem.Text = "Multi Emi Receive Report";
        // 
        // SeizingListToolStripMenuItem
        // 
        this.SeizingListToolStripMenuItem.Name = "SeizingListToolStripMenuItem";
        this.SeizingListToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.SeizingListToolStripMenuItem.Text = "Vehicle Status";
        // 
        // POSReportToolStripMenuItem
        // 
        this.POSReportToolStripMenuItem.Name = "POSReportToolStripMenuItem";
        this.POSReportToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.POSReportToolStripMenuItem.Text = "POS Report";
        this.POSReportToolStripMenuItem.ToolTipText = "Principal OutStanding";
        // 
        // PortfolioReportToolStripMenuItem
        // 
        this.PortfolioReportToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.AllToolStripMenuItem, this.ClosedToolStripMenuItem, this.RunningToolStripMenuItem });
        this.PortfolioReportToolStripMenuItem.Name = "PortfolioReportToolStripMenuItem";
        this.PortfolioReportToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.PortfolioReportToolStripMenuItem.Text = "VAS Report";
        // 
        // AllToolStripMenuItem
        // 
        this.AllToolStripMenuItem.Name = "AllToolStripMenuItem";
        this.AllToolStripMenuItem.Size = new System.Drawing.Size(119, 22);
        this.AllToolStripMenuItem.Text = "All";
        // 
        // ClosedToolStripMenuItem
        // 
        this.ClosedToolStripMenuItem.Name = "ClosedToolStripMenuItem";
        this.ClosedToolStripMenuItem.Size = new System.Drawing.Size(119, 22);
        this.ClosedToolStripMenuItem.Text = "Closed";
        // 
        // RunningToolStripMenuItem
        // 
        this.RunningToolStripMenuItem.Name = "RunningToolStripMenuItem";
        this.RunningToolStripMenuItem.Size = new System.Drawing.Size(119, 22);
        this.RunningToolStripMenuItem.Text = "Running";
        // 
        // EmiChequesToolStripMenuItem1
        // 
        this.EmiChequesToolStripMenuItem1.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.ChequeDepositToolStripMenuItem, this.ChequeVoucherToolStripMenuItem, this.PayInSlipToolStripMenuItem, this.DepositedChequesToolStripMenuItem, this.ChequesBalToolStripMenuItem });
        this.EmiChequesToolStripMenuItem1.Name = "EmiChequesToolStripMenuItem1";
        this.EmiChequesToolStripMenuItem1.Size = new System.Drawing.Size(212, 22);
        this.EmiChequesToolStripMenuItem1.Text = "Emi Cheques";
        // 
        // ChequeDepositToolStripMenuItem
        // 
        this.ChequeDepositToolStripMenuItem.Name = "ChequeDepositToolStripMenuItem";
        this.ChequeDepositToolStripMenuItem.Size = new System.Drawing.Size(204, 22);
        this.ChequeDepositToolStripMenuItem.Text = "Cheque Deposit Report";
        // 
        // ChequeVoucherToolStripMenuItem
        // 
        this.ChequeVoucherToolStripMenuItem.Name = "ChequeVoucherToolStripMenuItem";
        this.ChequeVoucherToolStripMenuItem.Size = new System.Drawing.Size(204, 22);
        this.ChequeVoucherToolStripMenuItem.Text = "Cheque Deposit Voucher";
        // 
        // PayInSlipToolStripMenuItem
        // 
        this.PayInSlipToolStripMenuItem.Name = "PayInSlipToolStripMenuItem";
        this.PayInSlipToolStripMenuItem.Size = new System.Drawing.Size(204, 22);
        this.PayInSlipToolStripMenuItem.Text = "Pay in Slip";
        // 
        // DepositedChequesToolStripMenuItem
        // 
        this.DepositedChequesToolStripMenuItem.Name = "DepositedChequesToolStripMenuItem";
        this.DepositedChequesToolStripMenuItem.Size = new System.Drawing.Size(204, 22);
        this.DepositedChequesToolStripMenuItem.Text = "Deposited Cheques";
        // 
        // ChequesBalToolStripMenuItem
        // 
        this.ChequesBalToolStripMenuItem.Name = "ChequesBalToolStripMenuItem";
        this.ChequesBalToolStripMenuItem.Size = new System.Drawing.Size(204, 22);
        this.ChequesBalToolStripMenuItem.Text = "Cheques Bal";
        // 
        // ClosedVehicleAccountToolStripMenuItem
        // 
        this.ClosedVehicleAccountToolStripMenuItem.Name = "ClosedVehicleAccountToolStripMenuItem";
        this.ClosedVehicleAccountToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.ClosedVehicleAccountToolStripMenuItem.Text = "Closed Vehicle Account";
        // 
        // UserDefineToolStripMenuItem1
        // 
        this.UserDefineToolStripMenuItem1.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.ByGroupToolStripMenuItem, this.ListToolStripMenuItem });
        this.UserDefineToolStripMenuItem1.Name = "UserDefineToolStripMenuItem1";
        this.UserDefineToolStripMenuItem1.Size = new System.Drawing.Size(212, 22);
        this.UserDefineToolStripMenuItem1.Text = "UserDefine";
        // 
        // ByGroupToolStripMenuItem
        // 
        this.ByGroupToolStripMenuItem.Name = "ByGroupToolStripMenuItem";
        this.ByGroupToolStripMenuItem.Size = new System.Drawing.Size(123, 22);
        this.ByGroupToolStripMenuItem.Text = "By Group";
        // 
        // ListToolStripMenuItem
        // 
        this.ListToolStripMenuItem.Name = "ListToolStripMenuItem";
        this.ListToolStripMenuItem.Size = new System.Drawing.Size(123, 22);
        this.ListToolStripMenuItem.Text = "List";
        // 
        // DealerToolStripMenuItem1
        // 
        this.DealerToolStripMenuItem1.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.SoldToListToolStripMenuItem, this.BusinessDoneToolStripMenuItem, this.DueReportToolStripMenuItem });
        this.DealerToolStripMenuItem1.Name = "DealerToolStripMenuItem1";
        this.DealerToolStripMenuItem1.Size = new System.Drawing.Size(212, 22);
        this.DealerToolStripMenuItem1.Text = "Dealer";
        // 
        // SoldToListToolStripMenuItem
        // 
        this.SoldToListToolStripMenuItem.Name = "SoldToListToolStripMenuItem";
        this.SoldToListToolStripMenuItem.Size = new System.Drawing.Size(150, 22);
        this.SoldToListToolStripMenuItem.Text = "Sold To List";
        // 
        // BusinessDoneToolStripMenuItem
        // 
        this.BusinessDoneToolStripMenuItem.Name = "BusinessDoneToolStripMenuItem";
        this.BusinessDoneToolStripMenuItem.Size = new System.Drawing.Size(150, 22);
        this.BusinessDoneToolStripMenuItem.Text = "Business Done";
        // 
        // DueReportToolStripMenuItem
        // 
        this.DueReportToolStripMenuItem.Name = "DueReportToolStripMenuItem";
        this.DueReportToolStripMenuItem.Size = new System.Drawing.Size(150, 22);
        this.DueReportToolStripMenuItem.Text = "Due Report";
        // 
        // FindDuplicateVehicleAcToolStripMenuItem
        // 
        this.FindDuplicateVehicleAcToolStripMenuItem.Name = "FindDuplicateVehicleAcToolStripMenuItem";
        this.FindDuplicateVehicleAcToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.FindDuplicateVehicleAcToolStripMenuItem.Text = "Find Duplicate Vehicle A/c";
        // 
        // VehicleWithoutNumberToolStripMenuItem
        // 
        this.VehicleWithoutNumberToolStripMenuItem.Name = "VehicleWithoutNumberToolStripMenuItem";
        this.VehicleWithoutNumberToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.VehicleWithoutNumberToolStripMenuItem.Text = "Vehicle Without Number";
        // 
        // SMSToolStripMenuItem
        // 
        this.SMSToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.PendingToolStripMenuItem, this.SentToolStripMenuItem });
        this.SMSToolStripMenuItem.Name = "SMSToolStripMenuItem";
        this.SMSToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.SMSToolStripMenuItem.Text = "SMS";
        // 
        // PendingToolStripMenuItem
        // 
        this.PendingToolStripMenuItem.Name = "PendingToolStripMenuItem";
        this.PendingToolStripMenuItem.Size = new System.Drawing.Size(118, 22);
        this.PendingToolStripMenuItem.Text = "Pending";
        // 
        // SentToolStripMenuItem
        // 
        this.SentToolStripMenuItem.Name = "SentToolStripMenuItem";
        this.SentToolStripMenuItem.Size = new System.Drawing.Size(118, 22);
        this.SentToolStripMenuItem.Text = "Sent";
        // 
        // BranchReportToolStripMenuItem
        // 
        this.BranchReportToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.DueReportToolStripMenuItem1, this.RecoveryToolStripMenuItem, this.BusinessDoneToolStripMenuItem2, this.POSReportToolStripMenuItem2 });
        this.BranchReportToolStripMenuItem.Name = "BranchReportToolStripMenuItem";
        this.BranchReportToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.BranchReportToolStripMenuItem.Text = "Branch Report";
        // 
        // DueReportToolStripMenuItem1
        // 
        this.DueReportToolStripMenuItem1.Name = "DueReportToolStripMenuItem1";
        this.DueReportToolStripMenuItem1.Size = new System.Drawing.Size(150, 22);
        this.DueReportToolStripMenuItem1.Text = "Due Report";
        // 
        // RecoveryToolStripMenuItem
        // 
        this.RecoveryToolStripMenuItem.Name = "RecoveryToolStripMenuItem";
        this.RecoveryToolStripMenuItem.Size = new System.Drawing.Size(150, 22);
        this.RecoveryToolStripMenuItem.Text = "Recovery";
        // 
        // BusinessDoneToolStripMenuItem2
        // 
        this.BusinessDoneToolStripMenuItem2.Name = "BusinessDoneToolStripMenuItem2";
        this.BusinessDoneToolStripMenuItem2.Size = new System.Drawing.Size(150, 22);
        this.BusinessDoneToolStripMenuItem2.Text = "Business Done";
        // 
        // POSReportToolStripMenuItem2
        // 
        this.POSReportToolStripMenuItem2.Name = "POSReportToolStripMenuItem2";
        this.POSReportToolStripMenuItem2.Size = new System.Drawing.Size(150, 22);
        this.POSReportToolStripMenuItem2.Text = "POS Report";
        // 
        // TimeGivenReportToolStripMenuItem
        // 
        this.TimeGivenReportToolStripMenuItem.Name = "TimeGivenReportToolStripMenuItem";
        this.TimeGivenReportToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.TimeGivenReportToolStripMenuItem.Text = "Time Given Report";
        // 
        // AsignTaskToolStripMenuItem
        // 
        this.AsignTaskToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.ToolStripMenuItem1, this.ToolStripMenuItem2, this.ToolStripMenuItem3, this.ToolStripMenuItem4 });
        this.AsignTaskToolStripMenuItem.Name = "AsignTaskToolStripMenuItem";
        this.AsignTaskToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.AsignTaskToolStripMenuItem.Text = "Asign Task";
        // 
        // ToolStripMenuItem1
        // 
        this.ToolStripMenuItem1.Name = "ToolStripMenuItem1";
        this.ToolStripMenuItem1.Size = new System.Drawing.Size(118, 22);
        this.ToolStripMenuItem1.Text = "All";
        // 
        // ToolStripMenuItem2
        // 
        this.ToolStripMenuItem2.Name = "ToolStripMenuItem2";
        this.ToolStripMenuItem2.Size = new System.Drawing.Size(118, 22);
        this.ToolStripMenuItem2.Text = "Pending";
        // 
        // ToolStripMenuItem3
        // 
        this.ToolStripMenuItem3.Name = "ToolStripMenuItem3";
        this.ToolStripMenuItem3.Size = new System.Drawing.Size(118, 22);
        this.ToolStripMenuItem3.Text = "Closed";
        // 
        // ToolStripMenuItem4
        // 
        this.ToolStripMenuItem4.Name = "ToolStripMenuItem4";
        this.ToolStripMenuItem4.Size = new System.Drawing.Size(118, 22);
        // 
        // DisbursmentPendingToolStripMenuItem
        // 
        this.DisbursmentPendingToolStripMenuItem.Name = "DisbursmentPendingToolStripMenuItem";
        this.DisbursmentPendingToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.DisbursmentPendingToolStripMenuItem.Text = "Disbursment Pending";
        // 
        // SeizingVoucherReportToolStripMenuItem
        // 
        this.SeizingVoucherReportToolStripMenuItem.Name = "SeizingVoucherReportToolStripMenuItem";
        this.SeizingVoucherReportToolStripMenuItem.Size = new System.Drawing.Size(212, 22);
        this.SeizingVoucherReportToolStripMenuItem.Text = "Seizing Voucher Report";
        // 
        // RSPToolStripMenuItem
        // 
        this.RSPToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.SearchVehicleToolStripMenuItem, this.RSPMultiVoucherToolStripMenuItem, this.POSReportToolStripMenuItem1, this.EmiReportToolStripMenuItem, this.BusinessDoneToolStripMenuItem1, this.RequestReportToolStripMenuItem });
        this.RSPToolStripMenuItem.Name = "RSPToolStripMenuItem";
        this.RSPToolStripMenuItem.Size = new System.Drawing.Size(39, 20);
        this.RSPToolStripMenuItem.Text = "RSP";
        // 
        // SearchVehicleToolStripMenuItem
        // 
        this.SearchVehicleToolStripMenuItem.Name = "SearchVehicleToolStripMenuItem";
        this.SearchVehicleToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
        this.SearchVehicleToolStripMenuItem.Text = "Search Vehicle";
        // 
        // RSPMultiVoucherToolStripMenuItem
        // 
        this.RSPMultiVoucherToolStripMenuItem.Name = "RSPMultiVoucherToolStripMenuItem";
        this.RSPMultiVoucherToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
        this.RSPMultiVoucherToolStripMenuItem.Text = "RSP Multi Voucher";
        // 
        // POSReportToolStripMenuItem1
        // 
        this.POSReportToolStripMenuItem1.Name = "POSReportToolStripMenuItem1";
        this.POSReportToolStripMenuItem1.Size = new System.Drawing.Size(171, 22);
        this.POSReportToolStripMenuItem1.Text = "POS Report";
        // 
        // EmiReportToolStripMenuItem
        // 
        this.EmiReportToolStripMenuItem.Name = "EmiReportToolStripMenuItem";
        this.EmiReportToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
        this.EmiReportToolStripMenuItem.Text = "Emi Report";
        // 
        // BusinessDoneToolStripMenuItem1
        // 
        this.BusinessDoneToolStripMenuItem1.Name = "BusinessDoneToolStripMenuItem1";
        this.BusinessDoneToolStripMenuItem1.Size = new System.Drawing.Size(171, 22);
        this.BusinessDoneToolStripMenuItem1.Text = "Business Done";
        // 
        // RequestReportToolStripMenuItem
        // 
        this.RequestReportToolStripMenuItem.Name = "RequestReportToolStripMenuItem";
        this.RequestReportToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
        this.RequestReportToolStripMenuItem.Text = "Request Report";
        // 
        // OptionsToolStripMenuItem
        // 
        this.OptionsToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.SettingsToolStripMenuItem, this.ImportOldDataToolStripMenuItem, this.APISettingToolStripMenuItem, this.MaintainanceToolStripMenuItem, this.LoanEntriesNotPassedInAccountToolStripMenuItem });
        this.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem";
        this.OptionsToolStripMenuItem.Size = new System.Drawing.Size(61, 20);
        this.OptionsToolStripMenuItem.Text = "Options";
        // 
        // SettingsToolStripMenuItem
        // 
        this.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem";
        this.SettingsToolStripMenuItem.Size = new System.Drawing.Size(261, 22);
        this.SettingsToolStripMenuItem.Text = "Settings";
        // 
        // ImportOldDataToolStripMenuItem
        // 
        this.ImportOldDataToolStripMenuItem.Name = "ImportOldDataToolStripMenuItem";
        this.ImportOldDataToolStripMenuItem.Size = new System.Drawing.Size(261, 22);
        this.ImportOldDataToolStripMenuItem.Text = "Import Old Data";
        // 
        // APISettingToolStripMenuItem
        // 
        this.APISettingToolStripMenuItem.Name = "APISettingToolStripMenuItem";
        this.APISettingToolStripMenuItem.Size = new System.Drawing.Size(261, 22);
        this.APISettingToolStripMenuItem.Text = "API Setting";
        // 
        // MaintainanceToolStripMenuItem
        // 
        this.MaintainanceToolStripMenuItem.Name = "MaintainanceToolStripMenuItem";
        this.MaintainanceToolStripMenuItem.Size = new System.Drawing.Size(261, 22);
        this.MaintainanceToolStripMenuItem.Text = "Maintainance";
        // 
        // LoanEntriesNotPassedInAccountToolStripMenuItem
        // 
        this.LoanEntriesNotPassedInAccountToolStripMenuItem.Name = "LoanEntriesNotPassedInAccountToolStripMenuItem";
        this.LoanEntriesNotPassedInAccountToolStripMenuItem.Size = new System.Drawing.Size(261, 22);
        this.LoanEntriesNotPassedInAccountToolStripMenuItem.Text = "Loan Entries Not Passed in Account";
        // 
        // TableLayoutPanel2
        // 
        TableLayoutPanel2.ColumnCount = 4;
        TableLayoutPanel2.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25f));
        TableLayoutPanel2.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25f));
        TableLayoutPanel2.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25f));
        TableLayoutPanel2.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25f));
        TableLayoutPanel2.Controls.Add(GroupBox1, 0, 0);
        TableLayoutPanel2.Controls.Add(GroupBox2, 1, 0);
        TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom;
        TableLayoutPanel2.Location = new System.Drawing.Point(0, 390);
        TableLayoutPanel2.Name = "TableLayoutPanel2";
        TableLayoutPanel2.RowCount = 1;
        TableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100f));
        TableLayoutPanel2.Size = new System.Drawing.Size(803, 60);
        TableLayoutPanel2.TabIndex = 5;
        // 
        // GroupBox1
        // 
        GroupBox1.Controls.Add(TextBox1);
        GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill;
        GroupBox1.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold);
        GroupBox1.ForeColor = System.Drawing.Color.RoyalBlue;
        GroupBox1.Location = new System.Drawing.Point(3, 3);
        GroupBox1.Name = "GroupBox1";
        GroupBox1.Size = new System.Drawing.Size(194, 54);
        GroupBox1.TabIndex = 6;
        GroupBox1.TabStop = false;
        GroupBox1.Text = "Vehicle Search";
        // 
        // TextBox1
        // 
        TextBox1.BackColor = System.Drawing.SystemColors.AppWorkspace;
        TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
        TextBox1.Dock = System.Windows.Forms.DockStyle.Fill;
        TextBox1.Font = new System.Drawing.Font("Segoe UI", 10F, System.Drawing.FontStyle.Bold);
        TextBox1.Location = new System.Drawing.Point(3, 19);
        TextBox1.Name = "TextBox1";
        TextBox1.Size = new System.Drawing.Size(188, 25);
        TextBox1.TabIndex = 6;
        // 
        // GroupBox2
        // 
        GroupBox2.Controls.Add(TextBox2);
        GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill;
        GroupBox2.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold);
        GroupBox2.ForeColor = System.Drawing.Color.Firebrick;
        GroupBox2.Location = new System.Drawing.Point(203, 3);
        GroupBox2.Name = "GroupBox2";
        GroupBox2.Size = new System.Drawing.Size(194, 54);
        GroupBox2.TabIndex = 7;
        GroupBox2.TabStop = false;
        GroupBox2.Text = "Address";
        // 
        // TextBox2
        // 
        TextBox2.BackColor = System.Drawing.SystemColors.AppWorkspace;
        TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
        TextBox2.Dock = System.Windows.Forms.DockStyle.Fill;
        TextBox2.Font = new System.Drawing.Font("Segoe UI", 10F, System.Drawing.FontStyle.Bold);
        TextBox2.Location = new System.Drawing.Point(3, 19);
        TextBox2.Name = "TextBox2";
        TextBox2.Size = new System.Drawing.Size(188, 25);
        TextBox2.TabIndex = 7;
        // 
        // IconButton4
        // 
        this.IconButton4.AutoSize = true;
        this.IconButton4.BackColor = System.Drawing.Color.FromArgb(41, 53, 65);
        this.IconButton4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
        this.IconButton4.Dock = System.Windows.Forms.DockStyle.Top;
        this.IconButton4.FlatAppearance.BorderSize = 0;
        this.IconButton4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green;
        this.IconButton4.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
        this.IconButton4.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.IconButton4.ForeColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton4.IconChar = FontAwesome.Sharp.IconChar.FileArrowDown;
        this.IconButton4.IconColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton4.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.IconButton4.IconSize = 25;
        this.IconButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
        this.IconButton4.Location = new System.Drawing.Point(0, 76);
        this.IconButton4.Name = "IconButton4";
        this.IconButton4.Padding = new System.Windows.Forms.Padding(10, 0, 20, 0);
        this.IconButton4.Size = new System.Drawing.Size(201, 38);
        this.IconButton4.TabIndex = 5;
        this.IconButton4.Text = "&Create New Ag";
        this.IconButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
        this.IconButton4.UseVisualStyleBackColor = false;
        // 
        // IconButton1
        // 
        this.IconButton1.AutoSize = true;
        this.IconButton1.BackColor = System.Drawing.Color.FromArgb(41, 53, 65);
        this.IconButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
        this.IconButton1.Dock = System.Windows.Forms.DockStyle.Top;
        this.IconButton1.FlatAppearance.BorderSize = 0;
        this.IconButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green;
        this.IconButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
        this.IconButton1.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.IconButton1.ForeColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton1.IconChar = FontAwesome.Sharp.IconChar.MagnifyingGlassPlus;
        this.IconButton1.IconColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton1.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.IconButton1.IconSize = 25;
        this.IconButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
        this.IconButton1.Location = new System.Drawing.Point(0, 38);
        this.IconButton1.Name = "IconButton1";
        this.IconButton1.Padding = new System.Windows.Forms.Padding(10, 0, 20, 0);
        this.IconButton1.Size = new System.Drawing.Size(201, 38);
        this.IconButton1.TabIndex = 2;
        this.IconButton1.Text = "&Search Vehicle";
        this.IconButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
        this.IconButton1.UseVisualStyleBackColor = false;
        // 
        // BtnAccount
        // 
        this.BtnAccount.AutoSize = true;
        this.BtnAccount.BackColor = System.Drawing.Color.FromArgb(41, 53, 65);
        this.BtnAccount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
        this.BtnAccount.Dock = System.Windows.Forms.DockStyle.Top;
        this.BtnAccount.FlatAppearance.BorderSize = 0;
        this.BtnAccount.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green;
        this.BtnAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
        this.BtnAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.BtnAccount.ForeColor = System.Drawing.SystemColors.ActiveBorder;
        this.BtnAccount.IconChar = FontAwesome.Sharp.IconChar.Ticket;
        this.BtnAccount.IconColor = System.Drawing.SystemColors.ActiveBorder;
        this.BtnAccount.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.BtnAccount.IconSize = 25;
        this.BtnAccount.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
        this.BtnAccount.Location = new System.Drawing.Point(0, 114);
        this.BtnAccount.Name = "BtnAccount";
        this.BtnAccount.Padding = new System.Windows.Forms.Padding(10, 0, 20, 0);
        this.BtnAccount.Size = new System.Drawing.Size(201, 38);
        this.BtnAccount.TabIndex = 1;
        this.BtnAccount.Text = "&Voucher Entries";
        this.BtnAccount.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
        this.BtnAccount.UseVisualStyleBackColor = false;
        // 
        // Panel1
        // 
        Panel1.BackColor = System.Drawing.Color.FromArgb(41, 53, 65);
        Panel1.Controls.Add(this.IconButton6);
        Panel1.Controls.Add(this.IconButton5);
        Panel1.Controls.Add(this.IconButton3);
        Panel1.Controls.Add(this.BtnAccount);
        Panel1.Controls.Add(this.IconButton4);
        Panel1.Controls.Add(this.IconButton1);
        Panel1.Controls.Add(this.IconButton2);
        Panel1.Dock = System.Windows.Forms.DockStyle.Left;
        Panel1.Location = new System.Drawing.Point(0, 0);
        Panel1.Name = "Panel1";
        Panel1.Size = new System.Drawing.Size(201, 450);
        Panel1.TabIndex = 2;
        // 
        // IconButton6
        // 
        this.IconButton6.AutoSize = true;
        this.IconButton6.BackColor = System.Drawing.Color.FromArgb(41, 53, 65);
        this.IconButton6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
        this.IconButton6.Dock = System.Windows.Forms.DockStyle.Top;
        this.IconButton6.FlatAppearance.BorderSize = 0;
        this.IconButton6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green;
        this.IconButton6.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
        this.IconButton6.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.IconButton6.ForeColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton6.IconChar = FontAwesome.Sharp.IconChar.ListUl;
        this.IconButton6.IconColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton6.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.IconButton6.IconSize = 25;
        this.IconButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
        this.IconButton6.Location = new System.Drawing.Point(0, 228);
        this.IconButton6.Name = "IconButton6";
        this.IconButton6.Padding = new System.Windows.Forms.Padding(10, 0, 20, 0);
        this.IconButton6.Size = new System.Drawing.Size(201, 38);
        this.IconButton6.TabIndex = 10;
        this.IconButton6.Text = "&Manage Task";
        this.IconButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
        this.IconButton6.UseVisualStyleBackColor = false;
        // 
        // IconButton5
        // 
        this.IconButton5.AutoSize = true;
        this.IconButton5.BackColor = System.Drawing.Color.FromArgb(41, 53, 65);
        this.IconButton5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
        this.IconButton5.Dock = System.Windows.Forms.DockStyle.Top;
        this.IconButton5.FlatAppearance.BorderSize = 0;
        this.IconButton5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green;
        this.IconButton5.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
        this.IconButton5.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.IconButton5.ForeColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton5.IconChar = FontAwesome.Sharp.IconChar.Users;
        this.IconButton5.IconColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton5.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.IconButton5.IconSize = 25;
        this.IconButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
        this.IconButton5.Location = new System.Drawing.Point(0, 190);
        this.IconButton5.Name = "IconButton5";
        this.IconButton5.Padding = new System.Windows.Forms.Padding(10, 0, 20, 0);
        this.IconButton5.Size = new System.Drawing.Size(201, 38);
        this.IconButton5.TabIndex = 9;
        this.IconButton5.Text = "&Loan Application";
        this.IconButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
        this.IconButton5.UseVisualStyleBackColor = false;
        // 
        // IconButton3
        // 
        this.IconButton3.AutoSize = true;
        this.IconButton3.BackColor = System.Drawing.Color.FromArgb(41, 53, 65);
        this.IconButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
        this.IconButton3.Dock = System.Windows.Forms.DockStyle.Top;
        this.IconButton3.FlatAppearance.BorderSize = 0;
        this.IconButton3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green;
        this.IconButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
        this.IconButton3.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.IconButton3.ForeColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton3.IconChar = (FontAwesome.Sharp.IconChar)0xF837;
        this.IconButton3.IconColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton3.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.IconButton3.IconSize = 25;
        this.IconButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
        this.IconButton3.Location = new System.Drawing.Point(0, 152);
        this.IconButton3.Name = "IconButton3";
        this.IconButton3.Padding = new System.Windows.Forms.Padding(10, 0, 20, 0);
        this.IconButton3.Size = new System.Drawing.Size(201, 38);
        this.IconButton3.TabIndex = 8;
        this.IconButton3.Text = "&EMI Voucher ";
        this.IconButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
        this.IconButton3.UseVisualStyleBackColor = false;
        // 
        // IconButton2
        // 
        this.IconButton2.AutoSize = true;
        this.IconButton2.BackColor = System.Drawing.Color.FromArgb(41, 53, 65);
        this.IconButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
        this.IconButton2.Dock = System.Windows.Forms.DockStyle.Top;
        this.IconButton2.FlatAppearance.BorderSize = 0;
        this.IconButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green;
        this.IconButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
        this.IconButton2.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
        this.IconButton2.ForeColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton2.IconChar = (FontAwesome.Sharp.IconChar)0xF789;
        this.IconButton2.IconColor = System.Drawing.SystemColors.ActiveBorder;
        this.IconButton2.IconFont = FontAwesome.Sharp.IconFont.Auto;
        this.IconButton2.IconSize = 28;
        this.IconButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
        this.IconButton2.Location = new System.Drawing.Point(0, 0);
        this.IconButton2.Name = "IconButton2";
        this.IconButton2.Padding = new System.Windows.Forms.Padding(10, 0, 20, 0);
        this.IconButton2.Size = new System.Drawing.Size(201, 38);
        this.IconButton2.TabIndex = 7;
        this.IconButton2.Text = "&Control Center";
        this.IconButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
        this.IconButton2.UseVisualStyleBackColor = false;
        // 
        // FinanceMain
        // 
        AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
        ClientSize = new System.Drawing.Size(1004, 450);
        Controls.Add(Panel2);
        Controls.Add(Panel1);
        DoubleBuffered = true;
        Name = "FinanceMain";
        Text = "FinanceMain";
        Panel2.ResumeLayout(false);
        Panel2.PerformLayout();
        TableLayoutPanel1.ResumeLayout(false);
        Panel7.ResumeLayout(false);
        Panel7.PerformLayout();
        ((System.ComponentModel.ISupportInitialize)IconPictureBox4).EndInit();
        Panel5.ResumeLayout(false);
        Panel5.PerformLayout();
        ((System.ComponentModel.ISupportInitialize)IconPictureBox3).EndInit();
        Panel4.ResumeLayout(false);
        ((System.ComponentModel.ISupportInitialize)IconPictureBox2).EndInit();
        Panel3.ResumeLayout(false);
        Panel3.PerformLayout();
        ((System.ComponentModel.ISupportInitialize)IconPictureBox1).EndInit();
        Panel6.ResumeLayout(false);
        Panel6.PerformLayout();
        MenuStrip1.ResumeLayout(false);
        MenuStrip1.PerformLayout();
        TableLayoutPanel2.ResumeLayout(false);
        GroupBox1.ResumeLayout(false);
        GroupBox1.PerformLayout();
        GroupBox2.ResumeLayout(false);
        GroupBox2.PerformLayout();
        Panel1.ResumeLayout(false);
        Panel1.PerformLayout();
        ResumeLayout(false);
    }
}
