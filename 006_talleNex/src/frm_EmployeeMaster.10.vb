' Supports the employee master form's qualification and experience grids, the cascade of combos
' that follows an employee group choice, the shift schedule combo and the leave balance grid. Grid
' edits are checked in two places: CellEndEdit tests the finished value, and keypress filters
' attached in EditingControlShowing limit what can be typed. The Modify buttons put one grid into
' edit mode and reload the other grid, resetting its buttons. The handlers share form fields such
' as blnDataLoad (skips the grid handlers while it is set), vCurrRow, intSno, TxtBox,
' intCategoryId, intShiftGroup and intMaxEmpId. Data is read and deleted through BCLCommonMaster
' objects, each built with an operation key.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Media.SystemSounds
Imports System.Linq
Imports BCL = BCLWorkforce
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography

Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Checks a qualification cell after editing: column 0 is tested for a duplicate qualification
    ''' name, and column 2 for marks over 100. The row index goes into the shared vCurrRow field.
    ''' </summary>
    Private Sub dgv_Qualification_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Qualification.CellEndEdit
        Try
            If blnDataLoad Then Exit Sub
            vCurrRow = Me.dgv_Qualification.CurrentCell.RowIndex
            Dim vMarksObtained As Integer
            If Me.dgv_Qualification.CurrentCell.ColumnIndex = 0 Then
                Dim strqname As String = String.Empty
                strqname = IIf(IsDBNull(Me.dgv_Qualification.Item("class_name", vCurrRow).Value), "", Me.dgv_Qualification.Item("class_name", vCurrRow).Value)
                ' AcceptChanges commits the pending edit so that Compute counts the value just
                ' typed along with the existing rows.
                Dt_QualNew.AcceptChanges()
                ' Counts the rows whose class_name equals the edited name. Single quotes are
                ' doubled so the filter stays valid, so O'Level becomes 'O''Level'. A count of 2,
                ' meaning the new row plus an existing one, shows the warning.
                i = CInt(Dt_QualNew.Compute("count(class_name)", "class_name='" & strqname.Replace("'", "''") & "'"))
                If i > 1 Then
                    MessageBox.Show("Sorry Duplicate Qualification...", "Duplicate Entry   ", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    ' The duplicate value stays in the cell. Only the selection moves back to
                    ' column 0 of the row.
                    Me.dgv_Qualification.Rows(Me.dgv_Qualification.CurrentCell.RowIndex).Cells(0).Selected = True

                    Exit Sub
                End If
            ElseIf Me.dgv_Qualification.CurrentCell.ColumnIndex = 2 Then
                ' An empty (DBNull) marks cell counts as 0. A value of 100 passes, while 105 shows
                ' the message and the cell is reset to 0.
                vMarksObtained = IIf(IsDBNull(Me.dgv_Qualification.Item("marks_obtained", vCurrRow).Value), 0, Me.dgv_Qualification.Item("marks_obtained", vCurrRow).Value)
                If vMarksObtained > 100 Then
                    MessageBox.Show("Please Enter Marks %  Less Than or  Equal To 100...", "Insufficient Data Entry   ", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Me.dgv_Qualification.Item("marks_obtained", vCurrRow).Value = 0
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The grid reuses one editing TextBox across columns, so each column sets its own casing and
    ''' length limit. The numeric keypress filter is attached only for columns 2 and 4 and removed
    ''' for columns 1 and 3.
    ''' </summary>
    Private Sub dgv_Qualification_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Qualification.EditingControlShowing
        Try
            If blnDataLoad Then Exit Sub
            If Me.dgv_Qualification.CurrentCell.ColumnIndex = 1 Then
                TxtBox = CType(e.Control, TextBox)
                TxtBox.CharacterCasing = CharacterCasing.Normal
                ' Column 1 accepts free text of up to 100 characters, without the numeric filter.
                TxtBox.MaxLength = 100
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
            ElseIf Me.dgv_Qualification.CurrentCell.ColumnIndex = 2 Then
                TxtBox = CType(e.Control, TextBox)
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                ' Marks get at most 3 characters, which is enough for 100. The numeric filter
                ' above controls which characters are allowed.
                TxtBox.MaxLength = 3
            ElseIf Me.dgv_Qualification.CurrentCell.ColumnIndex = 3 Then
                TxtBox = CType(e.Control, TextBox)
                TxtBox.CharacterCasing = CharacterCasing.Normal
                TxtBox.MaxLength = 10
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
            ElseIf Me.dgv_Qualification.CurrentCell.ColumnIndex = 4 Then
                TxtBox = CType(e.Control, TextBox)
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                ' Column 4 is numeric and limited to 4 characters.
                TxtBox.MaxLength = 4
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Keypress filter for the experience grid's editing TextBox. Column 3 accepts only digits and
    ''' control keys such as Backspace. Column 2 also accepts '.', so a value like 2.5 can be typed.
    ''' </summary>
    Private Sub TextBox_Experience_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Me.dgv_Experience.CurrentCell.ColumnIndex = 3 Then
            If Not (Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        ElseIf Me.dgv_Experience.CurrentCell.ColumnIndex = 2 Then
            ' The decimal point is allowed before the digit test, because Char.IsNumber would
            ' reject it.
            If e.KeyChar = "."c Then
                e.Handled = False
            ElseIf Not (Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets up the experience grid's editing TextBox for each column. RemoveHandler runs before
    ''' AddHandler so the reused control keeps a single subscription to the filter, however often
    ''' editing starts.
    ''' </summary>
    Private Sub dgv_Experience_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Experience.EditingControlShowing
        Try
            If blnDataLoad Then Exit Sub
            ' Columns 0, 1 and 4 are free text of up to 100 characters. The filter is removed so
            ' that letters are not blocked.
            If Me.dgv_Experience.CurrentCell.ColumnIndex = 0 Or Me.dgv_Experience.CurrentCell.ColumnIndex = 1 Or Me.dgv_Experience.CurrentCell.ColumnIndex = 4 Then
                TxtBox = CType(e.Control, TextBox)
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_Experience_KeyPress
                TxtBox.CharacterCasing = CharacterCasing.Normal
                TxtBox.MaxLength = 100
            ElseIf Me.dgv_Experience.CurrentCell.ColumnIndex = 2 Then
                TxtBox = CType(e.Control, TextBox)
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_Experience_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_Experience_KeyPress
                ' Column 2 takes up to 3 characters, such as 2.5 or 12, with the decimal point
                ' allowed by the filter.
                TxtBox.MaxLength = 3
            ElseIf Me.dgv_Experience.CurrentCell.ColumnIndex = 3 Then
                TxtBox = CType(e.Control, TextBox)
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_Experience_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_Experience_KeyPress
                TxtBox.CharacterCasing = CharacterCasing.Normal
                ' Column 3 is digits only, up to 8 characters.
                TxtBox.MaxLength = 8
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the qualification grid into edit mode: it sets the edit flags, unlocks every column and
    ''' leaves only Save enabled. It then resets intRowCount, reloads the experience grid, and
    ''' restores that grid's New, Modify and Remove buttons with its Save disabled.
    ''' </summary>
    Private Sub btn_ModifyQ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ModifyQ.Click
        Try
            ' With no rows there is nothing to edit, so the flags and buttons are left unchanged.
            If Me.dgv_Qualification.RowCount <= 0 Then
                MessageBox.Show("Sorry... No Data found to Modify", "Data not Found", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            blnNewQualification = False
            blnEditQualification = True
            For j As Integer = 0 To Me.dgv_Qualification.Columns.Count - 1
                Me.dgv_Qualification.Columns(j).ReadOnly = False
            Next
            btn_NewQ.Enabled = False
            btn_ModifyQ.Enabled = False
            btn_RemoveQ.Enabled = False
            btn_SaveQ.Enabled = True
            ' intRowCount is set to 0 before the other grid is reloaded.
            intRowCount = 0
            FillGrid_Experience()
            btn_NewE.Enabled = True
            btn_ModifyE.Enabled = True
            btn_RemoveE.Enabled = True
            btn_SaveE.Enabled = False
        Catch ex1 As Exception
            MsgBox(ex1.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the qualification Modify handler. It puts the experience grid into edit mode and
    ''' reloads the qualification grid, resetting that grid's buttons.
    ''' </summary>
    Private Sub btn_ModifyE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ModifyE.Click
        Try
            If Me.dgv_Experience.RowCount <= 0 Then
                MessageBox.Show("Sorry... No Data found to Modify", "Data not Found", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            blnNewExpreience = False
            blnEditExpreience = True
            For j As Integer = 0 To Me.dgv_Experience.Columns.Count - 1
                Me.dgv_Experience.Columns(j).ReadOnly = False
            Next
            btn_NewE.Enabled = False
            btn_ModifyE.Enabled = False
            btn_RemoveE.Enabled = False
            btn_SaveE.Enabled = True
            intRowCount = 0
            FillGrid_Qualification()
            btn_NewQ.Enabled = True
            btn_ModifyQ.Enabled = True
            btn_RemoveQ.Enabled = True
            btn_SaveQ.Enabled = False
        Catch ex1 As Exception
            MsgBox(ex1.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the current qualification row, after confirmation, through BCLCommonMaster with the
    ''' EMP_Q key. The row is identified by its sno value, and an empty sno is read as 0.
    ''' </summary>
    Private Sub btn_RemoveQ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_RemoveQ.Click
        Try
            If Me.dgv_Qualification.RowCount <= 0 Then
                MessageBox.Show("Sorry... No Data found to Delete", "Data not Found", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to Delete?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                vCurrRow = Me.dgv_Qualification.CurrentCell.RowIndex
                intSno = IIf(IsDBNull(Me.dgv_Qualification.Item("sno", vCurrRow).Value), 0, Me.dgv_Qualification.Item("sno", vCurrRow).Value.ToString.Trim)
                Using objEmployee As New BCL.BCLCommonMaster(G_ConString, "EMP_Q", strDatabaseType, 1)
                    ' The sno is passed as a string. The date and the trailing 0 are fixed values,
                    ' the same ones the form's other BCL calls pass.
                    objEmployee.DeleteMaster(intSno.ToString, "01/01/1900", 0, strDatabaseType)
                End Using
            End If
            ' The grid reloads whether the user answered Yes or No.
            FillGrid_Qualification()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the qualification delete, but it uses the experience grid and the EMP_E key.
    ''' </summary>
    Private Sub btn_RemoveE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_RemoveE.Click
        Try
            If Me.dgv_Experience.RowCount <= 0 Then
                MessageBox.Show("Sorry... No Data found to Delete", "Data not Found", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to Delete?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                vCurrRow = Me.dgv_Experience.CurrentCell.RowIndex
                intSno = IIf(IsDBNull(Me.dgv_Experience.Item("sno", vCurrRow).Value), 0, Me.dgv_Experience.Item("sno", vCurrRow).Value.ToString.Trim)
                Using objEmployee As New BCL.BCLCommonMaster(G_ConString, "EMP_E", strDatabaseType, 1)
                    objEmployee.DeleteMaster(intSno.ToString, "01/01/1900", 0, strDatabaseType)
                End Using
            End If
            ' The experience grid reloads after the prompt, whatever the answer.
            FillGrid_Experience()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Enter in the date of birth picker moves focus to the next control, the same as Tab.
    ''' </summary>
    Private Sub dtp_DOB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_DOB.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' Runs when the employee group changes. It resolves the group row and then rebuilds the
    ''' weekly-off, shift roster and shift combos for that group and the current shift group.
    ''' </summary>
    Private Sub ddl_EmpCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_EmpGroup.SelectedIndexChanged
        Try
            ' Finds the group by its displayed name, with quotes escaped. An unknown name gives an
            ' empty array, and then the category id becomes 0.
            Dim rowGroup() As DataRow = Dt_EmpGroup.Select("name='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'")
            ' The probation period is filled from the group's probation_month only when the
            ' employment type is Probation. Otherwise it is cleared.
            If ddl_EmploymentType.Text = "Probation" AndAlso rowGroup.Length > 0 Then
                txt_ProbationPeriod.Text = Val(rowGroup(0).Item("probation_month"))
            Else
                txt_ProbationPeriod.Text = ""
            End If
            If rowGroup.Length > 0 Then
                intCategoryId = Val(rowGroup(0).Item("id"))
            Else
                intCategoryId = 0
            End If
            Dt_WeeklyOff = New DataTable
            Using objCategory As New BCL.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDatabaseType, intGlobalUserID)
                ' Loads every category's weekly-off settings, then the filter below keeps the
                ' selected category, for example id=5.
                Dt_WeeklyOff = objCategory.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            Dt_WeeklyOff.DefaultView.RowFilter = "id=" & intCategoryId.ToString & ""
            Dim dt_Weekly As DataTable
            dt_Weekly = New DataTable
            ' ToTable copies only the filtered rows, so the combos are bound to the one matching
            ' category.
            dt_Weekly = Dt_WeeklyOff.DefaultView.ToTable
            dt_Weekly.DefaultView.RowFilter = ""
            'Weekly off Combo
            ddl_WeeklyOff_I.SelectedIndex = -1
            ddl_WeeklyOff_I.Items.Clear()
            ddl_WeeklyOff_I.LoadingType = CustomComboBox.CaricamentoCombo.Maser
            ' Both weekly-off combos are bound to the same filtered table. The first shows
            ' first_weekly_off and the second shows second_weekly_off, and each selects row 0 when
            ' one exists.
            ddl_WeeklyOff_I.SourceDataString = {"first_weekly_off", "id"}
            ddl_WeeklyOff_I.SourceDataTable = dt_Weekly
            If dt_Weekly.Rows.Count > 0 Then
                ddl_WeeklyOff_I.SelectedIndex = 0
            End If
            dt_Weekly.DefaultView.RowFilter = ""
            ddl_WeeklyOff_II.SelectedIndex = -1
            ddl_WeeklyOff_II.Items.Clear()
            ddl_WeeklyOff_II.LoadingType = CustomComboBox.CaricamentoCombo.Maser
            ddl_WeeklyOff_II.SourceDataString = {"second_weekly_off", "id"}
            ddl_WeeklyOff_II.SourceDataTable = dt_Weekly
            If dt_Weekly.Rows.Count > 0 Then
                ddl_WeeklyOff_II.SelectedIndex = 0
            End If

            ' Resolves the shift group id in the same way as the category, giving 0 when the name
            ' is not found.
            Dim rowGroup1() As DataRow = Dt_ShiftGroup.Select("name='" & ddl_ShiftGroup.Text.Trim.Replace("'", "''") & "'")
            If rowGroup1.Length > 0 Then
                intShiftGroup = Val(rowGroup1(0).Item("id"))
            Else
                intShiftGroup = 0
            End If
            Dt_ShiftRosterFill = New DataTable
            Using objEmployee As New BCL.BCLCommonMaster(G_ConString, "FILL_COMBO_ROSTER", strDatabaseType, 1)
                Dt_ShiftRosterFill = objEmployee.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' Keeps only rosters that match both ids, for example category_id=5 and
            ' shift_grp_id=2.
            Dt_ShiftRosterFill.DefaultView.RowFilter = "category_id=" & intCategoryId.ToString & " and shift_grp_id=" & intShiftGroup.ToString & ""
            Dt_ShiftRoster = Dt_ShiftRosterFill.DefaultView.ToTable
            ddl_ShiftRoster.SelectedIndex = -1
            ddl_ShiftRoster.Items.Clear()
            Dim drShift As DataRow
            ' Adds a None row with id 0 so that an employee can be left without a roster, even
            ' when no roster matches. The table is then sorted by id.
            drShift = Dt_ShiftRoster.NewRow
            drShift.Item("id") = 0
            drShift.Item("name") = "None"
            Dt_ShiftRoster.Rows.Add(drShift)
            Dt_ShiftRoster.AcceptChanges()
            SortTable(Dt_ShiftRoster, "id")
            ddl_ShiftRoster.LoadingType = CustomComboBox.CaricamentoCombo.Maser
            ddl_ShiftRoster.SourceDataString = {"name", "id", "start_date", "end_date"}
            ddl_ShiftRoster.SourceDataTable = Dt_ShiftRoster
            ' A new employee gets the first roster. An existing employee's roster is restored by
            ' name from row 0 of Dt_SelectedEmployee.
            If blnNew = True And ddl_ShiftRoster.Items.Count > 0 Then
                ddl_ShiftRoster.SelectedIndex = 0
            Else
                ddl_ShiftRoster.Text = Dt_SelectedEmployee.Rows(0)("Roster Name").ToString
            End If
            Dt_ShiftMst = New DataTable
            Dim dt_Shift = New DataTable
            Using objEmployee As New BCL.BCLCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
                ' Loads the shift details of the selected shift group. Rows whose grp_id is 0 are
                ' dropped before binding.
                dt_Shift = objEmployee.GetMasterById(intShiftGroup, "01/01/1900", strDatabaseType, 0).Tables("Master_info")
            End Using
            dt_Shift.DefaultView.RowFilter = "grp_id<>0"
            Dt_ShiftMst = dt_Shift.DefaultView.ToTable
            ddl_ShiftEmp.SelectedIndex = -1
            ddl_ShiftEmp.Items.Clear()
            ddl_ShiftEmp.LoadingType = CustomComboBox.CaricamentoCombo.Maser
            ddl_ShiftEmp.SourceDataString = {"name", "id", "start_time", "end_time"}
            ddl_ShiftEmp.SourceDataTable = Dt_ShiftMst
            If blnNew = True And ddl_ShiftEmp.Items.Count > 0 Then
                ddl_ShiftEmp.SelectedIndex = 0
            Else
                ' Unlike the roster combo above, the shift name is restored only when a selected
                ' employee row exists.
                If (Dt_SelectedEmployee.Rows.Count > 0) Then
                    ddl_ShiftEmp.Text = Trim(Dt_SelectedEmployee.Rows(0)("Shift Name").ToString)
                End If
            End If
            ' DropDownList limits the shift combo to its list items, so free text cannot be
            ' entered.
            ddl_ShiftEmp.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub ''category dropdown
    ''' <summary>
    ''' Loads the roster schedules of employee intMaxEmpId for the month in dtp_ShiftMonth. The
    ''' combo shows name and also carries roster_id, start_date and end_date, and the first schedule
    ''' is selected when any exist.
    ''' </summary>
    Private Sub Fill_Combo_ShiftSchedule()
        Try
            Dt_RosterScheduleCombo = New DataTable
            Using objEmployee As New BCL.BCLCommonMaster(G_ConString, "ROSTER_SCHEDULE", strDatabaseType, 1)
                Dt_RosterScheduleCombo = objEmployee.GetMasterById(intMaxEmpId, dtp_ShiftMonth.Value, strDatabaseType, 0).Tables("Master_info")
            End Using
            ddl_ShiftScheduler.Items.Clear()
            ddl_ShiftScheduler.Text = ""
            ddl_ShiftScheduler.LoadingType = CustomComboBox.CaricamentoCombo.Maser
            ddl_ShiftScheduler.SourceDataString = {"name", "roster_id", "start_date", "end_date"}
            ddl_ShiftScheduler.SourceDataTable = Dt_RosterScheduleCombo
            If ddl_ShiftScheduler.Items.Count > 0 Then ddl_ShiftScheduler.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the leave balance grid. A new employee, or one whose balances are being edited,
    ''' gets rows from FILL_EMP_LEAVE_ADD using the leave group id and employee id. Otherwise the
    ''' saved balances come from FILL_EMP_LEAVE_MODIFY using the employee id.
    ''' </summary>
    Private Sub Fill_LeaveGrid()
        Try
            ' The leave group is resolved by group_name. An unknown name gives 0, which is passed
            ' to the add query as is.
            Dim rowGroup() As DataRow = Dt_LeaveGroup.Select("group_name='" & ddl_LeaveGroup.Text.Trim.Replace("'", "''") & "'")
            If rowGroup.Length > 0 Then
                intLeaveGroup = Val(rowGroup(0).Item("id"))
            Else
                intLeaveGroup = 0
            End If
            If blnNew = True Or blnEditLeaveBalance = True Then
                Using objEmpLeave As New BCL.BCLCommonMaster(G_ConString, "FILL_EMP_LEAVE_ADD", strDatabaseType, 1)
                    Dt_EmpLeave = objEmpLeave.GetMasterById(intLeaveGroup.ToString, "01/01/1900", strDatabaseType, intMaxEmpId).Tables("Master_info")
                End Using
            Else
                Using objEmpLeave As New BCL.BCLCommonMaster(G_ConString, "FILL_EMP_LEAVE_MODIFY", strDatabaseType, 1)
                    Dt_EmpLeave = objEmpLeave.GetMasterById(intMaxEmpId.ToString, "01/01/1900", strDatabaseType, 0).Tables("Master_info")
                End Using
            End If
            ' The data source is cleared before rebinding so that the grid is rebuilt from
            ' Dt_EmpLeave.
            dgv_LeaveDetail.DataSource = Nothing
            dgv_LeaveDetail.DataSource = Dt_EmpLeave
            ' Columns are defined in display order. The key and bookkeeping columns, such as
            ' employee_id, leave_group, leave_id, carry_forward and for_year, get a width of 0.
            dgv_LeaveDetail.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_LeaveDetail.CreateTextBox("leave_group", "leave_group", 0, True, False)
            dgv_LeaveDetail.CreateTextBox("leave_id", "leave_id", 0, True, False)
            dgv_LeaveDetail.CreateTextBox("name", "Leave Name", 100, True, True)
            dgv_LeaveDetail.CreateTextBox("max_alwd", "Max Allowed", 100, True, True)
            dgv_LeaveDetail.CreateTextBox("opening", "OpeningLeave", 100, False, True)
            dgv_LeaveDetail.CreateTextBox("Previous_Balance", "PreBalance", 70, False, True)
            dgv_LeaveDetail.CreateTextBox("Already_Availed", "Availed", 60, False, True)
            dgv_LeaveDetail.CreateTextBox("taken", "Taken", 60, True, True)
            dgv_LeaveDetail.CreateTextBox("EncashDay", "Encash", 60, True, True)
            dgv_LeaveDetail.CreateTextBox("balance", "BalanceLeave", 100, True, True)
            dgv_LeaveDetail.CreateTextBox("current_balance", "Curr.Balance", 100, True, True)
            dgv_LeaveDetail.CreateTextBox("carry_forward", "carry_forward", 0, True, False)
            dgv_LeaveDetail.CreateTextBox("for_year", "for_year", 0, True, False)
            ' The leave name column fills the leftover width. The other visible columns keep fixed
            ' widths.
            dgv_LeaveDetail.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_LeaveDetail.AllowUserToAddRows = False
            dgv_LeaveDetail.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_LeaveDetail.MultiSelect = False
            dgv_LeaveDetail.AllowUserToResizeRows = False
            dgv_LeaveDetail.DefaultCellStyle.ForeColor = Color.Black
            ' The first row's for_year sets the year picker and date_MinStart. An empty result
            ' leaves both unchanged.
            If (Dt_EmpLeave.Rows.Count > 0) Then
                dtp_ForYear.Value = CDate(Dt_EmpLeave.Rows(0)("for_year").ToString)
                date_MinStart = CDate(Dt_EmpLeave.Rows(0)("for_year").ToString)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
