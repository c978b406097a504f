' Filters an employee table for a monthly report by the rows ticked in eight checkbox grids
' (company, department, designation, grade, shift group, shift, employee category, payment group),
' a branch chosen by name, and a from/till date range. Filter_forSearch gathers the ticked ids
' into comma-separated StringBuilder fields, turns them into a DataView RowFilter expression on
' Dt_EmpList, and returns a copy of the matching rows. The grid event handlers commit each
' checkbox edit at once and call Filter_EmployeeList, while the blnLoad flag keeps them idle while
' it is True. The shift-group handlers also read strShiftGrpID, as it stands after
' Filter_EmployeeList returns, to narrow the shift grid to the ticked groups. Company and
' department search boxes share the strFieldNm field, which the CellEnter handlers set.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports syDifferenceBetDateTime
Imports System.Text
Partial Public Class frm_ReportCallerMonthly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns Nothing when Dt_EmpList has no rows or when any step throws, so callers must handle
    ''' a missing table.
    ''' </summary>
    Public Function Filter_forSearch() As DataTable
        Try
            ' Leaving here also skips the builder resets below, so the id lists from the previous
            ' call stay in the fields.
            If Dt_EmpList.Rows.Count = 0 Then
                Exit Function
            End If
            ' The builders are form fields, not locals, and are rebuilt on every call so ids never
            ' pile up across calls; other handlers read them afterwards.
            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strEmpGrpID = New StringBuilder
            strPayGrpID = New StringBuilder

            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull checkbox counts as 0 (unticked), and only a cell whose value equals 1
                ' adds its id followed by a comma, so two ticked rows with ids 3 and 7 give
                ' "3,7,".
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' The branch is found by its displayed name; single quotes are doubled so a name
            ' containing an apostrophe stays a valid Select expression, and an unknown or blank
            ' name gives 0, which drops the branch clause later.
            Dim drNSDisp() As DataRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If drNSDisp.Length > 0 Then
                intBranchID = drNSDisp(0)("id")
            Else
                intBranchID = "0"
            End If

            '----- dept id ----------
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            '----- desig

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            '----- grade

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            '----- shift group

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ''----- Shift 

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ''----- Employee Category 

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ''----- Payment Group 

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' A grid with nothing ticked gets "0,", so its IN clause becomes "in (0)" rather than
            ' the invalid "in ()"; that clause then matches only rows whose id is 0.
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


            Dim dtFilter As DataTable
            Dim strFilter, strTill, strActiveFilter As String

            '<------------ Added For Removing Language Setting of Server-------->
            Select Case strDbType.ToUpper
                ' strActiveFilter keeps employees whose left_date is the 01-01-1900 marker or
                ' falls on or after the From date; the only difference between cases is how the
                ' marker is written. Any strDbType other than these three leaves strActiveFilter
                ' unset, and its Trim below throws into the Catch.
                Case "SQL"  'Sql
                    ' Invariant culture keeps the "/" separators and month-first order whatever
                    ' the machine's regional settings are, which the #...# date literal of a
                    ' DataColumn expression needs.
                    strActiveFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"   'Access
                    strActiveFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"  'Oracle
                    strActiveFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select



            ' Employees must have joined on or before the Till date, so together with
            ' strActiveFilter the rows kept are those employed at some point in the selected
            ' range.
            strTill = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)


            ' The branch condition is added only for a positive id; with 0 every branch passes.
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) cuts the trailing comma, so "3,7," becomes "3,7" and the
                ' clause reads "comp_id in (3,7)". Every list holds at least "0," at this point,
                ' so the length never drops below 1.
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") and " & strActiveFilter.Trim & " and " & strTill.Trim & " "
            Else
                ' Same expression as above without the branch_id condition.
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") and " & strActiveFilter.Trim & " and " & strTill.Trim & " "
            End If

            dtFilter = New DataTable
            ' This sets the filter on the table's shared DefaultView, so anything else bound to
            ' that view also shows only the filtered rows once this returns.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            ' ToTable copies the rows the view currently exposes into a new, independent
            ' DataTable.
            dtFilter = Dt_EmpList.DefaultView.ToTable

            Filter_forSearch = dtFilter
        Catch ex As Exception
            ' After the error is shown the function ends with no return value assigned, so it
            ' yields Nothing.
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reacts only when the current cell is a checkbox and loading is done; the edit is committed
    ''' before Filter_EmployeeList so the grid holds the new tick when the filter is rebuilt.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged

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

    ''' <summary>
    ''' A checkbox change normally stays pending until the cell loses focus; committing on the
    ''' dirty-state change pushes it through at once. That commit can itself raise CellValueChanged,
    ''' so one click can run Filter_EmployeeList more than once.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged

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

    ''' <summary>
    ''' Department grid: same commit-then-refilter steps as the company grid.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged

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

    ''' <summary>
    ''' Covers department value changes that arrive without a dirty-state change first.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged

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


    ''' <summary>
    ''' Designation grid follows the same commit-then-refilter steps.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged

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

    ''' <summary>
    ''' Commits the designation tick as soon as the cell turns dirty.
    ''' </summary>
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged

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

    ''' <summary>
    ''' Grade grid follows the same commit-then-refilter steps.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged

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

    ''' <summary>
    ''' Commits the grade tick as soon as the cell turns dirty.
    ''' </summary>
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


    ''' <summary>
    ''' Besides refiltering employees, restricts the shift grid to shifts whose grp_id belongs to a
    ''' ticked shift group.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged

        Try
            If blnLoad = True Then
                Exit Sub
            End If

            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' Guards against an empty builder so the IN clause below is never empty and Mid
                ' never gets a negative length.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' With groups 2 and 5 ticked the builder holds "2,5," and the filter becomes
                ' "grp_id in (2,5)"; with none ticked it is "grp_id in (0)".
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                ' Rebinds the shift grid to the freshly filtered view of Dt_ShiftMst.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same shift-grid narrowing as the value-changed handler, run as soon as the tick is
    ''' committed.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged

        Try
            If blnLoad = True Then
                Exit Sub
            End If

            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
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
    ''' Shift grid: commit the tick and refilter employees, with no further cascade.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged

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
    ''' Commits the shift tick as soon as the cell turns dirty.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged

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

#Region "Clear"

    ''' <summary>
    ''' Only empties txt_Search; grid ticks, the other search boxes and the employee filter are left
    ''' as they are.
    ''' </summary>
    Private Sub btn_Clear_Click(sender As Object, e As System.EventArgs) Handles btn_Clear.Click

        txt_Search.Text = String.Empty

    End Sub

#End Region

#Region " KeyPress "

    ''' <summary>
    ''' strFieldNm is shared with the department grid, so the column searched is whichever column
    ''' was entered last in either grid.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(sender As Object, e As System.EventArgs) Handles txt_SearchComp.TextChanged

        ' Dt_Company is the source to search and Dt_SearchCompany receives the search result for
        ' the grid.
        Try

            ' The company search filters on the company grid's current column.
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Records which column the company search box will search and shows its header in the label;
    ''' skipped while loading so initial binding does not change the search column.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter

        Try
            If blnLoad = True Then
                Exit Sub
            End If

            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name.ToString
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText.ToString
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Passes each key typed in the company grid to Data_Grid_KeyPress together with the company
    ''' search box.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress

        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Department counterpart of the company search, using Dt_Department and Dt_SearchDepartment.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(sender As Object, e As System.EventArgs) Handles txt_SearchDept.TextChanged

        Try
            ' This searches the department grid's current column.
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the shared search column from the department grid and shows its header in the
    ''' department label.
    ''' </summary>
    Private Sub dgv_Department_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter

        Try
            If blnLoad = True Then
                Exit Sub
            End If

            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name.ToString
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText.ToString
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

End Class
