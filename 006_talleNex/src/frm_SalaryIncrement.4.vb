' The form narrows a loaded employee table to the rows that match the IDs ticked in nine master
' grids (company, branch, department, designation, shift group, shift, grade, employee group and
' pay group) and two date bounds, then shows the filtered view and its row count. Eight of those
' grids also have a search box wired the same way. CellEnter stores the entered column's name in
' the shared strFieldNm and, for most grids, relabels the search caption. KeyPress hands the typed
' character and the grid's search box to Data_Grid_KeyPress, and TextChanged passes the master
' table, grid, column name, box and search table to Search_Master_TextChanged. The blnLoad flag
' suppresses filtering and column tracking while it is True, and each handler routes exceptions to
' ShowErrorMessage.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Text
Imports BasicFrameWork
Partial Public Class frm_SalaryIncrement
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a DataView RowFilter from the checked master rows and the two date pickers, applies
    ''' it to Dt_EmpList, and rebinds dgv_EmpList to the filtered view.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        ' Skipped while blnLoad is True, so the filter is not rebuilt against grids that are still
        ' being filled.
        If blnLoad = True Then
            Exit Sub
        End If
        Try
            Dim strStrCond As String
            Dim dterestr As String
            Dim lefteestr As String
            ' With no employees loaded there is nothing to filter, and the label and grid keep
            ' their previous contents.
            If Dt_EmpList.Rows.Count = 0 Then
                Exit Sub
            End If

            ' These builders are form-level fields, so they are recreated on every call; reusing
            ' them would carry IDs over from the previous filter.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strEmpGrpID = New StringBuilder
            strPayGrpID = New StringBuilder
            strBranchID = New StringBuilder

            ' A row is selected only when its "chk" cell is non-null and equals 1; a DBNull cell
            ' becomes 0 and is skipped. For example, checked company IDs 3 and 7 leave strCompID
            ' holding "3,7,".
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Same selection rule as the company grid, collecting branch IDs.
            For intRow = 0 To dgv_Branch.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Branch.Item("chk", intRow).Value), 0, dgv_Branch.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Branch.Item("chk", intRow).Value = 1 Then
                        strBranchID.Append(dgv_Branch.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Same rule for department IDs.
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Same rule for designation IDs.
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Same rule for shift group IDs.
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Same rule for shift IDs.
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Grade IDs are collected here even though this grid has no search handlers among
            ' these members.
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Employee group IDs feed the category_id condition, not a column named after the
            ' group.
            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Same rule for pay group IDs.
            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' A grid with nothing checked gets "0," so its IN list becomes "in (0)" rather than
            ' the invalid "in ()". That condition then matches only rows whose ID is 0, so an
            ' unticked grid normally removes every employee instead of lifting the restriction.
            If strDeptID.Length = 0 Then
                strDeptID.Append(0 & ",")
            End If
            If strCompID.Length = 0 Then
                strCompID.Append(0 & ",")
            End If
            If strDesigId.Length = 0 Then
                strDesigId.Append(0 & ",")
            End If
            If strGradId.Length = 0 Then
                strGradId.Append(0 & ",")
            End If
            If strShiftGrpID.Length = 0 Then
                strShiftGrpID.Append(0 & ",")
            End If
            If strShiftID.Length = 0 Then
                strShiftID.Append(0 & ",")
            End If
            If strEmpGrpID.Length = 0 Then
                strEmpGrpID.Append(0 & ",")
            End If
            If strPayGrpID.Length = 0 Then
                strPayGrpID.Append(0 & ",")
            End If
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If

            ' Keeps an employee whose left_date equals the fixed 1900 value or falls on or after
            ' the application-month picker's date. The invariant culture and MM/dd/yyyy inside #
            ' delimiters give the date literal form that DataColumn expressions parse, whatever
            ' the machine's regional settings.
            lefteestr = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_Appl_Month.Value)
            ' Keeps only employees who joined on or before the paid-month picker's date, formatted
            ' the same way as the leave condition.
            dterestr = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Paid_Month.Value)

            ' Mid(s, 1, Length - 1) drops the trailing comma from each list, so "3,7," becomes
            ' "comp_id in (3,7)". All nine IN conditions and both date conditions are joined with
            ' AND, so a row must pass every one of them.
            strStrCond = "comp_id in (" & Mid(strCompID.ToString(), 1, strCompID.Length - 1) & ")  and branch_id in (" & Mid(strBranchID.ToString(), 1, strBranchID.Length - 1) & ")" &
                         " and department_id in (" & Mid(strDeptID.ToString(), 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString(), 1, strDesigId.Length - 1) & ")" &
                         " and shift_groupid in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString(), 1, strShiftID.Length - 1) & ")" &
                         " and grade_id in (" & Mid(strGradId.ToString(), 1, strGradId.Length - 1) & ")  and category_id in (" & Mid(strEmpGrpID.ToString(), 1, strEmpGrpID.Length - 1) & ")" &
                         " and paygroup_id in (" & Mid(strPayGrpID.ToString(), 1, strPayGrpID.Length - 1) & ") and " & lefteestr.Trim & " and " & dterestr.Trim & " "

            ' Setting RowFilter re-evaluates the view at once; a malformed expression throws here
            ' and is reported by the Catch below.
            Dt_EmpList.DefaultView.RowFilter = strStrCond
            ' DefaultView.Count reflects the filtered rows, not the full table.
            lbl_No_of_Emp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            ' Binding to the view rather than the table makes the grid show only the filtered
            ' rows.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView

        Catch ex As Exception
            ' Errors are displayed rather than rethrown, so the grid and label keep whatever state
            ' they had before the failure.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This search uses the company grid's current column against Dt_company, with
    ''' Dt_SearchCompany as the last argument.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchComp.TextChanged
        ' strFieldNm is one field shared by every grid, so the column searched is whichever column
        ' a CellEnter handler set most recently, possibly in another grid.
        Try
            Search_Master_TextChanged(Dt_company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the entered column as the search field and shows its header text in the caption, for
    ''' example "Search Name".
    ''' </summary>
    Private Sub dgv_Company_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            ' During loading, cell focus changes must not overwrite strFieldNm or the caption.
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Typing in the company grid passes the key character to Data_Grid_KeyPress together with this
    ''' grid's search box.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Branch search uses dt_Branch and Dt_SearchBranch with the shared strFieldNm.
    ''' </summary>
    Private Sub txt_SearchBranch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            Search_Master_TextChanged(dt_Branch, dgv_Branch, strFieldNm, txt_SearchBranch, Dt_SearchBranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared search column and the branch caption from the entered cell's column.
    ''' </summary>
    Private Sub dgv_Branch_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the typed character on with the branch search box.
    ''' </summary>
    Private Sub dgv_Branch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Department search uses dt_department and Dt_SearchDepartment with the shared strFieldNm.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            Search_Master_TextChanged(dt_department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared search column and the department caption from the entered cell's column.
    ''' </summary>
    Private Sub dgv_Department_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the typed character on with the department search box.
    ''' </summary>
    Private Sub dgv_Department_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Designation search uses Dt_Designation and Dt_SearchDesignation with the shared strFieldNm.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared search column and the designation caption from the entered cell's column.
    ''' </summary>
    Private Sub dgv_Designation_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the typed character on with the designation search box.
    ''' </summary>
    Private Sub dgv_Designation_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shift group search uses Dt_ShiftGroup and Dt_SearchShiftGroup with the shared strFieldNm.
    ''' </summary>
    Private Sub txt_SearchShiftGroup_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike most grids, this handler updates only strFieldNm and leaves the search caption
    ''' unchanged.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the typed character on with the shift group search box.
    ''' </summary>
    Private Sub dgv_ShiftGroup_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shift search uses Dt_ShiftMst and Dt_SearchShiftMst with the shared strFieldNm.
    ''' </summary>
    Private Sub txt_SearchShift_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Like the shift group grid, this sets only strFieldNm and updates no caption.
    ''' </summary>
    Private Sub dgv_Shift_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the typed character on with the shift search box.
    ''' </summary>
    Private Sub dgv_Shift_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Employee group search uses Dt_EmpGrp and Dt_SearchEmpGrp with the shared strFieldNm.
    ''' </summary>
    Private Sub txt_SearchEmpGrp_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared search column and the employee group caption from the entered cell's column.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the typed character on with the employee group search box.
    ''' </summary>
    Private Sub dgv_EmpGrp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pay group search uses Dt_PayGrp and Dt_SearchPayGrp with the shared strFieldNm.
    ''' </summary>
    Private Sub txt_SearchPayGrp_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared search column and the pay group caption from the entered cell's column.
    ''' </summary>
    Private Sub dgv_PayGrp_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the typed character on with the pay group search box.
    ''' </summary>
    Private Sub dgv_PayGrp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
