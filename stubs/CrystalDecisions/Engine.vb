' Stand-in for Crystal Reports (CrystalDecisions.CrystalReports.Engine), a report engine and
' renderer that can't be had here. No layout is rendered: a report keeps the tables that are given
' to it, its subreports and its parameter values; CrystalReportViewer shows them and Export writes
' the rows to the chosen file as comma-separated text. A page is RowsPerPage rows of the report's
' first table.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Implements IDisposable

        Private ReadOnly m_Parameters As New List(Of KeyValuePair(Of String, Object))

        Public ReadOnly Property Database As New Database
        Public ReadOnly Property Subreports As New Subreports
        Public ReadOnly Property ExportOptions As New ExportOptions

        ''' <summary>The rows of the first table that make one page.</summary>
        Protected Friend Property RowsPerPage As Integer = 50

        ''' <summary>The subreport's name, or "" for a main report.</summary>
        Friend Property Name As String = ""

        ''' <summary>Gives the report its (first) table.</summary>
        Public Sub SetDataSource(ByVal dataTable As DataTable)
            If Database.Tables.Count = 0 Then
                Database.Tables(If(dataTable Is Nothing, "", dataTable.TableName)).SetDataSource(dataTable)
            Else
                Database.Tables.List(0).SetDataSource(dataTable)
            End If
        End Sub

        ''' <summary>Sets the parameter at this position (from 0).</summary>
        Public Sub SetParameterValue(ByVal index As Integer, ByVal value As Object)
            SetParameter((index + 1).ToString, value)
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object)
            SetParameter(name, value)
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object, ByVal subreportName As String)
            Subreports(subreportName).SetParameterValue(name, value)
        End Sub

        Private Sub SetParameter(ByVal key As String, ByVal value As Object)
            Dim i As Integer = m_Parameters.FindIndex(Function(p) p.Key = key)
            If i >= 0 Then m_Parameters.RemoveAt(i) Else i = m_Parameters.Count
            m_Parameters.Insert(i, New KeyValuePair(Of String, Object)(key, value))
        End Sub

        ''' <summary>"name: value" for each parameter of the report and of its subreports.</summary>
        Friend Function ParameterLines() As List(Of String)
            Dim lines As New List(Of String)
            For Each p As KeyValuePair(Of String, Object) In m_Parameters
                lines.Add(If(Name = "", "", Name & ".") & p.Key & ": " & ReportRows.CellText(p.Value))
            Next
            For Each s As ReportDocument In Subreports.List
                lines.AddRange(s.ParameterLines())
            Next
            Return lines
        End Function

        Friend ReadOnly Property MainTable As DataTable
            Get
                Return If(Database.Tables.Count = 0, Nothing, Database.Tables.List(0).DataSource)
            End Get
        End Property

        Friend ReadOnly Property PageCount As Integer
            Get
                Dim rows As Integer = If(MainTable Is Nothing, 0, MainTable.Rows.Count)
                Return Math.Max(1, (rows + RowsPerPage - 1) \ RowsPerPage)
            End Get
        End Property

        ''' <summary>Every table that holds data, the report's own first, each with the name it is shown under.</summary>
        Friend Function AllTables() As List(Of KeyValuePair(Of String, DataTable))
            Dim tables As New List(Of KeyValuePair(Of String, DataTable))
            For Each t As Table In Database.Tables.List
                If t.DataSource IsNot Nothing Then
                    tables.Add(New KeyValuePair(Of String, DataTable)(If(Name = "", t.Name, Name), t.DataSource))
                End If
            Next
            For Each s As ReportDocument In Subreports.List
                tables.AddRange(s.AllTables())
            Next
            Return tables
        End Function

        Public Sub Export()
            Export(ExportOptions)
        End Sub

        ''' <summary>
        ''' Writes the rows to the destination file: with a page range only the first table's rows of
        ''' those pages, else every table.
        ''' </summary>
        Public Sub Export(ByVal options As ExportOptions)
            If options.ExportDestinationOptions Is Nothing OrElse options.ExportDestinationOptions.DiskFileName = "" Then
                Throw New InvalidOperationException("The export has no destination file.")
            End If
            Dim range As PdfRtfWordFormatOptions = TryCast(options.ExportFormatOptions, PdfRtfWordFormatOptions)
            Using writer As New StreamWriter(options.ExportDestinationOptions.DiskFileName, False)
                If range IsNot Nothing AndAlso range.UsePageRange Then
                    ReportRows.Write(writer, MainTable, (range.FirstPageNumber - 1) * RowsPerPage, range.LastPageNumber * RowsPerPage)
                Else
                    WriteRows(writer)
                End If
            End Using
        End Sub

        ''' <summary>Every table's rows; where there are several, each under its name and followed by an empty line.</summary>
        Friend Sub WriteRows(ByVal writer As TextWriter)
            Dim tables As List(Of KeyValuePair(Of String, DataTable)) = AllTables()
            For Each t As KeyValuePair(Of String, DataTable) In tables
                If tables.Count > 1 Then writer.WriteLine(ReportRows.CsvField(t.Key))
                ReportRows.Write(writer, t.Value, 0, Integer.MaxValue)
                If tables.Count > 1 Then writer.WriteLine()
            Next
        End Sub

        ''' <summary>Lets go of the data and the parameter values.</summary>
        Public Sub Close()
            Database.Tables.List.Clear()
            m_Parameters.Clear()
            For Each s As ReportDocument In Subreports.List
                s.Close()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ''' <summary>The base of the program's report classes (rpt_…), one a layout.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        ''' <summary>The names of the subreports that the layout holds, if any.</summary>
        Protected Sub New(ByVal ParamArray subreportNames As String())
            For Each n As String In subreportNames
                Subreports.List.Add(New ReportDocument With {.Name = n})
            Next
        End Sub
    End Class

    ''' <summary>The subreports of a layout, found by name.</summary>
    Public Class Subreports
        Friend ReadOnly List As New List(Of ReportDocument)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As ReportDocument
            Get
                Dim s As ReportDocument = List.Find(Function(r) String.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase))
                If s Is Nothing Then Throw New ArgumentException("The report has no subreport named " & name & ".")
                Return s
            End Get
        End Property
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    ''' <summary>The tables of a report, by name; a name not met yet adds a table.</summary>
    Public Class Tables
        Friend ReadOnly List As New List(Of Table)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Table
            Get
                Dim t As Table = List.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If t Is Nothing Then
                    t = New Table(name)
                    List.Add(t)
                End If
                Return t
            End Get
        End Property
    End Class

    Public Class Table
        Friend ReadOnly Name As String
        Friend DataSource As DataTable

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            DataSource = dataTable
        End Sub
    End Class

End Namespace
