' Loads an employee list into a checkbox grid and then narrows that list by what the user ticked
' in several selection grids. Fill_GridEmployee fetches the list through BCLCommonMaster, keeps
' only employees of branches in Dt_Branch, binds the result to dgv_EmpList and resets the checkbox
' counters. Filter_forSearch turns the ticked rows of the company, department, designation, grade,
' shift group, shift, employee group and pay group grids into comma-separated ID lists. It adds
' the chosen branch and a left/joining date window to those lists, applies the combined expression
' as a RowFilter on Dt_EmpList, and returns the matching rows. Both methods share form fields
' (Dt_EmpList, intBranchID and the ID builders), so Fill_GridEmployee must have filled Dt_EmpList
' before a search.
Imports BCLWorkforce
Partial Public Class frm_ReportCallerMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a new table holding only the matching employees. It returns Nothing when Dt_EmpList
    ''' has no rows, or after showing the error when any step throws.
    ''' </summary>
    Public Function Filter_forSearch() As DataTable
        Try
            Dim EmpRowFilter, Date_Filter, Join_Filter As String
            ' This check comes before the builders are recreated, so an empty list leaves the ID
            ' fields as the previous search set them.
            If Dt_EmpList.Rows.Count = 0 Then Return Nothing
            ' The builders are recreated on every call so that IDs from an earlier search never
            ' pile up in the lists.
            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New System.Text.StringBuilder
            strShiftID = New System.Text.StringBuilder
            strEmpGroupID = New System.Text.StringBuilder

            strPayGrpID = New System.Text.StringBuilder
            strEmpGrpID = New System.Text.StringBuilder


            ' A DBNull checkbox counts as 0 and only a value of 1 appends the ID. For example,
            ' ticked rows with ids 3 and 7 give "3,7,". The other grid loops below follow the same
            ' pattern.
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' The branch is found by its displayed name, with single quotes doubled so that a name
            ' like O'Neil becomes 'O''Neil' inside the Select expression. No match sets the ID to
            ' 0, and 0 drops the branch condition further down.
            Dim drBranchlist() As DataRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If drBranchlist.Length > 0 Then
                intBranchID = drBranchlist(0).Item("id")
            Else
                intBranchID = "0"
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Every Dt_EmpGroup row is appended here whether or not it is ticked, unlike the grid
            ' loops above.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next


            ' A grid with nothing ticked gets the single ID 0, so its IN list is never empty. Such
            ' a clause then matches only rows whose column is 0 rather than every row.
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


            ' The text is chosen by strDbType. SQL and ORACLE produce identical text, while ACCESS
            ' writes the 1900 literal in # form. Rows are kept when left_date equals that 1900
            ' value or falls on or after the From date.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' The invariant culture and the month-first #...# form keep the date literal
                    ' readable by the DataView expression parser whatever the UI culture is.
                    Date_Filter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    Date_Filter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    Date_Filter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' Keeps only employees whose join_date is on or before the Till date.
            Join_Filter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' The branch clause is added only for a positive branch ID. With 0, employees of every
            ' branch still present in Dt_EmpList can match.
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) drops the trailing comma, so "3,7," becomes "3,7". The
                ' fallback "0," added above keeps Length - 1 from reaching zero.
                EmpRowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")  and " & Date_Filter.Trim & " and " & Join_Filter.Trim & " "
            Else
                EmpRowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")  and " & Date_Filter.Trim & " and " & Join_Filter.Trim & " "
            End If
            Dim dtEmp As New DataTable
            ' The filter is set on Dt_EmpList's shared DefaultView and stays there after this
            ' call. ToTable copies only the visible rows into a separate table.
            Dt_EmpList.DefaultView.RowFilter = EmpRowFilter
            dtEmp = Dt_EmpList.DefaultView.ToTable
            Return dtEmp
        Catch Ex As Exception
            ShowErrorMessage(Ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Loads the employee list, limits it to branches in Dt_Branch, and configures dgv_EmpList. It
    ''' also snapshots the list into Dt_SearchEmpList and resets the checked counter. Errors are
    ''' shown and swallowed, which leaves whatever state was reached.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            Dim drBranchlist() As DataRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If drBranchlist.Length > 0 Then
                intBranchID = drBranchlist(0).Item("id")
            Else
                intBranchID = 0
            End If
            ' The Using block disposes the data object right after the Master_info table is taken
            ' from the returned set.
            Using BCLObj As New BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = BCLObj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            strBranchID = New System.Text.StringBuilder
            ' Collects the ids of Dt_Branch rows into a comma list, which limits the employee list
            ' to those branches.
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow).Item("id").ToString()) = True, 0, Dt_Branch.Rows(intRow).Item("id").ToString())
                If intRec Then
                    strBranchID.Append(Dt_Branch.Rows(intRow).Item("id").ToString & ",")
                End If
            Next
            ' An empty branch list becomes "0" so that the IN expression stays valid.
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' Dt_EmpList is replaced by the filtered copy, so later searches in Filter_forSearch
            ' only ever see employees of these branches.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable
            ' The binding is cleared before chk is moved to the first position and the table is
            ' rebound, so the grid picks up the new column order.
            dgv_EmpList.DataSource = Nothing
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            'Fill DatatGridView
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)

            ' These width-0 columns carry the names that Filter_forSearch's row filter tests on
            ' Dt_EmpList: the IDs, left_date and join_date.
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)

            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)
            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)

            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)

            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_EmpList.Columns("chk").Frozen = True
            ' Copy gives Dt_SearchEmpList its own rows, so later filtering of Dt_EmpList does not
            ' change it.
            Dt_SearchEmpList = Dt_EmpList.Copy
            ' The total equals the number of bound rows, and the checked count starts at 0 because
            ' the list has just been reloaded.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
        Catch Ex As Exception
            ShowErrorMessage(Ex)
        End Try
    End Sub

End Class
