/*
 * Turns the calls of the MSChart ActiveX control's _DMSChartEvents sink into .NET events on
 * AxMSChart. AxMSChartEventMulticaster implements that sink. For each call it packs the arguments
 * into the matching event object and hands that object, with the parent as sender, to the parent's
 * RaiseOn method for that event. After that call returns, it copies the object's fields back into
 * the ref and out parameters. Each event object is a class of public fields filled only by its
 * constructor, so a handler changes a value by assigning the field. Three calls with no arguments
 * pass EventArgs.Empty instead of an event object.
 */
namespace AxMSChart20Lib
{
    using System;

    // Event delegates and event objects of AxMSChart: each object carries the arguments of one
    // _DMSChartEvents call, and the values a handler writes back into its fields go back to the
    // control.

    public delegate void _DMSChartEvents_OLEStartDragEventHandler(object sender, _DMSChartEvents_OLEStartDragEvent e);

    /// <summary>
    /// The OLE drag handlers get their event object from the sink methods OLEStartDrag through
    /// OLEDragDrop below. Those methods take every argument by ref, so each field a handler assigns
    /// becomes the value the sink method returns. OLEDragOver and OLEDragDrop report the pointer as
    /// float x and y, while the mouse handlers further down get int coordinates. Code shared
    /// between the two kinds has to convert between them.
    /// </summary>
    public delegate void _DMSChartEvents_OLEGiveFeedbackEventHandler(object sender, _DMSChartEvents_OLEGiveFeedbackEvent e);

    public delegate void _DMSChartEvents_OLESetDataEventHandler(object sender, _DMSChartEvents_OLESetDataEvent e);

    public delegate void _DMSChartEvents_OLECompleteDragEventHandler(object sender, _DMSChartEvents_OLECompleteDragEvent e);

    public delegate void _DMSChartEvents_OLEDragOverEventHandler(object sender, _DMSChartEvents_OLEDragOverEvent e);

    public delegate void _DMSChartEvents_OLEDragDropEventHandler(object sender, _DMSChartEvents_OLEDragDropEvent e);

    /// <summary>
    /// The Selected handlers come in this order: chart, title, footnote, legend, plot, axis, axis
    /// label, axis title, point, point label and series. Each of their event objects ends with
    /// mouseFlags and cancel. The sink builds each object with cancel set to 0, so a handler that
    /// leaves cancel alone passes 0 back.
    /// </summary>
    public delegate void _DMSChartEvents_ChartSelectedEventHandler(object sender, _DMSChartEvents_ChartSelectedEvent e);

    public delegate void _DMSChartEvents_TitleSelectedEventHandler(object sender, _DMSChartEvents_TitleSelectedEvent e);

    public delegate void _DMSChartEvents_FootnoteSelectedEventHandler(object sender, _DMSChartEvents_FootnoteSelectedEvent e);

    public delegate void _DMSChartEvents_LegendSelectedEventHandler(object sender, _DMSChartEvents_LegendSelectedEvent e);

    public delegate void _DMSChartEvents_PlotSelectedEventHandler(object sender, _DMSChartEvents_PlotSelectedEvent e);

    public delegate void _DMSChartEvents_AxisSelectedEventHandler(object sender, _DMSChartEvents_AxisSelectedEvent e);

    public delegate void _DMSChartEvents_AxisLabelSelectedEventHandler(object sender, _DMSChartEvents_AxisLabelSelectedEvent e);

    public delegate void _DMSChartEvents_AxisTitleSelectedEventHandler(object sender, _DMSChartEvents_AxisTitleSelectedEvent e);

    public delegate void _DMSChartEvents_PointSelectedEventHandler(object sender, _DMSChartEvents_PointSelectedEvent e);

    public delegate void _DMSChartEvents_PointLabelSelectedEventHandler(object sender, _DMSChartEvents_PointLabelSelectedEvent e);

    public delegate void _DMSChartEvents_SeriesSelectedEventHandler(object sender, _DMSChartEvents_SeriesSelectedEvent e);

    /// <summary>
    /// The Activated handlers cover the same parts in the same order as the Selected ones. Each
    /// Activated event class has field for field the layout of its Selected counterpart, and the
    /// sink fills and copies them the same way.
    /// </summary>
    public delegate void _DMSChartEvents_ChartActivatedEventHandler(object sender, _DMSChartEvents_ChartActivatedEvent e);

    public delegate void _DMSChartEvents_TitleActivatedEventHandler(object sender, _DMSChartEvents_TitleActivatedEvent e);

    public delegate void _DMSChartEvents_FootnoteActivatedEventHandler(object sender, _DMSChartEvents_FootnoteActivatedEvent e);

    public delegate void _DMSChartEvents_LegendActivatedEventHandler(object sender, _DMSChartEvents_LegendActivatedEvent e);

    public delegate void _DMSChartEvents_PlotActivatedEventHandler(object sender, _DMSChartEvents_PlotActivatedEvent e);

    public delegate void _DMSChartEvents_AxisActivatedEventHandler(object sender, _DMSChartEvents_AxisActivatedEvent e);

    public delegate void _DMSChartEvents_AxisLabelActivatedEventHandler(object sender, _DMSChartEvents_AxisLabelActivatedEvent e);

    public delegate void _DMSChartEvents_AxisTitleActivatedEventHandler(object sender, _DMSChartEvents_AxisTitleActivatedEvent e);

    public delegate void _DMSChartEvents_PointActivatedEventHandler(object sender, _DMSChartEvents_PointActivatedEvent e);

    public delegate void _DMSChartEvents_PointLabelActivatedEventHandler(object sender, _DMSChartEvents_PointLabelActivatedEvent e);

    public delegate void _DMSChartEvents_SeriesActivatedEventHandler(object sender, _DMSChartEvents_SeriesActivatedEvent e);

    /// <summary>
    /// The Updated handlers carry updateFlags and no cancel. Every argument of the matching sink
    /// call is ref and is copied back, so any field a handler assigns flows back to the caller.
    /// </summary>
    public delegate void _DMSChartEvents_AxisUpdatedEventHandler(object sender, _DMSChartEvents_AxisUpdatedEvent e);

    public delegate void _DMSChartEvents_AxisLabelUpdatedEventHandler(object sender, _DMSChartEvents_AxisLabelUpdatedEvent e);

    public delegate void _DMSChartEvents_AxisTitleUpdatedEventHandler(object sender, _DMSChartEvents_AxisTitleUpdatedEvent e);

    public delegate void _DMSChartEvents_ChartUpdatedEventHandler(object sender, _DMSChartEvents_ChartUpdatedEvent e);

    public delegate void _DMSChartEvents_FootnoteUpdatedEventHandler(object sender, _DMSChartEvents_FootnoteUpdatedEvent e);

    public delegate void _DMSChartEvents_LegendUpdatedEventHandler(object sender, _DMSChartEvents_LegendUpdatedEvent e);

    public delegate void _DMSChartEvents_PlotUpdatedEventHandler(object sender, _DMSChartEvents_PlotUpdatedEvent e);

    public delegate void _DMSChartEvents_PointUpdatedEventHandler(object sender, _DMSChartEvents_PointUpdatedEvent e);

    public delegate void _DMSChartEvents_PointLabelUpdatedEventHandler(object sender, _DMSChartEvents_PointLabelUpdatedEvent e);

    public delegate void _DMSChartEvents_SeriesUpdatedEventHandler(object sender, _DMSChartEvents_SeriesUpdatedEvent e);

    public delegate void _DMSChartEvents_TitleUpdatedEventHandler(object sender, _DMSChartEvents_TitleUpdatedEvent e);

    /// <summary>
    /// The DataUpdated handler gets the row, column and label coordinates of the change together
    /// with updateFlags, and all six are copied back after it runs.
    /// </summary>
    public delegate void _DMSChartEvents_DataUpdatedEventHandler(object sender, _DMSChartEvents_DataUpdatedEvent e);

    /// <summary>
    /// KeyDown and KeyUp handlers can change only the key code that goes back, because the sink
    /// takes shift by value and never reads it back. A KeyPress handler can change keyAscii.
    /// </summary>
    public delegate void _DMSChartEvents_KeyDownEventHandler(object sender, _DMSChartEvents_KeyDownEvent e);

    public delegate void _DMSChartEvents_KeyPressEventHandler(object sender, _DMSChartEvents_KeyPressEvent e);

    public delegate void _DMSChartEvents_KeyUpEventHandler(object sender, _DMSChartEvents_KeyUpEvent e);

    /// <summary>
    /// Mouse handlers receive values they can read but cannot pass back. The sink methods take
    /// button, shift, x and y by value and copy no field back after raising.
    /// </summary>
    public delegate void _DMSChartEvents_MouseDownEventHandler(object sender, _DMSChartEvents_MouseDownEvent e);

    public delegate void _DMSChartEvents_MouseMoveEventHandler(object sender, _DMSChartEvents_MouseMoveEvent e);

    public delegate void _DMSChartEvents_MouseUpEventHandler(object sender, _DMSChartEvents_MouseUpEvent e);

    /// <summary>
    /// Holds the arguments of an OLEStartDrag call: the data object to drag and the allowedEffects
    /// value. After the raise, OLEStartDrag writes both fields into its ref parameters, so a
    /// handler that assigns either one replaces what the caller holds.
    /// </summary>
    public class _DMSChartEvents_OLEStartDragEvent
    {
        public MSChart20Lib.DataObject data;
        public int allowedEffects;

        public _DMSChartEvents_OLEStartDragEvent(MSChart20Lib.DataObject data, int allowedEffects)
        {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
    }

    /// <summary>
    /// Holds the effect and defaultCursors of an OLEGiveFeedback call; both are copied back after
    /// the raise. defaultCursors is the only bool field in these event classes.
    /// </summary>
    public class _DMSChartEvents_OLEGiveFeedbackEvent
    {
        public int effect;
        public bool defaultCursors;

        public _DMSChartEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors)
        {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
    }

    /// <summary>
    /// Holds the data object and the short dataFormat code of an OLESetData call. The handler's
    /// values for both are returned through OLESetData's ref parameters.
    /// </summary>
    public class _DMSChartEvents_OLESetDataEvent
    {
        public MSChart20Lib.DataObject data;
        public short dataFormat;

        public _DMSChartEvents_OLESetDataEvent(MSChart20Lib.DataObject data, short dataFormat)
        {
            this.data = data;
            this.dataFormat = dataFormat;
        }
    }

    /// <summary>
    /// Holds the single effect of an OLECompleteDrag call; a value a handler assigns here is the
    /// effect the caller reads back.
    /// </summary>
    public class _DMSChartEvents_OLECompleteDragEvent
    {
        public int effect;

        public _DMSChartEvents_OLECompleteDragEvent(int effect)
        {
            this.effect = effect;
        }
    }

    /// <summary>
    /// Holds seven fields in the order of the OLEDragOver parameters. state appears only here;
    /// OLEDragDropEvent otherwise has the same fields and lacks it.
    /// </summary>
    public class _DMSChartEvents_OLEDragOverEvent
    {
        public MSChart20Lib.DataObject data;
        public int effect;
        public short button;
        public short shift;
        public float x;
        public float y;
        public short state;

        public _DMSChartEvents_OLEDragOverEvent(MSChart20Lib.DataObject data, int effect, short button, short shift, float x, float y, short state)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
            this.state = state;
        }
    }

    /// <summary>
    /// Holds the OLEDragOver fields without state, in the order of OLEDragDrop's six ref
    /// parameters, all of which are copied back.
    /// </summary>
    public class _DMSChartEvents_OLEDragDropEvent
    {
        public MSChart20Lib.DataObject data;
        public int effect;
        public short button;
        public short shift;
        public float x;
        public float y;

        public _DMSChartEvents_OLEDragDropEvent(MSChart20Lib.DataObject data, int effect, short button, short shift, float x, float y)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Holds the mouseFlags of the call and the cancel that the sink returns. The sink always
    /// constructs it with cancel 0, because cancel reaches the sink as an out parameter with no
    /// incoming value to pass on.
    /// </summary>
    public class _DMSChartEvents_ChartSelectedEvent
    {
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_ChartSelectedEvent(short mouseFlags, short cancel)
        {
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// The title, footnote, legend and plot Selected classes from here on repeat
    /// ChartSelectedEvent's two fields and constructor exactly. They differ only in type, so each
    /// part's handler gets its own delegate.
    /// </summary>
    public class _DMSChartEvents_TitleSelectedEvent
    {
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_TitleSelectedEvent(short mouseFlags, short cancel)
        {
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_FootnoteSelectedEvent
    {
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_FootnoteSelectedEvent(short mouseFlags, short cancel)
        {
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_LegendSelectedEvent
    {
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_LegendSelectedEvent(short mouseFlags, short cancel)
        {
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_PlotSelectedEvent
    {
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_PlotSelectedEvent(short mouseFlags, short cancel)
        {
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Puts axisID and axisIndex ahead of the two fields shared by all Selected objects.
    /// AxisTitleSelectedEvent has the same four fields in the same order.
    /// </summary>
    public class _DMSChartEvents_AxisSelectedEvent
    {
        public short axisID;
        public short axisIndex;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_AxisSelectedEvent(short axisID, short axisIndex, short mouseFlags, short cancel)
        {
            this.axisID = axisID;
            this.axisIndex = axisIndex;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Has six fields: labelSetIndex and labelIndex sit between the axis pair and mouseFlags,
    /// matching the order of the constructor and of the AxisLabelSelected parameters.
    /// </summary>
    public class _DMSChartEvents_AxisLabelSelectedEvent
    {
        public short axisID;
        public short axisIndex;
        public short labelSetIndex;
        public short labelIndex;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_AxisLabelSelectedEvent(short axisID, short axisIndex, short labelSetIndex, short labelIndex, short mouseFlags, short cancel)
        {
            this.axisID = axisID;
            this.axisIndex = axisIndex;
            this.labelSetIndex = labelSetIndex;
            this.labelIndex = labelIndex;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_AxisTitleSelectedEvent
    {
        public short axisID;
        public short axisIndex;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_AxisTitleSelectedEvent(short axisID, short axisIndex, short mouseFlags, short cancel)
        {
            this.axisID = axisID;
            this.axisIndex = axisIndex;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Points to one data point by series and dataPoint. PointLabelSelectedEvent has the same four
    /// fields.
    /// </summary>
    public class _DMSChartEvents_PointSelectedEvent
    {
        public short series;
        public short dataPoint;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_PointSelectedEvent(short series, short dataPoint, short mouseFlags, short cancel)
        {
            this.series = series;
            this.dataPoint = dataPoint;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_PointLabelSelectedEvent
    {
        public short series;
        public short dataPoint;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_PointLabelSelectedEvent(short series, short dataPoint, short mouseFlags, short cancel)
        {
            this.series = series;
            this.dataPoint = dataPoint;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Names only the series, so it has three fields where the point objects have four.
    /// </summary>
    public class _DMSChartEvents_SeriesSelectedEvent
    {
        public short series;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_SeriesSelectedEvent(short series, short mouseFlags, short cancel)
        {
            this.series = series;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Same shape as ChartSelectedEvent: the sink seeds cancel with 0 and returns whatever a
    /// handler leaves in it. The title, footnote, legend and plot Activated classes below repeat
    /// this shape.
    /// </summary>
    public class _DMSChartEvents_ChartActivatedEvent
    {
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_ChartActivatedEvent(short mouseFlags, short cancel)
        {
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_TitleActivatedEvent
    {
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_TitleActivatedEvent(short mouseFlags, short cancel)
        {
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_FootnoteActivatedEvent
    {
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_FootnoteActivatedEvent(short mouseFlags, short cancel)
        {
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_LegendActivatedEvent
    {
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_LegendActivatedEvent(short mouseFlags, short cancel)
        {
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_PlotActivatedEvent
    {
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_PlotActivatedEvent(short mouseFlags, short cancel)
        {
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Same four fields as AxisSelectedEvent, in the same order; AxisTitleActivatedEvent repeats
    /// them.
    /// </summary>
    public class _DMSChartEvents_AxisActivatedEvent
    {
        public short axisID;
        public short axisIndex;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_AxisActivatedEvent(short axisID, short axisIndex, short mouseFlags, short cancel)
        {
            this.axisID = axisID;
            this.axisIndex = axisIndex;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Same six fields as AxisLabelSelectedEvent, in the same order.
    /// </summary>
    public class _DMSChartEvents_AxisLabelActivatedEvent
    {
        public short axisID;
        public short axisIndex;
        public short labelSetIndex;
        public short labelIndex;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_AxisLabelActivatedEvent(short axisID, short axisIndex, short labelSetIndex, short labelIndex, short mouseFlags, short cancel)
        {
            this.axisID = axisID;
            this.axisIndex = axisIndex;
            this.labelSetIndex = labelSetIndex;
            this.labelIndex = labelIndex;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_AxisTitleActivatedEvent
    {
        public short axisID;
        public short axisIndex;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_AxisTitleActivatedEvent(short axisID, short axisIndex, short mouseFlags, short cancel)
        {
            this.axisID = axisID;
            this.axisIndex = axisIndex;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Same series and dataPoint pair as PointSelectedEvent, followed by mouseFlags and cancel;
    /// PointLabelActivatedEvent below repeats it.
    /// </summary>
    public class _DMSChartEvents_PointActivatedEvent
    {
        public short series;
        public short dataPoint;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_PointActivatedEvent(short series, short dataPoint, short mouseFlags, short cancel)
        {
            this.series = series;
            this.dataPoint = dataPoint;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    public class _DMSChartEvents_PointLabelActivatedEvent
    {
        public short series;
        public short dataPoint;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_PointLabelActivatedEvent(short series, short dataPoint, short mouseFlags, short cancel)
        {
            this.series = series;
            this.dataPoint = dataPoint;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Holds the series with mouseFlags and cancel, like SeriesSelectedEvent.
    /// </summary>
    public class _DMSChartEvents_SeriesActivatedEvent
    {
        public short series;
        public short mouseFlags;
        public short cancel;

        public _DMSChartEvents_SeriesActivatedEvent(short series, short mouseFlags, short cancel)
        {
            this.series = series;
            this.mouseFlags = mouseFlags;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Identifies the axis by axisID and axisIndex next to updateFlags. There is no cancel, so
    /// every field starts from an argument of the call. AxisTitleUpdatedEvent has the same three
    /// fields.
    /// </summary>
    public class _DMSChartEvents_AxisUpdatedEvent
    {
        public short axisID;
        public short axisIndex;
        public short updateFlags;

        public _DMSChartEvents_AxisUpdatedEvent(short axisID, short axisIndex, short updateFlags)
        {
            this.axisID = axisID;
            this.axisIndex = axisIndex;
            this.updateFlags = updateFlags;
        }
    }

    /// <summary>
    /// Holds five fields, matching the five ref parameters of AxisLabelUpdated.
    /// </summary>
    public class _DMSChartEvents_AxisLabelUpdatedEvent
    {
        public short axisID;
        public short axisIndex;
        public short labelSetIndex;
        public short labelIndex;
        public short updateFlags;

        public _DMSChartEvents_AxisLabelUpdatedEvent(short axisID, short axisIndex, short labelSetIndex, short labelIndex, short updateFlags)
        {
            this.axisID = axisID;
            this.axisIndex = axisIndex;
            this.labelSetIndex = labelSetIndex;
            this.labelIndex = labelIndex;
            this.updateFlags = updateFlags;
        }
    }

    public class _DMSChartEvents_AxisTitleUpdatedEvent
    {
        public short axisID;
        public short axisIndex;
        public short updateFlags;

        public _DMSChartEvents_AxisTitleUpdatedEvent(short axisID, short axisIndex, short updateFlags)
        {
            this.axisID = axisID;
            this.axisIndex = axisIndex;
            this.updateFlags = updateFlags;
        }
    }

    /// <summary>
    /// Holds only updateFlags. The footnote, legend, plot and title Updated classes have the same
    /// single field.
    /// </summary>
    public class _DMSChartEvents_ChartUpdatedEvent
    {
        public short updateFlags;

        public _DMSChartEvents_ChartUpdatedEvent(short updateFlags)
        {
            this.updateFlags = updateFlags;
        }
    }

    public class _DMSChartEvents_FootnoteUpdatedEvent
    {
        public short updateFlags;

        public _DMSChartEvents_FootnoteUpdatedEvent(short updateFlags)
        {
            this.updateFlags = updateFlags;
        }
    }

    public class _DMSChartEvents_LegendUpdatedEvent
    {
        public short updateFlags;

        public _DMSChartEvents_LegendUpdatedEvent(short updateFlags)
        {
            this.updateFlags = updateFlags;
        }
    }

    public class _DMSChartEvents_PlotUpdatedEvent
    {
        public short updateFlags;

        public _DMSChartEvents_PlotUpdatedEvent(short updateFlags)
        {
            this.updateFlags = updateFlags;
        }
    }

    /// <summary>
    /// Holds the series and dataPoint with updateFlags; PointLabelUpdatedEvent has the same three
    /// fields.
    /// </summary>
    public class _DMSChartEvents_PointUpdatedEvent
    {
        public short series;
        public short dataPoint;
        public short updateFlags;

        public _DMSChartEvents_PointUpdatedEvent(short series, short dataPoint, short updateFlags)
        {
            this.series = series;
            this.dataPoint = dataPoint;
            this.updateFlags = updateFlags;
        }
    }

    public class _DMSChartEvents_PointLabelUpdatedEvent
    {
        public short series;
        public short dataPoint;
        public short updateFlags;

        public _DMSChartEvents_PointLabelUpdatedEvent(short series, short dataPoint, short updateFlags)
        {
            this.series = series;
            this.dataPoint = dataPoint;
            this.updateFlags = updateFlags;
        }
    }

    /// <summary>
    /// Holds the series and its updateFlags.
    /// </summary>
    public class _DMSChartEvents_SeriesUpdatedEvent
    {
        public short series;
        public short updateFlags;

        public _DMSChartEvents_SeriesUpdatedEvent(short series, short updateFlags)
        {
            this.series = series;
            this.updateFlags = updateFlags;
        }
    }

    public class _DMSChartEvents_TitleUpdatedEvent
    {
        public short updateFlags;

        public _DMSChartEvents_TitleUpdatedEvent(short updateFlags)
        {
            this.updateFlags = updateFlags;
        }
    }

    /// <summary>
    /// The largest Updated object: the row and column, the labelRow, labelColumn and labelSetIndex
    /// of the label, and updateFlags. All six are written back by DataUpdated.
    /// </summary>
    public class _DMSChartEvents_DataUpdatedEvent
    {
        public short row;
        public short column;
        public short labelRow;
        public short labelColumn;
        public short labelSetIndex;
        public short updateFlags;

        public _DMSChartEvents_DataUpdatedEvent(short row, short column, short labelRow, short labelColumn, short labelSetIndex, short updateFlags)
        {
            this.row = row;
            this.column = column;
            this.labelRow = labelRow;
            this.labelColumn = labelColumn;
            this.labelSetIndex = labelSetIndex;
            this.updateFlags = updateFlags;
        }
    }

    /// <summary>
    /// Stores both keyCode and shift, but KeyDown copies back only keyCode, so assigning shift here
    /// has no effect outside the handlers.
    /// </summary>
    public class _DMSChartEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public _DMSChartEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Holds keyAscii as a short and nothing else. KeyPress returns whatever value a handler leaves
    /// in it.
    /// </summary>
    public class _DMSChartEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DMSChartEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class _DMSChartEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public _DMSChartEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Has int x and y, unlike the float coordinates of the OLE drag objects. Its fields can be
    /// assigned, but MouseDown drops the object after raising.
    /// </summary>
    public class _DMSChartEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DMSChartEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Same fields as MouseDownEvent; MouseMove likewise copies nothing back from it.
    /// </summary>
    public class _DMSChartEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DMSChartEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Same fields as MouseDownEvent; MouseUp likewise copies nothing back from it.
    /// </summary>
    public class _DMSChartEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DMSChartEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// The event sink that AxMSChart connects to the control: each _DMSChartEvents call is turned
    /// into the event object above and raised on the AxMSChart through its RaiseOn method.
    /// </summary>
    public class AxMSChartEventMulticaster : MSChart20Lib._DMSChartEvents
    {
        /// <summary>
        /// The AxMSChart whose RaiseOn methods every sink method calls, and which each call also
        /// passes as the sender. It is set once in the constructor and never reassigned afterwards.
        /// </summary>
        private AxMSChart parent;

        /// <summary>
        /// Stores the parent without checking it. With a null parent, each sink method throws
        /// NullReferenceException at its RaiseOn call, before any ref or out parameter is written.
        /// </summary>
        public AxMSChartEventMulticaster(AxMSChart parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Every sink method that has ref or out parameters follows three steps: build the event
        /// object from the incoming values, raise, then copy back. The copy has to follow the
        /// raise; done earlier, it would only write the incoming values back. If the raise throws,
        /// the copy lines are skipped and the exception leaves this method. Whatever the RaiseOn
        /// method does with e, only the field values left in e after it returns reach the caller.
        /// </summary>
        public virtual void OLEStartDrag(ref MSChart20Lib.DataObject data, ref int allowedEffects)
        {
            _DMSChartEvents_OLEStartDragEvent e = new _DMSChartEvents_OLEStartDragEvent(data, allowedEffects);
            this.parent.RaiseOnOLEStartDrag(this.parent, e);
            // Copies the data reference back even when no handler assigned it, which simply
            // restores the reference the caller passed in.
            data = e.data;
            allowedEffects = e.allowedEffects;
        }

        /// <summary>
        /// Worked case: effect 1 and defaultCursors true come in, and a handler sets
        /// e.defaultCursors to false. The caller then reads effect 1 and defaultCursors false. With
        /// no handler change, both come back as they went in.
        /// </summary>
        public virtual void OLEGiveFeedback(ref int effect, ref bool defaultCursors)
        {
            _DMSChartEvents_OLEGiveFeedbackEvent e = new _DMSChartEvents_OLEGiveFeedbackEvent(effect, defaultCursors);
            this.parent.RaiseOnOLEGiveFeedback(this.parent, e);
            effect = e.effect;
            defaultCursors = e.defaultCursors;
        }

        /// <summary>
        /// Builds, raises and copies back data and dataFormat, the same three steps as
        /// OLEStartDrag.
        /// </summary>
        public virtual void OLESetData(ref MSChart20Lib.DataObject data, ref short dataFormat)
        {
            _DMSChartEvents_OLESetDataEvent e = new _DMSChartEvents_OLESetDataEvent(data, dataFormat);
            this.parent.RaiseOnOLESetData(this.parent, e);
            data = e.data;
            dataFormat = e.dataFormat;
        }

        /// <summary>
        /// Has one ref argument in and one out, so the handler's e.effect is the whole result of
        /// the call.
        /// </summary>
        public virtual void OLECompleteDrag(ref int effect)
        {
            _DMSChartEvents_OLECompleteDragEvent e = new _DMSChartEvents_OLECompleteDragEvent(effect);
            this.parent.RaiseOnOLECompleteDrag(this.parent, e);
            effect = e.effect;
        }

        /// <summary>
        /// All seven arguments are ref, and all seven are copied back, including x, y and state. A
        /// handler that assigns e.x therefore changes the position the caller sees.
        /// </summary>
        public virtual void OLEDragOver(ref MSChart20Lib.DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state)
        {
            _DMSChartEvents_OLEDragOverEvent e = new _DMSChartEvents_OLEDragOverEvent(data, effect, button, shift, x, y, state);
            this.parent.RaiseOnOLEDragOver(this.parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
            state = e.state;
        }

        /// <summary>
        /// Matches OLEDragOver except that there is no state argument, so six values are copied
        /// back.
        /// </summary>
        public virtual void OLEDragDrop(ref MSChart20Lib.DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y)
        {
            _DMSChartEvents_OLEDragDropEvent e = new _DMSChartEvents_OLEDragDropEvent(data, effect, button, shift, x, y);
            this.parent.RaiseOnOLEDragDrop(this.parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        /// <summary>
        /// cancel is out, so it has no incoming value, and the event object is seeded with 0
        /// instead. Traced: called with mouseFlags 2, e starts as (2, 0). A handler sets e.cancel
        /// to 1, and the method returns mouseFlags 2 and cancel 1. With no handler change, cancel
        /// comes back 0.
        /// </summary>
        public virtual void ChartSelected(ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_ChartSelectedEvent e = new _DMSChartEvents_ChartSelectedEvent(mouseFlags, 0);
            this.parent.RaiseOnChartSelected(this.parent, e);
            mouseFlags = e.mouseFlags;
            // Assigns the out parameter, which C# requires before the method returns normally;
            // this line does it on the only normal path.
            cancel = e.cancel;
        }

        /// <summary>
        /// The title, footnote, legend and plot Selected methods repeat ChartSelected line for
        /// line, each with its own event type and RaiseOn method.
        /// </summary>
        public virtual void TitleSelected(ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_TitleSelectedEvent e = new _DMSChartEvents_TitleSelectedEvent(mouseFlags, 0);
            this.parent.RaiseOnTitleSelected(this.parent, e);
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void FootnoteSelected(ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_FootnoteSelectedEvent e = new _DMSChartEvents_FootnoteSelectedEvent(mouseFlags, 0);
            this.parent.RaiseOnFootnoteSelected(this.parent, e);
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void LegendSelected(ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_LegendSelectedEvent e = new _DMSChartEvents_LegendSelectedEvent(mouseFlags, 0);
            this.parent.RaiseOnLegendSelected(this.parent, e);
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void PlotSelected(ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_PlotSelectedEvent e = new _DMSChartEvents_PlotSelectedEvent(mouseFlags, 0);
            this.parent.RaiseOnPlotSelected(this.parent, e);
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        /// <summary>
        /// axisID and axisIndex are ref as well, so besides cancel a handler can change which axis
        /// the caller is told about. All four values are copied back in the order the parameters
        /// are declared.
        /// </summary>
        public virtual void AxisSelected(ref short axisID, ref short axisIndex, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_AxisSelectedEvent e = new _DMSChartEvents_AxisSelectedEvent(axisID, axisIndex, mouseFlags, 0);
            this.parent.RaiseOnAxisSelected(this.parent, e);
            axisID = e.axisID;
            axisIndex = e.axisIndex;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        /// <summary>
        /// Passes six parameters through: the four identifying ones, then mouseFlags, then cancel,
        /// which is seeded with 0 like every other Selected and Activated cancel.
        /// </summary>
        public virtual void AxisLabelSelected(ref short axisID, ref short axisIndex, ref short labelSetIndex, ref short labelIndex, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_AxisLabelSelectedEvent e = new _DMSChartEvents_AxisLabelSelectedEvent(axisID, axisIndex, labelSetIndex, labelIndex, mouseFlags, 0);
            this.parent.RaiseOnAxisLabelSelected(this.parent, e);
            axisID = e.axisID;
            axisIndex = e.axisIndex;
            labelSetIndex = e.labelSetIndex;
            labelIndex = e.labelIndex;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void AxisTitleSelected(ref short axisID, ref short axisIndex, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_AxisTitleSelectedEvent e = new _DMSChartEvents_AxisTitleSelectedEvent(axisID, axisIndex, mouseFlags, 0);
            this.parent.RaiseOnAxisTitleSelected(this.parent, e);
            axisID = e.axisID;
            axisIndex = e.axisIndex;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        /// <summary>
        /// Copies series and dataPoint back along with mouseFlags and cancel. PointLabelSelected
        /// below does the same through its own event type.
        /// </summary>
        public virtual void PointSelected(ref short series, ref short dataPoint, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_PointSelectedEvent e = new _DMSChartEvents_PointSelectedEvent(series, dataPoint, mouseFlags, 0);
            this.parent.RaiseOnPointSelected(this.parent, e);
            series = e.series;
            dataPoint = e.dataPoint;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void PointLabelSelected(ref short series, ref short dataPoint, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_PointLabelSelectedEvent e = new _DMSChartEvents_PointLabelSelectedEvent(series, dataPoint, mouseFlags, 0);
            this.parent.RaiseOnPointLabelSelected(this.parent, e);
            series = e.series;
            dataPoint = e.dataPoint;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        /// <summary>
        /// Has three parameters; the only out value is cancel, which starts at 0.
        /// </summary>
        public virtual void SeriesSelected(ref short series, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_SeriesSelectedEvent e = new _DMSChartEvents_SeriesSelectedEvent(series, mouseFlags, 0);
            this.parent.RaiseOnSeriesSelected(this.parent, e);
            series = e.series;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        /// <summary>
        /// Each Activated method matches the Selected method for the same part: cancel is seeded
        /// with 0, the same fields are copied back in the same order, and only the event type and
        /// the RaiseOn method differ.
        /// </summary>
        public virtual void ChartActivated(ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_ChartActivatedEvent e = new _DMSChartEvents_ChartActivatedEvent(mouseFlags, 0);
            this.parent.RaiseOnChartActivated(this.parent, e);
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void TitleActivated(ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_TitleActivatedEvent e = new _DMSChartEvents_TitleActivatedEvent(mouseFlags, 0);
            this.parent.RaiseOnTitleActivated(this.parent, e);
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void FootnoteActivated(ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_FootnoteActivatedEvent e = new _DMSChartEvents_FootnoteActivatedEvent(mouseFlags, 0);
            this.parent.RaiseOnFootnoteActivated(this.parent, e);
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void LegendActivated(ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_LegendActivatedEvent e = new _DMSChartEvents_LegendActivatedEvent(mouseFlags, 0);
            this.parent.RaiseOnLegendActivated(this.parent, e);
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void PlotActivated(ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_PlotActivatedEvent e = new _DMSChartEvents_PlotActivatedEvent(mouseFlags, 0);
            this.parent.RaiseOnPlotActivated(this.parent, e);
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        /// <summary>
        /// Like AxisSelected: the axis pair, mouseFlags and cancel all come back from the event
        /// object.
        /// </summary>
        public virtual void AxisActivated(ref short axisID, ref short axisIndex, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_AxisActivatedEvent e = new _DMSChartEvents_AxisActivatedEvent(axisID, axisIndex, mouseFlags, 0);
            this.parent.RaiseOnAxisActivated(this.parent, e);
            axisID = e.axisID;
            axisIndex = e.axisIndex;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        /// <summary>
        /// Like AxisLabelSelected: six values, with cancel last and starting at 0.
        /// </summary>
        public virtual void AxisLabelActivated(ref short axisID, ref short axisIndex, ref short labelSetIndex, ref short labelIndex, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_AxisLabelActivatedEvent e = new _DMSChartEvents_AxisLabelActivatedEvent(axisID, axisIndex, labelSetIndex, labelIndex, mouseFlags, 0);
            this.parent.RaiseOnAxisLabelActivated(this.parent, e);
            axisID = e.axisID;
            axisIndex = e.axisIndex;
            labelSetIndex = e.labelSetIndex;
            labelIndex = e.labelIndex;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void AxisTitleActivated(ref short axisID, ref short axisIndex, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_AxisTitleActivatedEvent e = new _DMSChartEvents_AxisTitleActivatedEvent(axisID, axisIndex, mouseFlags, 0);
            this.parent.RaiseOnAxisTitleActivated(this.parent, e);
            axisID = e.axisID;
            axisIndex = e.axisIndex;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        /// <summary>
        /// Like PointSelected; PointLabelActivated and SeriesActivated follow the same pattern with
        /// their own fields.
        /// </summary>
        public virtual void PointActivated(ref short series, ref short dataPoint, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_PointActivatedEvent e = new _DMSChartEvents_PointActivatedEvent(series, dataPoint, mouseFlags, 0);
            this.parent.RaiseOnPointActivated(this.parent, e);
            series = e.series;
            dataPoint = e.dataPoint;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void PointLabelActivated(ref short series, ref short dataPoint, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_PointLabelActivatedEvent e = new _DMSChartEvents_PointLabelActivatedEvent(series, dataPoint, mouseFlags, 0);
            this.parent.RaiseOnPointLabelActivated(this.parent, e);
            series = e.series;
            dataPoint = e.dataPoint;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        public virtual void SeriesActivated(ref short series, ref short mouseFlags, out short cancel)
        {
            _DMSChartEvents_SeriesActivatedEvent e = new _DMSChartEvents_SeriesActivatedEvent(series, mouseFlags, 0);
            this.parent.RaiseOnSeriesActivated(this.parent, e);
            series = e.series;
            mouseFlags = e.mouseFlags;
            cancel = e.cancel;
        }

        /// <summary>
        /// The Updated methods have no out parameter and seed nothing. Every field starts from the
        /// caller's argument, so a handler that changes nothing returns the values exactly as they
        /// came in.
        /// </summary>
        public virtual void AxisUpdated(ref short axisID, ref short axisIndex, ref short updateFlags)
        {
            _DMSChartEvents_AxisUpdatedEvent e = new _DMSChartEvents_AxisUpdatedEvent(axisID, axisIndex, updateFlags);
            this.parent.RaiseOnAxisUpdated(this.parent, e);
            axisID = e.axisID;
            axisIndex = e.axisIndex;
            updateFlags = e.updateFlags;
        }

        /// <summary>
        /// Copies back five values: the axis pair, the label set and label indexes, and
        /// updateFlags.
        /// </summary>
        public virtual void AxisLabelUpdated(ref short axisID, ref short axisIndex, ref short labelSetIndex, ref short labelIndex, ref short updateFlags)
        {
            _DMSChartEvents_AxisLabelUpdatedEvent e = new _DMSChartEvents_AxisLabelUpdatedEvent(axisID, axisIndex, labelSetIndex, labelIndex, updateFlags);
            this.parent.RaiseOnAxisLabelUpdated(this.parent, e);
            axisID = e.axisID;
            axisIndex = e.axisIndex;
            labelSetIndex = e.labelSetIndex;
            labelIndex = e.labelIndex;
            updateFlags = e.updateFlags;
        }

        public virtual void AxisTitleUpdated(ref short axisID, ref short axisIndex, ref short updateFlags)
        {
            _DMSChartEvents_AxisTitleUpdatedEvent e = new _DMSChartEvents_AxisTitleUpdatedEvent(axisID, axisIndex, updateFlags);
            this.parent.RaiseOnAxisTitleUpdated(this.parent, e);
            axisID = e.axisID;
            axisIndex = e.axisIndex;
            updateFlags = e.updateFlags;
        }

        /// <summary>
        /// Has a single ref argument. The footnote, legend, plot and title Updated methods below
        /// are the same apart from their types and RaiseOn methods.
        /// </summary>
        public virtual void ChartUpdated(ref short updateFlags)
        {
            _DMSChartEvents_ChartUpdatedEvent e = new _DMSChartEvents_ChartUpdatedEvent(updateFlags);
            this.parent.RaiseOnChartUpdated(this.parent, e);
            updateFlags = e.updateFlags;
        }

        public virtual void FootnoteUpdated(ref short updateFlags)
        {
            _DMSChartEvents_FootnoteUpdatedEvent e = new _DMSChartEvents_FootnoteUpdatedEvent(updateFlags);
            this.parent.RaiseOnFootnoteUpdated(this.parent, e);
            updateFlags = e.updateFlags;
        }

        public virtual void LegendUpdated(ref short updateFlags)
        {
            _DMSChartEvents_LegendUpdatedEvent e = new _DMSChartEvents_LegendUpdatedEvent(updateFlags);
            this.parent.RaiseOnLegendUpdated(this.parent, e);
            updateFlags = e.updateFlags;
        }

        public virtual void PlotUpdated(ref short updateFlags)
        {
            _DMSChartEvents_PlotUpdatedEvent e = new _DMSChartEvents_PlotUpdatedEvent(updateFlags);
            this.parent.RaiseOnPlotUpdated(this.parent, e);
            updateFlags = e.updateFlags;
        }

        /// <summary>
        /// Copies series, dataPoint and updateFlags back after the raise; PointLabelUpdated repeats
        /// this.
        /// </summary>
        public virtual void PointUpdated(ref short series, ref short dataPoint, ref short updateFlags)
        {
            _DMSChartEvents_PointUpdatedEvent e = new _DMSChartEvents_PointUpdatedEvent(series, dataPoint, updateFlags);
            this.parent.RaiseOnPointUpdated(this.parent, e);
            series = e.series;
            dataPoint = e.dataPoint;
            updateFlags = e.updateFlags;
        }

        public virtual void PointLabelUpdated(ref short series, ref short dataPoint, ref short updateFlags)
        {
            _DMSChartEvents_PointLabelUpdatedEvent e = new _DMSChartEvents_PointLabelUpdatedEvent(series, dataPoint, updateFlags);
            this.parent.RaiseOnPointLabelUpdated(this.parent, e);
            series = e.series;
            dataPoint = e.dataPoint;
            updateFlags = e.updateFlags;
        }

        public virtual void SeriesUpdated(ref short series, ref short updateFlags)
        {
            _DMSChartEvents_SeriesUpdatedEvent e = new _DMSChartEvents_SeriesUpdatedEvent(series, updateFlags);
            this.parent.RaiseOnSeriesUpdated(this.parent, e);
            series = e.series;
            updateFlags = e.updateFlags;
        }

        public virtual void TitleUpdated(ref short updateFlags)
        {
            _DMSChartEvents_TitleUpdatedEvent e = new _DMSChartEvents_TitleUpdatedEvent(updateFlags);
            this.parent.RaiseOnTitleUpdated(this.parent, e);
            updateFlags = e.updateFlags;
        }

        /// <summary>
        /// Worked case: row 4, column 2, labelRow 0, labelColumn 0, labelSetIndex 1 and updateFlags
        /// 3 come in. If a handler only sets e.row to 5, the caller gets back 5, 2, 0, 0, 1, 3.
        /// </summary>
        public virtual void DataUpdated(ref short row, ref short column, ref short labelRow, ref short labelColumn, ref short labelSetIndex, ref short updateFlags)
        {
            _DMSChartEvents_DataUpdatedEvent e = new _DMSChartEvents_DataUpdatedEvent(row, column, labelRow, labelColumn, labelSetIndex, updateFlags);
            this.parent.RaiseOnDataUpdated(this.parent, e);
            row = e.row;
            column = e.column;
            labelRow = e.labelRow;
            labelColumn = e.labelColumn;
            labelSetIndex = e.labelSetIndex;
            updateFlags = e.updateFlags;
        }

        /// <summary>
        /// DonePainting, Click and DblClick carry no arguments, so they raise with EventArgs.Empty
        /// and have nothing to copy back.
        /// </summary>
        public virtual void DonePainting()
        {
            this.parent.RaiseOnDonePainting(this.parent, EventArgs.Empty);
        }

        /// <summary>
        /// Raises through RaiseOnClickEvent. The Event suffix also appears on the key and mouse
        /// raise methods, but not on RaiseOnDblClick or RaiseOnDonePainting.
        /// </summary>
        public virtual void Click()
        {
            this.parent.RaiseOnClickEvent(this.parent, EventArgs.Empty);
        }

        public virtual void DblClick()
        {
            this.parent.RaiseOnDblClick(this.parent, EventArgs.Empty);
        }

        /// <summary>
        /// keyCode is ref but shift is passed by value. Worked case: keyCode 65 and shift 1 come
        /// in, and a handler sets e.keyCode to 0 and e.shift to 0. The caller gets keyCode 0, and
        /// shift stays whatever the caller holds.
        /// </summary>
        public virtual void KeyDown(ref short keyCode, short shift)
        {
            _DMSChartEvents_KeyDownEvent e = new _DMSChartEvents_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
            // Only keyCode is copied back. shift arrived by value, so nothing can carry a change
            // to it outward.
            keyCode = e.keyCode;
        }

        /// <summary>
        /// keyAscii is the only argument, and the handler's value replaces the caller's. For
        /// example, 97 in and e.keyAscii set to 0 makes the caller read 0.
        /// </summary>
        public virtual void KeyPress(ref short keyAscii)
        {
            _DMSChartEvents_KeyPressEvent e = new _DMSChartEvents_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
            keyAscii = e.keyAscii;
        }

        /// <summary>
        /// Follows the same steps as KeyDown: only keyCode goes back to the caller.
        /// </summary>
        public virtual void KeyUp(ref short keyCode, short shift)
        {
            _DMSChartEvents_KeyUpEvent e = new _DMSChartEvents_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
            keyCode = e.keyCode;
        }

        /// <summary>
        /// All four arguments are passed by value, so this method copies nothing back. The event
        /// object exists only for handlers to read.
        /// </summary>
        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            _DMSChartEvents_MouseDownEvent e = new _DMSChartEvents_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        /// <summary>
        /// Same as MouseDown: the values are passed by value and nothing is written back.
        /// </summary>
        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            _DMSChartEvents_MouseMoveEvent e = new _DMSChartEvents_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
        }

        /// <summary>
        /// Same as MouseDown: nothing assigned by a handler leaves this method.
        /// </summary>
        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            _DMSChartEvents_MouseUpEvent e = new _DMSChartEvents_MouseUpEvent(button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }
    }
}
