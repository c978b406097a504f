' Stand-in for Crystal Reports (CrystalDecisions.Windows.Forms), a report engine and renderer that
' can't be had here. The viewer renders no layout: it shows the report's parameter values, and the
' rows of each of its tables in a grid, the first table a page at a time; it searches, zooms,
' prints the rows as text lines and exports them to a comma-separated file.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly lblParameters As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Padding = New Padding(4)}
        Private ReadOnly lblPage As New Label With {.Dock = DockStyle.Bottom, .AutoSize = True, .Padding = New Padding(4)}
        Private ReadOnly tabTables As New TabControl With {.Dock = DockStyle.Fill}
        Private m_Source As Object
        Private m_Report As ReportDocument
        Private m_MainGrid As DataGridView
        Private m_Page As Integer
        Private m_Found As Integer = -1
        Private m_Zoom As Integer = 100

        ''' <summary>
        ''' In this stub these four are kept but change nothing. On the real viewer, they pick the
        ''' view, show or hide the group tree and toolbar, and allow drill-down.
        ''' </summary>
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property DisplayToolbar As Boolean
        Public Property EnableDrillDown As Boolean
        ''' <summary>
        ''' Both formulas are stored and never applied here. The real viewer filters the report's
        ''' records with them.
        ''' </summary>
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""

        Public Sub New()
            Controls.Add(tabTables)
            Controls.Add(lblParameters)
            Controls.Add(lblPage)
        End Sub

        ''' <summary>The report shown: a grid a table, its parameters above, its first page in the first grid.</summary>
        Public Property ReportSource As Object
            Get
                Return m_Source
            End Get
            Set(ByVal value As Object)
                m_Source = value
                m_Report = TryCast(value, ReportDocument)
                m_MainGrid = Nothing
                m_Found = -1
                tabTables.TabPages.Clear()
                lblParameters.Text = ""
                lblPage.Text = ""
                If m_Report Is Nothing Then Return
                lblParameters.Text = String.Join(Environment.NewLine, m_Report.ParameterLines())
                For Each t As KeyValuePair(Of String, DataTable) In m_Report.AllTables()
                    Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
                    ApplyZoom(grid)
                    AddHandler grid.DataError, Sub(s, e) e.ThrowException = False
                    Dim page As New TabPage(t.Key)
                    page.Controls.Add(grid)
                    tabTables.TabPages.Add(page)
                    If m_MainGrid Is Nothing AndAlso t.Value Is m_Report.MainTable Then m_MainGrid = grid Else grid.DataSource = t.Value
                Next
                ShowPage(0)
            End Set
        End Property

        Private Sub ShowPage(ByVal page As Integer)
            If m_Report Is Nothing Then Return
            m_Page = Math.Max(0, Math.Min(page, m_Report.PageCount - 1))
            lblPage.Text = "Page " & (m_Page + 1) & " of " & m_Report.PageCount
            If m_MainGrid Is Nothing Then Return
            Dim table As DataTable = m_Report.MainTable
            Dim rows As DataTable = table.Clone()
            For i As Integer = m_Page * m_Report.RowsPerPage To Math.Min((m_Page + 1) * m_Report.RowsPerPage, table.Rows.Count) - 1
                rows.ImportRow(table.Rows(i))
            Next
            m_MainGrid.DataSource = rows
        End Sub

        Public Sub ShowFirstPage()
            ShowPage(0)
        End Sub

        Public Sub ShowNextPage()
            ShowPage(m_Page + 1)
        End Sub

        Public Sub ShowPreviousPage()
            ShowPage(m_Page - 1)
        End Sub

        Public Sub ShowLastPage()
            If m_Report IsNot Nothing Then ShowPage(m_Report.PageCount - 1)
        End Sub

        ''' <summary>Finds the text in the first table, from the row after the last one found on, and shows it.</summary>
        Public Function SearchForText(ByVal text As String) As Boolean
            Dim table As DataTable = If(m_MainGrid Is Nothing, Nothing, m_Report.MainTable)
            If table IsNot Nothing Then
                For n As Integer = 1 To table.Rows.Count
                    Dim i As Integer = (m_Found + n) Mod table.Rows.Count
                    For c As Integer = 0 To table.Columns.Count - 1
                        If ReportRows.CellText(table.Rows(i)(c)).IndexOf(text, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                            m_Found = i
                            ShowPage(i \ m_Report.RowsPerPage)
                            tabTables.SelectedIndex = 0
                            m_MainGrid.CurrentCell = m_MainGrid.Rows(i - m_Page * m_Report.RowsPerPage).Cells(c)
                            Return True
                        End If
                    Next
                Next
            End If
            MessageBox.Show("The text """ & text & """ was not found.", "Search", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Function

        ''' <summary>Shows the rows at this size, in percent.</summary>
        Public Sub Zoom(ByVal zoomLevel As Integer)
            ' Every level is read as a percentage here. The real viewer reads 1 as page width and
            ' 2 as whole page.
            m_Zoom = zoomLevel
            For Each page As TabPage In tabTables.TabPages
                ApplyZoom(CType(page.Controls(0), DataGridView))
            Next
        End Sub

        ''' <summary>The cells' font at the zoom, and rows high enough for it (the grid doesn't size them itself here).</summary>
        Private Sub ApplyZoom(ByVal grid As DataGridView)
            grid.DefaultCellStyle.Font = New Font(Font.FontFamily, Math.Max(1.0F, Font.Size * m_Zoom / 100.0F))
            grid.RowTemplate.Height = grid.DefaultCellStyle.Font.Height + 6
            For Each row As DataGridViewRow In grid.Rows
                row.Height = grid.RowTemplate.Height
            Next
        End Sub

        ''' <summary>Prints the parameter values and the rows, a line each.</summary>
        Public Sub PrintReport()
            If m_Report Is Nothing Then Return
            Dim lines As New List(Of String)(m_Report.ParameterLines())
            Using writer As New StringWriter
                m_Report.WriteRows(writer)
                lines.AddRange(writer.ToString.Split(New String() {writer.NewLine}, StringSplitOptions.None))
            End Using
            Using doc As New PrintDocument, dialog As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
                Dim nextLine As Integer = 0
                AddHandler doc.PrintPage,
                    Sub(s, e)
                        Dim y As Single = e.MarginBounds.Top
                        While nextLine < lines.Count AndAlso y + Font.Height <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(lines(nextLine), Font, Brushes.Black, e.MarginBounds.Left, y)
                            y += Font.Height
                            nextLine += 1
                        End While
                        e.HasMorePages = nextLine < lines.Count
                    End Sub
                doc.Print()
            End Using
        End Sub

        ''' <summary>Asks for a file and writes the report's rows to it.</summary>
        Public Sub ExportReport()
            If m_Report Is Nothing Then Return
            Using dialog As New SaveFileDialog With {.Filter = "Comma Separated Value files (*.csv)|*.csv|Text files (*.txt)|*.txt", .Title = "Export Report"}
                If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
                Dim options As New ExportOptions With {.ExportDestinationType = ExportDestinationType.DiskFile}
                options.ExportDestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = dialog.FileName}
                m_Report.Export(options)
            End Using
        End Sub
    End Class

End Namespace
