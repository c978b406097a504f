' Exports a DataTable to an Excel workbook that the user picks through a save dialog, and drives
' Excel through late-bound COM calls. The sheet is filled from the top down: an optional report
' heading, an optional batch heading, an optional row of column names, then one row for each data
' row. SheetRowIndex is the shared row counter, and each section moves it forward before it
' writes. After the save, the user either opens the file in a visible Excel or the workbook is
' closed and Excel quits. On any error the workbook is closed unsaved, Excel quits and the
' exception is rethrown.
Imports System.IO
Imports talleNex.clsExcel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Net.Mail
Imports WinForms = System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel

Imports System.Net.NetworkInformation
Imports Oracle.DataAccess.Client


Partial Module ModGeneral

#Region "Functions / Subroutines"

    ''' <summary>
    ''' The heading rows are written only when their string is non-empty, and the column-name row
    ''' only when blnColumnHeader is True. With 3 columns, 2 rows and all options set, the heading
    ''' merges A1:C1, the batch heading merges A2:C2, the names go in row 3 and the data fills rows
    ''' 4 to 5.
    ''' </summary>
    Public Sub ExportDataTableToExcel(ByRef dt_DailyAtt_Delivery As DataTable, Optional ByVal strRepHeading As String = "", Optional ByVal blnColumnHeader As Boolean = True, Optional ByVal BatchHeading As String = "")
        Dim colIndex As Integer
        Dim currcell As String


        'Sheet Variables
        Dim SheetRowIndex As Integer = 0
        ' Assigning Nothing to a Short gives 0, so the count below starts from zero.
        Dim SheetColIndex As Short = Nothing
        Dim saveFileDialog1 As New SaveFileDialog

        'Set the Filter for Save File dialogue


        saveFileDialog1.Filter = "Excel files (*.xls)|*.xls|Excel files(*.xlsx)|*.xlsx"


        ' Index 1 is the .xls entry, so that filter is selected when the dialog opens.
        saveFileDialog1.FilterIndex = 1

        saveFileDialog1.InitialDirectory = "C:\"

        ' Nothing happens, and Excel is never started, unless the user confirms a file name.
        If saveFileDialog1.ShowDialog() = WinForms.DialogResult.OK Then

            'Late Binding
            Dim oXL As Object

            'Adding FileName to filePath
            currcell = saveFileDialog1.FileName

            'Check for xls or xlsx
            If saveFileDialog1.FilterIndex = 1 Or saveFileDialog1.FilterIndex = 2 Then
                'Create the Appplication Object for Excel
                oXL = CreateObject("Excel.Application")

                'Create the WorkBook Object
                Dim oWB As Object

                'Create the oSheet WorkSheet Object
                Dim oSheet As Object

                'Column counters for the batch heading, the column headers and the data cells
                Dim BatchColIndex As Short = 0
                Dim HeaderColIndex As Integer
                Dim CellColIndex As Integer

                ' The workbook and Excel are cleaned up in the Catch block only for failures from
                ' here on, after Excel has been created.
                Try
                oWB = oXL.WorkBooks.Add

                ' oSheet is the new workbook's active sheet, so the writes through oXL.Cells and
                ' the formatting through oSheet land on the same sheet.
                oSheet = oWB.ActiveSheet

                If strRepHeading.Length > 0 Then
                    SheetRowIndex = SheetRowIndex + 1
                    oXL.Cells(SheetRowIndex, 1) = strRepHeading
                    ' The loop only counts columns, so SheetColIndex ends equal to Columns.Count,
                    ' which is the right edge of the merged heading.
                    For colIndex = 0 To dt_DailyAtt_Delivery.Columns.Count - 1
                        SheetColIndex = SheetColIndex + 1
                    Next
                    ' Every formatting step rebuilds the same range, from column 1 to the last
                    ' table column on the current row.
                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, SheetColIndex))
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                    End With

                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, SheetColIndex))
                        .Merge()
                    End With

                    ' Heading
                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, SheetColIndex))
                        .Font.Size = 14
                    End With


                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, SheetColIndex))
                        .Font.Bold = True
                    End With

                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, SheetColIndex))
                        .Font.Color = ColorTranslator.ToOle(Color.White)
                    End With

                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, SheetColIndex))
                        ' Together with the white font, this gives the report heading a black band
                        ' across the width of the table.
                        .Interior.Color = ColorTranslator.ToOle(Color.Black)
                    End With

                End If

                'BatchHeading

                If BatchHeading.Length > 0 Then
                    SheetRowIndex = SheetRowIndex + 1
                    oXL.Cells(SheetRowIndex, 1) = BatchHeading
                    ' Separate counter for the batch heading, which also ends at Columns.Count and
                    ' spans the same width as the report heading.
                    For colIndex = 0 To dt_DailyAtt_Delivery.Columns.Count - 1
                        BatchColIndex = BatchColIndex + 1
                    Next
                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, BatchColIndex))
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                    End With

                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, BatchColIndex))
                        .Merge()
                    End With

                    ' Heading
                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, BatchColIndex))
                        .Font.Size = 14
                    End With


                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, BatchColIndex))
                        .Font.Bold = True
                    End With

                    With oSheet.Range(oSheet.Cells(SheetRowIndex, 1), oSheet.Cells(SheetRowIndex, BatchColIndex))
                        ' Unlike the report heading, the batch heading has no fill, so it keeps a
                        ' black font.
                        .Font.Color = ColorTranslator.ToOle(Color.Black)
                    End With

                End If

                If blnColumnHeader Then
                    SheetRowIndex = SheetRowIndex + 1
                    ' The column counter is one-based because Excel cells are one-based, while
                    ' DataTable columns are zero-based.
                    HeaderColIndex = 0
                    For colIndex = 0 To dt_DailyAtt_Delivery.Columns.Count - 1
                        HeaderColIndex = HeaderColIndex + 1
                        ' Subject
                        With oSheet.Range(oSheet.Cells(SheetRowIndex, HeaderColIndex), oSheet.Cells(SheetRowIndex, HeaderColIndex))
                            .BorderAround(Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic) 'Has to be first line (before using the Merge method) otherwise does not keep values !
                        End With

                        With oSheet.Range(oSheet.Cells(SheetRowIndex, HeaderColIndex), oSheet.Cells(SheetRowIndex, HeaderColIndex))
                            .Font.Size = 12
                        End With

                        With oSheet.Range(oSheet.Cells(SheetRowIndex, HeaderColIndex), oSheet.Cells(SheetRowIndex, HeaderColIndex))
                            .Font.Bold = True
                        End With
                        ' The header text is the DataTable column name, written into the cell that
                        ' was just formatted.
                        oXL.Cells(SheetRowIndex, HeaderColIndex) = dt_DailyAtt_Delivery.Columns(colIndex).ColumnName.ToString()
                    Next
                End If

                ' Rows and Columns
                For i As Integer = 0 To dt_DailyAtt_Delivery.Rows.Count - 1
                    ' Each data row takes the next sheet row, so the data always starts just below
                    ' whichever heading rows were written.
                    SheetRowIndex = SheetRowIndex + 1
                    CellColIndex = 0
                    For j As Integer = 0 To dt_DailyAtt_Delivery.Columns.Count - 1
                        CellColIndex = CellColIndex + 1
                        With oSheet.Range(oSheet.Cells(SheetRowIndex, CellColIndex), oSheet.Cells(SheetRowIndex, CellColIndex))
                            .BorderAround(Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                        End With
                        ' Each field is written as its ToString text, so a DBNull field gives an
                        ' empty cell.
                        oXL.Cells(SheetRowIndex, CellColIndex) = dt_DailyAtt_Delivery.Rows(i)(j).ToString()

                        With oSheet.Range(oSheet.Cells(SheetRowIndex, CellColIndex), oSheet.Cells(SheetRowIndex, CellColIndex))
                            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        End With

                    Next
                Next

                ' Fit the columns and save to a file
                oSheet.Columns.AutoFit()

                ' The file format follows the extension the user typed, not the filter they
                ' picked, so "report.xls" is saved in the 97-2003 xlExcel8 format.
                If Path.GetExtension(currcell).Equals(".xls", StringComparison.OrdinalIgnoreCase) Then
                    oWB.SaveAs(currcell, Excel.XlFileFormat.xlExcel8)
                Else
                    ' Any other extension is saved in Excel's default format.
                    oWB.SaveAs(currcell)
                End If

                If MessageBox.Show("Do You Wish To Open File Now ?", "Record Exported Successfully !!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = WinForms.DialogResult.Yes Then

                    ' On Yes, the Excel instance stays running and becomes visible, and control of
                    ' it passes to the user.
                    oXL.Workbooks.Open(currcell)
                    oXL.Visible = True

                Else
                    MessageBox.Show("Export Complete.", "Program Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    'Release object references.

                    oWB.Close()
                    oSheet = Nothing
                    oWB = Nothing
                    ' Quitting the application here, after the workbook is closed, keeps a hidden
                    ' Excel process from staying alive.
                    oXL.Quit()
                    oXL = Nothing

                End If

                Catch
                    ' Close(False) discards changes, so a failed export leaves no partly written
                    ' workbook saved.
                    If oWB IsNot Nothing Then oWB.Close(False)
                    oXL.Quit()
                    ' The bare Throw rethrows the original exception to the caller after the
                    ' cleanup.
                    Throw
                End Try

            End If
        End If
    End Sub


#End Region


End Module
