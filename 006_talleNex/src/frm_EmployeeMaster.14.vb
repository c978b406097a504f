' Drives the employee master form's reactions to user input. Choosing a shift group reloads the
' shift and roster combos from the data layer and picks their selection by new or edit mode. The
' roster button applies the chosen roster and refreshes the calendar and schedule list. The check
' boxes switch the detail panels and the set of tab pages, and Enter in many inputs moves focus as
' Tab does. In the leave grid, editing is limited to numeric input and entering a cell caches that
' row's leave figures. The handlers share the form's mode flags (blnFormLoad, blnDataLoad, blnNew,
' blnEdit) and tables, and btn_Roster reads Dt_ShiftRoster, which only the shift group handler
' builds.
Imports BCLWorkforce

Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    '--------------------------------------- Employee Information ---------------------------------------
#Region "Employee Information"
    ''' <summary>
    ''' Resolves the chosen group name to an id and applicable month. It then fills ddl_ShiftEmp
    ''' with the group's shifts and ddl_ShiftRoster with the rosters matching both the employee
    ''' category and the group, setting each selection from the form mode and the saved employee
    ''' row.
    ''' </summary>
    Private Sub ddl_ShiftGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_ShiftGroup.SelectedIndexChanged
        Try
            Dim ApplicableMonth As Date
            ' Skipped while the form loads, so that filling the combos does not start database
            ' reloads.
            If blnFormLoad Then Exit Sub
            If ddl_ShiftGroup.Text.Trim.Length = 0 Then Exit Sub
            ' Quotes are doubled so names with apostrophes stay valid filter literals; O'Neil
            ' becomes name='O''Neil'.
            Dim DtTemp() As DataRow = Dt_ShiftGroup.Select("name='" & ddl_ShiftGroup.Text.Trim.Replace("'", "''") & "'")
            If DtTemp.Length > 0 Then
                ' If no row matches, intShiftGroup keeps the value from the previous call and
                ' ApplicableMonth stays at the default Date.
                intShiftGroup = Val(DtTemp(0)("id"))
                ApplicableMonth = DtTemp(0)("Applicable_Month")
            End If

            ' Comparing with Nothing tests for the type's default, so a zero group id stops here
            ' before any database call.
            If intShiftGroup = Nothing Then Exit Sub
            Dim Dt_Temp As DataTable
            Dt_ShiftMst = New DataTable
            Dt_Temp = New DataTable
            Using objMaster = New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
                Dt_Temp = objMaster.GetMasterById(intShiftGroup, ApplicableMonth, strDatabaseType, 0).Tables("Master_info")
            End Using
            ' Only rows with a non-zero grp_id are kept, and ToTable copies them into the table
            ' the combo binds to.
            Dt_Temp.DefaultView.RowFilter = "grp_id<>0"
            Dt_ShiftMst = Dt_Temp.DefaultView.ToTable
            ' The selection is cleared before the items, and the four source columns give the
            ' combo its display, key and time fields in that order.
            ddl_ShiftEmp.SelectedIndex = -1
            ddl_ShiftEmp.Items.Clear()
            ddl_ShiftEmp.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
            ddl_ShiftEmp.SourceDataString = New String(3) {"name", "id", "start_time", "end_time"}
            ddl_ShiftEmp.SourceDataTable = Dt_ShiftMst
            ' Three cases. New mode takes the first shift. Edit mode with a different group than
            ' before blanks the text so a shift must be chosen. Otherwise the employee's saved
            ' shift name is shown, which needs at least one row in Dt_SelectedEmployee.
            If blnNew = True And ddl_ShiftEmp.Items.Count > 0 Then
                ddl_ShiftEmp.SelectedIndex = 0
            ElseIf blnEdit = True And ddl_ShiftEmp.Items.Count > 0 And strPrevShiftGrp <> ddl_ShiftGroup.Text.Trim And strPrevShiftGrp <> Nothing Then
                ddl_ShiftEmp.Text = ""
            Else
                ddl_ShiftEmp.Text = Dt_SelectedEmployee.Rows(0).Item("Shift Name").ToString
            End If

            Dt_ShiftRosterFill = New DataTable
            ' Every roster is fetched, then narrowed here in memory rather than by the query.
            Using objMaster = New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "FILL_COMBO_ROSTER", strDatabaseType, 1)
                Dt_ShiftRosterFill = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ' For category 3 and group 5, the filter reads "category_id=3 and shift_grp_id=5".
            Dt_ShiftRosterFill.DefaultView.RowFilter = "category_id=" & intCategoryId.ToString & " and shift_grp_id=" & intShiftGroup.ToString & ""
            Dt_ShiftRoster = Dt_ShiftRosterFill.DefaultView.ToTable
            ddl_ShiftRoster.SelectedIndex = -1
            ddl_ShiftRoster.Items.Clear()
            ' The added "None" row has id 0, which btn_Roster treats as no roster. AcceptChanges
            ' marks it unchanged like the loaded rows.
            Dim NewRow As DataRow = Dt_ShiftRoster.NewRow()
            NewRow("id") = 0
            NewRow("name") = "None"
            Dt_ShiftRoster.Rows.Add(NewRow)
            Dt_ShiftRoster.AcceptChanges()
            SortTable(Dt_ShiftRoster, "id")

            ddl_ShiftRoster.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
            ddl_ShiftRoster.SourceDataString = New String(3) {"name", "id", "start_date", "end_date"}
            ddl_ShiftRoster.SourceDataTable = Dt_ShiftRoster
            ' New mode takes the first item. In edit mode a single item means only "None" exists,
            ' so that is selected. Otherwise the saved roster name is shown.
            If blnNew = True And ddl_ShiftRoster.Items.Count > 0 Then
                ddl_ShiftRoster.SelectedIndex = 0
            ElseIf blnEdit = True And ddl_ShiftRoster.Items.Count = 1 Then
                ddl_ShiftRoster.Text = ""
                ddl_ShiftRoster.SelectedIndex = 0
            Else
                ddl_ShiftRoster.Text = Dt_SelectedEmployee.Rows(0).Item("Roster Name").ToString
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' In edit mode, F2 on the calendar runs the same handler as the ToolStripMenuItem1 menu item.
    ''' </summary>
    Private Sub dgv_ShiftCalender_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv_ShiftCalender.KeyDown
        Try
            If blnEdit = True AndAlso e.KeyCode = Keys.F2 Then
                Call ToolStripMenuItem1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#Region "Checked Change"
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        ' Ignored during data load. Otherwise the branch key in Col2 is converted with CInt and
        ' used to generate the employee code.
        If blnDataLoad Then Exit Sub
        If ddl_Branch.SelectedItem Is Nothing Then Exit Sub
        EmpCodeGen(CInt(ddl_Branch.SelectedItem.Col2))
    End Sub
    ''' <summary>
    ''' Works as an accordion with chk_DateDetails: checking one expands its panel and collapses and
    ''' unchecks the other. Me.Created skips this while the form is being built.
    ''' </summary>
    Private Sub chk_GroupDtl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_GroupDtl.CheckedChanged
        If Not Me.Created Then Exit Sub
        If chk_GroupDtl.Checked Then
            pnl_GroupDtl.AutoSize = True
            chk_GroupDtl.Text = "Group Details(-)"
            pnl_Date.AutoSize = False
            chk_DateDetails.Text = "Date Details(+)"
            ' Unchecking fires chk_DateDetails' handler, whose Else branch repeats the collapse
            ' without touching chk_GroupDtl, so the two handlers do not call each other in a loop.
            chk_DateDetails.Checked = False
        Else
            pnl_GroupDtl.AutoSize = False
            chk_GroupDtl.Text = "Group Details(+)"
        End If
    End Sub
    Private Sub chk_DateDetails_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_DateDetails.CheckedChanged
        If Not Me.Created Then Exit Sub
        If chk_DateDetails.Checked Then
            pnl_Date.AutoSize = True
            chk_DateDetails.Text = "Date Details(-)"
            pnl_GroupDtl.AutoSize = False
            chk_GroupDtl.Text = "Group Details(+)"
            chk_GroupDtl.Checked = False
        Else
            pnl_Date.AutoSize = False
            chk_DateDetails.Text = "Date Details(+)"
        End If
    End Sub
#End Region

#Region "Selected Index Change"

    ''' <summary>
    ''' Refills the permanent-address city list for the new state unless data is being loaded.
    ''' </summary>
    Private Sub ddl_State_Per_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_State_Per.SelectedIndexChanged
        If blnDataLoad Then Exit Sub
        Fill_CityPer_Combo()
    End Sub

#End Region

#Region "Key Press"
    Private Sub dtp_Marriage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_Marriage.KeyPress
        ' Enter is turned into Tab so the user moves to the next field; the same pattern recurs in
        ' the key handlers below.
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub dtp_Retired_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_Retired.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
#End Region

#Region "All Tabs Checked"
    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            ' No page is selected while the pages go, as after a Clear: Mono's tab control moves
            ' the focus off a removed page before it drops the selected page, and then reads the
            ' page that is gone.
            tc_EmpDetails.SelectedIndex = -1
            ' Checked rebuilds the full page set in a fixed order, which sets the tab order.
            ' Payroll adds nine pages, including the two PF pages; otherwise seven are added and
            ' the nomination button is hidden. Unchecked leaves only the personal info page.
            If chk_AllTabs.Checked = True Then
                tc_EmpDetails.TabPages.Clear()
                If m_Variable.blnIsPayroll Then
                    tc_EmpDetails.TabPages.Add(Tb_Personal_Info)
                    tc_EmpDetails.TabPages.Add(tb_EmpDtl)
                    tc_EmpDetails.TabPages.Add(tb_AlwDed)
                    tc_EmpDetails.TabPages.Add(tb_Leave)
                    tc_EmpDetails.TabPages.Add(tb_Shift)
                    tc_EmpDetails.TabPages.Add(tb_QualificationNExperience)
                    tc_EmpDetails.TabPages.Add(tb_Communication)
                    tc_EmpDetails.TabPages.Add(tb_Pf_Esic)
                    tc_EmpDetails.TabPages.Add(tb_PfKycDocs)
                Else
                    tc_EmpDetails.TabPages.Add(Tb_Personal_Info)
                    tc_EmpDetails.TabPages.Add(tb_EmpDtl)
                    tc_EmpDetails.TabPages.Add(tb_AlwDed)
                    tc_EmpDetails.TabPages.Add(tb_Leave)
                    tc_EmpDetails.TabPages.Add(tb_Shift)
                    tc_EmpDetails.TabPages.Add(tb_QualificationNExperience)
                    tc_EmpDetails.TabPages.Add(tb_Communication)
                    btn_Nomination.Visible = False
                End If
            Else
                tc_EmpDetails.TabPages.Clear()
                tc_EmpDetails.TabPages.Add(Tb_Personal_Info)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Same As Above Checked Change"
    ''' <summary>
    ''' Checking copies the residential address through Fill_Same_Address. Unchecking blanks the
    ''' permanent fields. Resetting ddl_State_Per can fire its SelectedIndexChanged, which refills
    ''' cities unless blnDataLoad is set.
    ''' </summary>
    Private Sub chk_SameAddress_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_SameAddress.CheckedChanged
        If chk_SameAddress.Checked = True Then
            Fill_Same_Address()
        Else
            txt_PerAdd1.Text = ""
            txt_PerAdd2.Text = ""
            ddl_Country_Per.SelectedIndex = -1
            ddl_State_Per.SelectedIndex = -1
            ddl_City_Per.SelectedIndex = -1
            txt_PerPincode.Text = ""
        End If
    End Sub
#End Region

#Region "KeyPress"

#Region "Bind Roster"
    ''' <summary>
    ''' Looks up the roster by name in Dt_ShiftRoster, built by the shift group handler. The "None"
    ''' row yields id 0 and an unknown name resets the id to 0, so in both cases nothing is saved.
    ''' Only a positive id confirmed with Yes is applied.
    ''' </summary>
    Private Sub btn_Roster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Roster.Click
        Try
            Dim DtTemp() As DataRow = Dt_ShiftRoster.Select("name='" & ddl_ShiftRoster.Text.Trim.Replace("'", "''") & "'")
            If DtTemp.Length > 0 Then
                intRosterID = DtTemp(0)("id")
                ' For id 0 the start and end dates keep their earlier values; only a positive id
                ' reads them from the row.
                If intRosterID > 0 Then
                    dtRosterStart = DtTemp(0)("start_date")
                    dtRosterTill = DtTemp(0)("end_date")
                End If
            Else
                intRosterID = 0
                ' The date strings are converted implicitly to the date fields, as fixed values
                ' that go with a zero roster id.
                dtRosterStart = "1900-01-01"
                dtRosterTill = "1900-01-01"
            End If
            If intRosterID > 0 Then
                If MessageBox.Show("Are you sure to apply roster..", "Save Roster", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The schedule is saved before the calendar and the roster list (which Change
                    ' Shift reads) are refilled, so both show the new roster.
                    AddShift_Schedule()
                    Fill_ShiftCalender()
                    Fill_Combo_ShiftSchedule()
                End If
            End If

        Catch ex As Exception
            ' Errors from the lookup, the save or the refills all reach this single handler.
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

    Private Sub ddl_ShiftEmp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_ShiftEmp.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_EmploymentType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_EmploymentType.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_EmpGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_EmpGroup.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_ShiftGroup.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_HolidayGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_HolidayGroup.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_Company.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_MaritalStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_MaritalStatus.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub dtp_ForYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_ForYear.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_LeaveGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_LeaveGroup.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_ShiftRoster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_ShiftRoster.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_ShiftScheduler_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_ShiftScheduler.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_Country_Res_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_Country_Res.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_State_Res_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_State_Res.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_City_Res_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_City_Res.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_Country_Per_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_Country_Per.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_State_Per_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_State_Per.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_City_Per_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_City_Per.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub chk_SameAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chk_SameAddress.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub ddl_PhysicalStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_PhysicalStatus.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
#End Region

#Region "MobEmail"
    ''' <summary>
    ''' Maps a form tag to a numeric form id, ignoring case; "shiftgroup" becomes "SHIFTGROUP" and
    ''' gives 31. An unlisted tag leaves intFormID unchanged.
    ''' </summary>
    Private Sub Get_FormId(ByVal FormTag As String)
        Try
            Select Case FormTag.ToUpper
                Case "BRANCH"
                    intFormID = 1
                Case "CATEGORY"
                    intFormID = 2
                Case "BLOODGROUP"
                    intFormID = 3
                Case "RELIGION"
                    intFormID = 4
                Case "NATIONALITY"
                    intFormID = 5
                Case "SOCIALSTATUS"
                    intFormID = 6
                Case "LEAVE_APPROVAL"
                    intFormID = 7
                Case "DEPARTMENT"
                    intFormID = 8
                Case "DESIGNATION"
                    intFormID = 9
                Case "GRADE"
                    intFormID = 10
                Case "LEAVETYPE"
                    intFormID = 11
                Case "QUALIFICATION"
                    intFormID = 12
                Case "COMPMST"
                    intFormID = 13
                Case "COUNTRY"
                    intFormID = 14
                Case "STATE"
                    intFormID = 15
                Case "CITY"
                    intFormID = 16
                Case "EMPMST"
                    intFormID = 17
                Case "HOLIDAYGROUP"
                    intFormID = 18
                Case "HOLIDAYMST"
                    intFormID = 19
                Case "LEAVEGROUP"
                    intFormID = 20
                Case "SHIFT_SCHEDULE"
                    intFormID = 21
                Case "DEVICE"
                    intFormID = 28
                Case "SHIFTGROUP"
                    intFormID = 31
                Case "SHIFTMASTER"
                    intFormID = 44
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Edits made after load set blnChangeMobEmail; text set during load does not.
    ''' </summary>
    Private Sub txt_MobileNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_MobileNo.TextChanged
        If blnFormLoad Then Exit Sub
        blnChangeMobEmail = True
    End Sub
    Private Sub txt_Email_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Email.TextChanged
        If blnFormLoad Then Exit Sub
        blnChangeMobEmail = True
    End Sub
#End Region

#End Region

#Region "Shift Scheduler"
    ''' <summary>
    ''' Wired to the grid's editing text box by dgv_LeaveDetail_EditingControlShowing.
    ''' </summary>
    Private Sub TextBox_Leave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Filters keys only while the current cell is in columns 5 to 7.
        If dgv_LeaveDetail.CurrentCell.ColumnIndex >= 5 And dgv_LeaveDetail.CurrentCell.ColumnIndex <= 7 Then
            Dim txtOpening As String
            txtOpening = TxtBox.Text
            'handles first decimal
            If e.KeyChar = "." And Not txtOpening.Contains(".") Then
                e.Handled = False
            ElseIf (Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) = False Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' DataGridView reuses its editing text box, so the handler is removed before it is added; this
    ''' keeps one subscription however often a cell is edited. Input is capped at 6 characters.
    ''' </summary>
    Private Sub dgv_LeaveDetail_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_LeaveDetail.EditingControlShowing
        Try
            If (dgv_LeaveDetail.CurrentCell.ColumnIndex = 5 Or _
                dgv_LeaveDetail.CurrentCell.ColumnIndex = 6 Or _
                dgv_LeaveDetail.CurrentCell.ColumnIndex = 7) Then
                TxtBox = e.Control
                TxtBox.MaxLength = 6
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_Leave_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_Leave_KeyPress
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Caches the current row's balance, taken, opening, previous balance and already availed
    ''' values, using 0 for DBNull. The grid row index is used directly as the Dt_EmpLeave row
    ''' index, so grid rows must stay in table order.
    ''' </summary>
    Private Sub dgv_LeaveDetail_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_LeaveDetail.CellEnter
        Try
            Dim intRowIndex As Integer = dgv_LeaveDetail.CurrentCell.RowIndex
            intBalanceLeave = IIf(IsDBNull(Dt_EmpLeave.Rows(intRowIndex).Item("balance")) = True, 0, Dt_EmpLeave.Rows(intRowIndex).Item("balance"))
            decTaken = IIf(IsDBNull(Dt_EmpLeave.Rows(intRowIndex).Item("taken")) = True, 0, Dt_EmpLeave.Rows(intRowIndex).Item("taken"))
            intOpening = IIf(IsDBNull(Dt_EmpLeave.Rows(intRowIndex).Item("opening")) = True, 0, Dt_EmpLeave.Rows(intRowIndex).Item("opening"))
            decPreAlwd = IIf(IsDBNull(Dt_EmpLeave.Rows(intRowIndex).Item("previous_balance")) = True, 0, Dt_EmpLeave.Rows(intRowIndex).Item("previous_balance"))
            decAlreadyAvld = IIf(IsDBNull(Dt_EmpLeave.Rows(intRowIndex).Item("already_availed")) = True, 0, Dt_EmpLeave.Rows(intRowIndex).Item("already_availed"))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
