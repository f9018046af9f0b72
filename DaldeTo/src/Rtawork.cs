/*
 * Edits one row of WTASK in a two-column dialog built by RspData. The constructor first builds the
 * fields, then looks up the given id: a found row fills the fields and sets Id and the vehicle
 * from the row, while no row leaves Id null and keeps the vehicle passed in. Save inserts a row
 * with a new id when Id is empty and updates the found row otherwise, then answers OK.
 */
using System;
using System.Data;
using System.Windows.Forms;
using LorveVio;
using LorveVio.CustomFunction;

namespace DaldeTo
{
    /// <summary>An RTA task of a vehicle (table WTASK); an id with no row makes a new task.</summary>
    public class Rtawork : Form
    {
        internal DateTimePicker DtpDate;
        internal TextBox TxtTitle;
        internal TextBox TxtName;
        internal TextBox TxtTask;
        internal TextBox TxtNote;
        internal NumericUpDown TxtAmount;
        internal TextBox TxtStatus;
        internal CheckBox ChkClose;
        internal Button BtnSave;
        private readonly string Id;
        private readonly string VehicleId;

        public Rtawork(string id, string vehicleId)
        {
            InitializeComponent();
            VehicleId = vehicleId;
            // A null id is sent as an empty string so the parameter has a value; Id is only set
            // inside this loop, so it stays null unless a row comes back.
            foreach (DataRow row in RspData.Rows("SELECT * FROM WTASK WHERE id = @id", "@id", id ?? "").Rows)
            {
                Id = id;
                VehicleId = row["vehicle"].ToString();
                DtpDate.Value = Convert.ToDateTime(row["tdate"]);
                TxtTitle.Text = row["Title"].ToString();
                TxtName.Text = row["aname"].ToString();
                TxtTask.Text = row["wtask"].ToString();
                TxtNote.Text = row["tnote"].ToString();
                // A null Pamount shows as 0.
                TxtAmount.Value = Convert.ToDecimal(row["Pamount"] == DBNull.Value ? 0 : row["Pamount"]);
                TxtStatus.Text = row["fstatus"].ToString();
                // A null fclose counts as not closed.
                ChkClose.Checked = row["fclose"] != DBNull.Value && Convert.ToBoolean(row["fclose"]);
            }
        }

        private void InitializeComponent()
        {
            BtnSave = new Button();
            var layout = RspData.Dialog(this, "RTA Work", BtnSave);
            DtpDate = RspData.Field(layout, "Date", new DateTimePicker { Format = DateTimePickerFormat.Short });
            TxtTitle = RspData.Field(layout, "Title", new TextBox { MaxLength = 40 });
            TxtName = RspData.Field(layout, "Name", new TextBox { MaxLength = 32 });
            TxtTask = RspData.Field(layout, "Work", new TextBox { MaxLength = 255 });
            TxtNote = RspData.Field(layout, "Note", new TextBox { MaxLength = 255 });
            TxtAmount = RspData.Field(layout, "Amount", RspData.Amount());
            TxtStatus = RspData.Field(layout, "Status", new TextBox { Text = "NONE" });
            ChkClose = RspData.Field(layout, "Closed", new CheckBox());
            BtnSave.Click += BtnSave_Click;
        }

        private void BtnSave_Click(object sender, EventArgs e)
        {
            // The update leaves the vehicle of an existing task as it is; @vehicle is still sent
            // but only the insert uses it.
            string sql = string.IsNullOrEmpty(Id)
                ? "INSERT INTO WTASK (id, Title, vehicle, aname, tdate, wtask, tnote, Pamount, fstatus, fclose, userid) VALUES (@id, @title, @vehicle, @aname, @tdate, @wtask, @tnote, @pamount, @fstatus, @fclose, @userid)"
                : "UPDATE WTASK SET Title = @title, aname = @aname, tdate = @tdate, wtask = @wtask, tnote = @tnote, Pamount = @pamount, fstatus = @fstatus, fclose = @fclose, userid = @userid WHERE id = @id";
            // The date is stored without its time, and the amount is cast to int, which drops any
            // fraction: 1234.56 would be saved as 1234.
            RspData.Run(sql, "@id", string.IsNullOrEmpty(Id) ? UniqueId.UniqueIdString() : Id, "@title", TxtTitle.Text, "@vehicle", VehicleId,
                "@aname", TxtName.Text, "@tdate", DtpDate.Value.Date, "@wtask", TxtTask.Text, "@tnote", TxtNote.Text, "@pamount", (int)TxtAmount.Value,
                "@fstatus", TxtStatus.Text, "@fclose", ChkClose.Checked, "@userid", DataAccess.Username);
            DialogResult = DialogResult.OK;
        }
    }
}
