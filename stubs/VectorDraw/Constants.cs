// A small stand-in for the VectorDraw library, written for this project: the enumerations the
// drawing code passes to entities (fills, justification, line weights, dimension kinds).
namespace VectorDraw.Professional.Constants
{
    /// <summary>How a closed figure is filled; other values than these fill solid.</summary>
    public enum VdConstFill
    {
        vdFillModeNone = 0,
        vdFillModeSolid = 1,
        /// <summary>Tiled with the HatchImage.</summary>
        vdFillModeImage = 8,
        /// <summary>Drawn with the HatchPattern over FillBkColor.</summary>
        vdFillModePattern = 12,
    }

    public enum VdConstVerJust
    {
        vdVerBaseLine = 0,
        VdTextVerBaseLine = 0,
        VdTextVerBottom = 1,
        VdTextVerCen = 2,
        VdTextVerTop = 3,
    }

    public enum VdConstHorJust
    {
        VdTextHorLeft = 0,
        VdTextHorCenter = 1,
        VdTextHorRight = 2,
    }

    /// <summary>Line weight in hundredths of a millimetre; 0 or less draws one pixel wide.</summary>
    public enum VdConstLineWeight
    {
        lw_Default = 0,
    }

    public enum VdConstPlineFlag
    {
        PlFlagOPEN = 0,
        PlFlagCLOSE = 1,
    }

    /// <summary>Rotated dimensions measure along Rotation; aligned ones along the two points.</summary>
    public enum VdConstDimType
    {
        dimRotated = 0,
        dimAligned = 1,
    }

    /// <summary>Display flags of an image; kept as given.</summary>
    public enum VdConstImg
    {
        None = 0,
    }
}
