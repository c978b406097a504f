' Loads a leave group's leave types and comp-off rules into two grids and checks the form before
' it is saved. Fill_DataGrid and FillGridCompOff each get a table through BCLCommonMaster: a blank
' master when blnNew is set, otherwise the rows for intLeave_GrpID. Each keeps its table in a form
' field (Dt_LeaveList, Dt_Compoff) and binds it to its grid. SetLeave_Color then paints each leave
' row from color text stored in that row. CheckControl reads those tables, the grids and other
' form fields, and returns True only when every check passes; it also overwrites date_Applicable,
' which its edit-mode date check reads.
Imports System.Drawing.Color
Imports BCLWorkforce
Partial Class frm_LeaveGroup
    Inherits System.Windows.Forms.Form

    '' Variable Declaration

    Private Sub Fill_DataGrid()
        '' Filling Datatable 
        Try
            ' Raised for the whole load and lowered only at the end of the Try block, so an
            ' exception leaves it set.
            blnDataLoad = True
            If blnNew Then
                ' A new group gets the blank master structure (id 0); an existing group is read by
                ' id and by the applicable month held in date_Applicable.
                Using bclObj As New BCLCommonMaster(G_ConString, "LEAVE_GROUP_ID", strDatabaseType, 1)
                    Dt_LeaveList = bclObj.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
            Else
                Using bclObj As New BCLCommonMaster(G_ConString, "LEAVE_GROUP_ID", strDatabaseType, 1)
                    Dt_LeaveList = bclObj.GetMasterById(intLeave_GrpID, date_Applicable, strDatabaseType, 0).Tables("Master_info")
                End Using
            End If
            ' Clearing the source before rebinding makes the grid drop the previous table's
            ' binding, so a reload starts from the new table's columns.
            dgv_LeaveList.DataSource = Nothing
            dgv_LeaveList.DataSource = Dt_LeaveList

            '' Applying Formatting on Gridview
            dgv_LeaveList.CreateTextBox("leave_type", "Leave Type", 123, True, True)
            ' Each CreateTextBox call configures the column bound to that field name, giving it a
            ' header and a width.
            dgv_LeaveList.CreateTextBox("sno", "Sno", 0, True)
            dgv_LeaveList.CreateTextBox("id", "id", 0, True)
            dgv_LeaveList.CreateTextBox("leave_id", "leave_id", 0, True)
            dgv_LeaveList.CreateTextBox("group_name", "GroupName", 60, True)
            dgv_LeaveList.CreateTextBox("total_alwd", "Yearly Allowed", 123, True, True)
            dgv_LeaveList.CreateTextBox("Monthly_Credit", "MonthlyCredit", 60, True)
            dgv_LeaveList.CreateTextBox("Auto_credited", "Monthly Credit", 122, True, True)
            dgv_LeaveList.CreateTextBox("Ded_Priority", "Auto Priority", 122, True, True)
            dgv_LeaveList.CreateTextBox("negative_alwd", "Negtive Allowed", 123, True, True)
            dgv_LeaveList.CreateTextBox("start_month", "StartMonth", 60, True)
            dgv_LeaveList.CreateTextBox("carry_forward_alwd", "Carry Forward", 123, True, True)
            dgv_LeaveList.CreateTextBox("max_carry_forward", "MaxCarryForward", 60, True)
            dgv_LeaveList.CreateTextBox("remarks", "Remarks", 0, True)
            dgv_LeaveList.CreateTextBox("leave_back_color", "Leave Back Color", 130, True)
            dgv_LeaveList.CreateTextBox("leave_fore_color", "Leave Fore Color", 130, True)
            dgv_LeaveList.CreateTextBox("year_start_month", "YearStartMonth", 60, True)
            dgv_LeaveList.CreateTextBox("is_encash", "En-cash Allowed", 122, True, True)
            dgv_LeaveList.CreateTextBox("after_probation", "After Probation", 122, True, True)
            dgv_LeaveList.CreateTextBox("Max_negative_Leave", "MaxNegLeave", 87, True)
            dgv_LeaveList.CreateTextBox("Gender", "Gender", 87, True)
            dgv_LeaveList.CreateTextBox("DocReqDay", "DocReqDay", 87, True)
            dgv_LeaveList.CreateTextBox("LapseInMonth", "LapseInMonth", 87, True)
            dgv_LeaveList.CreateTextBox("MaxContinue", "MaximumContinue", 60, True)
            dgv_LeaveList.CreateTextBox("MaxAlwdMonthly", "MaxAlwdMonthly", 60, True)
            dgv_LeaveList.CreateTextBox("JoinDate", "Leave JoinDate", 120, True)
            dgv_LeaveList.CreateTextBox("LeftDate", "Leave LeftDate", 120, True)
            dgv_LeaveList.CreateTextBox("ReqAlwd", "RequiredAlwd", 60, True)
            dgv_LeaveList.CreateTextBox("IsTlAllocate", "TLAllocate", 60, True)
            dgv_LeaveList.CreateTextBox("MaxEnCash", "MaxEnCash", 60, True)
            dgv_LeaveList.CreateTextBox("IsVisible", "IsVisible", 60, True)
            dgv_LeaveList.CreateTextBox("AdjustNegative", "AdjustNegative", 60, True)
            dgv_LeaveList.CreateTextBox("ReqPriorLeave", "ReqPriorLeave", 60, True)
            dgv_LeaveList.CreateTextBox("CompEmp_Alwd", "CompEmpAlwd", 60, True)
            dgv_LeaveList.CreateTextBox("MaxEnCash_InYear", "MaxEnCashInYear", 60, True)
            dgv_LeaveList.CreateTextBox("BackupEmp_Req", "BackupEmpReq", 60, True)
            dgv_LeaveList.CreateTextBox("bal_aftr_encash", "bal_aftr_encash", 60, True)
            dgv_LeaveList.CreateTextBox("ReqDays_InCmny", "ReqDays_InCmny", 60, True)
            ' Whole-row selection with a single row and no sorting keeps grid row i matched to the
            ' loaded row order, which SetLeave_Color and CheckControl read by index.
            dgv_LeaveList.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgv_LeaveList.MultiSelect = False
            dgv_LeaveList.AllowUserToResizeRows = False
            For Each col As DataGridViewColumn In dgv_LeaveList.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Must run after binding and column setup, because it reads the color cells of the
            ' bound rows.
            SetLeave_Color()
            blnDataLoad = False
        Catch ex As Exception
            ' Any failure while loading or formatting is reported to the user and not rethrown.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the leave list, existing groups here are read with a fixed date instead of
    ''' date_Applicable.
    ''' </summary>
    Private Sub FillGridCompOff()
        '' Loading Data to the Gridview
        Try
            If blnNew Then
                Using bclObj As New BCLCommonMaster(G_ConString, "COMP_OFF", strDatabaseType, 1)
                    Dt_Compoff = bclObj.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
            Else
                Using bclObj As New BCLCommonMaster(G_ConString, "COMP_OFF", strDatabaseType, 1)
                    Dt_Compoff = bclObj.GetMasterById(intLeave_GrpID, CDate("2020-01-01"), strDatabaseType, 0).Tables("Master_info")
                End Using
            End If

            dgv_CompOff.DataSource = Nothing
            dgv_CompOff.DataSource = Dt_Compoff
            ' The checkbox column marks which comp-off rules are applied to the group.
            dgv_CompOff.CreateCheckBox("chk", "Select", 45, True, True, False, False)
            dgv_CompOff.CreateTextBox("disp_pos", "Rule No.", 100, True, True)
            dgv_CompOff.CreateTextBox("rule_id", "Rule No.", 100, True)
            dgv_CompOff.CreateTextBox("rule_Name", "Comp Off Rule", 500, True, True)
            dgv_CompOff.CreateTextBox("rule_Value", "Value", 320, True, True)
            dgv_CompOff.CreateTextBox("applied", "applied", 0, True)
            ' The MaxDate column is set up only in edit or view mode.
            If blnEdit Or blnview Then
                dgv_CompOff.CreateTextBox("MaxDate", "MaxDate", 0, True)
            End If

            dgv_CompOff.Columns("rule_Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_CompOff.AllowUserToAddRows = False
            dgv_CompOff.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_CompOff.MultiSelect = False
            dgv_CompOff.AllowUserToResizeRows = False
            For Each col As DataGridViewColumn In dgv_CompOff.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' In edit mode the Select column becomes editable, and each row's other cells are
            ' unlocked only if that row is already checked.
            If blnEdit Then
                dgv_CompOff.Columns("chk").ReadOnly = False
                For intRow = 0 To dgv_CompOff.Rows.Count - 1
                    ' The test accepts 1 or -1, so a checked row counts whether its value arrives
                    ' as 1 or as VB's True (-1).
                    blnChk = IIf(IsDBNull(dgv_CompOff.Item("chk", intRow).Value), 0, dgv_CompOff.Item("chk", intRow).Value.ToString.Trim)
                    If blnChk = 1 Or -(blnChk) = 1 Then
                        ' Starts at column index 1, so the cell at index 0 keeps whatever
                        ' read-only state it already has.
                        For intCol = 1 To dgv_CompOff.Columns.Count - 1
                            dgv_CompOff.Item(intCol, intRow).ReadOnly = False
                        Next
                    Else
                        For intCol = 1 To dgv_CompOff.Columns.Count - 1
                            dgv_CompOff.Item(intCol, intRow).ReadOnly = True
                        Next
                    End If
                Next
            End If
            ' Set after the row loop so the rule name stays locked and gray even in rows the loop
            ' unlocked.
            dgv_CompOff.Columns("rule_Name").ReadOnly = True
            dgv_CompOff.Columns("rule_Name").DefaultCellStyle.BackColor = LightGray
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Parses each row's stored back and fore color text with ColorTranslator.FromHtml and applies
    ''' it to that row's Leave Type cell only.
    ''' </summary>
    Private Sub SetLeave_Color() '' For Setting The Leave Backcolor and ForeColor in the Grid
        Dim backColor, foreColor As System.Drawing.Color
        Try
            For i = 0 To dgv_LeaveList.Rows.Count - 1
                ' A color value that cannot be parsed throws; the error is shown and the remaining
                ' rows keep default colors.
                backColor = System.Drawing.ColorTranslator.FromHtml(dgv_LeaveList.Item("leave_back_color", i).Value.ToString())
                foreColor = System.Drawing.ColorTranslator.FromHtml(dgv_LeaveList.Item("leave_fore_color", i).Value.ToString())
                ' DataGridView column lookup by name ignores case, so this reaches the column
                ' created as leave_type.
                dgv_LeaveList.Item("Leave_Type", i).Style.BackColor = backColor
                dgv_LeaveList.Item("Leave_Type", i).Style.ForeColor = foreColor
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only by reaching the end; every failed check shows a message and exits, leaving
    ''' the default False, and an exception also ends with False.
    ''' </summary>
    Function CheckControl() As Boolean
        '' Checkes validity of Various Controls on form
        Try
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ' A group with no leave types cannot be saved.
            If dgv_LeaveList.Rows.Count = 0 Then
                MessageBox.Show("Please configure atleast one or more leave type to assign in leave group", "No leave type configured", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function
            End If
            ' Passes the current group id as text along with the trimmed name.
            If IsAlreadyExistCommonMaster(txt_LeaveGroup.Text.Trim, intLeave_GrpID.ToString) Then
                MessageBox.Show("Please Check Leave Group Name, Already Exist !", "Duplicate Leave Group Name ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_LeaveGroup.Focus()
                Exit Function
            End If
            If blnEdit = True Then
                ' Compares the first day of the chosen month with the loaded month. If the loaded
                ' month is April, choosing May through the next March is rejected, while the same
                ' April or any month from the next April on passes.
                If New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1) < date_Applicable.AddYears(1) And New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1) <> date_Applicable Then
                    MessageBox.Show("Different leave setting is not allowed, for same year for single group !", "Validation   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtp_Applicable.Focus()
                    Exit Function
                ElseIf strLoadYear <> dtp_Applicable.Text.Trim AndAlso strLoadName <> txt_LeaveGroup.Text.Trim Then
                    MessageBox.Show("Group name can't be changed, for different year !", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End If
            ' In edit mode, a checked late rule needs a leave type picked for it, where id 0 means
            ' none was picked.
            If blnEdit And chk_LeaveContinu.Checked = True And intHalf_LeaveId = 0 Then
                MessageBox.Show("Please select Leave Type in rule setting for continue late !", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If blnEdit And chk_LeaveMonthly.Checked = True And intFull_LeaveId = 0 Then
                MessageBox.Show("Please select Leave Type in rule setting for late in month !", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            Dim DT_Full As New DataTable
            Dim Dt_Full1 As New DataTable
            ' The filter runs on a copy so the default view of the shared Dt_LeaveList stays
            ' unfiltered.
            DT_Full = Dt_LeaveList.Copy
            DT_Full.DefaultView.RowFilter = "leave_id=" & intHalf_LeaveId.ToString & " "
            Dt_Full1 = DT_Full.DefaultView.ToTable

            ' A picked leave id must still appear in the group's leave list; an id of 0 skips this
            ' check.
            If Dt_Full1.Rows.Count = 0 And intHalf_LeaveId > 0 Then
                MessageBox.Show("Please select valid leave type in rule setting for continue late !", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            Dim DT_half As New DataTable
            Dim Dt_half1 As New DataTable
            DT_half = Dt_LeaveList.Copy
            DT_half.DefaultView.RowFilter = "leave_id=" & intFull_LeaveId.ToString & " "
            Dt_half1 = DT_half.DefaultView.ToTable
            If Dt_half1.Rows.Count = 0 And intFull_LeaveId > 0 Then
                MessageBox.Show("Please select valid leave type in rule setting for late in month !", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If blnEdit Then
                ' Each check matches the exact text 0.00, so it depends on how these boxes format
                ' an empty amount.
                If blnEdit And chk_working.Checked = True And txt_workng.Text = "0.00" Then
                    MessageBox.Show("Please Enter Minimum working days  to be eligible for leave per month", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
                If blnEdit And chk_leaveAlw.Checked = True And txt_mnth.Text = "0.00" Then
                    MessageBox.Show("Please Enter Maximum leave allowed in a Month", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
                If blnEdit And chk_noticeprdmaxleave.Checked = True And txt_noticeprdmaxleave.Text = "0.00" Then
                    MessageBox.Show("Please Enter If Emp working on notice period, max leave alwd", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End If

            Dim dt1 As New DataTable
            Dim dt As New DataTable
            Dim DT_Month, DT_mnth As Date
            dt1 = Dt_LeaveList.Copy
            ' The comp-off month check applies only when leave id 1010 is in the list and the
            ' comp-off tab is shown.
            dt1.DefaultView.RowFilter = "leave_id=" & "1010"
            dt = dt1.DefaultView.ToTable
            If dt.Rows.Count > 0 And tcMain.TabPages.Contains(tpcomp) Then
                DT_Month = New Date(dtp_CoffAppMnth.Value.Year, dtp_CoffAppMnth.Value.Month, 1)
                DT_mnth = New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1)
                ' Overwrites the shared applicable date with the first of the chosen month; later
                ' loads and later calls to this check read this new value.
                date_Applicable = DT_mnth
                ' Both sides are first-of-month dates, so any comp-off month earlier than the
                ' leave month fails.
                If DT_Month < date_Applicable Then
                    MessageBox.Show("CompOff Applicable Month Can't be less than Leave Applicable Month ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End If


            '' For Comp Off
            For i = 0 To dgv_LeaveList.Rows.Count - 1
                ' Scans the leave rows; the rule checks below run only for a row whose leave id is
                ' 1010.
                intid = IIf(IsDBNull(dgv_LeaveList.Item("leave_id", i).Value), 0, dgv_LeaveList.Item("leave_id", i).Value.ToString.Trim)
                If intid = 1010 Then
                    Dim int_chk, Int_RuleID, Int_RuleNo, Int_RuleValue, intRuleRow As Integer
                    For intRuleRow = 0 To dgv_CompOff.Rows.Count - 1
                        ' Each cell is converted to Integer, with a null cell counted as 0, so an
                        ' unchecked row reads as 0.
                        Int_RuleID = IIf(IsDBNull(dgv_CompOff.Item("rule_id", intRuleRow).Value), 0, dgv_CompOff.Item("rule_id", intRuleRow).Value.ToString.Trim)
                        Int_RuleValue = IIf(IsDBNull(dgv_CompOff.Item("rule_Value", intRuleRow).Value), 0, dgv_CompOff.Item("rule_Value", intRuleRow).Value.ToString.Trim)
                        int_chk = IIf(IsDBNull(dgv_CompOff.Item("chk", intRuleRow).Value), 0, dgv_CompOff.Item("chk", intRuleRow).Value.ToString.Trim)
                        ' Counts the checked rows whose rule_id is 3 or 4 in the whole table. This
                        ' gives 2 when both are selected, and it is recomputed on each row.
                        Int_RuleNo = Dt_Compoff.Compute("count(chk)", "(rule_id=3 or rule_id=4 )and chk=1") ''for selected rule only

                        ' A checked rule 1 to 4 needs a value above zero. For example, a checked
                        ' rule 2 with value 0 stops here.
                        If int_chk > 0 And Int_RuleID = 1 And Int_RuleValue = 0 Then
                            MessageBox.Show("Please Enter Minimum working minute on weekly off for comp-off for Rule 1", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Function
                        End If
                        If int_chk > 0 And Int_RuleID = 2 And Int_RuleValue = 0 Then
                            MessageBox.Show("Please Enter Minimum working minute on holiday for comp-off for Rule 2", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Function
                        End If
                        If int_chk > 0 And Int_RuleID = 3 And Int_RuleValue = 0 Then
                            MessageBox.Show("Please Enter OT Min for Rule 3", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Function
                        End If
                        If int_chk > 0 And Int_RuleID = 4 And Int_RuleValue = 0 Then
                            MessageBox.Show("Please Enter OT Min for Rule 4", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Function
                        End If

                        ' Reported on the first checked row once rules 3 and 4 are both selected,
                        ' so only one of the two may apply.
                        If int_chk > 0 And Int_RuleNo > 1 Then
                            MessageBox.Show("Please select only one Rule No. from Rule No.3 and 4 ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Function
                        End If
                    Next
                End If
            Next i
            ' Reached only after every leave row and every comp-off rule row has passed.
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
End Class
