' Narrows the employee table to the rows matching the form's current selections. Ticked rows in
' each selection grid become comma-separated id lists, the branch combo becomes a branch id, and
' the two date pickers become join-date and leave-date conditions. These are joined into one row
' filter on the table's default view, which is then bound to the employee grid. The visible count
' is shown and any search text is applied again on top. The id builders and branch id are
' class-level fields that this method resets and refills on each call.
Imports System.Text

Partial Public Class frmLeaveReportCaller
    Inherits System.Windows.Forms.Form

#Region "Filter Employee List"

    Private Sub Filter_EmployeeList()
        Dim strEmp, strJoin As String
        Dim drArr() As DataRow
        Try
            ' With an empty table the method returns before the builders are reset, so they keep
            ' whatever the previous call left in them.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            ' Fresh builders on every call stop ids from an earlier filter from piling up in the
            ' IN lists.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strEmpGroupID = New StringBuilder
            strPayGrpID = New StringBuilder
            strEmpGrpID = New StringBuilder

            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull check cell counts as 0. Only a cell whose value equals 1 adds its id
                ' plus a comma, so ticked rows with ids 3 and 7 give "3,7,".
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' Apostrophes in the branch name are doubled to keep the Select expression valid. When
            ' no row matches, the id is 0, and the branch condition is then left out of the filter
            ' below.
            drArr = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If drArr.Length > 0 Then
                intBranchID = drArr(0)("id")
            Else
                intBranchID = "0"
            End If
            'Dept
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'desig
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'grade
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'shift Group
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'shift
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'Emp Group
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                ' Unlike the grids, every row of this table is added without checking any tick.
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString + ",")
            Next
            'Type form employee
            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'PayGrp
            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' An empty list gets "0,". This keeps each IN clause non-empty and lets the
            ' trailing-comma trim below work; with nothing ticked in a grid the condition becomes
            ' "in (0)".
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
            ' The leave-date test keeps employees whose left_date is the 1900 placeholder or falls
            ' on or after the From date. A database type other than these three leaves strJoin
            ' unset, so the later Trim raises an exception that the Catch block reports.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' The invariant culture with MM/dd/yyyy inside # delimiters makes the date
                    ' literal month-first whatever the user's regional settings are.
                    strJoin = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strJoin = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strJoin = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' strEmp first holds only the join-date condition (joined on or before the Till date)
            ' and is then reused as the tail of the full filter string.
            strEmp = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) drops each list's trailing comma, so "3,7," becomes "3,7"
                ' inside "in (...)". The branch condition is added only when a branch id above 0
                ' was found.
                strEmp = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")  and " & strJoin.Trim & " and " & strEmp.Trim & " "
            Else
                ' This is the same filter as above without the branch_id condition, so all
                ' branches match.
                strEmp = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")  and " & strJoin.Trim & " and " & strEmp.Trim & " "
            End If
            ' Setting RowFilter on the default view filters in memory without changing the table's
            ' rows, and the view's Count then reflects only the matching rows.
            Dt_EmpList.DefaultView.RowFilter = strEmp
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            ' Refresh repaints the label at once instead of waiting for the next paint cycle.
            lblNoOfEmp.Refresh()

            ' The grid is bound to the filtered view rather than the table, so it shows only the
            ' rows that pass the filter.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            If txt_Search.Text.Trim.Length > 0 Then
                ' The search handler is called directly so text already typed in the search box is
                ' applied again after the new filter replaces the view's filter.
                Call txt_Search_TextChanged(txt_Search, New System.EventArgs())
            End If
        Catch ex As Exception
            ' On any error the message is shown and the view keeps whatever filter it had before
            ' this call.
            ShowErrorMessage(ex)
            Exit Sub

        End Try

    End Sub

#End Region

End Class
