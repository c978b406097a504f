/*
 * Declares the COM collection of light sources. Managed code can enumerate it with foreach, add a
 * light from position and intensity, remove one by index, and read one by index. Add returns a
 * LightSource interface, while Remove and get__Item take 16-bit indices.
 */
namespace MSChart20Lib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("E9E074EE-BA0A-11D1-B137-0000F8753F5D")]
    public interface IVcLightSources : IEnumerable
    {
        /// <summary>
        /// DispId -4 is the enumerator slot, and the marshaler adapts the COM enumerator so foreach
        /// works.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// The four floats match the arguments of LightSource.Set, so a light can be created
        /// already positioned in one call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        LightSource Add([In] float X, [In] float Y, [In] float Z, [In] float Intensity);
        /// <summary>
        /// Index is a short, so positions above 32767 cannot be passed.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([In] short Index);
        /// <summary>
        /// Hidden from type-library browsers and reached from C# as the method get__Item.
        /// </summary>
        [SpecialName, DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        LightSource get__Item([In] short Index);
    }
}
