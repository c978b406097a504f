' Filters the already loaded employee table in memory by what the user has picked on the form,
' then rebinds the employee grid to the result. Filter_EmployeeList gathers the checked ids from
' each selection grid into comma-terminated StringBuilder fields. It turns those ids into IN
' lists, adds a branch condition and left-date and join-date conditions, and writes the whole
' expression to the DataView RowFilter of Dt_EmpList. The count label, the grid and the search
' handler all work from that same DefaultView, so the search runs last, on top of the new filter.
Imports System.Data.OleDb
Imports System.Text
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Imports CrystalDecisions.Shared

Partial Public Class frm_SalaryReportCaller
    Inherits System.Windows.Forms.Form

    Private Sub Filter_EmployeeList()
        Dim _FilterString, StrLefDt As String

        Dim dr() As DataRow
        Try
            ' With no employees loaded the method returns at once, so the builder fields keep
            ' whatever the previous call left in them.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub

            ' The builders are form-level fields and are recreated on every call, so ids from an
            ' earlier filter do not pile up. Each id is appended with a trailing comma that is cut
            ' off when the filter is built.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strCompID = New StringBuilder
            strEmpGroupID = New StringBuilder
            strEmpGrpID = New StringBuilder
            strPayGrpID = New StringBuilder


            For Me.intRow = 0 To Me.dgv_Company.Rows.Count - 1
                ' A DBNull checkbox counts as 0 (unchecked), and only a value of 1 adds the id.
                ' For example, checking the rows with ids 3 and 7 gives "3,7,".
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Finds the branch by its display name in Dt_Branch. Single quotes are doubled so that
            ' a name containing an apostrophe does not break the Select expression. If no row
            ' matches, the id becomes 0, which later drops the branch condition altogether.
            dr = Dt_Branch.Select("name='" & Me.ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intBranchID = dr(0).Item("id")
            Else
                intBranchID = "0"
            End If

            For Me.intRow = 0 To Me.dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For Me.intRow = 0 To Me.dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For Me.intRow = 0 To Me.dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For Me.intRow = 0 To Me.dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For Me.intRow = 0 To Me.dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Every row of Dt_EmpGroup is added here, with no checkbox test, unlike the grids
            ' above.
            For Me.intRow = 0 To Me.Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow)("id").ToString & ",")
            Next

            For Me.intRow = 0 To Me.dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For Me.intRow = 0 To Me.dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' An empty list becomes "0,", so no IN clause is ever empty. When nothing is checked
            ' in a grid, the filter then matches only rows whose id in that column is 0.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")

            ' Builds the left-date condition from the database type. The 01-01-1900 value works as
            ' the "has not left" marker, so the normal case keeps employees who have not left or
            ' who left on or after the From date. The Gratuity option instead keeps only employees
            ' whose left date is after that marker.
            Select Case strDbType.ToUpper
                Case "SQL"
                    If Me.rbtn_Gratuity.Checked = True Then
                        StrLefDt = String.Format("(left_date > '01-01-1900 00:00:00')")
                    Else
                        ' Dates are formatted with the invariant culture as MM/dd/yyyy between #
                        ' signs, the date literal form that DataView filter expressions accept.
                        ' This keeps the result the same regardless of the machine's regional
                        ' settings.
                        StrLefDt = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    End If
                Case "ACCESS"
                    StrLefDt = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    StrLefDt = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' Keeps only employees who joined on or before the Till date.
            Dim StrJoin As String = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            ' Mid(s, 1, Length - 1) removes the trailing comma, so "3,7," becomes "3,7". When the
            ' branch id is 0, the branch_id condition is left out and employees from every branch
            ' match.
            If intBranchID > 0 Then
                _FilterString = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" & _
                    " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" & _
                " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") " & _
                " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " & _
                " and " & StrLefDt.Trim & " and " & StrJoin.Trim & " "
            Else
                _FilterString = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & _
                " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" & _
                " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")" & _
                " and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ")" & _
                " and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " & _
                " and " & StrLefDt.Trim & " and " & StrJoin.Trim & " "
            End If


            ' The RowFilter filters Dt_EmpList in memory without another database query. Because
            ' the grid is bound to this same DefaultView, the count shown in the label matches the
            ' rows in the grid.
            Dt_EmpList.DefaultView.RowFilter = _FilterString
            lblNoOfEmp.Text = "No of Employees :  " + Dt_EmpList.DefaultView.Count.ToString()
            lblNoOfEmp.Refresh()

            dgv_EmpList.DataSource = Dt_EmpList.DefaultView

            ' Runs the search handler again so that text already typed in the search box is
            ' applied on top of the new filter.
            If txt_Search.Text.Trim.Length > 0 Then
                txt_Search_TextChanged(txt_Search, New EventArgs)
            End If

        Catch ex As Exception
            ' Any exception, including an invalid filter expression raised when RowFilter is set,
            ' is reported through ShowErrorMessage. If it is raised at that point, the grid is not
            ' rebound.
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
