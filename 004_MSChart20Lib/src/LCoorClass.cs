/*
 * Coclass for the coordinate pair. Creating it with new makes the runtime create the COM object,
 * and Set forwards X and Y to it.
 */
namespace MSChart20Lib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("E9E074CC-BA0A-11D1-B137-0000F8753F5D"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComImport]
    public class LCoorClass : IVcLCoor, LCoor
    {
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Set([In] int X, [In] int Y);
    }
}
