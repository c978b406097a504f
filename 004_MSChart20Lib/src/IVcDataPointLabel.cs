/*
 * Declares the dual COM interface for a data point label, with two calls: reset the custom label
 * settings and select the label. Both run in the COM object, and a failing HRESULT becomes an
 * exception.
 */
namespace MSChart20Lib
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport, Guid("E9E0750C-BA0A-11D1-B137-0000F8753F5D"), DefaultMember("_Text")]
    public interface IVcDataPointLabel
    {
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetCustomLabel();
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Select();
    }
}
