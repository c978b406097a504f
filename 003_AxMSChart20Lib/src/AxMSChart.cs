/*
 * Hosts a COM chart control inside Windows Forms by deriving from AxHost, which creates the
 * control from the class id passed to its constructor. Once AxHost calls AttachInterfaces, the
 * private ocx field holds the control's typed interface. Nearly every property and method here
 * forwards to ocx and throws InvalidActiveXStateException while it is null. Events travel the
 * other way: CreateSink connects a multicaster object to the control's event interface through a
 * connection point, and the internal RaiseOn methods invoke whatever handlers were attached
 * through the public event accessors. Enabled and DataSource also keep a managed-side value, so
 * they can be set before the control exists; a cached DataSource is pushed to the control in
 * OnInPlaceActive.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.ComponentModel;
using System.Security.Permissions;

namespace AxMSChart20Lib 
{
	/// <summary>
	/// This class wraps the activeX control MSChart20Lib.MSChart
	/// and exposes the ActiveX properties, methods, and events 
	///	of the control as a .NET Windows control that can be added 
	///	to a Form or UserControl 
	/// </summary>
	[DefaultEvent("ChartSelected")]
	[DefaultProperty("ChartData")]
	[System.Windows.Forms.AxHost.ClsidAttribute("{3a2b370c-ba0a-11d1-b137-0000f8753f5d}")]
	[DesignTimeVisible(true)]
	public class AxMSChart : AxHost
	{
		#region ActiveX Event Delegates
		/// <summary>
		/// Backing delegates for the public events further down. Each event's add and remove
		/// accessors combine into or take from one of these fields, and the matching RaiseOn method
		/// invokes it. A null field means nobody subscribed, and raising that event then does
		/// nothing.
		/// </summary>
		private _DMSChartEvents_FootnoteUpdatedEventHandler FootnoteUpdatedEvent;
		private _DMSChartEvents_LegendUpdatedEventHandler LegendUpdatedEvent;
		private _DMSChartEvents_PlotUpdatedEventHandler PlotUpdatedEvent;
		private _DMSChartEvents_PointUpdatedEventHandler PointUpdatedEvent;
		private _DMSChartEvents_PointLabelUpdatedEventHandler PointLabelUpdatedEvent;
		private _DMSChartEvents_SeriesUpdatedEventHandler SeriesUpdatedEvent;
		private _DMSChartEvents_TitleUpdatedEventHandler TitleUpdatedEvent;
		private _DMSChartEvents_DataUpdatedEventHandler DataUpdatedEvent;
		/// <summary>
		/// These three notifications are raised with plain EventArgs, so they use the ordinary
		/// EventHandler type instead of a control-specific delegate.
		/// </summary>
		private EventHandler DonePaintingEvent;
		/// <summary>
		/// Backs the ClickEvent event, which is separate from the Click event inherited from
		/// Control. Nothing in this class forwards one to the other, so handlers must be attached
		/// to ClickEvent to hear the control's own click notification.
		/// </summary>
		private EventHandler ClickEventEvent;
		private EventHandler DblClickEvent;
		/// <summary>
		/// The key and mouse fields carry an extra "Event" suffix because their public events are
		/// named KeyDownEvent, MouseDownEvent and so on. Those events are distinct from Control's
		/// KeyDown and MouseDown members.
		/// </summary>
		private _DMSChartEvents_KeyDownEventHandler KeyDownEventEvent;
		private _DMSChartEvents_KeyPressEventHandler KeyPressEventEvent;
		private _DMSChartEvents_KeyUpEventHandler KeyUpEventEvent;
		private _DMSChartEvents_MouseDownEventHandler MouseDownEventEvent;
		private _DMSChartEvents_MouseMoveEventHandler MouseMoveEventEvent;
		private _DMSChartEvents_MouseUpEventHandler MouseUpEventEvent;
		private _DMSChartEvents_OLEStartDragEventHandler OLEStartDragEvent;
		private _DMSChartEvents_OLEGiveFeedbackEventHandler OLEGiveFeedbackEvent;
		private _DMSChartEvents_OLESetDataEventHandler OLESetDataEvent;
		private _DMSChartEvents_OLECompleteDragEventHandler OLECompleteDragEvent;
		private _DMSChartEvents_OLEDragOverEventHandler OLEDragOverEvent;
		private _DMSChartEvents_OLEDragDropEventHandler OLEDragDropEvent;
		private _DMSChartEvents_ChartSelectedEventHandler ChartSelectedEvent;
		private _DMSChartEvents_TitleSelectedEventHandler TitleSelectedEvent;
		private _DMSChartEvents_FootnoteSelectedEventHandler FootnoteSelectedEvent;
		private _DMSChartEvents_LegendSelectedEventHandler LegendSelectedEvent;
		private _DMSChartEvents_PlotSelectedEventHandler PlotSelectedEvent;
		private _DMSChartEvents_AxisSelectedEventHandler AxisSelectedEvent;
		private _DMSChartEvents_AxisLabelSelectedEventHandler AxisLabelSelectedEvent;
		private _DMSChartEvents_AxisTitleSelectedEventHandler AxisTitleSelectedEvent;
		private _DMSChartEvents_PointSelectedEventHandler PointSelectedEvent;
		private _DMSChartEvents_PointLabelSelectedEventHandler PointLabelSelectedEvent;
		private _DMSChartEvents_SeriesSelectedEventHandler SeriesSelectedEvent;
		private _DMSChartEvents_ChartActivatedEventHandler ChartActivatedEvent;
		private _DMSChartEvents_TitleActivatedEventHandler TitleActivatedEvent;
		private _DMSChartEvents_FootnoteActivatedEventHandler FootnoteActivatedEvent;
		private _DMSChartEvents_LegendActivatedEventHandler LegendActivatedEvent;
		private _DMSChartEvents_PlotActivatedEventHandler PlotActivatedEvent;
		private _DMSChartEvents_AxisActivatedEventHandler AxisActivatedEvent;
		private _DMSChartEvents_AxisLabelActivatedEventHandler AxisLabelActivatedEvent;
		private _DMSChartEvents_AxisTitleActivatedEventHandler AxisTitleActivatedEvent;
		private _DMSChartEvents_PointActivatedEventHandler PointActivatedEvent;
		private _DMSChartEvents_PointLabelActivatedEventHandler PointLabelActivatedEvent;
		private _DMSChartEvents_SeriesActivatedEventHandler SeriesActivatedEvent;
		private _DMSChartEvents_AxisUpdatedEventHandler AxisUpdatedEvent;
		private _DMSChartEvents_AxisLabelUpdatedEventHandler AxisLabelUpdatedEvent;
		private _DMSChartEvents_AxisTitleUpdatedEventHandler AxisTitleUpdatedEvent;
		private _DMSChartEvents_ChartUpdatedEventHandler ChartUpdatedEvent;
		#endregion

		#region AxHost Specific Attributes
		/// <summary>
		/// Typed interface of the hosted control. It is null until AttachInterfaces succeeds, and
		/// it stays null if GetOcx yields nothing or the cast fails. In that case every guarded
		/// member below throws InvalidActiveXStateException instead of reaching the control.
		/// </summary>
		private MSChart20Lib._DMSChart ocx = null;
		/// <summary>
		/// Receives the control's outgoing events. It is created in CreateSink with this control as
		/// its constructor argument, which is the only link between the two shown here.
		/// </summary>
		private AxMSChartEventMulticaster eventMulticaster = null;
		/// <summary>
		/// Subscription that ties eventMulticaster to the control's _DMSChartEvents interface.
		/// DetachSink disconnects through it. It remains null when CreateSink fails before or
		/// during the connection.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie = null;
		
		/// <summary>
		/// The base constructor gets the same class id as the Clsid attribute, written without
		/// braces, and AxHost creates the COM control from it. No property of the control can be
		/// reached until that creation and AttachInterfaces have both happened.
		/// </summary>
		public AxMSChart() : base("3a2b370c-ba0a-11d1-b137-0000f8753f5d")
		{
			// Registers AboutBox with AxHost so the host's about-box request reaches the control.
			// Like the other methods, AboutBox throws if ocx is still null at that moment.
			SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
		}
		#endregion

		#region Properties

		/// <summary>
		/// Gets or sets a value indicating whether the category label will 
		/// automatically increment for a new chart category. This property 
		/// maps directly to the AutoIncrement property on the Data Grid.
		/// </summary>
		[DispId(1)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool AutoIncrement
		{
			// Every getter here checks ocx before touching it. A read before the control is
			// created, or after attachment failed, throws InvalidActiveXStateException naming the
			// property and PropertyGet, rather than a bare NullReferenceException.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("AutoIncrement", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.AutoIncrement;
			}
			// The setter keeps no managed copy of the value. A set made while ocx is null is lost
			// along with the exception and must be repeated once the control is attached.
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("AutoIncrement", 
						AxHost.ActiveXInvokeKind.PropertySet);
				// The value goes straight to the control. Any effect on the chart, and any events
				// the control raises in response, come from the control rather than from this
				// wrapper.
				this.ocx.AutoIncrement = value;
			}
		}

		/// <summary>
		/// Determines whether cells in the Data Grid being used as a source 
		/// for new chart data are filled with random values.
		/// </summary>
		[DispId(2)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool RandomFill
		{
			// Same guard-then-forward shape as AutoIncrement. The getter reports the control's
			// current flag, so it reflects changes the control makes itself, not just the last
			// value set here.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RandomFill", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.RandomFill;
			}
			set
			{
				// Uses PropertySet as the invoke kind, so the exception tells a caller which
				// direction of access failed.
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RandomFill", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.RandomFill = value;
			}
		}

		/// <summary>
		/// Gets or sets the type of the chart.
		/// </summary>
		[DispId(3)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.VtChChartType chartType
		{
			// The enum value is passed through unchanged. Nothing here checks that a VtChChartType
			// value, for example one cast from an arbitrary integer, is a defined member; the
			// control receives whatever is given.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("chartType", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.chartType;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("chartType", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.chartType = value;
			}
		}

		/// <summary>
		/// Gets or sets the column that identifies the selected data.
		/// </summary>
		[DispId(4)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short Column
		{
			// Column is a 16-bit short, as are all the count and index properties in this class,
			// so values range from -32768 to 32767. An int cast down wraps silently: (short)40000
			// becomes -25536 before it ever reaches the control.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Column", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Column;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Column", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.Column = value;
			}
		}

		/// <summary>
		/// Gets or sets the number of data columns in the chart.
		/// </summary>
		[DispId(5)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short ColumnCount
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ColumnCount", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.ColumnCount;
			}
			// No bounds check happens in this setter. Zero, negative or very large counts are
			// handed to the control exactly as given, and its reaction decides the outcome.
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ColumnCount", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.ColumnCount = value;
			}
		}

		/// <summary>
		/// Provides the text of the column label for the selected column 
		/// of data.
		/// </summary>
		[DispId(6)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ColumnLabel
		{
			// The label text comes from the control on every read. This wrapper neither caches it
			// nor replaces a null string with an empty one on the way in.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ColumnLabel", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.ColumnLabel;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ColumnLabel", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.ColumnLabel = value;
			}
		}

		/// <summary>
		/// Gets or sets the number of column labels in the Data Grid.
		/// </summary>
		[DispId(7)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short ColumnLabelCount
		{
			// Read live from the control, so the count can change underneath a caller when other
			// properties, such as ColumnCount or Data, are set.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ColumnLabelCount", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.ColumnLabelCount;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ColumnLabelCount", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.ColumnLabelCount = value;
			}
		}

		/// <summary>
		/// Gets or sets the one-based index to the text of the column label.
		/// </summary>
		[DispId(8)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short ColumnLabelIndex
		{
			// The wrapper does not relate this index to ColumnLabelCount. Any range rule for the
			// index is enforced, if at all, by the control.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ColumnLabelIndex", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.ColumnLabelIndex;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ColumnLabelIndex", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.ColumnLabelIndex = value;
			}
		}

		/// <summary>
		/// Single character tab-delimited and carriage-return delimited string
		/// that expresses the values of the chart.
		/// </summary>
		[DispId(9)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string Data
		{
			// The whole delimited string is handed over in both directions. This wrapper neither
			// splits nor joins fields, so formatting errors surface only in how the control
			// interprets the text.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Data", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Data;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Data", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.Data = value;
			}
		}

		/// <summary>
		/// Gets or sets the text for the chart footnote.
		/// </summary>
		[DispId(10)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string FootnoteText
		{
			// A plain string pass-through to the control. The Footnote property further down
			// reaches the same part of the chart as an object rather than as text.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FootnoteText", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.FootnoteText;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FootnoteText", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.FootnoteText = value;
			}
		}

		/// <summary>
		/// Determines whether the Microsoft Chart control will redraw the chart 
		/// when it receives repaint notifications from the operating environment.
		/// </summary>
		[DispId(11)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Repaint
		{
			// Pass-through flag. Its effect on drawing is entirely the control's; this class never
			// reads it itself, and its Refresh and Layout methods do not consult it.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Repaint", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Repaint;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Repaint", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.Repaint = value;
			}
		}

		/// <summary>
		/// Gets or sets the row that identifies the selected data.
		/// </summary>
		[DispId(12)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short Row
		{
			// Together with Column, this holds the control's current data position. The wrapper
			// stores neither value and keeps no relation between them.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Row", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Row;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Row", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.Row = value;
			}
		}

		/// <summary>
		/// Gets or sets the number of data rows in the chart.
		/// </summary>
		[DispId(13)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short RowCount
		{
			// Read and written on the control each time. A value below zero or above what the
			// control accepts is not screened here.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RowCount", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.RowCount;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RowCount", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.RowCount = value;
			}
		}

		/// <summary>
		/// Provides the text of the row label for the selected row of data.
		/// </summary>
		[DispId(14)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string RowLabel
		{
			// Like ColumnLabel: a string forwarded to the control with no caching or null handling
			// in the wrapper.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RowLabel", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.RowLabel;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RowLabel", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.RowLabel = value;
			}
		}

		/// <summary>
		/// Gets or sets the number of row labels in the Data Grid.
		/// </summary>
		[DispId(15)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short RowLabelCount
		{
			// A count the control keeps. Setting it here is a direct call with no validation and
			// no managed-side record.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RowLabelCount", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.RowLabelCount;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RowLabelCount", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.RowLabelCount = value;
			}
		}

		/// <summary>
		/// Gets or sets the one-based index to the text of the row label.
		/// </summary>
		[DispId(16)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short RowLabelIndex
		{
			// As with ColumnLabelIndex, any one-based rule lives in the control. A zero or
			// negative short reaches it unchanged.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RowLabelIndex", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.RowLabelIndex;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RowLabelIndex", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.RowLabelIndex = value;
			}
		}

		/// <summary>
		/// Gets or sets the column that identifies the table to populate the 
		/// SeriesType collection.
		/// </summary>
		[DispId(17)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short SeriesColumn
		{
			// Forwards a 16-bit column number to the control. The wrapper does not check that the
			// column exists.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("SeriesColumn", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.SeriesColumn;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("SeriesColumn", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.SeriesColumn = value;
			}
		}

		/// <summary>
		/// Gets or sets the series types to use in the chart.
		/// </summary>
		[DispId(18)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.VtChSeriesType SeriesType
		{
			// Enum pass-through in both directions, with the same lack of range checking as
			// chartType.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("SeriesType", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.SeriesType;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("SeriesType", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.SeriesType = value;
			}
		}

		/// <summary>
		/// Determines whether the chart displays a legend.
		/// </summary>
		[DispId(19)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ShowLegend
		{
			// Boolean pass-through. It throws like the others while ocx is null, so it cannot be
			// preset before the control exists.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ShowLegend", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.ShowLegend;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ShowLegend", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.ShowLegend = value;
			}
		}

		/// <summary>
		/// Returns or sets a value indicating when the control is in design 
		/// mode. This property maps directly to the DrawMode property of the
		/// Data Grid.
		/// </summary>
		[DispId(23)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.VtChDrawMode DrawMode
		{
			// Forwarded without change. The enum type comes from the control's own library, not
			// from Windows Forms.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DrawMode", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.DrawMode;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DrawMode", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.DrawMode = value;
			}
		}

		/// <summary>
		/// Indicates the appearance of the border for the chart.
		/// </summary>
		[DispId(-504)]
		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.VtBorderStyle BorderStyle
		{
			// The negative dispatch id -504 on this property is the standard OLE stock id for a
			// border style. The value type is the control's VtBorderStyle enum, not the Windows
			// Forms BorderStyle enum.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("BorderStyle", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.BorderStyle;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("BorderStyle", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.BorderStyle = value;
			}
		}

		/// <summary>
		/// Returns or sets a value indicating whether an object can respond to 
		/// user-generated events.
		/// </summary>
		[DispId(-514)]
		[Browsable(true)]
		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override bool Enabled
		{
			// The only overridden property, carrying the standard stock id -514. Unlike every
			// other getter here, this one never throws for a missing control.
			get
			{
				// The control's value is read only when ocx exists and PropsValid() returns true.
				// In every other case the value stored on the managed base class is returned, so a
				// read before creation gives the last value set here.
				if (ocx != null && PropsValid())
				{
					return ocx.Enabled;
				}
				else
				{
					return base.Enabled;
				}
			}
			// The setter works at any time, because the base value is always written even when
			// there is no control yet.
			set
			{
				// The base value is written first, so the setting survives while ocx is null. The
				// control receives it only if it already exists when the setter runs.
				base.Enabled = value;
				// This guard checks only ocx, not PropsValid, so the setter and getter apply
				// different conditions before touching the control.
				if (ocx != null) ocx.Enabled = value;
			}
		}

		/// <summary>
		/// Returns the window handle of the control.
		/// </summary>
		[DispId(-515)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[System.Runtime.InteropServices.ComAliasName("System.Int32")]
		public virtual int hWnd
		{
			// Read-only, with stock id -515. The ComAliasName marks the returned int as a 32-bit
			// handle value. The handle is read from the control, not from the Handle property
			// inherited from Control.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("hWnd", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.hWnd;
			}
		}

		/// <summary>
		/// Returns whatever object the control hands back for its title. There is no setter, and
		/// Browsable(false) keeps the property out of the designer's property grid.
		/// </summary>
		[DispId(26)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.Title Title
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Title", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Title;
			}
		}

		/// <summary>
		/// Read-only object access to the footnote. The string form lives in FootnoteText, and both
		/// throw the same way while ocx is null.
		/// </summary>
		[DispId(27)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.Footnote Footnote
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Footnote", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Footnote;
			}
		}

		/// <summary>
		/// Returns the text of the chart's title.
		/// </summary>
		[DispId(28)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string TitleText
		{
			// String form of the title, read from and written to the control. The Title property
			// above exposes the same part as an object.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TitleText", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.TitleText;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TitleText", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.TitleText = value;
			}
		}

		/// <summary>
		/// Returns or sets a value indicating whether items in the chart are 
		/// stacked.
		/// </summary>
		[DispId(29)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Stacking
		{
			// Boolean pass-through with the usual null guard. It has no managed default, so
			// reading it before attachment throws.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Stacking", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Stacking;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Stacking", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.Stacking = value;
			}
		}

		/// <summary>
		/// Returns or sets a value indicating whether the truncated text is 
		/// preceded by leader characters. This property applies to the padding 
		/// on the left, middle, or right of the truncated text.
		/// </summary>
		[DispId(30)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.VtTextLengthType TextLengthType
		{
			// Enum pass-through. The wrapper does no truncation or padding of any text itself.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TextLengthType", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.TextLengthType;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TextLengthType", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.TextLengthType = value;
			}
		}

		/// <summary>
		/// Returns or sets a value indicating whether the chart reacts to user
		/// selections. 
		/// </summary>
		[DispId(32)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool AllowSelections
		{
			// Forwarded flag. Whether the selection events further down can fire at all is decided
			// by the control, not by this class.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("AllowSelections", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.AllowSelections;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("AllowSelections", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.AllowSelections = value;
			}
		}

		/// <summary>
		/// Returns or sets a value indicating that individual points are 
		/// selectable, or when set to False, indicates that only the series is 
		/// selectable.
		/// </summary>
		[DispId(33)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool AllowSeriesSelection
		{
			// Independent of AllowSelections in this wrapper. Each flag is forwarded on its own,
			// and no rule between them is enforced here.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("AllowSeriesSelection", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.AllowSeriesSelection;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("AllowSeriesSelection", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.AllowSeriesSelection = value;
			}
		}

		/// <summary>
		/// Returns or sets a value indicating whether series symbols rotate 
		/// dynamically as needed.
		/// </summary>
		[DispId(34)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool AllowDynamicRotation
		{
			// Boolean pass-through to the control with the standard guards on get and set.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("AllowDynamicRotation", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.AllowDynamicRotation;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("AllowDynamicRotation", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.AllowDynamicRotation = value;
			}
		}

		/// <summary>
		/// Returns the number of series that are currently visible.
		/// </summary>
		[DispId(35)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short ActiveSeriesCount
		{
			// Read-only count computed by the control. No setter exists, so a caller changes it
			// only through other properties.
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ActiveSeriesCount", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.ActiveSeriesCount;
			}
		}

		#region unsupported properties

		/// <summary>
		/// Read-only and hidden from the property grid. It returns the control's backdrop object
		/// without wrapping it.
		/// </summary>
		[DispId(36)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual MSChart20Lib.Backdrop Backdrop
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Backdrop", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Backdrop;
			}
		}

		/// <summary>
		/// Returns the control's legend object. ShowLegend is a separate boolean, and this getter
		/// does not depend on its value.
		/// </summary>
		[DispId(38)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual MSChart20Lib.Legend Legend
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Legend", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Legend;
			}
		}

		/// <summary>
		/// Returns the control's data grid object. The count and label properties above reach
		/// values through the control directly, not through this object.
		/// </summary>
		[DispId(39)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual MSChart20Lib.DataGrid DataGrid
		{
			get 
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DataGrid", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.DataGrid; 
			}
		}

		/// <summary>
		/// Read-only access to the control's plot object, hidden from the property grid like the
		/// other object-valued members.
		/// </summary>
		[DispId(40)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.Plot Plot
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Plot", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Plot;
			}
		}

		/// <summary>
		/// Read and write pass-through. It is not marked Browsable(false), so it still appears in
		/// the property grid.
		/// </summary>
		[DispId(43)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool AllowDithering
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("AllowDithering", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.AllowDithering;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("AllowDithering", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.AllowDithering = value;
			}
		}

		/// <summary>
		/// Boolean forwarded as is. This wrapper sets no cursor and does not use the MousePointer
		/// value in connection with it.
		/// </summary>
		[DispId(45)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool DoSetCursor
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DoSetCursor", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.DoSetCursor;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DoSetCursor", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.DoSetCursor = value;
			}
		}

		/// <summary>
		/// Read-only. The value is reported by the control, and there is no way to set it directly
		/// through this wrapper.
		/// </summary>
		[DispId(47)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Chart3d
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Chart3d", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Chart3d;
			}
		}

		/// <summary>
		/// Dispatch id 0 makes this the control's default member, and DefaultProperty on the class
		/// points the designer at it too. The object value is marshalled to COM as a VARIANT, so
		/// its acceptable shapes are decided by the control.
		/// </summary>
		[DispId(0)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual object ChartData
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ChartData", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.ChartData;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ChartData", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.ChartData = value;
			}
		}

		/// <summary>
		/// Read-only int taken from the control. This wrapper attaches no meaning to the number.
		/// </summary>
		[DispId(72)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual int Chart
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Chart", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.Chart;
			}
		}

		/// <summary>
		/// Enum pass-through using the control's own pointer constants, separate from the Cursor
		/// property inherited from Control.
		/// </summary>
		[DispId(74)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.VtMousePointer MousePointer
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("MousePointer", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.MousePointer;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("MousePointer", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.MousePointer = value;
			}
		}

		/// <summary>
		/// Forwarded enum. It governs the control's behaviour around OLEDrag and the OLE drag
		/// events below, which this wrapper does not drive itself.
		/// </summary>
		[DispId(1550)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.OLEDragConstants OLEDragMode
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OLEDragMode", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.OLEDragMode;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OLEDragMode", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.OLEDragMode = value;
			}
		}

		/// <summary>
		/// Forwarded enum controlling drop handling on the control side. The OLEDragOver and
		/// OLEDragDrop events report what the control decides.
		/// </summary>
		[DispId(1551)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSChart20Lib.OLEDropConstants OLEDropMode
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OLEDropMode", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.OLEDropMode;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OLEDropMode", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.OLEDropMode = value;
			}
		}


		/// <summary>
		/// Unlike the other properties, this one carries no Hidden serialization attribute. It also
		/// has a managed backing field, so it can be assigned before the control exists.
		/// </summary>
		[DispId(71)]
		public virtual msdatasrc.DataSource DataSource
		{
			// Always returns the cached field, never the control's current value, so it never
			// throws and does not reflect changes made on the control side.
			get { return axDataSource; }
			set
			{
				// The value is stored first, so it is kept even when it cannot yet be passed on.
				axDataSource = value;
				// Pushes the value to the control only when ocx exists and PropsValid() returns
				// true. Otherwise the cached value waits for OnInPlaceActive.
				if (ocx != null && PropsValid())
					ocx.DataSource = value;
			}
		}
		/// <summary>
		/// Cache for DataSource. Null means nothing is pending, and OnInPlaceActive then skips the
		/// assignment.
		/// </summary>
		msdatasrc.DataSource axDataSource = null;
		

		/// <summary>
		/// Unlike DataSource, this value is not cached. It throws while ocx is null, so it can only
		/// be set once the control is attached.
		/// </summary>
		[DispId(75)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Bindable(true)]
		public virtual string DataMember
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DataMember", 
						AxHost.ActiveXInvokeKind.PropertyGet);
				return this.ocx.DataMember;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DataMember", 
						AxHost.ActiveXInvokeKind.PropertySet);
				this.ocx.DataMember = value;
			}
		}
		#endregion //unsupported properties
		#endregion //Properties


		#region Events

		/// <summary>
		/// Explicit accessors store handlers in the private field instead of a compiler-generated
		/// backing field. Adding the same handler twice makes it run twice per raise, and each
		/// remove takes off one instance.
		/// </summary>
		public event _DMSChartEvents_FootnoteUpdatedEventHandler FootnoteUpdated
		{
			add { FootnoteUpdatedEvent += value; }
			remove {FootnoteUpdatedEvent -= value;}
		}

		public event _DMSChartEvents_LegendUpdatedEventHandler LegendUpdated
		{
			add { LegendUpdatedEvent += value; }
			remove {LegendUpdatedEvent -= value;}
		}

		public event _DMSChartEvents_PlotUpdatedEventHandler PlotUpdated
		{
			add { PlotUpdatedEvent += value; }
			remove {PlotUpdatedEvent -= value;}
		}

		public event _DMSChartEvents_PointUpdatedEventHandler PointUpdated
		{
			add { PointUpdatedEvent += value; }
			remove {PointUpdatedEvent -= value;}
		}

		public event _DMSChartEvents_PointLabelUpdatedEventHandler PointLabelUpdated
		{
			add { PointLabelUpdatedEvent += value; }
			remove {PointLabelUpdatedEvent -= value;}
		}

		public event _DMSChartEvents_SeriesUpdatedEventHandler SeriesUpdated
		{
			add { SeriesUpdatedEvent += value; }
			remove {SeriesUpdatedEvent -= value;}
		}

		public event _DMSChartEvents_TitleUpdatedEventHandler TitleUpdated
		{
			add { TitleUpdatedEvent += value; }
			remove {TitleUpdatedEvent -= value;}
		}

		public event _DMSChartEvents_DataUpdatedEventHandler DataUpdated
		{
			add { DataUpdatedEvent += value; }
			remove {DataUpdatedEvent -= value;}
		}

		/// <summary>
		/// Plain EventHandler event. RaiseOnDonePainting passes along whatever sender and EventArgs
		/// it receives.
		/// </summary>
		public event EventHandler DonePainting
		{
			add { DonePaintingEvent += value; }
			remove {DonePaintingEvent -= value;}
		}

		/// <summary>
		/// Separate from Control.Click. A form that subscribes only to Click will not see this
		/// control-raised notification through this class.
		/// </summary>
		public event EventHandler ClickEvent
		{
			add { ClickEventEvent += value; }
			remove {ClickEventEvent -= value;}
		}

		public event EventHandler DblClick
		{
			add { DblClickEvent += value; }
			remove {DblClickEvent -= value;}
		}

		/// <summary>
		/// Uses the control's own delegate type, so handlers receive the control's event-data
		/// object rather than the Windows Forms KeyEventArgs.
		/// </summary>
		public event _DMSChartEvents_KeyDownEventHandler KeyDownEvent
		{
			add { KeyDownEventEvent += value; }
			remove {KeyDownEventEvent -= value;}
		}

		public event _DMSChartEvents_KeyPressEventHandler KeyPressEvent
		{
			add { KeyPressEventEvent += value; }
			remove {KeyPressEventEvent -= value;}
		}

		public event _DMSChartEvents_KeyUpEventHandler KeyUpEvent
		{
			add { KeyUpEventEvent += value; }
			remove {KeyUpEventEvent -= value;}
		}

		/// <summary>
		/// The mouse events likewise use the control's own event types. Coordinates in them are
		/// whatever the control reports, with no conversion here.
		/// </summary>
		public event _DMSChartEvents_MouseDownEventHandler MouseDownEvent
		{
			add { MouseDownEventEvent += value; }
			remove {MouseDownEventEvent -= value;}
		}

		public event _DMSChartEvents_MouseMoveEventHandler MouseMoveEvent
		{
			add { MouseMoveEventEvent += value; }
			remove {MouseMoveEventEvent -= value;}
		}

		public event _DMSChartEvents_MouseUpEventHandler MouseUpEvent
		{
			add { MouseUpEventEvent += value; }
			remove {MouseUpEventEvent -= value;}
		}

		/// <summary>
		/// The OLE drag events only relay what the control raises. Nothing in this class starts a
		/// drag except the OLEDrag method.
		/// </summary>
		public event _DMSChartEvents_OLEStartDragEventHandler OLEStartDrag
		{
			add { OLEStartDragEvent += value; }
			remove {OLEStartDragEvent -= value;}
		}

		public event _DMSChartEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback
		{
			add { OLEGiveFeedbackEvent += value; }
			remove {OLEGiveFeedbackEvent -= value;}
		}

		public event _DMSChartEvents_OLESetDataEventHandler OLESetData
		{
			add { OLESetDataEvent += value; }
			remove {OLESetDataEvent -= value;}
		}

		public event _DMSChartEvents_OLECompleteDragEventHandler OLECompleteDrag
		{
			add { OLECompleteDragEvent += value; }
			remove {OLECompleteDragEvent -= value;}
		}

		public event _DMSChartEvents_OLEDragOverEventHandler OLEDragOver
		{
			add { OLEDragOverEvent += value; }
			remove {OLEDragOverEvent -= value;}
		}

		public event _DMSChartEvents_OLEDragDropEventHandler OLEDragDrop
		{
			add { OLEDragDropEvent += value; }
			remove {OLEDragDropEvent -= value;}
		}

		/// <summary>
		/// Named as the DefaultEvent of the class, so it is the event the designer offers first for
		/// this control.
		/// </summary>
		public event _DMSChartEvents_ChartSelectedEventHandler ChartSelected
		{
			add { ChartSelectedEvent += value; }
			remove {ChartSelectedEvent -= value;}
		}

		public event _DMSChartEvents_TitleSelectedEventHandler TitleSelected
		{
			add { TitleSelectedEvent += value; }
			remove {TitleSelectedEvent -= value;}
		}

		public event _DMSChartEvents_FootnoteSelectedEventHandler FootnoteSelected
		{
			add { FootnoteSelectedEvent += value; }
			remove {FootnoteSelectedEvent -= value;}
		}

		public event _DMSChartEvents_LegendSelectedEventHandler LegendSelected
		{
			add { LegendSelectedEvent += value; }
			remove {LegendSelectedEvent -= value;}
		}

		public event _DMSChartEvents_PlotSelectedEventHandler PlotSelected
		{
			add { PlotSelectedEvent += value; }
			remove {PlotSelectedEvent -= value;}
		}

		public event _DMSChartEvents_AxisSelectedEventHandler AxisSelected
		{
			add { AxisSelectedEvent += value; }
			remove {AxisSelectedEvent -= value;}
		}

		public event _DMSChartEvents_AxisLabelSelectedEventHandler AxisLabelSelected
		{
			add { AxisLabelSelectedEvent += value; }
			remove {AxisLabelSelectedEvent -= value;}
		}

		public event _DMSChartEvents_AxisTitleSelectedEventHandler AxisTitleSelected
		{
			add { AxisTitleSelectedEvent += value; }
			remove {AxisTitleSelectedEvent -= value;}
		}

		public event _DMSChartEvents_PointSelectedEventHandler PointSelected
		{
			add { PointSelectedEvent += value; }
			remove {PointSelectedEvent -= value;}
		}

		public event _DMSChartEvents_PointLabelSelectedEventHandler PointLabelSelected
		{
			add { PointLabelSelectedEvent += value; }
			remove {PointLabelSelectedEvent -= value;}
		}

		public event _DMSChartEvents_SeriesSelectedEventHandler SeriesSelected
		{
			add { SeriesSelectedEvent += value; }
			remove {SeriesSelectedEvent -= value;}
		}


		/// <summary>
		/// The Activated events follow the same accessor pattern as the Selected ones, each with
		/// its own backing field and RaiseOn method.
		/// </summary>
		public event _DMSChartEvents_ChartActivatedEventHandler ChartActivated
		{
			add { ChartActivatedEvent += value; }
			remove {ChartActivatedEvent -= value;}
		}

		public event _DMSChartEvents_TitleActivatedEventHandler TitleActivated
		{
			add { TitleActivatedEvent += value; }
			remove {TitleActivatedEvent -= value;}
		}

		public event _DMSChartEvents_FootnoteActivatedEventHandler FootnoteActivated
		{
			add { FootnoteActivatedEvent += value; }
			remove {FootnoteActivatedEvent -= value;}
		}

		public event _DMSChartEvents_LegendActivatedEventHandler LegendActivated
		{
			add { LegendActivatedEvent += value; }
			remove {LegendActivatedEvent -= value;}
		}

		public event _DMSChartEvents_PlotActivatedEventHandler PlotActivated
		{
			add { PlotActivatedEvent += value; }
			remove {PlotActivatedEvent -= value;}
		}

		public event _DMSChartEvents_AxisActivatedEventHandler AxisActivated
		{
			add { AxisActivatedEvent += value; }
			remove {AxisActivatedEvent -= value;}
		}

		public event _DMSChartEvents_AxisLabelActivatedEventHandler AxisLabelActivated
		{
			add { AxisLabelActivatedEvent += value; }
			remove {AxisLabelActivatedEvent -= value;}
		}

		public event _DMSChartEvents_AxisTitleActivatedEventHandler AxisTitleActivated
		{
			add { AxisTitleActivatedEvent += value; }
			remove {AxisTitleActivatedEvent -= value;}
		}

		public event _DMSChartEvents_PointActivatedEventHandler PointActivated
		{
			add { PointActivatedEvent += value; }
			remove {PointActivatedEvent -= value;}
		}

		public event _DMSChartEvents_PointLabelActivatedEventHandler PointLabelActivated
		{
			add { PointLabelActivatedEvent += value; }
			remove {PointLabelActivatedEvent -= value;}
		}

		public event _DMSChartEvents_SeriesActivatedEventHandler SeriesActivated
		{
			add { SeriesActivatedEvent += value; }
			remove {SeriesActivatedEvent -= value;}
		}

		/// <summary>
		/// Axis update events are declared after the activation events but work exactly like the
		/// other Updated events above.
		/// </summary>
		public event _DMSChartEvents_AxisUpdatedEventHandler AxisUpdated
		{
			add { AxisUpdatedEvent += value; }
			remove {AxisUpdatedEvent -= value;}
		}

		public event _DMSChartEvents_AxisLabelUpdatedEventHandler AxisLabelUpdated
		{
			add { AxisLabelUpdatedEvent += value; }
			remove {AxisLabelUpdatedEvent -= value;}
		}

		public event _DMSChartEvents_AxisTitleUpdatedEventHandler AxisTitleUpdated
		{
			add { AxisTitleUpdatedEvent += value; }
			remove {AxisTitleUpdatedEvent -= value;}
		}

		/// <summary>
		/// Last of the forwarded events. Its field, accessor and RaiseOnChartUpdated follow the
		/// same three-part pattern as all the others.
		/// </summary>
		public event _DMSChartEvents_ChartUpdatedEventHandler ChartUpdated
		{
			add { ChartUpdatedEvent += value; }
			remove {ChartUpdatedEvent -= value;}
		}
		#endregion //Events


		#region COM Methods

		/// <summary>
		/// Called directly and through the delegate registered in the constructor. Both paths fail
		/// with MethodInvoke when ocx is null.
		/// </summary>
		public virtual void AboutBox()
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("AboutBox", 
					AxHost.ActiveXInvokeKind.MethodInvoke);
			this.ocx.AboutBox();
		}

		/// <summary>
		/// Refreshes the screen display.
		/// </summary>
		public virtual void Refresh()
		{
			// Declared virtual without override, so it hides Control.Refresh. A call through a
			// Control-typed reference runs the base Windows Forms refresh, and only calls typed as
			// AxMSChart reach the control.
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("Refresh", 
					AxHost.ActiveXInvokeKind.MethodInvoke);
			this.ocx.Refresh();
		}

		/// <summary>
		/// Parameterless forward to the control. Any data it uses comes from the control's side,
		/// not from arguments passed here.
		/// </summary>
		public virtual void EditPaste()
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("EditPaste", 
					AxHost.ActiveXInvokeKind.MethodInvoke);
			this.ocx.EditPaste();
		}

		/// <summary>
		/// Parameterless forward with the usual guard. No result is returned to the managed caller.
		/// </summary>
		public virtual void EditCopy()
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("EditCopy", 
					AxHost.ActiveXInvokeKind.MethodInvoke);
			this.ocx.EditCopy();
		}

		/// <summary>
		/// Tells the control to rebuild the chart display from its current 
		/// internal settings.
		/// </summary>
		public virtual void Layout()
		{
			// Its name hides the Layout event inherited from Control, so within this type Layout
			// refers to this method. Callers that need the layout event must reach it through a
			// Control-typed reference.
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("Layout", 
					AxHost.ActiveXInvokeKind.MethodInvoke);
			this.ocx.Layout();
		}

		/// <summary>
		/// Resets properties and clears the chart data.
		/// </summary>
		public virtual void ToDefaults()
		{
			// Only the control is reset. The cached axDataSource and the base Enabled value are
			// left as they were, so the managed side may disagree with the control afterwards.
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("ToDefaults", 
					AxHost.ActiveXInvokeKind.MethodInvoke);
			this.ocx.ToDefaults();
		}

		/// <summary>
		/// Programatically selects a chart part.
		/// </summary>
		/// <param name="part">One of the VtChPartType enum constants</param>
		/// <param name="index1">Varies according to the part. See the help for more information.</param>
		/// <param name="index2">Varies according to the part. See the help for more information.</param>
		/// <param name="index3">Varies according to the part. See the help for more information.</param>
		/// <param name="index4">Varies according to the part. See the help for more information.</param>
		public virtual void SelectPart(short part, short index1, short index2, 
			short index3, short index4)
		{
			// All five shorts are passed through unchanged. Which index values matter depends on
			// part, and nothing here checks them.
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("SelectPart", 
					AxHost.ActiveXInvokeKind.MethodInvoke);
			this.ocx.SelectPart(part, index1, index2, index3, index4);
		}

		/// <summary>
		/// Returns the currently selected chart part.
		/// </summary>
		/// <param name="part">One of the VtChPartType enum constants</param>
		/// <param name="index1">Varies according to the part. See the help for more information.</param>
		/// <param name="index2">Varies according to the part. See the help for more information.</param>
		/// <param name="index3">Varies according to the part. See the help for more information.</param>
		/// <param name="index4">Varies according to the part. See the help for more information.</param>
		public virtual void GetSelectedPart(out short part, out short index1, 
			out short index2, out short index3, out short index4)
		{
			// With no control, the exception is thrown before any out parameter is assigned, so
			// the caller receives no values. Otherwise all five values come from the control.
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("GetSelectedPart", 
					AxHost.ActiveXInvokeKind.MethodInvoke);
			this.ocx.GetSelectedPart(out part, out index1, out index2, 
				out index3, out index4);
		}

		/// <summary>
		/// Converts a point position (in Twips, relative to the upper-left 
		/// corner of the control) to various index values referencing the 
		/// chart part at the specified position.
		/// </summary>
		/// <param name="xVal">x-coordinate of point (in twips)</param>
		/// <param name="yVal">y-coordinate of point (in twips)</param>
		/// <param name="part">chart part (see VtChPartType constants)</param>
		/// <param name="index1">Varies according to the part. See the help for more information.</param>
		/// <param name="index2">Varies according to the part. See the help for more information.</param>
		/// <param name="index3">Varies according to the part. See the help for more information.</param>
		/// <param name="index4">Varies according to the part. See the help for more information.</param>
		public virtual void TwipsToChartPart(int xVal, int yVal, out short part, 
			out short index1, out short index2, out short index3, out short index4)
		{
			// xVal and yVal pass through unscaled, so values in pixels must be converted by the
			// caller. At 96 dots per inch one pixel is 15 twips, so pixel (96, 48) becomes (1440,
			// 720).
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("TwipsToChartPart", 
					AxHost.ActiveXInvokeKind.MethodInvoke);
			// Coordinates are in twips, 1440 per inch, measured from the top-left of the control. For
			// example, a point one inch right and half an inch down is xVal 1440, yVal 720.
			this.ocx.TwipsToChartPart(xVal, yVal, out part, out index1, 
				out index2, out index3, out index4);
		}

		public virtual void OLEDrag()
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("OLEDrag", 
					AxHost.ActiveXInvokeKind.MethodInvoke);
			// Starts a drag on the control side. What gets dragged depends on OLEDragMode and the
			// OLE events the control raises.
			this.ocx.OLEDrag();
		}

		#endregion //COM Methods
		#region EVENT SINK Helper Routines

		/// <summary>
		/// AxHost calls this to hook up events. It depends on ocx having been set by
		/// AttachInterfaces first, because the connection point is requested from ocx.
		/// </summary>
		protected override void CreateSink()
		{
			// Create an instance of the event multicaster that allows us to 
			// wire up the events in the ocx to multiple receivers in the 
			// managed code.
			try
			{
				// Any failure here is swallowed by the empty catch. The chart still works, but
				// none of the control's events reach managed handlers, and cookie stays null.
				eventMulticaster = new AxMSChartEventMulticaster(this);
				
				// Wireup the event sink using the connection point cookie
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, 
					typeof(MSChart20Lib._DMSChartEvents));
			}
			catch (Exception)
			{
			}
		
		}

		/// <summary>
		/// AxHost calls this when the event connection is taken down. Any exception from Disconnect
		/// is caught so teardown continues, including the one raised when CreateSink left cookie
		/// null.
		/// </summary>
		protected override void DetachSink()
		{ 
			try
			{
				cookie.Disconnect();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// GetOcx returns the control's underlying COM object, and the cast to _DMSChart gives
		/// typed access to it. A failed cast is swallowed, leaving ocx null, so every guarded
		/// member then throws on use.
		/// </summary>
		protected override void AttachInterfaces()
		{ 			
			try
			{
				ocx = (MSChart20Lib._DMSChart)GetOcx();
			}
			catch (Exception)
			{
			}
		}

		#endregion //EVENT SINK Helper Routines

		#region EVENT HANDLER HOOKUP

		/// <summary>
		/// Each RaiseOn method is internal, so only code in this assembly can fire the public
		/// events. sender and e are forwarded unchanged rather than replaced with this control, and
		/// an event with no handlers is dropped.
		/// </summary>
		internal void RaiseOnFootnoteUpdated(object sender, _DMSChartEvents_FootnoteUpdatedEvent e)
		{
			// Handlers run synchronously, in the order they were added, on the calling thread. An
			// exception thrown by one stops the rest and propagates back to the caller.
			if (FootnoteUpdatedEvent != null)
				FootnoteUpdatedEvent(sender, e);
		}

		internal void RaiseOnLegendUpdated(object sender, _DMSChartEvents_LegendUpdatedEvent e)
		{
			if (LegendUpdatedEvent != null)
				LegendUpdatedEvent(sender, e);
		}

		internal void RaiseOnPlotUpdated(object sender, _DMSChartEvents_PlotUpdatedEvent e)
		{
			if (PlotUpdatedEvent != null)
				PlotUpdatedEvent(sender, e);
		}

		internal void RaiseOnPointUpdated(object sender, _DMSChartEvents_PointUpdatedEvent e)
		{
			if (PointUpdatedEvent != null)
				PointUpdatedEvent(sender, e);
		}

		internal void RaiseOnPointLabelUpdated(object sender, _DMSChartEvents_PointLabelUpdatedEvent e)
		{
			if (PointLabelUpdatedEvent != null)
				PointLabelUpdatedEvent(sender, e);
		}

		internal void RaiseOnSeriesUpdated(object sender, _DMSChartEvents_SeriesUpdatedEvent e)
		{
			if (SeriesUpdatedEvent != null)
				SeriesUpdatedEvent(sender, e);
		}

		internal void RaiseOnTitleUpdated(object sender, _DMSChartEvents_TitleUpdatedEvent e)
		{
			if (TitleUpdatedEvent != null)
				TitleUpdatedEvent(sender, e);
		}

		internal void RaiseOnDataUpdated(object sender, _DMSChartEvents_DataUpdatedEvent e)
		{
			if (DataUpdatedEvent != null)
				DataUpdatedEvent(sender, e);
		}

		/// <summary>
		/// Relays the paint-complete notification with its EventArgs untouched. No managed painting
		/// happens in this class.
		/// </summary>
		internal void RaiseOnDonePainting(object sender, EventArgs e)
		{
			if (DonePaintingEvent != null)
				DonePaintingEvent(sender, e);
		}

		/// <summary>
		/// Fires ClickEvent only. Control's own Click event is raised separately by Windows Forms,
		/// if at all.
		/// </summary>
		internal void RaiseOnClickEvent(object sender, EventArgs e)
		{
			if (ClickEventEvent != null)
				ClickEventEvent(sender, e);
		}

		internal void RaiseOnDblClick(object sender, EventArgs e)
		{
			if (DblClickEvent != null)
				DblClickEvent(sender, e);
		}

		/// <summary>
		/// Key data arrives in the control's event object and reaches handlers as the same
		/// instance, so changes a handler makes are visible to any later handler in the list.
		/// </summary>
		internal void RaiseOnKeyDownEvent(object sender, _DMSChartEvents_KeyDownEvent e)
		{
			if (KeyDownEventEvent != null)
				KeyDownEventEvent(sender, e);
		}

		internal void RaiseOnKeyPressEvent(object sender, _DMSChartEvents_KeyPressEvent e)
		{
			if (KeyPressEventEvent != null)
				KeyPressEventEvent(sender, e);
		}

		internal void RaiseOnKeyUpEvent(object sender, _DMSChartEvents_KeyUpEvent e)
		{
			if (KeyUpEventEvent != null)
				KeyUpEventEvent(sender, e);
		}

		internal void RaiseOnMouseDownEvent(object sender, _DMSChartEvents_MouseDownEvent e)
		{
			if (MouseDownEventEvent != null)
				MouseDownEventEvent(sender, e);
		}

		internal void RaiseOnMouseMoveEvent(object sender, _DMSChartEvents_MouseMoveEvent e)
		{
			if (MouseMoveEventEvent != null)
				MouseMoveEventEvent(sender, e);
		}

		internal void RaiseOnMouseUpEvent(object sender, _DMSChartEvents_MouseUpEvent e)
		{
			if (MouseUpEventEvent != null)
				MouseUpEventEvent(sender, e);
		}

		internal void RaiseOnOLEStartDrag(object sender, _DMSChartEvents_OLEStartDragEvent e)
		{
			if (OLEStartDragEvent != null)
				OLEStartDragEvent(sender, e);
		}

		internal void RaiseOnOLEGiveFeedback(object sender, _DMSChartEvents_OLEGiveFeedbackEvent e)
		{
			if (OLEGiveFeedbackEvent != null)
				OLEGiveFeedbackEvent(sender, e);
		}

		internal void RaiseOnOLESetData(object sender, _DMSChartEvents_OLESetDataEvent e)
		{
			if (OLESetDataEvent != null)
				OLESetDataEvent(sender, e);
		}

		internal void RaiseOnOLECompleteDrag(object sender, _DMSChartEvents_OLECompleteDragEvent e)
		{
			if (OLECompleteDragEvent != null)
				OLECompleteDragEvent(sender, e);
		}

		internal void RaiseOnOLEDragOver(object sender, _DMSChartEvents_OLEDragOverEvent e)
		{
			if (OLEDragOverEvent != null)
				OLEDragOverEvent(sender, e);
		}

		internal void RaiseOnOLEDragDrop(object sender, _DMSChartEvents_OLEDragDropEvent e)
		{
			if (OLEDragDropEvent != null)
				OLEDragDropEvent(sender, e);
		}

		/// <summary>
		/// Fires the class's DefaultEvent. Nothing happens when no handler is attached.
		/// </summary>
		internal void RaiseOnChartSelected(object sender, _DMSChartEvents_ChartSelectedEvent e)
		{
			if (ChartSelectedEvent != null)
				ChartSelectedEvent(sender, e);
		}

		internal void RaiseOnTitleSelected(object sender, _DMSChartEvents_TitleSelectedEvent e)
		{
			if (TitleSelectedEvent != null)
				TitleSelectedEvent(sender, e);
		}

		internal void RaiseOnFootnoteSelected(object sender, _DMSChartEvents_FootnoteSelectedEvent e)
		{
			if (FootnoteSelectedEvent != null)
				FootnoteSelectedEvent(sender, e);
		}

		internal void RaiseOnLegendSelected(object sender, _DMSChartEvents_LegendSelectedEvent e)
		{
			if (LegendSelectedEvent != null)
				LegendSelectedEvent(sender, e);
		}

		internal void RaiseOnPlotSelected(object sender, _DMSChartEvents_PlotSelectedEvent e)
		{
			if (PlotSelectedEvent != null)
				PlotSelectedEvent(sender, e);
		}

		internal void RaiseOnAxisSelected(object sender, _DMSChartEvents_AxisSelectedEvent e)
		{
			if (AxisSelectedEvent != null)
				AxisSelectedEvent(sender, e);
		}

		internal void RaiseOnAxisLabelSelected(object sender, _DMSChartEvents_AxisLabelSelectedEvent e)
		{
			if (AxisLabelSelectedEvent != null)
				AxisLabelSelectedEvent(sender, e);
		}

		internal void RaiseOnAxisTitleSelected(object sender, _DMSChartEvents_AxisTitleSelectedEvent e)
		{
			if (AxisTitleSelectedEvent != null)
				AxisTitleSelectedEvent(sender, e);
		}

		internal void RaiseOnPointSelected(object sender, _DMSChartEvents_PointSelectedEvent e)
		{
			if (PointSelectedEvent != null)
				PointSelectedEvent(sender, e);
		}

		internal void RaiseOnPointLabelSelected(object sender, _DMSChartEvents_PointLabelSelectedEvent e)
		{
			if (PointLabelSelectedEvent != null)
				PointLabelSelectedEvent(sender, e);
		}

		internal void RaiseOnSeriesSelected(object sender, _DMSChartEvents_SeriesSelectedEvent e)
		{
			if (SeriesSelectedEvent != null)
				SeriesSelectedEvent(sender, e);
		}

		/// <summary>
		/// Activation events are relayed the same way as selection events, with no filtering or
		/// reordering in between.
		/// </summary>
		internal void RaiseOnChartActivated(object sender, _DMSChartEvents_ChartActivatedEvent e)
		{
			if (ChartActivatedEvent != null)
				ChartActivatedEvent(sender, e);
		}

		internal void RaiseOnTitleActivated(object sender, _DMSChartEvents_TitleActivatedEvent e)
		{
			if (TitleActivatedEvent != null)
				TitleActivatedEvent(sender, e);
		}

		internal void RaiseOnFootnoteActivated(object sender, _DMSChartEvents_FootnoteActivatedEvent e)
		{
			if (FootnoteActivatedEvent != null)
				FootnoteActivatedEvent(sender, e);
		}

		internal void RaiseOnLegendActivated(object sender, _DMSChartEvents_LegendActivatedEvent e)
		{
			if (LegendActivatedEvent != null)
				LegendActivatedEvent(sender, e);
		}

		internal void RaiseOnPlotActivated(object sender, _DMSChartEvents_PlotActivatedEvent e)
		{
			if (PlotActivatedEvent != null)
				PlotActivatedEvent(sender, e);
		}

		internal void RaiseOnAxisActivated(object sender, _DMSChartEvents_AxisActivatedEvent e)
		{
			if (AxisActivatedEvent != null)
				AxisActivatedEvent(sender, e);
		}

		internal void RaiseOnAxisLabelActivated(object sender, _DMSChartEvents_AxisLabelActivatedEvent e)
		{
			if (AxisLabelActivatedEvent != null)
				AxisLabelActivatedEvent(sender, e);
		}

		internal void RaiseOnAxisTitleActivated(object sender, _DMSChartEvents_AxisTitleActivatedEvent e)
		{
			if (AxisTitleActivatedEvent != null)
				AxisTitleActivatedEvent(sender, e);
		}

		internal void RaiseOnPointActivated(object sender, _DMSChartEvents_PointActivatedEvent e)
		{
			if (PointActivatedEvent != null)
				PointActivatedEvent(sender, e);
		}

		internal void RaiseOnPointLabelActivated(object sender, _DMSChartEvents_PointLabelActivatedEvent e)
		{
			if (PointLabelActivatedEvent != null)
				PointLabelActivatedEvent(sender, e);
		}

		internal void RaiseOnSeriesActivated(object sender, _DMSChartEvents_SeriesActivatedEvent e)
		{
			if (SeriesActivatedEvent != null)
				SeriesActivatedEvent(sender, e);
		}

		internal void RaiseOnAxisUpdated(object sender, _DMSChartEvents_AxisUpdatedEvent e)
		{
			if (AxisUpdatedEvent != null)
				AxisUpdatedEvent(sender, e);
		}

		internal void RaiseOnAxisLabelUpdated(object sender, _DMSChartEvents_AxisLabelUpdatedEvent e)
		{
			if (AxisLabelUpdatedEvent != null)
				AxisLabelUpdatedEvent(sender, e);
		}

		internal void RaiseOnAxisTitleUpdated(object sender, _DMSChartEvents_AxisTitleUpdatedEvent e)
		{
			if (AxisTitleUpdatedEvent != null)
				AxisTitleUpdatedEvent(sender, e);
		}

		/// <summary>
		/// Last relay method. Like the rest, it does nothing when ChartUpdatedEvent is null.
		/// </summary>
		internal void RaiseOnChartUpdated(object sender, _DMSChartEvents_ChartUpdatedEvent e)
		{
			if (ChartUpdatedEvent != null)
				ChartUpdatedEvent(sender, e);
		}
		#endregion //EVENT HANDLER HOOKUP

		/// <summary>
		/// Runs when AxHost reports the control in-place active. Base handling comes first, then
		/// any DataSource assigned earlier, while the control could not take it, is applied.
		/// </summary>
		protected override void OnInPlaceActive()
		{
			base.OnInPlaceActive();
			// There is no flag recording delivery, so a non-null cached source is assigned again
			// every time the control becomes in-place active, even if the setter already passed it
			// on.
			if (axDataSource != null)
				ocx.DataSource = axDataSource;
		}
	}
}
