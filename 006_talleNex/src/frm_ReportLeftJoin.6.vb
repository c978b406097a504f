' Builds a DataView row filter over the employee list from the ticked rows of several master
' grids, the selected branch and a From/Till date range, and returns the matching rows as a new
' table. The check-box handlers on each grid commit the click at once and call
' Filter_EmployeeList, except while blnLoad is True. The shift-group handlers also narrow the
' shift grid to the chosen groups by reading the form-level strShiftGrpID builder. The search text
' boxes pass their text, a column name recorded on cell entry and a search table to
' Search_Master_TextChanged.
Imports System.Text
Partial Public Class frm_ReportLeftJoin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns Nothing when Dt_EmpList has no rows or when any step throws, because Exit Function
    ''' and the Catch both leave the return value unset. Otherwise it returns a copy of the rows
    ''' that pass every condition.
    ''' </summary>
    Function Filter_forSearch() As DataTable
        Dim strFilter As String
        Dim strFilter1 As String
        Dim dv As DataRow()
        Try
            If Dt_EmpList.Rows.Count = 0 Then
                Exit Function
            End If
            ' The ID builders are form-level fields recreated on every call, so any other code
            ' that reads them afterwards sees only this call's selections.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strEmpGroupID = New StringBuilder
            strPayGrpID = New StringBuilder
            strEmpGrpID = New StringBuilder

            ' A DBNull check value counts as 0, and only rows whose check cell equals exactly 1
            ' contribute. Each ID is written with a trailing comma, so ticked IDs 3 and 7 give
            ' "3,7,".
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Company("chk", intRow).Value) = True, 0, dgv_Company("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' Apostrophes in the branch name are doubled so the name stays a valid string literal
            ' in the Select expression. If no branch row matches, the ID becomes 0, and the branch
            ' condition is left out further down.
            dv = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dv.Length > 0 Then
                intBranchID = dv(0).Item("id")
            Else
                intBranchID = "0"
            End If


            ' Departments, designations, grades, shift groups, shifts, employee groups and pay
            ' groups are gathered with the same ticked-row rule as companies.
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department("chk", intRow).Value) = True, 0, dgv_Department("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation("chk", intRow).Value) = True, 0, dgv_Designation("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade("chk", intRow).Value) = True, 0, dgv_Grade("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup("chk", intRow).Value) = True, 0, dgv_ShiftGroup("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift("chk", intRow).Value) = True, 0, dgv_Shift("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp("chk", intRow).Value) = True, 0, dgv_EmpGrp("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp("chk", intRow).Value) = True, 0, dgv_PayGrp("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' Every row of Dt_EmpGroup is taken here, whether or not it is ticked anywhere,
            ' because the table is read directly and not through a grid.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow)("id").ToString & ",")
            Next

            ' An empty builder receives "0," so every IN list below has at least one value. Mid(…,
            ' 1, Length - 1) then removes the last comma, turning "3,7," into "3,7" and "0," into
            ' "0". A grid with nothing ticked therefore matches only rows whose ID is 0.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")

            ' The left-date condition keeps rows whose left_date equals 1 Jan 1900 as well as rows
            ' that left on or after the From date. Only the form of the 1900 literal changes with
            ' the database type. If the type is not one of these three, strFilter stays
            ' unassigned, the Trim call below throws, and the Catch reports the error.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' The invariant culture and the MM/dd/yyyy pattern put the month first inside
                    ' # delimiters, which is how DataView expressions read date literals, whatever
                    ' the user's regional settings.
                    strFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' A row passes only if its join date is on or before the Till date.
            strFilter1 = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' The branch condition is included only when a branch was found. Apart from that, both
            ' branches join the same IN lists and both date conditions with "and".
            If intBranchID > 0 Then
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and" &
                            " branch_id =" & intBranchID.ToString & " and" &
                            " department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and" &
                            " designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and" &
                            " grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and" &
                            " shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and" &
                            " shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") " &
                            " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ")" &
                            " and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " &
                            " and " & strFilter.Trim & " and " & strFilter1.Trim & " "
            Else
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " &
                            " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and" &
                            " designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and" &
                            " grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and" &
                            " shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and" &
                            " shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" &
                            " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ")" &
                            " and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " &
                            " and " & strFilter.Trim & " and " & strFilter1.Trim & " "
            End If


            Dim dt As New DataTable

            ' Setting RowFilter on DefaultView changes the shared default view, so the filter
            ' stays in force for anything bound to it. ToTable then copies the visible rows into a
            ' new DataTable.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            dt = Dt_EmpList.DefaultView.ToTable
            Return dt
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Committing the edit writes the check box's new value into the cell before
    ''' Filter_EmployeeList runs, so the filter sees the box's current state. Cells that are not
    ''' check boxes are ignored.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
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
    ''' A click on a check box marks the cell dirty before its value is committed. Calling
    ''' CommitEdit here makes the change take effect on the click itself rather than when the cell
    ''' loses focus. The commit can also raise CellValueChanged, so one click may run
    ''' Filter_EmployeeList through both handlers.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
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
    ''' Uses the same commit-and-refilter pattern as the company grid, here for department check
    ''' boxes.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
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

    Private Sub dgv_Department_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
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
    ''' Uses the same commit-and-refilter pattern as the company grid, here for designation check
    ''' boxes.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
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

    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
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
    ''' Uses the same commit-and-refilter pattern as the company grid, here for grade check boxes.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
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
    ''' After refreshing the employee list, this reads strShiftGrpID as it stands once
    ''' Filter_EmployeeList has returned. It adds "0," if the builder is empty, so the shift master
    ''' view is filtered to grp_id in (0) instead of getting an empty IN list. The shift grid is
    ''' then rebound to that filtered view.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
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
    ''' Does the same work as the shift-group CellValueChanged handler, but on the dirty-state
    ''' event, so the shift grid narrows on the click itself.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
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
    ''' Uses the same commit-and-refilter pattern for shift check boxes, without changing any other
    ''' grid.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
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

    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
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
    ''' Clears only txt_Search. The company and department search boxes keep their text.
    ''' </summary>
    Private Sub btn_Clear_Click(sender As Object, e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' strFieldNm names the column to search. It is set when a company grid cell is entered, and
    ''' Dt_SearchCompany is passed along with the grid and its source table.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchComp.TextChanged
        Try
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the entered column's name and shows its header in the search label, so the next
    ''' search in txt_SearchComp uses that column. This is skipped while blnLoad is True.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each key pressed in the company grid is handed to Data_Grid_KeyPress together with
    ''' txt_SearchComp.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' strFieldNm is a single form-level field, so the department search uses whichever column name
    ''' was last stored in it, including one set by the company grid's CellEnter handler.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchDept.TextChanged
        Try
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
