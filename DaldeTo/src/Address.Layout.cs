/*
 * Creates and lays out the form's tabbed input fields, pictures, web views and buttons.
 */
namespace DaldeTo
{
    public partial class Address : System.Windows.Forms.Form
    {
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            TxtUniqueid = new System.Windows.Forms.TextBox();
            Label2 = new System.Windows.Forms.Label();
            TxtID = new System.Windows.Forms.TextBox();
            Label1 = new System.Windows.Forms.Label();
            TabControl1 = new System.Windows.Forms.TabControl();
            TabPage1 = new System.Windows.Forms.TabPage();
            TxtMail = new System.Windows.Forms.TextBox();
            Label50 = new System.Windows.Forms.Label();
            Label49 = new System.Windows.Forms.Label();
            Label47 = new System.Windows.Forms.Label();
            Label45 = new System.Windows.Forms.Label();
            CmbLanguage = new System.Windows.Forms.ComboBox();
            TxtState = new System.Windows.Forms.ComboBox();
            CmbCategory = new System.Windows.Forms.ComboBox();
            Label43 = new System.Windows.Forms.Label();
            CmbArea = new System.Windows.Forms.ComboBox();
            Txtcity = new System.Windows.Forms.TextBox();
            Label26 = new System.Windows.Forms.Label();
            TxtDistrict = new System.Windows.Forms.TextBox();
            TxtTaluq = new System.Windows.Forms.TextBox();
            Txtcolony = new System.Windows.Forms.TextBox();
            DtpBirthday = new System.Windows.Forms.DateTimePicker();
            TxtSince = new System.Windows.Forms.NumericUpDown();
            TxtAge = new System.Windows.Forms.NumericUpDown();
            Chkblacklist = new System.Windows.Forms.CheckBox();
            Label25 = new System.Windows.Forms.Label();
            TxtNote = new System.Windows.Forms.TextBox();
            TxtSpouse = new System.Windows.Forms.TextBox();
            Label23 = new System.Windows.Forms.Label();
            TxtMother = new System.Windows.Forms.TextBox();
            Label24 = new System.Windows.Forms.Label();
            Label22 = new System.Windows.Forms.Label();
            Label21 = new System.Windows.Forms.Label();
            CmbOwn = new System.Windows.Forms.ComboBox();
            Label20 = new System.Windows.Forms.Label();
            Label19 = new System.Windows.Forms.Label();
            Label18 = new System.Windows.Forms.Label();
            Cmbgender = new System.Windows.Forms.ComboBox();
            Label17 = new System.Windows.Forms.Label();
            Txtwork = new System.Windows.Forms.TextBox();
            Label14 = new System.Windows.Forms.Label();
            Txtvehicle = new System.Windows.Forms.TextBox();
            Txtph2 = new System.Windows.Forms.TextBox();
            Label15 = new System.Windows.Forms.Label();
            Txtph1 = new System.Windows.Forms.TextBox();
            Label16 = new System.Windows.Forms.Label();
            Cmbso = new System.Windows.Forms.ComboBox();
            Label13 = new System.Windows.Forms.Label();
            Label12 = new System.Windows.Forms.Label();
            Label11 = new System.Windows.Forms.Label();
            Label10 = new System.Windows.Forms.Label();
            Label9 = new System.Windows.Forms.Label();
            Txtzipcode = new System.Windows.Forms.TextBox();
            Label5 = new System.Windows.Forms.Label();
            Txtaddress = new System.Windows.Forms.TextBox();
            Label8 = new System.Windows.Forms.Label();
            Label7 = new System.Windows.Forms.Label();
            Txthouseno = new System.Windows.Forms.TextBox();
            Label6 = new System.Windows.Forms.Label();
            Txtfather = new System.Windows.Forms.TextBox();
            Txtname = new System.Windows.Forms.TextBox();
            Label4 = new System.Windows.Forms.Label();
            Txtmobile = new System.Windows.Forms.TextBox();
            Label3 = new System.Windows.Forms.Label();
            TabPage2 = new System.Windows.Forms.TabPage();
            TxtIncome = new System.Windows.Forms.NumericUpDown();
            Label42 = new System.Windows.Forms.Label();
            TxtLocation = new System.Windows.Forms.TextBox();
            Label41 = new System.Windows.Forms.Label();
            Txtgst = new System.Windows.Forms.TextBox();
            Label39 = new System.Windows.Forms.Label();
            TxtRasan = new System.Windows.Forms.TextBox();
            TxtVoter = new System.Windows.Forms.TextBox();
            Label40 = new System.Windows.Forms.Label();
            Label37 = new System.Windows.Forms.Label();
            TxtDriving = new System.Windows.Forms.TextBox();
            Txtintro = new System.Windows.Forms.TextBox();
            Label38 = new System.Windows.Forms.Label();
            Label35 = new System.Windows.Forms.Label();
            Txtitno = new System.Windows.Forms.TextBox();
            Txtemail = new System.Windows.Forms.TextBox();
            Label36 = new System.Windows.Forms.Label();
            Label34 = new System.Windows.Forms.Label();
            Txtproperty = new System.Windows.Forms.TextBox();
            Label33 = new System.Windows.Forms.Label();
            Txtvillage = new System.Windows.Forms.TextBox();
            Label32 = new System.Windows.Forms.Label();
            Txtpvalue = new System.Windows.Forms.TextBox();
            Label27 = new System.Windows.Forms.Label();
            Label28 = new System.Windows.Forms.Label();
            Txtifsc = new System.Windows.Forms.TextBox();
            Label29 = new System.Windows.Forms.Label();
            Txtacno = new System.Windows.Forms.TextBox();
            Txtbranch = new System.Windows.Forms.TextBox();
            Label30 = new System.Windows.Forms.Label();
            Txtbankname = new System.Windows.Forms.TextBox();
            Label31 = new System.Windows.Forms.Label();
            TabPage4 = new System.Windows.Forms.TabPage();
            LblCount = new System.Windows.Forms.Label();
            Panel1 = new System.Windows.Forms.Panel();
            TabPage3 = new System.Windows.Forms.TabPage();
            Button2 = new System.Windows.Forms.Button();
            WebView21 = new Microsoft.Web.WebView2.WinForms.WebView2();
            TabPage5 = new System.Windows.Forms.TabPage();
            Button3 = new System.Windows.Forms.Button();
            WebView22 = new Microsoft.Web.WebView2.WinForms.WebView2();
            TabPage6 = new System.Windows.Forms.TabPage();
            BtnAadhar = new FontAwesome.Sharp.IconButton();
            PictureBoxVoter = new System.Windows.Forms.PictureBox();
            PictureBoxPancard = new System.Windows.Forms.PictureBox();
            PictureBoxAaadhar = new System.Windows.Forms.PictureBox();
            LblUser = new System.Windows.Forms.Label();
            ImgPerson = new System.Windows.Forms.PictureBox();
            BtnDelete = new System.Windows.Forms.Button();
            BtnSave = new System.Windows.Forms.Button();
            LblEdited = new System.Windows.Forms.Label();
            BtnExit = new System.Windows.Forms.Button();
            Button1 = new System.Windows.Forms.Button();
            Label44 = new System.Windows.Forms.Label();
            ImgSignature = new System.Windows.Forms.PictureBox();
            ImgProof = new System.Windows.Forms.PictureBox();
            Label46 = new System.Windows.Forms.Label();
            LblSignature = new System.Windows.Forms.Label();
            Label48 = new System.Windows.Forms.Label();
            TabControl1.SuspendLayout();
            TabPage1.SuspendLayout();
            TxtSince.BeginInit();
            TxtAge.BeginInit();
            TabPage2.SuspendLayout();
            TxtIncome.BeginInit();
            TabPage4.SuspendLayout();
            TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)WebView21).BeginInit();
            TabPage5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)WebView22).BeginInit();
            TabPage6.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)PictureBoxVoter).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBoxPancard).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBoxAaadhar).BeginInit();
            ((System.ComponentModel.ISupportInitialize)ImgPerson).BeginInit();
            ((System.ComponentModel.ISupportInitialize)ImgSignature).BeginInit();
            ((System.ComponentModel.ISupportInitialize)ImgProof).BeginInit();
            SuspendLayout();
            // 
            // TxtUniqueid
            // 
            TxtUniqueid.Font = new System.Drawing.Font("Arial", 12.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            TxtUniqueid.Location = new System.Drawing.Point(160, 12);
            TxtUniqueid.Name = "TxtUniqueid";
            TxtUniqueid.Size = new System.Drawing.Size(264, 26);
            TxtUniqueid.TabIndex = 0;
            TxtUniqueid.Tag = "uniqueid";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label2.Font = new System.Drawing.Font("Arial", 12.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label2.Location = new System.Drawing.Point(19, 17);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(135, 19);
            Label2.TabIndex = 7;
            Label2.Text = "Aadhar Card No.";
            // 
            // TxtID
            // 
            TxtID.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            TxtID.Enabled = false;
            TxtID.Font = new System.Drawing.Font("Arial", 9.75f);
            TxtID.Location = new System.Drawing.Point(594, 14);
            TxtID.Name = "TxtID";
            TxtID.Size = new System.Drawing.Size(198, 22);
            TxtID.TabIndex = 6;
            // 
            // Label1
            // 
            Label1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            Label1.AutoSize = true;
            Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label1.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label1.Location = new System.Drawing.Point(558, 17);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(30, 17);
            Label1.TabIndex = 5;
            Label1.Text = "UID";
            // 
            // TabControl1
            // 
            TabControl1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            TabControl1.Controls.Add(TabPage1);
            TabControl1.Controls.Add(TabPage2);
            TabControl1.Controls.Add(TabPage4);
            TabControl1.Controls.Add(TabPage3);
            TabControl1.Controls.Add(TabPage5);
            TabControl1.Controls.Add(TabPage6);

            TabControl1.Location = new System.Drawing.Point(12, 44);
            TabControl1.Name = "TabControl1";
            TabControl1.SelectedIndex = 0;
            TabControl1.Size = new System.Drawing.Size(784, 439);
            TabControl1.TabIndex = 1;
            // 
            // TabPage1
            // 
            TabPage1.AutoScroll = true;
            TabPage1.BackColor = System.Drawing.Color.LightGray;
            TabPage1.Controls.Add(TxtMail);
            TabPage1.Controls.Add(Label50);
            TabPage1.Controls.Add(Label49);
            TabPage1.Controls.Add(Label47);
            TabPage1.Controls.Add(Label45);
            TabPage1.Controls.Add(CmbLanguage);
            TabPage1.Controls.Add(TxtState);
            TabPage1.Controls.Add(CmbCategory);
            TabPage1.Controls.Add(Label43);
            TabPage1.Controls.Add(CmbArea);
            TabPage1.Controls.Add(Txtcity);
            TabPage1.Controls.Add(Label26);
            TabPage1.Controls.Add(TxtDistrict);
            TabPage1.Controls.Add(TxtTaluq);
            TabPage1.Controls.Add(Txtcolony);
            TabPage1.Controls.Add(DtpBirthday);
            TabPage1.Controls.Add(TxtSince);
            TabPage1.Controls.Add(TxtAge);
            TabPage1.Controls.Add(Chkblacklist);
            TabPage1.Controls.Add(Label25);
            TabPage1.Controls.Add(TxtNote);
            TabPage1.Controls.Add(TxtSpouse);
            TabPage1.Controls.Add(Label23);
            TabPage1.Controls.Add(TxtMother);
            TabPage1.Controls.Add(Label24);
            TabPage1.Controls.Add(Label22);
            TabPage1.Controls.Add(Label21);
            TabPage1.Controls.Add(CmbOwn);
            TabPage1.Controls.Add(Label20);
            TabPage1.Controls.Add(Label19);
            TabPage1.Controls.Add(Label18);
            TabPage1.Controls.Add(Cmbgender);
            TabPage1.Controls.Add(Label17);
            TabPage1.Controls.Add(Txtwork);
            TabPage1.Controls.Add(Label14);
            TabPage1.Controls.Add(Txtvehicle);
            TabPage1.Controls.Add(Txtph2);
            TabPage1.Controls.Add(Label15);
            TabPage1.Controls.Add(Txtph1);
            TabPage1.Controls.Add(Label16);
            TabPage1.Controls.Add(Cmbso);
            TabPage1.Controls.Add(Label13);
            TabPage1.Controls.Add(Label12);
            TabPage1.Controls.Add(Label11);
            TabPage1.Controls.Add(Label10);
            TabPage1.Controls.Add(Label9);
            TabPage1.Controls.Add(Txtzipcode);
            TabPage1.Controls.Add(Label5);
            TabPage1.Controls.Add(Txtaddress);
            TabPage1.Controls.Add(Label8);
            TabPage1.Controls.Add(Label7);
            TabPage1.Controls.Add(Txthouseno);
            TabPage1.Controls.Add(Label6);
            TabPage1.Controls.Add(Txtfather);
            TabPage1.Controls.Add(Txtname);
            TabPage1.Controls.Add(Label4);
            TabPage1.Controls.Add(Txtmobile);
            TabPage1.Controls.Add(Label3);
            TabPage1.Font = new System.Drawing.Font("Arial", 9.75f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            TabPage1.Location = new System.Drawing.Point(4, 22);
            TabPage1.Name = "TabPage1";
            TabPage1.Padding = new System.Windows.Forms.Padding(3);
            TabPage1.Size = new System.Drawing.Size(776, 413);
            TabPage1.TabIndex = 0;
            TabPage1.Text = "Residental Address";
            // 
            // TxtMail
            // 
            TxtMail.Font = new System.Drawing.Font("Arial", 9.75f);
            TxtMail.Location = new System.Drawing.Point(96, 376);
            TxtMail.MaxLength = 35;
            TxtMail.Name = "TxtMail";
            TxtMail.Size = new System.Drawing.Size(264, 22);
            TxtMail.TabIndex = 13;
            TxtMail.Tag = "mail";
            // 
            // Label50
            // 
            Label50.AutoSize = true;
            Label50.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label50.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label50.Location = new System.Drawing.Point(43, 380);
            Label50.Name = "Label50";
            Label50.Size = new System.Drawing.Size(47, 17);
            Label50.TabIndex = 110;
            Label50.Text = "E-Mail ";
            // 
            // Label49
            // 
            Label49.AutoSize = true;
            Label49.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label49.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label49.Location = new System.Drawing.Point(677, 40);
            Label49.Name = "Label49";
            Label49.Size = new System.Drawing.Size(15, 17);
            Label49.TabIndex = 108;
            Label49.Text = "*";
            // 
            // Label47
            // 
            Label47.AutoSize = true;
            Label47.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label47.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label47.Location = new System.Drawing.Point(677, 13);
            Label47.Name = "Label47";
            Label47.Size = new System.Drawing.Size(15, 17);
            Label47.TabIndex = 107;
            Label47.Text = "*";
            // 
            // Label45
            // 
            Label45.AutoSize = true;
            Label45.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label45.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label45.Location = new System.Drawing.Point(400, 353);
            Label45.Name = "Label45";
            Label45.Size = new System.Drawing.Size(65, 17);
            Label45.TabIndex = 106;
            Label45.Text = "Language";
            // 
            // CmbLanguage
            // 
            CmbLanguage.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            CmbLanguage.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            CmbLanguage.FormattingEnabled = true;
            CmbLanguage.Items.AddRange(new object[] { "Assamese", "Bengali", "Bodo", "Dogri", "English", "Gujarati", "Hindi", "Kannada", "Kashmiri", "Konkani", "Maithili", "Malayalam", "Manipuri", "Marathi", "Nepali", "Odia", "Punjabi", "Sanskrit", "Santali", "Sindhi", "Tamil", "Telugu", "Urdu" });
            CmbLanguage.Location = new System.Drawing.Point(469, 350);
            CmbLanguage.Name = "CmbLanguage";
            CmbLanguage.Size = new System.Drawing.Size(292, 24);
            CmbLanguage.TabIndex = 27;
            // 
            // TxtState
            // 
            TxtState.FormattingEnabled = true;
            TxtState.Items.AddRange(new object[] { "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chhattisgarh", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jharkhand", "Karnataka", "Kerala", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Odisha", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Telangana", "Tripura", "Uttar Pradesh", "Uttarakhand", "West Bengal " });
            TxtState.Location = new System.Drawing.Point(96, 321);
            TxtState.Name = "TxtState";
            TxtState.Size = new System.Drawing.Size(264, 24);
            TxtState.TabIndex = 11;
            // 
            // CmbCategory
            // 
            CmbCategory.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            CmbCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            CmbCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            CmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmbCategory.FormattingEnabled = true;
            CmbCategory.Location = new System.Drawing.Point(469, 380);
            CmbCategory.Name = "CmbCategory";
            CmbCategory.Size = new System.Drawing.Size(291, 24);
            CmbCategory.TabIndex = 28;
            // 
            // Label43
            // 
            Label43.AutoSize = true;
            Label43.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label43.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label43.Location = new System.Drawing.Point(262, 15);
            Label43.Name = "Label43";
            Label43.Size = new System.Drawing.Size(15, 17);
            Label43.TabIndex = 103;
            Label43.Text = "*";
            // 
            // CmbArea
            // 
            CmbArea.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            CmbArea.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            CmbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmbArea.FormattingEnabled = true;
            CmbArea.Location = new System.Drawing.Point(96, 220);
            CmbArea.Name = "CmbArea";
            CmbArea.Size = new System.Drawing.Size(264, 24);
            CmbArea.TabIndex = 7;
            // 
            // Txtcity
            // 
            Txtcity.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtcity.Location = new System.Drawing.Point(96, 298);
            Txtcity.MaxLength = 35;
            Txtcity.Name = "Txtcity";
            Txtcity.Size = new System.Drawing.Size(264, 22);
            Txtcity.TabIndex = 10;
            Txtcity.Tag = "city";
            // 
            // Label26
            // 
            Label26.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            Label26.AutoSize = true;
            Label26.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label26.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label26.Location = new System.Drawing.Point(402, 384);
            Label26.Name = "Label26";
            Label26.Size = new System.Drawing.Size(61, 17);
            Label26.TabIndex = 65;
            Label26.Text = "Category";
            // 
            // TxtDistrict
            // 
            TxtDistrict.Font = new System.Drawing.Font("Arial", 9.75f);
            TxtDistrict.Location = new System.Drawing.Point(96, 272);
            TxtDistrict.MaxLength = 64;
            TxtDistrict.Name = "TxtDistrict";
            TxtDistrict.Size = new System.Drawing.Size(264, 22);
            TxtDistrict.TabIndex = 9;
            TxtDistrict.Tag = "district";
            // 
            // TxtTaluq
            // 
            TxtTaluq.Font = new System.Drawing.Font("Arial", 9.75f);
            TxtTaluq.Location = new System.Drawing.Point(96, 246);
            TxtTaluq.MaxLength = 64;
            TxtTaluq.Name = "TxtTaluq";
            TxtTaluq.Size = new System.Drawing.Size(264, 22);
            TxtTaluq.TabIndex = 8;
            TxtTaluq.Tag = "taluq";
            // 
            // Txtcolony
            // 
            Txtcolony.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtcolony.Location = new System.Drawing.Point(96, 112);
            Txtcolony.MaxLength = 64;
            Txtcolony.Name = "Txtcolony";
            Txtcolony.Size = new System.Drawing.Size(264, 22);
            Txtcolony.TabIndex = 5;
            Txtcolony.Tag = "surveyno";
            // 
            // DtpBirthday
            // 
            DtpBirthday.Location = new System.Drawing.Point(469, 137);
            DtpBirthday.Name = "DtpBirthday";
            DtpBirthday.Size = new System.Drawing.Size(137, 22);
            DtpBirthday.TabIndex = 20;
            // 
            // TxtSince
            // 
            TxtSince.Location = new System.Drawing.Point(677, 136);
            TxtSince.Name = "TxtSince";
            TxtSince.Size = new System.Drawing.Size(81, 22);
            TxtSince.TabIndex = 21;
            // 
            // TxtAge
            // 
            TxtAge.Location = new System.Drawing.Point(677, 112);
            TxtAge.Maximum = new decimal(new int[] { 9999, 0, 0, 0 });
            TxtAge.Name = "TxtAge";
            TxtAge.Size = new System.Drawing.Size(81, 22);
            TxtAge.TabIndex = 19;
            // 
            // Chkblacklist
            // 
            Chkblacklist.AutoSize = true;
            Chkblacklist.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Chkblacklist.Location = new System.Drawing.Point(468, 240);
            Chkblacklist.Name = "Chkblacklist";
            Chkblacklist.Size = new System.Drawing.Size(96, 21);
            Chkblacklist.TabIndex = 25;
            Chkblacklist.Text = "Black Listed";
            Chkblacklist.UseVisualStyleBackColor = true;
            // 
            // Label25
            // 
            Label25.AutoSize = true;
            Label25.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label25.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label25.Location = new System.Drawing.Point(429, 266);
            Label25.Name = "Label25";
            Label25.Size = new System.Drawing.Size(37, 17);
            Label25.TabIndex = 93;
            Label25.Text = "Note";
            // 
            // TxtNote
            // 
            TxtNote.Font = new System.Drawing.Font("Arial", 9.75f);
            TxtNote.Location = new System.Drawing.Point(468, 263);
            TxtNote.Multiline = true;
            TxtNote.Name = "TxtNote";
            TxtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            TxtNote.Size = new System.Drawing.Size(292, 82);
            TxtNote.TabIndex = 26;
            TxtNote.Tag = "anote";
            // 
            // TxtSpouse
            // 
            TxtSpouse.Font = new System.Drawing.Font("Arial", 9.75f);
            TxtSpouse.Location = new System.Drawing.Point(468, 212);
            TxtSpouse.Name = "TxtSpouse";
            TxtSpouse.Size = new System.Drawing.Size(292, 22);
            TxtSpouse.TabIndex = 24;
            TxtSpouse.Tag = "spouse";
            // 
            // Label23
            // 
            Label23.AutoSize = true;
            Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label23.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label23.Location = new System.Drawing.Point(415, 216);
            Label23.Name = "Label23";
            Label23.Size = new System.Drawing.Size(52, 17);
            Label23.TabIndex = 92;
            Label23.Text = "Spouse";
            // 
            // TxtMother
            // 
            TxtMother.Font = new System.Drawing.Font("Arial", 9.75f);
            TxtMother.Location = new System.Drawing.Point(468, 187);
            TxtMother.Name = "TxtMother";
            TxtMother.Size = new System.Drawing.Size(292, 22);
            TxtMother.TabIndex = 23;
            TxtMother.Tag = "mother";
            // 
            // Label24
            // 
            Label24.AutoSize = true;
            Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label24.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label24.Location = new System.Drawing.Point(413, 194);
            Label24.Name = "Label24";
            Label24.Size = new System.Drawing.Size(53, 17);
            Label24.TabIndex = 91;
            Label24.Text = "Mother";
            // 
            // Label22
            // 
            Label22.AutoSize = true;
            Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label22.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label22.Location = new System.Drawing.Point(612, 139);
            Label22.Name = "Label22";
            Label22.Size = new System.Drawing.Size(68, 17);
            Label22.TabIndex = 90;
            Label22.Text = "Stay Since";
            // 
            // Label21
            // 
            Label21.AutoSize = true;
            Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label21.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label21.Location = new System.Drawing.Point(399, 165);
            Label21.Name = "Label21";
            Label21.Size = new System.Drawing.Size(68, 17);
            Label21.TabIndex = 89;
            Label21.Text = "Residency";
            // 
            // CmbOwn
            // 
            CmbOwn.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            CmbOwn.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            CmbOwn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmbOwn.FormattingEnabled = true;
            CmbOwn.Items.AddRange(new object[] { "Own House", "Rented House", "Verified Own House", "Verified Rented House", "Wrong Address", "Not Declared" });
            CmbOwn.Location = new System.Drawing.Point(468, 162);
            CmbOwn.Name = "CmbOwn";
            CmbOwn.Size = new System.Drawing.Size(292, 24);
            CmbOwn.TabIndex = 22;
            // 
            // Label20
            // 
            Label20.AutoSize = true;
            Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label20.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label20.Location = new System.Drawing.Point(402, 139);
            Label20.Name = "Label20";
            Label20.Size = new System.Drawing.Size(65, 17);
            Label20.TabIndex = 88;
            Label20.Text = "BirthDate";
            // 
            // Label19
            // 
            Label19.AutoSize = true;
            Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label19.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label19.Location = new System.Drawing.Point(414, 114);
            Label19.Name = "Label19";
            Label19.Size = new System.Drawing.Size(52, 17);
            Label19.TabIndex = 87;
            Label19.Text = "Gender";
            // 
            // Label18
            // 
            Label18.AutoSize = true;
            Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label18.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label18.Location = new System.Drawing.Point(641, 116);
            Label18.Name = "Label18";
            Label18.Size = new System.Drawing.Size(30, 17);
            Label18.TabIndex = 86;
            Label18.Text = "Age";
            // 
            // Cmbgender
            // 
            Cmbgender.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            Cmbgender.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            Cmbgender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            Cmbgender.FormattingEnabled = true;
            Cmbgender.Items.AddRange(new object[] { "Male", "Female" });
            Cmbgender.Location = new System.Drawing.Point(468, 111);
            Cmbgender.Name = "Cmbgender";
            Cmbgender.Size = new System.Drawing.Size(138, 24);
            Cmbgender.TabIndex = 18;
            // 
            // Label17
            // 
            Label17.AutoSize = true;
            Label17.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label17.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label17.Location = new System.Drawing.Point(389, 41);
            Label17.Name = "Label17";
            Label17.Size = new System.Drawing.Size(77, 17);
            Label17.TabIndex = 85;
            Label17.Text = "Phone No.2";
            // 
            // Txtwork
            // 
            Txtwork.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtwork.Location = new System.Drawing.Point(468, 86);
            Txtwork.MaxLength = 64;
            Txtwork.Name = "Txtwork";
            Txtwork.Size = new System.Drawing.Size(292, 22);
            Txtwork.TabIndex = 17;
            Txtwork.Tag = "owork";
            // 
            // Label14
            // 
            Label14.AutoSize = true;
            Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label14.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label14.Location = new System.Drawing.Point(426, 89);
            Label14.Name = "Label14";
            Label14.Size = new System.Drawing.Size(40, 17);
            Label14.TabIndex = 84;
            Label14.Text = "Work";
            // 
            // Txtvehicle
            // 
            Txtvehicle.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtvehicle.Location = new System.Drawing.Point(468, 61);
            Txtvehicle.MaxLength = 64;
            Txtvehicle.Name = "Txtvehicle";
            Txtvehicle.Size = new System.Drawing.Size(292, 22);
            Txtvehicle.TabIndex = 16;
            Txtvehicle.Tag = "v_no";
            // 
            // Txtph2
            // 
            Txtph2.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtph2.Location = new System.Drawing.Point(468, 36);
            Txtph2.MaxLength = 35;
            Txtph2.Name = "Txtph2";
            Txtph2.Size = new System.Drawing.Size(200, 22);
            Txtph2.TabIndex = 15;
            Txtph2.Tag = "ph2";
            // 
            // Label15
            // 
            Label15.AutoSize = true;
            Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label15.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label15.Location = new System.Drawing.Point(411, 64);
            Label15.Name = "Label15";
            Label15.Size = new System.Drawing.Size(55, 17);
            Label15.TabIndex = 83;
            Label15.Text = "Vehicles";
            // 
            // Txtph1
            // 
            Txtph1.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtph1.Location = new System.Drawing.Point(468, 10);
            Txtph1.MaxLength = 35;
            Txtph1.Name = "Txtph1";
            Txtph1.Size = new System.Drawing.Size(200, 22);
            Txtph1.TabIndex = 14;
            Txtph1.Tag = "ph1";
            // 
            // Label16
            // 
            Label16.AutoSize = true;
            Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label16.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label16.Location = new System.Drawing.Point(389, 13);
            Label16.Name = "Label16";
            Label16.Size = new System.Drawing.Size(77, 17);
            Label16.TabIndex = 82;
            Label16.Text = "Phone No.1";
            // 
            // Cmbso
            // 
            Cmbso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            Cmbso.FormattingEnabled = true;
            Cmbso.Items.AddRange(new object[] { "S/O", "W/O", "D/O", "C/O" });
            Cmbso.Location = new System.Drawing.Point(29, 62);
            Cmbso.Name = "Cmbso";
            Cmbso.Size = new System.Drawing.Size(60, 24);
            Cmbso.TabIndex = 2;
            // 
            // Label13
            // 
            Label13.AutoSize = true;
            Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label13.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label13.Location = new System.Drawing.Point(54, 223);
            Label13.Name = "Label13";
            Label13.Size = new System.Drawing.Size(35, 17);
            Label13.TabIndex = 81;
            Label13.Text = "Area";
            // 
            // Label12
            // 
            Label12.AutoSize = true;
            Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label12.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label12.Location = new System.Drawing.Point(49, 249);
            Label12.Name = "Label12";
            Label12.Size = new System.Drawing.Size(40, 17);
            Label12.TabIndex = 80;
            Label12.Text = "Taluq";
            // 
            // Label11
            // 
            Label11.AutoSize = true;
            Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label11.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label11.Location = new System.Drawing.Point(39, 275);
            Label11.Name = "Label11";
            Label11.Size = new System.Drawing.Size(50, 17);
            Label11.TabIndex = 79;
            Label11.Text = "District";
            // 
            // Label10
            // 
            Label10.AutoSize = true;
            Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label10.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label10.Location = new System.Drawing.Point(59, 300);
            Label10.Name = "Label10";
            Label10.Size = new System.Drawing.Size(30, 17);
            Label10.TabIndex = 77;
            Label10.Text = "City";
            // 
            // Label9
            // 
            Label9.AutoSize = true;
            Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label9.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label9.Location = new System.Drawing.Point(50, 324);
            Label9.Name = "Label9";
            Label9.Size = new System.Drawing.Size(39, 17);
            Label9.TabIndex = 75;
            Label9.Text = "State";
            // 
            // Txtzipcode
            // 
            Txtzipcode.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtzipcode.Location = new System.Drawing.Point(96, 348);
            Txtzipcode.MaxLength = 35;
            Txtzipcode.Name = "Txtzipcode";
            Txtzipcode.Size = new System.Drawing.Size(264, 22);
            Txtzipcode.TabIndex = 12;
            Txtzipcode.Tag = "zipcode";
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label5.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label5.Location = new System.Drawing.Point(30, 349);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(59, 17);
            Label5.TabIndex = 72;
            Label5.Text = "Zip Code";
            // 
            // Txtaddress
            // 
            Txtaddress.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtaddress.Location = new System.Drawing.Point(96, 137);
            Txtaddress.MaxLength = 255;
            Txtaddress.Multiline = true;
            Txtaddress.Name = "Txtaddress";
            Txtaddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            Txtaddress.Size = new System.Drawing.Size(264, 82);
            Txtaddress.TabIndex = 6;
            Txtaddress.Tag = "address";
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label8.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label8.Location = new System.Drawing.Point(21, 162);
            Label8.Name = "Label8";
            Label8.Size = new System.Drawing.Size(68, 17);
            Label8.TabIndex = 68;
            Label8.Text = "LandMark";
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label7.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label7.Location = new System.Drawing.Point(40, 115);
            Label7.Name = "Label7";
            Label7.Size = new System.Drawing.Size(49, 17);
            Label7.TabIndex = 64;
            Label7.Text = "Colony";
            // 
            // Txthouseno
            // 
            Txthouseno.Font = new System.Drawing.Font("Arial", 9.75f);
            Txthouseno.Location = new System.Drawing.Point(96, 87);
            Txthouseno.MaxLength = 35;
            Txthouseno.Name = "Txthouseno";
            Txthouseno.Size = new System.Drawing.Size(264, 22);
            Txthouseno.TabIndex = 4;
            Txthouseno.Tag = "houseno";
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label6.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label6.Location = new System.Drawing.Point(19, 90);
            Label6.Name = "Label6";
            Label6.Size = new System.Drawing.Size(70, 17);
            Label6.TabIndex = 62;
            Label6.Text = "House No.";
            // 
            // Txtfather
            // 
            Txtfather.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtfather.Location = new System.Drawing.Point(96, 62);
            Txtfather.MaxLength = 40;
            Txtfather.Name = "Txtfather";
            Txtfather.Size = new System.Drawing.Size(264, 22);
            Txtfather.TabIndex = 3;
            Txtfather.Tag = "father";
            // 
            // Txtname
            // 
            Txtname.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtname.Location = new System.Drawing.Point(96, 37);
            Txtname.MaxLength = 40;
            Txtname.Name = "Txtname";
            Txtname.Size = new System.Drawing.Size(264, 22);
            Txtname.TabIndex = 1;
            Txtname.Tag = "aname";
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label4.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label4.Location = new System.Drawing.Point(47, 40);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(42, 17);
            Label4.TabIndex = 61;
            Label4.Text = "Name";
            // 
            // Txtmobile
            // 
            Txtmobile.Font = new System.Drawing.Font("Arial", 9.75f);
            Txtmobile.Location = new System.Drawing.Point(96, 10);
            Txtmobile.Name = "Txtmobile";
            Txtmobile.Size = new System.Drawing.Size(160, 22);
            Txtmobile.TabIndex = 0;
            Txtmobile.Tag = "mobile";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label3.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label3.Location = new System.Drawing.Point(16, 13);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(73, 17);
            Label3.TabIndex = 59;
            Label3.Text = "Mobile No.";
            // 
            // TabPage2
            // 
            TabPage2.Controls.Add(TxtIncome);
            TabPage2.Controls.Add(Label42);
            TabPage2.Controls.Add(TxtLocation);
            TabPage2.Controls.Add(Label41);
            TabPage2.Controls.Add(Txtgst);
            TabPage2.Controls.Add(Label39);
            TabPage2.Controls.Add(TxtRasan);
            TabPage2.Controls.Add(TxtVoter);
            TabPage2.Controls.Add(Label40);
            TabPage2.Controls.Add(Label37);
            TabPage2.Controls.Add(TxtDriving);
            TabPage2.Controls.Add(Txtintro);
            TabPage2.Controls.Add(Label38);
            TabPage2.Controls.Add(Label35);
            TabPage2.Controls.Add(Txtitno);
            TabPage2.Controls.Add(Txtemail);
            TabPage2.Controls.Add(Label36);
            TabPage2.Controls.Add(Label34);
            TabPage2.Controls.Add(Txtproperty);
            TabPage2.Controls.Add(Label33);
            TabPage2.Controls.Add(Txtvillage);
            TabPage2.Controls.Add(Label32);
            TabPage2.Controls.Add(Txtpvalue);
            TabPage2.Controls.Add(Label27);
            TabPage2.Controls.Add(Label28);
            TabPage2.Controls.Add(Txtifsc);
            TabPage2.Controls.Add(Label29);
            TabPage2.Controls.Add(Txtacno);
            TabPage2.Controls.Add(Txtbranch);
            TabPage2.Controls.Add(Label30);
            TabPage2.Controls.Add(Txtbankname);
            TabPage2.Controls.Add(Label31);
            TabPage2.Location = new System.Drawing.Point(4, 24);
            TabPage2.Name = "TabPage2";
            TabPage2.Padding = new System.Windows.Forms.Padding(3);
            TabPage2.Size = new System.Drawing.Size(776, 411);
            TabPage2.TabIndex = 1;
            TabPage2.Text = "Bank && Village";
            TabPage2.UseVisualStyleBackColor = true;
            // 
            // TxtIncome
            // 
            TxtIncome.Location = new System.Drawing.Point(114, 334);
            TxtIncome.Maximum = new decimal(new int[] { 1410065407, 2, 0, 0 });
            TxtIncome.Name = "TxtIncome";
            TxtIncome.Size = new System.Drawing.Size(271, 22);
            TxtIncome.TabIndex = 102;
            // 
            // Label42
            // 
            Label42.AutoSize = true;
            Label42.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label42.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label42.Location = new System.Drawing.Point(438, 210);
            Label42.Name = "Label42";
            Label42.Size = new System.Drawing.Size(59, 17);
            Label42.TabIndex = 101;
            Label42.Text = "Location";
            // 
            // TxtLocation
            // 
            TxtLocation.Location = new System.Drawing.Point(504, 207);
            TxtLocation.MaxLength = 40;
            TxtLocation.Multiline = true;
            TxtLocation.Name = "TxtLocation";
            TxtLocation.Size = new System.Drawing.Size(246, 118);
            TxtLocation.TabIndex = 100;
            TxtLocation.Tag = "location";
            // 
            // Label41
            // 
            Label41.AutoSize = true;
            Label41.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label41.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label41.Location = new System.Drawing.Point(446, 184);
            Label41.Name = "Label41";
            Label41.Size = new System.Drawing.Size(52, 17);
            Label41.TabIndex = 99;
            Label41.Text = "Gst No.";
            // 
            // Txtgst
            // 
            Txtgst.Location = new System.Drawing.Point(504, 181);
            Txtgst.Name = "Txtgst";
            Txtgst.Size = new System.Drawing.Size(246, 22);
            Txtgst.TabIndex = 98;
            // 
            // Label39
            // 
            Label39.AutoSize = true;
            Label39.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label39.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label39.Location = new System.Drawing.Point(400, 157);
            Label39.Name = "Label39";
            Label39.Size = new System.Drawing.Size(98, 17);
            Label39.TabIndex = 97;
            Label39.Text = "Rasan Card No.";
            // 
            // TxtRasan
            // 
            TxtRasan.Location = new System.Drawing.Point(504, 154);
            TxtRasan.Name = "TxtRasan";
            TxtRasan.Size = new System.Drawing.Size(246, 22);
            TxtRasan.TabIndex = 83;
            TxtRasan.Tag = "rasanno";
            // 
            // TxtVoter
            // 
            TxtVoter.Location = new System.Drawing.Point(504, 128);
            TxtVoter.Name = "TxtVoter";
            TxtVoter.Size = new System.Drawing.Size(246, 22);
            TxtVoter.TabIndex = 82;
            TxtVoter.Tag = "voter";
            // 
            // Label40
            // 
            Label40.AutoSize = true;
            Label40.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label40.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label40.Location = new System.Drawing.Point(403, 131);
            Label40.Name = "Label40";
            Label40.Size = new System.Drawing.Size(94, 17);
            Label40.TabIndex = 96;
            Label40.Text = "Voter Card No.";
            // 
            // Label37
            // 
            Label37.AutoSize = true;
            Label37.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label37.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label37.Location = new System.Drawing.Point(423, 105);
            Label37.Name = "Label37";
            Label37.Size = new System.Drawing.Size(74, 17);
            Label37.TabIndex = 95;
            Label37.Text = "Driving No.";
            // 
            // TxtDriving
            // 
            TxtDriving.Location = new System.Drawing.Point(504, 101);
            TxtDriving.Name = "TxtDriving";
            TxtDriving.Size = new System.Drawing.Size(246, 22);
            TxtDriving.TabIndex = 81;
            TxtDriving.Tag = "driving";
            // 
            // Txtintro
            // 
            Txtintro.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Txtintro.Location = new System.Drawing.Point(504, 75);
            Txtintro.Name = "Txtintro";
            Txtintro.Size = new System.Drawing.Size(246, 22);
            Txtintro.TabIndex = 80;
            Txtintro.Tag = "intro";
            // 
            // Label38
            // 
            Label38.AutoSize = true;
            Label38.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label38.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label38.Location = new System.Drawing.Point(459, 78);
            Label38.Name = "Label38";
            Label38.Size = new System.Drawing.Size(38, 17);
            Label38.TabIndex = 94;
            Label38.Text = "Intro";
            // 
            // Label35
            // 
            Label35.AutoSize = true;
            Label35.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label35.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label35.Location = new System.Drawing.Point(414, 54);
            Label35.Name = "Label35";
            Label35.Size = new System.Drawing.Size(84, 17);
            Label35.TabIndex = 93;
            Label35.Text = "Pan Card No.";
            // 
            // Txtitno
            // 
            Txtitno.Location = new System.Drawing.Point(504, 50);
            Txtitno.Name = "Txtitno";
            Txtitno.Size = new System.Drawing.Size(246, 22);
            Txtitno.TabIndex = 79;
            Txtitno.Tag = "itno";
            // 
            // Txtemail
            // 
            Txtemail.Location = new System.Drawing.Point(504, 24);
            Txtemail.Name = "Txtemail";
            Txtemail.Size = new System.Drawing.Size(246, 22);
            Txtemail.TabIndex = 78;
            Txtemail.Tag = "email";
            // 
            // Label36
            // 
            Label36.AutoSize = true;
            Label36.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label36.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label36.Location = new System.Drawing.Point(458, 30);
            Label36.Name = "Label36";
            Label36.Size = new System.Drawing.Size(39, 17);
            Label36.TabIndex = 92;
            Label36.Text = "Email";
            // 
            // Label34
            // 
            Label34.AutoSize = true;
            Label34.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label34.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label34.Location = new System.Drawing.Point(10, 334);
            Label34.Name = "Label34";
            Label34.Size = new System.Drawing.Size(98, 17);
            Label34.TabIndex = 91;
            Label34.Text = "Montly Income";
            // 
            // Txtproperty
            // 
            Txtproperty.Location = new System.Drawing.Point(114, 125);
            Txtproperty.Name = "Txtproperty";
            Txtproperty.Size = new System.Drawing.Size(55, 22);
            Txtproperty.TabIndex = 74;
            Txtproperty.Tag = "properties";
            // 
            // Label33
            // 
            Label33.AutoSize = true;
            Label33.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label33.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label33.Location = new System.Drawing.Point(39, 128);
            Label33.Name = "Label33";
            Label33.Size = new System.Drawing.Size(69, 17);
            Label33.TabIndex = 90;
            Label33.Text = "Properties";
            // 
            // Txtvillage
            // 
            Txtvillage.Location = new System.Drawing.Point(114, 150);
            Txtvillage.MaxLength = 256;
            Txtvillage.Multiline = true;
            Txtvillage.Name = "Txtvillage";
            Txtvillage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            Txtvillage.Size = new System.Drawing.Size(271, 175);
            Txtvillage.TabIndex = 76;
            Txtvillage.Tag = "village";
            // 
            // Label32
            // 
            Label32.AutoSize = true;
            Label32.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label32.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label32.Location = new System.Drawing.Point(11, 164);
            Label32.Name = "Label32";
            Label32.Size = new System.Drawing.Size(97, 17);
            Label32.TabIndex = 89;
            Label32.Text = "Village Address";
            // 
            // Txtpvalue
            // 
            Txtpvalue.Location = new System.Drawing.Point(285, 125);
            Txtpvalue.Name = "Txtpvalue";
            Txtpvalue.Size = new System.Drawing.Size(100, 22);
            Txtpvalue.TabIndex = 75;
            Txtpvalue.Tag = "pvalue";
            // 
            // Label27
            // 
            Label27.AutoSize = true;
            Label27.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label27.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label27.Location = new System.Drawing.Point(175, 128);
            Label27.Name = "Label27";
            Label27.Size = new System.Drawing.Size(104, 17);
            Label27.TabIndex = 88;
            Label27.Text = "Properties Value";
            // 
            // Label28
            // 
            Label28.AutoSize = true;
            Label28.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label28.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label28.Location = new System.Drawing.Point(58, 53);
            Label28.Name = "Label28";
            Label28.Size = new System.Drawing.Size(50, 17);
            Label28.TabIndex = 87;
            Label28.Text = "Branch";
            // 
            // Txtifsc
            // 
            Txtifsc.Location = new System.Drawing.Point(114, 100);
            Txtifsc.Name = "Txtifsc";
            Txtifsc.Size = new System.Drawing.Size(271, 22);
            Txtifsc.TabIndex = 73;
            Txtifsc.Tag = "ifsc";
            // 
            // Label29
            // 
            Label29.AutoSize = true;
            Label29.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label29.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label29.Location = new System.Drawing.Point(43, 103);
            Label29.Name = "Label29";
            Label29.Size = new System.Drawing.Size(65, 17);
            Label29.TabIndex = 86;
            Label29.Text = "IFSC Code";
            // 
            // Txtacno
            // 
            Txtacno.Location = new System.Drawing.Point(114, 75);
            Txtacno.Name = "Txtacno";
            Txtacno.Size = new System.Drawing.Size(271, 22);
            Txtacno.TabIndex = 72;
            Txtacno.Tag = "bankno";
            // 
            // Txtbranch
            // 
            Txtbranch.Location = new System.Drawing.Point(114, 50);
            Txtbranch.Name = "Txtbranch";
            Txtbranch.Size = new System.Drawing.Size(200, 22);
            Txtbranch.TabIndex = 71;
            Txtbranch.Tag = "bankbranch";
            // 
            // Label30
            // 
            Label30.AutoSize = true;
            Label30.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label30.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label30.Location = new System.Drawing.Point(27, 80);
            Label30.Name = "Label30";
            Label30.Size = new System.Drawing.Size(81, 17);
            Label30.TabIndex = 85;
            Label30.Text = "Account No.";
            // 
            // Txtbankname
            // 
            Txtbankname.Location = new System.Drawing.Point(114, 24);
            Txtbankname.Name = "Txtbankname";
            Txtbankname.Size = new System.Drawing.Size(200, 22);
            Txtbankname.TabIndex = 70;
            Txtbankname.Tag = "bankname";
            // 
            // Label31
            // 
            Label31.AutoSize = true;
            Label31.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label31.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label31.Location = new System.Drawing.Point(33, 27);
            Label31.Name = "Label31";
            Label31.Size = new System.Drawing.Size(75, 17);
            Label31.TabIndex = 84;
            Label31.Text = "Bank Name";
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(LblCount);
            TabPage4.Controls.Add(Panel1);
            TabPage4.Location = new System.Drawing.Point(4, 24);
            TabPage4.Name = "TabPage4";
            TabPage4.Padding = new System.Windows.Forms.Padding(3);
            TabPage4.Size = new System.Drawing.Size(776, 411);
            TabPage4.TabIndex = 3;
            TabPage4.Text = "Other Vehicle";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // LblCount
            // 
            LblCount.AutoSize = true;
            LblCount.Font = new System.Drawing.Font("Segoe UI", 9.0f, System.Drawing.FontStyle.Bold);
            LblCount.Location = new System.Drawing.Point(6, 17);
            LblCount.Name = "LblCount";
            LblCount.Size = new System.Drawing.Size(46, 15);
            LblCount.TabIndex = 1;
            LblCount.Text = "Count :";
            // 
            // Panel1
            // 
            Panel1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            Panel1.Location = new System.Drawing.Point(6, 45);
            Panel1.Name = "Panel1";
            Panel1.Size = new System.Drawing.Size(764, 347);
            Panel1.TabIndex = 0;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(Button2);
            TabPage3.Controls.Add(WebView21);
            TabPage3.Location = new System.Drawing.Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Padding = new System.Windows.Forms.Padding(3);
            TabPage3.Size = new System.Drawing.Size(776, 413);
            TabPage3.TabIndex = 2;
            TabPage3.Text = "Syletor Cibil";
            TabPage3.UseVisualStyleBackColor = true;
            // 
            // Button2
            // 
            Button2.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            Button2.Location = new System.Drawing.Point(676, 6);
            Button2.Name = "Button2";
            Button2.Size = new System.Drawing.Size(94, 30);
            Button2.TabIndex = 1;
            Button2.Text = "Refresh";
            Button2.UseVisualStyleBackColor = true;
            // 
            // WebView21
            // 
            WebView21.AllowExternalDrop = true;
            WebView21.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            WebView21.CreationProperties = null;
            WebView21.DefaultBackgroundColor = System.Drawing.Color.White;
            WebView21.Location = new System.Drawing.Point(6, 42);
            WebView21.Name = "WebView21";
            WebView21.Size = new System.Drawing.Size(764, 358);
            WebView21.TabIndex = 0;
            WebView21.ZoomFactor = 1.0;
            // 
            // TabPage5
            // 
            TabPage5.Controls.Add(Button3);
            TabPage5.Controls.Add(WebView22);
            TabPage5.Location = new System.Drawing.Point(4, 24);
            TabPage5.Name = "TabPage5";
            TabPage5.Padding = new System.Windows.Forms.Padding(3);
            TabPage5.Size = new System.Drawing.Size(776, 411);
            TabPage5.TabIndex = 4;
            TabPage5.Text = "Map";
            TabPage5.UseVisualStyleBackColor = true;
            // 
            // Button3
            // 
            Button3.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            Button3.Location = new System.Drawing.Point(676, 6);
            Button3.Name = "Button3";
            Button3.Size = new System.Drawing.Size(94, 30);
            Button3.TabIndex = 2;
            Button3.Text = "Refresh";
            Button3.UseVisualStyleBackColor = true;
            // 
            // WebView22
            // 
            WebView22.AllowExternalDrop = true;
            WebView22.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            WebView22.CreationProperties = null;
            WebView22.DefaultBackgroundColor = System.Drawing.Color.White;
            WebView22.Location = new System.Drawing.Point(6, 37);
            WebView22.Name = "WebView22";
            WebView22.Size = new System.Drawing.Size(764, 336);
            WebView22.TabIndex = 1;
            WebView22.ZoomFactor = 1.0;
            // 
            // TabPage6
            // 
            TabPage6.Controls.Add(BtnAadhar);
            TabPage6.Controls.Add(PictureBoxVoter);
            TabPage6.Controls.Add(PictureBoxPancard);
            TabPage6.Controls.Add(PictureBoxAaadhar);
            TabPage6.Location = new System.Drawing.Point(4, 24);
            TabPage6.Name = "TabPage6";
            TabPage6.Padding = new System.Windows.Forms.Padding(3);
            TabPage6.Size = new System.Drawing.Size(776, 411);
            TabPage6.TabIndex = 5;
            TabPage6.Text = "Gallary";
            TabPage6.UseVisualStyleBackColor = true;
            // 
            // BtnAadhar
            // 
            BtnAadhar.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            BtnAadhar.Font = new System.Drawing.Font("Segoe UI", 8.0f, System.Drawing.FontStyle.Bold);
            BtnAadhar.ForeColor = System.Drawing.Color.Red;
            BtnAadhar.IconChar = FontAwesome.Sharp.IconChar.FilePdf;
            BtnAadhar.IconColor = System.Drawing.Color.Red;
            BtnAadhar.IconFont = FontAwesome.Sharp.IconFont.Regular;
            BtnAadhar.Location = new System.Drawing.Point(25, 299);
            BtnAadhar.Name = "BtnAadhar";
            BtnAadhar.Size = new System.Drawing.Size(113, 95);
            BtnAadhar.TabIndex = 147;
            BtnAadhar.Text = "Aadhar";
            BtnAadhar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            BtnAadhar.UseVisualStyleBackColor = false;
            // 
            // PictureBoxVoter
            // 
            PictureBoxVoter.Location = new System.Drawing.Point(526, 21);
            PictureBoxVoter.Name = "PictureBoxVoter";
            PictureBoxVoter.Size = new System.Drawing.Size(244, 254);
            PictureBoxVoter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            PictureBoxVoter.TabIndex = 2;
            PictureBoxVoter.TabStop = false;
            // 
            // PictureBoxPancard
            // 
            PictureBoxPancard.Location = new System.Drawing.Point(276, 21);
            PictureBoxPancard.Name = "PictureBoxPancard";
            PictureBoxPancard.Size = new System.Drawing.Size(244, 254);
            PictureBoxPancard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            PictureBoxPancard.TabIndex = 1;
            PictureBoxPancard.TabStop = false;
            // 
            // PictureBoxAaadhar
            // 
            PictureBoxAaadhar.Location = new System.Drawing.Point(25, 21);
            PictureBoxAaadhar.Name = "PictureBoxAaadhar";
            PictureBoxAaadhar.Size = new System.Drawing.Size(244, 254);
            PictureBoxAaadhar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            PictureBoxAaadhar.TabIndex = 0;
            PictureBoxAaadhar.TabStop = false;
            // 
            // LblUser
            // 
            LblUser.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            LblUser.AutoSize = true;
            LblUser.Font = new System.Drawing.Font("Calibri", 11.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            LblUser.Location = new System.Drawing.Point(484, 590);
            LblUser.Name = "LblUser";
            LblUser.Size = new System.Drawing.Size(44, 18);
            LblUser.TabIndex = 66;
            LblUser.Text = "User :";
            // 
            // ImgPerson
            // 
            ImgPerson.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            ImgPerson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            ImgPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            ImgPerson.Location = new System.Drawing.Point(12, 506);
            ImgPerson.Name = "ImgPerson";
            ImgPerson.Size = new System.Drawing.Size(113, 127);
            ImgPerson.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            ImgPerson.TabIndex = 64;
            ImgPerson.TabStop = false;
            // 
            // BtnDelete
            // 
            BtnDelete.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            BtnDelete.Enabled = false;
            BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            BtnDelete.Font = new System.Drawing.Font("Microsoft Sans Serif", 11.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            BtnDelete.Location = new System.Drawing.Point(686, 506);
            BtnDelete.Name = "BtnDelete";
            BtnDelete.Size = new System.Drawing.Size(90, 45);
            BtnDelete.TabIndex = 5;
            BtnDelete.Text = "Delete";
            BtnDelete.UseVisualStyleBackColor = true;
            // 
            // BtnSave
            // 
            BtnSave.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            BtnSave.Font = new System.Drawing.Font("Microsoft Sans Serif", 11.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            BtnSave.Location = new System.Drawing.Point(485, 506);
            BtnSave.Name = "BtnSave";
            BtnSave.Size = new System.Drawing.Size(90, 45);
            BtnSave.TabIndex = 3;
            BtnSave.Text = "&Save";
            BtnSave.UseVisualStyleBackColor = true;
            // 
            // LblEdited
            // 
            LblEdited.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            LblEdited.AutoSize = true;
            LblEdited.Font = new System.Drawing.Font("Calibri", 11.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            LblEdited.Location = new System.Drawing.Point(484, 608);
            LblEdited.Name = "LblEdited";
            LblEdited.Size = new System.Drawing.Size(55, 18);
            LblEdited.TabIndex = 104;
            LblEdited.Text = "Edited :";
            // 
            // BtnExit
            // 
            BtnExit.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            BtnExit.Font = new System.Drawing.Font("Microsoft Sans Serif", 11.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            BtnExit.Location = new System.Drawing.Point(585, 506);
            BtnExit.Name = "BtnExit";
            BtnExit.Size = new System.Drawing.Size(90, 45);
            BtnExit.TabIndex = 4;
            BtnExit.Text = "E&xit";
            BtnExit.UseVisualStyleBackColor = true;
            // 
            // Button1
            // 
            Button1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            Button1.Location = new System.Drawing.Point(686, 557);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(90, 37);
            Button1.TabIndex = 6;
            Button1.Text = "Print";
            Button1.UseVisualStyleBackColor = true;
            // 
            // Label44
            // 
            Label44.AutoSize = true;
            Label44.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label44.Font = new System.Drawing.Font("Calibri", 8.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label44.ForeColor = System.Drawing.Color.Red;
            Label44.Location = new System.Drawing.Point(429, 19);
            Label44.Name = "Label44";
            Label44.Size = new System.Drawing.Size(12, 13);
            Label44.TabIndex = 142;
            Label44.Text = "*";
            // 
            // ImgSignature
            // 
            ImgSignature.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            ImgSignature.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            ImgSignature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            ImgSignature.Location = new System.Drawing.Point(131, 506);
            ImgSignature.Name = "ImgSignature";
            ImgSignature.Size = new System.Drawing.Size(113, 127);
            ImgSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            ImgSignature.TabIndex = 143;
            ImgSignature.TabStop = false;
            // 
            // ImgProof
            // 
            ImgProof.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            ImgProof.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            ImgProof.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            ImgProof.Location = new System.Drawing.Point(250, 506);
            ImgProof.Name = "ImgProof";
            ImgProof.Size = new System.Drawing.Size(113, 127);
            ImgProof.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            ImgProof.TabIndex = 144;
            ImgProof.TabStop = false;
            // 
            // Label46
            // 
            Label46.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            Label46.AutoSize = true;
            Label46.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label46.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label46.Location = new System.Drawing.Point(46, 486);
            Label46.Name = "Label46";
            Label46.Size = new System.Drawing.Size(44, 17);
            Label46.TabIndex = 107;
            Label46.Text = "Photo";
            // 
            // LblSignature
            // 
            LblSignature.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            LblSignature.AutoSize = true;
            LblSignature.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            LblSignature.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            LblSignature.Location = new System.Drawing.Point(160, 486);
            LblSignature.Name = "LblSignature";
            LblSignature.Size = new System.Drawing.Size(65, 17);
            LblSignature.TabIndex = 145;
            LblSignature.Text = "Signature";
            // 
            // Label48
            // 
            Label48.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            Label48.AutoSize = true;
            Label48.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Label48.Font = new System.Drawing.Font("Calibri", 10.0f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label48.Location = new System.Drawing.Point(262, 486);
            Label48.Name = "Label48";
            Label48.Size = new System.Drawing.Size(91, 17);
            Label48.TabIndex = 146;
            Label48.Text = "Address Proof";
            // 
            // Address
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(800, 645);
            Controls.Add(ImgProof);
            Controls.Add(ImgSignature);
            Controls.Add(Label44);
            Controls.Add(Button1);
            Controls.Add(BtnExit);
            Controls.Add(LblEdited);
            Controls.Add(BtnDelete);
            Controls.Add(BtnSave);
            Controls.Add(LblUser);
            Controls.Add(ImgPerson);
            Controls.Add(TabControl1);
            Controls.Add(TxtUniqueid);
            Controls.Add(Label2);
            Controls.Add(TxtID);
            Controls.Add(Label1);
            Controls.Add(Label46);
            Controls.Add(LblSignature);
            Controls.Add(Label48);
            Font = new System.Drawing.Font("Segoe UI", 8.0f);
            Name = "Address";
            Text = "Address Creation";
            TabControl1.ResumeLayout(false);
            TabPage1.ResumeLayout(false);
            TabPage1.PerformLayout();
            TxtSince.EndInit();
            TxtAge.EndInit();
            TabPage2.ResumeLayout(false);
            TabPage2.PerformLayout();
            TxtIncome.EndInit();
            TabPage4.ResumeLayout(false);
            TabPage4.PerformLayout();
            TabPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)WebView21).EndInit();
            TabPage5.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)WebView22).EndInit();
            TabPage6.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)PictureBoxVoter).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBoxPancard).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBoxAaadhar).EndInit();
            ((System.ComponentModel.ISupportInitialize)ImgPerson).EndInit();
            ((System.ComponentModel.ISupportInitialize)ImgSignature).EndInit();
            ((System.ComponentModel.ISupportInitialize)ImgProof).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
