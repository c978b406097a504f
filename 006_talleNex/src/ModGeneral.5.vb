' Exports the visible columns of a CustomGridView to a file the user picks, and wraps one
' validation call to BCLWorkforce. The export first shows a save dialog. The chosen filter then
' selects one of three writers: Excel automation that builds a styled workbook with an optional
' merged title row, a CSV writer that builds the whole file in memory, or an HTML writer that
' streams a bordered table line by line. Each writer reads the grid directly and shares no state
' with the others, and errors are shown to the user rather than returned. Validate_AppDate creates
' a BCLCommonMaster from the shared connection string G_ConString for a single call and disposes
' it afterwards.
#Region "Imports"
Option Strict Off
Imports CustomCombobox
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCLWorkforce
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.IO
Imports System.Management
Imports CustomGridView
Imports System.ServiceProcess
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.IO.File
Imports zkemkeeper
Imports Excel = Microsoft.Office.Interop.Excel
#End Region

Partial Module ModGeneral

    ''' <summary>
    ''' Only visible columns are exported, in grid column order. The dialog's FilterIndex chooses
    ''' the writer: 1 or 2 for Excel, 3 for CSV and 4 for HTML. The caller gets no result: an empty
    ''' grid, a cancelled dialog and any failure all just end the call, a failure after a message.
    ''' </summary>
    Public Sub ExportData_FromGrid(ByVal DataGrid As CustomGridView.CustomGridView.CustomGridView, ByVal strHeader As String, Optional ByVal pNoTitle As Boolean = False)
        ' Function to export the CustomGrid's Data to Excel Sheet.
        Try
            '-----------------------------------------------------------------------------------
            If (DataGrid.RowCount = 0) Then Exit Sub
            ' An empty grid has already returned before this point, so the user is never asked for
            ' a file when there is nothing to export.
            Dim SaveFileDialog1 As New Windows.Forms.SaveFileDialog
            Dim SaveFileName As String = ""
            SaveFileDialog1.InitialDirectory = "c:\"
            ' Each "description|pattern" pair is one filter entry, and FilterIndex counts them
            ' from 1. The FilterIndex checks below depend on this order, so reordering or
            ' inserting entries changes which writer runs.
            SaveFileDialog1.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx|Comma Separated Value files (*.csv)|*.csv|HTML files (*.htm)|*.htm"
            SaveFileDialog1.FilterIndex = 1
            SaveFileDialog1.RestoreDirectory = True
            ' When pNoTitle is True, strHeader is used nowhere: not as the dialog title, the sheet
            ' title or the HTML head text.
            If pNoTitle = False Then
                SaveFileDialog1.Title = strHeader
            End If

            If SaveFileDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub
            SaveFileName = SaveFileDialog1.FileName

            '-----------------------------------------------------------------------------------
            Dim i, j, k, Pct As Integer
            Dim Colour_R, Colour_B, Colour_G, Max_Rows As Integer
            Dim ColHdr_fR, ColHdr_fB, ColHdr_fG As Integer
            Dim strColHdr, strColType As String
            Dim PctRow As Integer
            Dim iCurRow As Integer
            Dim excelApp As Excel.Application
            Dim excelBK As Excel.Workbook
            Dim excelSht As Excel.Worksheet
            Dim maxCol As Short
            '-----------------------------------------------------------------------------------
            If SaveFileDialog1.FilterIndex = 1 Or SaveFileDialog1.FilterIndex = 2 Then
                excelApp = New Excel.Application
                Try
                excelBK = excelApp.Workbooks.Add
                excelSht = excelBK.ActiveSheet
                ' With a title, row 1 holds the title, row 2 the column headers, and data begins
                ' at row 3. Without a title, the headers are in row 1 and data begins at row 2. k
                ' is the sheet column and advances only for visible grid columns, so hidden
                ' columns leave no gaps.
                k = 0
                iCurRow = 0               'Starting record line
                maxCol = 0
                iCurRow = iCurRow + 1
                If pNoTitle = False Then
                    excelApp.Cells(iCurRow, 1) = strHeader
                    iCurRow = iCurRow + 1
                End If
                '-----------------------------------------------------------------------------------
                For i = 0 To DataGrid.Columns.Count - 1
                    If DataGrid.Columns(i).Visible Then
                        maxCol = maxCol + 1
                        k = k + 1
                        strColHdr = DataGrid.Columns(i).HeaderText
                        excelApp.Cells(iCurRow, k) = strColHdr
                    End If
                Next

                ' iCurRow points to the header row here, so the title is row iCurRow - 1. It is
                ' merged across as many sheet columns as there are visible grid columns (maxCol).
                If pNoTitle = False Then
                    excelSht.Range(excelSht.Cells(iCurRow - 1, 1), excelSht.Cells(iCurRow - 1, maxCol)).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter 'Alignment Middle 
                    excelSht.Range(excelSht.Cells(iCurRow - 1, 1), excelSht.Cells(iCurRow - 1, maxCol)).VerticalAlignment = Excel.XlVAlign.xlVAlignBottom 'Alignment Bottom
                    excelSht.Range(excelSht.Cells(iCurRow - 1, 1), excelSht.Cells(iCurRow - 1, maxCol)).Merge()     'Merge cells
                    excelSht.Range(excelSht.Cells(iCurRow - 1, 1), excelSht.Cells(iCurRow - 1, maxCol)).Font.Size = 14 '14  Font size
                    excelSht.Range(excelSht.Cells(iCurRow - 1, 1), excelSht.Cells(iCurRow - 1, maxCol)).Font.Bold = True 'Font-Bold
                End If
                '-----------------------------------------------------------------------------------
                ColHdr_fR = DataGrid.ColumnHeadersDefaultCellStyle.BackColor.R
                ColHdr_fG = DataGrid.ColumnHeadersDefaultCellStyle.BackColor.G
                ColHdr_fB = DataGrid.ColumnHeadersDefaultCellStyle.BackColor.B
                Colour_R = DataGrid.ColumnHeadersDefaultCellStyle.ForeColor.R
                Colour_G = DataGrid.ColumnHeadersDefaultCellStyle.ForeColor.G
                Colour_B = DataGrid.ColumnHeadersDefaultCellStyle.ForeColor.B
                excelSht.Range(excelSht.Cells(iCurRow, 1), excelSht.Cells(iCurRow, maxCol)).Interior.Color = RGB(ColHdr_fR, ColHdr_fG, ColHdr_fB)
                excelSht.Range(excelSht.Cells(iCurRow, 1), excelSht.Cells(iCurRow, maxCol)).Font.Color = RGB(Colour_R, Colour_G, Colour_B)
                excelSht.Range(excelSht.Cells(iCurRow, 1), excelSht.Cells(iCurRow, maxCol)).Font.Size = 10
                excelSht.Range(excelSht.Cells(iCurRow, 1), excelSht.Cells(iCurRow, maxCol)).Font.Bold = True
                excelSht.Range(excelSht.Cells(iCurRow, 1), excelSht.Cells(iCurRow, maxCol)).BorderAround(1, 2, -4105, RGB(DataGrid.GridColor.R, DataGrid.GridColor.G, DataGrid.GridColor.B))
                '-----------------------------------------------------------------------------------
                Max_Rows = DataGrid.Rows.Count - 1
                ' Grid row i lands on sheet row header row + 1 + i. At i = 0, iCurRow still points
                ' to the header row, and it is advanced before each later row, so every write uses
                ' iCurRow + 1. With a title, grid rows 0 and 1 land on sheet rows 3 and 4.
                For i = 0 To DataGrid.Rows.Count - 1
                    If i > 0 Then iCurRow = iCurRow + 1
                    k = 0
                    For j = 0 To DataGrid.Columns.Count - 1
                        If DataGrid.Columns(j).Visible Then
                            strColHdr = DataGrid.Columns(j).HeaderText                     'Add the header the table.
                            k = k + 1
                            'to avoid the borders between the cells 
                            excelSht.Range(excelSht.Cells(iCurRow + 1, k), excelSht.Cells(iCurRow + 1, k)).BorderAround(1, 2, -4105, RGB(DataGrid.GridColor.R, DataGrid.GridColor.G, DataGrid.GridColor.B))
                            ' These columns are written as text. The red-background check uses j, the
                            ' grid column index of the exported cell.
                            If DataGrid.Columns(j).HeaderText.ToUpper = "CODE" Or DataGrid.Columns(j).HeaderText.ToUpper = "EMPLOYEE CODE" Or DataGrid.Columns(j).HeaderText.ToUpper = "CARD NO" _
                            Or DataGrid.Columns(j).HeaderText.ToUpper = "CARD NUMBER" Or DataGrid.Columns(j).HeaderText.ToUpper = "BIRTH DATE" Or DataGrid.Columns(j).HeaderText.ToUpper = "JOINING DATE" _
                            Or DataGrid.Columns(j).HeaderText.ToUpper = "HOLIDAY DATE" Or DataGrid.Columns(j).HeaderText.ToUpper = "IN TIME" Or DataGrid.Columns(j).HeaderText.ToUpper = "OUT TIME" Then
                                ' The leading apostrophe makes Excel store the value as text, so
                                ' codes keep leading zeros and dates or times are not
                                ' reinterpreted. Headers are matched case-insensitively through
                                ' ToUpper.
                                excelApp.Cells(iCurRow + 1, k) = "'" & DataGrid.Item(j, i).Value
                                If DataGrid.Rows(i).Cells(j).Style.BackColor = Color.Red Then
                                    excelSht.Range(excelSht.Cells(iCurRow + 1, k), excelSht.Cells(iCurRow + 1, k)).Interior.Color = ColorTranslator.ToOle(Color.FromArgb(255, 0, 0))
                                End If
                            ElseIf DataGrid.Columns(j).HeaderText.ToUpper = "APPLICABLE MONTH" Or DataGrid.Columns(j).HeaderText.ToUpper = "MONTH" Or DataGrid.Columns(j).HeaderText.ToUpper = "YEAR START" Then
                                ' The raw value is written first. Only when the column's ValueType
                                ' is DateTime is it replaced by text: "MMM/yyyy" (abbreviated
                                ' month, slash, four-digit year) or, for YEAR START, the full
                                ' month name alone.
                                excelApp.Cells(iCurRow + 1, k) = DataGrid.Item(j, i).Value
                                strColType = DataGrid.Columns(j).ValueType.Name
                                If strColType.ToUpper = "DATETIME" Then
                                    Dim MonthName As Object = Format(DataGrid.Item(j, i).Value, "MMM/yyyy")
                                    If DataGrid.Columns(j).HeaderText.ToUpper = "YEAR START" Then
                                        MonthName = Format(DataGrid.Item(j, i).Value, "MMMM")
                                    End If
                                    excelSht.Cells(iCurRow + 1, k) = "'" & MonthName
                                End If
                            ElseIf DataGrid.Columns(j).HeaderText.ToUpper = "APPLICABLE DATE" Or DataGrid.Columns(j).HeaderText.ToUpper = "START DATE" Or DataGrid.Columns(j).HeaderText.ToUpper = "END DATE" Then
                                ' Same pattern as the month columns, but a DateTime value becomes
                                ' day-first text with two-digit day and month, e.g. 05/09 followed
                                ' by the year.
                                excelApp.Cells(iCurRow + 1, k) = DataGrid.Item(j, i).Value
                                strColType = DataGrid.Columns(j).ValueType.Name
                                If strColType.ToUpper = "DATETIME" Then
                                    Dim testdef As Object = Format(DataGrid.Item(j, i).Value, "dd/MM/yyyy")
                                    excelSht.Cells(iCurRow + 1, k) = "'" & testdef
                                End If
                            ElseIf DataGrid.Columns(j).HeaderText.ToUpper = "YEAR" Then
                                excelApp.Cells(iCurRow + 1, k) = DataGrid.Item(j, i).Value
                                strColType = DataGrid.Columns(j).ValueType.Name
                                If strColType.ToUpper = "DATETIME" Then
                                    Dim TestYear As Object = Format(DataGrid.Item(j, i).Value, "yyyy")
                                    excelSht.Cells(iCurRow + 1, k) = "'" & TestYear
                                End If
                            ElseIf DataGrid.Columns(j).HeaderText.ToUpper = "IN TIME" Or DataGrid.Columns(j).HeaderText.ToUpper = "ENTER TIME" Or DataGrid.Columns(j).HeaderText.ToUpper = "OUT TIME" Then
                                ' Headers IN TIME and OUT TIME already match the first text
                                ' branch, so only ENTER TIME reaches this one.
                                excelApp.Cells(iCurRow + 1, k) = DataGrid.Item(j, i).Value
                                strColType = DataGrid.Columns(j).ValueType.Name
                                If strColType.ToUpper = "DATETIME" Then
                                    ' "HH" is the 24-hour clock, so 14:30 is written as "14:30".
                                    Dim TestDte As Object = Format(DataGrid.Item(j, i).Value, "HH:mm")
                                    excelSht.Cells(iCurRow + 1, k) = "'" & TestDte
                                End If
                            Else
                                ' Other columns are written as plain values, so Excel can treat
                                ' numbers and dates by their type. Only this branch and the first
                                ' text branch paint cells whose grid style back colour is red.
                                excelApp.Cells(iCurRow + 1, k) = DataGrid.Item(j, i).Value
                                excelSht.Cells(iCurRow + 1, k) = DataGrid.Item(j, i).Value
                                If DataGrid.Rows(i).Cells(j).Style.BackColor = Color.Red Then
                                    excelSht.Range(excelSht.Cells(iCurRow + 1, k), excelSht.Cells(iCurRow + 1, k)).Interior.Color = ColorTranslator.ToOle(Color.FromArgb(255, 0, 0))
                                End If
                            End If
                            ' Pct is the share of sheet rows done against Max_Rows (grid rows
                            ' minus one, or 1 when that is zero). It is recomputed for each
                            ' visible cell and held at 100 once reached. Example: 11 grid rows
                            ' give Max_Rows 10, so at iCurRow 3 Pct is 30. Because iCurRow counts
                            ' the title and header rows, Pct can reach 100 before the last grid
                            ' row.
                            PctRow = iCurRow
                            If PctRow = 0 Then PctRow = 1
                            If Pct < 100 Then
                                Pct = CInt((PctRow / (IIf(Max_Rows = 0, 1, Max_Rows))) * 100)
                            Else
                                Pct = 100
                            End If
                        End If
                    Next
                Next
                ' Widths are fitted only after all values are written, so each column matches its
                ' longest text.
                excelSht.Columns.AutoFit()
                excelBK.SaveAs(SaveFileName)
                If MessageBox.Show("Do You Wish To Open File Now ?", "Record Exported Successfully !!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' On Yes, the saved file is opened in the same Excel instance, which is made
                    ' visible and left running. Its references are not released here, so Excel
                    ' stays with the user.
                    excelApp.Workbooks.Open(SaveFileName)
                    excelApp.Visible = True

                    Exit Sub
                Else
                    ' The workbook is closed and this export's Excel quit; no other Excel process is
                    ' ended, so the user's own workbooks stay open.
                    excelBK.Close()
                    excelSht = Nothing
                    excelBK = Nothing
                    excelApp.Quit()
                    excelApp = Nothing
                    Exit Sub
                End If
                Catch
                    ' On a failure partway through, the workbook is closed without saving and
                    ' Excel is quit, then the error goes on to the outer handler. excelBK is still
                    ' Nothing if Workbooks.Add failed, hence the check.
                    If excelBK IsNot Nothing Then excelBK.Close(False)
                    If excelApp IsNot Nothing Then excelApp.Quit()
                    Throw
                End Try
            ElseIf SaveFileDialog1.FilterIndex = 3 Then  'Export the data into the CSV file 
                ' The CSV header uses each column's Name, not the HeaderText used by the Excel and
                ' HTML exports, so the two can differ. The whole file is built in one string and
                ' written at once.
                Dim strColHead As String = ""
                For Each column As DataGridViewColumn In DataGrid.Columns
                    If column.Visible = False Then Continue For
                    strColHead = strColHead & column.Name & ","
                Next
                ' Substring drops the comma after the last field before the line break, so "A,B,"
                ' becomes "A,B".
                strColHead = strColHead.Substring(0, strColHead.Length - 1) & System.Environment.NewLine.ToString

                ' Cells are visited in the row's Cells order and filtered by each cell's own
                ' Visible flag.
                For Each row As DataGridViewRow In DataGrid.Rows
                    For Each cell As DataGridViewCell In row.Cells
                        If cell.Visible = False Then Continue For
                        ' A cell with no value writes an empty field, so the later values in that
                        ' row keep their columns.
                        If Not cell.Value Is Nothing Then
                            ' Each value goes through ExportCsvField before its separator is
                            ' appended.
                            strColHead = strColHead & ExportCsvField(cell.Value.ToString) & ","
                        Else
                            strColHead = strColHead & ","
                        End If
                    Next
                    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                    strColHead = strColHead.Substring(0, strColHead.Length - 1) & System.Environment.NewLine.ToString
                Next

                ' The file is created or overwritten only after all text is assembled, so a
                ' failure while reading cells leaves no file behind.
                Dim CSVsw As New StreamWriter(SaveFileName)
                CSVsw.Write(strColHead)
                CSVsw.Close()

                MessageBox.Show("Export Complete.", "Program Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ElseIf SaveFileDialog1.FilterIndex = 4 Then
                ' The first line is "<Head>" followed by the title, or just "<Head>" when pNoTitle
                ' is True.
                Dim strHead As String
                If pNoTitle = False Then
                    strHead = "<Head>" & strHeader
                Else
                    strHead = "<Head>"
                End If

                ' The writer is opened outside the inner Try, so a failure to create the file goes
                ' to the outer handler. Failures while writing are shown by the inner handler,
                ' which then closes the writer.
                Dim sw As New StreamWriter(SaveFileName)
                sw.WriteLine(strHead)

                strHead = "<table border=""1"">"
                sw.WriteLine(strHead)
                strHead = ""
                Try
                    '---------------------------------------------------------------------------
                    strHead = "<tr>"
                    sw.WriteLine(strHead)
                    For i = 0 To DataGrid.Columns.Count - 1
                        If DataGrid.Columns(i).Visible Then
                            strHead = "<td>" & DataGrid.Columns(i).HeaderText & "</td>"
                            sw.WriteLine(strHead)
                        End If
                    Next
                    strHead = "" 'initialize the variable
                    '---------------------------------------------------------------------------
                    For j = 0 To DataGrid.Rows.Count - 1
                        ' Each grid row becomes a <tr> line, then one <td> line per visible column
                        ' with the cell value concatenated as it is, then a closing </tr>.
                        strHead = strHead & "<tr>"
                        sw.WriteLine(strHead)
                        strHead = ""
                        For i = 0 To DataGrid.Columns.Count - 1
                            If DataGrid.Columns(i).Visible Then
                                strHead = "<td>" & DataGrid.Rows(j).Cells(i).Value & "</td>"
                                sw.WriteLine(strHead)
                            End If
                        Next
                        strHead = "</tr>" 'end the table row 
                        sw.WriteLine(strHead)
                        strHead = "" 'initialize the variable
                    Next
                    strHead = "</table>"
                    sw.WriteLine(strHead)
                    sw.Close()
                    MessageBox.Show("Export Complete.", "Program Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ' After a write failure, the message is shown and the file is closed holding
                    ' whatever was written so far.
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    sw.Close()
                End Try
            End If
        Catch ex As Exception
            ' Errors from every branch end here, except those the HTML writer handles itself. They
            ' are passed to ShowErrorMessage and not rethrown to the caller.
            ShowErrorMessage(ex)
        Finally
        End Try


    End Sub
    ''' <summary>
    ''' Delegates to BCLCommonMaster.Validate_AppDate with the same arguments, building the master
    ''' from G_ConString, strTag, strDbType and 1. The Using block disposes it on every exit,
    ''' including right after the Return. If the call throws, the message is shown and the function
    ''' ends without a Return, so the caller gets Nothing.
    ''' </summary>
    Public Function Validate_AppDate(ByVal Alw_ID As Integer, ByVal Emp_ID As Integer, ByVal Alw_name As String, ByVal strTag As String, ByVal strDbType As String) As String
        Using cls_Master As New BCLWorkforce.BCLCommonMaster(G_ConString, strTag, strDbType, 1)
            Try
                Return cls_Master.Validate_AppDate(Alw_ID, Emp_ID, Alw_name, strTag, strDbType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
End Module
