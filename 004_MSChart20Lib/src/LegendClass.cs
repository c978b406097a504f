/*
 * Coclass for the chart legend, whose extern members are dispatched to the COM object. Select
 * keeps PreserveSig, so its failures raise no exception, and the two getters return interface
 * pointers.
 */
namespace MSChart20Lib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("E9E074E9-BA0A-11D1-B137-0000F8753F5D"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class LegendClass : IVcLegend, Legend
    {
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        public virtual extern void Select();
        public virtual extern TextLayout TextLayout { [return: MarshalAs(UnmanagedType.Interface)] get; }
        public virtual extern Location Location { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }
}
