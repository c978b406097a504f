' Keeps the employee grid in step with the tick boxes of six selection grids (company, department,
' designation, grade, shift group and shift) and with the branch name shown in ddl_Branch. Each
' checkbox handler commits the pending edit and then calls Filter_EmployeeList. That method
' rebuilds comma-separated id lists in shared StringBuilder fields, turns them into a RowFilter on
' Dt_EmpList's default view and copies the same expression into strFilter. The shift-group
' handlers then reuse the freshly built strShiftGrpID to narrow the shift grid, so they depend on
' that call coming first. The checkbox and CellEnter handlers do nothing while blnLoad is set, and
' the company and branch grids also drive their own search boxes.
Imports System.Text
Partial Public Class frmReportGroupApplied
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the employee view from scratch on every call by reading the current ticks in all
    ''' six grids, so no earlier selection carries over.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Try
            ' With no employee rows there is nothing to filter, so the method leaves the builders,
            ' strFilter and the grid binding exactly as the previous call left them.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            Dim dr_EmpList() As DataRow
            ' New builders on each call keep ids from an earlier run from piling up; other
            ' handlers read these shared fields afterwards.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strSelectedEmp = New StringBuilder
            ' The same scan repeats for every grid below: it walks each row, reads the "chk" cell
            ' and appends the row's "id" plus a trailing comma.
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' An unset checkbox cell holds DBNull, which is read as 0 so the row is skipped
                ' rather than failing the comparison.
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                ' Only a value equal to 1 counts as ticked; any other non-zero value is passed
                ' over.
                If dgv_Company.Item("chk", intRow).Value = 1 Then
                    strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                End If
            Next
            ' Finds the branch by the trimmed combo text, doubling single quotes so the Select
            ' expression stays valid; a name O'Neil becomes name='O''Neil'.
            dr_EmpList = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr_EmpList.Length > 0 Then
                intBranchID = dr_EmpList(0).Item("id")
            Else
                ' With no matching branch name the id becomes 0, and the branch clause is left out
                ' of the filter further down.
                intBranchID = 0.ToString
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Department.Item("chk", intRow).Value = 1 Then
                    strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Designation.Item("chk", intRow).Value = 1 Then
                    strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Grade.Item("chk", intRow).Value = 1 Then
                    strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                End If
            Next

            ' The shift-group list built here is read again by the shift-group handlers to filter
            ' the shift grid.
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                    strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Shift.Item("chk", intRow).Value = 1 Then
                    strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                End If
            Next

            ' A category with nothing ticked gets the placeholder 0, so the list inside IN () is
            ' never empty and the expression stays well-formed; that clause then only matches rows
            ' whose id is 0.
            If strDeptID.Length = 0 Then strDeptID.Append(0.ToString & ",")
            If strCompID.Length = 0 Then strCompID.Append(0.ToString & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0.ToString & ",")
            If strGradId.Length = 0 Then strGradId.Append(0.ToString & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0.ToString & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0.ToString & ",")

            ' The branch clause is added only for a found branch with a positive id, so an
            ' unmatched name leaves branch unrestricted.
            If intBranchID > 0 Then
                ' Mid(…, 1, Length - 1) drops the trailing comma: ticked company ids 3 and 7 give
                ' "3,7," and so "comp_id in (3,7)".
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, (strCompID.Length) - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, (strDeptID.Length) - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, (strDesigId.Length) - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, (strGradId.Length) - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, (strShiftGrpID.Length) - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, (strShiftID.Length) - 1) & ") "
                ' The identical expression is applied as the view's RowFilter, so strFilter always
                ' mirrors what the grid shows.
                Dt_EmpList.DefaultView.RowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, (strCompID.Length) - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, (strDeptID.Length) - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, (strDesigId.Length) - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, (strGradId.Length) - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, (strShiftGrpID.Length) - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, (strShiftID.Length) - 1) & ") "
            Else
                ' Same clauses as above minus branch_id; strFilter is again kept equal to the
                ' applied RowFilter.
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, (strCompID.Length) - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, (strDeptID.Length) - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, (strDesigId.Length) - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, (strGradId.Length) - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, (strShiftGrpID.Length) - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, (strShiftID.Length) - 1) & ") "
                Dt_EmpList.DefaultView.RowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, (strCompID.Length) - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, (strDeptID.Length) - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, (strDesigId.Length) - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, (strGradId.Length) - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, (strShiftGrpID.Length) - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, (strShiftID.Length) - 1) & ") "
            End If

            ' Rebinding to the filtered default view makes the employee grid show only the rows
            ' that pass every clause.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Company_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            ' While blnLoad is set, the grids are being filled, and reacting to those value
            ' changes would filter half-loaded selections.
            If blnLoad Then Exit Sub
            ' Only checkbox cells affect the filter; edits in any other column are ignored.
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A DataGridView checkbox change stays pending until the cell loses focus, so this handler
    ''' commits it at the first click.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Committing here raises CellValueChanged, whose handler above runs the filter
                ' again for the same click.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Filter_EmployeeList takes the branch from ddl_Branch's text, not from ticks in this
            ' grid, so a tick here only triggers a refresh.
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            ' Same commit-then-filter step as the company grid; the branch used still comes from
            ' ddl_Branch.
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            ' Commits the department tick at once so the department id list reflects it.
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Reruns the filter once the department value is committed.
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Applies a designation tick to the employee filter straight away.
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            ' Commits the designation tick on the first click so the filter sees it.
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Grade_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Re-filters employees after a grade tick changes.
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            ' Same load guard as the other grids.
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Commit, then filter, then rebuild the shift list; the order matters because
                ' strShiftGrpID is only refreshed by Filter_EmployeeList.
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
                ' Covers an empty builder, since RowFilter needs a non-empty IN list; when
                ' Filter_EmployeeList exited early on an empty employee table, the builder still
                ' holds the previous call's ids.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' Restricts the shift master view to shifts whose grp_id is among the ticked
                ' groups; with no group ticked it becomes "grp_id in (0)".
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, (strShiftGrpID.Length) - 1) & ")"
                ' Rebinding swaps the shift grid's rows, so shift ticks shown before this point
                ' are replaced by the rows of the filtered view.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Same sequence as the CellValueChanged handler, run on the first click so the
                ' shift list narrows at once.
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, (strShiftGrpID.Length) - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Shift ticks feed the shift_id clause of the employee filter.
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Commits the shift tick immediately so shift_id filtering follows the click.
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        ' Empties txt_Search only; the company and branch search boxes keep their text.
        Me.txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Runs on every keystroke in the company search box and passes the source table, grid,
    ''' remembered column name, box and result table to the shared search routine.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' Searches Dt_Company on the company grid's current column.
            Call Search_Master_TextChanged(Dt_Company, Me.dgv_Company, strFieldNm, Me.txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tracks which company-grid column the user is on, so that the label names the column being
    ''' searched.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            ' The label shows the column's header text, while strFieldNm stores the column's
            ' internal name.
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each key typed while the company grid has focus is passed with txt_SearchComp to
    ''' Data_Grid_KeyPress.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Call Data_Grid_KeyPress(Me.txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same search wiring as the company box, using the branch tables and grid.
    ''' </summary>
    Private Sub txt_SearchBranch_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            ' Searches Dt_Branch on the branch grid's current column.
            Call Search_Master_TextChanged(Dt_Branch, Me.dgv_Branch, strFieldNm, Me.txt_SearchBranch, Dt_SearchBranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' strFieldNm is a single field shared with the company grid, so entering a cell here
    ''' overwrites the company grid's choice.
    ''' </summary>
    Private Sub dgv_Branch_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Stores the column's internal name for searching; the label below shows its header
            ' text instead.
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Keys typed in the branch grid are passed with txt_SearchBranch to the shared key handler.
    ''' </summary>
    Private Sub dgv_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            Call Data_Grid_KeyPress(Me.txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
