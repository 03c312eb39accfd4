/*
 * Tests connectivity by opening a read stream to the configured Domain, treating any exception as
 * false; ErrorTypes reports login outcomes.
 */
using System.Threading.Tasks;

namespace GeoDropBoxLogin.classes
{
    public static class Communication
    { 
		public enum ErrorTypes
		{
			NONE,
			INTERNET,
			USERPASS
		}

		internal static async Task<bool> CheckConnection()
        {
			try
			{
				using (var client = new System.Net.WebClient())
				using (var stream = client.OpenRead(Properties.Settings.Default.Domain))
				{
					return true;
				}
			}
			catch
			{
				return false;
			}
		}
    }
}
