/*
 * Routes calls made through the _DMSChartEvents interface to .NET delegates. The sealed helper
 * class implements each interface method by checking that method's own public delegate field: if
 * the field is set, it calls the delegate with the same arguments, and if the field is null, it
 * returns without doing anything. Callers wire up handling by assigning these fields after
 * creating an instance, and only code in this assembly can create one because the constructor is
 * internal. Arguments passed by ref come back holding whatever the handler wrote to them, which is
 * how handlers send values back to the caller of the interface method. The class attributes hide
 * the type in type library views and suppress an automatic class interface, so COM clients reach
 * it only through _DMSChartEvents.
 */
namespace MSChart20Lib {
    using System.Runtime.InteropServices;
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed partial class _DMSChartEvents_SinkHelper : _DMSChartEvents {
        /// <summary>
        /// There is one field per interface method, each holding the handler that method forwards
        /// to. The fields are public, so any code holding the helper can set, replace or clear a
        /// handler at any time, and a null field makes the matching method do nothing. A multicast
        /// delegate stored here runs each of its targets in turn, and with ref arguments each later
        /// target sees the values left by the earlier ones.
        /// </summary>
        public _DMSChartEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
        public _DMSChartEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        public _DMSChartEvents_OLESetDataEventHandler m_OLESetDataDelegate;
        public _DMSChartEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        public _DMSChartEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
        public _DMSChartEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;
        /// <summary>
        /// These are handlers for the Selected family. The forwarding methods below pass the final
        /// argument to them with out, so each handler must assign that argument before it returns.
        /// </summary>
        public _DMSChartEvents_ChartSelectedEventHandler m_ChartSelectedDelegate;
        public _DMSChartEvents_TitleSelectedEventHandler m_TitleSelectedDelegate;
        public _DMSChartEvents_FootnoteSelectedEventHandler m_FootnoteSelectedDelegate;
        public _DMSChartEvents_LegendSelectedEventHandler m_LegendSelectedDelegate;
        public _DMSChartEvents_PlotSelectedEventHandler m_PlotSelectedDelegate;
        public _DMSChartEvents_AxisSelectedEventHandler m_AxisSelectedDelegate;
        public _DMSChartEvents_AxisLabelSelectedEventHandler m_AxisLabelSelectedDelegate;
        public _DMSChartEvents_AxisTitleSelectedEventHandler m_AxisTitleSelectedDelegate;
        public _DMSChartEvents_PointSelectedEventHandler m_PointSelectedDelegate;
        public _DMSChartEvents_PointLabelSelectedEventHandler m_PointLabelSelectedDelegate;
        public _DMSChartEvents_SeriesSelectedEventHandler m_SeriesSelectedDelegate;
        /// <summary>
        /// These are handlers for the Activated family, and they follow the same convention as the
        /// Selected handlers: the last argument is passed with out.
        /// </summary>
        public _DMSChartEvents_ChartActivatedEventHandler m_ChartActivatedDelegate;
        public _DMSChartEvents_TitleActivatedEventHandler m_TitleActivatedDelegate;
        public _DMSChartEvents_FootnoteActivatedEventHandler m_FootnoteActivatedDelegate;
        public _DMSChartEvents_LegendActivatedEventHandler m_LegendActivatedDelegate;
        public _DMSChartEvents_PlotActivatedEventHandler m_PlotActivatedDelegate;
        public _DMSChartEvents_AxisActivatedEventHandler m_AxisActivatedDelegate;
        public _DMSChartEvents_AxisLabelActivatedEventHandler m_AxisLabelActivatedDelegate;
        public _DMSChartEvents_AxisTitleActivatedEventHandler m_AxisTitleActivatedDelegate;
        public _DMSChartEvents_PointActivatedEventHandler m_PointActivatedDelegate;
        public _DMSChartEvents_PointLabelActivatedEventHandler m_PointLabelActivatedDelegate;
        public _DMSChartEvents_SeriesActivatedEventHandler m_SeriesActivatedDelegate;
        /// <summary>
        /// These are handlers for the Updated family. Unlike the Selected and Activated handlers,
        /// they take every argument by ref, so the handler can read the incoming value of each one.
        /// </summary>
        public _DMSChartEvents_AxisUpdatedEventHandler m_AxisUpdatedDelegate;
        public _DMSChartEvents_AxisLabelUpdatedEventHandler m_AxisLabelUpdatedDelegate;
        public _DMSChartEvents_AxisTitleUpdatedEventHandler m_AxisTitleUpdatedDelegate;
        public _DMSChartEvents_ChartUpdatedEventHandler m_ChartUpdatedDelegate;
        public _DMSChartEvents_FootnoteUpdatedEventHandler m_FootnoteUpdatedDelegate;
        public _DMSChartEvents_LegendUpdatedEventHandler m_LegendUpdatedDelegate;
        public _DMSChartEvents_PlotUpdatedEventHandler m_PlotUpdatedDelegate;
        public _DMSChartEvents_PointUpdatedEventHandler m_PointUpdatedDelegate;
        public _DMSChartEvents_PointLabelUpdatedEventHandler m_PointLabelUpdatedDelegate;
        public _DMSChartEvents_SeriesUpdatedEventHandler m_SeriesUpdatedDelegate;
        public _DMSChartEvents_TitleUpdatedEventHandler m_TitleUpdatedDelegate;
        public _DMSChartEvents_DataUpdatedEventHandler m_DataUpdatedDelegate;
        /// <summary>
        /// The handlers from here through m_DblClickDelegate take no arguments, so nothing flows
        /// back from them to the caller of the interface method.
        /// </summary>
        public _DMSChartEvents_DonePaintingEventHandler m_DonePaintingDelegate;
        public _DMSChartEvents_ClickEventHandler m_ClickDelegate;
        public _DMSChartEvents_DblClickEventHandler m_DblClickDelegate;
        /// <summary>
        /// KeyDown and KeyUp pass their second argument by value, so a handler can change only the
        /// first one. KeyPress takes its single argument by ref.
        /// </summary>
        public _DMSChartEvents_KeyDownEventHandler m_KeyDownDelegate;
        public _DMSChartEvents_KeyPressEventHandler m_KeyPressDelegate;
        public _DMSChartEvents_KeyUpEventHandler m_KeyUpDelegate;
        /// <summary>
        /// The mouse handlers receive all four arguments by value, so nothing a handler does to
        /// them reaches the caller.
        /// </summary>
        public _DMSChartEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _DMSChartEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DMSChartEvents_MouseUpEventHandler m_MouseUpDelegate;
        /// <summary>
        /// The constructor sets this to 0, and none of the forwarding methods here touch it, so it
        /// holds whatever value other code assigns.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Forwards both arguments by ref. If the handler replaces a or changes b, the caller of
        /// OLEStartDrag gets the new values; with no handler set, both stay as they were passed in.
        /// </summary>
        public void OLEStartDrag(ref DataObject a, ref int b) {
            if ((this.m_OLEStartDragDelegate != null)) {
                this.m_OLEStartDragDelegate(ref a, ref b);
                return;
            }
        }
        /// <summary>
        /// Follows the same pattern with an int and a bool. For example, a handler that sets b from
        /// false to true hands that true back to the caller.
        /// </summary>
        public void OLEGiveFeedback(ref int a, ref bool b) {
            if ((this.m_OLEGiveFeedbackDelegate != null)) {
                this.m_OLEGiveFeedbackDelegate(ref a, ref b);
                return;
            }
        }
        /// <summary>
        /// The handler receives a and the short b by ref, and both come back with any changes it
        /// made.
        /// </summary>
        public void OLESetData(ref DataObject a, ref short b) {
            if ((this.m_OLESetDataDelegate != null)) {
                this.m_OLESetDataDelegate(ref a, ref b);
                return;
            }
        }
        /// <summary>
        /// Has a single ref argument, so a handler can overwrite a and the caller then reads the
        /// new value.
        /// </summary>
        public void OLECompleteDrag(ref int a) {
            if ((this.m_OLECompleteDragDelegate != null)) {
                this.m_OLECompleteDragDelegate(ref a);
                return;
            }
        }
        /// <summary>
        /// Passes all seven arguments by ref in their original order. A handler may change any of
        /// them, for example b, and the caller sees the change once this method returns.
        /// </summary>
        public void OLEDragOver(ref DataObject a, ref int b, ref short c, ref short d, ref float e, ref float f, ref short g) {
            if ((this.m_OLEDragOverDelegate != null)) {
                this.m_OLEDragOverDelegate(ref a, ref b, ref c, ref d, ref e, ref f, ref g);
                return;
            }
        }
        /// <summary>
        /// Matches OLEDragOver without the final short g, passing the six remaining arguments by
        /// ref in the same order.
        /// </summary>
        public void OLEDragDrop(ref DataObject a, ref int b, ref short c, ref short d, ref float e, ref float f) {
            if ((this.m_OLEDragDropDelegate != null)) {
                this.m_OLEDragDropDelegate(ref a, ref b, ref c, ref d, ref e, ref f);
                return;
            }
        }
        /// <summary>
        /// The interface supplies b by ref, but the handler receives it as out, so the handler
        /// cannot read the caller's b and must assign it. Trace: called with a = 1 and b = 5, a
        /// handler that sets b = 0 and leaves a alone returns a = 1 and b = 0; with no handler set,
        /// b stays 5.
        /// </summary>
        public void ChartSelected(ref short a, ref short b) {
            if ((this.m_ChartSelectedDelegate != null)) {
                this.m_ChartSelectedDelegate(ref a, out b);
                return;
            }
        }
        public void TitleSelected(ref short a, ref short b) {
            if ((this.m_TitleSelectedDelegate != null)) {
                this.m_TitleSelectedDelegate(ref a, out b);
                return;
            }
        }
        public void FootnoteSelected(ref short a, ref short b) {
            if ((this.m_FootnoteSelectedDelegate != null)) {
                this.m_FootnoteSelectedDelegate(ref a, out b);
                return;
            }
        }
        public void LegendSelected(ref short a, ref short b) {
            if ((this.m_LegendSelectedDelegate != null)) {
                this.m_LegendSelectedDelegate(ref a, out b);
                return;
            }
        }
        public void PlotSelected(ref short a, ref short b) {
            if ((this.m_PlotSelectedDelegate != null)) {
                this.m_PlotSelectedDelegate(ref a, out b);
                return;
            }
        }
        /// <summary>
        /// Applies the same out rule to the fourth argument, d. The handler receives a, b and c by
        /// ref, so it can read and change them.
        /// </summary>
        public void AxisSelected(ref short a, ref short b, ref short c, ref short d) {
            if ((this.m_AxisSelectedDelegate != null)) {
                this.m_AxisSelectedDelegate(ref a, ref b, ref c, out d);
                return;
            }
        }
        /// <summary>
        /// Passes a through e by ref and f with out, so the handler must set f.
        /// </summary>
        public void AxisLabelSelected(ref short a, ref short b, ref short c, ref short d, ref short e, ref short f) {
            if ((this.m_AxisLabelSelectedDelegate != null)) {
                this.m_AxisLabelSelectedDelegate(ref a, ref b, ref c, ref d, ref e, out f);
                return;
            }
        }
        public void AxisTitleSelected(ref short a, ref short b, ref short c, ref short d) {
            if ((this.m_AxisTitleSelectedDelegate != null)) {
                this.m_AxisTitleSelectedDelegate(ref a, ref b, ref c, out d);
                return;
            }
        }
        public void PointSelected(ref short a, ref short b, ref short c, ref short d) {
            if ((this.m_PointSelectedDelegate != null)) {
                this.m_PointSelectedDelegate(ref a, ref b, ref c, out d);
                return;
            }
        }
        public void PointLabelSelected(ref short a, ref short b, ref short c, ref short d) {
            if ((this.m_PointLabelSelectedDelegate != null)) {
                this.m_PointLabelSelectedDelegate(ref a, ref b, ref c, out d);
                return;
            }
        }
        /// <summary>
        /// Has three arguments, and only the last one, c, is passed with out.
        /// </summary>
        public void SeriesSelected(ref short a, ref short b, ref short c) {
            if ((this.m_SeriesSelectedDelegate != null)) {
                this.m_SeriesSelectedDelegate(ref a, ref b, out c);
                return;
            }
        }
        /// <summary>
        /// Mirrors ChartSelected: a goes by ref and b goes out. A handler's assignment to b
        /// replaces the caller's value, while a null handler leaves b as it came in.
        /// </summary>
        public void ChartActivated(ref short a, ref short b) {
            if ((this.m_ChartActivatedDelegate != null)) {
                this.m_ChartActivatedDelegate(ref a, out b);
                return;
            }
        }
        public void TitleActivated(ref short a, ref short b) {
            if ((this.m_TitleActivatedDelegate != null)) {
                this.m_TitleActivatedDelegate(ref a, out b);
                return;
            }
        }
        public void FootnoteActivated(ref short a, ref short b) {
            if ((this.m_FootnoteActivatedDelegate != null)) {
                this.m_FootnoteActivatedDelegate(ref a, out b);
                return;
            }
        }
        public void LegendActivated(ref short a, ref short b) {
            if ((this.m_LegendActivatedDelegate != null)) {
                this.m_LegendActivatedDelegate(ref a, out b);
                return;
            }
        }
        public void PlotActivated(ref short a, ref short b) {
            if ((this.m_PlotActivatedDelegate != null)) {
                this.m_PlotActivatedDelegate(ref a, out b);
                return;
            }
        }
        /// <summary>
        /// Has the same shape as AxisSelected, with d passed out and the first three arguments by
        /// ref.
        /// </summary>
        public void AxisActivated(ref short a, ref short b, ref short c, ref short d) {
            if ((this.m_AxisActivatedDelegate != null)) {
                this.m_AxisActivatedDelegate(ref a, ref b, ref c, out d);
                return;
            }
        }
        /// <summary>
        /// Matches AxisLabelSelected: a through e go by ref and f goes out.
        /// </summary>
        public void AxisLabelActivated(ref short a, ref short b, ref short c, ref short d, ref short e, ref short f) {
            if ((this.m_AxisLabelActivatedDelegate != null)) {
                this.m_AxisLabelActivatedDelegate(ref a, ref b, ref c, ref d, ref e, out f);
                return;
            }
        }
        public void AxisTitleActivated(ref short a, ref short b, ref short c, ref short d) {
            if ((this.m_AxisTitleActivatedDelegate != null)) {
                this.m_AxisTitleActivatedDelegate(ref a, ref b, ref c, out d);
                return;
            }
        }
        public void PointActivated(ref short a, ref short b, ref short c, ref short d) {
            if ((this.m_PointActivatedDelegate != null)) {
                this.m_PointActivatedDelegate(ref a, ref b, ref c, out d);
                return;
            }
        }
        public void PointLabelActivated(ref short a, ref short b, ref short c, ref short d) {
            if ((this.m_PointLabelActivatedDelegate != null)) {
                this.m_PointLabelActivatedDelegate(ref a, ref b, ref c, out d);
                return;
            }
        }
        /// <summary>
        /// Matches SeriesSelected, passing c with out.
        /// </summary>
        public void SeriesActivated(ref short a, ref short b, ref short c) {
            if ((this.m_SeriesActivatedDelegate != null)) {
                this.m_SeriesActivatedDelegate(ref a, ref b, out c);
                return;
            }
        }
        /// <summary>
        /// Passes all three arguments by ref, so the handler can read every incoming value,
        /// including the last one, and any change it makes is returned.
        /// </summary>
        public void AxisUpdated(ref short a, ref short b, ref short c) {
            if ((this.m_AxisUpdatedDelegate != null)) {
                this.m_AxisUpdatedDelegate(ref a, ref b, ref c);
                return;
            }
        }
        public void AxisLabelUpdated(ref short a, ref short b, ref short c, ref short d, ref short e) {
            if ((this.m_AxisLabelUpdatedDelegate != null)) {
                this.m_AxisLabelUpdatedDelegate(ref a, ref b, ref c, ref d, ref e);
                return;
            }
        }
        public void AxisTitleUpdated(ref short a, ref short b, ref short c) {
            if ((this.m_AxisTitleUpdatedDelegate != null)) {
                this.m_AxisTitleUpdatedDelegate(ref a, ref b, ref c);
                return;
            }
        }
        /// <summary>
        /// ChartUpdated, FootnoteUpdated, LegendUpdated, PlotUpdated and TitleUpdated each take one
        /// short by ref, and a handler's change to a is returned to the caller.
        /// </summary>
        public void ChartUpdated(ref short a) {
            if ((this.m_ChartUpdatedDelegate != null)) {
                this.m_ChartUpdatedDelegate(ref a);
                return;
            }
        }
        public void FootnoteUpdated(ref short a) {
            if ((this.m_FootnoteUpdatedDelegate != null)) {
                this.m_FootnoteUpdatedDelegate(ref a);
                return;
            }
        }
        public void LegendUpdated(ref short a) {
            if ((this.m_LegendUpdatedDelegate != null)) {
                this.m_LegendUpdatedDelegate(ref a);
                return;
            }
        }
        public void PlotUpdated(ref short a) {
            if ((this.m_PlotUpdatedDelegate != null)) {
                this.m_PlotUpdatedDelegate(ref a);
                return;
            }
        }
        public void PointUpdated(ref short a, ref short b, ref short c) {
            if ((this.m_PointUpdatedDelegate != null)) {
                this.m_PointUpdatedDelegate(ref a, ref b, ref c);
                return;
            }
        }
        public void PointLabelUpdated(ref short a, ref short b, ref short c) {
            if ((this.m_PointLabelUpdatedDelegate != null)) {
                this.m_PointLabelUpdatedDelegate(ref a, ref b, ref c);
                return;
            }
        }
        public void SeriesUpdated(ref short a, ref short b) {
            if ((this.m_SeriesUpdatedDelegate != null)) {
                this.m_SeriesUpdatedDelegate(ref a, ref b);
                return;
            }
        }
        public void TitleUpdated(ref short a) {
            if ((this.m_TitleUpdatedDelegate != null)) {
                this.m_TitleUpdatedDelegate(ref a);
                return;
            }
        }
        /// <summary>
        /// Passes six shorts by ref. Unlike AxisLabelSelected, none of them becomes out, so the
        /// handler sees every incoming value, including f.
        /// </summary>
        public void DataUpdated(ref short a, ref short b, ref short c, ref short d, ref short e, ref short f) {
            if ((this.m_DataUpdatedDelegate != null)) {
                this.m_DataUpdatedDelegate(ref a, ref b, ref c, ref d, ref e, ref f);
                return;
            }
        }
        /// <summary>
        /// Takes no arguments and returns nothing; the call only runs the handler if one is set.
        /// </summary>
        public void DonePainting() {
            if ((this.m_DonePaintingDelegate != null)) {
                this.m_DonePaintingDelegate();
                return;
            }
        }
        public void Click() {
            if ((this.m_ClickDelegate != null)) {
                this.m_ClickDelegate();
                return;
            }
        }
        public void DblClick() {
            if ((this.m_DblClickDelegate != null)) {
                this.m_DblClickDelegate();
                return;
            }
        }
        /// <summary>
        /// Passes a by ref, so it can come back changed, while b is a copy, so a handler assigning
        /// to b has no effect outside the handler.
        /// </summary>
        public void KeyDown(ref short a, short b) {
            if ((this.m_KeyDownDelegate != null)) {
                this.m_KeyDownDelegate(ref a, b);
                return;
            }
        }
        /// <summary>
        /// Has a single ref argument. A handler may replace a, for example with 0, and the caller
        /// then reads 0.
        /// </summary>
        public void KeyPress(ref short a) {
            if ((this.m_KeyPressDelegate != null)) {
                this.m_KeyPressDelegate(ref a);
                return;
            }
        }
        /// <summary>
        /// Uses the same split as KeyDown: a goes by ref and b goes by value.
        /// </summary>
        public void KeyUp(ref short a, short b) {
            if ((this.m_KeyUpDelegate != null)) {
                this.m_KeyUpDelegate(ref a, b);
                return;
            }
        }
        /// <summary>
        /// Passes all four arguments as copies, so the handler can read them but the caller never
        /// sees any changes.
        /// </summary>
        public void MouseDown(short a, short b, int c, int d) {
            if ((this.m_MouseDownDelegate != null)) {
                this.m_MouseDownDelegate(a, b, c, d);
                return;
            }
        }
        /// <summary>
        /// Uses the same by-value forwarding as MouseDown.
        /// </summary>
        public void MouseMove(short a, short b, int c, int d) {
            if ((this.m_MouseMoveDelegate != null)) {
                this.m_MouseMoveDelegate(a, b, c, d);
                return;
            }
        }
        /// <summary>
        /// Uses the same by-value forwarding as MouseDown, so nothing returns to the caller.
        /// </summary>
        public void MouseUp(short a, short b, int c, int d) {
            if ((this.m_MouseUpDelegate != null)) {
                this.m_MouseUpDelegate(a, b, c, d);
                return;
            }
        }
        /// <summary>
        /// Because the constructor is internal, only code in this assembly can create instances.
        /// The body sets every field to its default value, which the runtime would also do, so the
        /// helper stays silent until handlers are assigned.
        /// </summary>
        internal _DMSChartEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OLEStartDragDelegate = null;
            this.m_OLEGiveFeedbackDelegate = null;
            this.m_OLESetDataDelegate = null;
            this.m_OLECompleteDragDelegate = null;
            this.m_OLEDragOverDelegate = null;
            this.m_OLEDragDropDelegate = null;
            this.m_ChartSelectedDelegate = null;
            this.m_TitleSelectedDelegate = null;
            this.m_FootnoteSelectedDelegate = null;
            this.m_LegendSelectedDelegate = null;
            this.m_PlotSelectedDelegate = null;
            this.m_AxisSelectedDelegate = null;
            this.m_AxisLabelSelectedDelegate = null;
            this.m_AxisTitleSelectedDelegate = null;
            this.m_PointSelectedDelegate = null;
            this.m_PointLabelSelectedDelegate = null;
            this.m_SeriesSelectedDelegate = null;
            this.m_ChartActivatedDelegate = null;
            this.m_TitleActivatedDelegate = null;
            this.m_FootnoteActivatedDelegate = null;
            this.m_LegendActivatedDelegate = null;
            this.m_PlotActivatedDelegate = null;
            this.m_AxisActivatedDelegate = null;
            this.m_AxisLabelActivatedDelegate = null;
            this.m_AxisTitleActivatedDelegate = null;
            this.m_PointActivatedDelegate = null;
            this.m_PointLabelActivatedDelegate = null;
            this.m_SeriesActivatedDelegate = null;
            this.m_AxisUpdatedDelegate = null;
            this.m_AxisLabelUpdatedDelegate = null;
            this.m_AxisTitleUpdatedDelegate = null;
            this.m_ChartUpdatedDelegate = null;
            this.m_FootnoteUpdatedDelegate = null;
            this.m_LegendUpdatedDelegate = null;
            this.m_PlotUpdatedDelegate = null;
            this.m_PointUpdatedDelegate = null;
            this.m_PointLabelUpdatedDelegate = null;
            this.m_SeriesUpdatedDelegate = null;
            this.m_TitleUpdatedDelegate = null;
            this.m_DataUpdatedDelegate = null;
            this.m_DonePaintingDelegate = null;
            this.m_ClickDelegate = null;
            this.m_DblClickDelegate = null;
            this.m_KeyDownDelegate = null;
            this.m_KeyPressDelegate = null;
            this.m_KeyUpDelegate = null;
            this.m_MouseDownDelegate = null;
            this.m_MouseMoveDelegate = null;
            this.m_MouseUpDelegate = null;
        }
    }
}
