/*
 * Declares a dual COM interface for a chart data point. Both calls run inside the COM object
 * through runtime interop, and a failing HRESULT from either one comes back as an exception.
 */
namespace MSChart20Lib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("E9E0750E-BA0A-11D1-B137-0000F8753F5D"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface IVcDataPoint
    {
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetCustom();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        void Select();
    }
}
