using System.Configuration;

namespace GeoDropBoxLogin.Properties
{
    /// <summary>
    /// The library's settings; a host program can change them in its own .config file.
    /// </summary>
    internal sealed class Settings : ApplicationSettingsBase
    {
        internal static Settings Default { get; } = (Settings)Synchronized(new Settings());

        /// <summary>
        /// Address of the projects service, ending with a slash; by default the local stand-in.
        /// </summary>
        [ApplicationScopedSetting]
        [DefaultSettingValue("http://127.0.0.1:8090/")]
        public string Domain => (string)this["Domain"];
    }
}
