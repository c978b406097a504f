/*
 * Axis tick placement styles, declared out of numeric order: none 0, center 1, inside 2, outside
 * 3.
 */
namespace MSChart20Lib
{
    using System.Runtime.InteropServices;

    [Guid("C091D297-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChAxisTickStyle
    {
        VtChAxisTickStyleInside = 2,
        VtChAxisTickStyleNone = 0,
        VtChAxisTickStyleOutside = 3,
        VtChAxisTickStyleCenter = 1
    }
}
