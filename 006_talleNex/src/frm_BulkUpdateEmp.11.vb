' Handles part of a bulk employee-update form: input checks, grid loading and date checks.
' Switching tabs decides which field combo is shown and loads its list of field groups.
' FillGridEmpGrp and FillGridShftGrp load rows through BCLCommonMaster into dgv_EmpListGroup. They
' also set strFstFldNm and strSecFldNm, which ChkDateFrmGrid later uses to find the edited column
' in dgv_EmpList, so the column it checks depends on whichever fill ran last. Shared flags such as
' blnLoad and blnEmpstatus stop the handlers from reacting while they are set.
Imports BCLWorkforce
Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

#Region "Variable"

#End Region

#Region "Controls"

#End Region

#Region "Validation "
    ''' <summary>
    ''' Filters each keystroke by the current strFieldNm, not by which control raised it; setting
    ''' e.Handled to True drops the character. For example, typing "5" while strFieldNm is "First
    ''' Name" fails IsLetter, is not a control key and is neither dot nor space, so it is dropped.
    ''' Control characters such as Backspace pass in every branch, so editing keys keep working.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            e.Handled = False
            If strFieldNm = "Card No" Or strFieldNm = "Bank Account No" Then
                If Not (Char.IsNumber(e.KeyChar) = True Or Char.IsControl(e.KeyChar) = True) Then
                    e.Handled = True
                    Exit Sub
                End If
            ElseIf (strFieldNm = "Employee Code") Or (strFieldNm = "Bank Branch Name") Or (strFieldNm = "IFSC Code") Then
                ' Accepts ASCII letters and digits, separator characters such as space, and the
                ' dot; hyphens, slashes and other punctuation are dropped.
                If Not (e.KeyChar Like "[A-Za-z0-9]" Or Char.IsControl(e.KeyChar) = True Or Char.IsSeparator(e.KeyChar) = True Or e.KeyChar Like "[. ]") Then
                    e.Handled = True
                    Exit Sub
                End If
            ElseIf strFieldNm = "First Name" Or strFieldNm = "Last Name" Or strFieldNm = "Resign Reason" Or strFieldNm = "Bank Name" Or strFieldNm = "Birth Place" Or _
            strFieldNm = "Father's First Name" Or strFieldNm = "Father's Last Name" Or strFieldNm = "Mother's First Name" Or strFieldNm = "Mother's Last Name" Or strFieldNm = "Spouse's First Name" Or strFieldNm = "Spouse's Last Name" Then
                ' Char.IsLetter also accepts non-ASCII letters, while digits are rejected; dot and
                ' space are allowed for initials and multi-word names.
                If Not (Char.IsLetter(e.KeyChar) = True Or Char.IsControl(e.KeyChar) = True Or e.KeyChar Like "[. ]") Then
                    e.Handled = True
                    Exit Sub
                End If
            ElseIf strFieldNm = "Phone No" Or strFieldNm = "Mobile No" Or strFieldNm = "Extension No" Or strFieldNm = "Emergency No" Then
                If Not (Char.IsNumber(e.KeyChar) = True Or Char.IsControl(e.KeyChar) = True) Then
                    e.Handled = True
                    Exit Sub
                End If
            Else
                ' Any field name not listed above accepts every key.
                e.Handled = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Inputs longer than 100 characters show a warning and return False, the Boolean default,
    ''' without running the regex. An empty string returns False directly. Because there is no
    ''' handler, a Nothing argument makes .Length raise an exception to the caller.
    ''' </summary>
    Public Function vldEmail(ByVal emlAddress As String) As Boolean
        Dim objRegEx As New System.Text.RegularExpressions.Regex("^([a-zA-Z0-9_\-\.]+)@[a-z0-9-]+(\.[a-z0-9-]+)*(\.[a-z]{2,3})$")
        If emlAddress.Length > 100 Then
            MessageBox.Show("Please enter valid Email ID ", "Email ID ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If emlAddress = "" Then
                vldEmail = False
            Else
                vldEmail = objRegEx.IsMatch(emlAddress)
            End If
            Exit Function
        End If
    End Function

    Private Sub TC_Filteration_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TC_Filteration.SelectedIndexChanged
        Try
            Dim strChk As String

            strChk = TC_Filteration.SelectedTab.Name
            Lbl_FieldName.Visible = True


            ' Only one of ddl_GroupField and ddl_BulkGrpFld is visible at a time, which is why
            ' both are moved to the same point (142, 9).
            If strChk = "tp_Employee" Then

                ddl_GroupField.Visible = True
                ddl_GroupField.Enabled = True
                ddl_BulkGrpFld.Visible = False
                ddl_GroupFieldDetail.Visible = False
                ddl_FieldNameOfGroup.Visible = False
                dtp_FieldDate.Visible = False
                Lbl_SelectShift.Visible = False
                Lbl_FieldName.Text = "Select Field Name"
                btn_ApplyAll.Visible = False
                btn_SaveAll.Visible = False
                ' Marks that the single-employee field path is active; the other flag is set in
                ' the group branch below.
                bln_Bulk_Emp = True
                Dim Group_Details(5) As MTGCComboBoxItem

                Group_Details(0) = New MTGCComboBoxItem("Primary Details", "", "", "")
                Group_Details(1) = New MTGCComboBoxItem("Date Details", "", "", "")
                Group_Details(2) = New MTGCComboBoxItem("Bank Details", "", "", "")
                Group_Details(3) = New MTGCComboBoxItem("Family Details", "", "", "")
                Group_Details(4) = New MTGCComboBoxItem("Contact Details", "", "", "")
                Group_Details(5) = New MTGCComboBoxItem("Other Details", "", "", "")

                ' Clearing the selection before Items.Clear leaves no index pointing into the list
                ' that is about to be replaced.
                ddl_GroupField.SelectedIndex = -1
                ddl_GroupField.Items.Clear()
                ddl_GroupField.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ddl_GroupField.Items.AddRange(Group_Details)
                ddl_GroupField.Location = New Point(142, 9)


            ElseIf strChk = "tp_Employee_Group" Then

                ddl_GroupField.Visible = False
                ddl_BulkGrpFld.Visible = True
                ddl_BulkGrpFld.Enabled = True
                ddl_GroupFieldDetail.Visible = False
                ddl_FieldNameOfGroup.Visible = False
                dtp_FieldDate.Visible = False
                Lbl_SelectShift.Visible = False
                Lbl_FieldName.Text = "Select Field Name"
                btn_ApplyAll.Visible = False
                btn_SaveAll.Visible = False
                bln_Bulk_Emp_Grp = True
                Dim Group_Details(2) As MTGCComboBoxItem

                Group_Details(0) = New MTGCComboBoxItem("Employee Group", "", "", "")
                Group_Details(1) = New MTGCComboBoxItem("Shift Group", "", "", "")
                Group_Details(2) = New MTGCComboBoxItem("Holiday Group", "", "", "")

                ddl_BulkGrpFld.SelectedIndex = -1
                ddl_BulkGrpFld.Items.Clear()
                ddl_BulkGrpFld.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ddl_BulkGrpFld.Items.AddRange(Group_Details)
                ddl_BulkGrpFld.Location = New Point(142, 9)

            Else
                ddl_GroupField.Visible = False
                ddl_GroupField.Enabled = False
                ddl_BulkGrpFld.Visible = False
                ddl_BulkGrpFld.Enabled = False
                ddl_GroupFieldDetail.Visible = False
                ddl_FieldNameOfGroup.Enabled = False
                ddl_FieldNameOfGroup.Visible = False
                dtp_FieldDate.Visible = False
                Lbl_FieldName.Visible = False
                btn_ApplyAll.Visible = False
                btn_SaveAll.Visible = False
                Lbl_SelectShift.Visible = False
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Fill Grid "

    'Fill the grid with data when Group details of employee are selected by User
    Private Sub FillGridEmpGrp(ByVal strFields As String)
        Try
            ' blnFillEmp is set here and again at the end; an exception in between goes to the
            ' Catch with the flag already True.
            blnFillEmp = True

            ' The selected group name, such as "Shift Group", is passed as the second argument to
            ' choose which master data to load; the result is read from the "Master_info" table.
            Using ObjMst As New BCLCommonMaster(G_ConString, strFields, strDatabaseType, 1)
                Dt_EmpListGrp = ObjMst.GetMasterField(strDatabaseType).Tables("Master_info")
            End Using

            ' Setting DataSource to Nothing before assigning the new table makes the grid rebind
            ' fully instead of keeping columns from the previous load.
            dgv_EmpListGroup.DataSource = Nothing
            dgv_EmpListGroup.DataSource = Dt_EmpListGrp
            dgv_EmpListGroup.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpListGroup.ReadOnly = False
            dgv_EmpListGroup.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpListGroup.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpListGroup.CreateTextBox("Card No", "Card No", 80, True, True)
            dgv_EmpListGroup.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpListGroup.CreateTextBox("Father Name", "Father Name", 150, True, True)
            dgv_EmpListGroup.CreateTextBox("Branch", "Branch/Location", 100, True, True)
            dgv_EmpListGroup.CreateTextBox("Department", "Department", 100, True, False)
            dgv_EmpListGroup.CreateTextBox("Designation", "Designation", 100, True, False)
            dgv_EmpListGroup.CreateTextBox("Grade", "Grade", 80, True, False)
            dgv_EmpListGroup.CreateTextBox("gender", "Gender", 80, True, False)
            dgv_EmpListGroup.CreateTextBox("Birth Date", "Birth Date", 80, True, False)
            dgv_EmpListGroup.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpListGroup.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            dgv_EmpListGroup.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("department_id", "department_id", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("Left Date", "Left Date", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("designation_id", "designation_id", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("category_id", "category_id", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("row_num", "row_num", 0, True, False)

            ' The employee filter is applied only after the form has finished loading.
            If blnLoad = False Then
                Filter_EmployeeList()
            End If

            ' The comparison is upper-cased, so "shift group" and "Shift Group" behave the same. A
            ' name that matches no branch adds no extra column and leaves strFstFldNm and
            ' strSecFldNm unchanged from the last fill.
            If strFields.ToUpper = "SHIFT GROUP" Then
                dgv_EmpListGroup.CreateTextBox("Shift Name", "Default Shift", 100, True, True)
                strFstFldNm = "shift_groupid"
                strSecFldNm = "shift_id"

            ElseIf strFields.ToUpper = "EMPLOYEE GROUP" Then
                ' The last argument is the first letter of strDatabaseType; an empty database type
                ' makes Substring throw, and the Catch shows the message.
                dgv_EmpListGroup.CreateCombo("category_id", "Employee Group", "category_master_tra", "name", "id", G_ConString, " group by name,id", 100, False, True, strDatabaseType.Substring(0, 1))
                strFstFldNm = "category_id"

            ElseIf strFields.ToUpper = "HOLIDAY GROUP" Then
                ' Each dialect adds a union row with an empty name and id 0, so the combo offers a
                ' blank holiday group. Access wraps id in cstr and Oracle casts the empty literal
                ' to nvarchar2(50), so both halves of the union produce matching column types.
                If strDatabaseType.ToUpper = "ACCESS" Then
                    dgv_EmpListGroup.CreateCombo("holiday_group", "Holiday Group", "holidaygroup_master", "group_name", "cstr(id)", G_ConString, " group by group_name,id  union select '' as group_name,0 as id from holidaygroup_master", 150, False, True, strDatabaseType.Substring(0, 1))
                ElseIf strDatabaseType.ToUpper = "ORACLE" Then
                    dgv_EmpListGroup.CreateCombo("holiday_group", "Holiday Group", "holidaygroup_master", "group_name", "id", G_ConString, " group by group_name,id union select cast('' as nvarchar2(50)) as group_name, 0 as id from holidaygroup_master", 150, False, True, strDatabaseType.Substring(0, 1))
                Else
                    dgv_EmpListGroup.CreateCombo("holiday_group", "Holiday Group", "holidaygroup_master", "group_name", "id", G_ConString, " group by group_name,id union select '' as group_name,0 as id from holidaygroup_master", 150, False, True, strDatabaseType.Substring(0, 1))
                End If
                strFstFldNm = "holiday_group"

            End If
            dgv_EmpListGroup.MultiSelect = False
            dgv_EmpListGroup.AllowUserToResizeRows = False
            ' DataTable.Copy takes a separate copy of structure and rows, so later edits made
            ' through the grid to Dt_EmpListGrp do not appear in Dt_SearchEmpList.
            Dt_SearchEmpList = Dt_EmpListGrp.Copy

            dgv_EmpListGroup.Enabled = True
            ' Freezing the first two columns keeps them in place while the user scrolls sideways.
            dgv_EmpListGroup.Columns(0).Frozen = True
            dgv_EmpListGroup.Columns(1).Frozen = True

            blnFillEmp = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    'Fill the grid with the employees of the selected shift group
    Private Sub FillGridShftGrp(ByVal intShftId As Integer)
        Try
            Dim dtShftGrp As New DataTable

            ' The database type is fixed to "SQL" here rather than taken from strDatabaseType, and
            ' Date.MinValue is passed as the date argument.
            Using ObjMst As New BCLCommonMaster(G_ConString, "SHIFT_GROUP", "SQL", 1)
                dtShftGrp = ObjMst.GetMasterById(intShftId, Date.MinValue, "SQL", 0).Tables("Master_info")
            End Using

            dgv_EmpListGroup.DataSource = Nothing
            dgv_EmpListGroup.DataSource = dtShftGrp
            dgv_EmpListGroup.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpListGroup.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpListGroup.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpListGroup.CreateTextBox("Card No", "Card No", 80, True, True)
            dgv_EmpListGroup.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpListGroup.CreateTextBox("Father Name", "Father Name", 150, True, True)
            dgv_EmpListGroup.CreateTextBox("Branch", "Branch/Location", 100, True, True)
            dgv_EmpListGroup.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpListGroup.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpListGroup.CreateTextBox("Shift Name", "Shift Name", 0, True, False)
            ' "Shift Name" is created a second time with different arguments and the header
            ' "Default Shift".
            dgv_EmpListGroup.CreateTextBox("Shift Name", "Default Shift", 100, False, True)
            strFstFldNm = "shift_groupid"
            strSecFldNm = "shift_id"

            dgv_EmpListGroup.Columns(0).Frozen = True
            dgv_EmpListGroup.Columns(1).Frozen = True
            dgv_EmpListGroup.MultiSelect = False
            dgv_EmpListGroup.AllowUserToResizeRows = False
            ' The snapshot goes into Dt_SearchEmpListGrp, not the Dt_SearchEmpList used by
            ' FillGridEmpGrp.
            Dt_SearchEmpListGrp = dtShftGrp.Copy

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Check field Date later than BirthDate,JoinDate"
    ''' <summary>
    ''' Returns True only when the edited date passes the rule for strFldName. The early exit, a
    ''' failed rule and any exception all return False, the Boolean default.
    ''' </summary>
    Private Function ChkDateFrmGrid(ByVal empId As Integer, ByVal dt_date As Date, ByVal strFldName As String) As Boolean
        Try
            ' The string literal is converted to a Date for the comparison; 01/01/1900 reads the
            ' same in day-first and month-first formats.
            If dt_date = "01/01/1900" Then Exit Function
            Using objMst As New BCLCommonMaster(G_ConString, "CHECK_DATES", strDatabaseType, 1)
                Dt_ChkDates = objMst.GetMaster(empId, strDatabaseType).Tables("Master_Info")
            End Using

            ' All seven stored dates are converted before any rule runs. A value
            ' Convert.ToDateTime cannot parse in any of these columns, including a DBNull, whose
            ' ToString is empty, sends control to the Catch. The function then returns False
            ' whichever field is being checked, and an empty result table does the same.
            Dim DOB As Date = Convert.ToDateTime(Dt_ChkDates.Rows(0).Item("birth_date").ToString)
            Dim JoinDate As Date = Convert.ToDateTime(Dt_ChkDates.Rows(0).Item("join_date").ToString)
            Dim ConfirmDate As Date = Convert.ToDateTime(Dt_ChkDates.Rows(0).Item("confirm_date").ToString)
            Dim ResignDate As Date = Convert.ToDateTime(Dt_ChkDates.Rows(0).Item("resig_date").ToString)
            Dim RetireDate As Date = Convert.ToDateTime(Dt_ChkDates.Rows(0).Item("retire_date").ToString)
            Dim Marriage_Date As Date = Convert.ToDateTime(Dt_ChkDates.Rows(0).Item("Marriage_Date").ToString)
            Dim LeftDate As Date = Convert.ToDateTime(Dt_ChkDates.Rows(0).Item("left_date").ToString)

            ' The value checked comes from dgv_EmpList at column strFstFldNm and row intRowSelct,
            ' with any time part removed.
            Dim dtDate As Date = Convert.ToDateTime(dgv_EmpList.Item(strFstFldNm, intRowSelct).Value).Date

            If strFldName.ToUpper = "JOINING DATE" Then
                ' DateDiff with DateInterval.Year counts calendar-year boundaries, not full years.
                ' A birth date of 31/12/2000 and a join date of 01/01/2018 give 18, although only
                ' 17 years and one day have passed. This check compares the stored birth date with
                ' the edited grid value, and rejects a difference of 18 or less.
                Dim intDiff As Integer = DateDiff(DateInterval.Year, DOB, dtDate)
                If intDiff <= 18 Then
                    MessageBox.Show("Please check...Join Date should be greater than Date of Birth", "Invalid Join Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If

            If strFldName.ToUpper = "BIRTH DATE" Then
                ' When the stored join date is 01/01/1900, the birth-date check is skipped and
                ' True is returned.
                If JoinDate = "01/01/1900" Then Return True
                ' Like the join-date rule, this counts year boundaries. A birth date of 15/06/2005
                ' and a join date of 01/01/2023 give 18 and pass, although the employee was 17
                ' when joining.
                Dim intDiff As Integer = DateDiff(DateInterval.Year, dtDate, JoinDate)
                If intDiff < 18 Then
                    MessageBox.Show("Please check...Date of Birth should not be smaller than 18", "Invalid Date Of Birth", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If

            If strFldName.ToUpper = "CONFIRM DATE" Then
                ' A confirm or left date on the join date itself gives 0 and is accepted. Only
                ' earlier dates are rejected.
                Dim intDiff As Integer = DateDiff(DateInterval.Day, JoinDate, dtDate)
                If intDiff < 0 Then
                    MessageBox.Show("Please check...Confirm Date should be greater than Date of Joining", "Invalid Confirm Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
            If strFldName.ToUpper = "LEFT DATE" Then
                Dim intDiff As Integer = DateDiff(DateInterval.Day, JoinDate, dtDate)
                If intDiff < 0 Then
                    MessageBox.Show("Please check...Left Date should be greater than Date of Joining", "Invalid Confirm Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
            If strFldName.ToUpper = "RESIGN DATE" Then
                Dim intDiff As Integer = DateDiff(DateInterval.Day, JoinDate, dtDate)
                ' Resign and retire dates must be strictly later. A resign date equal to the join
                ' date gives 0 and is rejected.
                If intDiff <= 0 Then
                    MessageBox.Show("Please check...Resigned Date should be greater than Date of Joining", "Invalid Confirm Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
            If strFldName.ToUpper = "RETIRE DATE" Then
                Dim intDiff As Integer = DateDiff(DateInterval.Day, JoinDate, dtDate)
                If intDiff <= 0 Then
                    MessageBox.Show("Please check...Resigned Date should be greater than Date of Joining", "Invalid Confirm Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
            Return True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

#Region "Check Box "
    Private Sub chk_AllEmployeeGroup_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllEmployeeGroup.CheckedChanged
        Try
            ' Does nothing while the form is loading, so setting the checkbox's initial state does
            ' not tick grid rows.
            If blnLoad = True Then Exit Sub

            If chk_AllEmployeeGroup.Checked = True Then
                For intRow As Integer = 0 To dgv_EmpListGroup.Rows.Count - 1
                    ' Writes 1 or 0 into every row's chk cell. The loop covers all rows in the
                    ' grid, not only those the user can see.
                    dgv_EmpListGroup.Item("chk", intRow).Value = 1
                Next
            Else
                For intRow As Integer = 0 To dgv_EmpListGroup.Rows.Count - 1
                    dgv_EmpListGroup.Item("chk", intRow).Value = 0
                Next
            End If
            ' Refresh repaints the grid so the changed checkbox values show at once.
            dgv_EmpListGroup.Refresh()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Combo box"

    Private Sub ddl_EmpStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_EmpStatus.SelectedIndexChanged
        Try
            ' While blnEmpstatus is True, status changes do not filter the grid; otherwise
            ' Filter_EmployeeList runs again with the new status.
            If blnEmpstatus = True Then Exit Sub
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
