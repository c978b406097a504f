' Builds a filtered copy of the employee table from the checkbox selections in eight grids, a
' branch drop-down and a From–Till date range, and keeps that selection live by reacting to
' checkbox edits. Filter_forSearch collects the ids of checked rows into form-level
' StringBuilders, joins them into a DataView row filter and returns the matching rows as a new
' DataTable. Each grid's two checkbox events commit the edit and then call Filter_EmployeeList.
' The shift-group events also narrow the shift grid to the chosen groups. The StringBuilders, the
' blnLoad flag and the default view of Dt_EmpList are form state shared by these methods, and
' while blnLoad is true every handler returns at once.
Imports System.Text

Partial Public Class frm_ReportCaller_Daily
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns only employees that match every category at once: categories are joined with AND,
    ''' and within one category any checked id matches through an IN list. Returns Nothing when the
    ''' employee table is empty or after an exception has been shown, so callers must handle
    ''' Nothing.
    ''' </summary>
    Public Function Filter_forSearch() As DataTable
        Dim strFilter As String
        Dim strLeftDate As String
        Dim strJoinDate As String
        Try
            ' With no employees the jump goes past the Try to the end, so the function returns
            ' Nothing and the StringBuilders keep whatever the previous call left in them.
            If Dt_EmpList.Rows.Count = 0 Then GoTo Line_Err

            ' The id lists are form fields, not locals, and are recreated on each call, so after
            ' this method runs they hold the latest selection for other code such as the
            ' shift-group handlers.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strEmpGrpID = New StringBuilder
            strPayGrpID = New StringBuilder

            ' A row counts as selected only when its chk value is exactly 1; DBNull is read as 0
            ' and skipped. Each id is appended with a trailing comma, so checked ids 3 and 7 give
            ' "3,7,".
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Company("chk", intRow).Value), 0, dgv_Company("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company("id", intRow).Value & ",")
                    End If
                End If
            Next intRow

            Dim objRow() As DataRow
            ' Single quotes in the branch name are doubled so the name stays one literal inside
            ' the Select expression. An unmatched or blank name gives branch id 0, which later
            ' drops the branch condition altogether.
            objRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If objRow.Length > 0 Then
                intBranchID = objRow(0).Item("id")
            Else
                intBranchID = "0"
            End If

            ' This loop and the ones after it repeat the company pattern for departments,
            ' designations, grades, shift groups, shifts, employee groups and pay groups, each
            ' into its own list.
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department("chk", intRow).Value), 0, dgv_Department("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department("id", intRow).Value & ",")
                    End If
                End If
            Next intRow

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation("chk", intRow).Value), 0, dgv_Designation("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation("id", intRow).Value & ",")
                    End If
                End If
            Next intRow

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade("chk", intRow).Value), 0, dgv_Grade("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade("id", intRow).Value & ",")
                    End If
                End If
            Next intRow

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup("chk", intRow).Value), 0, dgv_ShiftGroup("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup("id", intRow).Value & ",")
                    End If
                End If
            Next intRow

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift("chk", intRow).Value), 0, dgv_Shift("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift("id", intRow).Value & ",")
                    End If
                End If
            Next intRow

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp("chk", intRow).Value), 0, dgv_EmpGrp("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp("id", intRow).Value & ",")
                    End If
                End If
            Next intRow

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp("chk", intRow).Value), 0, dgv_PayGrp("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp("id", intRow).Value & ",")
                    End If
                End If
            Next intRow

            ' An empty list becomes "0," so every IN clause below gets at least one value and the
            ' comma trim still leaves a list. "in (0)" then matches only rows whose id in that
            ' column is 0.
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

            ' Keeps an employee whose left_date equals the fixed 1900 date or falls on or after
            ' the From date. The SQL and ORACLE strings are identical; only ACCESS writes the
            ' fixed date as a # literal. Any other strDbType leaves strLeftDate as Nothing, so its
            ' Trim below throws and the Catch returns Nothing.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' InvariantCulture keeps the "/" separators in MM/dd/yyyy whatever the user's
                    ' locale, which matches the month-first # date literal that the DataView
                    ' expression parser reads.
                    strLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' Keeps employees who joined on or before the Till date. Together with the left-date
            ' test, this selects people employed at some point within the From–Till range.
            strJoinDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' A branch id above 0 adds a branch_id equality; otherwise rows from all branches
            ' pass. Apart from that, both forms build the same clauses in the same order.
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) drops the trailing comma, so "3,7," becomes "3,7" and the
                ' clause reads "comp_id in (3,7)".
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")" _
                    & " and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" _
                    & " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" _
                    & " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" _
                    & " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")" _
                    & " and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" _
                    & " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ")" _
                    & " and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")" _
                    & " and " & strLeftDate.Trim & " and " & strJoinDate.Trim & " "
            Else
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")" _
                    & "  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" _
                    & " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" _
                    & " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" _
                    & " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")" _
                    & " and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" _
                    & " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ")" _
                    & " and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")" _
                    & " and " & strLeftDate.Trim & " and " & strJoinDate.Trim & " "
            End If

            Dim DtTemp As New DataTable
            ' The filter is set on the table's shared default view and stays set after the return,
            ' so any control bound to Dt_EmpList.DefaultView shows the same rows. ToTable copies
            ' only the rows that pass the filter into a new table.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            DtTemp = Dt_EmpList.DefaultView.ToTable

            Return DtTemp
        Catch ex As Exception
            ' Any error while building or applying the filter is shown to the user, and the
            ' function then returns Nothing.
            ShowErrorMessage(ex)
            Exit Function
        End Try
Line_Err:
    End Function

    ''' <summary>
    ''' While blnLoad is set, grid filling can change cell values freely without starting a refilter
    ''' for each change.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Only checkbox cells trigger a refilter, and edits in other columns are ignored. The
            ' test uses the grid's current cell rather than e.ColumnIndex, so it relies on the
            ' changed cell being the current one.
            If TypeOf dgv_Company.CurrentCell() Is DataGridViewCheckBoxCell Then
                ' CommitEdit pushes the pending checkbox state into the cell Value, so the chk
                ' values read during filtering already reflect this click.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox click only marks the cell dirty. Committing here applies it at once instead of
    ''' when the user leaves the cell. The commit also raises CellValueChanged, so the handler above
    ''' runs Filter_EmployeeList a second time for the same click.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Company.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The department grid uses the same pair of handlers as the company grid: commit the checkbox,
    ''' then refilter.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Department.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Department.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit-then-refilter step for the designation grid; its dirty-state twin follows.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit-then-refilter step for the grade grid.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Besides refiltering employees, the shift-group handlers narrow dgv_Shift to the shifts whose
    ''' grp_id is among the checked shift groups.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
                ' This reuses strShiftGrpID as last built, with its trailing comma cut off. It
                ' runs after Filter_EmployeeList, so any rebuild of the list there is already
                ' done. If the list was never built (no employees), it stands for id 0.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' Checked groups 2 and 5 leave "2,5," in the list, which gives "grp_id in (2,5)";
                ' with nothing checked the filter becomes "grp_id in (0)".
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                ' Rebinding dgv_Shift to the filtered view makes the shift grid show only the rows
                ' that pass the new grp_id filter.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Because committing raises CellValueChanged, one click on a shift-group checkbox runs the
    ''' refilter and the shift narrowing in both handlers.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
                ' The same empty-list guard as in the CellValueChanged handler keeps the IN list
                ' from being empty when the list has not been built.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit-then-refilter step for the shift grid. The shift grid's own selection does not
    ''' change which shift groups are listed.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit-then-refilter step for the employee-group grid, whose ids are matched against
    ''' category_id.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit-then-refilter step for the pay-group grid, whose ids are matched against
    ''' paygroup_id.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell() Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)

                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only empties txt_Search; the grid selections, branch and date range stay as they are.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub
End Class
