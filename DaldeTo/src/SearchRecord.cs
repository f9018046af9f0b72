/*
 * Lists the records of one kind, chosen by the upper-cased kind name and filtered by the search
 * box. Every change to the box reloads the rows through LoadRows. The SQL kinds wrap the text in %
 * for a LIKE parameter, while SUBGROUP filters the branch list in memory and ignores case.
 * SelectOnly must be set before the form loads, because OnLoad reads it to show OK. Pick then
 * stores the first column of the current row in SelectedSno. For ATASK a strip at the bottom adds
 * a task from the title and message boxes or closes the current row's task, and either action
 * reloads the list.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using LorveVio;
using LorveVio.DatabaseHelper;
using LorveVio.Model;

namespace DaldeTo
{
    /// <summary>
    /// Lists the records of a kind (USERDEFINE, SUBGROUP, ATASK, VACCOUNT, LETTER) whose text
    /// contains the search box, which starts with the caller's filter. With SelectOnly = 1, OK
    /// or a double-click answers OK with the picked row's id in SelectedSno. The ATASK list adds
    /// and closes tasks.
    /// </summary>
    public class SearchRecord : RowsForm
    {
        public int SelectOnly;
        public string SelectedSno = "";
        private readonly string Kind;
        public TextBox TxtSearch;
        public Button BtnOk;
        public TextBox TxtTitle;
        public TextBox TxtMessage;
        public CheckBox ChkNote;
        public Button BtnAdd;
        public Button BtnCloseTask;

        public SearchRecord(string kind, string filter)
        {
            // Upper-casing lets "atask" and "Atask" pick the same list; a kind that matches no
            // case in LoadRows leaves the grid and the count line empty.
            Kind = kind.ToUpper();
            Text = "Search : " + Kind;
            // The filter is set before the TextChanged handler is attached below, so it does not
            // load rows; the first load comes from OnLoad.
            TxtSearch = new TextBox { Width = 250, Text = filter };
            BtnOk = new Button { Text = "OK" };
            var top = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 30 };
            top.Controls.AddRange(new Control[] { new Label { Text = "Search", AutoSize = true }, TxtSearch, BtnOk });
            TxtTitle = new TextBox { Width = 150 };
            TxtMessage = new TextBox { Width = 300 };
            ChkNote = new CheckBox { Text = "Note", AutoSize = true };
            BtnAdd = new Button { Text = "Add Task", AutoSize = true };
            BtnCloseTask = new Button { Text = "Close Task", AutoSize = true };
            var taskPanel = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 30, Visible = Kind == "ATASK" };
            taskPanel.Controls.AddRange(new Control[] { new Label { Text = "Title", AutoSize = true }, TxtTitle, new Label { Text = "Message", AutoSize = true }, TxtMessage, ChkNote, BtnAdd, BtnCloseTask });
            Controls.Add(taskPanel);
            Controls.Add(top);
            TxtSearch.TextChanged += (sender, e) => LoadRows();
            BtnOk.Click += (sender, e) => Pick();
            // A double-click on the column header has RowIndex -1 and picks nothing.
            DataGridView1.CellDoubleClick += (sender, e) => { if (e.RowIndex >= 0) Pick(); };
            BtnAdd.Click += (sender, e) => AddTask();
            BtnCloseTask.Click += (sender, e) => CloseTask();
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            BtnOk.Visible = SelectOnly == 1;
            LoadRows();
        }

        public void LoadRows()
        {
            // The % signs match the text anywhere, so an empty box lists every row of the kind. A
            // % or _ typed by the user also acts as a wildcard. CONCAT turns NULL parts into empty
            // text, so a row with no joined name is still searched.
            string search = "%" + TxtSearch.Text + "%";
            switch (Kind)
            {
                case "USERDEFINE":
                    // The user-defined entries made on accounts, with the name of their kind.
                    ShowRows("SELECT DUSERDEFINE.ID, DUSERDEFINE.UDATE, USERDEFINE.UNAME, DUSERDEFINE.ACNO, VACCOUNT.VNAME, DUSERDEFINE.UDNOTE, DUSERDEFINE.USERID\r\n" +
                        "FROM DUSERDEFINE LEFT JOIN USERDEFINE ON USERDEFINE.ID = DUSERDEFINE.UID LEFT JOIN VACCOUNT ON VACCOUNT.ID = DUSERDEFINE.ACNO\r\n" +
                        "WHERE CONCAT(USERDEFINE.UNAME, ' ', DUSERDEFINE.ACNO, ' ', VACCOUNT.VNAME, ' ', DUSERDEFINE.UDNOTE) LIKE @Search ORDER BY DUSERDEFINE.UDATE DESC", null, "@Search", search);
                    break;
                // This kind skips ShowRows and binds the list of objects directly. A null Sname
                // counts as empty, and IndexOf of an empty search is 0, so an empty box lists
                // every branch.
                case "SUBGROUP":
                    // The branches.
                    var groups = TableSubGroup.GetAll().Where(g => (g.Sname ?? "").IndexOf(TxtSearch.Text, StringComparison.OrdinalIgnoreCase) >= 0).ToList();
                    DataGridView1.DataSource = groups;
                    LblTotal.Text = groups.Count + " rows";
                    break;
                case "ATASK":
                    // The open tasks.
                    ShowRows("SELECT ID, TDATE, TITLE, MESSAGE, FSTATUS, USERID FROM ATASK\r\n" +
                        "WHERE ISNULL(FCLOSE,0) = 0 AND CONCAT(TITLE, ' ', MESSAGE) LIKE @Search ORDER BY TDATE, ID", null, "@Search", search);
                    break;
                case "VACCOUNT":
                    ShowRows("SELECT VACCOUNT.ID, VACCOUNT.VNAME, VEHICLE.VEHICLE_NO, ADDRESS.ANAME AS HIRER, ADDRESS.MOBILE, VACCOUNT.AGDATE, VACCOUNT.FINANCE\r\n" +
                        "FROM VACCOUNT LEFT JOIN VEHICLE ON VEHICLE.ID = VACCOUNT.VEHICLE LEFT JOIN ADDRESS ON ADDRESS.ID = VACCOUNT.BADDRESS\r\n" +
                        "WHERE CONCAT(VACCOUNT.ID, ' ', VACCOUNT.VNAME, ' ', VEHICLE.VEHICLE_NO, ' ', ADDRESS.ANAME) LIKE @Search ORDER BY VACCOUNT.VNAME", null, "@Search", search);
                    break;
                case "LETTER":
                    // Letters are searched by title only; a null title counts as empty.
                    ShowRows("SELECT ID, TITLE, LTYPE FROM LETTER WHERE ISNULL(TITLE,'') LIKE @Search ORDER BY TITLE", null, "@Search", search);
                    break;
            }
        }

        /// <summary>With SelectOnly = 1, answers OK with the current row's id.</summary>
        public void Pick()
        {
            // Nothing is picked unless the form was opened for selection and a row is current.
            if (SelectOnly != 1 || DataGridView1.CurrentRow == null)
                return;
            // The first column is the ID in each SQL query; a null cell gives an empty
            // SelectedSno.
            SelectedSno = DataGridView1.CurrentRow.Cells[0].Value?.ToString() ?? "";
            DialogResult = DialogResult.OK;
            // Setting DialogResult closes a form shown with ShowDialog, but a form shown with Show
            // needs the explicit Close.
            if (!Modal)
                Close();
        }

        private void AddTask()
        {
            // A title of only spaces adds nothing.
            if (TxtTitle.Text.Trim().Length == 0)
                return;
            // A note shows on the dashboard as its own tile; other tasks are counted by title.
            TableATask.SaveUpdate(new ATaskModel
            {
                Date = DateTime.Today,
                Title = TxtTitle.Text.Trim(),
                Message = TxtMessage.Text.Trim(),
                Fstatus = ChkNote.Checked ? "NOTE" : "PENDING",
                Userid = DataAccess.Username
            }, true);
            // The boxes are cleared before the reload, so the next task starts empty; the new task
            // shows only if it matches the current search.
            TxtTitle.Text = "";
            TxtMessage.Text = "";
            LoadRows();
        }

        private void CloseTask()
        {
            if (DataGridView1.CurrentRow == null)
                return;
            // The first column must hold a number, since it is passed to CloseTask as an int.
            TableATask.CloseTask(Convert.ToInt32(DataGridView1.CurrentRow.Cells[0].Value));
            LoadRows();
        }
    }
}
