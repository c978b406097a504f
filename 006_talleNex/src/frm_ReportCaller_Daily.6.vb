' Narrows the loaded employee table to the rows that match the report form's current selections.
' Filter_EmployeeList reads the ticked rows of eight checkbox grids, the branch chosen by name and
' the from/till date pickers. It builds one DataView row-filter expression from them and then
' shows the matching rows and their count in the employee grid. It relies on form-level fields for
' the ID lists, the branch ID, the database type and the employee and branch tables, which must be
' filled before it runs.
Imports System.Data.OleDb
Imports System.Text
Imports BL = BCLWorkforce.clsUserEstablishment
Partial Public Class frm_ReportCaller_Daily
    Inherits System.Windows.Forms.Form

#Region "Function"
    Private Sub Filter_EmployeeList()
        Try
            ' With no employees loaded there is nothing to filter, so the grid, the count label
            ' and the form-level ID lists are left as they were.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            ' Each list is rebuilt on every call so that earlier selections never carry over into
            ' the new filter.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder("")
            strShiftID = New StringBuilder("")
            strEmpGrpID = New StringBuilder("")
            strPayGrpID = New StringBuilder("")

            '---- Company Selection
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull checkbox cell counts as unticked. Only a cell whose value is exactly 1
                ' adds its id, followed by a comma.
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' Quotes in the branch name are doubled so the DataTable.Select expression stays
            ' valid. The first matching row supplies the ID.
            Dim drBranch() As DataRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If drBranch.Length > 0 Then
                intBranchID = drBranch(0)("id")
            Else
                ' An unknown or blank branch name gives 0, and the branch_id condition is then
                ' left out of the filter below.
                intBranchID = "0"
            End If

            '----- Department Selection
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            '----- Designation Selection
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            '----- Grade Selection
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            '------Shift Group Selection
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            '---------Shift Selection
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            '------------Employee Group Selection
            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' ----------------Pay Group Selection
            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            '----- Assign Default Zero if String is Empty

            If strDeptID.Length = 0 Then
                ' An empty list becomes "0," so the IN clause below is still valid. It then
                ' matches only rows whose ID is 0, so ticking nothing in a grid removes every
                ' employee without a 0 ID in that column.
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
            Dim strLeftDateFilter, strJoinDateFilter, strFltr As String

            ' The "never left" check differs by database type. SQL and ORACLE compare left_date
            ' with a text value, while ACCESS uses a #…# date literal.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' The invariant culture keeps the MM/dd/yyyy literal in the month-first form
                    ' that DataView expressions expect, whatever the machine's regional settings
                    ' are.
                    strLeftDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strLeftDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strLeftDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' An employee is included only if they joined on or before the Till date and have
            ' either not left or left on or after the From date. That is, they were employed at
            ' some point in the range.
            strJoinDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)


            '---------- Company,Deparment,Designation,Grade,ShiftGroup,ShiftID,CategoryID,Paygroup,Left Date Filteration
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) drops the trailing comma. For example, ticked IDs 3 and 7
                ' give "3,7," and then "comp_id in (3,7)". Every list holds at least "0,", so the
                ' length is never too short.
                strFltr = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and " & _
                        "designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and " & _
                        "shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") and " & _
                        strLeftDateFilter.Trim & " and " & strJoinDateFilter.Trim & " "
            Else
                ' This is the same expression as the branch case above without the branch_id
                ' condition. The remaining conditions must stay in step with it when either one is
                ' changed.
                strFltr = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and " & _
                        "designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and " & _
                        "shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") and " & _
                         strLeftDateFilter.Trim & " and " & strJoinDateFilter.Trim & " "
            End If

            ' Setting RowFilter re-evaluates the view immediately, so the count read on the next
            ' line already reflects the new filter.
            Dt_EmpList.DefaultView.RowFilter = strFltr
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            ' Refresh repaints the label at once rather than waiting for the message loop.
            lblNoOfEmp.Refresh()
            ' The grid is bound to the filtered view, not the table, so it shows only the matching
            ' rows.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            If txt_Search.Text.Trim.Length > 0 Then
                ' Calling the search handler again applies any typed search text on top of the new
                ' filter, because rebinding would otherwise hide that it was ever applied.
                txt_Search_TextChanged(txt_Search, New System.EventArgs)
            End If

        Catch ex As Exception
            ' Any failure, such as a malformed filter expression, is reported through
            ' ShowErrorMessage instead of being thrown to the caller.
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region
End Class
