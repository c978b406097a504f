/*
 * Declares the dual COM interface for a chart legend: a Select call plus read-only access to its
 * text layout and location objects.
 */
namespace MSChart20Lib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("E9E074E8-BA0A-11D1-B137-0000F8753F5D")]
    public interface IVcLegend
    {
        /// <summary>
        /// PreserveSig on a void method drops the COM result, so a failed select raises no
        /// exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        void Select();
        /// <summary>
        /// Both properties are get-only and return interface pointers.
        /// </summary>
        TextLayout TextLayout { [return: MarshalAs(UnmanagedType.Interface)] get; }
        Location Location { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }
}
