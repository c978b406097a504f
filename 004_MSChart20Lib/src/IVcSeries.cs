/*
 * Declares the dual COM interface for one chart series: a Select call and a parameterized property
 * that maps a chart type to a series type.
 */
namespace MSChart20Lib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("E9E07511-BA0A-11D1-B137-0000F8753F5D"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport]
    public interface IVcSeries
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x10)]
        void Select();
        /// <summary>
        /// SpecialName marks this as the getter of a parameterized property, and each call asks the
        /// COM object for the mapping.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x12), SpecialName]
        VtChSeriesType get_TypeByChartType([In] VtChChartType chartType);
    }
}
