' Builds and narrows the employee pick list for the caller loan-advance report, and checks the
' chosen date period. Fill_EmployeeGrid loads the employee master, keeps only rows of known
' branches, binds the result to dgv_EmpList and sets up its columns. Filter_EmployeeList then
' turns the ticked rows of the company, department, designation, grade, shift group, shift,
' employee group and pay group grids into one RowFilter on Dt_EmpList's DefaultView. Both methods
' share form-level state (dt_Branch, Dt_EmpList, intBranchID, the StringBuilder id lists), so
' Fill_EmployeeGrid must run first. Validation reads the two date pickers into dt_Startval and
' dt_Endval.
Imports BCLWorkforce
Imports CustomGridView

Partial Public Class frm_ReportCallerLoanAdvance
    Inherits System.Windows.Forms.Form

#Region "Private Methods"
    Private Sub Fill_EmployeeGrid()
        Try
            ' Finds the branch whose name matches the combo text. Single quotes are doubled so a
            ' name such as O'Neil does not break the Select expression. When nothing matches,
            ' intBranchID becomes 0, which Filter_EmployeeList treats as "no branch restriction".
            Dim dr() As DataRow = dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intBranchID = dr(0)("id")
            Else
                intBranchID = 0
            End If

            ' The Using block disposes the master object as soon as the employee list table has
            ' been read from it.
            Using ObjCommon As New BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                'Employee List Field info
                Dt_EmpList = ObjCommon.GetMaster(103, strDbType).Tables("Master_info")
            End Using

            ' Rebuilt on every call so ids from an earlier load are not appended twice. The list
            ' holds every branch id in dt_Branch, not only the selected branch.
            strBranchID = New System.Text.StringBuilder()
            For intRow = 0 To dt_Branch.Rows.Count - 1
                intrec = IIf(IsDBNull(dt_Branch.Rows(intRow)("id").ToString), 0, dt_Branch.Rows(intRow)("id").ToString)
                ' Rows whose id comes out as 0 are left out of the id list.
                If intrec <> 0 Then
                    strBranchID.Append(dt_Branch.Rows(intRow)("id").ToString & ",")
                End If
            Next

            ' An empty list becomes "0," so the IN clause below stays valid, as "in (0)", instead
            ' of the malformed "in ()".
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",")
            ' Mid drops the trailing comma. For example, "3,7," becomes "3,7", giving the filter
            ' "branch_id in (3,7)".
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' ToTable copies only the rows that pass the branch filter into a new table. Later
            ' RowFilters in Filter_EmployeeList therefore start from this reduced set.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable()
            ' The grid is unbound before "chk" is moved to ordinal 0, so the rebinding below shows
            ' the checkbox as the first column.
            dgv_EmpList.DataSource = Nothing
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList

            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' Columns given 0 as the third argument carry the ids and raw dates that
            ' Filter_EmployeeList's RowFilter refers to, such as branch_id, department_id,
            ' left_date and join_date.
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)
            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)
            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            dgv_EmpList.CreateDatePicker("left_date", "left_date", 0, True, False, "MM/dd/yyyy")
            dgv_EmpList.CreateDatePicker("join_date", "join_date", 0, True, False, "MM/dd/yyyy")
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)

            dgv_EmpList.MultiSelect = False

            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Copy duplicates both the structure and the rows, so later filtering of Dt_EmpList's
            ' view does not change this table.
            Dt_SearchEmpList = Dt_EmpList.Copy

            'Count total numbers of records listed in the Grid.
            TotalCheckBoxes = dgv_EmpList.RowCount
            ' The checkbox counters restart with every row unticked, so a reload never keeps an
            ' old checked count.
            TotalCheckedCheckBoxes = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

    Private Sub btn_Exit_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Exit.Click
        Try
            ' The form is closed before the home screen is shown.
            Me.Close()
            ' The form is closed before the home screen is shown.
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the period is rejected and False when it is accepted. If an exception is
    ''' caught, the function returns the Boolean default of False.
    ''' </summary>
    Public Function Validation() As Boolean
        Dim dt_MaxVal As Date
        Try
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date

            ' The latest allowed Till date is one calendar month after From, minus one day. A From
            ' on the 15th allows Till up to the 14th of the next month. DateAdd clamps to the
            ' month end, so a From on 31 January gives 28 or 29 February, and the limit becomes
            ' the day before that.
            dt_MaxVal = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)
            ' The length check runs before the order check. A Till more than a month after From is
            ' reported as too long, even though it is in the right order.
            If dt_Endval > dt_MaxVal Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            ElseIf dt_Startval > dt_Endval Then
                MessageBox.Show("Till Date can't be greater than From Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            Else
                Validation = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    Private Sub Filter_EmployeeList()
        Dim strCriteria As String
        Dim drEmpTypeArr() As DataRow
        Dim str_JoinDateSatCriteria As String
        Dim str_LeftDateSatCriteria As String

        Try
            ' An empty list has nothing to filter. The grid and the count label are left as they
            ' are.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub

            ' Each builder is recreated so repeated filtering starts with no ids from the previous
            ' pass.
            strDeptID = New System.Text.StringBuilder()
            strDesigId = New System.Text.StringBuilder()
            strCompID = New System.Text.StringBuilder()
            strShiftGrpID = New System.Text.StringBuilder()
            strShiftID = New System.Text.StringBuilder()
            strEmpGroupID = New System.Text.StringBuilder()
            strGradId = New System.Text.StringBuilder()
            strEmpGrpID = New System.Text.StringBuilder()
            strPayGrpID = New System.Text.StringBuilder()


            'Company Select
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A null checkbox cell counts as 0. Only a value of exactly 1 adds that row's id
                ' to the list.
                intrec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'Branch Selection
            Dim dr() As DataRow = dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intBranchID = dr(0)("id")
            Else
                ' The string "0" is converted implicitly to intBranchID's type. The effect is the
                ' same as in Fill_EmployeeGrid: no match means all branches.
                intBranchID = "0"
            End If

            'Department Select
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then

                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'Designation Selection
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'Grade Selection
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'Shift Group Selection
            For intRow = 0 To dgv_ShiftGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_ShiftGrp.Item("chk", intRow).Value), 0, dgv_ShiftGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_ShiftGrp.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'Shift Selection
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'Employee Group
            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value), 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'Pay Group Selection
            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'Employee Group
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                ' Every employee group row is added, with no check on any tick state.
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow)("id").ToString & ",")
            Next

            ' Each empty list is padded to "0," so every IN clause receives at least one value. A
            ' grid with nothing ticked therefore matches only rows whose id is 0.
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",")
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")

            ' The left-date test keeps employees still employed, marked by a left_date of 1
            ' January 1900, or those who left on or after the From date. Any other strDbType
            ' leaves the criterion unset, and the Trim call below then throws into the Catch
            ' block.
            Select Case strDbType.ToUpper
                Case "SQL"
                    str_LeftDateSatCriteria = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    str_LeftDateSatCriteria = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    str_LeftDateSatCriteria = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            'For joining criteria
            str_JoinDateSatCriteria = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' The branch equality test is added only when a branch was resolved by name. Otherwise
            ' rows from every branch in the loaded list pass.
            If intBranchID > 0 Then
                strCriteria = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")" _
                    & " and branch_id =" & intBranchID.ToString() _
                    & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" _
                    & " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") " _
                    & " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")" _
                    & " and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" _
                    & " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" _
                    & " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ")" _
                    & " and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " _
                    & " and " & str_LeftDateSatCriteria.Trim & " and " & str_JoinDateSatCriteria.Trim & " "
            Else
                strCriteria = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " _
                    & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" _
                    & " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" _
                    & " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")" _
                    & " and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" _
                    & " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") " _
                    & " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ")" _
                    & " and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")" _
                    & " and " & str_LeftDateSatCriteria.Trim & " and " & str_JoinDateSatCriteria.Trim & " "
            End If
            ' The filter is applied to the view, not the table, so Dt_EmpList keeps all of its
            ' rows for the next filtering pass.
            Dt_EmpList.DefaultView.RowFilter = strCriteria
            ' The count is taken from the filtered view. Refresh repaints the label straight away,
            ' before the grid rebinds.
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString()
            lblNoOfEmp.Refresh()
            ' Binding to the view means the grid shows only the rows that pass strCriteria.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView

            'If Search Textbox is not empty then this will take place.
            If txt_Search.Text.Trim.Length > 0 Then
                ' Any text already typed in the search box is applied again on top of the new
                ' filter, so it is not lost.
                txt_Search_TextChanged(txt_Search, New System.EventArgs)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
