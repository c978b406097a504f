' Narrows an employee table to the rows matching the companies, departments, designations, grades,
' shift groups, shifts, categories and pay groups ticked in checkbox grids, plus the chosen branch
' and a From–Till date range. Filter_forSearch walks each grid, gathers the ticked ids into comma
' lists kept in form-level StringBuilder fields, and turns them into a DataView row filter whose
' rows it returns as a new table. The checkbox handlers commit the pending edit and call
' Filter_EmployeeList on every tick change; the shift-group ones then reuse strShiftGrpID to limit
' the shift grid to the ticked groups. The checkbox and CellEnter handlers return at once while
' blnLoad is True. The search boxes pass their grid, table and the column name held in strFieldNm
' to Search_Master_TextChanged.
Imports syBase.Base
Imports syBase
Imports System.Text

Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

#Region "Variable Decleration"

    ''' <summary>
    ''' Returns the Dt_EmpList rows that pass every selection on the form. It returns Nothing when
    ''' Dt_EmpList has no rows or when any step throws, since the error is only shown and no value
    ''' is assigned, so callers must allow for Nothing.
    ''' </summary>
    Public Function Filter_forSearch() As DataTable
        Try
            If Dt_EmpList.Rows.Count = 0 Then
                Exit Function
            End If
            ' Every list is rebuilt from scratch on each call. These are form fields rather than
            ' locals, so their contents stay readable by other handlers after the call, as the
            ' shift-group handlers rely on.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strEmpGroupID = New StringBuilder
            strPayGrpID = New StringBuilder
            strEmpGrpID = New StringBuilder
            ' The same pattern repeats for each grid. A DBNull "chk" cell counts as 0, and only
            ' rows whose "chk" value equals 1 add their "id" plus a trailing comma. For example,
            ' ticked ids 3 and 7 give "3,7,".
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            Dim dr() As DataRow
            ' Single quotes in the branch name are doubled so that a name containing an apostrophe
            ' still forms a valid Select expression. Only the first matching row's id is used.
            dr = Dt_Branch.Select("name='" + Me.ddl_Branch.Text.Trim().Replace("'", "''") + "'")
            If dr.Length > 0 Then
                intBranchID = dr(0)("id")

            Else
                ' With no matching branch, intBranchID is 0, and the branch_id condition is left
                ' out of the filter further down, so every branch passes.
                intBranchID = "0"

            End If
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            'version 2.0.6 (16.07.2013)
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                ' Unlike the grid loops, this takes every row of Dt_EmpGroup, ticked or not.
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow)("id").ToString & ",")
            Next

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' An empty list becomes "0,", so the trimmed text is "0" and the IN clause stays valid
            ' while matching only id 0. This also makes the later Length - 1 trim safe, because no
            ' list is empty by then.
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

            'version 2.0.6 (16.07.2013)
            If strEmpGroupID.Length = 0 Then
                strEmpGroupID.Append(0 & ",")
            End If

            If strEmpGrpID.Length = 0 Then
                strEmpGrpID.Append(0 & ",")
            End If
            If strPayGrpID.Length = 0 Then
                strPayGrpID.Append(0 & ",")
            End If
            Dim leftdate As String
            ' The date is formatted with InvariantCulture as MM/dd/yyyy inside # marks, which is
            ' the date literal form a DataView filter expression reads regardless of the machine's
            ' regional settings. The left-date test keeps employees whose left_date holds the
            ' fixed 01-01-1900 value, or who left on or after the From date.
            Select Case strDbType.ToUpper
                Case "SQL"
                    leftdate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    leftdate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    leftdate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select
            Dim joindate As String
            ' Keeps only employees who joined on or before the Till date. Together with the
            ' left-date test, this selects people employed at some point within the range.
            joindate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            Dim strFilter As String
            ' Both branches produce the same filter, except that branch_id is added only when a
            ' real branch was found.
            If intBranchID > 0 Then
                ' Mid with length Length - 1 drops the trailing comma from each list. "3,7,"
                ' becomes "3,7" and yields comp_id in (3,7). The conditions are joined with "and",
                ' so a row must match every list at once.
                strFilter = "comp_id in (" & Mid(strCompID.ToString(), 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString() & " and department_id in (" & Mid(strDeptID.ToString(), 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString(), 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString(), 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString(), 1, strShiftID.Length - 1) & ")  and category_id in (" & Mid(strEmpGrpID.ToString(), 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString(), 1, strPayGrpID.Length - 1) & ")  and " & leftdate.Trim() & " and " & joindate.Trim() & " "
            Else
                strFilter = "comp_id in (" & Mid(strCompID.ToString(), 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString(), 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString(), 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString(), 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString(), 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString(), 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString(), 1, strPayGrpID.Length - 1) & ")  and " & leftdate.Trim() & " and " & joindate.Trim() & " "
            End If

            Dim dt As New DataTable
            ' The filter is set on the table's shared DefaultView, so it stays in effect on that
            ' view after this method returns. ToTable then copies the visible rows into a separate
            ' table for the caller.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            dt = Dt_EmpList.DefaultView.ToTable
            Filter_forSearch = dt
        Catch ex As Exception
            ' Any failure, such as a column named in the filter being absent from Dt_EmpList, ends
            ' up here and leaves the function result as Nothing.
            ShowErrorMessage(ex)
        End Try
    End Function

#End Region

#Region "Company, Department, Designation, Grade, Shift Group, Shift Selection"

    ''' <summary>
    ''' Runs when a company cell's value has been committed. The checkbox test keeps edits in other
    ''' columns from re-running the filter.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                ' CommitEdit pushes the ticked state into the cell's value right away. Without it,
                ' the change would only count once the cell loses focus, and Filter_EmployeeList
                ' would read the previous state.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox click marks the cell dirty before the value is stored. Committing here makes the
    ''' new tick visible to the filter at once rather than when the user leaves the cell. The
    ''' department, designation, grade, shift-group and shift grids repeat this same pair of
    ''' handlers.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' Mid with Length - 1 requires strShiftGrpID to be non-empty here. It is empty
                ' when Filter_EmployeeList left early (no employees), and then stands for id 0.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' Filter_EmployeeList must run first so that strShiftGrpID holds the groups just
                ' ticked. The shift master is then limited to shifts in those groups, and
                ' dgv_Shift is rebound to that view.
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' This repeats the CellValueChanged logic so that the shift list follows the group
                ' tick as soon as the checkbox is clicked.
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Clears only txt_Search, and leaves the company and department search boxes untouched.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub
#End Region

#Region "Search Company, Search Department"

    Private Sub txt_SearchComp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' The company box searches the company grid's current column.
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records which company column the user is in. That column name, stored in strFieldNm, is what
    ''' both search boxes pass as the field to search. The search label is updated to show that
    ''' column's header.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' strFieldNm is a single form field. The department search box also reads it, so it
            ' holds whichever column was last set, and this handler sets it from the company grid.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Typing while the company grid has focus is passed on to Data_Grid_KeyPress together with
    ''' txt_SearchComp.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ' Searches the department grid's current column.
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
