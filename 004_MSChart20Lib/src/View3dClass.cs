/*
 * Coclass for the 3D view. Its extern Set passes rotation and elevation to the COM object as two
 * floats in a single call.
 */
namespace MSChart20Lib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E9E074F3-BA0A-11D1-B137-0000F8753F5D"), ClassInterface(ClassInterfaceType.None)]
    public class View3dClass : IVcView3d, View3d
    {
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Set([In] float Rotation, [In] float Elevation);
    }
}
