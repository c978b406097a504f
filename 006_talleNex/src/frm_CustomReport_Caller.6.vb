' Narrows the employee list on a report-selection form to the rows that match the user's choices.
' The choices are the checked company, department, designation, grade, shift group and shift rows,
' the branch picked by name, every employee group, and a date window. Filter_EmployeeList builds a
' DataView RowFilter expression from these and applies it to Dt_EmpList's default view, which
' drives the employee grid and its count label. Filter_forSearch builds the same expression but
' hands back a detached copy of the matching rows. The company grid's checkbox handlers rerun
' Filter_EmployeeList whenever a tick changes, unless blnLoad marks the form as still loading.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports BCLWorkforce
Imports CustomCombobox
Imports CustomGridView.CustomGridView

Partial Public Class frm_CustomReport_Caller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole filter from the current control state on every call rather than adjusting
    ''' the previous one. It is driven by the checkbox handlers below, and it reapplies any text
    ''' search afterwards so both filters stay in force.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Try
            ' With no employees loaded there is nothing to filter, and the view and label keep
            ' whatever they showed before.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            Dim strfilter As String
            Dim strtill As String
            Dim stremp As String

            ' These ID lists are form-level fields, and Filter_forSearch also writes them.
            ' Creating fresh builders here stops IDs from an earlier run from leaking into this
            ' filter.
            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New System.Text.StringBuilder
            strShiftID = New System.Text.StringBuilder
            strEmpGroupID = New System.Text.StringBuilder

            ' Each grid loop follows one pattern: a DBNull checkbox counts as 0 and is skipped,
            ' and only rows whose chk value equals 1 add their id followed by a comma. For
            ' example, ticking rows with ids 3 and 7 yields "3,7,".
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Company.Item("chk", intRow).Value = 1 Then
                    strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                End If
            Next
            Dim drBranch() As DataRow
            ' Looks up the branch ID by the combo's displayed name. Single quotes are doubled so a
            ' name containing an apostrophe still forms a valid Select expression.
            drBranch = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If drBranch.Length > 0 Then
                intBranchID = drBranch(0)("id")
            Else
                ' Stores 0 when no branch row matches the name, which makes the branch condition
                ' below drop out.
                intBranchID = "0"
            End If

            ' The department, designation, grade, shift group and shift grids below all use the
            ' same checked-row pattern as the company grid.
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Department.Item("chk", intRow).Value = 1 Then
                    strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Designation.Item("chk", intRow).Value = 1 Then
                    strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Grade.Item("chk", intRow).Value = 1 Then
                    strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                    strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Shift.Item("chk", intRow).Value = 1 Then
                    strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                End If
            Next

            ' Employee groups have no checkbox test: every row in Dt_EmpGroup contributes its id
            ' to the category condition.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow)("id").ToString & ",")
            Next


            ' An empty list becomes "0," so the IN clause below stays valid syntax. "in (0)" then
            ' matches only rows whose id is 0, so choosing nothing in a grid filters that
            ' dimension down rather than opening it up.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")

            ' All three branches produce a condition that accepts either the 01-01-1900 left_date
            ' value or a left_date on or after the From date. If strDatabaseType matches none of
            ' them, stremp stays Nothing and the later stremp.Trim raises an error, which reaches
            ' ShowErrorMessage.
            Select Case strDatabaseType.ToUpper
                Case "SQL"
                    ' Invariant culture with MM/dd/yyyy keeps the #...# date literal in the
                    ' month-first form that DataView expressions parse, whatever the user's
                    ' regional settings are.
                    stremp = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    stremp = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    stremp = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' Keeps only employees who joined on or before the Till date. Together with the
            ' left_date test, this keeps people employed at some point in the chosen window.
            strtill = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            ' A branch ID above 0 adds an exact branch_id condition. With 0, employees from every
            ' branch pass.
            If Me.intBranchID > 0 Then
                ' Mid with length minus one removes the trailing comma, so "3,7," becomes "3,7"
                ' and the clause reads "comp_id in (3,7)". The "0," fallback guarantees the length
                ' is at least 2 here.
                strfilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and " & _
                          "branch_id =" & intBranchID.ToString & " and " & _
                          "department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and " & _
                          "designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and " & _
                          "grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and " & _
                          "shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and " & _
                          "shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and " & _
                          "category_id in (" & Mid(strEmpGroupID.ToString, 1, strEmpGroupID.Length - 1) & ") " & _
                          " and " & stremp.Trim & " and " & strtill.Trim & " "
            Else
                strfilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & _
                           " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and " & _
                           "designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and " & _
                           "grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and " & _
                           "shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and " & _
                           "shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and " & _
                           "category_id in (" & Mid(strEmpGroupID.ToString, 1, strEmpGroupID.Length - 1) & ") " & _
                           " and " & stremp.Trim & " and " & strtill.Trim & " "
            End If

            ' Setting RowFilter on the default view updates every control bound to it, and the
            ' count is read after the filter is applied.
            Dt_EmpList.DefaultView.RowFilter = strfilter
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            lblNoOfEmp.Refresh()
            ' The grid is rebound to the same view each time, so it always shows the rows the new
            ' filter leaves.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            ' The text search is replayed after rebinding. Without this, changing a checkbox would
            ' quietly undo a search the user had typed.
            If txt_Search.Text.Trim.Length > 0 Then
                txt_Search_TextChanged(txt_Search, New System.EventArgs())
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds exactly the same filter expression as Filter_EmployeeList but returns the matching
    ''' rows as a new DataTable. It also leaves that filter set on Dt_EmpList.DefaultView, so
    ''' anything bound to that view changes too.
    ''' </summary>
    Function Filter_forSearch() As DataTable
        Try
            ' Exit Function here leaves the return value as Nothing, so callers get Nothing when
            ' no employees are loaded. They get Nothing as well after an error has been shown.
            If Dt_EmpList.Rows.Count = 0 Then Exit Function
            Dim strfilter As String
            Dim strtill As String
            Dim stremp As String

            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New System.Text.StringBuilder
            strShiftID = New System.Text.StringBuilder
            strEmpGroupID = New System.Text.StringBuilder

            ' The grid loops, branch lookup, zero fallbacks and date conditions below are the same
            ' steps as in Filter_EmployeeList, and changes to one copy need the same change in the
            ' other to keep the two results in step.
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Company.Item("chk", intRow).Value = 1 Then
                    strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                End If
            Next

            Dim drBranch() As DataRow
            drBranch = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If drBranch.Length > 0 Then
                intBranchID = drBranch(0)("id")
            Else
                intBranchID = "0"
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Department.Item("chk", intRow).Value = 1 Then
                    strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Designation.Item("chk", intRow).Value = 1 Then
                    strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Grade.Item("chk", intRow).Value = 1 Then
                    strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                    strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Shift.Item("chk", intRow).Value = 1 Then
                    strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow)("id").ToString & ",")
            Next


            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")

            Select Case strDatabaseType.ToUpper
                Case "SQL"
                    stremp = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    stremp = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    stremp = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            strtill = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            If intBranchID > 0 Then
                strfilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and " & _
                         "branch_id =" & intBranchID.ToString & " and " & _
                         "department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and " & _
                         "designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and " & _
                         "grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and " & _
                         "shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and " & _
                         "shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and " & _
                         "category_id in (" & Mid(strEmpGroupID.ToString, 1, strEmpGroupID.Length - 1) & ") " & _
                         " and " & stremp.Trim & " and " & strtill.Trim & " "
            Else
                strfilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & _
                           " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and " & _
                           "designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and " & _
                           "grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and " & _
                           "shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and " & _
                           "shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and " & _
                           "category_id in (" & Mid(strEmpGroupID.ToString, 1, strEmpGroupID.Length - 1) & ") " & _
                           " and " & stremp.Trim & " and " & strtill.Trim & " "
            End If
            Dim tblEmpList As New DataTable
            ' The filter must be set before ToTable, because ToTable copies only the rows and
            ' order the view currently exposes.
            Dt_EmpList.DefaultView.RowFilter = strfilter
            tblEmpList = Dt_EmpList.DefaultView.ToTable
            ' Assigning to the function name sets the return value. The copy is independent of
            ' Dt_EmpList, so later filter changes do not alter it.
            Filter_forSearch = tblEmpList
        Catch ex As Exception
            ' Errors are reported to the user and not rethrown, so the caller receives Nothing
            ' instead of an exception.
            ShowErrorMessage(ex)
        End Try


    End Function

    ''' <summary>
    ''' Runs after a company checkbox value has been committed, so the filter is rebuilt with the
    ''' new tick state.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged

        Try
            ' blnLoad suppresses refiltering while the grid is being filled, when cell values
            ' change without any user action.
            If blnLoad = True Then Exit Sub
            Dim chkcell As DataGridViewCheckBoxCell = TryCast(dgv_Company.CurrentCell, DataGridViewCheckBoxCell)
            ' Edits to any column other than the checkbox do not trigger a refilter.
            If chkcell Is Nothing Then
            Else
                ' Commits the pending edit so that the chk value read by Filter_EmployeeList
                ' already holds the new state.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox cell stays dirty until it loses focus, so without this handler a tick would not
    ''' take effect until the user moved away.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            Dim chkcell As DataGridViewCheckBoxCell = TryCast(dgv_Company.CurrentCell, DataGridViewCheckBoxCell)
            If chkcell Is Nothing Then
            Else
                ' Committing here makes the tick take effect at once and raises CellValueChanged.
                ' As a result, one click can reach Filter_EmployeeList through both handlers.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
