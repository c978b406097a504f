' The form gathers the ids ticked in its selection grids, together with a branch and a date range,
' and turns them into a RowFilter over the employee table Dt_EmpList. Filter_forSearch reads each
' grid's "chk" and "id" columns into comma-ended StringBuilder fields shared across the class. It
' pads any empty list with id 0, builds one expression joined with "and", applies it to
' Dt_EmpList's default view and copies the visible rows into a new table. The event handlers do
' nothing while blnLoad is true; otherwise they commit checkbox edits and call
' Filter_EmployeeList. The shift-group handlers also narrow the shift grid to the checked groups
' through strShiftGrpID.
Partial Public Class frm_ReportCallerPT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result is assigned only in the final step, so the function returns Nothing when
    ''' Dt_EmpList has no rows or when an exception is caught and passed to ShowErrorMessage.
    ''' </summary>
    Public Function Filter_forSearch() As System.Data.DataTable
        Try
            ' The builders are class fields recreated on every call, so ids from an earlier search
            ' never pile up in the next one.
            If Dt_EmpList.Rows.Count <> 0 Then
                strDeptID = New Text.StringBuilder
                strDesigId = New Text.StringBuilder
                strGradId = New Text.StringBuilder
                strCompID = New Text.StringBuilder
                strShiftGrpID = New Text.StringBuilder
                strShiftID = New Text.StringBuilder
                strEmpGroupID = New Text.StringBuilder
                strEmpGrpID = New Text.StringBuilder
                strPayGrpID = New Text.StringBuilder
                ' A DBNull chk counts as 0 and such rows are skipped through the label; only a
                ' value equal to 1 appends the row id plus a comma, so checked ids 3 and 7 give
                ' "3,7,".
                For intRow = 0 To dgv_Company.Rows.Count - 1 Step 1
                    intrec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                    If intrec = 0 Then
                        GoTo NextCompany
                    End If
                    With dgv_Company
                        If .Item("chk", intRow).Value = 1 Then
                            strCompID.Append(.Item("id", intRow).Value & ",")
                        End If
                    End With
NextCompany:
                Next
                ' The branch is matched by its displayed name, with single quotes doubled so the
                ' name stays a valid string literal in the Select expression; with no match the id
                ' becomes 0, which later leaves out the branch clause.
                Dim drolist() As System.Data.DataRow = dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
                If drolist.Length > 0 Then
                    Me.intBranchID = drolist(0)("id")
                Else
                    Me.intBranchID = "0"
                End If

                ' Departments use the same chk/id pattern and feed the department_id clause.
                For intRow = 0 To dgv_Department.Rows.Count - 1 Step 1
                    intrec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                    If intrec = 0 Then
                        GoTo NextDepartment
                    End If
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
NextDepartment:
                Next
                ' Checked designation ids feed the designation_id clause.
                For intRow = 0 To dgv_Designation.Rows.Count - 1 Step 1
                    intrec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                    If intrec = 0 Then
                        GoTo NextDesignation
                    End If
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
NextDesignation:
                Next
                ' Checked shift-group ids feed the shift_groupid clause and are also the list the
                ' shift-group handlers use to filter the shift grid.
                For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1 Step 1
                    intrec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                    If intrec = 0 Then
                        GoTo NextShiftGroup
                    End If
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
NextShiftGroup:
                Next
                ' Checked shift ids feed the shift_id clause.
                For intRow = 0 To dgv_Shift.Rows.Count - 1 Step 1
                    intrec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                    If intrec = 0 Then
                        GoTo NextShift
                    End If
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
NextShift:
                Next
                ' Checked grade ids feed the grade_id clause.
                For intRow = 0 To dgv_Grade.Rows.Count - 1 Step 1
                    intrec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                    If intrec = 0 Then
                        GoTo NextGrade
                    End If
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
NextGrade:
                Next
                ' Unlike the grids, this takes the id of every row in Dt_EmpGroup with no checkbox
                ' test; ToString turns a DBNull id into empty text before the comma.
                For intRow = 0 To Dt_EmpGroup.Rows.Count - 1 Step 1
                    strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString + ",")
                Next
                ' Checked rows of dgv_EmpGrp supply the category_id clause, not a column named
                ' after the grid.
                For intRow = 0 To dgv_EmpGrp.Rows.Count - 1 Step 1
                    intrec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                    If intrec = 0 Then
                        GoTo NextEmpGrp
                    End If
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
NextEmpGrp:
                Next
                ' Checked pay-group ids feed the paygroup_id clause.
                For intRow = 0 To dgv_PayGrp.Rows.Count - 1 Step 1
                    intrec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                    If intrec = 0 Then
                        GoTo NextPayGrp
                    End If
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
NextPayGrp:
                Next
                ' An empty list becomes "0," so that dropping the last character leaves "0" and
                ' the clause reads "in (0)" rather than the invalid "in ()"; with nothing checked
                ' in a grid, only rows whose column holds 0 pass.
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
                If strEmpGroupID.Length = 0 Then
                    strEmpGroupID.Append(0 & ",")
                End If
                If strEmpGrpID.Length = 0 Then
                    strEmpGrpID.Append(0 & ",")
                End If
                If strPayGrpID.Length = 0 Then
                    strPayGrpID.Append(0 & ",")
                End If
                Dim DtCust As System.Data.DataTable
                Dim strCondition As String = Nothing
                ' The literal for the fixed 1900 left_date value is chosen by strDbType, compared
                ' without regard to case. ACCESS uses a #...# date literal; SQL and ORACLE compare
                ' against quoted text. All three are evaluated by the DataView RowFilter, not by a
                ' database.
                Select Case strDbType.ToUpper
                    Case "SQL"
                        ' Formatting with the invariant culture keeps "/" as the separator in
                        ' MM/dd/yyyy on any machine locale, and #...# marks a date literal in
                        ' RowFilter syntax; a row passes when left_date holds the 1900 value or is
                        ' on or after the From date.
                        strCondition = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    Case "ACCESS"
                        strCondition = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    Case "ORACLE"
                        strCondition = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                End Select
                ' Combined with the left-date condition, a row must also have joined on or before
                ' the Till date.
                Dim strjoindate As String = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)


                Dim strFilter As String
                ' A branch id above 0 adds a branch_id equality clause; a 0 from a failed lookup
                ' omits it, so rows from every branch can pass.
                If intBranchID > 0 Then
                    ' Mid(s, 1, Length - 1) strips the trailing comma from each list, for example
                    ' "3,7," becomes "3,7" and the clause reads "comp_id in (3,7)"; every clause
                    ' is joined with "and", so a row must satisfy all of them.
                    strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")  and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")  and " & strCondition.Trim & " and " & strjoindate.Trim & " "
                Else
                    ' Same expression as the branch case minus the branch_id clause.
                    strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") and " & strCondition.Trim & " and " & strjoindate.Trim & " "
                End If

                DtCust = New System.Data.DataTable
                ' Setting RowFilter on DefaultView changes what every control bound to that
                ' default view shows, not just the returned table.
                Dt_EmpList.DefaultView.RowFilter = strFilter
                ' ToTable copies the rows visible through the filter, with all columns, into a new
                ' table, so later changes to the filter do not alter the returned result.
                DtCust = Dt_EmpList.DefaultView.ToTable
                Filter_forSearch = DtCust
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Changing the branch refilters the employee list except while blnLoad marks the form as
    ''' loading.
    ''' </summary>
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad = True Then Exit Sub
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The CurrentCell type test limits refiltering to edits in checkbox cells; other cells in the
    ''' grid do not trigger it.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A checkbox cell's new value is normally committed only when the cell loses focus; committing
    ''' on the dirty-state change applies the click at once and raises CellValueChanged, whose
    ''' handler also calls Filter_EmployeeList, so one click can refilter more than once.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same commit-and-refilter pattern as the company grid, applied to departments.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Refilters after a department checkbox value is committed.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Refilters after a designation checkbox value is committed.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commits the designation click immediately so the filter reflects it without leaving the
    ''' cell.
    ''' </summary>
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Besides refiltering employees, the shift grid must follow the checked shift groups.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' This runs after Filter_EmployeeList and reads strShiftGrpID as it stands after
                ' that call. An empty list (Filter_EmployeeList left early, no employees) stands
                ' for id 0, so that stripping the trailing comma leaves a valid grp_id list.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' Only shifts whose grp_id is among the listed groups stay visible, for example
                ' "2,5," gives "grp_id in (2,5)"; dgv_Shift is then bound to that view.
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The dirty-state path repeats the CellValueChanged steps so the shift grid updates as soon as
    ''' a group is clicked.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' The shift view is filtered and rebound exactly as in the CellValueChanged
                ' handler.
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Refilters after a shift checkbox value is committed.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commits the shift click immediately so the filter reflects it at once.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Refilters after a checkbox in dgv_EmpGrp, which drives the category_id clause, is committed.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commits the dgv_EmpGrp click immediately and refilters.
    ''' </summary>
    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Refilters after a pay-group checkbox value is committed.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commits the pay-group click immediately so the employee list follows it without leaving the
    ''' cell.
    ''' </summary>
    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
