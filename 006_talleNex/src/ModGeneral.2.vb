' Exports the visible columns of a grid to a file whose format follows the save dialog's filter
' choice: an Excel workbook built through Office interop, a CSV text file, or a simple HTML table.
' A panel, progress bar and percentage label are shown while the Excel export runs, and the outer
' Finally hides all three however the export ends. Errors not handled inside a format branch reach
' ShowErrorMessage. A separate routine kills every running process with a given name and waits for
' each to exit.
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlClient
Imports CustomGridView.CustomGridView
Imports CustomCombobox.Custom.ComboBox
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Security.Cryptography
Partial Module ModGeneral

#Region "Export Functionality"
    ''' <summary>
    ''' Wraps a field in double quotes only when it holds a comma, quote, CR or LF, and doubles any
    ''' inner quote, so He said "hi" becomes "He said ""hi""" while plain text passes through
    ''' unchanged.
    ''' </summary>
    Private Function ExportCsvField(ByVal value As String) As String
        If value.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Return """" & value.Replace("""", """""") & """"
        End If
        Return value
    End Function

    Sub ExportData_FromGrid(ByVal DataGrid As CustomGridView.CustomGridView.CustomGridView, ByVal strHeader As String, ByVal lblPercentage As Label, ByVal Prog As ProgressBar, ByVal pnl As Panel, Optional ByVal strValueType As String = "")
        Try
            ' An empty grid leaves before the dialog opens. The Finally block still runs and hides
            ' the panel and progress controls.
            If DataGrid.RowCount = 0 Then Exit Sub
            Prog.Value = 0
            Dim a, b, i, KK As Integer
            Dim a1 As Integer
            Dim ColCount As Short
            Dim SaveFile As New SaveFileDialog
            Dim FileName As String = ""
            Dim HEADER As String

            SaveFile.InitialDirectory = "c:\"
            SaveFile.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx|Comma Separated Value files (*.csv)|*.csv|HTML files (*.htm)|*.htm"
            SaveFile.FilterIndex = 1
            SaveFile.RestoreDirectory = True
            SaveFile.Title = strHeader
            ' Cancelling the dialog also leaves through the Finally block, so nothing is written.
            If SaveFile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            pnl.Visible = True
            FileName = SaveFile.FileName

            ' Filter entries 1 and 2 both go through Excel interop. SaveAs receives the chosen
            ' file name unchanged.
            If SaveFile.FilterIndex = 1 Or SaveFile.FilterIndex = 2 Then
                Prog.Visible = True
                lblPercentage.Visible = True

                lblPercentage.Text = ""
                lblPercentage.Refresh()

                Dim ex As New Microsoft.Office.Interop.Excel.Application
                Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
                Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet

                ' If any step fails, this Try quits Excel with alerts turned off so no prompt
                ' blocks, then rethrows to the outer handler.
                Try
                xlWorkBook = ex.Workbooks().Add
                xlWorkSheet = DirectCast(xlWorkBook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)

                Dim strAppDate As String
                Dim strValue As String
                Dim PrintValue As Object
                Dim strDate As Object
                Dim YEAR As Object
                Dim TIME As Object
                Dim RedValue, GreenValue, BlueValue As Integer
                Dim ForeRed, ForeGreen, ForeBlue As Integer
                KK = 0
                a1 = 0
                ColCount = 0

                ' Row 1 holds the title. Row 2 holds one header per visible column, so KK counts
                ' only the visible columns and ColCount ends as the width of the exported table.
                ex.Cells(1, 1) = strHeader
                For a = 0 To DataGrid.Columns.Count - 1 Step 1
                    If DataGrid.Columns(a).Visible = False Then Continue For
                    ColCount = ColCount + 1
                    KK = KK + 1
                    HEADER = DataGrid.Columns(a).HeaderText
                    ex.Cells(2, KK) = HEADER
                Next
                ' The title cell is merged across exactly ColCount columns and centred above the
                ' table.
                xlWorkSheet.Range(xlWorkSheet.Cells.Item(1, 1), xlWorkSheet.Cells.Item(1, ColCount)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                xlWorkSheet.Range(xlWorkSheet.Cells.Item(1, 1), xlWorkSheet.Cells.Item(1, ColCount)).VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignBottom
                xlWorkSheet.Range(xlWorkSheet.Cells.Item(1, 1), xlWorkSheet.Cells.Item(1, ColCount)).Merge()
                xlWorkSheet.Range(xlWorkSheet.Cells.Item(1, 1), xlWorkSheet.Cells.Item(1, ColCount)).Font.Size = 14
                xlWorkSheet.Range(xlWorkSheet.Cells.Item(1, 1), xlWorkSheet.Cells.Item(1, ColCount)).Font.Bold = True

                RedValue = DataGrid.ColumnHeadersDefaultCellStyle.BackColor.R
                GreenValue = DataGrid.ColumnHeadersDefaultCellStyle.BackColor.G
                BlueValue = DataGrid.ColumnHeadersDefaultCellStyle.BackColor.B

                ForeRed = DataGrid.ColumnHeadersDefaultCellStyle.ForeColor.R
                ForeGreen = DataGrid.ColumnHeadersDefaultCellStyle.ForeColor.G
                ForeBlue = DataGrid.ColumnHeadersDefaultCellStyle.ForeColor.B

                ' The header row takes the grid's header back and fore colours, and its border
                ' takes the grid line colour.
                xlWorkSheet.Range(xlWorkSheet.Cells.Item(2, 1), xlWorkSheet.Cells.Item(2, ColCount)).Interior.Color = RGB(RedValue, GreenValue, BlueValue)
                xlWorkSheet.Range(xlWorkSheet.Cells.Item(2, 1), xlWorkSheet.Cells.Item(2, ColCount)).Font.Color = RGB(ForeRed, ForeGreen, ForeBlue)
                xlWorkSheet.Range(xlWorkSheet.Cells.Item(2, 1), xlWorkSheet.Cells.Item(2, ColCount)).Font.Size = 10
                xlWorkSheet.Range(xlWorkSheet.Cells.Item(2, 1), xlWorkSheet.Cells.Item(2, ColCount)).Font.Bold = True
                xlWorkSheet.Range(xlWorkSheet.Cells.Item(2, 1), xlWorkSheet.Cells.Item(2, ColCount)).BorderAround(Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic, RGB(DataGrid.GridColor.R, DataGrid.GridColor.G, DataGrid.GridColor.B))
                ' The bar runs from 0 to the last row index because Prog.Value is later set to a1
                ' - 2, which equals b.
                Prog.Maximum = DataGrid.Rows.Count - 1
                Prog.Value = 0

                Dim k As Integer = DataGrid.Rows.Count - 1
                ' a1 starts at 1 and is incremented before each row, so grid row b is written to
                ' sheet row a1 + 1 = b + 3. For example, row 0 lands on sheet row 3, just below
                ' the headers.
                a1 = 1
                For b = 0 To DataGrid.Rows.Count - 1 Step 1
                    a1 = a1 + 1
                    KK = 0
                    ' KK restarts at 0 for each row so that cell positions line up with the
                    ' visible-column header positions.
                    For a = 0 To DataGrid.Columns.Count - 1 Step 1
                        If DataGrid.Columns(a).Visible = False Then Continue For
                        strAppDate = DataGrid.Columns(a).HeaderText
                        KK = KK + 1

                        xlWorkSheet.Range(xlWorkSheet.Cells.Item(a1 + 1, KK), xlWorkSheet.Cells.Item(a1 + 1, KK)).BorderAround(Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic, RGB(DataGrid.GridColor.R, DataGrid.GridColor.G, DataGrid.GridColor.B))
                        ' Columns are matched by upper-cased header text. For these headers a
                        ' leading apostrophe makes Excel store the value as text, keeping codes
                        ' and date or time strings exactly as the grid shows them. DataGrid(a, b)
                        ' is indexed column first, then row.
                        If DataGrid.Columns(a).HeaderText.ToUpper = "CODE" Or DataGrid.Columns(a).HeaderText.ToUpper = "EMPLOYEE CODE" Or DataGrid.Columns(a).HeaderText.ToUpper = "CARD NO" Or DataGrid.Columns(a).HeaderText.ToUpper = "CARD NUMBER" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "BIRTH DATE" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "JOINING DATE" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "HOLIDAY DATE" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "IN TIME" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "OUT TIME" Then
                            ex.Cells(a1 + 1, KK) = "'" & DataGrid(a, b).Value
                        ElseIf DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "APPLICABLE MONTH" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "MONTH" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "YEAR START" Then
                            ' The raw value is written first. For DateTime columns it is then
                            ' overwritten with month and year text, or with the full month name
                            ' for YEAR START.
                            ex.Cells(a1 + 1, KK) = DataGrid(a, b).Value
                            strValue = DataGrid(a, b).OwningColumn.ValueType.Name
                            If strValue.ToUpper = "DATETIME" Then
                                PrintValue = Format(DataGrid(a, b).Value, "MMM/yyyy")
                                If DataGrid.Columns(a).HeaderText.ToUpper = "YEAR START" Then
                                    PrintValue = Format(DataGrid(a, b).Value, "MMMM")
                                End If
                                xlWorkSheet.Cells(a1 + 1, KK) = "'" & PrintValue
                            End If
                        ElseIf DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "APPLICABLE DATE" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "START DATE" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "END DATE" Then
                            ' Date columns of DateTime type are rewritten as day/month/year text
                            ' in the same way.
                            ex.Cells(a1 + 1, KK) = DataGrid(a, b).Value
                            strValue = DataGrid(a, b).OwningColumn.ValueType.Name
                            If strValue.ToUpper = "DATETIME" Then
                                strDate = Format(DataGrid(a, b).Value, "dd/MM/yyyy")
                                xlWorkSheet.Cells(a1 + 1, KK) = "'" & strDate
                            End If
                        ElseIf DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "YEAR" Then
                            ' A DateTime YEAR column keeps only the four-digit year.
                            ex.Cells(a1 + 1, KK) = DataGrid(a, b).Value
                            strValue = DataGrid(a, b).OwningColumn.ValueType.Name
                            If strValue.ToUpper = "DATETIME" Then
                                YEAR = Format(DataGrid(a, b).Value, "yyyy")
                                xlWorkSheet.Cells(a1 + 1, KK) = "'" & YEAR
                            End If
                        ElseIf DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "IN TIME" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "ENTER TIME" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "OUT TIME" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "START TIME" Or DataGrid(a, b).OwningColumn.HeaderText.ToUpper = "END TIME" Then
                            ex.Cells(a1 + 1, KK) = DataGrid(a, b).Value
                            strValue = DataGrid(a, b).OwningColumn.ValueType.Name
                            If strValue.ToUpper = "DATETIME" Then
                                TIME = Format(DataGrid(a, b).Value, "HH:mm")
                                xlWorkSheet.Cells(a1 + 1, KK) = "'" & TIME
                            End If

                        ElseIf strValueType = "FORMATTEDVALUE" Then
                            ex.Cells(a1 + 1, KK) = DataGrid(a, b).FormattedValue
                            xlWorkSheet.Cells(a1 + 1, KK) = DataGrid(a, b).FormattedValue
                        Else
                            ex.Cells(a1 + 1, KK) = DataGrid(a, b).Value
                            xlWorkSheet.Cells(a1 + 1, KK) = DataGrid(a, b).Value

                        End If



                        Prog.Value = a1 - 2
                        Dim pp As Integer = a1
                        If pp = 0 Then pp = 1

                        If i < 100 Then
                            ' The percentage uses the Excel row a1 against k, the last row index,
                            ' and the result is rounded into an Integer. With 5 rows, k = 4 and
                            ' row b = 1 gives a1 = 3, so 3 / 4 * 100 = 75%. Once i reaches 100 the
                            ' Else branch holds it at 100. A single-row grid uses 1 in place of k.
                            i = (pp / IIf(k = 0, 1, k)) * 100
                            lblPercentage.Text = i.ToString & "%"
                            lblPercentage.Refresh()
                        Else
                            i = 100
                            lblPercentage.Text = i.ToString & "%"
                            lblPercentage.Refresh()
                        End If

                    Next
                Next

                ' Columns are autofitted after all cells are filled, so widths match the final
                ' content.
                xlWorkSheet.Columns.AutoFit()
                xlWorkBook.SaveAs(FileName)
                Catch
                    ex.DisplayAlerts = False
                    ex.Quit()
                    Throw
                End Try

                ' Choosing Yes opens the saved file in the same Excel instance and shows it.
                ' Choosing No closes the workbook, drops the references and quits Excel.
                If MessageBox.Show("Do You Wish To Open File Now ?", "Record Exported Successfully !!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ex.Workbooks.Open(FileName)
                    ex.Visible = True
                Else
                    xlWorkBook.Close()
                    xlWorkSheet = Nothing
                    xlWorkBook = Nothing
                    ex.Quit()
                    ex = Nothing
                End If

            ElseIf SaveFile.FilterIndex = 3 Then
                Dim TextLine As String = ""
                ' The CSV header uses each visible column's Name rather than its HeaderText, and
                ' the names are not quoted.
                For Each clmn As DataGridViewColumn In DataGrid.Columns
                    If clmn.Visible = False Then Continue For
                    TextLine += clmn.Name + ","

                Next

                ' Strips the trailing comma. With no visible column the string is empty, so
                ' Substring throws and the outer handler reports the error.
                TextLine = TextLine.Substring(0, (TextLine.Length - 1)) + Environment.NewLine.ToString()


                For Each row As DataGridViewRow In DataGrid.Rows
                    ' The grid's new-record placeholder row is skipped so it does not produce an
                    ' empty line.
                    If row.IsNewRow Then Continue For
                    For Each cel As DataGridViewCell In row.Cells
                        If cel.Visible = False Then Continue For
                        ' A Nothing value becomes an empty field, and the comma is still added so
                        ' the later columns stay aligned.
                        If cel.Value IsNot Nothing Then
                            TextLine += ExportCsvField(cel.Value.ToString)
                        End If
                        TextLine += ","
                    Next
                    ' Every visible cell appends exactly one comma, so this removes only the
                    ' separator after the last field.
                    If TextLine.EndsWith(",") Then TextLine = TextLine.Substring(0, TextLine.Length - 1)
                    TextLine += Environment.NewLine.ToString()
                Next

                ' The whole file is built in memory first and then written in one call.
                ' StreamWriter replaces any existing file.
                Dim CsvWriter As TextWriter = New StreamWriter(FileName)
                CsvWriter.Write(TextLine)
                CsvWriter.Close()
                MessageBox.Show("Export Complete.", "Program Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf SaveFile.FilterIndex = 4 Then
                Dim hh, j, ii As Integer
                ' The title is written after a Head tag, and each header and cell goes on its own
                ' line inside a bordered table.
                Dim TextLine As String = "<Head>" + strHeader
                Dim CsvWriter As New StreamWriter(FileName)
                CsvWriter.WriteLine(TextLine)
                TextLine = "<table border=""1"">"
                CsvWriter.WriteLine(TextLine)
                TextLine = ""
                ' Failures while writing rows are shown here and the writer is closed, so they do
                ' not reach the outer ShowErrorMessage.
                Try
                    TextLine = "<tr>"
                    CsvWriter.WriteLine(TextLine)
                    For hh = 0 To DataGrid.Columns.Count - 1 Step 1
                        If DataGrid.Columns(hh).Visible = False Then Continue For
                        TextLine = "<td>" + DataGrid.Columns(hh).HeaderText + "</td>"
                        CsvWriter.WriteLine(TextLine)
                    Next
                    TextLine = ""
                    For j = 0 To DataGrid.Rows.Count - 1 Step 1
                        TextLine = TextLine + "<tr>"
                        CsvWriter.WriteLine(TextLine)
                        TextLine = ""
                        For ii = 0 To DataGrid.Columns.Count - 1 Step 1
                            If DataGrid.Columns(ii).Visible = False Then Continue For
                            ' Cell values are concatenated as they are, so a Nothing value gives
                            ' an empty cell. Unlike the CSV branch, rows are taken by index and
                            ' include every row in the grid's Rows collection.
                            TextLine = "<td>" & DataGrid.Rows(j).Cells(ii).Value() & "</td>"
                            CsvWriter.WriteLine(TextLine)
                        Next
                        TextLine = "</tr>"
                        CsvWriter.WriteLine(TextLine)
                        TextLine = ""
                    Next
                    TextLine = "</table>"
                    CsvWriter.WriteLine(TextLine)
                    CsvWriter.Close()
                    MessageBox.Show("Export Complete.", "Program Info", MessageBoxButtons.OK, MessageBoxIcon.Information)


                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CsvWriter.Close()
                End Try
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            Prog.Visible = False
            lblPercentage.Visible = False
            pnl.Visible = False
        End Try

    End Sub
#End Region

#Region "Kill Excel Process Created By Interop"
    ''' <summary>
    ''' Gets every process whose name matches, without the .exe extension. It kills each one still
    ''' running and pumps window messages until that process reports it has exited, so the caller's
    ''' form stays responsive while it waits.
    ''' </summary>
    Public Sub KillProcessByName(ByVal psProcessName As String)
        Dim lProcesses() As Process

        Dim lProcess As Process
        lProcesses = Process.GetProcessesByName(psProcessName)
        For Each lProcess In lProcesses
            If Not lProcess.HasExited Then
                'When we asking whether it has exited already, Windows automatically updates the value.
                lProcess.Kill()
                While Not lProcess.HasExited
                    System.Windows.Forms.Application.DoEvents()
                End While
            End If
        Next
    End Sub
#End Region


End Module
