' Narrows an employee list to the rows that match the ticked items in the company, branch,
' department, designation, grade, shift group and shift grids, plus a chosen working or left
' status. The select-all boxes write 1 or 0 into every row's chk cell and then rerun the filter.
' Checkbox edits in the company, branch and department grids are committed at once and rerun it
' too. Filter_EmployeeList puts the ticked IDs into shared StringBuilder fields and applies one
' RowFilter to both Dt_EmpList and Dt_EmpListGrp. It then binds the results, updates the employee
' counts and saves the filtered rows in Dt_SearchEmpList and Dt_SearchGrpEmployee. Every handler
' returns at once while blnLoad is True, so filling the grids during loading does not start
' filtering.
Imports System.Text
Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

    'Filteration of Employee Details

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            ' While the form is still loading, ticking this box neither marks the rows nor
            ' refilters.
            If blnLoad = True Then Exit Sub
            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    ' Filter_EmployeeList counts a row as selected only when its chk value is
                    ' exactly 1, so this marks every department.
                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next

            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' Rebuilds both employee grids from the new department selection.
            Filter_EmployeeList()
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' This is the same select-all pattern as the department box, applied to the
            ' designation grid.
            If chk_AllDesig.Checked = True Then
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

            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' This is the same select-all pattern, applied to the grade grid.
            If chk_AllGrade.Checked = True Then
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

            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' This is the same select-all pattern, applied to the shift group grid.
            If chk_AllShiftGroup.Checked = True Then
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

            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' This is the same select-all pattern, applied to the shift grid.
            If chk_AllShift.Checked = True Then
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

            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This box ticks or clears the employee rows themselves and does not call Filter_EmployeeList.
    ''' Errors go to ShowErrorMessage here instead of MsgBox.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            Dim i As Integer
            Dim j As Integer
            If blnLoad = True Then Exit Sub
            If chk_AllEmp.Checked = True Then
                For i = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", i).Value = 1
                Next
            Else
                For j = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", j).Value = 0
                Next
            End If
            ' Repaints the grid so the changed check marks are drawn.
            dgv_EmpList.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Filter_EmployeeList()
        Try
            Dim Dt As DataTable
            Dim strStatus As String
            Dim SepVar As String

            Dim JoiningDate As String
            ' With no master rows there is nothing to filter, so the grids and count labels keep
            ' their previous contents.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub


            ' These are shared fields, so they are replaced on every run. Otherwise IDs from an
            ' earlier selection would pile up in the lists.
            strBranchID = New System.Text.StringBuilder
            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New System.Text.StringBuilder
            strShiftID = New System.Text.StringBuilder
            strEmpGroupID = New System.Text.StringBuilder

            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull chk cell counts as 0, meaning unticked. Only a value of exactly 1
                ' appends the row's id. For example, a ticked row with id 7 appends "7,".
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> False Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Branch.Item("chk", intRow).Value) = True, 0, dgv_Branch.Item("chk", intRow).Value)
                If intRec <> False Then
                    If dgv_Branch.Item("chk", intRow).Value = 1 Then
                        strBranchID.Append(dgv_Branch.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> False Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> False Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> False Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> False Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> False Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Category IDs come from every row of Dt_EmpGroup, not from ticked grid rows. The
            ' category condition therefore admits all of that table's ids.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1

                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow)("id").ToString & ",")

            Next


            ' An empty selection becomes "0," so that the IN list below still has a value. For
            ' example, with no department ticked the filter becomes department_id in (0), which
            ' shows only rows whose department_id is 0.
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",")
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")


            ' The date 01/01/1900 marks an employee who has not left. For Access databases it is
            ' rebuilt with the system date separator; with "-" it becomes "01-01-1900".
            JoiningDate = "01/01/1900"
            If strDatabaseType.ToUpper = "ACCESS" Then

                SepVar = ModGeneral.GetDateSeparator
                JoiningDate = "01" & SepVar & "01" & SepVar & "1900"
            End If

            ' WORKING keeps rows whose Left Date equals the marker date. LEFT keeps rows whose
            ' Left Date differs from it. Any other status text adds no status condition.
            If ddl_EmpStatus.Text.Trim.ToUpper = "WORKING" Then
                strStatus = " and ([Left Date]='" & JoiningDate & "')"
            ElseIf ddl_EmpStatus.Text.Trim.ToUpper = "LEFT" Then
                strStatus = " and( [Left Date]<>'" & JoiningDate & "')"
            Else
                strStatus = ""
            End If
            ' Mid(s, 1, Length - 1) drops the trailing comma, so "3,5," becomes "3,5". All eight
            ' IN lists are joined with AND, so an employee must match a ticked value in every
            ' grid.
            Dt_EmpList.DefaultView.RowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGroupID.ToString, 1, strEmpGroupID.Length - 1) & ") " & strStatus & " "
            ' ToTable copies the rows that pass the filter into a new table, and that copy is what
            ' gets bound and stored in Dt_SearchEmpList.
            Dt = Dt_EmpList.DefaultView.ToTable()
            dgv_EmpList.DataSource = Dt
            lblNoOfEmp.Text = "No of Employees :  " & dgv_EmpList.RowCount

            Dt_SearchEmpList = Dt


            ' The grouped table gets the very same filter expression, so both grids are narrowed
            ' by identical criteria.
            Dt_EmpListGrp.DefaultView.RowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGroupID.ToString, 1, strEmpGroupID.Length - 1) & ") " & strStatus & " "

            ' This grid is bound to the live DefaultView, unlike the first grid. Only
            ' Dt_SearchGrpEmployee receives a ToTable copy.
            dgv_EmpListGroup.DataSource = Dt_EmpListGrp.DefaultView
            lblNoOfEmp_Group.Text = "No of Employees :  " & dgv_EmpListGroup.RowCount
            Dt_SearchGrpEmployee = Dt_EmpListGrp.DefaultView.ToTable

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Only edits to checkbox cells trigger filtering; edits to other kinds of cells are
            ' ignored.
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Commits the pending checkbox value so that Filter_EmployeeList reads the new
                ' state rather than the value from before the click.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same body as the company CellValueChanged handler. Handling the dirty state lets a click be
    ''' committed and filtered at once, without waiting for the cell to lose focus.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Branch_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Committing the edit here raises CellValueChanged, so a single click can run the filter from
    ''' both branch handlers.
    ''' </summary>
    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Department checkbox edits are committed when the cell becomes dirty, the same way as for
    ''' branch.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Refilters when a department checkbox value has changed, using the same checkbox-only check
    ''' as the other grids.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub

End Class
