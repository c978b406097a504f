/*
 * Angle units, declared out of numeric order: degrees is 0, radians 1 and grads 2.
 */
namespace MSChart20Lib
{
    using System.Runtime.InteropServices;

    [Guid("E76E7298-BD49-11D1-B137-0000F8753F5D")]
    public enum VtAngleUnits
    {
        VtAngleUnitsDegrees = 0,
        VtAngleUnitsGrads = 2,
        VtAngleUnitsRadians = 1
    }
}
