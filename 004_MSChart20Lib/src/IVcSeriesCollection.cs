/*
 * Declares the COM collection of series, offering foreach enumeration, a count and positional
 * access by a 16-bit index.
 */
namespace MSChart20Lib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    [ComImport, Guid("E9E07513-BA0A-11D1-B137-0000F8753F5D"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface IVcSeriesCollection : IEnumerable
    {
        /// <summary>
        /// DispId -4 is the enumerator slot. The marshaler turns the COM enumerator into an
        /// IEnumerator, and new hides the inherited IEnumerable method.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// Count is a method, not a property, so callers write Count() and get an int, while
        /// indices passed to get__Item are short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        int Count();
        /// <summary>
        /// Hidden accessor reached as get__Item(index), limited to -32768 through 32767 by its
        /// short parameter.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), SpecialName, DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Series get__Item([In] short Index);
    }
}
