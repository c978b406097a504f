/*
 * Declares managed COM interop types for a chart component: class wrappers marked ComImport whose
 * extern methods the runtime forwards to a COM object, the interfaces those wrappers implement,
 * and an enum of numeric error codes. Constructing a wrapper with new asks COM to create the
 * object registered under that class's Guid. Each later call then crosses into the object through
 * the interface slot the method implements. No method has a managed body, so the component does
 * all validation, and the runtime turns a failing result into an exception except where
 * PreserveSig is set. Strings cross as BSTR, loosely typed values as VARIANT, and enumerators pass
 * through a custom marshaler so foreach works.
 */
namespace MSChart20Lib
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterface value 0 means the runtime generates no class interface, so callers reach Set
    /// through IVcCoor or the other listed interface rather than through the class itself.
    /// </summary>
    [ComImport, Guid("E9E074CA-BA0A-11D1-B137-0000F8753F5D"), TypeLibType((short) 2), ClassInterface((short) 0)]
    public class CoorClass : IVcCoor, Coor
    {
        /// <summary>
        /// The DispId matches the one on IVcCoor.Set, and the two declarations must stay in step
        /// when either is edited; the X and Y floats go to the component unchanged.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Set([In] float X, [In] float Y);
    }

    /// <summary>
    /// Wrapper for a grid of numeric values and row and column labels. Sizing, insertion, deletion,
    /// random filling and cell access are all extern calls, so which indices and counts are
    /// accepted is decided inside the component, not here.
    /// </summary>
    [ClassInterface((short) 0), ComImport, Guid("E9E074EB-BA0A-11D1-B137-0000F8753F5D"), TypeLibType((short) 2)]
    public class DataGridClass : IVcDataGrid, DataGrid
    {
        /// <summary>
        /// Row, column and count parameters are 16-bit, so callers holding int indices must cast,
        /// and values above 32767 cannot be passed; an unchecked cast wraps, e.g. (short)40000
        /// becomes -25536 and reaches the component as a negative index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        public virtual extern void DeleteColumns([In] short Column, [In] short Count);
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void InsertColumns([In] short Column, [In] short Count);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DeleteColumnLabels([In] short LabelIndex, [In] short Count);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void InsertColumnLabels([In] short LabelIndex, [In] short Count);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(9)]
        public virtual extern void DeleteRows([In] short Row, [In] short Count);
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void InsertRows([In] short Row, [In] short Count);
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DeleteRowLabels([In] short LabelIndex, [In] short Count);
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void InsertRowLabels([In] short LabelIndex, [In] short Count);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(13)]
        public virtual extern void RandomDataFill();
        /// <summary>
        /// The four counts are taken in this order: row labels, column labels, data rows, data
        /// columns. All are short, so swapping two still compiles; check argument order at every
        /// call.
        /// </summary>
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetSize([In] short RowLabelCount, [In] short ColumnLabelCount, [In] short DataRowCount, [In] short DataColumnCount);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        public virtual extern void InitializeLabels();
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RandomFillColumns([In] short Column, [In] short Count);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x11)]
        public virtual extern void RandomFillRows([In] short Row, [In] short Count);
        /// <summary>
        /// The source block is given as Top, Left, Bottom, Right, followed by two offsets; all six
        /// are short, so the same 32767 ceiling applies to the target position.
        /// </summary>
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void MoveData([In] short Top, [In] short Left, [In] short Bottom, [In] short Right, [In] short OverOffset, [In] short DownOffset);
        /// <summary>
        /// The result comes back through two out parameters, the value and a separate short flag. A
        /// caller reading a cell therefore needs both, and SetData takes the same pair as inputs so
        /// a value and its flag can be written back together.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x13)]
        public virtual extern void GetData([In] short Row, [In] short Column, out double DataPoint, out short nullFlag);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(20)]
        public virtual extern void SetData([In] short Row, [In] short Column, [In] double DataPoint, [In] short nullFlag);
        /// <summary>
        /// SpecialName marks these as property accessors. Only getters are declared for the
        /// composite labels, so from managed code they are read-only, and each returned BSTR is
        /// converted to a managed string by the marshaler.
        /// </summary>
        [DispId(0x16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_CompositeColumnLabel([In] short Column);
        [return: MarshalAs(UnmanagedType.BStr)][DispId(0x17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        public virtual extern string get_CompositeRowLabel([In] short Row);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName][return: MarshalAs(UnmanagedType.BStr)][DispId(0x18)]
        public virtual extern string get_RowLabel([In] short Row, [In] short LabelIndex);
        /// <summary>
        /// Shares DispId 0x18 with get_RowLabel because both are accessors of one indexed property
        /// keyed by Row and LabelIndex; the new text is passed last, as the property value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x18)]
        public virtual extern void set_RowLabel([In] short Row, [In] short LabelIndex, [In, MarshalAs(UnmanagedType.BStr)] string RowLabel);
    }

    /// <summary>
    /// The class Guid is the one used to create the object, while IVBDataObject carries its own
    /// Guid for the interface; the two differ in one digit and must not be swapped.
    /// </summary>
    [ComImport, Guid("2334D2B2-713E-11CF-8AE5-00AA00C00905"), ClassInterface((short) 0)]
    public class DataObjectClass : IVBDataObject, DataObject
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        /// <summary>
        /// The format code selects what to fetch, and the result is whatever VARIANT the object
        /// holds, surfaced as object, so the caller has to test its runtime type before using it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)][return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetData([In] short sFormat);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        public virtual extern bool GetFormat([In] short sFormat);
        /// <summary>
        /// Both arguments are optional VARIANTs. When one is omitted in C#, Type.Missing is passed,
        /// which is marshaled as a missing-parameter marker rather than as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        public virtual extern void SetData([In, Optional, MarshalAs(UnmanagedType.Struct)] object vValue, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vFormat);
    }

    /// <summary>
    /// Implementing IEnumerable lets foreach walk the file names through GetEnumerator; Add, Clear
    /// and Remove change the collection held inside the component.
    /// </summary>
    [ClassInterface((short) 0), ComImport, Guid("2334D2B4-713E-11CF-8AE5-00AA00C00905")]
    public class DataObjectFilesClass : IVBDataObjectFiles, DataObjectFiles, IEnumerable
    {
        /// <summary>
        /// vIndex is an optional VARIANT, so one declaration accepts any value type for the
        /// position without overloads; omitting it sends Type.Missing.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Add([In, MarshalAs(UnmanagedType.BStr)] string bstrFilename, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vIndex);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] object vIndex);
        /// <summary>
        /// DispId -4 is the standard COM id for the new-enumerator member. The custom marshaler
        /// wraps the returned COM enumerator in a managed IEnumerator, which is what makes foreach
        /// over this class possible.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4), TypeLibFunc((short) 0x40)][return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Only two argument-less calls are declared; whatever state ResetCustom and Select change is
    /// held in the component, not in this wrapper.
    /// </summary>
    [Guid("E9E0750F-BA0A-11D1-B137-0000F8753F5D"), ClassInterface((short) 0), ComImport, TypeLibType((short) 2)]
    public class DataPointClass : IVcDataPoint, DataPoint
    {
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ResetCustom();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        public virtual extern void Select();
    }

    /// <summary>
    /// DefaultMember names _Text as the default member for late-bound access, such as
    /// Type.InvokeMember called with an empty member name.
    /// </summary>
    [ClassInterface((short) 0), Guid("E9E0750D-BA0A-11D1-B137-0000F8753F5D"), TypeLibType((short) 2), ComImport, DefaultMember("_Text")]
    public class DataPointLabelClass : IVcDataPointLabel, DataPointLabel
    {
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ResetCustomLabel();
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Select();
    }

    [ClassInterface((short) 0), TypeLibType((short) 2), ComImport, Guid("E9E07510-BA0A-11D1-B137-0000F8753F5D")]
    public class DataPointsClass : IVcDataPoints, DataPoints, IEnumerable
    {
        /// <summary>
        /// Same DispId -4 and custom marshaler as DataObjectFilesClass, so foreach over the points
        /// yields items the same way even though the TypeLibFunc flag value differs.
        /// </summary>
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 1)][return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Accessor of an indexed property taking a short Index; the result arrives as an interface
        /// pointer marshaled to the DataPoint interface, and the valid index range is enforced by
        /// the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, TypeLibFunc((short) 0x40), DispId(2)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern DataPoint get__Item([In] short Index);
    }

    /// <summary>
    /// Every member has an explicit value, so reordering or sorting members never changes a code.
    /// Literals mix hex and decimal: InvalidPropertyValue is written as 380 and SetNotSupported as
    /// 0x17f, which is 383, so compare members rather than reading literals by eye.
    /// </summary>
    [Guid("ECB6C9A0-309B-11CF-93D5-0020AF99504A")]
    public enum ErrorConstants
    {
        DataNotSetForFormat = 0x2a4,
        DataObjectLocked = 0x2a0,
        ExpectedAnArgument = 0x2a1,
        FormatNotByteArray = 0x2a3,
        GetNotSupported = 0x18a,
        InvalidObjectUse = 0x1a9,
        InvalidProcedureCall = 5,
        InvalidPropertyValue = 380,
        RecursiveOleDrag = 0x2a2,
        SetNotSupported = 0x17f,
        /// <summary>
        /// The VtCh codes sit together from 0x7d0 to 0x7d5, that is 2000 to 2005.
        /// </summary>
        VtChError = 0x7d0,
        VtChErrorInvalidAxis = 0x7d4,
        VtChErrorInvalidHandle = 0x7d1,
        VtChErrorInvalidSeriesNumber = 0x7d3,
        VtChErrorNoData = 0x7d2,
        VtChErrorRestrictedVersion = 0x7d5,
        VtErrorActionCanceled = 0x45c,
        VtErrorArchivePointerMismatch = 0x456,
        VtErrorArchiveTypeMismatch = 0x455,
        VtErrorArchiveVersion = 0x454,
        VtErrorBufferTooSmall = 0x459,
        VtErrorCannotOpenFile = 0x457,
        VtErrorCopyingObject = 0x45a,
        VtErrorCorruptArchive = 0x453,
        VtErrorCorruptData = 0x3eb,
        VtErrorCreateWindow = 0x460,
        VtErrorDefaultFontSubstituted = 0x5e0,
        VtErrorDeletingDeletedObject = 0x3ea,
        VtErrorDeletingUsedObject = 0x3e9,
        VtErrorDisplay = 0x5dc,
        VtErrorDuplicateObject = 0x45b,
        VtErrorDuplicateSymbol = 0x4b5,
        VtErrorIdentifierTooBig = 0x4b1,
        VtErrorInvalidArgument = 0x44d,
        VtErrorInvalidFont = 0x5de,
        VtErrorInvalidFontName = 0x5dd,
        VtErrorInvalidIndex = 0x45d,
        VtErrorInvalidObject = 0x45f,
        VtErrorInvalidRequest = 0x450,
        VtErrorInvalidSyntax = 0x4b0,
        VtErrorInvalidTypeConversion = 0x45e,
        VtErrorLoadPicture = 0x462,
        VtErrorNoDisplayResources = 0x5df,
        VtErrorNoMemory = 0x44c,
        VtErrorNotFound = 0x44e,
        VtErrorNotImplemented = 0x3ec,
        VtErrorOSVersion = 0x461,
        VtErrorStreamIo = 0x451,
        VtErrorTooSmall = 0x44f,
        VtErrorUnableToLoadString = 0x458,
        VtErrorUnexpectedEOS = 0x4b4,
        VtErrorUnrecongizedFunction = 0x4b2,
        VtErrorUnrecongizedSymbol = 0x4b3,
        VtErrorUserIo = 0x452,
        /// <summary>
        /// At 0x3e8, or 1000, VtFail is the lowest Vt code apart from VtOk.
        /// </summary>
        VtFail = 0x3e8,
        /// <summary>
        /// VtOk is the only member equal to zero, so it is also the value of
        /// default(ErrorConstants) and of an uninitialized field of this type.
        /// </summary>
        VtOk = 0,
        WrongClipboardFormat = 0x1cd
    }

    [ComImport, Guid("E9E074E7-BA0A-11D1-B137-0000F8753F5D"), ClassInterface((short) 0), DefaultMember("_Text"), TypeLibType((short) 2)]
    public class FootnoteClass : IVcFootnote, Footnote
    {
        /// <summary>
        /// Unlike the other calls in this document, this one is marked PreserveSig, so the runtime
        /// does not convert a failing result into an exception here, and with a void return the
        /// caller receives no failure signal.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        public virtual extern void Select();
    }

    /// <summary>
    /// With no InterfaceType attribute, a ComImport interface is treated as dual, and declaration
    /// order fixes the vtable slots the runtime calls, so members must not be reordered or inserted
    /// in the middle.
    /// </summary>
    [ComImport, Guid("2334D2B1-713E-11CF-8AE5-00AA00C00905"), TypeLibType((short) 4304)]
    public interface IVBDataObject
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void Clear();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetData([In] short sFormat);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        bool GetFormat([In] short sFormat);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetData([In, MarshalAs(UnmanagedType.Struct), Optional] object vValue, [In, MarshalAs(UnmanagedType.Struct), Optional] object vFormat);
    }

    /// <summary>
    /// GetEnumerator is redeclared with new so that this interface's own slot carries DispId -4 and
    /// the custom marshaler, instead of relying on the plain IEnumerable declaration.
    /// </summary>
    [ComImport, Guid("2334D2B3-713E-11CF-8AE5-00AA00C00905"), TypeLibType((short) 4304)]
    public interface IVBDataObjectFiles : IEnumerable
    {
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Add([In, MarshalAs(UnmanagedType.BStr)] string bstrFilename, [In, MarshalAs(UnmanagedType.Struct), Optional] object vIndex);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clear();
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] object vIndex);
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40)][return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Set takes three short channel values in Red, Green, Blue order; none of the classes in this
    /// document lists IVcColor among its interfaces.
    /// </summary>
    [ComImport, TypeLibType((short) 4304), Guid("E9E074CF-BA0A-11D1-B137-0000F8753F5D")]
    public interface IVcColor
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        void Set([In] short Red, [In] short Green, [In] short Blue);
    }

    [ComImport, TypeLibType((short) 4304), Guid("E9E074C9-BA0A-11D1-B137-0000F8753F5D")]
    public interface IVcCoor
    {
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Set([In] float X, [In] float Y);
    }

    /// <summary>
    /// Method order matches DataGridClass and defines the vtable layout the runtime binds to. The
    /// class's extern methods implement these slots, so any edit to a signature or DispId must be
    /// made in both declarations.
    /// </summary>
    [ComImport, Guid("E9E074EA-BA0A-11D1-B137-0000F8753F5D"), TypeLibType((short) 4304)]
    public interface IVcDataGrid
    {
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DeleteColumns([In] short Column, [In] short Count);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        void InsertColumns([In] short Column, [In] short Count);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DeleteColumnLabels([In] short LabelIndex, [In] short Count);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void InsertColumnLabels([In] short LabelIndex, [In] short Count);
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DeleteRows([In] short Row, [In] short Count);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        void InsertRows([In] short Row, [In] short Count);
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DeleteRowLabels([In] short LabelIndex, [In] short Count);
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void InsertRowLabels([In] short LabelIndex, [In] short Count);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(13)]
        void RandomDataFill();
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetSize([In] short RowLabelCount, [In] short ColumnLabelCount, [In] short DataRowCount, [In] short DataColumnCount);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        void InitializeLabels();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x10)]
        void RandomFillColumns([In] short Column, [In] short Count);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x11)]
        void RandomFillRows([In] short Row, [In] short Count);
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MoveData([In] short Top, [In] short Left, [In] short Bottom, [In] short Right, [In] short OverOffset, [In] short DownOffset);
        /// <summary>
        /// Both out parameters are filled by the component on success; if the call fails the
        /// runtime throws before the caller reads them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x13)]
        void GetData([In] short Row, [In] short Column, out double DataPoint, out short nullFlag);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(20)]
        void SetData([In] short Row, [In] short Column, [In] double DataPoint, [In] short nullFlag);
        [DispId(0x16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName][return: MarshalAs(UnmanagedType.BStr)]
        string get_CompositeColumnLabel([In] short Column);
        [return: MarshalAs(UnmanagedType.BStr)][DispId(0x17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        string get_CompositeRowLabel([In] short Row);
        [DispId(0x18), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName][return: MarshalAs(UnmanagedType.BStr)]
        string get_RowLabel([In] short Row, [In] short LabelIndex);
        /// <summary>
        /// The property value parameter comes last, after the two index parameters, which is how
        /// COM orders the arguments of an indexed property setter.
        /// </summary>
        [DispId(0x18), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_RowLabel([In] short Row, [In] short LabelIndex, [In, MarshalAs(UnmanagedType.BStr)] string RowLabel);
    }
}
