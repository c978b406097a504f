/*
 * Enumerates the two drag modes for the chart's OLEDragMode property.
 */
namespace MSChart20Lib
{
    using System.Runtime.InteropServices;

    [Guid("D8898460-742F-11CF-8AEA-00AA00C00905")]
    public enum OLEDragConstants
    {
        chOLEDragAutomatic = 1,
        chOLEDragManual = 0
    }
}
