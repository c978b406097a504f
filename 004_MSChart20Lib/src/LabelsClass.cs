/*
 * Coclass for the label collection. ClassInterfaceType.None generates no class interface, so
 * callers reach its members through IVcLabels or Labels.
 */
namespace MSChart20Lib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    [Guid("E9E0750B-BA0A-11D1-B137-0000F8753F5D"), ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class LabelsClass : IVcLabels, Labels, IEnumerable
    {
        /// <summary>
        /// The body of this extern method lives in the COM object, and the marshaler wraps the
        /// returned enumerator so foreach works.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Matches IVcLabels.get_Item, including DispId 0 as the default member and a short index.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Label get_Item([In] short LabelIndex);
    }
}
