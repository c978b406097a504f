/*
 * Coclass for the chart title. Its one member, Select, keeps PreserveSig, so a failed select
 * returns without raising an exception.
 */
namespace MSChart20Lib
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, DefaultMember("_Text"), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E9E074E5-BA0A-11D1-B137-0000F8753F5D"), ClassInterface(ClassInterfaceType.None)]
    public class TitleClass : IVcTitle, Title
    {
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        public virtual extern void Select();
    }
}
