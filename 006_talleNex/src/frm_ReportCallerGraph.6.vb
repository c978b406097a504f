' Turns the ticks in a set of check-box grids into a filter over the employee table Dt_EmpList,
' and re-applies it whenever a tick changes. Filter_forSearch reads the company, department,
' designation, grade, shift group, shift, employee group and pay group grids into comma-joined id
' lists. It combines them with the chosen branch and the From–Till dates into one RowFilter
' expression. Each grid's handlers commit a check-box edit as soon as it is made and then call
' Filter_EmployeeList. The shift-group handlers also narrow the shift grid to the ticked groups.
' All handlers do nothing while blnLoad is set, and the company and department search boxes search
' by the column name held in strFieldNm.
Partial Public Class frm_ReportCallerGraph
    Inherits System.Windows.Forms.Form

#Region "Filter EmpList"

    ''' <summary>
    ''' Returns a new table holding the Dt_EmpList rows that match the ticks, the branch and the
    ''' dates. If Dt_EmpList is empty, or an exception is shown, the result is Nothing. Setting the
    ''' RowFilter also changes Dt_EmpList's shared DefaultView, and that change stays after the
    ''' call.
    ''' </summary>
    Public Function Filter_forSearch() As DataTable
        Dim CheckEmp As DataRow()
        Dim FilterCondition As String
        Dim dateFilter As String
        Dim leftdateFilter As String
        Dim dt As DataTable
        Try
            ' An empty employee table skips all the work below, so the form-level id builders keep
            ' whatever they held from the previous call.
            If Dt_EmpList.Rows.Count = 0 Then
                GoTo Visible
            End If
            ' These builders are form-level and are created anew on each call, so ids from an
            ' earlier selection never carry over. Each one collects ids as "id," text.
            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New System.Text.StringBuilder
            strShiftID = New System.Text.StringBuilder
            strEmpGroupID = New System.Text.StringBuilder
            strPayGrpID = New System.Text.StringBuilder
            strEmpGrpID = New System.Text.StringBuilder
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull cell is read as 0, which counts as unticked. The id is appended only
                ' when the chk value also equals 1. With rows of ids 3 and 7 ticked, the builder
                ' holds "3,7,".
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> False AndAlso dgv_Company.Item("chk", intRow).Value = 1 Then
                    strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                End If
            Next
            ' The branch is found by the combo box's visible name. Doubling single quotes keeps a
            ' name that contains an apostrophe from breaking the Select expression. If no name
            ' matches, the branch id is 0, and the branch clause is then left out below.
            CheckEmp = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If CheckEmp.Length > 0 Then
                intBranchID = CheckEmp(0).Item("id")
            Else
                intBranchID = "0"
            End If

            ' The remaining grids follow the same tick test, each filling its own builder.
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> False AndAlso dgv_Department.Item("chk", intRow).Value = 1 Then
                    strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> False AndAlso dgv_Designation.Item("chk", intRow).Value = 1 Then
                    strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> False AndAlso dgv_Grade.Item("chk", intRow).Value = 1 Then
                    strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> False AndAlso dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                    strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> False AndAlso dgv_Shift.Item("chk", intRow).Value = 1 Then
                    strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                End If
            Next
            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value), 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> False AndAlso dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                    strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> False AndAlso dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                    strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                End If
            Next


            ' Every row of Dt_EmpGroup is appended here, with no tick test.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next

            ' Any empty selection becomes the single id 0. This keeps every IN list non-empty and
            ' leaves a trailing comma for Mid to strip. A grid with nothing ticked then matches
            ' only rows whose id column is 0, not every row.
            If strDeptID.Length = 0 Then
                strDeptID.Append(CStr(0) & ",")
            End If
            If strCompID.Length = 0 Then
                strCompID.Append(CStr(0) & ",")
            End If
            If strDesigId.Length = 0 Then
                strDesigId.Append(CStr(0) & ",")
            End If
            If strGradId.Length = 0 Then
                strGradId.Append(CStr(0) & ",")
            End If
            If strShiftGrpID.Length = 0 Then
                strShiftGrpID.Append(CStr(0) & ",")
            End If
            If strShiftID.Length = 0 Then
                strShiftID.Append(CStr(0) & ",")
            End If
            If strEmpGroupID.Length = 0 Then
                strEmpGroupID.Append(CStr(0) & ",")
            End If
            If strEmpGrpID.Length = 0 Then
                strEmpGrpID.Append(CStr(0) & ",")
            End If
            If strPayGrpID.Length = 0 Then
                strPayGrpID.Append(CStr(0) & ",")
            End If
            ' The leaving-date clause keeps employees whose left_date is the 1900-01-01 marker, or
            ' who left on or after the From date. SQL and ORACLE produce the same text, and ACCESS
            ' differs only in writing the marker as a # date literal. Only these three strDbType
            ' values set leftdateFilter. Formatting with the invariant culture gives the
            ' month-first date inside # delimiters that DataView expressions read.
            Select Case strDbType.ToUpper
                Case "SQL" : leftdateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS" : leftdateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE" : leftdateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' The join date must fall on or before the Till date. Together with the leaving
            ' clause, this keeps anyone employed at some point between From and Till.
            dateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' A branch id above 0 adds an equality test on branch_id, and otherwise every branch
            ' passes. Mid(s, 1, Length - 1) drops the trailing comma, so "3,7," becomes "3,7".
            If intBranchID > 0 Then
                FilterCondition = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & _
                ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & _
                ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & _
                ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & _
                ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") " & _
                " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & _
                ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & _
                ") " & _
                " and " & leftdateFilter.Trim & " and " & dateFilter.Trim & " "
            Else
                ' These are the same clauses as above, without the branch test.
                FilterCondition = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & _
                " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & _
                ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & _
                ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & _
                ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & _
                ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & _
                ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & _
                ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & _
                ") " & _
                " and " & leftdateFilter.Trim & " and " & dateFilter.Trim & " "
            End If

            dt = New DataTable
            ' Assigning RowFilter re-filters the view at once. ToTable then copies the visible
            ' rows into a new table, so the caller gets a snapshot that later filter changes do
            ' not alter.
            Dt_EmpList.DefaultView.RowFilter = FilterCondition
            dt = Dt_EmpList.DefaultView.ToTable()
            Filter_forSearch = dt
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
Visible:
    End Function
#End Region
    ''' <summary>
    ''' Committing first makes the cell hold its new tick state before Filter_EmployeeList reads the
    ''' grids.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Committing on the dirty-state change applies a tick at once, rather than when the cell loses
    ''' focus. The commit then raises CellValueChanged, so one click can run Filter_EmployeeList
    ''' from both handlers.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same commit-then-filter pattern as the company grid, for the department
    ''' grid.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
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
            If blnLoad Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This is the same pattern for the designation grid, and its dirty-state twin follows.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad Then Exit Sub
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
            If blnLoad Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This is the same pattern for the grade grid.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad Then Exit Sub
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
            If blnLoad Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After the employee filter runs, this handler also limits the shift grid to the ticked shift
    ''' groups.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)

                ' Filter_EmployeeList runs before the shift grid is narrowed below. The employee
                ' filter is therefore built from the shift ticks as they stood before this change.
                Filter_EmployeeList()

                ' If no group id is present, 0 is appended so the grp_id IN list stays valid. Only
                ' shifts with grp_id 0 are then shown.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                ' Rebinding to the filtered DefaultView limits the shifts on offer to those whose
                ' grp_id is among the ticked groups.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors the value-changed handler above, so a tick narrows the shift grid as soon as
    ''' the cell becomes dirty.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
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
    ''' This is the same commit-then-filter pattern for the shift grid. It has no cascading step.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad Then Exit Sub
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
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This only empties the employee search box. Grid ticks and filters are left as they are.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' strFieldNm is form-level and is set when a company cell is entered. The department search
    ''' box also passes it, so both boxes search whichever column name was stored last.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' The company box searches the company grid's current column.
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad Then Exit Sub
            ' This stores the entered column's name for the company search and relabels the search
            ' caption with that column's header text. Both are skipped while blnLoad is set.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            ' Keys typed in the company grid are passed to Data_Grid_KeyPress together with the
            ' company search box.
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This receives the same strFieldNm as the company box, so the column it searches is the one
    ''' last stored there.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ' This searches the department grid's current column.
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
