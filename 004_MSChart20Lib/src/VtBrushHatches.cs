/*
 * Hatch directions for hatched brushes, numbered 0 through 5.
 */
namespace MSChart20Lib
{
    using System.Runtime.InteropServices;

    [Guid("B8CC5B9B-BD29-11D1-B137-0000F8753F5D")]
    public enum VtBrushHatches
    {
        /// <summary>
        /// The count entry is 6, one past the highest hatch value of 5, so it bounds the range
        /// rather than naming a hatch.
        /// </summary>
        VtBrushHatchCount = 6,
        VtBrushHatchCross = 4,
        VtBrushHatchDiagonalCross = 5,
        VtBrushHatchDownDiagonal = 2,
        VtBrushHatchHorizontal = 0,
        VtBrushHatchUpDiagonal = 3,
        VtBrushHatchVertical = 1
    }
}
