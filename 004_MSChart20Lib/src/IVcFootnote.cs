/*
 * Declares the dual COM interface for a chart footnote, with a single Select call.
 */
namespace MSChart20Lib
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("E9E074E6-BA0A-11D1-B137-0000F8753F5D"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), DefaultMember("_Text")]
    public interface IVcFootnote
    {
        /// <summary>
        /// PreserveSig with a void return means a failing result from the COM object is not turned
        /// into an exception, unlike calls without that flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        void Select();
    }
}
