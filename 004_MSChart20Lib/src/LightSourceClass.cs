/*
 * Coclass for one light source. Its only member, Set, runs in the COM object and takes X, Y, Z and
 * intensity as floats in one call.
 */
namespace MSChart20Lib
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("E9E074ED-BA0A-11D1-B137-0000F8753F5D"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport, DefaultMember("_Intensity")]
    public class LightSourceClass : IVcLightSource, LightSource
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        public virtual extern void Set([In] float X, [In] float Y, [In] float Z, [In] float Intensity);
    }
}
