/*
 * Numeric codes for object kinds; each member without an explicit value takes the previous
 * member's value plus one, so COD_LAYOUT ends at 22.
 */
namespace OpenVDF
{
    //
    // Summary:
    //     The object codes used in VectorDraw Professional library.
    public enum ObjectCode
    {
        COD_ARC = 1,
        /// <summary>
        /// Implicitly 1 + 1 = 2, the same value COD_ATTRIB sets explicitly, so these two names
        /// compare equal.
        /// </summary>
        COD_ATTRIBDEF,
        COD_ATTRIB = 2,
        COD_BLOCK,
        COD_CIRCLE,
        COD_INSERT,
        COD_LAYER,
        COD_LINE,
        COD_POLYLINE,
        COD_TEXT,
        COD_TEXTSTYLE,
        COD_ELLIPSE,
        COD_RECT,
        COD_IMAGE,
        COD_DIMSTYLE,
        COD_DIMENSION,
        COD_XPROPERTY,
        COD_POINT,
        COD_3DFACE,
        COD_POLYFACE,
        COD_POLYHATCH,
        COD_VIEWPORT,
        COD_LAYOUT,
        /// <summary>
        /// Set apart from the numbered run.
        /// </summary>
        COD_UNKNOWN = 100
    }
}
