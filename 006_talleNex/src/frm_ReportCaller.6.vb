' Narrows the form's employee list to the rows matching the checked items in its selection grids
' and the From–Till date range. Filter_EmployeeList reads each checklist grid into a
' comma-separated id list held in class-level StringBuilder fields, resolves the branch id from
' the branch dropdown, and composes one DataView RowFilter expression from these lists plus
' left-date and join-date conditions. The filtered view is then bound to dgv_EmpList and counted
' into lblNoOfEmp. Finally the search handler runs again so that any search text still applies.
Imports System.Data.OleDb
Imports System.Text
Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

#Region "Functions"
    Private Sub Filter_EmployeeList()
        Dim resultRows() As DataRow
        Dim strFilter, strDateFilter, strLeftDate As String
        Try
            '=================== EMPLOYEE FILTER ACCORDING TO THE GRID VIEWS ================
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            ' New builders on every call keep ids from an earlier filter from piling up; when
            ' Dt_EmpList is empty the method has already exited, so the builders and the current
            ' filter stay as they were.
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
                ' A DBNull check cell counts as 0, and only a value of exactly 1 appends the row's
                ' id followed by a comma, so checked ids 3 and 7 give "3,7,".
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' The branch is looked up by its displayed name, with single quotes doubled so that a
            ' name containing an apostrophe does not break the Select expression; when no row
            ' matches, the id becomes 0.
            resultRows = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If resultRows.Length > 0 Then
                intBranchID = resultRows(0)("id")
            Else
                intBranchID = "0"
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' Every row of Dt_EmpGroup is appended here, with no check-state test like the grids
            ' use.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString + ",")
            Next

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' An empty list gets the placeholder "0," so that the IN (...) clauses below are
            ' always syntactically valid; with nothing checked, such a clause only matches rows
            ' whose id is 0.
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
            ' The left-date literal depends on the database type. SQL and ORACLE compare left_date
            ' with a quoted 1900 text value, while ACCESS uses a #...# date literal. Any other
            ' strDbType leaves strLeftDate unset, so the .Trim call while building the filter
            ' raises an exception, which the Catch reports.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' InvariantCulture with MM/dd/yyyy produces the month-first #...# literal that
                    ' DataColumn expressions parse regardless of the user's locale. Rows are kept
                    ' when left_date equals the 1900 value or falls on or after the From date.
                    strLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select
            ' Together with the left-date condition, this keeps employees who joined by the Till
            ' date and had not left before the From date.
            strDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' A positive branch id adds a branch_id condition; the 0 set above for an unmatched
            ' name omits it, so every branch is listed.
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) strips the trailing comma, turning "3,7," into "3,7". Each
                ' list holds at least "0,", so the length passed is never below 1.
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" & _
                " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") " & _
                " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " & _
                " and " & strLeftDate.Trim & " and " & strDateFilter.Trim & " "
            Else
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & _
                " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" & _
                " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" & _
                " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " & _
                " and " & strLeftDate.Trim & " and " & strDateFilter.Trim & " "

            End If

            ' The count is read from the filtered DefaultView. Refresh repaints the label right
            ' away rather than waiting for the next paint cycle.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            lblNoOfEmp.Text = "No of Employees :  " + Dt_EmpList.DefaultView.Count.ToString
            lblNoOfEmp.Refresh()
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView

            ' The search handler is called directly with an empty EventArgs so that typed search
            ' text is applied again on top of the new filter.
            If txt_Search.Text.Trim.Length > 0 Then
                txt_Search_TextChanged(txt_Search, New System.EventArgs)
            End If

        Catch ex As Exception
            ' Any exception, whether from an invalid filter expression or a failed conversion, is
            ' reported here, and every step after the failing one is skipped.
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region
End Class
