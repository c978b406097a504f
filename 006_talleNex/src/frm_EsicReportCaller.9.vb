' Exports a data table to a new Excel workbook through COM interop and saves it to the path typed
' into the browse box. EmportEsicReturn writes six fixed header labels in row 1, copies each table
' row below them, then saves the workbook, closes it and quits Excel. After that, releaseObject is
' called for the sheet, the workbook and the application to free their COM references. Any
' exception during the export is passed to ShowErrorMessage.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Partial Public Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

    Private Sub EmportEsicReturn(ByVal dtEmpData As DataTable)
        Try
            Dim tempRow As DataRow
            Dim tempColumn As DataColumn
            Dim xlsExcelApp As New Microsoft.Office.Interop.Excel.Application
            Dim xlsWorkBook As Microsoft.Office.Interop.Excel.Workbook
            Dim xlsWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
            xlsWorkBook = xlsExcelApp.Workbooks.Add
            xlsWorkSheet = xlsWorkBook.ActiveSheet
            ' Sheet 3 is deleted before sheet 2 so that index 2 still points at the intended
            ' sheet, leaving only the first sheet.
            CType(xlsExcelApp.Sheets(3), Microsoft.Office.Interop.Excel.Worksheet).Delete()
            CType(xlsExcelApp.Sheets(2), Microsoft.Office.Interop.Excel.Worksheet).Delete()
            Dim dtExcelData As DataTable = dtEmpData
            Dim icolumn As Integer = 0
            Dim irow As Integer = 0
            xlsExcelApp.Cells(1, 1) = "IP Number"
            xlsExcelApp.Cells(1, 2) = "IP Name"
            xlsExcelApp.Cells(1, 3) = "No of Days for which wages paid/payable during the month"
            xlsExcelApp.Cells(1, 4) = "Total Monthly Wages"
            xlsExcelApp.Cells(1, 5) = "Reason Code for Zero workings days"
            xlsExcelApp.Cells(1, 6) = "Last Working Day"
            For i As Integer = 1 To 6
                xlsExcelApp.Cells(1, i).EntireRow.Font.Bold = True
                xlsExcelApp.Cells(1, i).VerticalAlignment = 1
                xlsExcelApp.Cells(1, i).Font.colorindex = 3
                xlsExcelApp.Cells(1, i).Interior.ColorIndex = 36
                xlsExcelApp.Cells(1, i).WrapText = True
                xlsExcelApp.Cells(1, i).EntireColumn.ColumnWidth = 30
            Next
            ' Data starts on row 2, under the headers. With three table rows, they land on rows 2,
            ' 3 and 4, and the columns follow the table's column order starting at column 1.
            For Each tempRow In dtExcelData.Rows
                irow = irow + 1
                icolumn = 0
                For Each tempColumn In dtExcelData.Columns
                    icolumn = icolumn + 1
                    xlsExcelApp.Cells(irow + 1, icolumn) = tempRow(tempColumn.ColumnName)
                Next
            Next
            ' AutoFit runs after the data is written, so it replaces the width of 30 set on the
            ' header columns above.
            xlsWorkSheet.Columns.AutoFit()
            Dim xlPath As String = ""
            xlPath = txt_BrowsePath.Text.Trim
            ' Deleting any existing file first means SaveAs does not find a file already at that
            ' path.
            If IO.File.Exists(xlPath) Then
                IO.File.Delete(xlPath)
            End If
            xlsWorkBook.SaveAs(xlPath, , , , , , Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange)
            xlsWorkBook.Close()
            xlsExcelApp.Quit()
            ' The sheet is released before its workbook, and the workbook before the application.
            releaseObject(xlsWorkSheet)
            releaseObject(xlsWorkBook)
            releaseObject(xlsExcelApp)

            MessageBox.Show("Data Inserted Successfully", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' This sits in Finally, so a collection runs whether or not the release throws.
            GC.Collect()
        End Try
    End Sub
End Class
