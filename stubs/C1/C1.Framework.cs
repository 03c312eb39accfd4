// A small stand-in for the ComponentOne framework namespace (C1.Framework), written for this project.
namespace C1.Framework
{
    /// <summary>Which size of a ribbon or status bar follows its content (accepted; the stand-in docks them).</summary>
    public enum AutoSizeElement { None = 0, Width = 1, Height = 2, Both = 3 }
}
