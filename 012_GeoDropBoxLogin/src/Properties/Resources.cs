using System.Drawing;

namespace GeoDropBoxLogin.Properties
{
    /// <summary>
    /// The library's images. The pictures are not in the sources, so each is a blank placeholder of
    /// the size the controls draw it at.
    /// </summary>
    internal static class Resources
    {
        internal static Image genericUser => new Bitmap(64, 64);
        internal static Image GDBProject => new Bitmap(32, 32);
        internal static Image GDBNewProject => new Bitmap(32, 32);
        internal static Image file => new Bitmap(32, 32);
        internal static Image folder => new Bitmap(32, 32);
    }
}
