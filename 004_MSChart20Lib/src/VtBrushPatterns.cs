/*
 * Brush fill patterns numbered 0 through 0x11, declared out of numeric order.
 */
namespace MSChart20Lib
{
    using System.Runtime.InteropServices;

    [Guid("B8CC5B9A-BD29-11D1-B137-0000F8753F5D")]
    public enum VtBrushPatterns
    {
        /// <summary>
        /// The percentage patterns run downward, from 94 at value 0 to 25 at value 4.
        /// </summary>
        VtBrushPattern25Percent = 4,
        VtBrushPattern50Percent = 3,
        VtBrushPattern75Percent = 2,
        VtBrushPattern88Percent = 1,
        VtBrushPattern94Percent = 0,
        /// <summary>
        /// The count entry is 0x12, or 18, one past the last pattern at 0x11 (17). It is hidden
        /// from type-library browsers and bounds the range rather than naming a pattern.
        /// </summary>
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        VtBrushPatternCount = 0x12,
        VtBrushPatternBoldDownDiagonal = 7,
        VtBrushPatternBoldHorizontal = 5,
        VtBrushPatternBoldUpDiagonal = 8,
        VtBrushPatternBoldVertical = 6,
        VtBrushPatternChecks = 9,
        VtBrushPatternDownDiagonal = 13,
        VtBrushPatternGrid = 15,
        VtBrushPatternHorizontal = 11,
        VtBrushPatternInvertedTrellis = 0x11,
        VtBrushPatternTrellis = 0x10,
        VtBrushPatternUpDiagonal = 14,
        VtBrushPatternVertical = 12,
        VtBrushPatternWeave = 10
    }
}
