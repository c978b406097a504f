/*
 * Border choices for the chart's BorderStyle property: none at 0 and fixed single at 1.
 */
namespace MSChart20Lib
{
    using System.Runtime.InteropServices;

    [Guid("3A2B3708-BA0A-11D1-B137-0000F8753F5D")]
    public enum VtBorderStyle
    {
        VtBorderStyleFixedSingle = 1,
        VtBorderStyleNone = 0
    }
}
