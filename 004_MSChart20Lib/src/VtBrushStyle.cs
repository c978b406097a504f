/*
 * Brush styles from null at 0 through hatched at 3, declared out of numeric order.
 */
namespace MSChart20Lib
{
    using System.Runtime.InteropServices;

    [Guid("B8CC5B99-BD29-11D1-B137-0000F8753F5D")]
    public enum VtBrushStyle
    {
        VtBrushStyleHatched = 3,
        VtBrushStyleNull = 0,
        VtBrushStylePattern = 2,
        VtBrushStyleSolid = 1
    }
}
