/*
 * Checks the typed user id and password against userlogin with a parameterized query. A match
 * copies that row's roleid, id and username into DataAccess and sets DialogResult to OK, which
 * closes the form when it was shown with ShowDialog.
 */
using System;
using System.Data;
using System.Windows.Forms;
using LorveVio;

namespace DaldeTo
{
    /// <summary>
    /// The sign-in at the start: a user id and password of userlogin set the signed-in user's role
    /// (USERID), row id (UserIdNo) and name (Username).
    /// </summary>
    public class Login : Form
    {
        internal TextBox TxtUserId;
        internal TextBox TxtPassword;
        internal Button BtnLogin;

        public Login()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            BtnLogin = new Button();
            var layout = RspData.Dialog(this, "Login", BtnLogin);
            BtnLogin.Text = "&Login";
            ClientSize = new System.Drawing.Size(360, 140);
            StartPosition = FormStartPosition.CenterScreen;
            TxtUserId = RspData.Field(layout, "User Id", new TextBox());
            TxtPassword = RspData.Field(layout, "Password", new TextBox { UseSystemPasswordChar = true });
            BtnLogin.Click += BtnLogin_Click;
        }

        private void BtnLogin_Click(object sender, EventArgs e)
        {
            var rows = RspData.Rows("SELECT id, username, roleid FROM userlogin WHERE userid = @userid AND userpass = @userpass", "@userid", TxtUserId.Text, "@userpass", TxtPassword.Text).Rows;
            // Blank fields are refused even when the query matched, so a row stored with an empty
            // password cannot sign in.
            if (TxtUserId.Text.Length == 0 || TxtPassword.Text.Length == 0 || rows.Count == 0)
            {
                ProjectFunction.AlertMessage("The user id or password is wrong", "DaldeTo", 0);
                return;
            }
            // If several rows match, only the first one returned is used.
            DataAccess.USERID = Convert.ToInt32(rows[0]["roleid"]);
            DataAccess.UserIdNo = Convert.ToInt32(rows[0]["id"]);
            DataAccess.Username = rows[0]["username"].ToString();
            DialogResult = DialogResult.OK;
        }
    }
}
