/*
 * Axis identifiers: X, Y, Y2 and Z take 0 through 3, and None takes 4, after all the real axes.
 */
namespace MSChart20Lib
{
    using System.Runtime.InteropServices;

    [Guid("C091D293-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChAxisId
    {
        VtChAxisIdNone = 4,
        VtChAxisIdX = 0,
        VtChAxisIdY = 1,
        VtChAxisIdY2 = 2,
        VtChAxisIdZ = 3
    }
}
