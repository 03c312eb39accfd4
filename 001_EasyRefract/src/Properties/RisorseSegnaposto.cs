using System.Drawing;
using System.Globalization;
using System.Reflection;
using System.Resources;

namespace EasyRefract.Properties {
    /// <summary>
    /// The program's resources. Its images are not held here: each one is a blank placeholder.
    /// </summary>
    internal class RisorseSegnaposto : ResourceManager {
        public RisorseSegnaposto(string baseName, Assembly assembly) : base(baseName, assembly) {
        }

        public override object GetObject(string name, CultureInfo culture) {
            try {
                return base.GetObject(name, culture) ?? new Bitmap(16, 16);
            } catch (MissingManifestResourceException) {
                return new Bitmap(16, 16);
            }
        }
    }
}
