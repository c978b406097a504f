/*
 * Declares the dual COM interface for the chart title, with one Select call.
 */
namespace MSChart20Lib
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [DefaultMember("_Text"), ComImport, Guid("E9E074E4-BA0A-11D1-B137-0000F8753F5D"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface IVcTitle
    {
        /// <summary>
        /// PreserveSig with a void return discards the COM result, so a failed select raises no
        /// exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        void Select();
    }
}
