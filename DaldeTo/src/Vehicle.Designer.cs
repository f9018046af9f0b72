namespace DaldeTo
{
    public partial class Vehicle : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.TextBox TxtVehicle_no;
        internal System.Windows.Forms.TextBox txtsno;
        private System.Windows.Forms.Label Label2;
        private System.Windows.Forms.ComboBox CmbOwner;
        private System.Windows.Forms.Label Label3;
        private System.Windows.Forms.TextBox TxtEngine;
        private System.Windows.Forms.Label Label4;
        private System.Windows.Forms.TextBox TxtChassis;
        private System.Windows.Forms.Label Label5;
        private System.Windows.Forms.TextBox TxtModel;
        private System.Windows.Forms.Button BtnSave;
        private System.Windows.Forms.Button BtnExit;

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Label1 = new System.Windows.Forms.Label();
            TxtVehicle_no = new System.Windows.Forms.TextBox();
            txtsno = new System.Windows.Forms.TextBox();
            Label2 = new System.Windows.Forms.Label();
            CmbOwner = new System.Windows.Forms.ComboBox();
            Label3 = new System.Windows.Forms.Label();
            TxtEngine = new System.Windows.Forms.TextBox();
            Label4 = new System.Windows.Forms.Label();
            TxtChassis = new System.Windows.Forms.TextBox();
            Label5 = new System.Windows.Forms.Label();
            TxtModel = new System.Windows.Forms.TextBox();
            BtnSave = new System.Windows.Forms.Button();
            BtnExit = new System.Windows.Forms.Button();
            SuspendLayout();
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 18);
            Label1.Name = "Label1";
            Label1.Text = "Vehicle No.";
            // 
            // TxtVehicle_no
            // 
            TxtVehicle_no.Location = new System.Drawing.Point(130, 15);
            TxtVehicle_no.Name = "TxtVehicle_no";
            TxtVehicle_no.Size = new System.Drawing.Size(220, 23);
            TxtVehicle_no.TabIndex = 0;
            // 
            // txtsno
            // 
            txtsno.Location = new System.Drawing.Point(130, 15);
            txtsno.Name = "txtsno";
            txtsno.Size = new System.Drawing.Size(60, 23);
            txtsno.TabIndex = 1;
            txtsno.Visible = false;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(12, 48);
            Label2.Name = "Label2";
            Label2.Text = "Owner";
            // 
            // CmbOwner
            // 
            CmbOwner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmbOwner.Location = new System.Drawing.Point(130, 45);
            CmbOwner.Name = "CmbOwner";
            CmbOwner.Size = new System.Drawing.Size(220, 23);
            CmbOwner.TabIndex = 2;
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(12, 78);
            Label3.Name = "Label3";
            Label3.Text = "Engine No.";
            // 
            // TxtEngine
            // 
            TxtEngine.Location = new System.Drawing.Point(130, 75);
            TxtEngine.Name = "TxtEngine";
            TxtEngine.Size = new System.Drawing.Size(220, 23);
            TxtEngine.TabIndex = 3;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(12, 108);
            Label4.Name = "Label4";
            Label4.Text = "Chassis No.";
            // 
            // TxtChassis
            // 
            TxtChassis.Location = new System.Drawing.Point(130, 105);
            TxtChassis.Name = "TxtChassis";
            TxtChassis.Size = new System.Drawing.Size(220, 23);
            TxtChassis.TabIndex = 4;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(12, 138);
            Label5.Name = "Label5";
            Label5.Text = "Model";
            // 
            // TxtModel
            // 
            TxtModel.Location = new System.Drawing.Point(130, 135);
            TxtModel.Name = "TxtModel";
            TxtModel.Size = new System.Drawing.Size(220, 23);
            TxtModel.TabIndex = 5;
            // 
            // BtnSave
            // 
            BtnSave.Location = new System.Drawing.Point(130, 170);
            BtnSave.Name = "BtnSave";
            BtnSave.Size = new System.Drawing.Size(105, 32);
            BtnSave.TabIndex = 6;
            BtnSave.Text = "&Save";
            BtnSave.UseVisualStyleBackColor = true;
            // 
            // BtnExit
            // 
            BtnExit.Location = new System.Drawing.Point(245, 170);
            BtnExit.Name = "BtnExit";
            BtnExit.Size = new System.Drawing.Size(105, 32);
            BtnExit.TabIndex = 7;
            BtnExit.Text = "E&xit";
            BtnExit.UseVisualStyleBackColor = true;
            // 
            // Vehicle
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(7.0f, 15.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(370, 210);
            Controls.Add(Label1);
            Controls.Add(TxtVehicle_no);
            Controls.Add(txtsno);
            Controls.Add(Label2);
            Controls.Add(CmbOwner);
            Controls.Add(Label3);
            Controls.Add(TxtEngine);
            Controls.Add(Label4);
            Controls.Add(TxtChassis);
            Controls.Add(Label5);
            Controls.Add(TxtModel);
            Controls.Add(BtnSave);
            Controls.Add(BtnExit);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "Vehicle";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            Text = "Vehicle";
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
