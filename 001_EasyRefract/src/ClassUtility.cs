using System;
using System.Globalization;

namespace EasyRefract
{
    /// <summary>
    /// Helpers of the program: numbers from text, linear interpolation, network and key.
    /// </summary>
    internal static class ClassUtility
    {
        /// <summary>
        /// Number at the start of the value's text, with "," or "." as decimal separator; 0 when
        /// there is none.
        /// </summary>
        public static double Valr(object valore)
        {
            return FileStandard.Utility.ClassUtility.ValR(Convert.ToString(valore, CultureInfo.InvariantCulture));
        }

        /// <summary>
        /// Value at x on the line through (x1, y1) and (x2, y2); y1 when x1 equals x2.
        /// </summary>
        public static double interpola(double x1, double y1, double x2, double y2, double x)
        {
            if (x2 == x1)
                return y1;
            return y1 + (y2 - y1) * (x - x1) / (x2 - x1);
        }

        public static bool InternetPresent()
        {
            return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable();
        }

        public static string getKeyRegedit()
        {
            return Program.aggiornamenti.KeyReg;
        }
    }
}
