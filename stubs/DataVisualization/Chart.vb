' Stand-in for the chart control of System.Windows.Forms.DataVisualization (a renderer), whose Mono
' build leaves BeginInit, EndInit, DataBind and the point methods unimplemented. The home screens
' (ucHomeAttendance, ucHomePayroll) set the chart up and bind it to a table: DataBind takes, for each
' series, one point a row of DataSource, its label from XValueMember and its value from the first
' column of YValueMembers. The chart draws the title, the stacked columns of the series in their
' colours, the labels under the columns and the legend on the right. Only the members that the
' program uses.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        StackedColumn
    End Enum

    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No element named " & name & " in the collection.")
            End Get
        End Property
    End Class

    Public Class LabelStyle
        Public Property Font As Font
    End Class

    ''' <summary>
    ''' OnPaint reads none of these axis settings. It draws only two bare axis lines, with no tick
    ''' labels, gridlines or axis titles, all of which the library shows.
    ''' </summary>
    Public Class Axis
        Public Property IsLabelAutoFit As Boolean = True
        Public Property LabelStyle As New LabelStyle
        Public Property TitleFont As Font
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property AxisX As New Axis
        Public Property AxisX2 As New Axis
        Public Property AxisY As New Axis
        Public Property AxisY2 As New Axis

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>
    ''' Painting reads only the font of the first legend and lists every series there, ignoring each
    ''' series' Legend property. The library puts each series in the legend it names.
    ''' </summary>
    Public Class Legend
        Inherits ChartNamedElement
        Public Property Font As Font
        Public Property IsTextAutoFit As Boolean = True
        Public Property MaximumAutoSize As Single = 50.0!

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Font As Font
        Public Property Text As String = ""
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = ""
        ''' <summary>
        ''' Every series is drawn as stacked columns whatever this holds, while the library's
        ''' default chart type is Column, not StackedColumn.
        ''' </summary>
        Public Property ChartType As SeriesChartType = SeriesChartType.StackedColumn
        Public Property Color As Color = Color.Empty
        Public Property Font As Font
        Public Property Legend As String = ""
        Public Property LegendText As String = ""
        Public Property XValueMember As String = ""
        Public Property YValueMembers As String = ""
        ' The points that DataBind made: one label and one value a row.
        Friend ReadOnly Labels As New List(Of String)
        Friend ReadOnly Values As New List(Of Double)

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As New ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As New ChartNamedElementCollection(Of Series)
        Public ReadOnly Property Titles As New ChartNamedElementCollection(Of Title)
        Public Property DataSource As Object

        Public Sub New()
            BackColor = Color.White
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>Fills the points of every series that names a value column from the rows of DataSource.</summary>
        Public Sub DataBind()
            Dim rows As IList = ListBindingHelper.GetList(DataSource)
            Dim columns As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(DataSource)
            For Each s As Series In Series
                s.Labels.Clear()
                s.Values.Clear()
                If s.YValueMembers = "" Then Continue For
                Dim yColumn As PropertyDescriptor = columns.Find(s.YValueMembers.Split(","c)(0).Trim, True)
                Dim xColumn As PropertyDescriptor = If(s.XValueMember = "", Nothing, columns.Find(s.XValueMember, True))
                If yColumn Is Nothing Then Throw New ArgumentException("Column " & s.YValueMembers & " is not in the data source.")
                For i As Integer = 0 To If(rows Is Nothing, 0, rows.Count) - 1
                    Dim y As Object = yColumn.GetValue(rows(i))
                    s.Values.Add(If(IsDBNull(y) OrElse y Is Nothing, 0, Convert.ToDouble(y)))
                    s.Labels.Add(If(xColumn Is Nothing, CStr(i + 1), Convert.ToString(xColumn.GetValue(rows(i)))))
                Next
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim area As Rectangle = ClientRectangle
            area.Inflate(-6, -6)
            ' The title on top.
            For Each t As Title In Titles
                Dim f As Font = If(t.Font, Font)
                g.DrawString(t.Text, f, Brushes.Black, New RectangleF(area.X, area.Y, area.Width, f.Height), New StringFormat With {.Alignment = StringAlignment.Center})
                area.Y += f.Height + 2
                area.Height -= f.Height + 2
            Next
            ' The legend on the right: a box in the series' colour and its text.
            Dim legendFont As Font = If(Legends.Count > 0 AndAlso Legends(0).Font IsNot Nothing, Legends(0).Font, Font)
            Dim legendWidth As Integer = 0
            For Each s As Series In Series
                legendWidth = Math.Max(legendWidth, CInt(g.MeasureString(LegendText(s), legendFont).Width) + 16)
            Next
            Dim ly As Integer = area.Y
            For Each s As Series In Series
                Using b As New SolidBrush(SeriesColor(s))
                    g.FillRectangle(b, area.Right - legendWidth, ly + 2, 10, 10)
                End Using
                g.DrawString(LegendText(s), legendFont, Brushes.Black, area.Right - legendWidth + 13, ly)
                ly += legendFont.Height + 2
            Next
            area.Width -= legendWidth + 6
            ' The columns: one a point, the series stacked in their order.
            Dim count As Integer = 0
            For Each s As Series In Series
                count = Math.Max(count, s.Values.Count)
            Next
            Dim labelHeight As Integer = Font.Height + 2
            Dim plot As New Rectangle(area.X + 4, area.Y, area.Width - 4, area.Height - labelHeight)
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            If count = 0 OrElse plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            Dim top As Double = 1
            For i As Integer = 0 To count - 1
                top = Math.Max(top, StackTop(i, Series.Count))
            Next
            Dim slot As Single = CSng(plot.Width / count)
            For i As Integer = 0 To count - 1
                Dim x As Single = plot.Left + i * slot + slot * 0.2!
                For k As Integer = 0 To Series.Count - 1
                    If i >= Series(k).Values.Count Then Continue For
                    Dim y0 As Single = CSng(plot.Bottom - StackTop(i, k) / top * plot.Height)
                    Dim y1 As Single = CSng(plot.Bottom - StackTop(i, k + 1) / top * plot.Height)
                    Using b As New SolidBrush(SeriesColor(Series(k)))
                        g.FillRectangle(b, x, Math.Min(y0, y1), slot * 0.6!, Math.Abs(y0 - y1))
                    End Using
                Next
                Dim label As String = ""
                For Each s As Series In Series
                    If s.XValueMember <> "" AndAlso i < s.Labels.Count Then label = s.Labels(i) : Exit For
                Next
                g.DrawString(label, Font, Brushes.Black, New RectangleF(plot.Left + i * slot, plot.Bottom + 1, slot, labelHeight), New StringFormat With {.Alignment = StringAlignment.Center})
            Next
        End Sub

        ' The sum of the values of point i in the series before index k.
        Private Function StackTop(ByVal i As Integer, ByVal k As Integer) As Double
            Dim sum As Double = 0
            For j As Integer = 0 To k - 1
                If i < Series(j).Values.Count Then sum += Series(j).Values(i)
            Next
            Return sum
        End Function

        Private Function LegendText(ByVal s As Series) As String
            Return If(s.LegendText = "", s.Name, s.LegendText)
        End Function

        Private Function SeriesColor(ByVal s As Series) As Color
            ' A series with no colour set takes one of these five in turn by its index. They are
            ' not the colours of the library's default BrightPastel palette.
            Dim palette() As Color = {Color.SteelBlue, Color.OrangeRed, Color.ForestGreen, Color.Gold, Color.MediumPurple}
            Return If(s.Color.IsEmpty, palette(Series.IndexOf(s) Mod palette.Length), s.Color)
        End Function
    End Class

End Namespace
