namespace MSChart20Lib
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The control's coclass interface: _DMSChart for its members and _DMSChartEvents_Event for
    /// its events, created as MSChartClass. It carries the GUID of its default interface.
    /// </summary>
    [ComImport, Guid("3A2B370A-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(MSChartClass))]
    public interface MSChart : _DMSChart, _DMSChartEvents_Event
    {
    }

    /// <summary>
    /// Event interface of the control. Its provider connects each handler through its own
    /// add_/remove_ pair to the control's _DMSChartEvents connection point.
    /// </summary>
    [ComEventInterface(typeof(_DMSChartEvents), typeof(_DMSChartEvents_EventProvider)), ComVisible(false), TypeLibType((short) 0x10)]
    public interface _DMSChartEvents_Event
    {
    }

    [ComImport, Guid("E9E074C9-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(CoorClass))]
    public interface Coor : IVcCoor
    {
    }

    [ComImport, Guid("E9E074EA-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(DataGridClass))]
    public interface DataGrid : IVcDataGrid
    {
    }

    [ComImport, Guid("2334D2B1-713E-11CF-8AE5-00AA00C00905"), CoClass(typeof(DataObjectClass))]
    public interface DataObject : IVBDataObject
    {
    }

    [ComImport, Guid("2334D2B3-713E-11CF-8AE5-00AA00C00905"), CoClass(typeof(DataObjectFilesClass))]
    public interface DataObjectFiles : IVBDataObjectFiles
    {
    }

    [ComImport, Guid("E9E0750E-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(DataPointClass))]
    public interface DataPoint : IVcDataPoint
    {
    }

    [ComImport, Guid("E9E0750C-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(DataPointLabelClass))]
    public interface DataPointLabel : IVcDataPointLabel
    {
    }

    [ComImport, Guid("E9E0752A-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(DataPointsClass))]
    public interface DataPoints : IVcDataPoints
    {
    }

    [ComImport, Guid("E9E074E6-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(FootnoteClass))]
    public interface Footnote : IVcFootnote
    {
    }

    [ComImport, Guid("E9E074CB-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(LCoorClass))]
    public interface LCoor : IVcLCoor
    {
    }

    [ComImport, Guid("E9E0750A-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(LabelsClass))]
    public interface Labels : IVcLabels
    {
    }

    [ComImport, Guid("E9E074E8-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(LegendClass))]
    public interface Legend : IVcLegend
    {
    }

    [ComImport, Guid("E9E074EC-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(LightSourceClass))]
    public interface LightSource : IVcLightSource
    {
    }

    [ComImport, Guid("E9E074EE-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(LightSourcesClass))]
    public interface LightSources : IVcLightSources
    {
    }

    [ComImport, Guid("E9E07511-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(SeriesClass))]
    public interface Series : IVcSeries
    {
    }

    [ComImport, Guid("E9E07513-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(SeriesCollectionClass))]
    public interface SeriesCollection : IVcSeriesCollection
    {
    }

    [ComImport, Guid("E9E074E4-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(TitleClass))]
    public interface Title : IVcTitle
    {
    }

    [ComImport, Guid("E9E074F2-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(View3dClass))]
    public interface View3d : IVcView3d
    {
    }

    [ComImport, Guid("E9E074CF-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(VtColorClass))]
    public interface VtColor : IVcColor
    {
    }

    [ComImport, Guid("E9E074FA-BA0A-11D1-B137-0000F8753F5D"), CoClass(typeof(WeightingClass))]
    public interface Weighting : IVcWeighting
    {
    }

    /// <summary>
    /// A single label of a Labels collection. It is only handed on, so it declares no members
    /// and no GUID.
    /// </summary>
    public interface Label
    {
    }

    /// <summary>
    /// The chart's backdrop and plot objects, returned by _DMSChart; like Label they are only
    /// handed on.
    /// </summary>
    public interface Backdrop
    {
    }

    public interface Plot
    {
    }

    /// <summary>
    /// Text layout of the legend: the orientation of its text and whether long entries wrap.
    /// </summary>
    public interface TextLayout
    {
        VtOrientation Orientation { get; set; }
        bool WordWrap { get; set; }
    }

    /// <summary>
    /// Where the legend stands in the chart.
    /// </summary>
    public interface Location
    {
        VtChLocationType LocationType { get; set; }
    }
}
