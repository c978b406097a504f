/*
 * Coclass for one series. Select and get_TypeByChartType are extern and run in the COM object, the
 * latter mapping a chart type to a series type.
 */
namespace MSChart20Lib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E9E07512-BA0A-11D1-B137-0000F8753F5D"), ClassInterface(ClassInterfaceType.None), ComImport]
    public class SeriesClass : IVcSeries, Series
    {
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Select();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x12)]
        public virtual extern VtChSeriesType get_TypeByChartType([In] VtChChartType chartType);
    }
}
