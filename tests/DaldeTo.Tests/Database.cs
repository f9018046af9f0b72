using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using LorveVio;

namespace DaldeTo.Tests
{
    /// <summary>
    /// Starts the program's data side as Main does, once for all tests, on the SQL Server
    /// stand-in that the test command starts; each test writes the rows it reads.
    /// </summary>
    public static class Database
    {
        private static bool started;

        public static void Start()
        {
            if (started) return;
            Program.Start();
            ProjectFunction.SilentAlert = true;
            started = true;
        }

        public static void Run(string sql) => DataAccess.ExecuteByQuery(sql);

        public static DataTable Rows(string sql) => DataAccess.GetRecordsByQuery(sql);

        /// <summary>A key no other test uses.</summary>
        public static string NewId([CallerMemberName] string name = "") => name.Substring(0, Math.Min(name.Length, 20)) + Guid.NewGuid().ToString("N").Substring(0, 8);
    }

    /// <summary>Reaches a form's private controls and handlers, as its events would.</summary>
    public static class FormInternals
    {
        public static T Field<T>(object form, string name) => (T)form.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).GetValue(form);

        public static void Invoke(object form, string handler) => form.GetType().GetMethod(handler, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(form, new object[] { form, EventArgs.Empty });

        /// <summary>Runs the action, handing each modal window it opens that is not in <paramref name="seen"/> to <paramref name="answer"/> while it waits.</summary>
        public static void Answering(HashSet<Form> seen, Action action, Action<Form> answer)
        {
            using var timer = new Timer { Interval = 50 };
            timer.Tick += (sender, e) =>
            {
                foreach (Form form in Application.OpenForms.Cast<Form>().Where(f => f.Modal && f.Visible).ToList())
                    if (seen.Add(form)) answer(form);
            };
            timer.Start();
            action();
        }

        /// <summary>Runs the action with the notices on, closing each message box it shows; returns how many it showed.</summary>
        public static int MessageBoxes(Action action)
        {
            int count = 0;
            ProjectFunction.SilentAlert = false;
            try { Answering(new HashSet<Form>(Application.OpenForms.Cast<Form>()), action, box => { count++; box.Close(); }); }
            finally { ProjectFunction.SilentAlert = true; }
            return count;
        }
    }
}
