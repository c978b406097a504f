' Filters the form's employee list by the ticked rows of the company, department, designation,
' grade, shift group, shift, employee group and pay group grids, a branch drop-down and a
' from/till date range. The designation, grade, shift group and shift "select all" boxes tick or
' clear every row's chk cell in their grid and then call Filter_EmployeeList. That method turns
' the ticked ids into comma lists, builds a DataView RowFilter expression and binds the filtered
' view to dgv_EmpList. Every handler does nothing while blnLoad is True, and any text already in
' txt_Search is reapplied after each filter.
Imports System.Text

Partial Public Class frm_ReportLeftJoin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ticks or clears every designation row, then refilters so the designation_id list matches the
    ''' new ticks.
    ''' </summary>
    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            ' While blnLoad is True the handler returns at once, so changing the box in that state
            ' neither rewrites the grid nor runs the filter.
            If blnLoad = True Then Exit Sub
            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    ' Writes 1 because Filter_EmployeeList collects a row's id only when its chk
                    ' value equals 1.
                    dgv_Designation.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the designation box, feeding the grade_id list of the filter.
    ''' </summary>
    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, feeding the shift_groupid list of the filter.
    ''' </summary>
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, feeding the shift_id list of the filter.
    ''' </summary>
    Private Sub chk_AllShift_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ticks or clears every employee row; unlike the other select-all handlers it does not
    ''' refilter, because the employee ticks are not part of the filter expression.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If blnLoad = True Then Exit Sub
            ' blnCheckAll stays True only while the rows are being rewritten and is set back to
            ' False at the end.
            blnCheckAll = True
            If chk_AllEmp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Dt_SearchEmpList = New DataTable
            ' Assigning the table replaces the new DataTable at once, so Dt_SearchEmpList ends up
            ' referring to the same table object as Dt_EmpList.
            Dt_SearchEmpList = Dt_EmpList
            blnCheckAll = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one RowFilter from all the criteria grids and the date pickers, applies it to
    ''' Dt_EmpList.DefaultView, updates the employee count and rebinds the grid.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Dim DtrEmp As DataRow()
        Dim strFromCondition As String
        Dim strToCondition As String
        Dim strFilterCondition As String
        Try
            ' With no employees loaded it returns before touching any builder, so the previous
            ' filter and binding stay as they were.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            ' Fresh builders on each call keep ids from an earlier filter from piling up in the
            ' lists.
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
                ' A DBNull chk cell counts as 0, so only rows whose chk is exactly 1 add their id.
                ' For example, ticked ids 3 and 7 give "3,7,".
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Looks up the branch by its displayed name, with single quotes doubled for the Select
            ' expression; an unknown name gives 0, which leaves out the branch clause further
            ' down.
            DtrEmp = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If DtrEmp.Length > 0 Then
                intBranchID = DtrEmp(0)("id")
            Else
                intBranchID = "0"
            End If


            ' The department, designation, grade, shift group, shift, employee group and pay group
            ' loops below collect ticked ids the same way as the company loop.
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

            ' Takes every id in Dt_EmpGroup whether or not anything is ticked.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next

            ' An empty list becomes "0," so that each IN clause still has a value; a grid with
            ' nothing ticked then matches only rows whose id is 0 instead of making the expression
            ' invalid.
            If strDeptID.Length = 0 Then strDeptID.Append(CStr(0) & ",")
            If strCompID.Length = 0 Then strCompID.Append(CStr(0) & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(CStr(0) & ",")
            If strGradId.Length = 0 Then strGradId.Append(CStr(0) & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(CStr(0) & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(CStr(0) & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(CStr(0) & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(CStr(0) & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(CStr(0) & ",")

            ' Keeps employees whose left_date is the 1900-01-01 value or falls on or after the
            ' From date. Only the way that 1900 value is written changes with the database type.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' The invariant culture with MM/dd/yyyy puts the month first whatever the
                    ' system locale is, which is the order the #...# date literal in a DataView
                    ' filter expects.
                    strFromCondition = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strFromCondition = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strFromCondition = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' Together with the from condition, this keeps anyone who joined by the Till date and
            ' had not left before the From date, which means anyone employed during part of the
            ' range.
            strToCondition = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' The branch clause is added only for a branch found in Dt_Branch; otherwise every
            ' branch is included.
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) drops the trailing comma, so "3,7," becomes "3,7" inside
                ' "comp_id in (3,7)".
                strFilterCondition = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")  and " & strFromCondition.Trim & " and " & strToCondition.Trim & " "
            Else
                strFilterCondition = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")  and " & strFromCondition.Trim & " and " & strToCondition.Trim & " "
            End If

            ' Filtering the DefaultView leaves the rows of Dt_EmpList unchanged; only the view
            ' that the grid and the count label read from is narrowed.
            Dt_EmpList.DefaultView.RowFilter = strFilterCondition
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            lblNoOfEmp.Refresh()
            ' Binding the view means later RowFilter changes show in the grid without binding it
            ' again.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView

            ' Rebinding shows every filtered row again, so a search term the user has already
            ' typed is applied once more by calling its handler directly.
            If txt_Search.Text.Trim.Length > 0 Then
                txt_Search_TextChanged(txt_Search, New System.EventArgs)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


End Class
