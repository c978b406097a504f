/*
 * Declares the managed COM interop types for a chart control: a dispatch interface, many
 * integer-coded enums, and two COM classes that can be created with new. None of the interface or
 * class members has a managed body. Every call passes through the runtime's COM interop layer to
 * the native object. So the GUIDs, DispIds, member order, parameter types and enum values here
 * must match the native type library exactly. The enums name the integer codes that cross that
 * boundary, and several of them appear directly in the signatures of the interface and of the two
 * classes.
 */
namespace MSChart20Lib {

    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Dispatch interface for MSChart Control
    /// </summary>
    [ComImport()]
    [Guid("3A2B370A-BA0A-11D1-B137-0000F8753F5D")]
    [TypeLibType(4304)]
    [DefaultMember("ChartData")]
    public interface _DMSChart {
        
        /// <summary>
        /// The interface has no InterfaceType attribute, so the runtime treats it as dual.
        /// Early-bound calls go through vtable slots assigned in declaration order, beginning with
        /// this method, while late-bound callers use the DispId. Moving, inserting or removing any
        /// member, or changing any DispId, sends calls to the wrong native entry. Like every method
        /// here, it is carried out by the runtime's COM call stub, and a failing result comes back
        /// as a COM exception.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(64)]
        void AboutBox();
        
        /// <summary>
        /// Negative DispIds, as here and on AboutBox, BorderStyle, Enabled and hWnd, are fixed
        /// identifiers from the native type library and must be kept exactly as written.
        /// </summary>
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh();
        
        /// <summary>
        /// DispIds need not be contiguous or sorted. The methods use 49 and 50, then 52 with 51
        /// absent, and the properties later jump from 19 to 23 and back down to -504. For
        /// late-bound calls the id alone selects the member, so the gaps are not slots to fill.
        /// </summary>
        [DispId(49)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EditPaste();
        
        /// <summary>
        /// Declared after EditPaste even though its DispId is higher by only one. Declaration
        /// order, not DispId order, fixes the vtable position, so sorting members by id would shift
        /// slots.
        /// </summary>
        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EditCopy();
        
        [DispId(52)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Layout();
        
        [DispId(53)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ToDefaults();
        
        /// <summary>
        /// All five shorts are passed by value and marked In, so the control receives copies and
        /// nothing is written back. They have the same order and types as the out values of
        /// GetSelectedPart and TwipsToChartPart, so a set read from either can be passed straight
        /// back here. VtChPartType is int-based, so using it for part needs an explicit cast; for
        /// example, (short)VtChPartType.VtChPartTypeLegend gives 3.
        /// </summary>
        [DispId(56)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectPart([In()] short part, [In()] short index1, [In()] short index2, [In()] short index3, [In()] short index4);
        
        /// <summary>
        /// All five values are out parameters, so the caller need not initialise them. The
        /// marshaller copies what the control writes into the caller's variables once the call
        /// returns. Their order matches SelectPart: part first, then index1 to index4.
        /// </summary>
        [DispId(57)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetSelectedPart(out short part, out short index1, out short index2, out short index3, out short index4);
        
        /// <summary>
        /// Takes the point as two 32-bit ints, unlike the shorts used by the neighbouring methods.
        /// It fills the same five out values as GetSelectedPart, in the same order.
        /// </summary>
        [DispId(59)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TwipsToChartPart([In()] int xVal, [In()] int yVal, out short part, out short index1, out short index2, out short index3, out short index4);
        
        /// <summary>
        /// DispId 1552 belongs with OLEDragMode (1550) and OLEDropMode (1551) at the end of the
        /// interface, well away from the low-numbered chart members.
        /// </summary>
        [DispId(1552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OLEDrag();

        /// <summary>
        /// Properties of the control, with the DispIds that the AxHost wrapper declares for them.
        /// </summary>
        [DispId(1)]
        bool AutoIncrement { get; set; }

        /// <summary>
        /// In the dual layout, each property with both get and set takes two slots, getter first.
        /// Adding a setter to a read-only property, or removing one, therefore also shifts every
        /// later member.
        /// </summary>
        [DispId(2)]
        bool RandomFill { get; set; }

        /// <summary>
        /// Typed as VtChChartType, whose numbers differ from VtChSeriesType for the same shape. A
        /// 3D line is 2 here but 5 in VtChSeriesType, so converting one enum to the other through
        /// int picks a different shape.
        /// </summary>
        [DispId(3)]
        VtChChartType chartType { get; set; }

        /// <summary>
        /// Column, Row and the count and index properties are shorts, so the managed side can pass
        /// at most 32767. A larger int needs a range check before the cast, because an unchecked
        /// cast wraps; for example, (short)40000 becomes -25536.
        /// </summary>
        [DispId(4)]
        short Column { get; set; }

        [DispId(5)]
        short ColumnCount { get; set; }

        /// <summary>
        /// Marshalled as a BSTR both ways. The setter's string is converted to a BSTR for the call,
        /// and the BSTR returned by the getter becomes a new managed string, after which the
        /// marshaller releases the native copy.
        /// </summary>
        [DispId(6)]
        string ColumnLabel { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(7)]
        short ColumnLabelCount { get; set; }

        [DispId(8)]
        short ColumnLabelIndex { get; set; }

        /// <summary>
        /// Uses the same BSTR marshalling as ColumnLabel, so only text crosses here, unlike
        /// ChartData, which is marshalled as a VARIANT.
        /// </summary>
        [DispId(9)]
        string Data { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(10)]
        string FootnoteText { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(11)]
        bool Repaint { get; set; }

        [DispId(12)]
        short Row { get; set; }

        [DispId(13)]
        short RowCount { get; set; }

        [DispId(14)]
        string RowLabel { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(15)]
        short RowLabelCount { get; set; }

        [DispId(16)]
        short RowLabelIndex { get; set; }

        [DispId(17)]
        short SeriesColumn { get; set; }

        [DispId(18)]
        VtChSeriesType SeriesType { get; set; }

        [DispId(19)]
        bool ShowLegend { get; set; }

        /// <summary>
        /// Takes VtChDrawMode, whose only named values are 0 and 1. C# still lets any int be cast
        /// to the enum, and such a value is passed to the control unchanged.
        /// </summary>
        [DispId(23)]
        VtChDrawMode DrawMode { get; set; }

        [DispId(-504)]
        VtBorderStyle BorderStyle { get; set; }

        [DispId(-514)]
        bool Enabled { get; set; }

        /// <summary>
        /// Has a getter only, so it takes a single slot in the dual layout, unlike Enabled just
        /// above, which takes two.
        /// </summary>
        [DispId(-515)]
        int hWnd { get; }

        /// <summary>
        /// Has a getter only. The object comes back as a COM interface pointer wrapped in a runtime
        /// callable wrapper, and the property itself cannot be assigned from managed code.
        /// Footnote, Backdrop, Legend, DataGrid and Plot below are declared the same way.
        /// </summary>
        [DispId(26)]
        Title Title { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(27)]
        Footnote Footnote { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(28)]
        string TitleText { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(29)]
        bool Stacking { get; set; }

        [DispId(30)]
        VtTextLengthType TextLengthType { get; set; }

        [DispId(32)]
        bool AllowSelections { get; set; }

        [DispId(33)]
        bool AllowSeriesSelection { get; set; }

        [DispId(34)]
        bool AllowDynamicRotation { get; set; }

        [DispId(35)]
        short ActiveSeriesCount { get; }

        [DispId(36)]
        Backdrop Backdrop { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(38)]
        Legend Legend { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(39)]
        DataGrid DataGrid { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(40)]
        Plot Plot { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(43)]
        bool AllowDithering { get; set; }

        [DispId(45)]
        bool DoSetCursor { get; set; }

        [DispId(47)]
        bool Chart3d { get; }

        /// <summary>
        /// DispId 0, together with the DefaultMember attribute on the interface, makes this the
        /// default member, which late-bound callers reach without naming it. UnmanagedType.Struct
        /// on an object marshals it as a VARIANT. The setter accepts any value the marshaller can
        /// turn into a VARIANT, and the getter returns whatever type the control puts in it.
        /// </summary>
        [DispId(0)]
        object ChartData { [return: MarshalAs(UnmanagedType.Struct)] get; [param: MarshalAs(UnmanagedType.Struct)] set; }

        /// <summary>
        /// Marshalled as an interface pointer in both directions, typed as msdatasrc.DataSource
        /// from a namespace outside this one.
        /// </summary>
        [DispId(71)]
        msdatasrc.DataSource DataSource { [return: MarshalAs(UnmanagedType.Interface)] get; [param: MarshalAs(UnmanagedType.Interface)] set; }

        [DispId(72)]
        int Chart { get; }

        /// <summary>
        /// Takes VtMousePointer, whose named values run from 0 to 15 without gaps.
        /// </summary>
        [DispId(74)]
        VtMousePointer MousePointer { get; set; }

        [DispId(75)]
        string DataMember { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(1550)]
        OLEDragConstants OLEDragMode { get; set; }

        [DispId(1551)]
        OLEDropConstants OLEDropMode { get; set; }
    }

    /// <summary>
    /// Like every enum in this namespace, its members cross the COM boundary as their int values,
    /// so the native side sees the numbers, not the names. Renumbering a member silently changes
    /// its meaning, and the Guid ties the enum to its type-library entry.
    /// </summary>
    [Guid("C091D28B-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChPartType {        
        
        VtChPartTypeChart = 0,
        
        VtChPartTypeTitle = 1,
        
        VtChPartTypeFootnote = 2,
        
        VtChPartTypeLegend = 3,
        
        VtChPartTypePlot = 4,
        
        VtChPartTypeSeries = 5,
        
        VtChPartTypeSeriesLabel = 6,
        
        VtChPartTypePoint = 7,
        
        VtChPartTypePointLabel = 8,
        
        VtChPartTypeAxis = 9,
        
        VtChPartTypeAxisLabel = 10,
        
        VtChPartTypeAxisTitle = 11,
        
        VtChPartTypeSeriesName = 12,
        
        VtChPartTypePointName = 13,
        
        /// <summary>
        /// Equals 14, the number of members before it (0 through 13), so it can serve as an
        /// exclusive upper bound when iterating the named part values.
        /// </summary>
        VtChPartTypeCount = 14,
    }

    [Guid("C091D28A-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChSeriesType {
        
        /// <summary>
        /// The negative values -2 and -1 lie outside the 0-based run that VtChSeriesTypeCount
        /// counts. A check such as value &gt;= 0 &amp;&amp; value &lt; VtChSeriesTypeCount excludes
        /// them.
        /// </summary>
        [TypeLibVar(64)]
        VtChSeriesTypeVaries = -2,
        
        VtChSeriesTypeDefault = -1,
        
        VtChSeriesType3dBar = 0,
        
        VtChSeriesType2dBar = 1,
        
        [TypeLibVar(64)]
        VtChSeriesType3dHorizontalBar = 2,
        
        [TypeLibVar(64)]
        VtChSeriesType2dHorizontalBar = 3,
        
        [TypeLibVar(64)]
        VtChSeriesType3dClusteredBar = 4,
        
        /// <summary>
        /// Same shape name as VtChChartType3dLine, but numbered 5 here against 2 there, so the two
        /// enums cannot be exchanged by value.
        /// </summary>
        VtChSeriesType3dLine = 5,
        
        VtChSeriesType2dLine = 6,
        
        VtChSeriesType3dArea = 7,
        
        VtChSeriesType2dArea = 8,
        
        VtChSeriesType3dStep = 9,
        
        VtChSeriesType2dStep = 10,
        
        VtChSeriesType2dXY = 11,
        
        [TypeLibVar(64)]
        VtChSeriesType2dPolar = 12,
        
        [TypeLibVar(64)]
        VtChSeriesType2dRadarLine = 13,
        
        [TypeLibVar(64)]
        VtChSeriesType2dRadarArea = 14,
        
        [TypeLibVar(64)]
        VtChSeriesType2dBubble = 15,
        
        [TypeLibVar(64)]
        VtChSeriesType2dHiLo = 16,
        
        [TypeLibVar(64)]
        VtChSeriesType2dHLC = 17,
        
        [TypeLibVar(64)]
        VtChSeriesType2dHLCRight = 18,
        
        [TypeLibVar(64)]
        VtChSeriesType2dOHLC = 19,
        
        [TypeLibVar(64)]
        VtChSeriesType2dOHLCBar = 20,
        
        [TypeLibVar(64)]
        VtChSeriesType2dGantt = 21,
        
        [TypeLibVar(64)]
        VtChSeriesType3dGantt = 22,
        
        [TypeLibVar(64)]
        VtChSeriesType3dPie = 23,
        
        VtChSeriesType2dPie = 24,
        
        [TypeLibVar(64)]
        VtChSeriesType3dDoughnut = 25,
        
        [TypeLibVar(64)]
        VtChSeriesType2dDates = 26,
        
        [TypeLibVar(64)]
        VtChSeriesType3dBarHiLo = 27,
        
        [TypeLibVar(64)]
        VtChSeriesType2dBarHiLo = 28,
        
        [TypeLibVar(64)]
        VtChSeriesType3dHorizontalBarHiLo = 29,
        
        [TypeLibVar(64)]
        VtChSeriesType2dHorizontalBarHiLo = 30,
        
        [TypeLibVar(64)]
        VtChSeriesType3dClusteredBarHiLo = 31,
        
        [TypeLibVar(64)]
        VtChSeriesType3dSurface = 32,
        
        [TypeLibVar(64)]
        VtChSeriesType2dContour = 33,
        
        [TypeLibVar(64)]
        VtChSeriesType3dXYZ = 34,
        
        /// <summary>
        /// 35 is the number of members from 0 to 34; the two negative members are not counted in
        /// it.
        /// </summary>
        [TypeLibVar(64)]
        VtChSeriesTypeCount = 35,
    }

    /// <summary>
    /// Starts at 0 and has no Varies or Default entries, unlike VtChSeriesType. It also names
    /// Combination and Scatter kinds that have no VtChSeriesType member of the same name.
    /// </summary>
    [Guid("C091D289-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChChartType {
        
        VtChChartType3dBar = 0,
        
        VtChChartType2dBar = 1,
        
        VtChChartType3dLine = 2,
        
        VtChChartType2dLine = 3,
        
        VtChChartType3dArea = 4,
        
        VtChChartType2dArea = 5,
        
        VtChChartType3dStep = 6,
        
        VtChChartType2dStep = 7,
        
        VtChChartType3dCombination = 8,
        
        VtChChartType2dCombination = 9,
        
        [TypeLibVar(64)]
        VtChChartType3dHorizontalBar = 10,
        
        [TypeLibVar(64)]
        VtChChartType2dHorizontalBar = 11,
        
        [TypeLibVar(64)]
        VtChChartType3dClusteredBar = 12,
        
        [TypeLibVar(64)]
        VtChChartType3dPie = 13,
        
        VtChChartType2dPie = 14,
        
        [TypeLibVar(64)]
        VtChChartType3dDoughnut = 15,
        
        VtChChartType2dXY = 16,
        
        [TypeLibVar(64)]
        VtChChartType2dPolar = 17,
        
        [TypeLibVar(64)]
        VtChChartType2dRadar = 18,
        
        [TypeLibVar(64)]
        VtChChartType2dBubble = 19,
        
        [TypeLibVar(64)]
        VtChChartType2dHiLo = 20,
        
        [TypeLibVar(64)]
        VtChChartType2dGantt = 21,
        
        [TypeLibVar(64)]
        VtChChartType3dGantt = 22,
        
        [TypeLibVar(64)]
        VtChChartType3dSurface = 23,
        
        [TypeLibVar(64)]
        VtChChartType2dContour = 24,
        
        [TypeLibVar(64)]
        VtChChartType3dScatter = 25,
        
        [TypeLibVar(64)]
        VtChChartType3dXYZ = 26,
        
        /// <summary>
        /// 27 is the number of members from 0 through 26.
        /// </summary>
        [TypeLibVar(64)]
        VtChChartTypeCount = 27,
    }

    [Guid("C091D294-BD43-11D1-B137-0000F8753F5D")]
    [TypeLibType(16)]
    public enum VtChDateIntervalType {
        
        VtChDateIntervalTypeNone = 0,
        
        VtChDateIntervalTypeDaily = 1,
        
        VtChDateIntervalTypeWeekly = 2,
        
        VtChDateIntervalTypeSemimonthly = 3,
        
        VtChDateIntervalTypeMonthly = 4,
        
        VtChDateIntervalTypeYearly = 5,
    }

    [TypeLibType(16)]
    [Guid("C091D29C-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChContourColorType {
        
        VtChContourColorTypeAutomatic = 0,
        
        VtChContourColorTypeGradient = 1,
        
        VtChContourColorTypeManual = 2,
    }

    [Guid("C091D29D-BD43-11D1-B137-0000F8753F5D")]
    [TypeLibType(16)]
    public enum VtChContourDisplayType {
        
        VtChContourDisplayTypeCBands = 0,
        
        VtChContourDisplayTypeCLines = 1,
    }

    [Guid("C091D29E-BD43-11D1-B137-0000F8753F5D")]
    [TypeLibType(16)]
    public enum VtChSurfaceBaseType {
        
        VtChSurfaceBaseTypePedestal = 0,
        
        VtChSurfaceBaseTypeStandard = 1,
        
        VtChSurfaceBaseTypeStandardWithCBands = 2,
        
        VtChSurfaceBaseTypeStandardWithCLines = 3,
    }

    [TypeLibType(16)]
    [Guid("C091D2A1-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChSurfaceWireframeType {
        
        VtChSurfaceWireframeTypeNone = 0,
        
        VtChSurfaceWireframeTypeMajor = 1,
        
        VtChSurfaceWireframeTypeMajorAndMinor = 2,
    }

    [TypeLibType(16)]
    [Guid("C091D29F-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChSurfaceDisplayType {
        
        VtChSurfaceDisplayTypeNone = 0,
        
        VtChSurfaceDisplayTypeCBands = 1,
        
        VtChSurfaceDisplayTypeCLines = 2,
        
        VtChSurfaceDisplayTypeSolid = 3,
        
        VtChSurfaceDisplayTypeSolidWithCLines = 4,
    }

    [TypeLibType(16)]
    [Guid("C091D2A0-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChSurfaceProjectionType {
        
        VtChSurfaceProjectionTypeNone = 0,
        
        VtChSurfaceProjectionTypeCBands = 1,
        
        VtChSurfaceProjectionTypeCLines = 2,
    }

    /// <summary>
    /// Apart from VtChNoDisplay, each member is a distinct power of two, so values can be combined
    /// with bitwise OR and tested with AND. No Flags attribute is applied, so VtChDisplayPlot |
    /// VtChDisplayLegend equals 5 and ToString prints "5" rather than the member names.
    /// </summary>
    [Guid("C091D299-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChUpdateFlags {
        
        /// <summary>
        /// Zero sets no bit, so x &amp; VtChNoDisplay is always 0. Test for this member with
        /// equality, not with a mask.
        /// </summary>
        VtChNoDisplay = 0,
        
        VtChDisplayPlot = 1,
        
        VtChLayoutPlot = 2,
        
        VtChDisplayLegend = 4,
        
        VtChLayoutLegend = 8,
        
        VtChLayoutSeries = 16,
        
        VtChPositionSection = 32,
    }

    [Guid("C091D29A-BD43-11D1-B137-0000F8753F5D")]
    [TypeLibType(16)]
    public enum VtChSsLinkMode {
        
        VtChSsLinkModeOff = 0,
        
        VtChSsLinkModeOn = 1,
        
        VtChSsLinkModeAutoParse = 2,
    }

    /// <summary>
    /// Uses the powers of two from 1 to 16 and has no zero member. default(VtChStats) is therefore
    /// 0, which matches no name, and all five combined give 31.
    /// </summary>
    [Guid("C091D298-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChStats {
        
        VtChStatsMinimum = 1,
        
        VtChStatsMaximum = 2,
        
        VtChStatsMean = 4,
        
        VtChStatsStddev = 8,
        
        VtChStatsRegression = 16,
    }

    /// <summary>
    /// Passed, together with VtChPieWeightStyle, to WeightingClass.Set at the end of this
    /// namespace.
    /// </summary>
    [Guid("C091D291-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChPieWeightBasis {
        
        VtChPieWeightBasisNone = 0,
        
        VtChPieWeightBasisTotal = 1,
        
        VtChPieWeightBasisSeries = 2,
    }

    [Guid("C091D292-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChPieWeightStyle {
        
        VtChPieWeightStyleArea = 0,
        
        VtChPieWeightStyleDiameter = 1,
    }

    [Guid("C091D290-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChSubPlotLabelLocationType {
        
        VtChSubPlotLabelLocationTypeNone = 0,
        
        VtChSubPlotLabelLocationTypeAbove = 1,
        
        VtChSubPlotLabelLocationTypeBelow = 2,
        
        VtChSubPlotLabelLocationTypeCenter = 3,
    }

    [Guid("C091D296-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChPercentAxisBasis {
        
        VtChPercentAxisBasisMaxChart = 0,
        
        VtChPercentAxisBasisMaxRow = 1,
        
        VtChPercentAxisBasisMaxColumn = 2,
        
        VtChPercentAxisBasisSumChart = 3,
        
        VtChPercentAxisBasisSumRow = 4,
        
        VtChPercentAxisBasisSumColumn = 5,
    }

    [Guid("C091D295-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChScaleType {
        
        VtChScaleTypeLinear = 0,
        
        VtChScaleTypeLogarithmic = 1,
        
        VtChScaleTypePercent = 2,
    }

    [Guid("C091D29B-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChDrawMode {
        
        VtChDrawModeDraw = 0,
        
        VtChDrawModeBlit = 1,
    }

    /// <summary>
    /// Bit values 1, 2, 4 and 8 that can be ORed together; for example, Value combined with Percent
    /// gives 3. Without a Flags attribute, ToString of such a combination prints the number.
    /// </summary>
    [Guid("C091D28D-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChLabelComponent {
        
        VtChLabelComponentValue = 1,
        
        VtChLabelComponentPercent = 2,
        
        VtChLabelComponentSeriesName = 4,
        
        VtChLabelComponentPointName = 8,
    }

    [Guid("C091D28E-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChLabelLineStyle {
        
        VtChLabelLineStyleNone = 0,
        
        VtChLabelLineStyleStraight = 1,
        
        VtChLabelLineStyleBent = 2,
    }

    [Guid("C091D28F-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChLabelLocationType {
        
        VtChLabelLocationTypeNone = 0,
        
        VtChLabelLocationTypeAbovePoint = 1,
        
        VtChLabelLocationTypeBelowPoint = 2,
        
        VtChLabelLocationTypeCenter = 3,
        
        VtChLabelLocationTypeBase = 4,
        
        VtChLabelLocationTypeInside = 5,
        
        VtChLabelLocationTypeOutside = 6,
        
        VtChLabelLocationTypeLeft = 7,
        
        VtChLabelLocationTypeRight = 8,
    }

    [Guid("C091D28C-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChLocationType {
        
        VtChLocationTypeTopLeft = 0,
        
        VtChLocationTypeTop = 1,
        
        VtChLocationTypeTopRight = 2,
        
        VtChLocationTypeLeft = 3,
        
        VtChLocationTypeRight = 4,
        
        VtChLocationTypeBottomLeft = 5,
        
        VtChLocationTypeBottom = 6,
        
        VtChLocationTypeBottomRight = 7,
        
        VtChLocationTypeCustom = 8,
    }

    /// <summary>
    /// Only bits 4 and 8 are named, so masking a value with 12 keeps exactly these two and drops
    /// every other bit.
    /// </summary>
    [Guid("C091D2A2-BD43-11D1-B137-0000F8753F5D")]
    public enum VtChMouseFlag {
        
        VtChMouseFlagShiftKeyDown = 4,
        
        VtChMouseFlagControlKeyDown = 8,
    }

    [Guid("B8CC5BA9-BD29-11D1-B137-0000F8753F5D")]
    [TypeLibType(16)]
    public enum VtDcType {
        
        VtDcTypeNull = 0,
        
        VtDcTypeDisplay = 1,
        
        VtDcTypePrinter = 2,
        
        VtDcTypeMetafile = 3,
    }

    [Guid("B8CC5BA5-BD29-11D1-B137-0000F8753F5D")]
    public enum VtFillStyle {
        
        VtFillStyleNull = 0,
        
        VtFillStyleBrush = 1,
        
        [TypeLibVar(64)]
        VtFillStyleGradient = 2,
    }

    [Guid("B8CC5BA4-BD29-11D1-B137-0000F8753F5D")]
    [TypeLibType(16)]
    public enum VtGradientStyle {
        
        VtGradientStyleHorizontal = 0,
        
        VtGradientStyleVertical = 1,
        
        VtGradientStyleRectangle = 2,
        
        VtGradientStyleOval = 3,
    }

    /// <summary>
    /// Values 256 and 512 share no bits with VtFontStyle's 1, 2 and 4. Values from the two enums
    /// can sit in one int without colliding; for example, Bold | StrikeThrough is 257, and each
    /// part can be recovered with a mask.
    /// </summary>
    [Guid("B8CC5B98-BD29-11D1-B137-0000F8753F5D")]
    public enum VtFontEffect {
        
        VtFontEffectStrikeThrough = 256,
        
        VtFontEffectUnderline = 512,
    }

    [Guid("B8CC5B97-BD29-11D1-B137-0000F8753F5D")]
    public enum VtFontStyle {
        
        VtFontStyleBold = 1,
        
        VtFontStyleItalic = 2,
        
        VtFontStyleOutline = 4,
    }

    [Guid("B8CC5BA0-BD29-11D1-B137-0000F8753F5D")]
    public enum VtFrameStyle {
        
        VtFrameStyleNull = 0,
        
        VtFrameStyleSingleLine = 1,
        
        VtFrameStyleDoubleLine = 2,
        
        VtFrameStyleThickInner = 3,
        
        VtFrameStyleThickOuter = 4,
    }

    [Guid("E76E7294-BD49-11D1-B137-0000F8753F5D")]
    public enum VtHorizontalAlignment {
        
        VtHorizontalAlignmentLeft = 0,
        
        VtHorizontalAlignmentRight = 1,
        
        VtHorizontalAlignmentCenter = 2,
        
        VtHorizontalAlignmentFill = 3,
        
        VtHorizontalAlignmentFlush = 4,
    }

    [Guid("B8CC5BA6-BD29-11D1-B137-0000F8753F5D")]
    public enum VtMarkerStyle {
        
        VtMarkerStyleDash = 0,
        
        VtMarkerStylePlus = 1,
        
        VtMarkerStyleX = 2,
        
        VtMarkerStyleStar = 3,
        
        VtMarkerStyleCircle = 4,
        
        VtMarkerStyleSquare = 5,
        
        VtMarkerStyleDiamond = 6,
        
        VtMarkerStyleUpTriangle = 7,
        
        VtMarkerStyleDownTriangle = 8,
        
        VtMarkerStyleFilledCircle = 9,
        
        VtMarkerStyleFilledSquare = 10,
        
        VtMarkerStyleFilledDiamond = 11,
        
        VtMarkerStyleFilledUpTriangle = 12,
        
        VtMarkerStyleFilledDownTriangle = 13,
        
        VtMarkerStyle3dBall = 14,
        
        /// <summary>
        /// Here Null is 15, after the drawn styles, not 0 as in VtFillStyle, VtFrameStyle or
        /// VtPenStyle. default(VtMarkerStyle) is therefore the dash style.
        /// </summary>
        VtMarkerStyleNull = 15,
        
        /// <summary>
        /// 16 counts every member from 0 through 15, including VtMarkerStyleNull.
        /// </summary>
        VtMarkerStyleCount = 16,
    }

    [Guid("3A2B3709-BA0A-11D1-B137-0000F8753F5D")]
    public enum VtMousePointer {
        
        VtMousePointerDefault = 0,
        
        VtMousePointerArrow = 1,
        
        VtMousePointerCross = 2,
        
        VtMousePointerIbeam = 3,
        
        VtMousePointerIcon = 4,
        
        VtMousePointerSize = 5,
        
        VtMousePointerSizeNESW = 6,
        
        VtMousePointerSizeNS = 7,
        
        VtMousePointerSizeNWSE = 8,
        
        VtMousePointerSizeWE = 9,
        
        VtMousePointerUpArrow = 10,
        
        VtMousePointerHourGlass = 11,
        
        VtMousePointerNoDrop = 12,
        
        VtMousePointerArrowHourGlass = 13,
        
        VtMousePointerArrowQuestion = 14,
        
        VtMousePointerSizeAll = 15,
    }

    [Guid("E76E7296-BD49-11D1-B137-0000F8753F5D")]
    public enum VtOrientation {
        
        VtOrientationHorizontal = 0,
        
        VtOrientationVertical = 1,
        
        VtOrientationUp = 2,
        
        VtOrientationDown = 3,
    }

    [Guid("B8CC5B9E-BD29-11D1-B137-0000F8753F5D")]
    public enum VtPenJoin {
        
        VtPenJoinMiter = 0,
        
        VtPenJoinRound = 1,
        
        VtPenJoinBevel = 2,
    }

    [Guid("B8CC5B9F-BD29-11D1-B137-0000F8753F5D")]
    public enum VtPenCap {
        
        VtPenCapButt = 0,
        
        VtPenCapRound = 1,
        
        VtPenCapSquare = 2,
    }

    /// <summary>
    /// VtPenStyleNull is 0, so default(VtPenStyle) and an unset field both hold the null style. The
    /// member names are used as declared.
    /// </summary>
    [Guid("B8CC5B9D-BD29-11D1-B137-0000F8753F5D")]
    public enum VtPenStyle {
        
        VtPenStyleNull = 0,
        
        VtPenStyleSolid = 1,
        
        VtPenStyleDashed = 2,
        
        VtPenStyleDotted = 3,
        
        VtPenStyleDashDot = 4,
        
        VtPenStyleDashDotDot = 5,
        
        VtPenStyleDitted = 6,
        
        VtPenStyleDashDit = 7,
        
        VtPenStyleDashDitDit = 8,
        
        VtPenStyleNative = 9,
    }

    [Guid("B8CC5B9C-BD29-11D1-B137-0000F8753F5D")]
    public enum VtShadowStyle {
        
        VtShadowStyleNull = 0,
        
        VtShadowStyleDrop = 1,
    }

    [TypeLibType(16)]
    [Guid("B8CC5BA1-BD29-11D1-B137-0000F8753F5D")]
    public enum VtPictureType {
        
        VtPictureTypeNull = 0,
        
        VtPictureTypeBitmap = 1,
        
        VtPictureTypeVector = 2,
        
        VtPictureTypeBMP = 3,
        
        VtPictureTypeWMF = 4,
    }

    [TypeLibType(16)]
    [Guid("B8CC5BA3-BD29-11D1-B137-0000F8753F5D")]
    public enum VtPictureMapType {
        
        VtPictureMapTypeActual = 0,
        
        VtPictureMapTypeFitted = 1,
        
        VtPictureMapTypeStretched = 2,
        
        VtPictureMapTypeTiled = 3,
        
        VtPictureMapTypeCropFitted = 4,
        
        VtPictureMapTypeHorizontalTile = 5,
        
        VtPictureMapTypeVerticalTile = 6,
    }

    /// <summary>
    /// Bit values 1 and 2 with no zero member, so default(VtPictureOption) is 0, which has no name.
    /// </summary>
    [Guid("B8CC5BA2-BD29-11D1-B137-0000F8753F5D")]
    [TypeLibType(16)]
    public enum VtPictureOption {
        
        VtPictureOptionNoSizeHeader = 1,
        
        VtPictureOptionTextAsCurves = 2,
    }

    [TypeLibType(16)]
    [Guid("B8CC5BA8-BD29-11D1-B137-0000F8753F5D")]
    public enum VtSmoothingType {
        
        VtSmoothingTypeNone = 0,
        
        VtSmoothingTypeQuadraticBSpline = 1,
        
        VtSmoothingTypeCubicBSpline = 2,
    }

    [Guid("B8CC5BA7-BD29-11D1-B137-0000F8753F5D")]
    public enum VtProjectionType {
        
        VtProjectionTypePerspective = 0,
        
        VtProjectionTypeOblique = 1,
        
        VtProjectionTypeOrthogonal = 2,
        
        VtProjectionTypeFrontal = 3,
        
        VtProjectionTypeOverhead = 4,
    }

    [Guid("B8CC5BAA-BD29-11D1-B137-0000F8753F5D")]
    public enum VtTextOutputType {
        
        VtTextOutputTypeHardware = 0,
        
        VtTextOutputTypePolygon = 1,
    }

    /// <summary>
    /// This is the type of the interface's TextLengthType property; 0 and 1 are its only named
    /// values.
    /// </summary>
    [Guid("B8CC5BAB-BD29-11D1-B137-0000F8753F5D")]
    public enum VtTextLengthType {
        
        VtTextLengthTypeVirtual = 0,
        
        VtTextLengthTypeDevice = 1,
    }

    [TypeLibType(16)]
    [Guid("E76E729A-BD49-11D1-B137-0000F8753F5D")]
    public enum VtPrintOrientation {
        
        VtPrintOrientationPortrait = 0,
        
        VtPrintOrientationLandscape = 1,
    }

    [TypeLibType(16)]
    [Guid("E76E7299-BD49-11D1-B137-0000F8753F5D")]
    public enum VtPrintScaleType {
        
        VtPrintScaleTypeActual = 0,
        
        VtPrintScaleTypeFitted = 1,
        
        VtPrintScaleTypeStretched = 2,
    }

    [Guid("E76E7297-BD49-11D1-B137-0000F8753F5D")]
    public enum VtSortType {
        
        VtSortTypeNone = 0,
        
        VtSortTypeAscending = 1,
        
        VtSortTypeDescending = 2,
    }

    [Guid("E76E7295-BD49-11D1-B137-0000F8753F5D")]
    public enum VtVerticalAlignment {
        
        VtVerticalAlignmentTop = 0,
        
        VtVerticalAlignmentBottom = 1,
        
        VtVerticalAlignmentCenter = 2,
    }

    /// <summary>
    /// Because this is a ComImport class with a Guid, calling new asks COM to create the object
    /// registered under that class id, and creation fails with a COM exception if it is not
    /// registered. ClassInterface None means no class interface is generated for it, so callers
    /// work through the interfaces it lists.
    /// </summary>
    [ComImport()]
    [Guid("E9E074D0-BA0A-11D1-B137-0000F8753F5D")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(2)]
    public class VtColorClass : IVcColor, VtColor {
        
        /// <summary>
        /// Takes the three colour components as shorts. Being extern with InternalCall, it has no
        /// managed body: the runtime routes the call to the native object.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Set([In()] short Red, [In()] short Green, [In()] short Blue);
    }

    /// <summary>
    /// Created the same way as VtColorClass, from its own class id.
    /// </summary>
    [ComImport()]
    [Guid("E9E074FB-BA0A-11D1-B137-0000F8753F5D")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(2)]
    public class WeightingClass : IVcWeighting, Weighting {
        
        /// <summary>
        /// Takes the two pie weighting enums declared above, each passed as its int value. An
        /// undefined value such as (VtChPieWeightBasis)7 compiles and reaches the native object
        /// unchanged.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Set([In()] VtChPieWeightBasis Basis, [In()] VtChPieWeightStyle Style);
    }
}
