// Stand-in for the MSChart ActiveX control itself (a renderer that can't be had: there is no
// COM). AxHost creates it for the control's CLSID and shows it as the control's window. It keeps
// the data grid that AxMSChart is given (RowCount x ColumnCount values, chosen by Row and Column,
// with row and column labels), the chart type, title and footnote text and the legend settings,
// and draws the grid itself: one pie per row for the pie types, otherwise one group of bars per
// row (one line per column for the line types), one colour per column, and the column labels as
// the legend on the right. It raises no events, and the members that the program does not use
// throw NotSupportedException.
using System;
using System.Drawing;
using System.Globalization;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using MSChart20Lib;

namespace AxMSChart20Lib
{
    [Guid("3A2B370C-BA0A-11D1-B137-0000F8753F5D")]
    internal class MSChartStandIn : Control, _DMSChart
    {
        private static readonly Color[] Palette =
        {
            Color.RoyalBlue, Color.OrangeRed, Color.ForestGreen, Color.Gold, Color.MediumPurple,
            Color.DarkTurquoise, Color.HotPink, Color.SaddleBrown, Color.YellowGreen, Color.SlateGray
        };

        private double[,] data = new double[1, 1];
        private string[] rowLabels = { "" };
        private string[] columnLabels = { "" };
        private short row = 1;
        private short column = 1;
        private VtChChartType chartType = VtChChartType.VtChChartType2dBar;
        private VtChSeriesType seriesType = VtChSeriesType.VtChSeriesTypeDefault;
        private string titleText = "";
        private string footnoteText = "";
        private bool showLegend = true;
        private bool repaint = true;
        private readonly LegendStandIn legend = new LegendStandIn();

        public MSChartStandIn()
        {
            BackColor = Color.White;
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
        }

        private static Exception Unsupported(string member)
        {
            return new NotSupportedException("The chart stand-in does not support " + member + ".");
        }

        /// <summary>
        /// Redraws after a change unless Repaint was turned off.
        /// </summary>
        private void Changed()
        {
            if (repaint) Invalidate();
        }

        /// <summary>
        /// Gives the grid a new size, keeping the values and labels that still fit.
        /// </summary>
        private void SetSize(int rows, int columns)
        {
            if (rows < 1 || columns < 1) throw new ArgumentOutOfRangeException(rows < 1 ? "RowCount" : "ColumnCount");
            double[,] grid = new double[rows, columns];
            for (int r = 0; r < Math.Min(rows, data.GetLength(0)); r++)
                for (int c = 0; c < Math.Min(columns, data.GetLength(1)); c++)
                    grid[r, c] = data[r, c];
            data = grid;
            Array.Resize(ref rowLabels, rows);
            Array.Resize(ref columnLabels, columns);
            row = (short)Math.Min(row, rows);
            column = (short)Math.Min(column, columns);
            Changed();
        }

        private static string LabelOf(string[] labels, int index)
        {
            return string.IsNullOrEmpty(labels[index]) ? (index + 1).ToString(CultureInfo.CurrentCulture) : labels[index];
        }

        /// <summary>
        /// Only the 2d and 3d pie and line types get their own drawing here; every other chart
        /// type, including area, step, XY and combination, falls through to bars, and the 3d types
        /// are drawn flat. The MSChart control draws each type as its own kind of chart, and the 3d
        /// ones in three dimensions.
        /// </summary>
        private bool IsPie
        {
            get { return chartType == VtChChartType.VtChChartType2dPie || chartType == VtChChartType.VtChChartType3dPie; }
        }

        private bool IsLine
        {
            get { return chartType == VtChChartType.VtChChartType2dLine || chartType == VtChChartType.VtChChartType3dLine; }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.Clear(BackColor);
            Rectangle area = ClientRectangle;
            area.Inflate(-8, -8);
            using (Brush text = new SolidBrush(ForeColor))
            {
                StringFormat centred = new StringFormat { Alignment = StringAlignment.Center };
                if (titleText.Length > 0)
                {
                    int h = (int)g.MeasureString(titleText, Font, area.Width).Height + 4;
                    g.DrawString(titleText, Font, text, new RectangleF(area.X, area.Y, area.Width, h), centred);
                    area.Y += h; area.Height -= h;
                }
                if (footnoteText.Length > 0)
                {
                    int h = (int)g.MeasureString(footnoteText, Font, area.Width).Height + 4;
                    g.DrawString(footnoteText, Font, text, new RectangleF(area.X, area.Bottom - h, area.Width, h));
                    area.Height -= h;
                }
                // The legend is drawn at the right whatever the legend's LocationType holds,
                // whereas the MSChart control places its legend at the chosen location.
                if (showLegend) area.Width -= DrawLegend(g, area, text);
                if (area.Width < 10 || area.Height < 10) return;
                if (IsPie) DrawPies(g, area, text, centred);
                else DrawBars(g, area, text, centred);
            }
            base.OnPaint(e);
        }

        /// <summary>
        /// Draws one entry a column at the right of the area and returns the width it took.
        /// </summary>
        private int DrawLegend(Graphics g, Rectangle area, Brush text)
        {
            int columns = data.GetLength(1);
            int width = 0;
            for (int c = 0; c < columns; c++)
                width = Math.Max(width, (int)g.MeasureString(LabelOf(columnLabels, c), Font).Width + 1);
            width = Math.Min(width + 20, area.Width / 3);
            StringFormat format = new StringFormat();
            // Of the legend's text layout only WordWrap is read; Orientation is kept but ignored,
            // unlike the MSChart legend, which turns its text to the set orientation.
            if (!legend.TextLayoutStandIn.WordWrap) format.FormatFlags = StringFormatFlags.NoWrap;
            int y = area.Y + 4;
            for (int c = 0; c < columns; c++)
            {
                string label = LabelOf(columnLabels, c);
                int h = Math.Max(Font.Height, (int)g.MeasureString(label, Font, width - 16, format).Height);
                using (Brush swatch = new SolidBrush(Palette[c % Palette.Length]))
                    g.FillRectangle(swatch, area.Right - width, y + 2, 10, 10);
                g.DrawString(label, Font, text, new RectangleF(area.Right - width + 14, y, width - 14, h), format);
                y += h + 4;
            }
            return width + 8;
        }

        /// <summary>
        /// One pie a row, side by side, its slices the columns' shares of the row's total.
        /// </summary>
        private void DrawPies(Graphics g, Rectangle area, Brush text, StringFormat centred)
        {
            int rows = data.GetLength(0), columns = data.GetLength(1);
            int cell = area.Width / rows;
            int labelHeight = rows > 1 ? Font.Height + 4 : 0;
            int size = Math.Min(cell, area.Height - labelHeight) - 8;
            if (size < 4) return;
            for (int r = 0; r < rows; r++)
            {
                Rectangle pie = new Rectangle(area.X + r * cell + (cell - size) / 2, area.Y + (area.Height - labelHeight - size) / 2, size, size);
                double total = 0;
                for (int c = 0; c < columns; c++) total += Math.Abs(data[r, c]);
                float start = -90;
                for (int c = 0; c < columns && total > 0; c++)
                {
                    float sweep = (float)(360 * Math.Abs(data[r, c]) / total);
                    using (Brush slice = new SolidBrush(Palette[c % Palette.Length]))
                        g.FillPie(slice, pie, start, sweep);
                    start += sweep;
                }
                g.DrawEllipse(Pens.Gray, pie);
                if (rows > 1)
                    g.DrawString(LabelOf(rowLabels, r), Font, text, new RectangleF(area.X + r * cell, pie.Bottom + 4, cell, Font.Height), centred);
            }
        }

        /// <summary>
        /// One group a row along the category axis, with a bar (or a line point) a column, scaled
        /// between the smallest and largest value and zero.
        /// </summary>
        private void DrawBars(Graphics g, Rectangle area, Brush text, StringFormat centred)
        {
            int rows = data.GetLength(0), columns = data.GetLength(1);
            double max = 0, min = 0;
            foreach (double v in data) { max = Math.Max(max, v); min = Math.Min(min, v); }
            if (max == min) max = min + 1;
            string maxText = max.ToString("G", CultureInfo.CurrentCulture);
            int axisX = area.X + (int)g.MeasureString(maxText, Font).Width + 4;
            Rectangle plot = new Rectangle(axisX, area.Y + Font.Height / 2, area.Right - axisX, area.Height - Font.Height * 2);
            if (plot.Width < 4 || plot.Height < 4) return;
            Func<double, float> yOf = v => (float)(plot.Bottom - (v - min) * plot.Height / (max - min));
            float zero = yOf(0);
            g.DrawLine(Pens.Black, plot.X, plot.Y, plot.X, plot.Bottom);
            g.DrawLine(Pens.Black, plot.X, zero, plot.Right, zero);
            g.DrawString(maxText, Font, text, area.X, plot.Y - Font.Height / 2);
            g.DrawString("0", Font, text, area.X, zero - Font.Height / 2);
            float group = (float)plot.Width / rows;
            for (int r = 0; r < rows && rows > 1; r++)
                g.DrawString(LabelOf(rowLabels, r), Font, text, new RectangleF(plot.X + r * group, plot.Bottom + 4, group, Font.Height * 2), centred);
            if (IsLine)
            {
                for (int c = 0; c < columns; c++)
                {
                    PointF[] points = new PointF[rows];
                    for (int r = 0; r < rows; r++) points[r] = new PointF(plot.X + (r + 0.5f) * group, yOf(data[r, c]));
                    using (Pen pen = new Pen(Palette[c % Palette.Length], 2))
                    {
                        if (rows > 1) g.DrawLines(pen, points);
                        foreach (PointF p in points) g.DrawEllipse(pen, p.X - 2, p.Y - 2, 4, 4);
                    }
                }
                return;
            }
            float bar = group * 0.8f / columns;
            for (int r = 0; r < rows; r++)
                for (int c = 0; c < columns; c++)
                {
                    float x = plot.X + r * group + group * 0.1f + c * bar, y = yOf(data[r, c]);
                    using (Brush fill = new SolidBrush(Palette[c % Palette.Length]))
                        g.FillRectangle(fill, x, Math.Min(y, zero), Math.Max(bar - 1, 1), Math.Abs(zero - y));
                }
        }

        // _DMSChart: the grid, the chart type and the text that the program sets.

        VtChChartType _DMSChart.chartType { get { return chartType; } set { chartType = value; Changed(); } }
        VtChSeriesType _DMSChart.SeriesType { get { return seriesType; } set { seriesType = value; Changed(); } }
        short _DMSChart.RowCount { get { return (short)data.GetLength(0); } set { SetSize(value, data.GetLength(1)); } }
        short _DMSChart.ColumnCount { get { return (short)data.GetLength(1); } set { SetSize(data.GetLength(0), value); } }

        short _DMSChart.Row
        {
            get { return row; }
            set { if (value < 1 || value > data.GetLength(0)) throw new ArgumentOutOfRangeException("Row"); row = value; }
        }

        short _DMSChart.Column
        {
            get { return column; }
            set { if (value < 1 || value > data.GetLength(1)) throw new ArgumentOutOfRangeException("Column"); column = value; }
        }

        /// <summary>
        /// The value at Row and Column, as text in the current culture.
        /// </summary>
        string _DMSChart.Data
        {
            get { return data[row - 1, column - 1].ToString(CultureInfo.CurrentCulture); }
            set { data[row - 1, column - 1] = double.Parse(value, CultureInfo.CurrentCulture); Changed(); }
        }

        string _DMSChart.RowLabel { get { return rowLabels[row - 1] ?? ""; } set { rowLabels[row - 1] = value; Changed(); } }
        string _DMSChart.ColumnLabel { get { return columnLabels[column - 1] ?? ""; } set { columnLabels[column - 1] = value; Changed(); } }
        string _DMSChart.TitleText { get { return titleText; } set { titleText = value ?? ""; Changed(); } }
        string _DMSChart.FootnoteText { get { return footnoteText; } set { footnoteText = value ?? ""; Changed(); } }
        bool _DMSChart.ShowLegend { get { return showLegend; } set { showLegend = value; Changed(); } }
        bool _DMSChart.Repaint { get { return repaint; } set { repaint = value; if (value) Invalidate(); } }
        Legend _DMSChart.Legend { get { return legend; } }
        bool _DMSChart.Enabled { get { return Enabled; } set { Enabled = value; } }
        int _DMSChart.hWnd { get { return Handle.ToInt32(); } }

        void _DMSChart.Refresh()
        {
            Refresh();
        }

        // _DMSChart members that the program does not use.

        void _DMSChart.AboutBox() { throw Unsupported("AboutBox"); }
        /// <summary>
        /// EditPaste, EditCopy, Layout and ToDefaults throw in this stub. In the MSChart control
        /// they paste and copy chart data through the clipboard, lay the chart out and reset it to
        /// its defaults.
        /// </summary>
        void _DMSChart.EditPaste() { throw Unsupported("EditPaste"); }
        void _DMSChart.EditCopy() { throw Unsupported("EditCopy"); }
        void _DMSChart.Layout() { throw Unsupported("Layout"); }
        void _DMSChart.ToDefaults() { throw Unsupported("ToDefaults"); }
        void _DMSChart.SelectPart(short part, short index1, short index2, short index3, short index4) { throw Unsupported("SelectPart"); }
        void _DMSChart.GetSelectedPart(out short part, out short index1, out short index2, out short index3, out short index4) { throw Unsupported("GetSelectedPart"); }
        void _DMSChart.TwipsToChartPart(int xVal, int yVal, out short part, out short index1, out short index2, out short index3, out short index4) { throw Unsupported("TwipsToChartPart"); }
        void _DMSChart.OLEDrag() { throw Unsupported("OLEDrag"); }
        bool _DMSChart.AutoIncrement { get { throw Unsupported("AutoIncrement"); } set { throw Unsupported("AutoIncrement"); } }
        /// <summary>
        /// RandomFill throws here, whereas the MSChart control uses it to fill the chart with
        /// random data.
        /// </summary>
        bool _DMSChart.RandomFill { get { throw Unsupported("RandomFill"); } set { throw Unsupported("RandomFill"); } }
        short _DMSChart.ColumnLabelCount { get { throw Unsupported("ColumnLabelCount"); } set { throw Unsupported("ColumnLabelCount"); } }
        short _DMSChart.ColumnLabelIndex { get { throw Unsupported("ColumnLabelIndex"); } set { throw Unsupported("ColumnLabelIndex"); } }
        short _DMSChart.RowLabelCount { get { throw Unsupported("RowLabelCount"); } set { throw Unsupported("RowLabelCount"); } }
        short _DMSChart.RowLabelIndex { get { throw Unsupported("RowLabelIndex"); } set { throw Unsupported("RowLabelIndex"); } }
        short _DMSChart.SeriesColumn { get { throw Unsupported("SeriesColumn"); } set { throw Unsupported("SeriesColumn"); } }
        VtChDrawMode _DMSChart.DrawMode { get { throw Unsupported("DrawMode"); } set { throw Unsupported("DrawMode"); } }
        VtBorderStyle _DMSChart.BorderStyle { get { throw Unsupported("BorderStyle"); } set { throw Unsupported("BorderStyle"); } }
        /// <summary>
        /// The Title and Footnote objects throw here; only the TitleText and FootnoteText strings
        /// are kept, while the MSChart control returns objects for both.
        /// </summary>
        Title _DMSChart.Title { get { throw Unsupported("Title"); } }
        Footnote _DMSChart.Footnote { get { throw Unsupported("Footnote"); } }
        bool _DMSChart.Stacking { get { throw Unsupported("Stacking"); } set { throw Unsupported("Stacking"); } }
        VtTextLengthType _DMSChart.TextLengthType { get { throw Unsupported("TextLengthType"); } set { throw Unsupported("TextLengthType"); } }
        bool _DMSChart.AllowSelections { get { throw Unsupported("AllowSelections"); } set { throw Unsupported("AllowSelections"); } }
        bool _DMSChart.AllowSeriesSelection { get { throw Unsupported("AllowSeriesSelection"); } set { throw Unsupported("AllowSeriesSelection"); } }
        bool _DMSChart.AllowDynamicRotation { get { throw Unsupported("AllowDynamicRotation"); } set { throw Unsupported("AllowDynamicRotation"); } }
        short _DMSChart.ActiveSeriesCount { get { throw Unsupported("ActiveSeriesCount"); } }
        Backdrop _DMSChart.Backdrop { get { throw Unsupported("Backdrop"); } }
        MSChart20Lib.DataGrid _DMSChart.DataGrid { get { throw Unsupported("DataGrid"); } }
        Plot _DMSChart.Plot { get { throw Unsupported("Plot"); } }
        bool _DMSChart.AllowDithering { get { throw Unsupported("AllowDithering"); } set { throw Unsupported("AllowDithering"); } }
        bool _DMSChart.DoSetCursor { get { throw Unsupported("DoSetCursor"); } set { throw Unsupported("DoSetCursor"); } }
        bool _DMSChart.Chart3d { get { throw Unsupported("Chart3d"); } }
        object _DMSChart.ChartData { get { throw Unsupported("ChartData"); } set { throw Unsupported("ChartData"); } }
        msdatasrc.DataSource _DMSChart.DataSource { get { throw Unsupported("DataSource"); } set { throw Unsupported("DataSource"); } }
        int _DMSChart.Chart { get { throw Unsupported("Chart"); } }
        VtMousePointer _DMSChart.MousePointer { get { throw Unsupported("MousePointer"); } set { throw Unsupported("MousePointer"); } }
        string _DMSChart.DataMember { get { throw Unsupported("DataMember"); } set { throw Unsupported("DataMember"); } }
        OLEDragConstants _DMSChart.OLEDragMode { get { throw Unsupported("OLEDragMode"); } set { throw Unsupported("OLEDragMode"); } }
        OLEDropConstants _DMSChart.OLEDropMode { get { throw Unsupported("OLEDropMode"); } set { throw Unsupported("OLEDropMode"); } }

        /// <summary>
        /// The legend's settings: its text layout and its location, which the program sets.
        /// </summary>
        private class LegendStandIn : Legend
        {
            public readonly TextLayoutStandIn TextLayoutStandIn = new TextLayoutStandIn();
            private readonly LocationStandIn location = new LocationStandIn();

            public TextLayout TextLayout { get { return TextLayoutStandIn; } }
            public Location Location { get { return location; } }

            /// <summary>
            /// Select throws in this stub, whereas the MSChart legend's Select makes the legend the
            /// selected part of the chart.
            /// </summary>
            public void Select()
            {
                throw Unsupported("Legend.Select");
            }
        }

        private class TextLayoutStandIn : TextLayout
        {
            public VtOrientation Orientation { get; set; }
            public bool WordWrap { get; set; }
        }

        private class LocationStandIn : Location
        {
            public VtChLocationType LocationType { get; set; } = VtChLocationType.VtChLocationTypeRight;
        }
    }
}
