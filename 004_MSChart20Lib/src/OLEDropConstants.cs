/*
 * Enumerates the three drop modes for the chart's OLEDropMode property, with none at zero.
 */
namespace MSChart20Lib
{
    using System.Runtime.InteropServices;

    [Guid("D8898461-742F-11CF-8AEA-00AA00C00905")]
    public enum OLEDropConstants
    {
        chOLEDropAutomatic = 2,
        chOLEDropManual = 1,
        chOLEDropNone = 0
    }
}
