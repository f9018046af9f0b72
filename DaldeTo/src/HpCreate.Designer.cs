namespace DaldeTo
{
    public partial class HpCreate : System.Windows.Forms.Form
    {
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            GroupBox10 = new System.Windows.Forms.GroupBox();
            GroupBox1 = new System.Windows.Forms.GroupBox();
            TabControl1 = new System.Windows.Forms.TabControl();
            TabPage1 = new System.Windows.Forms.TabPage();
            TabPage3 = new System.Windows.Forms.TabPage();
            TabPage5 = new System.Windows.Forms.TabPage();
            TabPage2 = new System.Windows.Forms.TabPage();
            Label3 = new System.Windows.Forms.Label();
            TxtID = new System.Windows.Forms.TextBox();
            ChkApproved = new System.Windows.Forms.CheckBox();
            Label6 = new System.Windows.Forms.Label();
            TxtAname = new System.Windows.Forms.TextBox();
            Label58 = new System.Windows.Forms.Label();
            ChkAdvEmi = new System.Windows.Forms.CheckBox();
            Label2 = new System.Windows.Forms.Label();
            TxtCCode = new System.Windows.Forms.TextBox();
            Label11 = new System.Windows.Forms.Label();
            ExCmbGroup = new System.Windows.Forms.ComboBox();
            Label7 = new System.Windows.Forms.Label();
            Cmbmethod = new System.Windows.Forms.ComboBox();
            Label10 = new System.Windows.Forms.Label();
            CmbDealer = new System.Windows.Forms.ComboBox();
            Label8 = new System.Windows.Forms.Label();
            DtpAgdt = new System.Windows.Forms.DateTimePicker();
            LblDealer = new System.Windows.Forms.Label();
            Label9 = new System.Windows.Forms.Label();
            DtpCommance = new System.Windows.Forms.DateTimePicker();
            Label1 = new System.Windows.Forms.Label();
            Txtcontract = new System.Windows.Forms.TextBox();
            Label12 = new System.Windows.Forms.Label();
            DtpVDate = new System.Windows.Forms.DateTimePicker();
            Label4 = new System.Windows.Forms.Label();
            Txtfoliono = new System.Windows.Forms.TextBox();
            Label18 = new System.Windows.Forms.Label();
            TxtVehicle = new System.Windows.Forms.TextBox();
            Button2 = new System.Windows.Forms.Button();
            Label5 = new System.Windows.Forms.Label();
            TxtOwner = new System.Windows.Forms.TextBox();
            Button1 = new System.Windows.Forms.Button();
            Label14 = new System.Windows.Forms.Label();
            TxtHirer = new System.Windows.Forms.TextBox();
            Button4 = new System.Windows.Forms.Button();
            Label37 = new System.Windows.Forms.Label();
            TxtG1 = new System.Windows.Forms.TextBox();
            Button5 = new System.Windows.Forms.Button();
            Label53 = new System.Windows.Forms.Label();
            TxtG2 = new System.Windows.Forms.TextBox();
            Button6 = new System.Windows.Forms.Button();
            Label54 = new System.Windows.Forms.Label();
            TxtG3 = new System.Windows.Forms.TextBox();
            Button7 = new System.Windows.Forms.Button();
            Label13 = new System.Windows.Forms.Label();
            TxtDriver = new System.Windows.Forms.TextBox();
            Button8 = new System.Windows.Forms.Button();
            Label59 = new System.Windows.Forms.Label();
            TxtRemark = new System.Windows.Forms.TextBox();
            IconPictureBox1 = new FontAwesome.Sharp.IconPictureBox();
            IconPictureBox2 = new FontAwesome.Sharp.IconPictureBox();
            Label26 = new System.Windows.Forms.Label();
            TxtFinance = new System.Windows.Forms.NumericUpDown();
            Label28 = new System.Windows.Forms.Label();
            TxtFixInt = new System.Windows.Forms.NumericUpDown();
            Label29 = new System.Windows.Forms.Label();
            TxtMonth = new System.Windows.Forms.NumericUpDown();
            Label30 = new System.Windows.Forms.Label();
            TxtHpc = new System.Windows.Forms.NumericUpDown();
            Label31 = new System.Windows.Forms.Label();
            TxtInsurance = new System.Windows.Forms.NumericUpDown();
            Label32 = new System.Windows.Forms.Label();
            TxtTotal = new System.Windows.Forms.NumericUpDown();
            Label33 = new System.Windows.Forms.Label();
            TxtEMI = new System.Windows.Forms.NumericUpDown();
            LblDInt = new System.Windows.Forms.Label();
            TxtDimInt = new System.Windows.Forms.NumericUpDown();
            Label60 = new System.Windows.Forms.Label();
            TxtDueint = new System.Windows.Forms.NumericUpDown();
            Label61 = new System.Windows.Forms.Label();
            TxtHLint = new System.Windows.Forms.NumericUpDown();
            Label44 = new System.Windows.Forms.Label();
            TxtRspEmi = new System.Windows.Forms.NumericUpDown();
            Label15 = new System.Windows.Forms.Label();
            TxtTotalFinance = new System.Windows.Forms.NumericUpDown();
            Label19 = new System.Windows.Forms.Label();
            TxtDisbusment = new System.Windows.Forms.NumericUpDown();
            LblIRR = new System.Windows.Forms.Label();
            ChkInsurance = new System.Windows.Forms.CheckBox();
            ChkTransfer = new System.Windows.Forms.CheckBox();
            GroupBox2 = new System.Windows.Forms.GroupBox();
            Label38 = new System.Windows.Forms.Label();
            TxtEmi1 = new System.Windows.Forms.NumericUpDown();
            TxtEmiM1 = new System.Windows.Forms.NumericUpDown();
            Label39 = new System.Windows.Forms.Label();
            TxtEmi2 = new System.Windows.Forms.NumericUpDown();
            TxtEmiM2 = new System.Windows.Forms.NumericUpDown();
            Label40 = new System.Windows.Forms.Label();
            TxtEmi3 = new System.Windows.Forms.NumericUpDown();
            TxtEmiM3 = new System.Windows.Forms.NumericUpDown();
            Label35 = new System.Windows.Forms.Label();
            TxtSkipMnt = new System.Windows.Forms.NumericUpDown();
            Label34 = new System.Windows.Forms.Label();
            TxtStime = new System.Windows.Forms.NumericUpDown();
            DataGridView1 = new System.Windows.Forms.DataGridView();
            GroupBox4 = new System.Windows.Forms.GroupBox();
            Label49 = new System.Windows.Forms.Label();
            TxtCheques = new System.Windows.Forms.TextBox();
            Label51 = new System.Windows.Forms.Label();
            TxtCNote = new System.Windows.Forms.TextBox();
            Label50 = new System.Windows.Forms.Label();
            TxtCdeposit = new System.Windows.Forms.NumericUpDown();
            Label41 = new System.Windows.Forms.Label();
            CmbMode = new System.Windows.Forms.ComboBox();
            Label17 = new System.Windows.Forms.Label();
            TxtOpening = new System.Windows.Forms.NumericUpDown();
            Label16 = new System.Windows.Forms.Label();
            CmbDC = new System.Windows.Forms.ComboBox();
            GroupBox6 = new System.Windows.Forms.GroupBox();
            Label20 = new System.Windows.Forms.Label();
            TxtBankname = new System.Windows.Forms.TextBox();
            Label21 = new System.Windows.Forms.Label();
            TxtBankAcno = new System.Windows.Forms.TextBox();
            Label22 = new System.Windows.Forms.Label();
            TxtBankIFSC = new System.Windows.Forms.TextBox();
            Label23 = new System.Windows.Forms.Label();
            TxtBankUMRN = new System.Windows.Forms.TextBox();
            Label24 = new System.Windows.Forms.Label();
            TxtBankRef = new System.Windows.Forms.TextBox();
            Button3 = new System.Windows.Forms.Button();
            GroupBox7 = new System.Windows.Forms.GroupBox();
            DtpDateDP = new System.Windows.Forms.DateTimePicker();
            CmdModeDP = new System.Windows.Forms.ComboBox();
            TxtNoteDP = new System.Windows.Forms.TextBox();
            BtnAddDP = new FontAwesome.Sharp.IconButton();
            TxtVchidDP = new System.Windows.Forms.TextBox();
            PanelDP = new System.Windows.Forms.Panel();
            GroupBox8 = new System.Windows.Forms.GroupBox();
            CmbPaymentType = new System.Windows.Forms.ComboBox();
            TxtAmtPaid = new System.Windows.Forms.NumericUpDown();
            TxtAmtRecd = new System.Windows.Forms.NumericUpDown();
            BtnAddLP = new FontAwesome.Sharp.IconButton();
            TxtVchIDLP = new System.Windows.Forms.TextBox();
            PanelLP = new System.Windows.Forms.Panel();
            GroupBox9 = new System.Windows.Forms.GroupBox();
            DtpDateVA = new System.Windows.Forms.DateTimePicker();
            CmdModeVA = new System.Windows.Forms.ComboBox();
            TxtAmtVA = new System.Windows.Forms.NumericUpDown();
            TxtNoteVA = new System.Windows.Forms.TextBox();
            BtnAddVA = new FontAwesome.Sharp.IconButton();
            TxtVchidVA = new System.Windows.Forms.TextBox();
            PanelVS = new System.Windows.Forms.Panel();
            Label63 = new System.Windows.Forms.Label();
            TxtTotalPayment = new System.Windows.Forms.NumericUpDown();
            Label42 = new System.Windows.Forms.Label();
            TxtTotalSecurity = new System.Windows.Forms.NumericUpDown();
            Label43 = new System.Windows.Forms.Label();
            TxtTotalDocument = new System.Windows.Forms.NumericUpDown();
            TxtDocNotes = new System.Windows.Forms.TextBox();
            ChkShowAc = new System.Windows.Forms.CheckBox();
            LblUser = new System.Windows.Forms.Label();
            LblEdited = new System.Windows.Forms.Label();
            BtnSavePayment = new System.Windows.Forms.Button();
            BtnDelete = new System.Windows.Forms.Button();
            BtnSave = new System.Windows.Forms.Button();
            GroupBox10.SuspendLayout();
            GroupBox1.SuspendLayout();
            TabControl1.SuspendLayout();
            TabPage1.SuspendLayout();
            TabPage3.SuspendLayout();
            TabPage5.SuspendLayout();
            TabPage2.SuspendLayout();
            GroupBox2.SuspendLayout();
            GroupBox4.SuspendLayout();
            GroupBox6.SuspendLayout();
            GroupBox7.SuspendLayout();
            PanelDP.SuspendLayout();
            GroupBox8.SuspendLayout();
            PanelLP.SuspendLayout();
            GroupBox9.SuspendLayout();
            PanelVS.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)IconPictureBox1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)IconPictureBox2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtFinance).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtFixInt).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtMonth).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtHpc).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtInsurance).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtTotal).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtEMI).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtDimInt).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtDueint).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtHLint).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtRspEmi).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtTotalFinance).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtDisbusment).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmi1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmiM1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmi2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmiM2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmi3).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmiM3).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtSkipMnt).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtStime).BeginInit();
            ((System.ComponentModel.ISupportInitialize)DataGridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtCdeposit).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtOpening).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtAmtPaid).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtAmtRecd).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtAmtVA).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtTotalPayment).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtTotalSecurity).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtTotalDocument).BeginInit();
            SuspendLayout();
            // 
            // GroupBox10
            // 
            GroupBox10.Controls.Add(Label3);
            GroupBox10.Controls.Add(TxtID);
            GroupBox10.Controls.Add(ChkApproved);
            GroupBox10.Controls.Add(Label6);
            GroupBox10.Controls.Add(TxtAname);
            GroupBox10.Controls.Add(Label58);
            GroupBox10.Controls.Add(ChkAdvEmi);
            GroupBox10.Controls.Add(Label2);
            GroupBox10.Controls.Add(TxtCCode);
            GroupBox10.Controls.Add(Label11);
            GroupBox10.Controls.Add(ExCmbGroup);
            GroupBox10.Controls.Add(Label7);
            GroupBox10.Controls.Add(Cmbmethod);
            GroupBox10.Controls.Add(Label10);
            GroupBox10.Controls.Add(CmbDealer);
            GroupBox10.Controls.Add(Label8);
            GroupBox10.Controls.Add(DtpAgdt);
            GroupBox10.Controls.Add(LblDealer);
            GroupBox10.Controls.Add(Label9);
            GroupBox10.Controls.Add(DtpCommance);
            GroupBox10.Controls.Add(Label1);
            GroupBox10.Controls.Add(Txtcontract);
            GroupBox10.Controls.Add(Label12);
            GroupBox10.Controls.Add(DtpVDate);
            GroupBox10.Controls.Add(Label4);
            GroupBox10.Controls.Add(Txtfoliono);
            GroupBox10.Location = new System.Drawing.Point(12, 8);
            GroupBox10.Name = "GroupBox10";
            GroupBox10.Size = new System.Drawing.Size(480, 262);
            GroupBox10.Text = "Account";
            // 
            // GroupBox1
            // 
            GroupBox1.Controls.Add(Label18);
            GroupBox1.Controls.Add(TxtVehicle);
            GroupBox1.Controls.Add(Button2);
            GroupBox1.Controls.Add(Label5);
            GroupBox1.Controls.Add(TxtOwner);
            GroupBox1.Controls.Add(Button1);
            GroupBox1.Controls.Add(Label14);
            GroupBox1.Controls.Add(TxtHirer);
            GroupBox1.Controls.Add(Button4);
            GroupBox1.Controls.Add(Label37);
            GroupBox1.Controls.Add(TxtG1);
            GroupBox1.Controls.Add(Button5);
            GroupBox1.Controls.Add(Label53);
            GroupBox1.Controls.Add(TxtG2);
            GroupBox1.Controls.Add(Button6);
            GroupBox1.Controls.Add(Label54);
            GroupBox1.Controls.Add(TxtG3);
            GroupBox1.Controls.Add(Button7);
            GroupBox1.Controls.Add(Label13);
            GroupBox1.Controls.Add(TxtDriver);
            GroupBox1.Controls.Add(Button8);
            GroupBox1.Controls.Add(Label59);
            GroupBox1.Controls.Add(TxtRemark);
            GroupBox1.Controls.Add(IconPictureBox1);
            GroupBox1.Controls.Add(IconPictureBox2);
            GroupBox1.Location = new System.Drawing.Point(500, 8);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(480, 262);
            GroupBox1.Text = "Vehicle && Parties";
            // 
            // TabControl1
            // 
            TabControl1.Controls.Add(TabPage1);
            TabControl1.Controls.Add(TabPage3);
            TabControl1.Controls.Add(TabPage5);
            TabControl1.Controls.Add(TabPage2);
            TabControl1.SelectedIndex = 0;
            TabControl1.Location = new System.Drawing.Point(12, 276);
            TabControl1.Name = "TabControl1";
            TabControl1.Size = new System.Drawing.Size(968, 330);
            TabControl1.TabIndex = 0;
            // 
            // TabPage1
            // 
            TabPage1.Controls.Add(Label26);
            TabPage1.Controls.Add(TxtFinance);
            TabPage1.Controls.Add(Label28);
            TabPage1.Controls.Add(TxtFixInt);
            TabPage1.Controls.Add(Label29);
            TabPage1.Controls.Add(TxtMonth);
            TabPage1.Controls.Add(Label30);
            TabPage1.Controls.Add(TxtHpc);
            TabPage1.Controls.Add(Label31);
            TabPage1.Controls.Add(TxtInsurance);
            TabPage1.Controls.Add(Label32);
            TabPage1.Controls.Add(TxtTotal);
            TabPage1.Controls.Add(Label33);
            TabPage1.Controls.Add(TxtEMI);
            TabPage1.Controls.Add(LblDInt);
            TabPage1.Controls.Add(TxtDimInt);
            TabPage1.Controls.Add(Label60);
            TabPage1.Controls.Add(TxtDueint);
            TabPage1.Controls.Add(Label61);
            TabPage1.Controls.Add(TxtHLint);
            TabPage1.Controls.Add(Label44);
            TabPage1.Controls.Add(TxtRspEmi);
            TabPage1.Controls.Add(Label15);
            TabPage1.Controls.Add(TxtTotalFinance);
            TabPage1.Controls.Add(Label19);
            TabPage1.Controls.Add(TxtDisbusment);
            TabPage1.Controls.Add(LblIRR);
            TabPage1.Controls.Add(ChkInsurance);
            TabPage1.Controls.Add(ChkTransfer);
            TabPage1.Padding = new System.Windows.Forms.Padding(3);
            TabPage1.UseVisualStyleBackColor = true;
            TabPage1.Location = new System.Drawing.Point(4, 24);
            TabPage1.Name = "TabPage1";
            TabPage1.Size = new System.Drawing.Size(960, 302);
            TabPage1.Text = "Finance";
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(GroupBox2);
            TabPage3.Controls.Add(Label35);
            TabPage3.Controls.Add(TxtSkipMnt);
            TabPage3.Controls.Add(Label34);
            TabPage3.Controls.Add(TxtStime);
            TabPage3.Controls.Add(DataGridView1);
            TabPage3.Padding = new System.Windows.Forms.Padding(3);
            TabPage3.UseVisualStyleBackColor = true;
            TabPage3.Location = new System.Drawing.Point(4, 24);
            TabPage3.Name = "TabPage3";
            TabPage3.Size = new System.Drawing.Size(960, 302);
            TabPage3.Text = "Instalments";
            // 
            // TabPage5
            // 
            TabPage5.Controls.Add(GroupBox4);
            TabPage5.Controls.Add(GroupBox6);
            TabPage5.Padding = new System.Windows.Forms.Padding(3);
            TabPage5.UseVisualStyleBackColor = true;
            TabPage5.Location = new System.Drawing.Point(4, 24);
            TabPage5.Name = "TabPage5";
            TabPage5.Size = new System.Drawing.Size(960, 302);
            TabPage5.Text = "Cheques && Bank";
            // 
            // TabPage2
            // 
            TabPage2.Controls.Add(GroupBox7);
            TabPage2.Controls.Add(GroupBox8);
            TabPage2.Controls.Add(GroupBox9);
            TabPage2.Controls.Add(Label63);
            TabPage2.Controls.Add(TxtTotalPayment);
            TabPage2.Controls.Add(Label42);
            TabPage2.Controls.Add(TxtTotalSecurity);
            TabPage2.Controls.Add(Label43);
            TabPage2.Controls.Add(TxtTotalDocument);
            TabPage2.Controls.Add(TxtDocNotes);
            TabPage2.Padding = new System.Windows.Forms.Padding(3);
            TabPage2.UseVisualStyleBackColor = true;
            TabPage2.Location = new System.Drawing.Point(4, 24);
            TabPage2.Name = "TabPage2";
            TabPage2.Size = new System.Drawing.Size(960, 302);
            TabPage2.Text = "Payments";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(10, 25);
            Label3.Name = "Label3";
            Label3.Text = "Account No.";
            // 
            // TxtID
            // 
            TxtID.ReadOnly = true;
            TxtID.Location = new System.Drawing.Point(112, 22);
            TxtID.Name = "TxtID";
            TxtID.Size = new System.Drawing.Size(130, 23);
            TxtID.TabIndex = 1;
            // 
            // ChkApproved
            // 
            ChkApproved.Location = new System.Drawing.Point(350, 22);
            ChkApproved.Name = "ChkApproved";
            ChkApproved.Size = new System.Drawing.Size(120, 24);
            ChkApproved.TabIndex = 2;
            ChkApproved.Text = "Approved";
            ChkApproved.UseVisualStyleBackColor = true;
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new System.Drawing.Point(10, 54);
            Label6.Name = "Label6";
            Label6.Text = "Account Name";
            // 
            // TxtAname
            // 
            TxtAname.Location = new System.Drawing.Point(112, 51);
            TxtAname.Name = "TxtAname";
            TxtAname.Size = new System.Drawing.Size(358, 23);
            TxtAname.TabIndex = 3;
            // 
            // Label58
            // 
            Label58.AutoSize = true;
            Label58.ForeColor = System.Drawing.Color.Red;
            Label58.Location = new System.Drawing.Point(112, 83);
            Label58.Name = "Label58";
            Label58.Text = "*";
            // 
            // ChkAdvEmi
            // 
            ChkAdvEmi.Location = new System.Drawing.Point(350, 80);
            ChkAdvEmi.Name = "ChkAdvEmi";
            ChkAdvEmi.Size = new System.Drawing.Size(120, 24);
            ChkAdvEmi.TabIndex = 4;
            ChkAdvEmi.Text = "Advance EMI";
            ChkAdvEmi.UseVisualStyleBackColor = true;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(10, 112);
            Label2.Name = "Label2";
            Label2.Text = "Company";
            // 
            // TxtCCode
            // 
            TxtCCode.ReadOnly = true;
            TxtCCode.Location = new System.Drawing.Point(112, 109);
            TxtCCode.Name = "TxtCCode";
            TxtCCode.Size = new System.Drawing.Size(130, 23);
            TxtCCode.TabIndex = 5;
            // 
            // Label11
            // 
            Label11.AutoSize = true;
            Label11.Location = new System.Drawing.Point(250, 112);
            Label11.Name = "Label11";
            Label11.Text = "Group";
            // 
            // ExCmbGroup
            // 
            ExCmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            ExCmbGroup.Location = new System.Drawing.Point(350, 109);
            ExCmbGroup.Name = "ExCmbGroup";
            ExCmbGroup.Size = new System.Drawing.Size(120, 23);
            ExCmbGroup.TabIndex = 6;
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Location = new System.Drawing.Point(10, 141);
            Label7.Name = "Label7";
            Label7.Text = "Method";
            // 
            // Cmbmethod
            // 
            Cmbmethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            Cmbmethod.Items.AddRange(new object[] { "Fixed", "Diminishing", "RSP" });
            Cmbmethod.Location = new System.Drawing.Point(112, 138);
            Cmbmethod.Name = "Cmbmethod";
            Cmbmethod.Size = new System.Drawing.Size(130, 23);
            Cmbmethod.TabIndex = 7;
            // 
            // Label10
            // 
            Label10.AutoSize = true;
            Label10.Location = new System.Drawing.Point(250, 141);
            Label10.Name = "Label10";
            Label10.Text = "Dealer";
            // 
            // CmbDealer
            // 
            CmbDealer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmbDealer.Location = new System.Drawing.Point(350, 138);
            CmbDealer.Name = "CmbDealer";
            CmbDealer.Size = new System.Drawing.Size(120, 23);
            CmbDealer.TabIndex = 8;
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.Location = new System.Drawing.Point(10, 170);
            Label8.Name = "Label8";
            Label8.Text = "Agreement Date";
            // 
            // DtpAgdt
            // 
            DtpAgdt.Location = new System.Drawing.Point(112, 167);
            DtpAgdt.Name = "DtpAgdt";
            DtpAgdt.Size = new System.Drawing.Size(130, 23);
            DtpAgdt.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            DtpAgdt.TabIndex = 9;
            // 
            // LblDealer
            // 
            LblDealer.AutoSize = true;
            LblDealer.Location = new System.Drawing.Point(350, 170);
            LblDealer.Name = "LblDealer";
            LblDealer.Text = "";
            // 
            // Label9
            // 
            Label9.AutoSize = true;
            Label9.Location = new System.Drawing.Point(10, 199);
            Label9.Name = "Label9";
            Label9.Text = "Commence Date";
            // 
            // DtpCommance
            // 
            DtpCommance.Location = new System.Drawing.Point(112, 196);
            DtpCommance.Name = "DtpCommance";
            DtpCommance.Size = new System.Drawing.Size(130, 23);
            DtpCommance.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            DtpCommance.TabIndex = 10;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(250, 199);
            Label1.Name = "Label1";
            Label1.Text = "Contract No.";
            // 
            // Txtcontract
            // 
            Txtcontract.Location = new System.Drawing.Point(350, 196);
            Txtcontract.Name = "Txtcontract";
            Txtcontract.Size = new System.Drawing.Size(120, 23);
            Txtcontract.TabIndex = 11;
            // 
            // Label12
            // 
            Label12.AutoSize = true;
            Label12.Location = new System.Drawing.Point(10, 228);
            Label12.Name = "Label12";
            Label12.Text = "HPA Date";
            // 
            // DtpVDate
            // 
            DtpVDate.Location = new System.Drawing.Point(112, 225);
            DtpVDate.Name = "DtpVDate";
            DtpVDate.Size = new System.Drawing.Size(130, 23);
            DtpVDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            DtpVDate.TabIndex = 12;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(250, 228);
            Label4.Name = "Label4";
            Label4.Text = "Folio No.";
            // 
            // Txtfoliono
            // 
            Txtfoliono.Location = new System.Drawing.Point(350, 225);
            Txtfoliono.Name = "Txtfoliono";
            Txtfoliono.Size = new System.Drawing.Size(120, 23);
            Txtfoliono.TabIndex = 13;
            // 
            // Label18
            // 
            Label18.AutoSize = true;
            Label18.Location = new System.Drawing.Point(10, 25);
            Label18.Name = "Label18";
            Label18.Text = "Vehicle No.";
            // 
            // TxtVehicle
            // 
            TxtVehicle.Location = new System.Drawing.Point(100, 22);
            TxtVehicle.Name = "TxtVehicle";
            TxtVehicle.Size = new System.Drawing.Size(220, 23);
            TxtVehicle.TabIndex = 14;
            // 
            // Button2
            // 
            Button2.Location = new System.Drawing.Point(325, 21);
            Button2.Name = "Button2";
            Button2.Size = new System.Drawing.Size(32, 23);
            Button2.TabIndex = 15;
            Button2.Text = "...";
            Button2.UseVisualStyleBackColor = true;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(10, 54);
            Label5.Name = "Label5";
            Label5.Text = "Owner";
            // 
            // TxtOwner
            // 
            TxtOwner.ReadOnly = true;
            TxtOwner.Location = new System.Drawing.Point(100, 51);
            TxtOwner.Name = "TxtOwner";
            TxtOwner.Size = new System.Drawing.Size(220, 23);
            TxtOwner.TabIndex = 16;
            // 
            // Button1
            // 
            Button1.Location = new System.Drawing.Point(325, 50);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(32, 23);
            Button1.TabIndex = 17;
            Button1.Text = "...";
            Button1.UseVisualStyleBackColor = true;
            // 
            // Label14
            // 
            Label14.AutoSize = true;
            Label14.Location = new System.Drawing.Point(10, 83);
            Label14.Name = "Label14";
            Label14.Text = "Hirer";
            // 
            // TxtHirer
            // 
            TxtHirer.Location = new System.Drawing.Point(100, 80);
            TxtHirer.Name = "TxtHirer";
            TxtHirer.Size = new System.Drawing.Size(220, 23);
            TxtHirer.TabIndex = 18;
            // 
            // Button4
            // 
            Button4.Location = new System.Drawing.Point(325, 79);
            Button4.Name = "Button4";
            Button4.Size = new System.Drawing.Size(32, 23);
            Button4.TabIndex = 19;
            Button4.Text = "...";
            Button4.UseVisualStyleBackColor = true;
            // 
            // Label37
            // 
            Label37.AutoSize = true;
            Label37.Location = new System.Drawing.Point(10, 112);
            Label37.Name = "Label37";
            Label37.Text = "Guarantor 1";
            // 
            // TxtG1
            // 
            TxtG1.Location = new System.Drawing.Point(100, 109);
            TxtG1.Name = "TxtG1";
            TxtG1.Size = new System.Drawing.Size(220, 23);
            TxtG1.TabIndex = 20;
            // 
            // Button5
            // 
            Button5.Location = new System.Drawing.Point(325, 108);
            Button5.Name = "Button5";
            Button5.Size = new System.Drawing.Size(32, 23);
            Button5.TabIndex = 21;
            Button5.Text = "...";
            Button5.UseVisualStyleBackColor = true;
            // 
            // Label53
            // 
            Label53.AutoSize = true;
            Label53.Location = new System.Drawing.Point(10, 141);
            Label53.Name = "Label53";
            Label53.Text = "Guarantor 2";
            // 
            // TxtG2
            // 
            TxtG2.Location = new System.Drawing.Point(100, 138);
            TxtG2.Name = "TxtG2";
            TxtG2.Size = new System.Drawing.Size(220, 23);
            TxtG2.TabIndex = 22;
            // 
            // Button6
            // 
            Button6.Location = new System.Drawing.Point(325, 137);
            Button6.Name = "Button6";
            Button6.Size = new System.Drawing.Size(32, 23);
            Button6.TabIndex = 23;
            Button6.Text = "...";
            Button6.UseVisualStyleBackColor = true;
            // 
            // Label54
            // 
            Label54.AutoSize = true;
            Label54.Location = new System.Drawing.Point(10, 170);
            Label54.Name = "Label54";
            Label54.Text = "Guarantor 3";
            // 
            // TxtG3
            // 
            TxtG3.Location = new System.Drawing.Point(100, 167);
            TxtG3.Name = "TxtG3";
            TxtG3.Size = new System.Drawing.Size(220, 23);
            TxtG3.TabIndex = 24;
            // 
            // Button7
            // 
            Button7.Location = new System.Drawing.Point(325, 166);
            Button7.Name = "Button7";
            Button7.Size = new System.Drawing.Size(32, 23);
            Button7.TabIndex = 25;
            Button7.Text = "...";
            Button7.UseVisualStyleBackColor = true;
            // 
            // Label13
            // 
            Label13.AutoSize = true;
            Label13.Location = new System.Drawing.Point(10, 199);
            Label13.Name = "Label13";
            Label13.Text = "Driver";
            // 
            // TxtDriver
            // 
            TxtDriver.Location = new System.Drawing.Point(100, 196);
            TxtDriver.Name = "TxtDriver";
            TxtDriver.Size = new System.Drawing.Size(220, 23);
            TxtDriver.TabIndex = 26;
            // 
            // Button8
            // 
            Button8.Location = new System.Drawing.Point(325, 195);
            Button8.Name = "Button8";
            Button8.Size = new System.Drawing.Size(32, 23);
            Button8.TabIndex = 27;
            Button8.Text = "...";
            Button8.UseVisualStyleBackColor = true;
            // 
            // Label59
            // 
            Label59.AutoSize = true;
            Label59.Location = new System.Drawing.Point(10, 228);
            Label59.Name = "Label59";
            Label59.Text = "Remark";
            // 
            // TxtRemark
            // 
            TxtRemark.Location = new System.Drawing.Point(100, 225);
            TxtRemark.Name = "TxtRemark";
            TxtRemark.Size = new System.Drawing.Size(370, 23);
            TxtRemark.TabIndex = 28;
            // 
            // IconPictureBox1
            // 
            IconPictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            IconPictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            IconPictureBox1.Location = new System.Drawing.Point(365, 18);
            IconPictureBox1.Name = "IconPictureBox1";
            IconPictureBox1.Size = new System.Drawing.Size(105, 100);
            IconPictureBox1.TabStop = false;
            // 
            // IconPictureBox2
            // 
            IconPictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            IconPictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            IconPictureBox2.Location = new System.Drawing.Point(365, 122);
            IconPictureBox2.Name = "IconPictureBox2";
            IconPictureBox2.Size = new System.Drawing.Size(105, 100);
            IconPictureBox2.TabStop = false;
            // 
            // Label26
            // 
            Label26.AutoSize = true;
            Label26.Location = new System.Drawing.Point(10, 25);
            Label26.Name = "Label26";
            Label26.Text = "Finance";
            // 
            // TxtFinance
            // 
            TxtFinance.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtFinance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtFinance.ThousandsSeparator = true;
            TxtFinance.Location = new System.Drawing.Point(150, 22);
            TxtFinance.Name = "TxtFinance";
            TxtFinance.Size = new System.Drawing.Size(120, 23);
            TxtFinance.TabIndex = 29;
            // 
            // Label28
            // 
            Label28.AutoSize = true;
            Label28.Location = new System.Drawing.Point(10, 54);
            Label28.Name = "Label28";
            Label28.Text = "Fixed Interest %";
            // 
            // TxtFixInt
            // 
            TxtFixInt.DecimalPlaces = 2;
            TxtFixInt.Maximum = new decimal(new int[] { 100, 0, 0, 0 });
            TxtFixInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtFixInt.ThousandsSeparator = true;
            TxtFixInt.Location = new System.Drawing.Point(150, 51);
            TxtFixInt.Name = "TxtFixInt";
            TxtFixInt.Size = new System.Drawing.Size(120, 23);
            TxtFixInt.TabIndex = 30;
            // 
            // Label29
            // 
            Label29.AutoSize = true;
            Label29.Location = new System.Drawing.Point(10, 83);
            Label29.Name = "Label29";
            Label29.Text = "Months";
            // 
            // TxtMonth
            // 
            TxtMonth.Maximum = new decimal(new int[] { 600, 0, 0, 0 });
            TxtMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtMonth.ThousandsSeparator = true;
            TxtMonth.Location = new System.Drawing.Point(150, 80);
            TxtMonth.Name = "TxtMonth";
            TxtMonth.Size = new System.Drawing.Size(120, 23);
            TxtMonth.TabIndex = 31;
            // 
            // Label30
            // 
            Label30.AutoSize = true;
            Label30.Location = new System.Drawing.Point(10, 112);
            Label30.Name = "Label30";
            Label30.Text = "HP Charges";
            // 
            // TxtHpc
            // 
            TxtHpc.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtHpc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtHpc.ThousandsSeparator = true;
            TxtHpc.Location = new System.Drawing.Point(150, 109);
            TxtHpc.Name = "TxtHpc";
            TxtHpc.Size = new System.Drawing.Size(120, 23);
            TxtHpc.TabIndex = 32;
            // 
            // Label31
            // 
            Label31.AutoSize = true;
            Label31.Location = new System.Drawing.Point(10, 141);
            Label31.Name = "Label31";
            Label31.Text = "Insurance";
            // 
            // TxtInsurance
            // 
            TxtInsurance.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtInsurance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtInsurance.ThousandsSeparator = true;
            TxtInsurance.Location = new System.Drawing.Point(150, 138);
            TxtInsurance.Name = "TxtInsurance";
            TxtInsurance.Size = new System.Drawing.Size(120, 23);
            TxtInsurance.TabIndex = 33;
            // 
            // Label32
            // 
            Label32.AutoSize = true;
            Label32.Location = new System.Drawing.Point(10, 170);
            Label32.Name = "Label32";
            Label32.Text = "Total";
            // 
            // TxtTotal
            // 
            TxtTotal.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtTotal.ThousandsSeparator = true;
            TxtTotal.ReadOnly = true;
            TxtTotal.Location = new System.Drawing.Point(150, 167);
            TxtTotal.Name = "TxtTotal";
            TxtTotal.Size = new System.Drawing.Size(120, 23);
            TxtTotal.TabIndex = 34;
            // 
            // Label33
            // 
            Label33.AutoSize = true;
            Label33.Location = new System.Drawing.Point(10, 199);
            Label33.Name = "Label33";
            Label33.Text = "EMI";
            // 
            // TxtEMI
            // 
            TxtEMI.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtEMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtEMI.ThousandsSeparator = true;
            TxtEMI.Location = new System.Drawing.Point(150, 196);
            TxtEMI.Name = "TxtEMI";
            TxtEMI.Size = new System.Drawing.Size(120, 23);
            TxtEMI.TabIndex = 35;
            // 
            // LblDInt
            // 
            LblDInt.AutoSize = true;
            LblDInt.Location = new System.Drawing.Point(300, 25);
            LblDInt.Name = "LblDInt";
            LblDInt.Text = "Diminishing Interest %";
            // 
            // TxtDimInt
            // 
            TxtDimInt.DecimalPlaces = 2;
            TxtDimInt.Maximum = new decimal(new int[] { 100, 0, 0, 0 });
            TxtDimInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtDimInt.ThousandsSeparator = true;
            TxtDimInt.Location = new System.Drawing.Point(450, 22);
            TxtDimInt.Name = "TxtDimInt";
            TxtDimInt.Size = new System.Drawing.Size(120, 23);
            TxtDimInt.TabIndex = 36;
            // 
            // Label60
            // 
            Label60.AutoSize = true;
            Label60.Location = new System.Drawing.Point(300, 54);
            Label60.Name = "Label60";
            Label60.Text = "Due Interest %";
            // 
            // TxtDueint
            // 
            TxtDueint.DecimalPlaces = 2;
            TxtDueint.Maximum = new decimal(new int[] { 100, 0, 0, 0 });
            TxtDueint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtDueint.ThousandsSeparator = true;
            TxtDueint.Location = new System.Drawing.Point(450, 51);
            TxtDueint.Name = "TxtDueint";
            TxtDueint.Size = new System.Drawing.Size(120, 23);
            TxtDueint.TabIndex = 37;
            // 
            // Label61
            // 
            Label61.AutoSize = true;
            Label61.Location = new System.Drawing.Point(300, 83);
            Label61.Name = "Label61";
            Label61.Text = "Hand Loan Interest %";
            // 
            // TxtHLint
            // 
            TxtHLint.DecimalPlaces = 2;
            TxtHLint.Maximum = new decimal(new int[] { 100, 0, 0, 0 });
            TxtHLint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtHLint.ThousandsSeparator = true;
            TxtHLint.Location = new System.Drawing.Point(450, 80);
            TxtHLint.Name = "TxtHLint";
            TxtHLint.Size = new System.Drawing.Size(120, 23);
            TxtHLint.TabIndex = 38;
            // 
            // Label44
            // 
            Label44.AutoSize = true;
            Label44.Location = new System.Drawing.Point(300, 112);
            Label44.Name = "Label44";
            Label44.Text = "RSP EMI";
            // 
            // TxtRspEmi
            // 
            TxtRspEmi.DecimalPlaces = 2;
            TxtRspEmi.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtRspEmi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtRspEmi.ThousandsSeparator = true;
            TxtRspEmi.Location = new System.Drawing.Point(450, 109);
            TxtRspEmi.Name = "TxtRspEmi";
            TxtRspEmi.Size = new System.Drawing.Size(120, 23);
            TxtRspEmi.TabIndex = 39;
            // 
            // Label15
            // 
            Label15.AutoSize = true;
            Label15.Location = new System.Drawing.Point(300, 141);
            Label15.Name = "Label15";
            Label15.Text = "Total Finance";
            // 
            // TxtTotalFinance
            // 
            TxtTotalFinance.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtTotalFinance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtTotalFinance.ThousandsSeparator = true;
            TxtTotalFinance.Location = new System.Drawing.Point(450, 138);
            TxtTotalFinance.Name = "TxtTotalFinance";
            TxtTotalFinance.Size = new System.Drawing.Size(120, 23);
            TxtTotalFinance.TabIndex = 40;
            // 
            // Label19
            // 
            Label19.AutoSize = true;
            Label19.Location = new System.Drawing.Point(300, 170);
            Label19.Name = "Label19";
            Label19.Text = "Disbursement";
            // 
            // TxtDisbusment
            // 
            TxtDisbusment.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtDisbusment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtDisbusment.ThousandsSeparator = true;
            TxtDisbusment.Location = new System.Drawing.Point(450, 167);
            TxtDisbusment.Name = "TxtDisbusment";
            TxtDisbusment.Size = new System.Drawing.Size(120, 23);
            TxtDisbusment.TabIndex = 41;
            // 
            // LblIRR
            // 
            LblIRR.AutoSize = true;
            LblIRR.Location = new System.Drawing.Point(300, 199);
            LblIRR.Name = "LblIRR";
            LblIRR.Text = "IRR :";
            // 
            // ChkInsurance
            // 
            ChkInsurance.Location = new System.Drawing.Point(600, 22);
            ChkInsurance.Name = "ChkInsurance";
            ChkInsurance.Size = new System.Drawing.Size(200, 24);
            ChkInsurance.TabIndex = 42;
            ChkInsurance.Text = "Insurance Charged";
            ChkInsurance.UseVisualStyleBackColor = true;
            // 
            // ChkTransfer
            // 
            ChkTransfer.Location = new System.Drawing.Point(600, 51);
            ChkTransfer.Name = "ChkTransfer";
            ChkTransfer.Size = new System.Drawing.Size(200, 24);
            ChkTransfer.TabIndex = 43;
            ChkTransfer.Text = "Transfer";
            ChkTransfer.UseVisualStyleBackColor = true;
            // 
            // GroupBox2
            // 
            GroupBox2.Controls.Add(Label38);
            GroupBox2.Controls.Add(TxtEmi1);
            GroupBox2.Controls.Add(TxtEmiM1);
            GroupBox2.Controls.Add(Label39);
            GroupBox2.Controls.Add(TxtEmi2);
            GroupBox2.Controls.Add(TxtEmiM2);
            GroupBox2.Controls.Add(Label40);
            GroupBox2.Controls.Add(TxtEmi3);
            GroupBox2.Controls.Add(TxtEmiM3);
            GroupBox2.Location = new System.Drawing.Point(6, 6);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new System.Drawing.Size(420, 130);
            GroupBox2.Text = "Instalments (Amount / Months)";
            // 
            // Label38
            // 
            Label38.AutoSize = true;
            Label38.Location = new System.Drawing.Point(10, 25);
            Label38.Name = "Label38";
            Label38.Text = "Instalment 1";
            // 
            // TxtEmi1
            // 
            TxtEmi1.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtEmi1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtEmi1.ThousandsSeparator = true;
            TxtEmi1.Location = new System.Drawing.Point(130, 22);
            TxtEmi1.Name = "TxtEmi1";
            TxtEmi1.Size = new System.Drawing.Size(120, 23);
            TxtEmi1.TabIndex = 44;
            // 
            // TxtEmiM1
            // 
            TxtEmiM1.Maximum = new decimal(new int[] { 600, 0, 0, 0 });
            TxtEmiM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtEmiM1.ThousandsSeparator = true;
            TxtEmiM1.Location = new System.Drawing.Point(260, 22);
            TxtEmiM1.Name = "TxtEmiM1";
            TxtEmiM1.Size = new System.Drawing.Size(80, 23);
            TxtEmiM1.TabIndex = 45;
            // 
            // Label39
            // 
            Label39.AutoSize = true;
            Label39.Location = new System.Drawing.Point(10, 54);
            Label39.Name = "Label39";
            Label39.Text = "Instalment 2";
            // 
            // TxtEmi2
            // 
            TxtEmi2.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtEmi2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtEmi2.ThousandsSeparator = true;
            TxtEmi2.Location = new System.Drawing.Point(130, 51);
            TxtEmi2.Name = "TxtEmi2";
            TxtEmi2.Size = new System.Drawing.Size(120, 23);
            TxtEmi2.TabIndex = 46;
            // 
            // TxtEmiM2
            // 
            TxtEmiM2.Maximum = new decimal(new int[] { 600, 0, 0, 0 });
            TxtEmiM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtEmiM2.ThousandsSeparator = true;
            TxtEmiM2.Location = new System.Drawing.Point(260, 51);
            TxtEmiM2.Name = "TxtEmiM2";
            TxtEmiM2.Size = new System.Drawing.Size(80, 23);
            TxtEmiM2.TabIndex = 47;
            // 
            // Label40
            // 
            Label40.AutoSize = true;
            Label40.Location = new System.Drawing.Point(10, 83);
            Label40.Name = "Label40";
            Label40.Text = "Instalment 3";
            // 
            // TxtEmi3
            // 
            TxtEmi3.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtEmi3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtEmi3.ThousandsSeparator = true;
            TxtEmi3.Location = new System.Drawing.Point(130, 80);
            TxtEmi3.Name = "TxtEmi3";
            TxtEmi3.Size = new System.Drawing.Size(120, 23);
            TxtEmi3.TabIndex = 48;
            // 
            // TxtEmiM3
            // 
            TxtEmiM3.Maximum = new decimal(new int[] { 600, 0, 0, 0 });
            TxtEmiM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtEmiM3.ThousandsSeparator = true;
            TxtEmiM3.Location = new System.Drawing.Point(260, 80);
            TxtEmiM3.Name = "TxtEmiM3";
            TxtEmiM3.Size = new System.Drawing.Size(80, 23);
            TxtEmiM3.TabIndex = 49;
            // 
            // Label35
            // 
            Label35.AutoSize = true;
            Label35.Location = new System.Drawing.Point(16, 150);
            Label35.Name = "Label35";
            Label35.Text = "Skip Months";
            // 
            // TxtSkipMnt
            // 
            TxtSkipMnt.Maximum = new decimal(new int[] { 12, 0, 0, 0 });
            TxtSkipMnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtSkipMnt.ThousandsSeparator = true;
            TxtSkipMnt.Location = new System.Drawing.Point(136, 147);
            TxtSkipMnt.Name = "TxtSkipMnt";
            TxtSkipMnt.Size = new System.Drawing.Size(80, 23);
            TxtSkipMnt.TabIndex = 50;
            // 
            // Label34
            // 
            Label34.AutoSize = true;
            Label34.Location = new System.Drawing.Point(16, 180);
            Label34.Name = "Label34";
            Label34.Text = "Time Given (Months)";
            // 
            // TxtStime
            // 
            TxtStime.Maximum = new decimal(new int[] { 600, 0, 0, 0 });
            TxtStime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtStime.ThousandsSeparator = true;
            TxtStime.Location = new System.Drawing.Point(136, 177);
            TxtStime.Name = "TxtStime";
            TxtStime.Size = new System.Drawing.Size(80, 23);
            TxtStime.TabIndex = 51;
            // 
            // DataGridView1
            // 
            DataGridView1.AllowUserToAddRows = false;
            DataGridView1.ReadOnly = true;
            DataGridView1.Location = new System.Drawing.Point(440, 6);
            DataGridView1.Name = "DataGridView1";
            DataGridView1.Size = new System.Drawing.Size(510, 285);
            DataGridView1.TabIndex = 52;
            // 
            // GroupBox4
            // 
            GroupBox4.Controls.Add(Label49);
            GroupBox4.Controls.Add(TxtCheques);
            GroupBox4.Controls.Add(Label51);
            GroupBox4.Controls.Add(TxtCNote);
            GroupBox4.Controls.Add(Label50);
            GroupBox4.Controls.Add(TxtCdeposit);
            GroupBox4.Controls.Add(Label41);
            GroupBox4.Controls.Add(CmbMode);
            GroupBox4.Controls.Add(Label17);
            GroupBox4.Controls.Add(TxtOpening);
            GroupBox4.Controls.Add(Label16);
            GroupBox4.Controls.Add(CmbDC);
            GroupBox4.Location = new System.Drawing.Point(6, 6);
            GroupBox4.Name = "GroupBox4";
            GroupBox4.Size = new System.Drawing.Size(460, 285);
            GroupBox4.Text = "Cheques && Opening";
            // 
            // Label49
            // 
            Label49.AutoSize = true;
            Label49.Location = new System.Drawing.Point(10, 25);
            Label49.Name = "Label49";
            Label49.Text = "Cheques";
            // 
            // TxtCheques
            // 
            TxtCheques.Location = new System.Drawing.Point(130, 22);
            TxtCheques.Name = "TxtCheques";
            TxtCheques.Size = new System.Drawing.Size(310, 23);
            TxtCheques.TabIndex = 53;
            // 
            // Label51
            // 
            Label51.AutoSize = true;
            Label51.Location = new System.Drawing.Point(10, 54);
            Label51.Name = "Label51";
            Label51.Text = "Cheque Note";
            // 
            // TxtCNote
            // 
            TxtCNote.Location = new System.Drawing.Point(130, 51);
            TxtCNote.Name = "TxtCNote";
            TxtCNote.Size = new System.Drawing.Size(310, 23);
            TxtCNote.TabIndex = 54;
            // 
            // Label50
            // 
            Label50.AutoSize = true;
            Label50.Location = new System.Drawing.Point(10, 83);
            Label50.Name = "Label50";
            Label50.Text = "Cheque Deposit";
            // 
            // TxtCdeposit
            // 
            TxtCdeposit.Maximum = new decimal(new int[] { 32767, 0, 0, 0 });
            TxtCdeposit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtCdeposit.ThousandsSeparator = true;
            TxtCdeposit.Location = new System.Drawing.Point(130, 80);
            TxtCdeposit.Name = "TxtCdeposit";
            TxtCdeposit.Size = new System.Drawing.Size(120, 23);
            TxtCdeposit.TabIndex = 55;
            // 
            // Label41
            // 
            Label41.AutoSize = true;
            Label41.Location = new System.Drawing.Point(10, 112);
            Label41.Name = "Label41";
            Label41.Text = "Mode";
            // 
            // CmbMode
            // 
            CmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmbMode.Location = new System.Drawing.Point(130, 109);
            CmbMode.Name = "CmbMode";
            CmbMode.Size = new System.Drawing.Size(200, 23);
            CmbMode.TabIndex = 56;
            // 
            // Label17
            // 
            Label17.AutoSize = true;
            Label17.Location = new System.Drawing.Point(10, 141);
            Label17.Name = "Label17";
            Label17.Text = "Opening";
            // 
            // TxtOpening
            // 
            TxtOpening.DecimalPlaces = 2;
            TxtOpening.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtOpening.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtOpening.ThousandsSeparator = true;
            TxtOpening.Location = new System.Drawing.Point(130, 138);
            TxtOpening.Name = "TxtOpening";
            TxtOpening.Size = new System.Drawing.Size(120, 23);
            TxtOpening.TabIndex = 57;
            // 
            // Label16
            // 
            Label16.AutoSize = true;
            Label16.Location = new System.Drawing.Point(10, 170);
            Label16.Name = "Label16";
            Label16.Text = "Dr / Cr";
            // 
            // CmbDC
            // 
            CmbDC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmbDC.Items.AddRange(new object[] { "Dr", "Cr" });
            CmbDC.Location = new System.Drawing.Point(130, 167);
            CmbDC.Name = "CmbDC";
            CmbDC.Size = new System.Drawing.Size(80, 23);
            CmbDC.TabIndex = 58;
            // 
            // GroupBox6
            // 
            GroupBox6.Controls.Add(Label20);
            GroupBox6.Controls.Add(TxtBankname);
            GroupBox6.Controls.Add(Label21);
            GroupBox6.Controls.Add(TxtBankAcno);
            GroupBox6.Controls.Add(Label22);
            GroupBox6.Controls.Add(TxtBankIFSC);
            GroupBox6.Controls.Add(Label23);
            GroupBox6.Controls.Add(TxtBankUMRN);
            GroupBox6.Controls.Add(Label24);
            GroupBox6.Controls.Add(TxtBankRef);
            GroupBox6.Controls.Add(Button3);
            GroupBox6.Location = new System.Drawing.Point(476, 6);
            GroupBox6.Name = "GroupBox6";
            GroupBox6.Size = new System.Drawing.Size(470, 285);
            GroupBox6.Text = "Bank (ECS / NACH)";
            // 
            // Label20
            // 
            Label20.AutoSize = true;
            Label20.Location = new System.Drawing.Point(10, 25);
            Label20.Name = "Label20";
            Label20.Text = "Bank Name";
            // 
            // TxtBankname
            // 
            TxtBankname.Location = new System.Drawing.Point(130, 22);
            TxtBankname.Name = "TxtBankname";
            TxtBankname.Size = new System.Drawing.Size(320, 23);
            TxtBankname.TabIndex = 59;
            // 
            // Label21
            // 
            Label21.AutoSize = true;
            Label21.Location = new System.Drawing.Point(10, 54);
            Label21.Name = "Label21";
            Label21.Text = "Account No.";
            // 
            // TxtBankAcno
            // 
            TxtBankAcno.Location = new System.Drawing.Point(130, 51);
            TxtBankAcno.Name = "TxtBankAcno";
            TxtBankAcno.Size = new System.Drawing.Size(320, 23);
            TxtBankAcno.TabIndex = 60;
            // 
            // Label22
            // 
            Label22.AutoSize = true;
            Label22.Location = new System.Drawing.Point(10, 83);
            Label22.Name = "Label22";
            Label22.Text = "IFSC";
            // 
            // TxtBankIFSC
            // 
            TxtBankIFSC.Location = new System.Drawing.Point(130, 80);
            TxtBankIFSC.Name = "TxtBankIFSC";
            TxtBankIFSC.Size = new System.Drawing.Size(200, 23);
            TxtBankIFSC.TabIndex = 61;
            // 
            // Label23
            // 
            Label23.AutoSize = true;
            Label23.Location = new System.Drawing.Point(10, 112);
            Label23.Name = "Label23";
            Label23.Text = "UMRN";
            // 
            // TxtBankUMRN
            // 
            TxtBankUMRN.Location = new System.Drawing.Point(130, 109);
            TxtBankUMRN.Name = "TxtBankUMRN";
            TxtBankUMRN.Size = new System.Drawing.Size(320, 23);
            TxtBankUMRN.TabIndex = 62;
            // 
            // Label24
            // 
            Label24.AutoSize = true;
            Label24.Location = new System.Drawing.Point(10, 141);
            Label24.Name = "Label24";
            Label24.Text = "Reference ID";
            // 
            // TxtBankRef
            // 
            TxtBankRef.Location = new System.Drawing.Point(130, 138);
            TxtBankRef.Name = "TxtBankRef";
            TxtBankRef.Size = new System.Drawing.Size(200, 23);
            TxtBankRef.TabIndex = 63;
            // 
            // Button3
            // 
            Button3.Location = new System.Drawing.Point(340, 137);
            Button3.Name = "Button3";
            Button3.Size = new System.Drawing.Size(32, 23);
            Button3.TabIndex = 64;
            Button3.Text = "...";
            Button3.UseVisualStyleBackColor = true;
            // 
            // GroupBox7
            // 
            GroupBox7.Controls.Add(DtpDateDP);
            GroupBox7.Controls.Add(CmdModeDP);
            GroupBox7.Controls.Add(TxtNoteDP);
            GroupBox7.Controls.Add(BtnAddDP);
            GroupBox7.Controls.Add(TxtVchidDP);
            GroupBox7.Controls.Add(PanelDP);
            GroupBox7.Location = new System.Drawing.Point(6, 6);
            GroupBox7.Name = "GroupBox7";
            GroupBox7.Size = new System.Drawing.Size(310, 240);
            GroupBox7.Text = "Down Payment: Date / Mode / Note";
            // 
            // DtpDateDP
            // 
            DtpDateDP.Location = new System.Drawing.Point(8, 20);
            DtpDateDP.Name = "DtpDateDP";
            DtpDateDP.Size = new System.Drawing.Size(140, 23);
            DtpDateDP.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            DtpDateDP.TabIndex = 65;
            // 
            // CmdModeDP
            // 
            CmdModeDP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmdModeDP.Location = new System.Drawing.Point(154, 20);
            CmdModeDP.Name = "CmdModeDP";
            CmdModeDP.Size = new System.Drawing.Size(150, 23);
            CmdModeDP.TabIndex = 66;
            // 
            // TxtNoteDP
            // 
            TxtNoteDP.Location = new System.Drawing.Point(8, 48);
            TxtNoteDP.Name = "TxtNoteDP";
            TxtNoteDP.Size = new System.Drawing.Size(250, 23);
            TxtNoteDP.TabIndex = 67;
            // 
            // BtnAddDP
            // 
            BtnAddDP.IconChar = FontAwesome.Sharp.IconChar.Plus;
            BtnAddDP.IconSize = 18;
            BtnAddDP.Location = new System.Drawing.Point(264, 46);
            BtnAddDP.Name = "BtnAddDP";
            BtnAddDP.Size = new System.Drawing.Size(40, 26);
            BtnAddDP.TabIndex = 68;
            BtnAddDP.UseVisualStyleBackColor = true;
            // 
            // TxtVchidDP
            // 
            TxtVchidDP.Location = new System.Drawing.Point(8, 48);
            TxtVchidDP.Name = "TxtVchidDP";
            TxtVchidDP.Size = new System.Drawing.Size(40, 23);
            TxtVchidDP.TabIndex = 69;
            TxtVchidDP.Visible = false;
            // 
            // PanelDP
            // 
            PanelDP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            PanelDP.Location = new System.Drawing.Point(8, 78);
            PanelDP.Name = "PanelDP";
            PanelDP.Size = new System.Drawing.Size(296, 155);
            // 
            // GroupBox8
            // 
            GroupBox8.Controls.Add(CmbPaymentType);
            GroupBox8.Controls.Add(TxtAmtPaid);
            GroupBox8.Controls.Add(TxtAmtRecd);
            GroupBox8.Controls.Add(BtnAddLP);
            GroupBox8.Controls.Add(TxtVchIDLP);
            GroupBox8.Controls.Add(PanelLP);
            GroupBox8.Location = new System.Drawing.Point(322, 6);
            GroupBox8.Name = "GroupBox8";
            GroupBox8.Size = new System.Drawing.Size(310, 240);
            GroupBox8.Text = "Loan Payment: Type / Paid / Received";
            // 
            // CmbPaymentType
            // 
            CmbPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmbPaymentType.Items.AddRange(new object[] { "Finance", "Document", "Security" });
            CmbPaymentType.Location = new System.Drawing.Point(8, 20);
            CmbPaymentType.Name = "CmbPaymentType";
            CmbPaymentType.Size = new System.Drawing.Size(140, 23);
            CmbPaymentType.TabIndex = 70;
            // 
            // TxtAmtPaid
            // 
            TxtAmtPaid.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtAmtPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtAmtPaid.ThousandsSeparator = true;
            TxtAmtPaid.Location = new System.Drawing.Point(154, 20);
            TxtAmtPaid.Name = "TxtAmtPaid";
            TxtAmtPaid.Size = new System.Drawing.Size(150, 23);
            TxtAmtPaid.TabIndex = 71;
            // 
            // TxtAmtRecd
            // 
            TxtAmtRecd.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtAmtRecd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtAmtRecd.ThousandsSeparator = true;
            TxtAmtRecd.Location = new System.Drawing.Point(8, 48);
            TxtAmtRecd.Name = "TxtAmtRecd";
            TxtAmtRecd.Size = new System.Drawing.Size(140, 23);
            TxtAmtRecd.TabIndex = 72;
            // 
            // BtnAddLP
            // 
            BtnAddLP.IconChar = FontAwesome.Sharp.IconChar.Plus;
            BtnAddLP.IconSize = 18;
            BtnAddLP.Location = new System.Drawing.Point(264, 46);
            BtnAddLP.Name = "BtnAddLP";
            BtnAddLP.Size = new System.Drawing.Size(40, 26);
            BtnAddLP.TabIndex = 73;
            BtnAddLP.UseVisualStyleBackColor = true;
            // 
            // TxtVchIDLP
            // 
            TxtVchIDLP.Location = new System.Drawing.Point(154, 48);
            TxtVchIDLP.Name = "TxtVchIDLP";
            TxtVchIDLP.Size = new System.Drawing.Size(40, 23);
            TxtVchIDLP.TabIndex = 74;
            TxtVchIDLP.Visible = false;
            // 
            // PanelLP
            // 
            PanelLP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            PanelLP.Location = new System.Drawing.Point(8, 78);
            PanelLP.Name = "PanelLP";
            PanelLP.Size = new System.Drawing.Size(296, 155);
            // 
            // GroupBox9
            // 
            GroupBox9.Controls.Add(DtpDateVA);
            GroupBox9.Controls.Add(CmdModeVA);
            GroupBox9.Controls.Add(TxtAmtVA);
            GroupBox9.Controls.Add(TxtNoteVA);
            GroupBox9.Controls.Add(BtnAddVA);
            GroupBox9.Controls.Add(TxtVchidVA);
            GroupBox9.Controls.Add(PanelVS);
            GroupBox9.Location = new System.Drawing.Point(638, 6);
            GroupBox9.Name = "GroupBox9";
            GroupBox9.Size = new System.Drawing.Size(310, 240);
            GroupBox9.Text = "VAS: Date / Mode / Amount / Note";
            // 
            // DtpDateVA
            // 
            DtpDateVA.Location = new System.Drawing.Point(8, 20);
            DtpDateVA.Name = "DtpDateVA";
            DtpDateVA.Size = new System.Drawing.Size(140, 23);
            DtpDateVA.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            DtpDateVA.TabIndex = 75;
            // 
            // CmdModeVA
            // 
            CmdModeVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmdModeVA.Location = new System.Drawing.Point(154, 20);
            CmdModeVA.Name = "CmdModeVA";
            CmdModeVA.Size = new System.Drawing.Size(150, 23);
            CmdModeVA.TabIndex = 76;
            // 
            // TxtAmtVA
            // 
            TxtAmtVA.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtAmtVA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtAmtVA.ThousandsSeparator = true;
            TxtAmtVA.Location = new System.Drawing.Point(8, 48);
            TxtAmtVA.Name = "TxtAmtVA";
            TxtAmtVA.Size = new System.Drawing.Size(90, 23);
            TxtAmtVA.TabIndex = 77;
            // 
            // TxtNoteVA
            // 
            TxtNoteVA.Location = new System.Drawing.Point(104, 48);
            TxtNoteVA.Name = "TxtNoteVA";
            TxtNoteVA.Size = new System.Drawing.Size(154, 23);
            TxtNoteVA.TabIndex = 78;
            // 
            // BtnAddVA
            // 
            BtnAddVA.IconChar = FontAwesome.Sharp.IconChar.Plus;
            BtnAddVA.IconSize = 18;
            BtnAddVA.Location = new System.Drawing.Point(264, 46);
            BtnAddVA.Name = "BtnAddVA";
            BtnAddVA.Size = new System.Drawing.Size(40, 26);
            BtnAddVA.TabIndex = 79;
            BtnAddVA.UseVisualStyleBackColor = true;
            // 
            // TxtVchidVA
            // 
            TxtVchidVA.Location = new System.Drawing.Point(8, 48);
            TxtVchidVA.Name = "TxtVchidVA";
            TxtVchidVA.Size = new System.Drawing.Size(40, 23);
            TxtVchidVA.TabIndex = 80;
            TxtVchidVA.Visible = false;
            // 
            // PanelVS
            // 
            PanelVS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            PanelVS.Location = new System.Drawing.Point(8, 78);
            PanelVS.Name = "PanelVS";
            PanelVS.Size = new System.Drawing.Size(296, 155);
            // 
            // Label63
            // 
            Label63.AutoSize = true;
            Label63.Location = new System.Drawing.Point(10, 258);
            Label63.Name = "Label63";
            Label63.Text = "Total Payment";
            // 
            // TxtTotalPayment
            // 
            TxtTotalPayment.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtTotalPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtTotalPayment.ThousandsSeparator = true;
            TxtTotalPayment.ReadOnly = true;
            TxtTotalPayment.Location = new System.Drawing.Point(100, 255);
            TxtTotalPayment.Name = "TxtTotalPayment";
            TxtTotalPayment.Size = new System.Drawing.Size(110, 23);
            TxtTotalPayment.TabIndex = 81;
            // 
            // Label42
            // 
            Label42.AutoSize = true;
            Label42.Location = new System.Drawing.Point(225, 258);
            Label42.Name = "Label42";
            Label42.Text = "Security";
            // 
            // TxtTotalSecurity
            // 
            TxtTotalSecurity.DecimalPlaces = 2;
            TxtTotalSecurity.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtTotalSecurity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtTotalSecurity.ThousandsSeparator = true;
            TxtTotalSecurity.Location = new System.Drawing.Point(285, 255);
            TxtTotalSecurity.Name = "TxtTotalSecurity";
            TxtTotalSecurity.Size = new System.Drawing.Size(110, 23);
            TxtTotalSecurity.TabIndex = 82;
            // 
            // Label43
            // 
            Label43.AutoSize = true;
            Label43.Location = new System.Drawing.Point(410, 258);
            Label43.Name = "Label43";
            Label43.Text = "Document / Notes";
            // 
            // TxtTotalDocument
            // 
            TxtTotalDocument.DecimalPlaces = 2;
            TxtTotalDocument.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtTotalDocument.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtTotalDocument.ThousandsSeparator = true;
            TxtTotalDocument.Location = new System.Drawing.Point(520, 255);
            TxtTotalDocument.Name = "TxtTotalDocument";
            TxtTotalDocument.Size = new System.Drawing.Size(110, 23);
            TxtTotalDocument.TabIndex = 83;
            // 
            // TxtDocNotes
            // 
            TxtDocNotes.Location = new System.Drawing.Point(638, 255);
            TxtDocNotes.Name = "TxtDocNotes";
            TxtDocNotes.Size = new System.Drawing.Size(310, 23);
            TxtDocNotes.TabIndex = 84;
            // 
            // ChkShowAc
            // 
            ChkShowAc.Location = new System.Drawing.Point(12, 616);
            ChkShowAc.Name = "ChkShowAc";
            ChkShowAc.Size = new System.Drawing.Size(200, 24);
            ChkShowAc.TabIndex = 85;
            ChkShowAc.Text = "Show Account after Save";
            ChkShowAc.UseVisualStyleBackColor = true;
            ChkShowAc.Checked = true;
            ChkShowAc.CheckState = System.Windows.Forms.CheckState.Checked;
            // 
            // LblUser
            // 
            LblUser.AutoSize = true;
            LblUser.Location = new System.Drawing.Point(230, 614);
            LblUser.Name = "LblUser";
            LblUser.Text = "User :";
            // 
            // LblEdited
            // 
            LblEdited.AutoSize = true;
            LblEdited.Location = new System.Drawing.Point(230, 634);
            LblEdited.Name = "LblEdited";
            LblEdited.Text = "Edited :";
            // 
            // BtnSavePayment
            // 
            BtnSavePayment.Location = new System.Drawing.Point(580, 612);
            BtnSavePayment.Name = "BtnSavePayment";
            BtnSavePayment.Size = new System.Drawing.Size(120, 40);
            BtnSavePayment.TabIndex = 86;
            BtnSavePayment.Text = "Save Payment";
            BtnSavePayment.UseVisualStyleBackColor = true;
            BtnSavePayment.Visible = false;
            // 
            // BtnDelete
            // 
            BtnDelete.Location = new System.Drawing.Point(710, 612);
            BtnDelete.Name = "BtnDelete";
            BtnDelete.Size = new System.Drawing.Size(120, 40);
            BtnDelete.TabIndex = 87;
            BtnDelete.Text = "Delete";
            BtnDelete.UseVisualStyleBackColor = true;
            BtnDelete.Enabled = false;
            // 
            // BtnSave
            // 
            BtnSave.Location = new System.Drawing.Point(860, 612);
            BtnSave.Name = "BtnSave";
            BtnSave.Size = new System.Drawing.Size(120, 40);
            BtnSave.TabIndex = 88;
            BtnSave.Text = "&Save";
            BtnSave.UseVisualStyleBackColor = true;
            // 
            // HpCreate
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(7.0f, 15.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(992, 662);
            Controls.Add(GroupBox10);
            Controls.Add(GroupBox1);
            Controls.Add(TabControl1);
            Controls.Add(ChkShowAc);
            Controls.Add(LblUser);
            Controls.Add(LblEdited);
            Controls.Add(BtnSavePayment);
            Controls.Add(BtnDelete);
            Controls.Add(BtnSave);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            MaximizeBox = false;
            Name = "HpCreate";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "HP Creation";
            ((System.ComponentModel.ISupportInitialize)TxtTotalDocument).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtTotalSecurity).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtTotalPayment).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtAmtVA).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtAmtRecd).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtAmtPaid).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtOpening).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtCdeposit).EndInit();
            ((System.ComponentModel.ISupportInitialize)DataGridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtStime).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtSkipMnt).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmiM3).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmi3).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmiM2).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmi2).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmiM1).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtEmi1).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtDisbusment).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtTotalFinance).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtRspEmi).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtHLint).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtDueint).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtDimInt).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtEMI).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtTotal).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtInsurance).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtHpc).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtMonth).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtFixInt).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtFinance).EndInit();
            ((System.ComponentModel.ISupportInitialize)IconPictureBox2).EndInit();
            ((System.ComponentModel.ISupportInitialize)IconPictureBox1).EndInit();
            GroupBox10.ResumeLayout(false);
            GroupBox10.PerformLayout();
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            TabControl1.ResumeLayout(false);
            TabPage1.ResumeLayout(false);
            TabPage1.PerformLayout();
            TabPage3.ResumeLayout(false);
            TabPage3.PerformLayout();
            TabPage5.ResumeLayout(false);
            TabPage5.PerformLayout();
            TabPage2.ResumeLayout(false);
            TabPage2.PerformLayout();
            GroupBox2.ResumeLayout(false);
            GroupBox2.PerformLayout();
            GroupBox4.ResumeLayout(false);
            GroupBox4.PerformLayout();
            GroupBox6.ResumeLayout(false);
            GroupBox6.PerformLayout();
            GroupBox7.ResumeLayout(false);
            GroupBox7.PerformLayout();
            PanelDP.ResumeLayout(false);
            GroupBox8.ResumeLayout(false);
            GroupBox8.PerformLayout();
            PanelLP.ResumeLayout(false);
            GroupBox9.ResumeLayout(false);
            GroupBox9.PerformLayout();
            PanelVS.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
