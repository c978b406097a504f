/*
 * Adapts the control's Selected and Activated callbacks to the helper's ref-based public handlers.
 * Each member here sets Cancel to 0 and then forwards its arguments, in the same order, to the
 * public method of the same name. Whatever that method leaves in Cancel, MouseFlags or the index
 * arguments is what the control reads back when the call returns.
 */
namespace MSChart20Lib {
    /// <summary>
    /// The Selected and Activated members of _DMSChartEvents pass Cancel as out, which the public
    /// methods of the helper take by ref. These implement the interface members and hand on to
    /// them, with Cancel starting at 0 (not cancelled).
    /// </summary>
    public sealed partial class _DMSChartEvents_SinkHelper {
        /// <summary>
        /// Implemented explicitly, so this is reached only through the _DMSChartEvents interface,
        /// that is, when the control calls into the sink. Code holding the helper as its own type
        /// sees only the ref overload.
        /// </summary>
        void _DMSChartEvents.ChartSelected(ref short MouseFlags, out short Cancel) {
            // An out parameter is unassigned on entry, and C# passes only a definitely assigned
            // variable by ref, so this line is what lets the call below compile. It also fixes the
            // result at 0 if the public method never writes Cancel.
            Cancel = 0;
            // Cancel goes by ref, so a handler that sets it to a nonzero value, for example 1,
            // changes what the control gets from this out parameter. MouseFlags travels both ways
            // in the same manner.
            this.ChartSelected(ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.TitleSelected(ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.TitleSelected(ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.FootnoteSelected(ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.FootnoteSelected(ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.LegendSelected(ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.LegendSelected(ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.PlotSelected(ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.PlotSelected(ref MouseFlags, ref Cancel);
        }

        /// <summary>
        /// Axis events put the axis id and axis index ahead of MouseFlags. All of them are
        /// forwarded by ref in the order the interface declares them.
        /// </summary>
        void _DMSChartEvents.AxisSelected(ref short axisID, ref short AxisIndex, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.AxisSelected(ref axisID, ref AxisIndex, ref MouseFlags, ref Cancel);
        }

        /// <summary>
        /// The longest signature here: axis id, axis index, label set index and label index, then
        /// MouseFlags and Cancel. All six are handed on one to one.
        /// </summary>
        void _DMSChartEvents.AxisLabelSelected(ref short axisID, ref short AxisIndex, ref short labelSetIndex, ref short LabelIndex, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.AxisLabelSelected(ref axisID, ref AxisIndex, ref labelSetIndex, ref LabelIndex, ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.AxisTitleSelected(ref short axisID, ref short AxisIndex, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.AxisTitleSelected(ref axisID, ref AxisIndex, ref MouseFlags, ref Cancel);
        }

        /// <summary>
        /// Inside this method, Series and DataPoint are the short parameters, not the MSChart20Lib
        /// interfaces of the same names, so the call passes the numbers.
        /// </summary>
        void _DMSChartEvents.PointSelected(ref short Series, ref short DataPoint, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.PointSelected(ref Series, ref DataPoint, ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.PointLabelSelected(ref short Series, ref short DataPoint, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.PointLabelSelected(ref Series, ref DataPoint, ref MouseFlags, ref Cancel);
        }

        /// <summary>
        /// Series events carry only the series number ahead of MouseFlags.
        /// </summary>
        void _DMSChartEvents.SeriesSelected(ref short Series, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.SeriesSelected(ref Series, ref MouseFlags, ref Cancel);
        }

        /// <summary>
        /// The Activated members mirror the Selected ones above argument for argument, with the
        /// same Cancel handling.
        /// </summary>
        void _DMSChartEvents.ChartActivated(ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.ChartActivated(ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.TitleActivated(ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.TitleActivated(ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.FootnoteActivated(ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.FootnoteActivated(ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.LegendActivated(ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.LegendActivated(ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.PlotActivated(ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.PlotActivated(ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.AxisActivated(ref short axisID, ref short AxisIndex, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.AxisActivated(ref axisID, ref AxisIndex, ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.AxisLabelActivated(ref short axisID, ref short AxisIndex, ref short labelSetIndex, ref short LabelIndex, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.AxisLabelActivated(ref axisID, ref AxisIndex, ref labelSetIndex, ref LabelIndex, ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.AxisTitleActivated(ref short axisID, ref short AxisIndex, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.AxisTitleActivated(ref axisID, ref AxisIndex, ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.PointActivated(ref short Series, ref short DataPoint, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.PointActivated(ref Series, ref DataPoint, ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.PointLabelActivated(ref short Series, ref short DataPoint, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.PointLabelActivated(ref Series, ref DataPoint, ref MouseFlags, ref Cancel);
        }

        void _DMSChartEvents.SeriesActivated(ref short Series, ref short MouseFlags, out short Cancel) {
            Cancel = 0;
            this.SeriesActivated(ref Series, ref MouseFlags, ref Cancel);
        }
    }
}
