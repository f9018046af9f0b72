using System.Data;
using System.Reflection;
using System.Runtime.CompilerServices;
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
    }
}
