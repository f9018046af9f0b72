/*
 * Edits one vehicle row in a form. The constructor fills the owner list from the address table and
 * then, when given an id, copies that row into the fields. Save inserts a new row under a fresh id
 * or updates the existing one, stamping the current time and user, and closes with OK.
 */
using System;
using System.Data;
using System.Windows.Forms;
using LorveVio;

namespace DaldeTo
{
    /// <summary>
    /// The card of one vehicle row: its number, owner, engine, chassis and model. txtsno holds the
    /// row's id, which a new vehicle gets on its save.
    /// </summary>
    public partial class Vehicle : Form
    {
        public Vehicle(string vehicleId)
        {
            InitializeComponent();
            BtnSave.Click += BtnSave_Click;
            BtnExit.Click += BtnExit_Click;
            CmbOwner.DisplayMember = "aname";
            CmbOwner.ValueMember = "id";
            CmbOwner.DataSource = DbConnectSqlClient.Getrecord("SELECT id, aname FROM address ORDER BY aname");
            // Clears the selection that binding the DataSource makes, so a new vehicle starts with
            // no owner chosen.
            CmbOwner.SelectedIndex = -1;
            if (string.IsNullOrEmpty(vehicleId))
                return;
            foreach (DataRow row in RspData.Rows("SELECT id, vehicle_no, owner, engine, chassis, model FROM vehicle WHERE id = @id", "@id", vehicleId).Rows)
            {
                txtsno.Text = row["id"].ToString();
                TxtVehicle_no.Text = row["vehicle_no"].ToString();
                CmbOwner.SelectedValue = row["owner"].ToString();
                TxtEngine.Text = row["engine"].ToString();
                TxtChassis.Text = row["chassis"].ToString();
                TxtModel.Text = row["model"].ToString();
            }
        }

        /// <summary>Saves the vehicle, a new row when it has no id yet, and closes with OK.</summary>
        private void BtnSave_Click(object sender, EventArgs e)
        {
            // An empty txtsno marks a new vehicle; the new id is written into the box before the
            // query, so both branches bind @id from it.
            bool isNew = txtsno.TextLength == 0;
            if (isNew)
                txtsno.Text = ProjectFunction.UniqueId();
            string query = isNew
                ? "INSERT INTO vehicle (id, vehicle_no, owner, engine, chassis, model, edate, userid) VALUES (@id, @vehicle_no, @owner, @engine, @chassis, @model, @edate, @userid)"
                : "UPDATE vehicle SET vehicle_no = @vehicle_no, owner = @owner, engine = @engine, chassis = @chassis, model = @model, edate = @edate, userid = @userid WHERE id = @id";
            // Convert.ToString turns a null SelectedValue, when no owner is picked, into an empty
            // string.
            RspData.Run(query, "@id", txtsno.Text, "@vehicle_no", TxtVehicle_no.Text, "@owner", Convert.ToString(CmbOwner.SelectedValue), "@engine", TxtEngine.Text,
                "@chassis", TxtChassis.Text, "@model", TxtModel.Text, "@edate", DateTime.Now, "@userid", DataAccess.Username);
            // OK tells the caller that a save happened; the exit button closes without setting it.
            DialogResult = DialogResult.OK;
            Close();
        }

        private void BtnExit_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
