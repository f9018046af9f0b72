using System.Diagnostics;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using LorveVio.Model;

namespace DaldeTo
{
    /// <summary>The program's shared state and helpers.</summary>
    internal static class ProjectFunction
    {
        /// <summary>True at start: the designer checks the dashboard box.</summary>
        public static bool ShowDashboard = true;
        /// <summary>The dashboard parts the user may see ("@4" is the recovery panel); "" is all.</summary>
        public static string DashboardAccess = "";
        /// <summary>Time since the last key or mouse input; the message filter resets it.</summary>
        public static int IdelTime;
        /// <summary>Keeps the exception dialogs of the database helpers from showing.</summary>
        public static bool StopError;
        /// <summary>Keeps the saved and not-saved notices from showing.</summary>
        public static bool SilentAlert;

        /// <summary>
        /// Adds a dashboard tile of the given width showing the task's title, subtitle and count;
        /// kind 0 is a note, which shows its message in place of a count.
        /// </summary>
        public static void AddPanel(ATaskModel task, ref FlowLayoutPanel flowPanel, int width, int kind)
        {
            var panel = new Panel { Width = width, Height = 60, BorderStyle = BorderStyle.FixedSingle, Tag = task.Id, BackColor = kind == 0 ? Color.LightYellow : Color.White, ForeColor = Color.Black };
            panel.Controls.Add(new Label { Text = task.SubTitle, Dock = DockStyle.Fill, Name = "SubTitle" });
            if (kind != 0)
                panel.Controls.Add(new Label { Text = task.Count.ToString(), Dock = DockStyle.Right, Width = 50, Name = "Count", Font = new Font(FontFamily.GenericSansSerif, 14f, FontStyle.Bold) });
            panel.Controls.Add(new Label { Text = task.Title, Dock = DockStyle.Top, Name = "Title", Font = new Font(FontFamily.GenericSansSerif, 10f, FontStyle.Bold) });
            flowPanel.Controls.Add(panel);
        }

        /// <summary>Shows the message in a box; an empty message is a silent save and shows nothing.</summary>
        public static void AlertMessage(string message, string title, int kind)
        {
            if (!string.IsNullOrEmpty(message))
                MessageBox.Show(message, title);
        }

        public static string UniqueId() => LorveVio.CustomFunction.UniqueId.UniqueIdString();

        public static string ProperCase(char[] text) => CultureInfo.CurrentCulture.TextInfo.ToTitleCase(new string(text).ToLower());

        /// <summary>Opens the file with the program the system holds for it.</summary>
        public static void ShellExecute(string path)
        {
            Process.Start(new ProcessStartInfo(path) { UseShellExecute = true });
        }

        /// <summary>Converts an image to an OLE picture for the grid cells.</summary>
        public class IPDH : AxHost
        {
            public IPDH() : base("") { }

            public static object GetIPictureDisp(Image image) => GetIPictureDispFromPicture(image);
        }
    }
}
