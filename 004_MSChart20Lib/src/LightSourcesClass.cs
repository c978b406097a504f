/*
 * Coclass for the light source collection, implementing IVcLightSources and LightSources with
 * extern members that run in the COM object. ClassInterfaceType.None generates no class interface,
 * so callers reach these members through those interfaces.
 */
namespace MSChart20Lib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    [Guid("E9E074EF-BA0A-11D1-B137-0000F8753F5D"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
    public class LightSourcesClass : IVcLightSources, LightSources, IEnumerable
    {
        /// <summary>
        /// The custom marshaler turns the COM enumerator into an IEnumerator so foreach can walk
        /// the lights.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Returns the light built from the four floats as a LightSource interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern LightSource Add([In] float X, [In] float Y, [In] float Z, [In] float Intensity);
        /// <summary>
        /// Removal takes a 16-bit index, and because PreserveSig is not set, a failing HRESULT
        /// surfaces as an exception.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In] short Index);
        /// <summary>
        /// Hidden accessor reached as get__Item(index); like Remove, it takes a short.
        /// </summary>
        [SpecialName, DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern LightSource get__Item([In] short Index);
    }
}
