using System;
using System.Data;
using System.Windows.Forms;
using LorveVio;
using Microsoft.Data.SqlClient;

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
            CmbOwner.SelectedIndex = -1;
            if (string.IsNullOrEmpty(vehicleId))
                return;
            var table = new DataTable();
            using (var con = new SqlConnection(DataAccess.ConnectionString))
            using (var cmd = new SqlCommand("SELECT id, vehicle_no, owner, engine, chassis, model FROM vehicle WHERE id = @id", con))
            {
                cmd.Parameters.AddWithValue("@id", vehicleId);
                con.Open();
                table.Load(cmd.ExecuteReader());
            }
            foreach (DataRow row in table.Rows)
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
            bool isNew = txtsno.TextLength == 0;
            if (isNew)
                txtsno.Text = ProjectFunction.UniqueId();
            string query = isNew
                ? "INSERT INTO vehicle (id, vehicle_no, owner, engine, chassis, model, edate, userid) VALUES (@id, @vehicle_no, @owner, @engine, @chassis, @model, @edate, @userid)"
                : "UPDATE vehicle SET vehicle_no = @vehicle_no, owner = @owner, engine = @engine, chassis = @chassis, model = @model, edate = @edate, userid = @userid WHERE id = @id";
            using (var con = new SqlConnection(DataAccess.ConnectionString))
            using (var cmd = new SqlCommand(query, con))
            {
                cmd.Parameters.AddWithValue("@id", txtsno.Text);
                cmd.Parameters.AddWithValue("@vehicle_no", TxtVehicle_no.Text);
                cmd.Parameters.AddWithValue("@owner", Convert.ToString(CmbOwner.SelectedValue));
                cmd.Parameters.AddWithValue("@engine", TxtEngine.Text);
                cmd.Parameters.AddWithValue("@chassis", TxtChassis.Text);
                cmd.Parameters.AddWithValue("@model", TxtModel.Text);
                cmd.Parameters.AddWithValue("@edate", DateTime.Now);
                cmd.Parameters.AddWithValue("@userid", DataAccess.Username);
                con.Open();
                cmd.ExecuteNonQuery();
            }
            DialogResult = DialogResult.OK;
            Close();
        }

        private void BtnExit_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
