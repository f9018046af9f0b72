using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace DaldeTo
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class RSPAccount : System.Windows.Forms.Form
    {
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(RSPAccount));
            this.Panel2 = new System.Windows.Forms.Panel();
            this.Panel11 = new System.Windows.Forms.Panel();
            this.LblTenur = new System.Windows.Forms.Label();
            this.Label12 = new System.Windows.Forms.Label();
            this.LblOD = new System.Windows.Forms.Label();
            this.Panel9 = new System.Windows.Forms.Panel();
            this.lblFinance = new System.Windows.Forms.Label();
            this.LblAgdt = new System.Windows.Forms.Label();
            this.LblFolio = new System.Windows.Forms.Label();
            this.LblContract = new System.Windows.Forms.Label();
            this.Panel5 = new System.Windows.Forms.Panel();
            this.LblHirerName = new System.Windows.Forms.Label();
            this.Label4 = new System.Windows.Forms.Label();
            this.LblHirerMobile = new System.Windows.Forms.Label();
            this.LblGurantorName = new System.Windows.Forms.Label();
            this.Panel1 = new System.Windows.Forms.Panel();
            this.LblVehicleno = new System.Windows.Forms.Label();
            this.LblModel = new System.Windows.Forms.Label();
            this.Label1 = new System.Windows.Forms.Label();
            this.Panel3 = new System.Windows.Forms.Panel();
            this.Panel6 = new System.Windows.Forms.Panel();
            this.LblDueUpto = new System.Windows.Forms.Label();
            this.StatusStrip1 = new System.Windows.Forms.StatusStrip();
            this.LblAcno = new System.Windows.Forms.ToolStripStatusLabel();
            this.ToolStripStatusLabel1 = new System.Windows.Forms.ToolStripStatusLabel();
            this.ToolStripStatusLabel2 = new System.Windows.Forms.ToolStripStatusLabel();
            this.ToolStripStatusLabel3 = new System.Windows.Forms.ToolStripStatusLabel();
            this.LblVname = new System.Windows.Forms.ToolStripStatusLabel();
            this.Panel4 = new System.Windows.Forms.Panel();
            this.GroupBox8 = new System.Windows.Forms.GroupBox();
            this.GroupBox6 = new System.Windows.Forms.GroupBox();
            this.TxtRemark = new System.Windows.Forms.TextBox();
            this.GroupBox5 = new System.Windows.Forms.GroupBox();
            this.Label9 = new System.Windows.Forms.Label();
            this.GroupBox7 = new System.Windows.Forms.GroupBox();
            this.DtpTimeGiven = new System.Windows.Forms.DateTimePicker();
            this.ToolStrip1 = new System.Windows.Forms.ToolStrip();
            this.ToolStripButton1 = new System.Windows.Forms.ToolStripButton();
            this.ToolStripButton2 = new System.Windows.Forms.ToolStripDropDownButton();
            this.SeizingVoucherToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ContinueFinanceToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ReAgreementToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripButton9 = new System.Windows.Forms.ToolStripButton();
            this.ToolStripButton8 = new System.Windows.Forms.ToolStripDropDownButton();
            this.RepaymentSheetToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.SezingInfoToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ReAgreementInfoToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ContinueToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.EmiEntriesToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripButton6 = new System.Windows.Forms.ToolStripDropDownButton();
            this.EMISheetPrintingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.AgreementPrintingToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.SelectLettersToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripButton5 = new System.Windows.Forms.ToolStripDropDownButton();
            this.AccountToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.VehicleToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.BorrowerToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.Gurantor1ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.Gurantor2ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripButton4 = new System.Windows.Forms.ToolStripButton();
            this.ToolStripButton3 = new System.Windows.Forms.ToolStripDropDownButton();
            this.ToolStripButton10 = new System.Windows.Forms.ToolStripDropDownButton();
            this.CheckEntriesToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.EMICalculatorToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripButton11 = new System.Windows.Forms.ToolStripDropDownButton();
            this.ToolStripButton12 = new System.Windows.Forms.ToolStripDropDownButton();
            this.TaxToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.RegistationSearchToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripButton13 = new System.Windows.Forms.ToolStripButton();
            this.ToolStripButton7 = new System.Windows.Forms.ToolStripButton();
            this.SplitContainer1 = new System.Windows.Forms.SplitContainer();
            this.TabControl2 = new System.Windows.Forms.TabControl();
            this.TabPage3 = new System.Windows.Forms.TabPage();
            this.Label5 = new System.Windows.Forms.Label();
            this.Label3 = new System.Windows.Forms.Label();
            this.PictureBox2 = new System.Windows.Forms.PictureBox();
            this.PictureBox1 = new System.Windows.Forms.PictureBox();
            this.TabPage5 = new System.Windows.Forms.TabPage();
            this.TabControl1 = new System.Windows.Forms.TabControl();
            this.TabPage1 = new System.Windows.Forms.TabPage();
            this.TabPage2 = new System.Windows.Forms.TabPage();
            this.Button4 = new System.Windows.Forms.Button();
            this.RichTextBox1 = new System.Windows.Forms.RichTextBox();
            this.TabPage4 = new System.Windows.Forms.TabPage();
            this.BtnSave = new FontAwesome.Sharp.IconButton();
            this.Panel7 = new System.Windows.Forms.Panel();
            this.TabIRR = new System.Windows.Forms.TabPage();
            this.PanelIrr = new System.Windows.Forms.Panel();
            this.Panel8 = new System.Windows.Forms.Panel();
            this.Label13 = new System.Windows.Forms.Label();
            this.IconButton2 = new FontAwesome.Sharp.IconButton();
            this.TxtIRR = new System.Windows.Forms.NumericUpDown();
            this.Label15 = new System.Windows.Forms.Label();
            this.DtpIrr = new System.Windows.Forms.DateTimePicker();
            this.FlowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
            this.GBDealer = new System.Windows.Forms.GroupBox();
            this.LblDealer = new System.Windows.Forms.Label();
            this.GroupBox3 = new System.Windows.Forms.GroupBox();
            this.CmbSeized = new System.Windows.Forms.ComboBox();
            this.GroupBox1 = new System.Windows.Forms.GroupBox();
            this.LblFCExp = new System.Windows.Forms.Label();
            this.Label19 = new System.Windows.Forms.Label();
            this.LblFCPaper = new System.Windows.Forms.Label();
            this.Label21 = new System.Windows.Forms.Label();
            this.LblICExp = new System.Windows.Forms.Label();
            this.Label14 = new System.Windows.Forms.Label();
            this.LblICPaper = new System.Windows.Forms.Label();
            this.Label16 = new System.Windows.Forms.Label();
            this.LblPCExp = new System.Windows.Forms.Label();
            this.Label8 = new System.Windows.Forms.Label();
            this.LblPCPaper = new System.Windows.Forms.Label();
            this.Label11 = new System.Windows.Forms.Label();
            this.LblRCPaper = new System.Windows.Forms.Label();
            this.Label2 = new System.Windows.Forms.Label();
            this.GBVehicle = new System.Windows.Forms.GroupBox();
            this.LblVehicleNote = new System.Windows.Forms.Label();
            this.Panel2.SuspendLayout();
            this.Panel11.SuspendLayout();
            this.Panel9.SuspendLayout();
            this.Panel5.SuspendLayout();
            this.Panel1.SuspendLayout();
            this.Panel3.SuspendLayout();
            this.Panel6.SuspendLayout();
            this.StatusStrip1.SuspendLayout();
            this.Panel4.SuspendLayout();
            this.GroupBox6.SuspendLayout();
            this.GroupBox5.SuspendLayout();
            this.GroupBox7.SuspendLayout();
            this.ToolStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.SplitContainer1).BeginInit();
            this.SplitContainer1.Panel1.SuspendLayout();
            this.SplitContainer1.Panel2.SuspendLayout();
            this.SplitContainer1.SuspendLayout();
            this.TabControl2.SuspendLayout();
            this.TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.PictureBox2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.PictureBox1).BeginInit();
            this.TabControl1.SuspendLayout();
            this.TabPage2.SuspendLayout();
            this.TabPage4.SuspendLayout();
            this.TabIRR.SuspendLayout();
            this.Panel8.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.TxtIRR).BeginInit();
            this.FlowLayoutPanel1.SuspendLayout();
            this.GBDealer.SuspendLayout();
            this.GroupBox3.SuspendLayout();
            this.GroupBox1.SuspendLayout();
            this.GBVehicle.SuspendLayout();
            this.SuspendLayout();
            // 
            // Panel2
            // 
            this.Panel2.BackColor = System.Drawing.Color.SteelBlue;
            this.Panel2.Controls.Add(this.Panel11);
            this.Panel2.Controls.Add(this.Panel9);
            this.Panel2.Controls.Add(this.Panel5);
            this.Panel2.Controls.Add(this.Panel1);
            this.Panel2.Dock = System.Windows.Forms.DockStyle.Top;
            this.Panel2.Location = new System.Drawing.Point(5, 32);
            this.Panel2.Name = "Panel2";
            this.Panel2.Size = new System.Drawing.Size(1113, 94);
            this.Panel2.TabIndex = 1;
            // 
            // Panel11
            // 
            this.Panel11.AutoScroll = true;
            this.Panel11.AutoSize = true;
            this.Panel11.Controls.Add(this.LblTenur);
            this.Panel11.Controls.Add(this.Label12);
            this.Panel11.Controls.Add(this.LblOD);
            this.Panel11.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Panel11.Location = new System.Drawing.Point(802, 0);
            this.Panel11.Margin = new System.Windows.Forms.Padding(1);
            this.Panel11.Name = "Panel11";
            this.Panel11.Size = new System.Drawing.Size(311, 94);
            this.Panel11.TabIndex = 6;
            // 
            // LblTenur
            // 
            this.LblTenur.AutoSize = true;
            this.LblTenur.Dock = System.Windows.Forms.DockStyle.Top;
            this.LblTenur.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            this.LblTenur.ForeColor = System.Drawing.Color.PaleTurquoise;
            this.LblTenur.Location = new System.Drawing.Point(0, 30);
            this.LblTenur.Name = "LblTenur";
            this.LblTenur.Size = new System.Drawing.Size(51, 13);
            this.LblTenur.TabIndex = 10;
            this.LblTenur.Text = "Tenure : ";
            // 
            // Label12
            // 
            this.Label12.AutoSize = true;
            this.Label12.Dock = System.Windows.Forms.DockStyle.Top;
            this.Label12.Font = new System.Drawing.Font("Segoe UI", 9.0f);
            this.Label12.ForeColor = System.Drawing.SystemColors.Control;
            this.Label12.Location = new System.Drawing.Point(0, 15);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(44, 15);
            this.Label12.TabIndex = 7;
            this.Label12.Text = "IRR@ : ";
            // 
            // LblOD
            // 
            this.LblOD.AutoSize = true;
            this.LblOD.Dock = System.Windows.Forms.DockStyle.Top;
            this.LblOD.Font = new System.Drawing.Font("Segoe UI", 9.0f, System.Drawing.FontStyle.Bold);
            this.LblOD.ForeColor = System.Drawing.Color.Cyan;
            this.LblOD.Location = new System.Drawing.Point(0, 0);
            this.LblOD.Name = "LblOD";
            this.LblOD.Size = new System.Drawing.Size(45, 15);
            this.LblOD.TabIndex = 6;
            this.LblOD.Text = "OD @ :";
            // 
            // Panel9
            // 
            this.Panel9.AutoScroll = true;
            this.Panel9.Controls.Add(this.lblFinance);
            this.Panel9.Controls.Add(this.LblAgdt);
            this.Panel9.Controls.Add(this.LblFolio);
            this.Panel9.Controls.Add(this.LblContract);
            this.Panel9.Dock = System.Windows.Forms.DockStyle.Left;
            this.Panel9.Location = new System.Drawing.Point(561, 0);
            this.Panel9.Name = "Panel9";
            this.Panel9.Size = new System.Drawing.Size(241, 94);
            this.Panel9.TabIndex = 4;
            // 
            // lblFinance
            // 
            this.lblFinance.AutoSize = true;
            this.lblFinance.Dock = System.Windows.Forms.DockStyle.Top;
            this.lblFinance.Font = new System.Drawing.Font("Segoe UI", 9.0f, System.Drawing.FontStyle.Bold);
            this.lblFinance.ForeColor = System.Drawing.SystemColors.Control;
            this.lblFinance.Location = new System.Drawing.Point(0, 45);
            this.lblFinance.Name = "lblFinance";
            this.lblFinance.Size = new System.Drawing.Size(87, 15);
            this.lblFinance.TabIndex = 8;
            this.lblFinance.Text = "Loan Amount :";
            // 
            // LblAgdt
            // 
            this.LblAgdt.AutoSize = true;
            this.LblAgdt.Dock = System.Windows.Forms.DockStyle.Top;
            this.LblAgdt.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblAgdt.ForeColor = System.Drawing.SystemColors.Control;
            this.LblAgdt.Location = new System.Drawing.Point(0, 32);
            this.LblAgdt.Name = "LblAgdt";
            this.LblAgdt.Size = new System.Drawing.Size(54, 13);
            this.LblAgdt.TabIndex = 7;
            this.LblAgdt.Text = "Ag Date :";
            // 
            // LblFolio
            // 
            this.LblFolio.AutoSize = true;
            this.LblFolio.Dock = System.Windows.Forms.DockStyle.Top;
            this.LblFolio.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblFolio.ForeColor = System.Drawing.SystemColors.Control;
            this.LblFolio.Location = new System.Drawing.Point(0, 19);
            this.LblFolio.Name = "LblFolio";
            this.LblFolio.Size = new System.Drawing.Size(57, 13);
            this.LblFolio.TabIndex = 5;
            this.LblFolio.Text = "Folio No.:";
            // 
            // LblContract
            // 
            this.LblContract.AutoSize = true;
            this.LblContract.Dock = System.Windows.Forms.DockStyle.Top;
            this.LblContract.Font = new System.Drawing.Font("Segoe UI", 10.0f, System.Drawing.FontStyle.Bold);
            this.LblContract.ForeColor = System.Drawing.SystemColors.Control;
            this.LblContract.Location = new System.Drawing.Point(0, 0);
            this.LblContract.Name = "LblContract";
            this.LblContract.Size = new System.Drawing.Size(98, 19);
            this.LblContract.TabIndex = 4;
            this.LblContract.Text = "Contract No.:";
            // 
            // Panel5
            // 
            this.Panel5.Controls.Add(this.LblHirerName);
            this.Panel5.Controls.Add(this.Label4);
            this.Panel5.Controls.Add(this.LblHirerMobile);
            this.Panel5.Controls.Add(this.LblGurantorName);
            this.Panel5.Dock = System.Windows.Forms.DockStyle.Left;
            this.Panel5.Location = new System.Drawing.Point(236, 0);
            this.Panel5.Name = "Panel5";
            this.Panel5.Padding = new System.Windows.Forms.Padding(5);
            this.Panel5.Size = new System.Drawing.Size(325, 94);
            this.Panel5.TabIndex = 3;
            // 
            // LblHirerName
            // 
            this.LblHirerName.Dock = System.Windows.Forms.DockStyle.Fill;
            this.LblHirerName.Font = new System.Drawing.Font("Segoe UI", 12.0f, System.Drawing.FontStyle.Bold);
            this.LblHirerName.ForeColor = System.Drawing.SystemColors.ControlLight;
            this.LblHirerName.Location = new System.Drawing.Point(5, 18);
            this.LblHirerName.Name = "LblHirerName";
            this.LblHirerName.Size = new System.Drawing.Size(315, 43);
            this.LblHirerName.TabIndex = 1;
            this.LblHirerName.Text = "Hirer Name";
            this.LblHirerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Dock = System.Windows.Forms.DockStyle.Top;
            this.Label4.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.Label4.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.Label4.Location = new System.Drawing.Point(5, 5);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(74, 13);
            this.Label4.TabIndex = 0;
            this.Label4.Text = "Owner Name";
            // 
            // LblHirerMobile
            // 
            this.LblHirerMobile.AutoSize = true;
            this.LblHirerMobile.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.LblHirerMobile.Font = new System.Drawing.Font("Segoe UI", 9.0f);
            this.LblHirerMobile.ForeColor = System.Drawing.SystemColors.Control;
            this.LblHirerMobile.Location = new System.Drawing.Point(5, 61);
            this.LblHirerMobile.Name = "LblHirerMobile";
            this.LblHirerMobile.Size = new System.Drawing.Size(66, 15);
            this.LblHirerMobile.TabIndex = 2;
            this.LblHirerMobile.Text = "Mobile No.";
            // 
            // LblGurantorName
            // 
            this.LblGurantorName.AutoSize = true;
            this.LblGurantorName.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.LblGurantorName.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblGurantorName.ForeColor = System.Drawing.SystemColors.Control;
            this.LblGurantorName.Location = new System.Drawing.Point(5, 76);
            this.LblGurantorName.Name = "LblGurantorName";
            this.LblGurantorName.Size = new System.Drawing.Size(60, 13);
            this.LblGurantorName.TabIndex = 3;
            this.LblGurantorName.Text = "Gurantor :";
            // 
            // Panel1
            // 
            this.Panel1.Controls.Add(this.LblVehicleno);
            this.Panel1.Controls.Add(this.LblModel);
            this.Panel1.Controls.Add(this.Label1);
            this.Panel1.Dock = System.Windows.Forms.DockStyle.Left;
            this.Panel1.Location = new System.Drawing.Point(0, 0);
            this.Panel1.Name = "Panel1";
            this.Panel1.Padding = new System.Windows.Forms.Padding(5);
            this.Panel1.Size = new System.Drawing.Size(236, 94);
            this.Panel1.TabIndex = 2;
            // 
            // LblVehicleno
            // 
            this.LblVehicleno.Dock = System.Windows.Forms.DockStyle.Fill;
            this.LblVehicleno.Font = new System.Drawing.Font("Segoe UI", 12.0f, System.Drawing.FontStyle.Bold);
            this.LblVehicleno.ForeColor = System.Drawing.SystemColors.ControlLight;
            this.LblVehicleno.Location = new System.Drawing.Point(5, 18);
            this.LblVehicleno.Name = "LblVehicleno";
            this.LblVehicleno.Size = new System.Drawing.Size(226, 58);
            this.LblVehicleno.TabIndex = 1;
            this.LblVehicleno.Text = "Vehicle Number";
            this.LblVehicleno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // LblModel
            // 
            this.LblModel.AutoSize = true;
            this.LblModel.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.LblModel.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblModel.ForeColor = System.Drawing.SystemColors.Control;
            this.LblModel.Location = new System.Drawing.Point(5, 76);
            this.LblModel.Name = "LblModel";
            this.LblModel.Size = new System.Drawing.Size(79, 13);
            this.LblModel.TabIndex = 2;
            this.LblModel.Text = "Vehicle Model";
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Dock = System.Windows.Forms.DockStyle.Top;
            this.Label1.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.Label1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.Label1.Location = new System.Drawing.Point(5, 5);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(87, 13);
            this.Label1.TabIndex = 0;
            this.Label1.Text = "Vehicle Number";
            // 
            // Panel3
            // 
            this.Panel3.BackColor = System.Drawing.Color.FromArgb(64, 64, 64);
            this.Panel3.Controls.Add(this.Panel6);
            this.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.Panel3.Location = new System.Drawing.Point(5, 504);
            this.Panel3.Name = "Panel3";
            this.Panel3.Padding = new System.Windows.Forms.Padding(2);
            this.Panel3.Size = new System.Drawing.Size(1113, 31);
            this.Panel3.TabIndex = 1;
            // 
            // Panel6
            // 
            this.Panel6.AutoSize = true;
            this.Panel6.BackColor = System.Drawing.Color.Transparent;
            this.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.Panel6.Controls.Add(this.LblDueUpto);
            this.Panel6.Dock = System.Windows.Forms.DockStyle.Left;
            this.Panel6.ForeColor = System.Drawing.SystemColors.Control;
            this.Panel6.Location = new System.Drawing.Point(2, 2);
            this.Panel6.Name = "Panel6";
            this.Panel6.Size = new System.Drawing.Size(68, 27);
            this.Panel6.TabIndex = 0;
            // 
            // LblDueUpto
            // 
            this.LblDueUpto.AutoSize = true;
            this.LblDueUpto.Location = new System.Drawing.Point(3, 6);
            this.LblDueUpto.Name = "LblDueUpto";
            this.LblDueUpto.Size = new System.Drawing.Size(60, 15);
            this.LblDueUpto.TabIndex = 2;
            this.LblDueUpto.Text = "DueUpto :";
            // 
            // StatusStrip1
            // 
            this.StatusStrip1.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.StatusStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { this.LblAcno, this.ToolStripStatusLabel1, this.ToolStripStatusLabel2, this.ToolStripStatusLabel3, this.LblVname });
            this.StatusStrip1.Location = new System.Drawing.Point(5, 535);
            this.StatusStrip1.Name = "StatusStrip1";
            this.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional;
            this.StatusStrip1.Size = new System.Drawing.Size(1113, 22);
            this.StatusStrip1.TabIndex = 0;
            this.StatusStrip1.Text = "StatusStrip1";
            // 
            // LblAcno
            // 
            this.LblAcno.BackColor = System.Drawing.Color.Transparent;
            this.LblAcno.Name = "LblAcno";
            this.LblAcno.Size = new System.Drawing.Size(99, 17);
            this.LblAcno.Text = "Account Number";
            // 
            // ToolStripStatusLabel1
            // 
            this.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent;
            this.ToolStripStatusLabel1.Font = new System.Drawing.Font("Segoe UI", 9.0f, System.Drawing.FontStyle.Bold);
            this.ToolStripStatusLabel1.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1";
            this.ToolStripStatusLabel1.Size = new System.Drawing.Size(11, 17);
            this.ToolStripStatusLabel1.Text = "|";
            // 
            // ToolStripStatusLabel2
            // 
            this.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent;
            this.ToolStripStatusLabel2.Font = new System.Drawing.Font("Segoe UI", 9.0f, System.Drawing.FontStyle.Bold);
            this.ToolStripStatusLabel2.ForeColor = System.Drawing.SystemColors.ControlText;
            this.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2";
            this.ToolStripStatusLabel2.Size = new System.Drawing.Size(94, 17);
            this.ToolStripStatusLabel2.Text = "Company Name";
            // 
            // ToolStripStatusLabel3
            // 
            this.ToolStripStatusLabel3.Font = new System.Drawing.Font("Segoe UI", 9.0f, System.Drawing.FontStyle.Bold);
            this.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3";
            this.ToolStripStatusLabel3.Size = new System.Drawing.Size(11, 17);
            this.ToolStripStatusLabel3.Text = "|";
            // 
            // LblVname
            // 
            this.LblVname.Name = "LblVname";
            this.LblVname.Size = new System.Drawing.Size(44, 17);
            this.LblVname.Text = "Vname";
            // 
            // Panel4
            // 
            this.Panel4.Controls.Add(this.GroupBox8);
            this.Panel4.Controls.Add(this.GroupBox6);
            this.Panel4.Controls.Add(this.GroupBox5);
            this.Panel4.Controls.Add(this.GroupBox7);
            this.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.Panel4.Location = new System.Drawing.Point(5, 448);
            this.Panel4.Name = "Panel4";
            this.Panel4.Size = new System.Drawing.Size(1113, 56);
            this.Panel4.TabIndex = 1;
            // 
            // GroupBox8
            // 
            this.GroupBox8.Dock = System.Windows.Forms.DockStyle.Left;
            this.GroupBox8.Location = new System.Drawing.Point(704, 0);
            this.GroupBox8.Name = "GroupBox8";
            this.GroupBox8.Size = new System.Drawing.Size(145, 56);
            this.GroupBox8.TabIndex = 11;
            this.GroupBox8.TabStop = false;
            this.GroupBox8.Text = "Ledger Bal";
            // 
            // GroupBox6
            // 
            this.GroupBox6.Controls.Add(this.TxtRemark);
            this.GroupBox6.Dock = System.Windows.Forms.DockStyle.Left;
            this.GroupBox6.Location = new System.Drawing.Point(374, 0);
            this.GroupBox6.Name = "GroupBox6";
            this.GroupBox6.Size = new System.Drawing.Size(330, 56);
            this.GroupBox6.TabIndex = 9;
            this.GroupBox6.TabStop = false;
            this.GroupBox6.Text = "Remark";
            // 
            // TxtRemark
            // 
            this.TxtRemark.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TxtRemark.Enabled = false;
            this.TxtRemark.Location = new System.Drawing.Point(3, 19);
            this.TxtRemark.Multiline = true;
            this.TxtRemark.Name = "TxtRemark";
            this.TxtRemark.Size = new System.Drawing.Size(324, 34);
            this.TxtRemark.TabIndex = 0;
            // 
            // GroupBox5
            // 
            this.GroupBox5.Controls.Add(this.Label9);
            this.GroupBox5.Dock = System.Windows.Forms.DockStyle.Left;
            this.GroupBox5.Location = new System.Drawing.Point(229, 0);
            this.GroupBox5.Name = "GroupBox5";
            this.GroupBox5.Padding = new System.Windows.Forms.Padding(5);
            this.GroupBox5.Size = new System.Drawing.Size(145, 56);
            this.GroupBox5.TabIndex = 8;
            this.GroupBox5.TabStop = false;
            this.GroupBox5.Text = "Account Status";
            // 
            // Label9
            // 
            this.Label9.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Label9.Font = new System.Drawing.Font("Segoe UI", 12.0f, System.Drawing.FontStyle.Bold);
            this.Label9.ForeColor = System.Drawing.SystemColors.ScrollBar;
            this.Label9.Location = new System.Drawing.Point(5, 21);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(135, 30);
            this.Label9.TabIndex = 5;
            this.Label9.Text = "Active";
            this.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // GroupBox7
            // 
            this.GroupBox7.Controls.Add(this.DtpTimeGiven);
            this.GroupBox7.Dock = System.Windows.Forms.DockStyle.Left;
            this.GroupBox7.Location = new System.Drawing.Point(0, 0);
            this.GroupBox7.Name = "GroupBox7";
            this.GroupBox7.Size = new System.Drawing.Size(229, 56);
            this.GroupBox7.TabIndex = 10;
            this.GroupBox7.TabStop = false;
            this.GroupBox7.Text = "Time Given";
            // 
            // DtpTimeGiven
            // 
            this.DtpTimeGiven.Font = new System.Drawing.Font("Segoe UI", 9.0f, System.Drawing.FontStyle.Bold);
            this.DtpTimeGiven.Location = new System.Drawing.Point(10, 22);
            this.DtpTimeGiven.Name = "DtpTimeGiven";
            this.DtpTimeGiven.Size = new System.Drawing.Size(200, 23);
            this.DtpTimeGiven.TabIndex = 0;
            this.DtpTimeGiven.TabStop = false;
            // 
            // ToolStrip1
            // 
            this.ToolStrip1.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.ToolStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { this.ToolStripButton1, this.ToolStripButton2, this.ToolStripButton9, this.ToolStripButton8, this.ToolStripButton6, this.ToolStripButton5, this.ToolStripButton4, this.ToolStripButton3, this.ToolStripButton10, this.ToolStripButton11, this.ToolStripButton12, this.ToolStripButton13, this.ToolStripButton7 });
            this.ToolStrip1.Location = new System.Drawing.Point(5, 5);
            this.ToolStrip1.Name = "ToolStrip1";
            this.ToolStrip1.Size = new System.Drawing.Size(1113, 27);
            this.ToolStrip1.TabIndex = 5;
            this.ToolStrip1.Text = "ToolStrip1";
            // 
            // ToolStripButton1
            // 
            this.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton1.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton1.Image");
            this.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton1.Name = "ToolStripButton1";
            this.ToolStripButton1.Size = new System.Drawing.Size(50, 24);
            this.ToolStripButton1.Text = "Receipt";
            // 
            // ToolStripButton2
            // 
            this.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton2.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.SeizingVoucherToolStripMenuItem, this.ContinueFinanceToolStripMenuItem, this.ReAgreementToolStripMenuItem1 });
            this.ToolStripButton2.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton2.Image");
            this.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton2.Name = "ToolStripButton2";
            this.ToolStripButton2.Size = new System.Drawing.Size(63, 24);
            this.ToolStripButton2.Text = "Voucher";
            // 
            // SeizingVoucherToolStripMenuItem
            // 
            this.SeizingVoucherToolStripMenuItem.Name = "SeizingVoucherToolStripMenuItem";
            this.SeizingVoucherToolStripMenuItem.Size = new System.Drawing.Size(167, 22);
            this.SeizingVoucherToolStripMenuItem.Text = "Seizing Voucher";
            // 
            // ContinueFinanceToolStripMenuItem
            // 
            this.ContinueFinanceToolStripMenuItem.Name = "ContinueFinanceToolStripMenuItem";
            this.ContinueFinanceToolStripMenuItem.Size = new System.Drawing.Size(167, 22);
            this.ContinueFinanceToolStripMenuItem.Text = "Continue Finance";
            // 
            // ReAgreementToolStripMenuItem1
            // 
            this.ReAgreementToolStripMenuItem1.Name = "ReAgreementToolStripMenuItem1";
            this.ReAgreementToolStripMenuItem1.Size = new System.Drawing.Size(167, 22);
            this.ReAgreementToolStripMenuItem1.Text = "Re-Agreement";
            // 
            // ToolStripButton9
            // 
            this.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton9.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton9.Image");
            this.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton9.Name = "ToolStripButton9";
            this.ToolStripButton9.Size = new System.Drawing.Size(47, 24);
            this.ToolStripButton9.Text = "Ledger";
            // 
            // ToolStripButton8
            // 
            this.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton8.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.RepaymentSheetToolStripMenuItem, this.SezingInfoToolStripMenuItem, this.ReAgreementInfoToolStripMenuItem, this.ContinueToolStripMenuItem, this.EmiEntriesToolStripMenuItem });
            this.ToolStripButton8.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton8.Image");
            this.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton8.Name = "ToolStripButton8";
            this.ToolStripButton8.Size = new System.Drawing.Size(60, 24);
            this.ToolStripButton8.Text = "Reports";
            // 
            // RepaymentSheetToolStripMenuItem
            // 
            this.RepaymentSheetToolStripMenuItem.Name = "RepaymentSheetToolStripMenuItem";
            this.RepaymentSheetToolStripMenuItem.Size = new System.Drawing.Size(191, 22);
            this.RepaymentSheetToolStripMenuItem.Text = "Repayment Sheet";
            // 
            // SezingInfoToolStripMenuItem
            // 
            this.SezingInfoToolStripMenuItem.Name = "SezingInfoToolStripMenuItem";
            this.SezingInfoToolStripMenuItem.Size = new System.Drawing.Size(191, 22);
            this.SezingInfoToolStripMenuItem.Text = "Sezing Info";
            // 
            // ReAgreementInfoToolStripMenuItem
            // 
            this.ReAgreementInfoToolStripMenuItem.Name = "ReAgreementInfoToolStripMenuItem";
            this.ReAgreementInfoToolStripMenuItem.Size = new System.Drawing.Size(191, 22);
            this.ReAgreementInfoToolStripMenuItem.Text = "Re-Agreement Info";
            // 
            // ContinueToolStripMenuItem
            // 
            this.ContinueToolStripMenuItem.Name = "ContinueToolStripMenuItem";
            this.ContinueToolStripMenuItem.Size = new System.Drawing.Size(191, 22);
            this.ContinueToolStripMenuItem.Text = "Continue Finance Info";
            // 
            // EmiEntriesToolStripMenuItem
            // 
            this.EmiEntriesToolStripMenuItem.Name = "EmiEntriesToolStripMenuItem";
            this.EmiEntriesToolStripMenuItem.Size = new System.Drawing.Size(191, 22);
            this.EmiEntriesToolStripMenuItem.Text = "Emi Entries";
            // 
            // ToolStripButton6
            // 
            this.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton6.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.EMISheetPrintingToolStripMenuItem, this.AgreementPrintingToolStripMenuItem, this.SelectLettersToolStripMenuItem });
            this.ToolStripButton6.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton6.Image");
            this.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton6.Name = "ToolStripButton6";
            this.ToolStripButton6.Size = new System.Drawing.Size(45, 24);
            this.ToolStripButton6.Text = "Print";
            // 
            // EMISheetPrintingToolStripMenuItem
            // 
            this.EMISheetPrintingToolStripMenuItem.Name = "EMISheetPrintingToolStripMenuItem";
            this.EMISheetPrintingToolStripMenuItem.Size = new System.Drawing.Size(178, 22);
            this.EMISheetPrintingToolStripMenuItem.Text = "EMI Sheet Printing";
            // 
            // AgreementPrintingToolStripMenuItem
            // 
            this.AgreementPrintingToolStripMenuItem.Name = "AgreementPrintingToolStripMenuItem";
            this.AgreementPrintingToolStripMenuItem.Size = new System.Drawing.Size(178, 22);
            this.AgreementPrintingToolStripMenuItem.Text = "Agreement Printing";
            // 
            // SelectLettersToolStripMenuItem
            // 
            this.SelectLettersToolStripMenuItem.Name = "SelectLettersToolStripMenuItem";
            this.SelectLettersToolStripMenuItem.Size = new System.Drawing.Size(178, 22);
            this.SelectLettersToolStripMenuItem.Text = "Select Letters";
            // 
            // ToolStripButton5
            // 
            this.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton5.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.AccountToolStripMenuItem, this.VehicleToolStripMenuItem, this.BorrowerToolStripMenuItem, this.Gurantor1ToolStripMenuItem, this.Gurantor2ToolStripMenuItem });
            this.ToolStripButton5.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton5.Image");
            this.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton5.Name = "ToolStripButton5";
            this.ToolStripButton5.Size = new System.Drawing.Size(85, 24);
            this.ToolStripButton5.Text = "Modify Data";
            // 
            // AccountToolStripMenuItem
            // 
            this.AccountToolStripMenuItem.Name = "AccountToolStripMenuItem";
            this.AccountToolStripMenuItem.ShortcutKeyDisplayString = "Alt+A";
            this.AccountToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Alt | System.Windows.Forms.Keys.A;
            this.AccountToolStripMenuItem.Size = new System.Drawing.Size(168, 22);
            this.AccountToolStripMenuItem.Text = "Account";
            // 
            // VehicleToolStripMenuItem
            // 
            this.VehicleToolStripMenuItem.Name = "VehicleToolStripMenuItem";
            this.VehicleToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Alt | System.Windows.Forms.Keys.V;
            this.VehicleToolStripMenuItem.Size = new System.Drawing.Size(168, 22);
            this.VehicleToolStripMenuItem.Text = "Vehicle";
            // 
            // BorrowerToolStripMenuItem
            // 
            this.BorrowerToolStripMenuItem.Name = "BorrowerToolStripMenuItem";
            this.BorrowerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Alt | System.Windows.Forms.Keys.B;
            this.BorrowerToolStripMenuItem.Size = new System.Drawing.Size(168, 22);
            this.BorrowerToolStripMenuItem.Text = "Borrower";
            // 
            // Gurantor1ToolStripMenuItem
            // 
            this.Gurantor1ToolStripMenuItem.Name = "Gurantor1ToolStripMenuItem";
            this.Gurantor1ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Alt | System.Windows.Forms.Keys.G;
            this.Gurantor1ToolStripMenuItem.Size = new System.Drawing.Size(168, 22);
            this.Gurantor1ToolStripMenuItem.Text = "Gurantor 1";
            // 
            // Gurantor2ToolStripMenuItem
            // 
            this.Gurantor2ToolStripMenuItem.Name = "Gurantor2ToolStripMenuItem";
            this.Gurantor2ToolStripMenuItem.Size = new System.Drawing.Size(168, 22);
            this.Gurantor2ToolStripMenuItem.Text = "Gurantor 2";
            // 
            // ToolStripButton4
            // 
            this.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton4.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton4.Image");
            this.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton4.Name = "ToolStripButton4";
            this.ToolStripButton4.Size = new System.Drawing.Size(65, 24);
            this.ToolStripButton4.Text = "Forecloser";
            // 
            // ToolStripButton3
            // 
            this.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton3.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton3.Image");
            this.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton3.Name = "ToolStripButton3";
            this.ToolStripButton3.Size = new System.Drawing.Size(55, 24);
            this.ToolStripButton3.Text = "Letters";
            // 
            // ToolStripButton10
            // 
            this.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton10.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.CheckEntriesToolStripMenuItem, this.EMICalculatorToolStripMenuItem });
            this.ToolStripButton10.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton10.Image");
            this.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton10.Name = "ToolStripButton10";
            this.ToolStripButton10.Size = new System.Drawing.Size(47, 24);
            this.ToolStripButton10.Text = "Tools";
            // 
            // CheckEntriesToolStripMenuItem
            // 
            this.CheckEntriesToolStripMenuItem.Name = "CheckEntriesToolStripMenuItem";
            this.CheckEntriesToolStripMenuItem.Size = new System.Drawing.Size(151, 22);
            this.CheckEntriesToolStripMenuItem.Text = "Check Entries";
            // 
            // EMICalculatorToolStripMenuItem
            // 
            this.EMICalculatorToolStripMenuItem.Name = "EMICalculatorToolStripMenuItem";
            this.EMICalculatorToolStripMenuItem.Size = new System.Drawing.Size(151, 22);
            this.EMICalculatorToolStripMenuItem.Text = "EMI Calculator";
            // 
            // ToolStripButton11
            // 
            this.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton11.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton11.Image");
            this.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton11.Name = "ToolStripButton11";
            this.ToolStripButton11.Size = new System.Drawing.Size(100, 24);
            this.ToolStripButton11.Text = "Send Messages";
            // 
            // ToolStripButton12
            // 
            this.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton12.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] { this.TaxToolStripMenuItem, this.RegistationSearchToolStripMenuItem });
            this.ToolStripButton12.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton12.Image");
            this.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton12.Name = "ToolStripButton12";
            this.ToolStripButton12.Size = new System.Drawing.Size(83, 24);
            this.ToolStripButton12.Text = "Rto Support";
            // 
            // TaxToolStripMenuItem
            // 
            this.TaxToolStripMenuItem.Name = "TaxToolStripMenuItem";
            this.TaxToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
            this.TaxToolStripMenuItem.Text = "Tax && Fitness";
            // 
            // RegistationSearchToolStripMenuItem
            // 
            this.RegistationSearchToolStripMenuItem.Name = "RegistationSearchToolStripMenuItem";
            this.RegistationSearchToolStripMenuItem.Size = new System.Drawing.Size(171, 22);
            this.RegistationSearchToolStripMenuItem.Text = "Registation Search";
            // 
            // ToolStripButton13
            // 
            this.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.ToolStripButton13.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton13.Image");
            this.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton13.Name = "ToolStripButton13";
            this.ToolStripButton13.Size = new System.Drawing.Size(50, 24);
            this.ToolStripButton13.Text = "Refresh";
            // 
            // ToolStripButton7
            // 
            this.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ToolStripButton7.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton7.Image");
            this.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton7.Name = "ToolStripButton7";
            this.ToolStripButton7.Size = new System.Drawing.Size(24, 24);
            this.ToolStripButton7.Text = "ToolStripButton7";
            // 
            // SplitContainer1
            // 
            this.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
            this.SplitContainer1.Location = new System.Drawing.Point(5, 126);
            this.SplitContainer1.Name = "SplitContainer1";
            // 
            // SplitContainer1.Panel1
            // 
            this.SplitContainer1.Panel1.Controls.Add(this.TabControl2);
            this.SplitContainer1.Panel1.Padding = new System.Windows.Forms.Padding(5);
            // 
            // SplitContainer1.Panel2
            // 
            this.SplitContainer1.Panel2.Controls.Add(this.TabControl1);
            this.SplitContainer1.Panel2.Controls.Add(this.FlowLayoutPanel1);
            this.SplitContainer1.Panel2.Padding = new System.Windows.Forms.Padding(5);
            this.SplitContainer1.Size = new System.Drawing.Size(1113, 322);
            this.SplitContainer1.SplitterDistance = 233;
            this.SplitContainer1.TabIndex = 6;
            // 
            // TabControl2
            // 
            this.TabControl2.Controls.Add(this.TabPage3);
            this.TabControl2.Controls.Add(this.TabPage5);
            this.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TabControl2.Location = new System.Drawing.Point(5, 5);
            this.TabControl2.Name = "TabControl2";
            this.TabControl2.SelectedIndex = 0;
            this.TabControl2.Size = new System.Drawing.Size(221, 310);
            this.TabControl2.TabIndex = 0;
            // 
            // TabPage3
            // 
            this.TabPage3.Controls.Add(this.Label5);
            this.TabPage3.Controls.Add(this.Label3);
            this.TabPage3.Controls.Add(this.PictureBox2);
            this.TabPage3.Controls.Add(this.PictureBox1);
            this.TabPage3.Location = new System.Drawing.Point(4, 24);
            this.TabPage3.Name = "TabPage3";
            this.TabPage3.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage3.Size = new System.Drawing.Size(213, 282);
            this.TabPage3.TabIndex = 0;
            this.TabPage3.Text = "Photo";
            this.TabPage3.UseVisualStyleBackColor = true;
            // 
            // Label5
            // 
            this.Label5.AutoSize = true;
            this.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
            this.Label5.Location = new System.Drawing.Point(132, 125);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(54, 15);
            this.Label5.TabIndex = 3;
            this.Label5.Text = "Gurantor";
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
            this.Label3.Location = new System.Drawing.Point(25, 125);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(55, 15);
            this.Label3.TabIndex = 2;
            this.Label3.Text = "Borrower";
            // 
            // PictureBox2
            // 
            this.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.PictureBox2.Location = new System.Drawing.Point(110, 6);
            this.PictureBox2.Name = "PictureBox2";
            this.PictureBox2.Size = new System.Drawing.Size(95, 116);
            this.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.PictureBox2.TabIndex = 1;
            this.PictureBox2.TabStop = false;
            // 
            // PictureBox1
            // 
            this.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.PictureBox1.Location = new System.Drawing.Point(6, 6);
            this.PictureBox1.Name = "PictureBox1";
            this.PictureBox1.Size = new System.Drawing.Size(99, 116);
            this.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.PictureBox1.TabIndex = 0;
            this.PictureBox1.TabStop = false;
            // 
            // TabPage5
            // 
            this.TabPage5.Location = new System.Drawing.Point(4, 24);
            this.TabPage5.Name = "TabPage5";
            this.TabPage5.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage5.Size = new System.Drawing.Size(213, 282);
            this.TabPage5.TabIndex = 2;
            this.TabPage5.Text = "Total Vehicle";
            this.TabPage5.UseVisualStyleBackColor = true;
            // 
            // TabControl1
            // 
            this.TabControl1.Controls.Add(this.TabPage1);
            this.TabControl1.Controls.Add(this.TabPage2);
            this.TabControl1.Controls.Add(this.TabPage4);
            this.TabControl1.Controls.Add(this.TabIRR);
            this.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TabControl1.Location = new System.Drawing.Point(5, 5);
            this.TabControl1.Name = "TabControl1";
            this.TabControl1.SelectedIndex = 0;
            this.TabControl1.Size = new System.Drawing.Size(681, 310);
            this.TabControl1.TabIndex = 1;
            // 
            // TabPage1
            // 
            this.TabPage1.Location = new System.Drawing.Point(4, 24);
            this.TabPage1.Name = "TabPage1";
            this.TabPage1.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage1.Size = new System.Drawing.Size(673, 282);
            this.TabPage1.TabIndex = 0;
            this.TabPage1.Text = "Schedule";
            this.TabPage1.UseVisualStyleBackColor = true;
            // 
            // TabPage2
            // 
            this.TabPage2.Controls.Add(this.Button4);
            this.TabPage2.Controls.Add(this.RichTextBox1);
            this.TabPage2.Location = new System.Drawing.Point(4, 24);
            this.TabPage2.Name = "TabPage2";
            this.TabPage2.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage2.Size = new System.Drawing.Size(673, 282);
            this.TabPage2.TabIndex = 1;
            this.TabPage2.Text = "Notes";
            this.TabPage2.UseVisualStyleBackColor = true;
            // 
            // Button4
            // 
            this.Button4.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.Button4.Location = new System.Drawing.Point(384, 5);
            this.Button4.Name = "Button4";
            this.Button4.Size = new System.Drawing.Size(90, 35);
            this.Button4.TabIndex = 7;
            this.Button4.Text = "Save Notes";
            this.Button4.UseVisualStyleBackColor = true;
            // 
            // RichTextBox1
            // 
            this.RichTextBox1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right | System.Windows.Forms.AnchorStyles.Left;
            this.RichTextBox1.Location = new System.Drawing.Point(6, 50);
            this.RichTextBox1.Name = "RichTextBox1";
            this.RichTextBox1.Size = new System.Drawing.Size(468, 227);
            this.RichTextBox1.TabIndex = 0;
            this.RichTextBox1.Text = "";
            // 
            // TabPage4
            // 
            this.TabPage4.Controls.Add(this.BtnSave);
            this.TabPage4.Controls.Add(this.Panel7);
            this.TabPage4.Location = new System.Drawing.Point(4, 24);
            this.TabPage4.Name = "TabPage4";
            this.TabPage4.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage4.Size = new System.Drawing.Size(673, 282);
            this.TabPage4.TabIndex = 2;
            this.TabPage4.Text = "Assign Task";
            this.TabPage4.UseVisualStyleBackColor = true;
            // 
            // BtnSave
            // 
            this.BtnSave.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.BtnSave.Font = new System.Drawing.Font("Segoe UI", 10.0f, System.Drawing.FontStyle.Bold);
            this.BtnSave.ForeColor = System.Drawing.Color.RosyBrown;
            this.BtnSave.IconChar = FontAwesome.Sharp.IconChar.Plus;
            this.BtnSave.IconColor = System.Drawing.Color.RosyBrown;
            this.BtnSave.IconFont = FontAwesome.Sharp.IconFont.Auto;
            this.BtnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            this.BtnSave.Location = new System.Drawing.Point(373, 6);
            this.BtnSave.Name = "BtnSave";
            this.BtnSave.Size = new System.Drawing.Size(101, 67);
            this.BtnSave.TabIndex = 84;
            this.BtnSave.Text = "&Add New";
            this.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.BtnSave.UseVisualStyleBackColor = true;
            // 
            // Panel7
            // 
            this.Panel7.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right | System.Windows.Forms.AnchorStyles.Left;
            this.Panel7.Location = new System.Drawing.Point(6, 79);
            this.Panel7.Name = "Panel7";
            this.Panel7.Size = new System.Drawing.Size(468, 199);
            this.Panel7.TabIndex = 0;
            // 
            // TabIRR
            // 
            this.TabIRR.Controls.Add(this.PanelIrr);
            this.TabIRR.Controls.Add(this.Panel8);
            this.TabIRR.Location = new System.Drawing.Point(4, 24);
            this.TabIRR.Name = "TabIRR";
            this.TabIRR.Padding = new System.Windows.Forms.Padding(3);
            this.TabIRR.Size = new System.Drawing.Size(673, 282);
            this.TabIRR.TabIndex = 8;
            this.TabIRR.Text = "IRR";
            this.TabIRR.UseVisualStyleBackColor = true;
            // 
            // PanelIrr
            // 
            this.PanelIrr.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelIrr.Location = new System.Drawing.Point(3, 86);
            this.PanelIrr.Name = "PanelIrr";
            this.PanelIrr.Size = new System.Drawing.Size(667, 193);
            this.PanelIrr.TabIndex = 1;
            // 
            // Panel8
            // 
            this.Panel8.Controls.Add(this.IconButton2);
            this.Panel8.Controls.Add(this.TxtIRR);
            this.Panel8.Controls.Add(this.DtpIrr);
            this.Panel8.Controls.Add(this.Label13);
            this.Panel8.Controls.Add(this.Label15);
            this.Panel8.Dock = System.Windows.Forms.DockStyle.Top;
            this.Panel8.Location = new System.Drawing.Point(3, 3);
            this.Panel8.Name = "Panel8";
            this.Panel8.Size = new System.Drawing.Size(667, 83);
            this.Panel8.TabIndex = 95;
            // 
            // Label13
            // 
            this.Label13.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.Label13.AutoSize = true;
            this.Label13.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            this.Label13.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
            this.Label13.Location = new System.Drawing.Point(19, 12);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(50, 13);
            this.Label13.TabIndex = 89;
            this.Label13.Text = "IRR Rate";
            // 
            // IconButton2
            // 
            this.IconButton2.IconChar = FontAwesome.Sharp.IconChar.Nutritionix;
            this.IconButton2.IconColor = System.Drawing.Color.RosyBrown;
            this.IconButton2.IconFont = FontAwesome.Sharp.IconFont.Auto;
            this.IconButton2.IconSize = 32;
            this.IconButton2.Location = new System.Drawing.Point(311, 22);
            this.IconButton2.Name = "IconButton2";
            this.IconButton2.Size = new System.Drawing.Size(111, 39);
            this.IconButton2.TabIndex = 93;
            this.IconButton2.Text = "Calculate";
            this.IconButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.IconButton2.UseVisualStyleBackColor = true;
            // 
            // TxtIRR
            // 
            this.TxtIRR.DecimalPlaces = 2;
            this.TxtIRR.Font = new System.Drawing.Font("Segoe UI", 10.0f, System.Drawing.FontStyle.Bold);
            this.TxtIRR.Location = new System.Drawing.Point(16, 30);
            this.TxtIRR.Name = "TxtIRR";
            this.TxtIRR.Size = new System.Drawing.Size(79, 25);
            this.TxtIRR.TabIndex = 90;
            // 
            // Label15
            // 
            this.Label15.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.Label15.AutoSize = true;
            this.Label15.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            this.Label15.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
            this.Label15.Location = new System.Drawing.Point(104, 12);
            this.Label15.Name = "Label15";
            this.Label15.Size = new System.Drawing.Size(60, 13);
            this.Label15.TabIndex = 92;
            this.Label15.Text = "Date Upto";
            // 
            // DtpIrr
            // 
            this.DtpIrr.Location = new System.Drawing.Point(101, 30);
            this.DtpIrr.Name = "DtpIrr";
            this.DtpIrr.Size = new System.Drawing.Size(200, 23);
            this.DtpIrr.TabIndex = 91;
            // 
            // FlowLayoutPanel1
            // 
            this.FlowLayoutPanel1.AutoScroll = true;
            this.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.FlowLayoutPanel1.Controls.Add(this.GBDealer);
            this.FlowLayoutPanel1.Controls.Add(this.GroupBox3);
            this.FlowLayoutPanel1.Controls.Add(this.GroupBox1);
            this.FlowLayoutPanel1.Controls.Add(this.GBVehicle);
            this.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right;
            this.FlowLayoutPanel1.Location = new System.Drawing.Point(686, 5);
            this.FlowLayoutPanel1.Name = "FlowLayoutPanel1";
            this.FlowLayoutPanel1.Padding = new System.Windows.Forms.Padding(3);
            this.FlowLayoutPanel1.Size = new System.Drawing.Size(183, 310);
            this.FlowLayoutPanel1.TabIndex = 0;
            // 
            // GBDealer
            // 
            this.GBDealer.Controls.Add(this.LblDealer);
            this.GBDealer.Location = new System.Drawing.Point(6, 6);
            this.GBDealer.Name = "GBDealer";
            this.GBDealer.Size = new System.Drawing.Size(163, 59);
            this.GBDealer.TabIndex = 5;
            this.GBDealer.TabStop = false;
            this.GBDealer.Text = "RSP Name";
            // 
            // LblDealer
            // 
            this.LblDealer.Dock = System.Windows.Forms.DockStyle.Fill;
            this.LblDealer.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblDealer.ForeColor = System.Drawing.Color.DimGray;
            this.LblDealer.Location = new System.Drawing.Point(3, 19);
            this.LblDealer.Name = "LblDealer";
            this.LblDealer.Size = new System.Drawing.Size(157, 37);
            this.LblDealer.TabIndex = 1;
            this.LblDealer.Text = "Original";
            this.LblDealer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // GroupBox3
            // 
            this.GroupBox3.Controls.Add(this.CmbSeized);
            this.GroupBox3.Location = new System.Drawing.Point(6, 71);
            this.GroupBox3.Name = "GroupBox3";
            this.GroupBox3.Size = new System.Drawing.Size(163, 57);
            this.GroupBox3.TabIndex = 0;
            this.GroupBox3.TabStop = false;
            this.GroupBox3.Text = "Request";
            // 
            // CmbSeized
            // 
            this.CmbSeized.Dock = System.Windows.Forms.DockStyle.Fill;
            this.CmbSeized.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CmbSeized.Font = new System.Drawing.Font("Segoe UI", 11.0f);
            this.CmbSeized.FormattingEnabled = true;
            this.CmbSeized.Items.AddRange(new object[] { "None", "Noc Request", "Amount Transfered", "Noc Received" });
            this.CmbSeized.Location = new System.Drawing.Point(3, 19);
            this.CmbSeized.Name = "CmbSeized";
            this.CmbSeized.Size = new System.Drawing.Size(157, 28);
            this.CmbSeized.TabIndex = 8;
            this.CmbSeized.TabStop = false;
            // 
            // GroupBox1
            // 
            this.GroupBox1.Controls.Add(this.LblFCExp);
            this.GroupBox1.Controls.Add(this.Label19);
            this.GroupBox1.Controls.Add(this.LblFCPaper);
            this.GroupBox1.Controls.Add(this.Label21);
            this.GroupBox1.Controls.Add(this.LblICExp);
            this.GroupBox1.Controls.Add(this.Label14);
            this.GroupBox1.Controls.Add(this.LblICPaper);
            this.GroupBox1.Controls.Add(this.Label16);
            this.GroupBox1.Controls.Add(this.LblPCExp);
            this.GroupBox1.Controls.Add(this.Label8);
            this.GroupBox1.Controls.Add(this.LblPCPaper);
            this.GroupBox1.Controls.Add(this.Label11);
            this.GroupBox1.Controls.Add(this.LblRCPaper);
            this.GroupBox1.Controls.Add(this.Label2);
            this.GroupBox1.Font = new System.Drawing.Font("Segoe UI", 9.0f);
            this.GroupBox1.Location = new System.Drawing.Point(6, 134);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.Size = new System.Drawing.Size(163, 103);
            this.GroupBox1.TabIndex = 0;
            this.GroupBox1.TabStop = false;
            this.GroupBox1.Text = "Paper Status";
            // 
            // LblFCExp
            // 
            this.LblFCExp.AutoSize = true;
            this.LblFCExp.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblFCExp.ForeColor = System.Drawing.Color.DimGray;
            this.LblFCExp.Location = new System.Drawing.Point(99, 76);
            this.LblFCExp.Name = "LblFCExp";
            this.LblFCExp.Size = new System.Drawing.Size(63, 13);
            this.LblFCExp.TabIndex = 15;
            this.LblFCExp.Text = "12/12/2024";
            // 
            // Label19
            // 
            this.Label19.AutoSize = true;
            this.Label19.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            this.Label19.ForeColor = System.Drawing.Color.Brown;
            this.Label19.Location = new System.Drawing.Point(78, 76);
            this.Label19.Name = "Label19";
            this.Label19.Size = new System.Drawing.Size(32, 13);
            this.Label19.TabIndex = 14;
            this.Label19.Text = "Exp :";
            // 
            // LblFCPaper
            // 
            this.LblFCPaper.AutoSize = true;
            this.LblFCPaper.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblFCPaper.ForeColor = System.Drawing.Color.DimGray;
            this.LblFCPaper.Location = new System.Drawing.Point(30, 76);
            this.LblFCPaper.Name = "LblFCPaper";
            this.LblFCPaper.Size = new System.Drawing.Size(49, 13);
            this.LblFCPaper.TabIndex = 13;
            this.LblFCPaper.Text = "Original";
            // 
            // Label21
            // 
            this.Label21.AutoSize = true;
            this.Label21.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            this.Label21.ForeColor = System.Drawing.Color.Brown;
            this.Label21.Location = new System.Drawing.Point(5, 76);
            this.Label21.Name = "Label21";
            this.Label21.Size = new System.Drawing.Size(26, 13);
            this.Label21.TabIndex = 12;
            this.Label21.Text = "FC :";
            // 
            // LblICExp
            // 
            this.LblICExp.AutoSize = true;
            this.LblICExp.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblICExp.ForeColor = System.Drawing.Color.DimGray;
            this.LblICExp.Location = new System.Drawing.Point(99, 58);
            this.LblICExp.Name = "LblICExp";
            this.LblICExp.Size = new System.Drawing.Size(63, 13);
            this.LblICExp.TabIndex = 11;
            this.LblICExp.Text = "12/12/2024";
            // 
            // Label14
            // 
            this.Label14.AutoSize = true;
            this.Label14.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            this.Label14.ForeColor = System.Drawing.Color.Brown;
            this.Label14.Location = new System.Drawing.Point(78, 58);
            this.Label14.Name = "Label14";
            this.Label14.Size = new System.Drawing.Size(32, 13);
            this.Label14.TabIndex = 10;
            this.Label14.Text = "Exp :";
            // 
            // LblICPaper
            // 
            this.LblICPaper.AutoSize = true;
            this.LblICPaper.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblICPaper.ForeColor = System.Drawing.Color.DimGray;
            this.LblICPaper.Location = new System.Drawing.Point(30, 58);
            this.LblICPaper.Name = "LblICPaper";
            this.LblICPaper.Size = new System.Drawing.Size(49, 13);
            this.LblICPaper.TabIndex = 9;
            this.LblICPaper.Text = "Original";
            // 
            // Label16
            // 
            this.Label16.AutoSize = true;
            this.Label16.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            this.Label16.ForeColor = System.Drawing.Color.Brown;
            this.Label16.Location = new System.Drawing.Point(5, 58);
            this.Label16.Name = "Label16";
            this.Label16.Size = new System.Drawing.Size(23, 13);
            this.Label16.TabIndex = 8;
            this.Label16.Text = "IC :";
            // 
            // LblPCExp
            // 
            this.LblPCExp.AutoSize = true;
            this.LblPCExp.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblPCExp.ForeColor = System.Drawing.Color.DimGray;
            this.LblPCExp.Location = new System.Drawing.Point(99, 40);
            this.LblPCExp.Name = "LblPCExp";
            this.LblPCExp.Size = new System.Drawing.Size(63, 13);
            this.LblPCExp.TabIndex = 7;
            this.LblPCExp.Text = "12/12/2024";
            // 
            // Label8
            // 
            this.Label8.AutoSize = true;
            this.Label8.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            this.Label8.ForeColor = System.Drawing.Color.Brown;
            this.Label8.Location = new System.Drawing.Point(78, 40);
            this.Label8.Name = "Label8";
            this.Label8.Size = new System.Drawing.Size(32, 13);
            this.Label8.TabIndex = 6;
            this.Label8.Text = "Exp :";
            // 
            // LblPCPaper
            // 
            this.LblPCPaper.AutoSize = true;
            this.LblPCPaper.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblPCPaper.ForeColor = System.Drawing.Color.DimGray;
            this.LblPCPaper.Location = new System.Drawing.Point(30, 40);
            this.LblPCPaper.Name = "LblPCPaper";
            this.LblPCPaper.Size = new System.Drawing.Size(49, 13);
            this.LblPCPaper.TabIndex = 5;
            this.LblPCPaper.Text = "Original";
            // 
            // Label11
            // 
            this.Label11.AutoSize = true;
            this.Label11.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            this.Label11.ForeColor = System.Drawing.Color.Brown;
            this.Label11.Location = new System.Drawing.Point(5, 40);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(27, 13);
            this.Label11.TabIndex = 4;
            this.Label11.Text = "PC :";
            // 
            // LblRCPaper
            // 
            this.LblRCPaper.AutoSize = true;
            this.LblRCPaper.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblRCPaper.ForeColor = System.Drawing.Color.DimGray;
            this.LblRCPaper.Location = new System.Drawing.Point(65, 21);
            this.LblRCPaper.Name = "LblRCPaper";
            this.LblRCPaper.Size = new System.Drawing.Size(49, 13);
            this.LblRCPaper.TabIndex = 1;
            this.LblRCPaper.Text = "Original";
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            this.Label2.ForeColor = System.Drawing.Color.Brown;
            this.Label2.Location = new System.Drawing.Point(40, 21);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(27, 13);
            this.Label2.TabIndex = 0;
            this.Label2.Text = "RC :";
            // 
            // GBVehicle
            // 
            this.GBVehicle.Controls.Add(this.LblVehicleNote);
            this.GBVehicle.Location = new System.Drawing.Point(6, 243);
            this.GBVehicle.Name = "GBVehicle";
            this.GBVehicle.Size = new System.Drawing.Size(160, 78);
            this.GBVehicle.TabIndex = 4;
            this.GBVehicle.TabStop = false;
            this.GBVehicle.Text = "Vehicle Notes";
            // 
            // LblVehicleNote
            // 
            this.LblVehicleNote.Dock = System.Windows.Forms.DockStyle.Fill;
            this.LblVehicleNote.Font = new System.Drawing.Font("Segoe UI", 8.0f);
            this.LblVehicleNote.ForeColor = System.Drawing.Color.DimGray;
            this.LblVehicleNote.Location = new System.Drawing.Point(3, 19);
            this.LblVehicleNote.Name = "LblVehicleNote";
            this.LblVehicleNote.Size = new System.Drawing.Size(154, 56);
            this.LblVehicleNote.TabIndex = 1;
            this.LblVehicleNote.Text = "Original";
            this.LblVehicleNote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // RSPAccount
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7f, 15f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1123, 562);
            this.Controls.Add(this.SplitContainer1);
            this.Controls.Add(this.Panel4);
            this.Controls.Add(this.Panel3);
            this.Controls.Add(this.StatusStrip1);
            this.Controls.Add(this.Panel2);
            this.Controls.Add(this.ToolStrip1);
            this.Name = "RSPAccount";
            this.Padding = new System.Windows.Forms.Padding(5);
            this.Text = "RSPAccount";
            this.Panel2.ResumeLayout(false);
            this.Panel2.PerformLayout();
            this.Panel11.ResumeLayout(false);
            this.Panel11.PerformLayout();
            this.Panel9.ResumeLayout(false);
            this.Panel9.PerformLayout();
            this.Panel5.ResumeLayout(false);
            this.Panel5.PerformLayout();
            this.Panel1.ResumeLayout(false);
            this.Panel1.PerformLayout();
            this.Panel3.ResumeLayout(false);
            this.Panel3.PerformLayout();
            this.Panel6.ResumeLayout(false);
            this.Panel6.PerformLayout();
            this.StatusStrip1.ResumeLayout(false);
            this.StatusStrip1.PerformLayout();
            this.Panel4.ResumeLayout(false);
            this.GroupBox6.ResumeLayout(false);
            this.GroupBox6.PerformLayout();
            this.GroupBox5.ResumeLayout(false);
            this.GroupBox7.ResumeLayout(false);
            this.ToolStrip1.ResumeLayout(false);
            this.ToolStrip1.PerformLayout();
            this.SplitContainer1.Panel1.ResumeLayout(false);
            this.SplitContainer1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.SplitContainer1).EndInit();
            this.SplitContainer1.ResumeLayout(false);
            this.TabControl2.ResumeLayout(false);
            this.TabPage3.ResumeLayout(false);
            this.TabPage3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.PictureBox2).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.PictureBox1).EndInit();
            this.TabControl1.ResumeLayout(false);
            this.TabPage2.ResumeLayout(false);
            this.TabPage4.ResumeLayout(false);
            this.TabIRR.ResumeLayout(false);
            this.Panel8.ResumeLayout(false);
            this.Panel8.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.TxtIRR).EndInit();
            this.FlowLayoutPanel1.ResumeLayout(false);
            this.GBDealer.ResumeLayout(false);
            this.GroupBox3.ResumeLayout(false);
            this.GroupBox1.ResumeLayout(false);
            this.GroupBox1.PerformLayout();
            this.GBVehicle.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
