// A small stand-in for the ComponentOne utility namespaces (C1.Util.*), written for this project.
// The programs import these namespaces and call nothing from them; each holds one marker class.
namespace C1.Util.Licensing
{
    /// <summary>Marks the namespace; the stand-in holds no licence logic.</summary>
    public static class LicensingNamespace { }
}

namespace C1.Util.Win
{
    /// <summary>Marks the namespace.</summary>
    public static class WinNamespace { }
}
