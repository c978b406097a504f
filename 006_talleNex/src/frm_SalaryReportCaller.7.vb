' Narrows a loaded employee table to the rows that match the checkbox selections in several filter
' grids, the chosen branch, and a join and leave date window. Filter_forSearch collects the
' checked ids from each grid into comma-separated lists held in form fields. It turns those lists
' into a DataView RowFilter expression and returns a copy of the matching rows. The grid event
' handlers commit each checkbox click at once and then call Filter_EmployeeList, and the shift
' group grid also re-filters the shift grid by the groups in strShiftGrpID. Every handler does
' nothing while blnLoad is True.
Imports System.Drawing.Printing
#Region "Imports"
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

#End Region

Partial Public Class frm_SalaryReportCaller
    Inherits System.Windows.Forms.Form

#Region "Declartion"

#End Region
#Region "Function"
    ''' <summary>
    ''' Returns a new DataTable holding the Dt_EmpList rows that pass the combined filter. It
    ''' returns Nothing when Dt_EmpList is empty, or when any step throws, because the Catch only
    ''' reports the error.
    ''' </summary>
    Public Function Filter_forSearch() As DataTable
        Dim strFilter, strLeftdate As String
        Dim Dt_List As DataTable
        Dim DR As DataRow()
        Try
            ' An empty source leaves nothing to filter, so the function exits before reading any
            ' grid and returns Nothing.
            If Dt_EmpList.Rows.Count = 0 Then
                Exit Function
            End If
            ' The id lists are form-level fields rebuilt from scratch on each call, so selections
            ' cleared since the last call do not linger; the shift group handlers also read
            ' strShiftGrpID.
            strDeptID = New Text.StringBuilder
            strDesigId = New Text.StringBuilder
            strGradId = New Text.StringBuilder
            strShiftGrpID = New Text.StringBuilder
            strShiftID = New Text.StringBuilder
            strCompID = New Text.StringBuilder
            strEmpGroupID = New Text.StringBuilder
            strEmpGrpID = New Text.StringBuilder
            strPayGrpID = New Text.StringBuilder

            ' Each checked row adds its id followed by a comma; for example, companies 3 and 7
            ' checked give "3,7,", and the trailing comma is cut off when the filter is assembled.
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' IIf evaluates both of its arguments, but the null test still decides which value
                ' lands in intRec, so a DBNull checkbox counts as unchecked.
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)

                If intRec <> 0 Then
                    ' A row is taken only when its chk value is non-null, non-zero and compares
                    ' equal to 1.
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' The branch is looked up by its displayed name; doubling single quotes keeps a name
            ' containing an apostrophe from breaking the Select expression.
            DR = Dt_Branch.Select("name='" + ddl_Branch.Text.Trim.Replace("'", "''") + "'")
            If DR.Length > 0 Then
                intBranchID = DR(0)("id")
            Else
                ' No match gives 0, which later drops the branch condition entirely, so every
                ' branch passes.
                intBranchID = "0"
            End If

            ' The department, designation, grade, shift group, shift, category and pay group grids
            ' follow the same pattern as the company grid, each appending to its own builder.
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value), 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' An empty list becomes "0," so the IN clause stays syntactically valid; with nothing
            ' checked in a grid, the clause reads "in (0)" and only rows whose id in that column
            ' is 0 pass.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")

            ' The leave-date condition depends on strDbType. A value other than SQL, ACCESS or
            ' ORACLE leaves strLeftdate unset, so the later strLeftdate.Trim raises an exception
            ' that the Catch reports.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' With rbtn_Gratuity checked, which is tested only in the SQL case, a row
                    ' passes only if its left_date is later than the fixed 1900 literal, and the
                    ' From date is not used.
                    If rbtn_Gratuity.Checked Then
                        strLeftdate = String.Format("(left_date > '01-01-1900 00:00:00')")
                    Else
                        ' Otherwise a row passes if left_date equals the fixed 1900 literal or
                        ' falls on or after dtp_From. The invariant culture and the MM/dd/yyyy
                        ' format keep the #...# literal month-first whatever the regional
                        ' settings.
                        strLeftdate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    End If
                Case "ACCESS"
                    ' The ACCESS form writes the 1900 literal with # delimiters instead of a
                    ' quoted string; the test against dtp_From is the same.
                    strLeftdate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strLeftdate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            Dim strTill As String
            ' Only employees who joined on or before dtp_Till pass. Outside gratuity mode,
            ' together with the leave-date test, this keeps rows whose join and leave dates
            ' overlap the From-Till range, plus those carrying the 1900 leave literal.
            strTill = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' An intBranchID above 0 adds a branch_id equality test, while the 0 from a failed
            ' lookup omits it.
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) removes the trailing comma, so "3,7," becomes "3,7" and
                ' the clause reads "comp_id in (3,7)". All conditions are joined with AND, so a
                ' row must match every grid and both date tests.
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")" & _
                            " and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" & _
                            " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" & _
                            " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" & _
                            " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")" & _
                            " and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") " & _
                            " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ")" & _
                            " and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " & _
                            " and " & strLeftdate.Trim & " and " & strTill.Trim & " "
            Else
                ' Same expression as above, without the branch_id condition.
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & _
                            " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" & _
                            " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" & _
                            " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" & _
                            " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")" & _
                            " and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" & _
                            " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ")" & _
                            " and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " & _
                            " and " & strLeftdate.Trim & " and " & strTill.Trim & " "
            End If

            Dt_List = New DataTable
            ' The filter is set on the shared DefaultView of Dt_EmpList and stays applied after
            ' the function returns, so anything else bound to that view also sees only the
            ' matching rows.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            ' ToTable copies the visible rows into a separate table, so the returned result does
            ' not change if the RowFilter is later replaced.
            Dt_List = Dt_EmpList.DefaultView.ToTable

            Return Dt_List
        Catch ex As Exception
            ' After reporting the error, execution leaves the function without a Return, so the
            ' caller receives Nothing.
            ShowErrorMessage(ex)
        End Try
    End Function

#End Region


#Region "Control Events"

    ''' <summary>
    ''' A checkbox change in the company grid re-filters the employee list. Only checkbox cells
    ''' react, so edits in other columns are ignored.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                ' CommitEdit pushes the pending checkbox value into the cell, so
                ' Filter_EmployeeList sees the new state.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A checkbox cell turns dirty on the click itself, before its value is committed. Committing
    ''' here raises CellValueChanged straight away instead of waiting for the cell to lose focus, so
    ''' one click can reach Filter_EmployeeList from both handlers.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The department grid repeats the company pattern: commit the checkbox, then re-filter.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Department.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Department.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The designation grid uses the same commit-then-filter handling.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Designation.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Designation.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The grade grid uses the same commit-then-filter handling, reacting to both committed values
    ''' and dirty clicks.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Grade.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Grade.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Besides re-filtering employees, a shift group change also limits the shift grid to shifts
    ''' whose grp_id is in strShiftGrpID.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_ShiftGroup.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' strShiftGrpID is read as it stands after Filter_EmployeeList returns; an empty
                ' list becomes "0," so the filter reads "grp_id in (0)".
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' With groups 2 and 5 in the list ("2,5,"), the trailing comma is dropped and only
                ' shifts with grp_id 2 or 5 stay visible.
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                ' Rebinding dgv_Shift to the filtered view shows only the shift rows allowed by
                ' the current group selection.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' This is the dirty-state twin of the handler above, so the shift grid narrows as soon as a
    ''' group checkbox is clicked.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_ShiftGroup.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The shift grid commits the checkbox and re-filters the employee list.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Shift.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The dirty-state handler for the shift grid makes a click take effect immediately.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Shift.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The category grid, dgv_EmpGrp, uses the same commit-then-filter handling.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_EmpGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The dirty-state handler for dgv_EmpGrp commits on the click itself.
    ''' </summary>
    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_EmpGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' In the pay group grid, a committed checkbox value triggers re-filtering of the employee
    ''' list.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_PayGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub


#End Region

End Class
