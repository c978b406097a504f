/*
 * Declares the COM interface that sets pie weighting from a basis and a style given together.
 */
namespace MSChart20Lib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("E9E074FA-BA0A-11D1-B137-0000F8753F5D"), ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface IVcWeighting
    {
        /// <summary>
        /// Both arguments are enums and cross COM as their integer values in one call.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Set([In] VtChPieWeightBasis Basis, [In] VtChPieWeightStyle Style);
    }
}
