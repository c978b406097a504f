' Filters the employee list on a monthly report form by the rows ticked in several lookup grids.
' Each "all" checkbox handler for the Company, Department, Designation, Grade, Shift Group and
' Shift tabs sets the "chk" cell of every row in its grid to 1 or 0. It then calls
' Filter_EmployeeList, which reads the ticked ids from those grids and from the employee group and
' pay group grids, adds the branch and date range, and applies the result as a row filter on
' Dt_EmpList's default view. The loop counters, intRec, the id builders and intBranchID are
' form-level state shared by these methods. While blnLoad is True the handlers do nothing.
Partial Public Class frm_ReportCallerMonthly
    Inherits System.Windows.Forms.Form

    'Company Master Data MAnagement.

    'Company master end here.

    'Event for checkbox 
    'Company Tab
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        ' Ticking or clearing "all companies" sets each company row's chk cell, points
        ' Dt_SearchCompany at the same table object as Dt_Company, and refilters the employee
        ' list.
        Try
            ' While the form is still loading, nothing is changed or filtered.
            If blnLoad = True Then Exit Sub
            If chk_AllComp.Checked = True Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If

            ' The second assignment makes Dt_SearchCompany refer to Dt_Company itself, not a copy.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    'Department Tab
    Private Sub chk_AllDept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        ' Same pattern as the company handler: every department row's chk cell becomes 1 or 0,
        ' then the employee list is refiltered.
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    'Designation Tab
    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        ' Marks every designation row as ticked or unticked to match the checkbox, then refilters.
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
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

    'Grades Tab
    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        ' Marks every grade row as ticked or unticked to match the checkbox, then refilters.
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

    'ShiftGroup Tab
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        ' Marks every shift group row as ticked or unticked to match the checkbox, then refilters.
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

    'Shift Tab
    Private Sub chk_AllShift_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        ' Marks every shift row as ticked or unticked to match the checkbox, then refilters.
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

    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chk_AllField_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Rebuilds the whole row filter from the current grid ticks on every call, so the order in
    ''' which tabs were ticked does not matter. Any exception, including one from a malformed filter
    ''' expression, is caught and shown through ShowErrorMessage.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Dim selectedRows() As DataRow
        Dim strFilter As String
        Dim strEmployeeFilter As String
        Dim strDateFilter As String

        Try
            ' With no employees loaded, the filter, count label and grid binding are left as they
            ' were.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub

            ' New builders on each call stop ids from an earlier run from piling up in the lists.
            strDeptID = New Text.StringBuilder
            strDesigId = New Text.StringBuilder
            strGradId = New Text.StringBuilder
            strCompID = New Text.StringBuilder
            strShiftGrpID = New Text.StringBuilder
            strShiftID = New Text.StringBuilder
            strEmpGrpID = New Text.StringBuilder
            strPayGrpID = New Text.StringBuilder

            'Get comp list from Comp tab grid                  
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull cell counts as 0, so an untouched row is treated as unticked. IIf
                ' evaluates both branches, so the cell value is read either way.
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    ' A row is added only when its chk value equals 1. Each id is written with a
                    ' trailing comma that is stripped later.
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' The branch is found by its display name in Dt_Branch. Single quotes in the name are
            ' doubled so the Select expression stays valid.
            selectedRows = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If selectedRows.Length > 0 Then
                intBranchID = CInt(selectedRows(0).Item("id"))
            Else
                ' No matching branch gives 0, which later leaves the branch condition out of the
                ' filter.
                intBranchID = CInt("0")
            End If

            'Get Department list from dept tab grid                  
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            'Get Designation  list from designation tab grid                  
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            'Get grade id from grade tab grid                  
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next


            'Get shift group id from Shift Group tab grid                  
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next


            'Get shift id from Shift tab grid                  
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            'Get Employee Type id from Empgrp  tab grid                  
            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            'Get Employee paygroup id from paygroup  tab grid                  
            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' An empty list becomes "0,". This keeps each IN clause non-empty, so nothing ticked
            ' in a tab gives "department_id in (0)" rather than "in ()", which would not parse.
            If strDeptID.Length = 0 Then strDeptID.Append(CStr(0) & ",")
            If strCompID.Length = 0 Then strCompID.Append(CStr(0) & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(CStr(0) & ",")
            If strGradId.Length = 0 Then strGradId.Append(CStr(0) & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(CStr(0) & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(CStr(0) & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(CStr(0) & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(CStr(0) & ",")

            'Filter Condition in dataview for Employeecombo   
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' InvariantCulture with MM/dd/yyyy inside # marks gives a date literal the
                    ' DataView expression parser reads the same way whatever the machine's
                    ' regional settings.
                    strEmployeeFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strEmployeeFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strEmployeeFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' Keeps only employees who joined on or before the Till date. Together with the
            ' leaving-date test, a row passes when the employee was on the books at some point
            ' between From and Till.
            strDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' The branch_id condition is added only when a branch was found. Otherwise the filter
            ' matches employees of every branch.
            If intBranchID > 0 Then
                ' Each list's trailing comma is removed with Mid over Length minus 1. For example,
                ' "3,7," has length 4, so Mid takes 3 characters and gives "3,7".
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")" & " and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" & " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & _
                     ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & _
                     ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") and " & strEmployeeFilter.Trim & " and " & strDateFilter.Trim & " "
            Else
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" & " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & _
                     ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & _
                     ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") and " & strEmployeeFilter.Trim & " and " & strDateFilter.Trim & " "
            End If
            ' Setting RowFilter re-evaluates the view at once. The count shown next is the number
            ' of rows that pass all conditions.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            ' Refresh repaints the label straight away instead of waiting for the next paint
            ' cycle.
            lblNoOfEmp.Refresh()
            ' The grid is bound to the filtered view rather than the table, so it shows only rows
            ' that pass the filter.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            ' When the search box has text, its change handler is called again so the search is
            ' reapplied after the new filter.
            If txt_Search.Text.Trim.Length > 0 Then
                txt_Search_TextChanged(txt_Search, New System.EventArgs)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
