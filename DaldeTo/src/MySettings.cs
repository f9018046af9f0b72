using System.Configuration;
using System.Windows.Forms;
using Microsoft.VisualBasic.Devices;

namespace DaldeTo.My
{
    /// <summary>
    /// The program's settings, read from its config file (DaldeTo.exe.config); the defaults below
    /// stand when the file holds none. ServerString points at the SQL Server on this machine.
    /// </summary>
    internal sealed class MySettings : ApplicationSettingsBase
    {
        public static MySettings Default { get; } = (MySettings)Synchronized(new MySettings());

        [UserScopedSetting, DefaultSettingValue("Data Source=127.0.0.1,51433;Initial Catalog=DaldeTo;User ID=sa;Password=sa;Encrypt=False")]
        public string ServerString { get => (string)this[nameof(ServerString)]; set => this[nameof(ServerString)] = value; }

        [UserScopedSetting, DefaultSettingValue("Photo\\")]
        public string PhotoPath { get => (string)this[nameof(PhotoPath)]; set => this[nameof(PhotoPath)] = value; }

        [UserScopedSetting, DefaultSettingValue("Data\\")]
        public string DataPath { get => (string)this[nameof(DataPath)]; set => this[nameof(DataPath)] = value; }
    }

    internal static class MySettingsProperty
    {
        internal static MySettings Settings => MySettings.Default;
    }

    internal static class MyProject
    {
        internal static Computer Computer { get; } = new Computer();

        internal static class Forms
        {
            private static FinanceMain m_Main;

            /// <summary>The program's main window; a new one is made once the last is closed.</summary>
            internal static FinanceMain Main
            {
                get
                {
                    if (m_Main == null || m_Main.IsDisposed) m_Main = new FinanceMain();
                    return m_Main;
                }
            }
        }
    }
}
