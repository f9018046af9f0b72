/*
 * Holds a message filter that resets an idle counter and the main form's status label on key-down
 * or mouse-leave messages. It also has helpers that run a command through cmd.exe and turn a local
 * folder path into a UNC path. GetUNCPath passes ever-longer path prefixes to GetShareName until
 * WMI reports a share, then rebuilds the path under the computer name.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;
using DaldeTo.My;

namespace DaldeTo {
    public class MessageFilter : IMessageFilter {
        public MessageFilter() {
        }

        public bool PreFilterMessage(ref Message m) {
            switch (m.Msg) {
                case 256: // WM_KEYDOWN
                case 675: // WM_MOUSELEAVE
                    ProjectFunction.IdelTime = 0;
                    MyProject.Forms.Main.LblMessage.Text = "Welcome";
                    break;
            }
            // Returns false, so every message is still passed on to its control after the reset.
            return default;
        }
    }

    public class MyUtilities {
        public MyUtilities() {
        }

        public static void RunCommandCom(string command, string arguments, bool permanent) {
            var processInfo = new ProcessStartInfo();
            // /K keeps the console open after the command, while /C closes it. The process is
            // started but never awaited.
            processInfo.Arguments = " " + (permanent == true ? "/K" : "/C") + " " + command + " " + arguments;
            processInfo.FileName = "cmd.exe";
            using (var process = new Process()) {
                process.StartInfo = processInfo;
                process.Start();
            }
        }

        public string GetUNCPath(string SharePath) {
            // this fucntions converts local to UNC path
            var StrArr = (SharePath ?? string.Empty).Split('\\');
            string strServerShare = string.Empty;
            string strLocalURL = string.Empty;
            int i;
            for (i = 0; i <= StrArr.GetUpperBound(0); i++) {
                if ((strServerShare ?? "") == (string.Empty ?? "")) {
                    strServerShare = StrArr[i] + "\\\\";
                }
                else {
                    // Separators are written as doubled backslashes, the escaped form a WQL string
                    // literal expects.
                    strServerShare = strServerShare + (strServerShare.EndsWith("\\\\") ? "" : "\\\\") + StrArr[i];
                }

                strLocalURL = GetShareName(strServerShare);
                if ((strLocalURL ?? "") != (string.Empty ?? "")) {
                    // Skips the matched component so only the remaining parts are appended after
                    // the share name. If no prefix matches, the share name stays empty.
                    i += 1;
                    break;
                }
            }

            strServerShare = "\\\\" + MyProject.Computer.Name + "\\" + strLocalURL;
            for (int j = i, loopTo = StrArr.GetUpperBound(0); j <= loopTo; j++)
                strServerShare = strServerShare + "\\" + StrArr[j];
            return strServerShare;
        }

        public string GetShareName(string FolderPath) {
            string functionReturnValue = string.Empty;
            using (var ObjMngmnt = new System.Management.ManagementObjectSearcher("select * from win32_share WHERE Path = '" + (FolderPath ?? string.Empty).Replace("'", "\\'") + "'"))
            using (var results = ObjMngmnt.Get()) {
                foreach (System.Management.ManagementObject obj in results) {
                    // If several shares match, the last one wins. If none match, the result is
                    // empty.
                    functionReturnValue = obj["Name"].ToString();
                }
            }

            return functionReturnValue;
        }
    }
}
