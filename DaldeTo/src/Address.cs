/*
 * Shows one person's address card and writes it back through TableAddress. Text boxes whose Tag
 * names an AddressModel property are filled and read by reflection, found by a recursive walk of
 * the form's controls; the other fields are copied by hand, in matching pairs, in ShowPerson and
 * BtnSave_Click. The area and category lists are bound before ShowPerson runs, because it selects
 * their items by value. Saving checks three uniqueness rules in turn, then inserts or updates
 * depending on whether TxtID is empty.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Reflection;
using System.Windows.Forms;
using LorveVio;
using LorveVio.DatabaseHelper;
using LorveVio.Model;
using Microsoft.VisualBasic;

namespace DaldeTo
{
    public partial class Address : Form
    {
        /// <summary>
        /// Opens the card of person id, or a new card when id is "". Each text box names its
        /// address column in Tag; the lists come from the area and category tables.
        /// </summary>
        public Address(string id)
        {
            InitializeComponent();
            BtnSave.Click += BtnSave_Click;
            BtnDelete.Click += BtnDelete_Click;
            BtnExit.Click += BtnExit_Click;
            // Only ShowPerson reads this role, so the delete permission is applied only when an
            // existing person is loaded.
            UserRole1 = DbConnectSqlClient.GetUserRole(DataAccess.USERID, "Address");
            CmbArea.DisplayMember = "area";
            CmbArea.ValueMember = "id";
            // The display and value members are set before DataSource, so the list binds with them
            // at once.
            CmbArea.DataSource = DbConnectSqlClient.Getrecord("SELECT id, area FROM area ORDER BY area");
            CmbCategory.DisplayMember = "cname";
            CmbCategory.ValueMember = "id";
            CmbCategory.DataSource = DbConnectSqlClient.Getrecord("SELECT id, cname FROM category ORDER BY id");
            // A null or empty id skips the lookup, and a null result also leaves the card blank,
            // as for a new person.
            AddressModel person = string.IsNullOrEmpty(id) ? null : TableAddress.GetById(id);
            if (person != null)
                ShowPerson(person);
        }

        /// <summary>The card's text boxes that name an address column in Tag.</summary>
        private static IEnumerable<TextBox> ColumnBoxes(Control parent)
        {
            // Recursing into every control reaches boxes placed inside panels or group boxes too.
            foreach (Control control in parent.Controls)
            {
                // A missing, non-string or empty Tag leaves the box out.
                if (control is TextBox box && box.Tag is string column && column.Length > 0)
                    yield return box;
                foreach (TextBox inner in ColumnBoxes(control))
                    yield return inner;
            }
        }

        /// <summary>The AddressModel property of an address column.</summary>
        private static PropertyInfo Column(TextBox box) => typeof(AddressModel).GetProperty((string)box.Tag, BindingFlags.IgnoreCase | BindingFlags.Public | BindingFlags.Instance);

        private void ShowPerson(AddressModel person)
        {
            TxtID.Text = person.Id;
            foreach (TextBox box in ColumnBoxes(this))
                box.Text = Convert.ToString(Column(box)?.GetValue(person));
            Txtgst.Text = person.Tinno;
            // FindStringExact returns -1 when nothing matches, which clears the selection.
            Cmbso.SelectedIndex = Cmbso.FindStringExact(person.So);
            Cmbgender.SelectedIndex = Cmbgender.FindStringExact(person.Sex);
            CmbOwn.SelectedIndex = CmbOwn.FindStringExact(person.Ownhouse);
            TxtState.Text = person.State;
            CmbLanguage.Text = person.Language;
            CmbArea.SelectedValue = person.Area;
            var categories = (DataTable)CmbCategory.DataSource;
            // Ids are compared as numbers through Conversion.Val, e.g. a row id "3" gives 3.0 and
            // matches Category 3; with no match the selection made by binding stays.
            for (int i = 0; i < categories.Rows.Count; i++)
                if (Conversion.Val(categories.Rows[i]["id"].ToString()) == person.Category)
                    CmbCategory.SelectedIndex = i;
            TxtAge.Value = person.Age;
            TxtSince.Value = person.Since;
            // Income is stored as text; Val reads its leading number, so "2500.50" gives 2500.5
            // and non-numeric text gives 0.
            TxtIncome.Value = (decimal)Conversion.Val(person.Income);
            // The picker rejects values below MinDate, so such dates leave it unchanged.
            if (person.Dob > DtpBirthday.MinDate)
                DtpBirthday.Value = person.Dob;
            Chkblacklist.Checked = person.Blacklist != 0;
            LblUser.Text = "User : " + person.Userid;
            LblEdited.Text = "Edited : " + person.Edate.ToString();
            BtnDelete.Enabled = UserRole1.Delete;
        }

        /// <summary>
        /// Saves the card through TableAddress, a new person when it has no id yet, unless its
        /// name, Aadhar number or e-mail belongs to another person; closes with OK.
        /// </summary>
        private void BtnSave_Click(object sender, EventArgs e)
        {
            // Checks run in this order and the first clash stops the save, focusing the offending
            // box.
            if (TableAddress.RecordValidation(TxtID.Text, Txtname.Text) > 0)
            {
                ProjectFunction.AlertMessage("This Name Already Exist", "Address", 0);
                Txtname.Focus();
                return;
            }
            if (TableAddress.UniqueRecordValidation(TxtID.Text, TxtUniqueid.Text) > 0)
            {
                ProjectFunction.AlertMessage("This Aadhar Card No. Already Exist", "Address", 0);
                TxtUniqueid.Focus();
                return;
            }
            if (TableAddress.MailRecordValidation(TxtID.Text, TxtMail.Text) > 0)
            {
                ProjectFunction.AlertMessage("This E-Mail Already Exist", "Address", 0);
                TxtMail.Focus();
                return;
            }

            var person = new AddressModel { Id = TxtID.Text };
            foreach (TextBox box in ColumnBoxes(this))
                Column(box)?.SetValue(person, box.Text);
            person.Tinno = Txtgst.Text;
            person.So = Cmbso.Text;
            person.Sex = Cmbgender.Text;
            person.Ownhouse = CmbOwn.Text;
            person.State = TxtState.Text;
            person.Language = CmbLanguage.Text;
            person.Area = Convert.ToString(CmbArea.SelectedValue);
            // With no category selected the value converts to "" and Val gives 0.
            person.Category = (int)Conversion.Val(Convert.ToString(CmbCategory.SelectedValue));
            person.Age = (int)TxtAge.Value;
            person.Since = (int)TxtSince.Value;
            person.Income = TxtIncome.Value.ToString();
            person.Dob = DtpBirthday.Value.Date;
            person.Blacklist = Chkblacklist.Checked ? 1 : 0;
            person.Edate = DateTime.Now;
            person.Userid = DataAccess.Username;
            // An empty TxtID means the person has no id yet and is inserted; afterwards person.Id
            // is copied back to TxtID.
            TableAddress.SaveUpdate(person, TxtID.TextLength == 0);
            TxtID.Text = person.Id;
            DialogResult = DialogResult.OK;
            Close();
        }

        private void BtnDelete_Click(object sender, EventArgs e)
        {
            TableAddress.Delete(TxtID.Text);
            DialogResult = DialogResult.OK;
            Close();
        }

        private void BtnExit_Click(object sender, EventArgs e)
        {
            // No DialogResult is set here, so a modal caller sees Cancel rather than OK.
            Close();
        }
    }
}
