' Runs the filter panel of a report-caller form. Grids for companies, departments, designations,
' grades, shifts, shift groups, employee groups and pay groups each have a "chk" column, and each
' select-all box ticks or clears every row and then calls Filter_EmployeeList. Entering a grid
' cell stores that column in the shared strFieldNm and relabels the search caption. Keys typed in
' a grid go to its search box, and a change to the employee search text runs the search. A folder
' picked in the dialog always gets a trailing backslash and is used as the prefix for the text and
' Excel export paths.
Partial Public Class frm_ReportCallerPf
    Inherits System.Windows.Forms.Form

    Private Sub dgv_Grade_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            ' While blnLoad is set, cell entries raised during grid setup return here, so they
            ' change neither the search column nor the caption.
            If blnLoad Then Return
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            ' Keys typed on the grade grid go to Data_Grid_KeyPress together with the grade search
            ' box. Unlike the employee list handler, there is no column check and no leading-space
            ' check here.
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If dgv_EmpList.RowCount > 0 Then
                ' The search is skipped when the grid has rows and the current cell reports column
                ' index -1. A Nothing current cell is not blocked and falls through to the search.
                If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub
            End If
            ' The table from Filter_forSearch is passed as both the first and the last argument of
            ' Search_Master_TextChanged, with the employee grid, the remembered column name and
            ' the search box.
            Dim Blank_Table As DataTable = Filter_forSearch()
            Search_Master_TextChanged(Blank_Table, dgv_EmpList, strFieldNm, txt_Search, Blank_Table)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then Return
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            If dgv_EmpList.RowCount > 0 Then
                ' When the employee grid has rows, keys pressed on its first column are never sent
                ' to the search box.
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            End If
            ' A space typed while the search box is empty is dropped, so the search text cannot
            ' begin with a space. Later spaces pass through.
            If txt_Search.Text.Length = 0 And e.KeyChar = Chr(Keys.Space) Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllComp.Checked Then
                ' Each row's "chk" cell is set to 1, or to 0 in the other branch. With no rows the
                ' loop body never runs, but the list is still refiltered.
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If

            ' After these two lines, Dt_SearchCompany refers to the same table as Dt_company. The
            ' company search source is therefore reset before the employee list is refiltered.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_company
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllDept.Checked Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' Filter_EmployeeList runs once, after every row is set, rather than once for each
            ' changed row.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllDesig.Checked Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllGrade.Checked Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllShiftGroup.Checked Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllShift.Checked Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllEmpGrp.Checked Then
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllPayGrp.Checked Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        ' Setting the text to empty raises txt_Search_TextChanged, which reruns the employee
        ' search with no text.
        txt_Search.Text = String.Empty
    End Sub

    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub

    ''' <summary>
    ''' This handles both the button and a click on the department tab page's own surface, so either
    ''' one empties the department search box.
    ''' </summary>
    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click, tp_Department.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub

    Private Sub btn_ClearShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub

    Private Sub btn_ClearEmpGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearPayGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub

    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllTabs.Checked Then
                ' The page list is cleared and rebuilt, so the pages always appear in this fixed
                ' order. The tp_ fields still hold the page objects, which is what lets them be
                ' added back.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_EmpGrp)
                TC_Filteration.TabPages.Add(tp_PayGrp)
                TC_Filteration.TabPages.Add(tp_Employee)
            Else
                ' With the box unchecked, only the main and employee pages stay in the tab
                ' control.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            ' This handler reports errors with MsgBox instead of ShowErrorMessage.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Browse.Click
        Try
            If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim strSelectedPath As String = ""
                strSelectedPath = FolderBrowserDialog1.SelectedPath.Trim
                ' A trailing backslash is added when missing, because the exporters append the
                ' file name straight onto this text. For example, "D:\Out" becomes "D:\Out\", and
                ' "emp" then yields "D:\Out\emp.txt".
                If strSelectedPath.Substring(strSelectedPath.Length - 1) = "\" Then
                    txt_BrowsePath.Text = strSelectedPath
                Else
                    txt_BrowsePath.Text = strSelectedPath + "\"
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Function ExportDataToFile(ByVal dtEmpData As DataTable, ByVal strFileNm As String) As Boolean
        Try
            Dim strFilePath As String = ""
            strFilePath = txt_BrowsePath.Text.Trim & strFileNm & ".txt"

            Dim i As Integer = 0
            Dim mywriter As System.IO.StreamWriter = Nothing
            ' Passing False as the append flag makes the writer replace any existing file of that
            ' name rather than add to it.
            mywriter = New System.IO.StreamWriter(strFilePath, False)
            For Each row As DataRow In dtEmpData.Rows
                Dim objArr() = row.ItemArray
                For i = 0 To objArr.Length - 1
                    ' Each value is written with ToString. DBNull values come out as empty
                    ' strings, so a null field still keeps its place between separators.
                    mywriter.Write(objArr(i).ToString)
                    If i < objArr.Length - 1 Then
                        ' The separator goes only between fields. A row with values a, b and c
                        ' becomes "a#~#b#~#c" followed by a line break.
                        mywriter.Write("#~#")
                    End If
                Next
                mywriter.WriteLine()
            Next
            ' Closing flushes the buffered text to disk. Success is reported only after that
            ' happens.
            mywriter.Close()
            Return True
        Catch ex As Exception
            ' After the error is shown, the function reaches its end without a Return and gives
            ' the Boolean default, False.
            ShowErrorMessage(ex)
        End Try
    End Function

    Private Function EmportPfToExcel(ByVal dtEmpData As DataTable, ByVal strFileNm As String) As Boolean
        Try
            Dim strFilePath As String = ""
            strFilePath = txt_BrowsePath.Text.Trim & strFileNm & ".xlsx"

            Dim oXL As Microsoft.Office.Interop.Excel.Application
            Dim oWB As Microsoft.Office.Interop.Excel.Workbook
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

            ' A new Excel application instance is started for each export. It is quit and released
            ' at the end of the try block.
            oXL = New Microsoft.Office.Interop.Excel.ApplicationClass()
            oWB = oXL.Workbooks.Add
            oSheet = oWB.ActiveSheet

            ' Sheet 3 is deleted before sheet 2 so that index 2 still points at the intended
            ' sheet. The first sheet is left in place.
            CType(oXL.Sheets(3), Microsoft.Office.Interop.Excel.Worksheet).Delete()
            CType(oXL.Sheets(2), Microsoft.Office.Interop.Excel.Worksheet).Delete()

            Dim pdt As DataTable = dtEmpData
            Dim ColHeader As Integer = 0
            Dim RowHeader As Integer = 0
            For colFld As Integer = 1 To dtEmpData.Columns.Count
                ' Excel cells are 1-based and DataTable columns are 0-based. For example, colFld 1
                ' writes Columns(0)'s name into cell (1,1), so row 1 holds the headers.
                oXL.Cells(1, colFld) = dtEmpData.Columns(colFld - 1).ColumnName.ToString()
            Next
            For colFld As Integer = 1 To dtEmpData.Columns.Count
                ' Each header cell gets bold text, alignment, colours, wrapping and a width of 30.
                ' The width is later overridden by AutoFit.
                oXL.Cells(1, colFld).EntireRow.Font.Bold = True
                oXL.Cells(1, colFld).VerticalAlignment = 1
                oXL.Cells(1, colFld).Font.colorindex = 3
                oXL.Cells(1, colFld).Interior.ColorIndex = 36
                oXL.Cells(1, colFld).WrapText = True
                oXL.Cells(1, colFld).EntireColumn.ColumnWidth = 30
            Next
            For Each prow As DataRow In pdt.Rows
                RowHeader += 1
                ColHeader = 0
                For Each pcol As DataColumn In pdt.Columns
                    ColHeader = ColHeader + 1
                    ' Data starts below the header row. The first DataRow has RowHeader 1 and
                    ' lands in Excel row 2, and ColHeader counts the columns 1, 2, and so on
                    ' across the row.
                    oXL.Cells(RowHeader + 1, ColHeader) = prow(pcol.ColumnName)
                Next
            Next
            ' AutoFit runs after all values are written, so column widths match the longest
            ' content rather than the fixed width of 30.
            oSheet.Columns.AutoFit()

            ' Save the Workbook and quit Excel
            If System.IO.File.Exists(strFilePath) Then
                ' Any existing file at the target path is deleted first, so SaveAs writes to a
                ' path where no file exists.
                System.IO.File.Delete(strFilePath)
            End If
            oWB.SaveAs(strFilePath, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value)
            oWB.Close()
            oXL.Quit()
            ' The COM objects are released after Close and Quit, in the order sheet, workbook,
            ' application.
            releaseObject(oSheet)
            releaseObject(oWB)
            releaseObject(oXL)
            Return True
        Catch ex As Exception
            ' As with the text export, an exception gives False once the error has been shown.
            ShowErrorMessage(ex)
        End Try
    End Function

    Private Sub releaseObject(ByVal obj As Object)
        Try
            ' ReleaseComObject decrements the runtime callable wrapper's reference count for the
            ' Excel object passed in.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' The Finally block runs GC.Collect whether the release succeeded or threw, so a
            ' collection is requested after every call.
            GC.Collect()
        End Try
    End Sub

End Class
