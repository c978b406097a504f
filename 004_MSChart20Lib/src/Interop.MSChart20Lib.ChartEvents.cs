/*
 * Declares the chart control's outgoing event interface as a dispatch-only COM interface, plus one
 * managed delegate type per event whose parameter list copies the matching interface method.
 * Events arrive by dispatch ID: the control invokes a member number through IDispatch, and the
 * DispId on each method ties that number to a managed signature, so the numbers, not the method
 * names or their order, must stay in step with the control's type library. The delegates are
 * hidden from COM and carry the same marshaling attributes as the interface methods, so a handler
 * typed by one of them takes exactly the arguments the matching method receives. Nothing here
 * holds state or sets a call order; the control decides when each event fires.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSChart20Lib
{
    /// <summary>
    /// TypeLibType 4112 is the TypeLibTypeFlags sum FHidden (16) plus FDispatchable (4096), and
    /// InterfaceType 2 is ComInterfaceType.InterfaceIsIDispatch, so no vtable layout is promised
    /// and reordering members changes nothing while changing a DispId does. The Guid is the
    /// identity COM uses for this interface, so it has to equal the interface ID the control
    /// declares for its event source.
    /// </summary>
    [TypeLibType(4112)]
    [Guid("3A2B370B-BA0A-11D1-B137-0000F8753F5D")]
    [ComImport]
    [InterfaceType(2)]
    public interface _DMSChartEvents
    {
        /// <summary>
        /// Both parameters are [In][Out] by reference, so a handler may replace the data object or
        /// change AllowedEffects and the new values are marshaled back to the caller; Data crosses
        /// as a COM interface pointer because of MarshalAs(UnmanagedType.Interface).
        /// </summary>
        [DispId(1550)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OLEStartDrag([In][Out][MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In][Out] ref int AllowedEffects);

        /// <summary>
        /// Same two-way pattern as OLEStartDrag: whatever a handler leaves in Effect or
        /// DefaultCursors when it returns is what the control sees afterwards.
        /// </summary>
        [DispId(1551)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OLEGiveFeedback([In][Out] ref int Effect, [In][Out] ref bool DefaultCursors);

        /// <summary>
        /// DataFormat is a short, so any format number passed here has to fit the range -32768 to
        /// 32767; both it and the data object travel in both directions.
        /// </summary>
        [DispId(1552)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OLESetData([In][Out][MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In][Out] ref short DataFormat);

        /// <summary>
        /// Takes a single two-way int; any value a handler writes to Effect is returned to the
        /// control.
        /// </summary>
        [DispId(1553)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OLECompleteDrag([In][Out] ref int Effect);

        /// <summary>
        /// Seven two-way parameters, and position arrives as float X and Y, while the mouse events
        /// at the end of the interface use int coordinates, so code shared between the two needs an
        /// explicit conversion. State is the only parameter this has that OLEDragDrop lacks.
        /// </summary>
        [DispId(1554)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OLEDragOver([In][Out][MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In][Out] ref int Effect, [In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float X, [In][Out] ref float Y, [In][Out] ref short State);

        /// <summary>
        /// Identical to OLEDragOver minus the trailing State; dispatch arguments are matched by
        /// position, so the order Data, Effect, Button, Shift, X, Y must not change.
        /// </summary>
        [DispId(1555)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OLEDragDrop([In][Out][MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In][Out] ref int Effect, [In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float X, [In][Out] ref float Y);

        /// <summary>
        /// First of the selection events: MouseFlags comes in by reference marked [In] only, and
        /// Cancel is an out parameter, so under C# rules every implementation must assign Cancel
        /// before returning, even one that does nothing else.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void ChartSelected([In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Same shape as ChartSelected; only the DispId tells the two apart at call time.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void TitleSelected([In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Same MouseFlags and Cancel pair as the other whole-element selections.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void FootnoteSelected([In] ref short MouseFlags, out short Cancel);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void LegendSelected([In] ref short MouseFlags, out short Cancel);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void PlotSelected([In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Axis events put the location first, axisID then AxisIndex, and MouseFlags and Cancel
        /// last; swapping the two location shorts would still compile but hand handlers the wrong
        /// values.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AxisSelected([In] ref short axisID, [In] ref short AxisIndex, [In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Carries the deepest location of the selection events: four shorts, axisID, AxisIndex,
        /// labelSetIndex and LabelIndex, before MouseFlags and Cancel.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AxisLabelSelected([In] ref short axisID, [In] ref short AxisIndex, [In] ref short labelSetIndex, [In] ref short LabelIndex, [In] ref short MouseFlags, out short Cancel);

        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AxisTitleSelected([In] ref short axisID, [In] ref short AxisIndex, [In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Point events are addressed by Series and DataPoint, both shorts, so indexes beyond 32767
        /// cannot be expressed through this signature.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void PointSelected([In] ref short Series, [In] ref short DataPoint, [In] ref short MouseFlags, out short Cancel);

        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void PointLabelSelected([In] ref short Series, [In] ref short DataPoint, [In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Series events carry only the Series index ahead of MouseFlags and Cancel.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void SeriesSelected([In] ref short Series, [In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// The Activated events from DispId 13 repeat the Selected signatures one for one at an
        /// offset of 12, for example ChartSelected 1 to ChartActivated 13 and AxisSelected 6 to
        /// AxisActivated 18, so each pair can share a handler body.
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void ChartActivated([In] ref short MouseFlags, out short Cancel);

        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void TitleActivated([In] ref short MouseFlags, out short Cancel);

        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void FootnoteActivated([In] ref short MouseFlags, out short Cancel);

        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void LegendActivated([In] ref short MouseFlags, out short Cancel);

        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void PlotActivated([In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Pairs with AxisSelected (6 plus 12 gives 18) and has the same parameter list.
        /// </summary>
        [DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AxisActivated([In] ref short axisID, [In] ref short AxisIndex, [In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Pairs with AxisLabelSelected at 7 plus 12, with the same four location shorts.
        /// </summary>
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AxisLabelActivated([In] ref short axisID, [In] ref short AxisIndex, [In] ref short labelSetIndex, [In] ref short LabelIndex, [In] ref short MouseFlags, out short Cancel);

        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AxisTitleActivated([In] ref short axisID, [In] ref short AxisIndex, [In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Pairs with PointSelected at 9 plus 12; Series and DataPoint lead as before.
        /// </summary>
        [DispId(21)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void PointActivated([In] ref short Series, [In] ref short DataPoint, [In] ref short MouseFlags, out short Cancel);

        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void PointLabelActivated([In] ref short Series, [In] ref short DataPoint, [In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Last Activated event, pairing with SeriesSelected at 11 plus 12.
        /// </summary>
        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void SeriesActivated([In] ref short Series, [In] ref short MouseFlags, out short Cancel);

        /// <summary>
        /// Updated events from DispId 26 have no Cancel; they pass updateFlags by reference with
        /// [In] only, after the same location parameters as the matching Selected event, here
        /// axisID and AxisIndex.
        /// </summary>
        [DispId(26)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AxisUpdated([In] ref short axisID, [In] ref short AxisIndex, [In] ref short updateFlags);

        /// <summary>
        /// Location is axisID, AxisIndex, labelSetIndex and LabelIndex, as in AxisLabelSelected,
        /// followed by updateFlags.
        /// </summary>
        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AxisLabelUpdated([In] ref short axisID, [In] ref short AxisIndex, [In] ref short labelSetIndex, [In] ref short LabelIndex, [In] ref short updateFlags);

        [DispId(28)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AxisTitleUpdated([In] ref short axisID, [In] ref short AxisIndex, [In] ref short updateFlags);

        /// <summary>
        /// Whole-element updates such as this one carry nothing but updateFlags.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void ChartUpdated([In] ref short updateFlags);

        [DispId(30)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void FootnoteUpdated([In] ref short updateFlags);

        [DispId(31)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void LegendUpdated([In] ref short updateFlags);

        [DispId(32)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void PlotUpdated([In] ref short updateFlags);

        /// <summary>
        /// Point updates reuse the Series and DataPoint pair ahead of updateFlags.
        /// </summary>
        [DispId(33)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void PointUpdated([In] ref short Series, [In] ref short DataPoint, [In] ref short updateFlags);

        [DispId(34)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void PointLabelUpdated([In] ref short Series, [In] ref short DataPoint, [In] ref short updateFlags);

        /// <summary>
        /// Carries the Series index and updateFlags only.
        /// </summary>
        [DispId(35)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void SeriesUpdated([In] ref short Series, [In] ref short updateFlags);

        [DispId(37)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void TitleUpdated([In] ref short updateFlags);

        /// <summary>
        /// Addressed by grid position rather than series and point: Row, Column, labelRow,
        /// labelColumn and labelSetIndex, then updateFlags, all shorts and all inbound only.
        /// </summary>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void DataUpdated([In] ref short Row, [In] ref short Column, [In] ref short labelRow, [In] ref short labelColumn, [In] ref short labelSetIndex, [In] ref short updateFlags);

        /// <summary>
        /// Takes no arguments, so a handler learns nothing from the call beyond the fact that it
        /// happened.
        /// </summary>
        [DispId(39)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void DonePainting();

        /// <summary>
        /// DispIds -600 through -607 are the standard OLE stock event IDs for click, double-click,
        /// key and mouse events, so these members must keep those negative values rather than take
        /// numbers in the chart's own positive range.
        /// </summary>
        [DispId(-600)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void Click();

        /// <summary>
        /// Stock double-click ID -601; no arguments.
        /// </summary>
        [DispId(-601)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void DblClick();

        /// <summary>
        /// KeyCode is by reference but Shift is by value with no ref, so this signature differs
        /// from the two-way drag events and from the mouse events, where every argument is by
        /// value.
        /// </summary>
        [DispId(-602)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void KeyDown([In] ref short KeyCode, [In] short Shift);

        /// <summary>
        /// Stock key-press ID -603; the single KeyAscii short is passed by reference and marked
        /// [In] only.
        /// </summary>
        [DispId(-603)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void KeyPress([In] ref short KeyAscii);

        /// <summary>
        /// Mirrors KeyDown exactly, including Shift by value, under stock ID -604.
        /// </summary>
        [DispId(-604)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void KeyUp([In] ref short KeyCode, [In] short Shift);

        /// <summary>
        /// Every argument is by value; ComAliasName only records the type library aliases
        /// OLE_XPOS_PIXELS and OLE_YPOS_PIXELS for X and Y and does not change how the ints are
        /// marshaled.
        /// </summary>
        [DispId(-605)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void MouseDown([In] short Button, [In] short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

        /// <summary>
        /// Same four by-value arguments as MouseDown under stock ID -606.
        /// </summary>
        [DispId(-606)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void MouseMove([In] short Button, [In] short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

        /// <summary>
        /// Same four by-value arguments as MouseDown under stock ID -607.
        /// </summary>
        [DispId(-607)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void MouseUp([In] short Button, [In] short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
    }

    /// <summary>
    /// From here to the end, each delegate is named for the interface plus one event and repeats
    /// that method's parameters exactly, including [In], [Out], ref and out; ComVisible(false)
    /// keeps them out of any type library exported from this assembly. They are listed
    /// alphabetically rather than by DispId, so pair them with interface members by name.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_AxisActivatedEventHandler([In] ref short axisID, [In] ref short AxisIndex, [In] ref short MouseFlags, out short Cancel);

    /// <summary>
    /// Matches AxisLabelActivated, the longest of the cancelable signatures with four location
    /// shorts.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_AxisLabelActivatedEventHandler([In] ref short axisID, [In] ref short AxisIndex, [In] ref short labelSetIndex, [In] ref short LabelIndex, [In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_AxisLabelSelectedEventHandler([In] ref short axisID, [In] ref short AxisIndex, [In] ref short labelSetIndex, [In] ref short LabelIndex, [In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_AxisLabelUpdatedEventHandler([In] ref short axisID, [In] ref short AxisIndex, [In] ref short labelSetIndex, [In] ref short LabelIndex, [In] ref short updateFlags);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_AxisSelectedEventHandler([In] ref short axisID, [In] ref short AxisIndex, [In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_AxisTitleActivatedEventHandler([In] ref short axisID, [In] ref short AxisIndex, [In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_AxisTitleSelectedEventHandler([In] ref short axisID, [In] ref short AxisIndex, [In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_AxisTitleUpdatedEventHandler([In] ref short axisID, [In] ref short AxisIndex, [In] ref short updateFlags);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_AxisUpdatedEventHandler([In] ref short axisID, [In] ref short AxisIndex, [In] ref short updateFlags);

    /// <summary>
    /// A method bound to this type must assign Cancel, because C# requires every out parameter to
    /// be set before return.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_ChartActivatedEventHandler([In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_ChartSelectedEventHandler([In] ref short MouseFlags, out short Cancel);

    /// <summary>
    /// Matches ChartUpdated: one inbound updateFlags short and no Cancel.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_ChartUpdatedEventHandler([In] ref short updateFlags);

    /// <summary>
    /// Matches Click, which takes no arguments.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_ClickEventHandler();

    /// <summary>
    /// Matches DataUpdated's six shorts in the same order, Row first and updateFlags last.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_DataUpdatedEventHandler([In] ref short Row, [In] ref short Column, [In] ref short labelRow, [In] ref short labelColumn, [In] ref short labelSetIndex, [In] ref short updateFlags);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_DblClickEventHandler();

    /// <summary>
    /// Matches DonePainting; like Click and DblClick it takes no arguments.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_DonePaintingEventHandler();

    [ComVisible(false)]
    public delegate void _DMSChartEvents_FootnoteActivatedEventHandler([In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_FootnoteSelectedEventHandler([In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_FootnoteUpdatedEventHandler([In] ref short updateFlags);

    /// <summary>
    /// Shift is by value here as in KeyDown, so a handler cannot hand a changed shift state back.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_KeyDownEventHandler([In] ref short KeyCode, [In] short Shift);

    /// <summary>
    /// Matches KeyPress, with KeyAscii by reference and [In] only.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_KeyPressEventHandler([In] ref short KeyAscii);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_KeyUpEventHandler([In] ref short KeyCode, [In] short Shift);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_LegendActivatedEventHandler([In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_LegendSelectedEventHandler([In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_LegendUpdatedEventHandler([In] ref short updateFlags);

    /// <summary>
    /// Keeps the ComAliasName markers on X and Y so the delegate's metadata stays identical to
    /// MouseDown's.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_MouseDownEventHandler([In] short Button, [In] short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_MouseMoveEventHandler([In] short Button, [In] short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_MouseUpEventHandler([In] short Button, [In] short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

    /// <summary>
    /// Matches OLECompleteDrag; Effect stays [In][Out] so a handler's write can flow back.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_OLECompleteDragEventHandler([In][Out] ref int Effect);

    /// <summary>
    /// Matches OLEDragDrop, with Data still marshaled as an interface pointer and all six
    /// parameters two-way.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_OLEDragDropEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In][Out] ref int Effect, [In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float X, [In][Out] ref float Y);

    /// <summary>
    /// Matches OLEDragOver, including the trailing State short that OLEDragDrop does not have.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_OLEDragOverEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In][Out] ref int Effect, [In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float X, [In][Out] ref float Y, [In][Out] ref short State);

    /// <summary>
    /// Matches OLEGiveFeedback, with Effect and DefaultCursors both two-way.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_OLEGiveFeedbackEventHandler([In][Out] ref int Effect, [In][Out] ref bool DefaultCursors);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_OLESetDataEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In][Out] ref short DataFormat);

    /// <summary>
    /// Matches OLEStartDrag; the ref Data lets a handler hand a different data object back.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_OLEStartDragEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In][Out] ref int AllowedEffects);

    /// <summary>
    /// Same MouseFlags and Cancel pair as PlotSelected, matching PlotActivated at DispId 17.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_PlotActivatedEventHandler([In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_PlotSelectedEventHandler([In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_PlotUpdatedEventHandler([In] ref short updateFlags);

    /// <summary>
    /// Matches PointActivated; Series and DataPoint precede MouseFlags, and Cancel must be
    /// assigned.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_PointActivatedEventHandler([In] ref short Series, [In] ref short DataPoint, [In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_PointLabelActivatedEventHandler([In] ref short Series, [In] ref short DataPoint, [In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_PointLabelSelectedEventHandler([In] ref short Series, [In] ref short DataPoint, [In] ref short MouseFlags, out short Cancel);

    /// <summary>
    /// Matches PointLabelUpdated, which has no Cancel, only updateFlags after the point location.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_PointLabelUpdatedEventHandler([In] ref short Series, [In] ref short DataPoint, [In] ref short updateFlags);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_PointSelectedEventHandler([In] ref short Series, [In] ref short DataPoint, [In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_PointUpdatedEventHandler([In] ref short Series, [In] ref short DataPoint, [In] ref short updateFlags);

    /// <summary>
    /// Matches SeriesActivated: Series, MouseFlags, then out Cancel.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_SeriesActivatedEventHandler([In] ref short Series, [In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_SeriesSelectedEventHandler([In] ref short Series, [In] ref short MouseFlags, out short Cancel);

    /// <summary>
    /// Matches SeriesUpdated, with only Series and updateFlags.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_SeriesUpdatedEventHandler([In] ref short Series, [In] ref short updateFlags);

    /// <summary>
    /// Matches TitleActivated, the Activated counterpart of TitleSelected at DispId 14.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_TitleActivatedEventHandler([In] ref short MouseFlags, out short Cancel);

    [ComVisible(false)]
    public delegate void _DMSChartEvents_TitleSelectedEventHandler([In] ref short MouseFlags, out short Cancel);

    /// <summary>
    /// Matches TitleUpdated at DispId 37, which takes only updateFlags.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMSChartEvents_TitleUpdatedEventHandler([In] ref short updateFlags);
}
