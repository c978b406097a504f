' Narrows the employee list on this report form to the checked companies, departments,
' designations, shift groups, shifts, grades, categories and pay groups, the chosen branch, and
' the date range. Filter_EmployeeList collects the checked ids from each grid into comma-separated
' builders that are form fields and so keep their contents after the call. It joins them into a
' DataView RowFilter expression and applies that to Dt_EmpList's default view. It then updates the
' employee count label, rebinds the grid and runs the text search again if a search term is
' present.
Imports System.Data.Odbc
Imports NotificationWindow
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Imports System.Text

Partial Public Class frm_ReportCallerPT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects Dt_EmpList, dt_Branch, Dt_EmpGroup and the selection grids to be loaded already;
    ''' when the employee table has no rows it returns without touching the current view or the
    ''' builders.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Try
            Dim strFilter, strFromDateConstraint, strTillDateConstraint As String
            Dim dr() As DataRow
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            ' The builders are replaced on every call so ids from an earlier filter never pile up.
            strDeptID = New StringBuilder : strDesigId = New StringBuilder : strGradId = New StringBuilder : strCompID = New StringBuilder : strShiftGrpID = New StringBuilder : strShiftID = New StringBuilder
            strEmpGroupID = New StringBuilder : strEmpGrpID = New StringBuilder : strPayGrpID = New StringBuilder
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull checkbox counts as 0, and only a cell equal to 1 adds the row's id with
                ' a trailing comma; checking ids 3 and 7 gives "3,7,".
                intrec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' The branch is looked up by the combo's text, with single quotes doubled so a name
            ' containing an apostrophe does not break the Select expression; a name with no match
            ' yields 0, which drops the branch condition below.
            dr = dt_Branch.Select("name='" & ddl_Branch.Text.Trim().Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intBranchID = dr(0).Item("id")
            Else
                intBranchID = "0"
            End If
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' Every row of Dt_EmpGroup is appended, with no checkbox test.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString() & ",")
            Next
            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' An empty list becomes "0," so the clause reads "in (0)" instead of the invalid "in
            ' ()"; with nothing checked in a grid, only rows whose id is 0 pass that condition.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")

            ' Dates use the invariant culture and MM/dd/yyyy inside # delimiters, the date literal
            ' form of DataColumn expressions. A row whose left_date equals 1 January 1900 passes
            ' whatever the From date is. Any other row needs left_date on or after From. If
            ' strDbType matches none of the three cases, the constraint stays Nothing and the
            ' later Trim call throws into the Catch.
            Select Case strDbType.ToUpper
                Case "SQL" : strFromDateConstraint = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS" : strFromDateConstraint = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE" : strFromDateConstraint = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select
            ' Paired with the From constraint, this keeps employees who joined by the Till date
            ' and had not left before the From date.
            strTillDateConstraint = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            ' Mid(s, 1, Length - 1) drops the trailing comma, so "3,7," becomes "3,7". The
            ' branch_id condition is added only for a positive branch id.
            If intBranchID > 0 Then
                strFilter = "comp_id in (" & Mid(strCompID.ToString(), 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString() & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")  and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString(), 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString(), 1, strPayGrpID.Length - 1) & ")  and " & strFromDateConstraint.Trim() & " and " & strTillDateConstraint.Trim() & " "
            Else
                strFilter = "comp_id in (" & Mid(strCompID.ToString(), 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")  and category_id in (" & Mid(strEmpGrpID.ToString(), 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString(), 1, strPayGrpID.Length - 1) & ") and " & strFromDateConstraint.Trim() & " and " & strTillDateConstraint.Trim() & " "
            End If
            ' The count label reflects only the rows that pass the filter, and Refresh repaints it
            ' at once rather than waiting for the next message loop pass.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            lblNoOfEmp.Refresh()
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            ' The search box's handler is called directly so a term already typed is applied again
            ' to the newly bound view.
            If txt_Search.Text.Trim.Length > 0 Then txt_Search_TextChanged(txt_Search, New System.EventArgs())
        Catch ex As Exception
            ' Any failure, such as a malformed filter expression, is reported here. Steps after
            ' the failing line are skipped, so the grid and label keep their earlier state.
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
