' Filters an in-memory employee list by the rows ticked in several selection grids, the branch
' combo box and two date pickers, and refreshes the list whenever a checkbox changes.
' Filter_forSearch turns the ticked rows of each grid into comma-separated ID lists held in
' form-level StringBuilders. It combines them with date conditions worded for the current database
' type into a DataView RowFilter, and returns a copy of the matching rows. The grid handlers
' ignore changes while blnLoad is set, commit checkbox edits at once and call Filter_EmployeeList.
' The shift-group handlers also narrow the shift grid using the shift-group list last built.
Imports System.Data.OleDb
Imports System.Text

Partial Public Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

#Region "Declaration"



#End Region

#Region "Function"
    ''' <summary>
    ''' Returns a new table of the Dt_EmpList rows that pass the current selections. It returns
    ''' Nothing when Dt_EmpList has no rows, or when an exception is caught and shown.
    ''' </summary>
    Public Function Filter_forSearch() As DataTable
        Try

            If Dt_EmpList.Rows.Count = 0 Then Exit Function
            ' These builders are form-level fields, reset on each call, so the lists from the last
            ' run stay readable afterwards; the shift-group handlers read strShiftGrpID this way.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strCompID = New StringBuilder
            strEmpGroupID = New StringBuilder
            Dim strLeft, strValidity, strFiter_Employee As String
            Dim strDate As Date
            strEmpGrpID = New StringBuilder
            strPayGrpID = New StringBuilder
            ' A grid row is selected only when its chk value is 1; unticked or never-touched rows
            ' add nothing.
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A chk cell that was never set holds DBNull, which is read as 0 so the AndAlso
                ' test below can short-circuit instead of converting DBNull.
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intRec AndAlso dgv_Company.Item("chk", intRow).Value = 1 Then
                    ' Each ID is followed by a comma, so ticking IDs 3 and 7 gives "3,7,"; the
                    ' trailing comma is stripped when the filter is assembled.
                    strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                End If
            Next
            ' Finds the branch by its exact displayed name; single quotes are doubled so a name
            ' containing an apostrophe does not break the Select expression.
            Dim dt() As DataRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dt.Length > 0 Then
                intBranchID = dt(0).Item("id")
            Else
                ' With no matching branch the ID becomes 0, which makes the filter below leave out
                ' the branch condition and include every branch.
                intBranchID = "0"
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If intRec AndAlso dgv_Department.Item("chk", intRow).Value = 1 Then
                    strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec AndAlso dgv_Designation.Item("chk", intRow).Value = 1 Then
                    strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec AndAlso dgv_Grade.Item("chk", intRow).Value = 1 Then
                    strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec AndAlso dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                    strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec AndAlso dgv_Shift.Item("chk", intRow).Value = 1 Then
                    strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                End If
            Next
            ' Unlike the grids, every row of Dt_EmpGroup is appended here, with no checkbox test.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value), 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec AndAlso dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                    strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec AndAlso dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                    strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                End If
            Next

            ' An empty list gets "0," so the later "in ()" clause is never empty, which would be
            ' an invalid filter expression. With nothing ticked in a grid, that clause then
            ' matches only rows whose ID is 0.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")


            ' strLeft keeps employees whose left_date is the 1900-01-01 placeholder or falls on or
            ' after the From date; strValidity applies the same test to EsicValidity. Dates are
            ' written as #MM/dd/yyyy# with the invariant culture, because that is the date literal
            ' form DataView filter expressions parse.
            Select Case strDbType.ToUpper
                Case "SQL"
                    strLeft = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    strValidity = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(EsicValidity= '01-01-1900 00:00:00' or EsicValidity >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strLeft = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    ' Access's employee list has no EsicValidity column, so it adds no condition.
                    strValidity = "True"
                Case "ORACLE"
                    strLeft = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    strValidity = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(EsicValidity= '01-01-1900 00:00:00' or EsicValidity >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select
            ' The Till date is moved back to day 1 of its month, so any day picked in a month
            ' gives the same starting point.
            strDate = New Date(dtp_Till.Value.Year, dtp_Till.Value.Month, 1)
            ' The value returned for that month start is stored in the form-level dt_Endval and
            ' becomes the latest allowed join date.
            dt_Endval = Custom_Date(strDate, "M", "F")
            Dim strJoinDate As String = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dt_Endval)
            ' The branch condition is added only when the lookup above found a branch with a
            ' positive ID; otherwise the two filters differ only by that clause.
            If intBranchID > 0 Then
                ' Mid(text, 1, Length - 1) drops the trailing comma, so "3,7," becomes "3,7"
                ' inside "comp_id in (...)". Every condition is ANDed, so a row must match all
                ' selections and both date rules.
                strFiter_Employee = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & _
                ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & _
                ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & _
                ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & _
                ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & _
                ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & _
                ")  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & _
                ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & _
                ")  and " & strLeft.Trim & " and " & strJoinDate.Trim & " and " & strValidity & " "
            Else
                strFiter_Employee = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & _
                ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & _
                ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & _
                ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & _
                ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & _
                ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & _
                ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & _
                ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & _
                ")  and " & strLeft.Trim & " and " & strJoinDate.Trim & " and " & strValidity & " "
            End If
            Dim dt_tem As New DataTable
            ' The filter is set on the table's shared DefaultView, so it stays applied to that
            ' view after this method returns.
            Dt_EmpList.DefaultView.RowFilter = strFiter_Employee
            ' ToTable copies only the rows the view currently passes into a new, independent
            ' DataTable.
            dt_tem = (Dt_EmpList.DefaultView.ToTable)
            Return dt_tem
        Catch ex As Exception
            ' The error is reported here and the function falls through, so callers receive
            ' Nothing.
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region

#Region "Property Events"
    ''' <summary>
    ''' Reruns the employee filtering once a company checkbox value has changed.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            ' blnLoad is set while the form fills its grids, so programmatic changes do not
            ' trigger filtering each time a row is loaded.
            If blnLoad = True Then Exit Sub
            ' Only checkbox cells matter; edits in other columns do not change the selection.
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fires as soon as a checkbox is clicked, before the cell leaves edit mode. CommitEdit pushes
    ''' the new value into the cell so the filter sees it without waiting for focus to move.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit-and-refilter step for the department grid, run on the click itself.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Department counterpart of the company value-changed handler.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Designation counterpart of the company value-changed handler.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Designation counterpart of the company dirty-state handler.
    ''' </summary>
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Grade counterpart of the company value-changed handler.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub

            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Grade counterpart of the company dirty-state handler.
    ''' </summary>
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub

            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Besides refiltering employees, this limits the shift grid to the shifts of the ticked shift
    ''' groups.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub

            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)

                ' This call must come before the shift filter below, because that filter reads
                ' strShiftGrpID as left by the last build of the ID lists.
                Filter_EmployeeList()
                ' The trailing comma is stripped, so "2,5," gives "grp_id in (2,5)". If the
                ' builder is empty, the previous shift filter is left unchanged. Once
                ' Filter_forSearch has run, it holds at least "0,", so with no group ticked only
                ' shifts of group 0 remain.
                If strShiftGrpID.Length > 0 Then Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                ' Rebinding the shift grid to the filtered view makes it show only the shifts that
                ' passed the group filter.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dirty-state version of the shift-group handler, so the shift grid narrows on the click
    ''' itself.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                If strShiftGrpID.Length > 0 Then Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shift counterpart of the company value-changed handler.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shift counterpart of the company dirty-state handler.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub


            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Employee-group counterpart of the company value-changed handler; these ticks feed the
    ''' category_id condition.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Employee-group counterpart of the company dirty-state handler, committing the tick
    ''' immediately.
    ''' </summary>
    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#End Region


End Class
