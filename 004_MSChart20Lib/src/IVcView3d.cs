/*
 * Declares the COM interface that sets a 3D view's rotation and elevation together.
 */
namespace MSChart20Lib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("E9E074F2-BA0A-11D1-B137-0000F8753F5D"), ComImport]
    public interface IVcView3d
    {
        /// <summary>
        /// Both angles travel as float in a single call, so one is never set without the other.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Set([In] float Rotation, [In] float Elevation);
    }
}
