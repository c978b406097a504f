/*
 * Declares a COM collection of labels that can be enumerated with foreach through the custom
 * marshaler and indexed through the default member.
 */
namespace MSChart20Lib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("E9E0750A-BA0A-11D1-B137-0000F8753F5D")]
    public interface IVcLabels : IEnumerable
    {
        /// <summary>
        /// The marshaler converts the COM enumerator returned for DispId -4 into an IEnumerator,
        /// and new replaces the inherited IEnumerable signature.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// DispId 0 makes get_Item the default member, so late-bound callers can index the
        /// collection directly. LabelIndex is a short, which limits it to -32768 through 32767.
        /// </summary>
        [SpecialName, DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Label get_Item([In] short LabelIndex);
    }
}
