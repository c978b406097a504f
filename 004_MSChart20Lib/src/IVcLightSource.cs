/*
 * Declares the dual COM interface for one light source, whose position and intensity are set
 * together as four floats in a single call.
 */
namespace MSChart20Lib
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), DefaultMember("_Intensity"), Guid("E9E074EC-BA0A-11D1-B137-0000F8753F5D"), ComImport]
    public interface IVcLightSource
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        void Set([In] float X, [In] float Y, [In] float Z, [In] float Intensity);
    }
}
