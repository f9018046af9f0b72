namespace DaldeTo
{
    public partial class EmiReceive : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label Label1;
        private System.Windows.Forms.Label LblAcname;
        private System.Windows.Forms.Label Label2;
        private System.Windows.Forms.DateTimePicker DtpVdate;
        private System.Windows.Forms.Label Label3;
        private System.Windows.Forms.ComboBox CmbMode;
        private System.Windows.Forms.Label Label4;
        private System.Windows.Forms.NumericUpDown TxtAmount;
        private System.Windows.Forms.Label Label5;
        private System.Windows.Forms.NumericUpDown TxtDueint;
        private System.Windows.Forms.Label Label6;
        private System.Windows.Forms.TextBox TxtChqno;
        private System.Windows.Forms.Label Label7;
        private System.Windows.Forms.TextBox TxtNote;
        private System.Windows.Forms.Button BtnSave;
        private System.Windows.Forms.Button BtnExit;

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Label1 = new System.Windows.Forms.Label();
            LblAcname = new System.Windows.Forms.Label();
            Label2 = new System.Windows.Forms.Label();
            DtpVdate = new System.Windows.Forms.DateTimePicker();
            Label3 = new System.Windows.Forms.Label();
            CmbMode = new System.Windows.Forms.ComboBox();
            Label4 = new System.Windows.Forms.Label();
            TxtAmount = new System.Windows.Forms.NumericUpDown();
            Label5 = new System.Windows.Forms.Label();
            TxtDueint = new System.Windows.Forms.NumericUpDown();
            Label6 = new System.Windows.Forms.Label();
            TxtChqno = new System.Windows.Forms.TextBox();
            Label7 = new System.Windows.Forms.Label();
            TxtNote = new System.Windows.Forms.TextBox();
            BtnSave = new System.Windows.Forms.Button();
            BtnExit = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)TxtAmount).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TxtDueint).BeginInit();
            SuspendLayout();
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 18);
            Label1.Name = "Label1";
            Label1.Text = "Account";
            // 
            // LblAcname
            // 
            LblAcname.AutoSize = true;
            LblAcname.Location = new System.Drawing.Point(130, 18);
            LblAcname.Name = "LblAcname";
            LblAcname.Text = "";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(12, 48);
            Label2.Name = "Label2";
            Label2.Text = "Date";
            // 
            // DtpVdate
            // 
            DtpVdate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            DtpVdate.Location = new System.Drawing.Point(130, 45);
            DtpVdate.Name = "DtpVdate";
            DtpVdate.Size = new System.Drawing.Size(130, 23);
            DtpVdate.TabIndex = 0;
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(12, 78);
            Label3.Name = "Label3";
            Label3.Text = "Mode";
            // 
            // CmbMode
            // 
            CmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            CmbMode.Location = new System.Drawing.Point(130, 75);
            CmbMode.Name = "CmbMode";
            CmbMode.Size = new System.Drawing.Size(220, 23);
            CmbMode.TabIndex = 1;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(12, 108);
            Label4.Name = "Label4";
            Label4.Text = "EMI Amount";
            // 
            // TxtAmount
            // 
            TxtAmount.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtAmount.ThousandsSeparator = true;
            TxtAmount.Location = new System.Drawing.Point(130, 105);
            TxtAmount.Name = "TxtAmount";
            TxtAmount.Size = new System.Drawing.Size(130, 23);
            TxtAmount.TabIndex = 2;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(12, 138);
            Label5.Name = "Label5";
            Label5.Text = "Due Interest";
            // 
            // TxtDueint
            // 
            TxtDueint.Maximum = new decimal(new int[] { 1000000000, 0, 0, 0 });
            TxtDueint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            TxtDueint.ThousandsSeparator = true;
            TxtDueint.Location = new System.Drawing.Point(130, 135);
            TxtDueint.Name = "TxtDueint";
            TxtDueint.Size = new System.Drawing.Size(130, 23);
            TxtDueint.TabIndex = 3;
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new System.Drawing.Point(12, 168);
            Label6.Name = "Label6";
            Label6.Text = "Cheque No.";
            // 
            // TxtChqno
            // 
            TxtChqno.Location = new System.Drawing.Point(130, 165);
            TxtChqno.Name = "TxtChqno";
            TxtChqno.Size = new System.Drawing.Size(220, 23);
            TxtChqno.TabIndex = 4;
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Location = new System.Drawing.Point(12, 198);
            Label7.Name = "Label7";
            Label7.Text = "Note";
            // 
            // TxtNote
            // 
            TxtNote.Location = new System.Drawing.Point(130, 195);
            TxtNote.Name = "TxtNote";
            TxtNote.Size = new System.Drawing.Size(220, 23);
            TxtNote.TabIndex = 5;
            // 
            // BtnSave
            // 
            BtnSave.Location = new System.Drawing.Point(130, 230);
            BtnSave.Name = "BtnSave";
            BtnSave.Size = new System.Drawing.Size(105, 32);
            BtnSave.TabIndex = 6;
            BtnSave.Text = "&Save";
            BtnSave.UseVisualStyleBackColor = true;
            // 
            // BtnExit
            // 
            BtnExit.Location = new System.Drawing.Point(245, 230);
            BtnExit.Name = "BtnExit";
            BtnExit.Size = new System.Drawing.Size(105, 32);
            BtnExit.TabIndex = 7;
            BtnExit.Text = "E&xit";
            BtnExit.UseVisualStyleBackColor = true;
            // 
            // EmiReceive
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(7.0f, 15.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(370, 270);
            Controls.Add(Label1);
            Controls.Add(LblAcname);
            Controls.Add(Label2);
            Controls.Add(DtpVdate);
            Controls.Add(Label3);
            Controls.Add(CmbMode);
            Controls.Add(Label4);
            Controls.Add(TxtAmount);
            Controls.Add(Label5);
            Controls.Add(TxtDueint);
            Controls.Add(Label6);
            Controls.Add(TxtChqno);
            Controls.Add(Label7);
            Controls.Add(TxtNote);
            Controls.Add(BtnSave);
            Controls.Add(BtnExit);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "EmiReceive";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            Text = "EMI Receipt";
            ((System.ComponentModel.ISupportInitialize)TxtDueint).EndInit();
            ((System.ComponentModel.ISupportInitialize)TxtAmount).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
