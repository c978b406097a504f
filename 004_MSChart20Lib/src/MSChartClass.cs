/*
 * Managed class for the chart control itself: a licensed, creatable COM control whose members are
 * all extern and run inside the COM object. Data is shaped by the row and column properties and
 * read or written whole through ChartData, the default member at DispId 0. Child objects such as
 * Title, Legend, Plot and DataGrid come back as interface pointers. The selection calls share one
 * shape, a part plus four short indices, so what GetSelectedPart or TwipsToChartPart returns has
 * the form SelectPart takes.
 */
namespace MSChart20Lib
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// FLicensed means creation needs a license for the control. The ComSourceInterfaces string
    /// lists event interfaces separated by null characters.
    /// </summary>
    [Guid("3A2B370C-BA0A-11D1-B137-0000F8753F5D"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl), ComSourceInterfaces("MSChart20Lib._DMSChartEvents\0\0"), DefaultMember("ChartData"), ComImport, ClassInterface(ClassInterfaceType.None)]
    public class MSChartClass : _DMSChart, MSChart, _DMSChartEvents_Event
    {
        /// <summary>
        /// DispId -552 is the standard about-box slot, and this member is hidden from browsers.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void AboutBox();
        /// <summary>
        /// DispId -550 is the standard refresh slot.
        /// </summary>
        [DispId(-550), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Refresh();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x31)]
        public virtual extern void EditPaste();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(50)]
        public virtual extern void EditCopy();
        [DispId(0x34), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Layout();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x35)]
        public virtual extern void ToDefaults();
        /// <summary>
        /// Takes five shorts, a part and four indices, the same five values GetSelectedPart
        /// reports.
        /// </summary>
        [DispId(0x38), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SelectPart([In] short part, [In] short index1, [In] short index2, [In] short index3, [In] short index4);
        /// <summary>
        /// Reports the current selection through five out shorts, in the order SelectPart accepts
        /// them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x39)]
        public virtual extern void GetSelectedPart(out short part, out short index1, out short index2, out short index3, out short index4);
        /// <summary>
        /// Converts a point given as two ints into a chart part, filling the same five out values
        /// as GetSelectedPart.
        /// </summary>
        [DispId(0x3b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void TwipsToChartPart([In] int xVal, [In] int yVal, out short part, out short index1, out short index2, out short index3, out short index4);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x610)]
        public virtual extern void OLEDrag();
        [DispId(1)]
        public virtual extern bool AutoIncrement { get; set; }
        [DispId(2)]
        public virtual extern bool RandomFill { get; set; }
        [DispId(3)]
        public virtual extern VtChChartType chartType { get; set; }
        /// <summary>
        /// Row, Column and their counts are shorts, so each is capped at 32767.
        /// </summary>
        [DispId(4)]
        public virtual extern short Column { get; set; }
        [DispId(5)]
        public virtual extern short ColumnCount { get; set; }
        /// <summary>
        /// String properties marshal as BSTR in both directions.
        /// </summary>
        [DispId(6)]
        public virtual extern string ColumnLabel { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(7)]
        public virtual extern short ColumnLabelCount { get; set; }
        [DispId(8)]
        public virtual extern short ColumnLabelIndex { get; set; }
        [DispId(9)]
        public virtual extern string Data { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(10)]
        public virtual extern string FootnoteText { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(11)]
        public virtual extern bool Repaint { get; set; }
        [DispId(12)]
        public virtual extern short Row { get; set; }
        [DispId(13)]
        public virtual extern short RowCount { get; set; }
        [DispId(14)]
        public virtual extern string RowLabel { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(15)]
        public virtual extern short RowLabelCount { get; set; }
        [DispId(16)]
        public virtual extern short RowLabelIndex { get; set; }
        [DispId(17)]
        public virtual extern short SeriesColumn { get; set; }
        [DispId(18)]
        public virtual extern VtChSeriesType SeriesType { get; set; }
        [DispId(19)]
        public virtual extern bool ShowLegend { get; set; }
        [DispId(23)]
        public virtual extern VtChDrawMode DrawMode { get; set; }
        /// <summary>
        /// DispId -504 is the standard border style slot.
        /// </summary>
        [DispId(-504)]
        public virtual extern VtBorderStyle BorderStyle { get; set; }
        /// <summary>
        /// DispId -514 is the standard enabled slot.
        /// </summary>
        [DispId(-514)]
        public virtual extern bool Enabled { get; set; }
        /// <summary>
        /// DispId -515 is the standard window handle slot, and this property is read-only.
        /// </summary>
        [DispId(-515)]
        public virtual extern int hWnd { get; }
        /// <summary>
        /// Title and Footnote are get-only object properties, while TitleText and FootnoteText read
        /// and write the text as plain strings.
        /// </summary>
        [DispId(26)]
        public virtual extern Title Title { [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(27)]
        public virtual extern Footnote Footnote { [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(28)]
        public virtual extern string TitleText { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(29)]
        public virtual extern bool Stacking { get; set; }
        [DispId(30)]
        public virtual extern VtTextLengthType TextLengthType { get; set; }
        [DispId(32)]
        public virtual extern bool AllowSelections { get; set; }
        [DispId(33)]
        public virtual extern bool AllowSeriesSelection { get; set; }
        [DispId(34)]
        public virtual extern bool AllowDynamicRotation { get; set; }
        [DispId(35)]
        public virtual extern short ActiveSeriesCount { get; }
        [DispId(36)]
        public virtual extern Backdrop Backdrop { [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(38)]
        public virtual extern Legend Legend { [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(39)]
        public virtual extern DataGrid DataGrid { [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(40)]
        public virtual extern Plot Plot { [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(43)]
        public virtual extern bool AllowDithering { get; set; }
        [DispId(45)]
        public virtual extern bool DoSetCursor { get; set; }
        [DispId(47)]
        public virtual extern bool Chart3d { get; }
        /// <summary>
        /// DispId 0 together with DefaultMember makes ChartData the default property.
        /// UnmanagedType.Struct marshals the object as a VARIANT, so it can carry an array or a
        /// single value.
        /// </summary>
        [DispId(0)]
        public virtual extern object ChartData { [return: MarshalAs(UnmanagedType.Struct)] get; [param: MarshalAs(UnmanagedType.Struct)] set; }
        /// <summary>
        /// Takes and returns a DataSource interface from the msdatasrc library.
        /// </summary>
        [DispId(71)]
        public virtual extern msdatasrc.DataSource DataSource { [return: MarshalAs(UnmanagedType.Interface)] get; [param: MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(72)]
        public virtual extern int Chart { get; }
        [DispId(74)]
        public virtual extern VtMousePointer MousePointer { get; set; }
        [DispId(75)]
        public virtual extern string DataMember { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// OLEDragMode and OLEDropMode use the enums of the same names declared below.
        /// </summary>
        [DispId(1550)]
        public virtual extern OLEDragConstants OLEDragMode { get; set; }
        [DispId(1551)]
        public virtual extern OLEDropConstants OLEDropMode { get; set; }
    }
}
