using System;
using System.IO;
using System.Windows.Forms;

namespace EasyRefract
{
    /// <summary>
    /// Use of the program on this machine.
    /// </summary>
    internal static class ClassUsoSoftware
    {
        public static void RegisterUseStart()
        {
        }

        /// <summary>
        /// A program file modified more than 405 days ago is taken as out of date: the user is
        /// told and "- CHECK FOR UPDATES..." returned. An empty name stands for this program.
        /// </summary>
        public static string AgeExe(ref string nomeFileExe)
        {
            if (string.IsNullOrEmpty(nomeFileExe))
                nomeFileExe = Application.ExecutablePath;
            if (!File.Exists(nomeFileExe))
                return "";
            if ((DateTime.Now.Date - File.GetLastWriteTime(nomeFileExe).Date).TotalDays > 405)
            {
                MessageBox.Show("Error -2147024894 (80070002) Automation Error" + Environment.NewLine + "HRESULT = 0x800706F7" + Environment.NewLine + "RPC_X_BAD_STUB_DATA - The stub received bad data", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return "- CHECK FOR UPDATES...";
            }
            return "";
        }
    }
}
