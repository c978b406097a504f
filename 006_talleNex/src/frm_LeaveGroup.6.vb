' Manages the leave rules of one leave group on a form, with a grid of leave types and an entry
' panel for editing one leave type at a time. Grid handlers lock or unlock a row's rule cells from
' its checkbox and recompute a row's monthly credit. The apply, override and remove buttons open a
' modal frmLeaveProcess in a matching mode. The add button resolves the leave id from Dt_FillLeave
' (loaded by Fill_Datagridcolumn) through Fetch_LeaveId, then appends a built row to Dt_LeaveList.
' The flags blnDataLoad and blnFormLoad make the grid handlers return early while data is being
' loaded.
Imports BCLWorkforce

Partial Public Class frm_LeaveGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires as soon as a checkbox cell is clicked, before the grid commits the value. CommitEdit
    ''' pushes the new state first so that reading "chk" sees it. An unchecked row gets its cells
    ''' from column index 4 onward made read-only, and a checked row gets them made editable.
    ''' Columns before index 4, including the checkbox, are never changed here.
    ''' </summary>
    Private Sub dgv_LeaveList_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv_LeaveList.CurrentCellDirtyStateChanged
        Try
            Dim selected As Integer
            ' Bulk loading changes cells too, so this guard keeps loading from toggling ReadOnly
            ' row by row.
            If blnDataLoad Then Exit Sub
            If (TypeOf (dgv_LeaveList.CurrentCell) Is DataGridViewCheckBoxCell) Then
                dgv_LeaveList.CommitEdit(DataGridViewDataErrorContexts.Commit)
                'Get the value of CHECKBOX in the selected ROW
                selected = IIf(IsDBNull(dgv_LeaveList.Item("chk", dgv_LeaveList.CurrentRow.Index).Value), 0, dgv_LeaveList.Item("chk", dgv_LeaveList.CurrentRow.Index).Value)
                'Setting the Value of ROW INDEX
                intRow = dgv_LeaveList.CurrentCell.RowIndex
                ' A DBNull checkbox counts as 0 and so locks the row like an unchecked one.
                If selected = 0 Then
                    If IIf(IsDBNull(dgv_LeaveList.Item("total_alwd", dgv_LeaveList.CurrentRow.Index).Value), 1, dgv_LeaveList.Item("total_alwd", dgv_LeaveList.CurrentRow.Index).Value) > 0 Then
                    End If
                    If IIf(IsDBNull(dgv_LeaveList.Item("negative_alwd", dgv_LeaveList.CurrentRow.Index).Value), "No", dgv_LeaveList.Item("negative_alwd", dgv_LeaveList.CurrentRow.Index).Value) <> "No" Then
                    End If
                    If IIf(IsDBNull(dgv_LeaveList.Item("carry_forward_alwd", dgv_LeaveList.CurrentRow.Index).Value), "No", dgv_LeaveList.Item("carry_forward_alwd", dgv_LeaveList.CurrentRow.Index).Value) <> "No" Then
                    End If
                    If IIf(IsDBNull(dgv_LeaveList.Item("max_carry_forward", dgv_LeaveList.CurrentRow.Index).Value), 1, dgv_LeaveList.Item("max_carry_forward", dgv_LeaveList.CurrentRow.Index).Value) > 0 Then
                    End If
                    If IIf(IsDBNull(dgv_LeaveList.Item("is_encash", dgv_LeaveList.CurrentRow.Index).Value), "No", dgv_LeaveList.Item("is_encash", dgv_LeaveList.CurrentRow.Index).Value) <> "No" Then
                    End If
                    If IIf(IsDBNull(dgv_LeaveList.Item("after_probation", dgv_LeaveList.CurrentRow.Index).Value), "No", dgv_LeaveList.Item("after_probation", dgv_LeaveList.CurrentRow.Index).Value) <> "No" Then
                    End If
                    If IIf(IsDBNull(dgv_LeaveList.Item("Auto_credited", dgv_LeaveList.CurrentRow.Index).Value), "No", dgv_LeaveList.Item("Auto_credited", dgv_LeaveList.CurrentRow.Index).Value) <> "No" Then
                    End If
                    If IIf(IsDBNull(dgv_LeaveList.Item("monthly_allowed", dgv_LeaveList.CurrentRow.Index).Value), 1, dgv_LeaveList.Item("monthly_allowed", dgv_LeaveList.CurrentRow.Index).Value) > 0 Then
                    End If
                    If IIf(IsDBNull(dgv_LeaveList.Item("Ded_Priority", dgv_LeaveList.CurrentRow.Index).Value), 1, dgv_LeaveList.Item("Ded_Priority", dgv_LeaveList.CurrentRow.Index).Value) > 0 Then
                    End If
                    If IIf(IsDBNull(dgv_LeaveList.Item("Max_negative_Leave", dgv_LeaveList.CurrentRow.Index).Value), 1, dgv_LeaveList.Item("Max_negative_Leave", dgv_LeaveList.CurrentRow.Index).Value) > 0 Then
                    End If
                    ' intRow was taken from CurrentCell just above, so the loop changes the row
                    ' that was clicked.
                    For intCol = 4 To dgv_LeaveList.Columns.Count - 1
                        dgv_LeaveList.Item(intCol, intRow).ReadOnly = True
                    Next
                Else
                    For intCol = 4 To dgv_LeaveList.Columns.Count - 1
                        dgv_LeaveList.Item(intCol, intRow).ReadOnly = False
                    Next
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs CheckPreviousRecord first and stops if it fails. It then opens the process dialog in
    ''' "LEAVEGROUP_NEW" mode for the trimmed group name, with "All" for the four filter arguments
    ''' and the form's applicable dates.
    ''' </summary>
    Private Sub btn_ApplyNewLeave_Click(sender As Object, e As EventArgs) Handles btn_ApplyNewLeave.Click
        Try
            Dim m_LeaveProcess As frmLeaveProcess
            Dim strLeaveGroupName As String = txt_LeaveGroup.Text.Trim

            'Check Wheather The validation is OK
            If CheckPreviousRecord() = False Then Exit Sub
            m_LeaveProcess = New frmLeaveProcess("LEAVEGROUP_NEW", "All", "All", "All", "All", strLeaveGroupName, date_Applicable, dt_apply_from, strDatabaseType)
            m_LeaveProcess.ShowInTaskbar = False
            m_LeaveProcess.ShowDialog()
            ' A form shown with ShowDialog is only hidden when it closes, so it is disposed
            ' explicitly here.
            m_LeaveProcess.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the new-leave button, but in "LEAVEGROUP_OVERRIDE" mode.
    ''' </summary>
    Private Sub btn_OverrideLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OverrideLeave.Click
        Try
            Dim m_LeaveProcess As frmLeaveProcess
            Dim strLeaveGroupName As String = txt_LeaveGroup.Text.Trim

            'Check Wheather The validation is OK
            If CheckPreviousRecord() = False Then Exit Sub

            m_LeaveProcess = New frmLeaveProcess("LEAVEGROUP_OVERRIDE", "All", "All", "All", "All", strLeaveGroupName, date_Applicable, dt_apply_from, strDatabaseType)
            m_LeaveProcess.ShowInTaskbar = False
            m_LeaveProcess.ShowDialog()
            m_LeaveProcess.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the dialog in "LEAVEGROUP_REMOVE" mode, and unlike the new and override buttons it
    ''' does not first run CheckPreviousRecord.
    ''' </summary>
    Private Sub btn_RemoveLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoveLeave.Click
        Try
            Dim m_LeaveProcess As frmLeaveProcess
            Dim strLeaveGroupName As String = txt_LeaveGroup.Text.Trim

            m_LeaveProcess = New frmLeaveProcess("LEAVEGROUP_REMOVE", "All", "All", "All", "All", strLeaveGroupName, date_Applicable, dt_apply_from, strDatabaseType)
            m_LeaveProcess.ShowInTaskbar = False
            m_LeaveProcess.ShowDialog()
            m_LeaveProcess.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dtp_YearFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_YearFrom.ValueChanged
        Try
            ' The end of the year range is one year on, less one month, with the day kept. A start
            ' in month 4 gives month 3 of the next year. AddMonths clamps the day, so day 31
            ' becomes 30 when the target month has only 30 days.
            dtp_YearTill.Text = dtp_YearFrom.Value.Date.AddYears(1).AddMonths(-1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the monthly and continuous checkboxes mutually exclusive. Clearing the other box
    ''' raises its handler, which only acts when its box is checked, so the two handlers do not
    ''' loop.
    ''' </summary>
    Private Sub chk_LeaveMonthly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If chk_LeaveMonthly.Checked = True Then
                chk_LeaveMonthly.Checked = True

                chk_LeaveContinu.Checked = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_LeaveContinu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If chk_LeaveContinu.Checked = True Then
                chk_LeaveContinu.Checked = True
                chk_LeaveMonthly.Checked = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits any pending checkbox edit so the grid's bound value matches what is shown. Like the
    ''' other grid handlers, it does nothing during data load.
    ''' </summary>
    Private Sub dgv_LeaveList_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_LeaveList.CellValueChanged
        Try

            If blnDataLoad Then Exit Sub

            If (TypeOf (dgv_LeaveList.CurrentCell) Is DataGridViewCheckBoxCell) Then
                dgv_LeaveList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Editing the cell in column index 4 or 14 recomputes that row's Monthly_Allowed as total_alwd
    ''' / 12, rounded to 2 places, when Auto_Credited is "Yes". For example, 10 gives 0.83 and 15
    ''' gives 1.25. The row comes from e.RowIndex, while the column test uses CurrentCell.
    ''' </summary>
    Private Sub dgv_LeaveList_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_LeaveList.CellEndEdit

        Try
            If blnDataLoad = True Or blnFormLoad = True Then Exit Sub
            If dgv_LeaveList.CurrentCell.ColumnIndex = 4 Or dgv_LeaveList.CurrentCell.ColumnIndex = 14 Then
                Dim Auto_Credited As String
                Dim Total_Alwd, MontlyNlw As Decimal
                Total_Alwd = 0
                MontlyNlw = 0
                Total_Alwd = IIf(IsDBNull(dgv_LeaveList.Item("total_alwd", dgv_LeaveList.Rows(e.RowIndex).Index).Value) = True, 0, dgv_LeaveList.Item("total_alwd", dgv_LeaveList.Rows(e.RowIndex).Index).Value)
                ' A DBNull Auto_Credited is taken as "Yes", so rows with no value there still get
                ' a monthly figure.
                Auto_Credited = IIf(IsDBNull(dgv_LeaveList.Item("Auto_Credited", dgv_LeaveList.Rows(e.RowIndex).Index).Value) = True, "Yes", dgv_LeaveList.Item("Auto_Credited", dgv_LeaveList.Rows(e.RowIndex).Index).Value)
                If Auto_Credited = "Yes" Then
                    MontlyNlw = Math.Round(Total_Alwd / 12, 2)
                    dgv_LeaveList.Item("Monthly_Allowed", dgv_LeaveList.Rows(e.RowIndex).Index).Value = MontlyNlw
                End If
                ' Reapplied on every qualifying edit, so Monthly_Allowed always displays with two
                ' decimals.
                dgv_LeaveList.Columns("Monthly_Allowed").DefaultCellStyle.Format = ("n2")

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub ddl_CreditMonthly_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_CreditMonthly.SelectedIndexChanged
        Calculate_MonthlyAlwd()
    End Sub
    ''' <summary>
    ''' Shared by the credit combo and the total box. With "Yes", the monthly box gets total / 12
    ''' rounded to 2 places (18 gives 1.5) and the lapse-month box becomes editable. Any other
    ''' choice zeroes both boxes and locks the lapse box. tbtotalalwd.Text is converted to Decimal
    ''' implicitly, so it must hold a number.
    ''' </summary>
    Private Sub Calculate_MonthlyAlwd()
        If ddl_CreditMonthly.Text.Trim = "Yes" Then
            Dim Total_Alwd, MontlyNlw As Decimal
            Total_Alwd = 0
            MontlyNlw = 0
            Total_Alwd = tbtotalalwd.Text
            MontlyNlw = Math.Round(Total_Alwd / 12, 2)
            tbMonthlyAlw.Text = MontlyNlw
            tbleavelapsedmonth.ReadOnly = False
        Else
            tbMonthlyAlw.Text = 0
            tbleavelapsedmonth.Text = 0
            tbleavelapsedmonth.ReadOnly = True
        End If
    End Sub

    Private Sub tbtotalalwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbtotalalwd.TextChanged
        ' A cleared box is set back to 0, which raises TextChanged again with "0". That keeps the
        ' later Decimal conversion from seeing an empty string.
        If tbtotalalwd.Text.Trim = "" Then
            tbtotalalwd.Text = 0

        Else
            Calculate_MonthlyAlwd()
        End If
        Calculate_MonthlyAlwd()
    End Sub

    ''' <summary>
    ''' DropDownList style limits each combo to its listed items, so texts such as "Yes" and "No"
    ''' that are saved into rows and compared elsewhere come only from the list.
    ''' </summary>
    Private Sub SetComboDropdownList()
        ddl_SelectLeaveType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_EnCash.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_CreditMonthly.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_EmpLeaveRequest.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_gender.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_leavcmplmntryemp.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_visibletoemp.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_AfterProb.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_AdminAsgnLeave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_adjustnextyear.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_NegAlwd.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_CarryForwardAlwd.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        ddl_BackEmpReq.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

    End Sub

    ''' <summary>
    ''' Loads the grid's column layout from the "FINDCOLUMNS" master query and binds it, then hides
    ''' the key and text columns. The same Dt_FillLeave is later searched by Fetch_LeaveId to map a
    ''' leave-type name to its leave_id.
    ''' </summary>
    Private Sub Fill_Datagridcolumn()
        Using m_LeaveInfo As New BCLCommonMaster(G_ConString, "FINDCOLUMNS", strDatabaseType, 1)
            Dt_FillLeave = m_LeaveInfo.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        dgv_LeaveList.DataSource = Dt_FillLeave
        dgv_LeaveList.Columns("sno").Visible = False
        dgv_LeaveList.Columns("id").Visible = False
        dgv_LeaveList.Columns("leave_id").Visible = False
        dgv_LeaveList.Columns("group_name").Visible = False
        dgv_LeaveList.Columns("remarks").Visible = False
    End Sub

    ''' <summary>
    ''' Builds one leave-type row from the entry panel and appends it to Dt_LeaveList. The steps are
    ''' validate the controls, resolve the leave id (stop if it is 0), fill every field, drop a
    ''' marked row through CheckDeleteRow, then add and rebind. In edit mode it then returns the
    ''' panel to its add state. blnChanged marks the group as having unsaved changes.
    ''' </summary>
    Private Sub btn_DataSaveInGrid_Click(sender As Object, e As EventArgs) Handles btn_DataSaveInGrid.Click
        Try

            Dim drleave As DataRow
            Dim mydatetime As DateTime

            If ValidateControl() = False Then Exit Sub
            Fetch_LeaveId()
            If intLeaveId = 0 Then Exit Sub
            drleave = Dt_LeaveList.NewRow
            drleave("leave_type") = ddl_SelectLeaveType.Text
            drleave("id") = intLeave_GrpID
            drleave("leave_id") = intLeaveId
            drleave("group_name") = txt_LeaveGroup.Text
            drleave("total_alwd") = tbtotalalwd.Text
            ' The string "01" converts to day 1, so start_month is always the first of the
            ' applicable month.
            mydatetime = New DateTime(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, "01")
            drleave("start_month") = mydatetime
            drleave("carry_forward_alwd") = ddl_CarryForwardAlwd.Text
            drleave("max_carry_forward") = tbmaxcryfrwd.Text
            drleave("negative_alwd") = ddl_NegAlwd.Text
            drleave("remarks") = txt_remarks.Text
            drleave("leave_back_color") = BackColorValue
            drleave("leave_fore_color") = ForeColorValue
            drleave("year_start_month") = dtp_Applicable.Value
            drleave("is_encash") = ddl_EnCash.Text
            drleave("after_probation") = ddl_AfterProb.Text
            drleave("auto_Credited") = ddl_CreditMonthly.Text
            drleave("Monthly_Credit") = tbMonthlyAlw.Text
            drleave("Ded_Priority") = tbAutoLeavePrioirty.Text
            drleave("max_negative_leave") = tbmaxnegleave.Text
            drleave("Gender") = ddl_gender.Text
            drleave("DocReqDay") = tbDocumentRequired.Text
            drleave("LapseInMonth") = tbleavelapsedmonth.Text
            drleave("MaxContinue") = tbmaxleavecont.Text 'New
            drleave("MaxAlwdMonthly") = tbmaxmnthleavealwd.Text   'New
            ' Only the picker's day-of-month is kept, stored as that day in January of year 1900,
            ' and LeftDate below follows the same pattern.
            mydatetime = New DateTime("1900", "01", dtp_Joiningdate.Value.Day)
            drleave("JoinDate") = mydatetime
            mydatetime = New DateTime("1900", "01", dtp_LeftDate.Value.Day)
            drleave("LeftDate") = mydatetime
            drleave("ReqAlwd") = ddl_EmpLeaveRequest.Text 'New
            drleave("IsTlAllocate") = ddl_AdminAsgnLeave.Text 'New
            drleave("MaxEnCash") = tbLeaveEncash.Text 'New
            drleave("IsVisible") = ddl_visibletoemp.Text  'New
            drleave("AdjustNegative") = ddl_adjustnextyear.Text 'New
            drleave("ReqPriorLeave") = tbNoticePeriodApplyLeave.Text 'New
            drleave("CompEmp_Alwd") = ddl_leavcmplmntryemp.Text 'New
            drleave("MaxEnCash_InYear") = tbLeaveEncashInYear.Text 'New
            drleave("BackupEmp_Req") = ddl_BackEmpReq.Text  'New
            drleave("bal_aftr_encash") = tb_keepbalencash.Text
            drleave("ReqDays_InCmny") = txt_cmpyworking_daysRequired.Text
            CheckDeleteRow()
            Dt_LeaveList.Rows.Add(drleave)
            dgv_LeaveList.DataSource = Dt_LeaveList
            ' The new row is assumed to be the grid's last row, and that index is used to paint
            ' its colours. DeleteRowIndex = -1 clears the pending-delete marker.
            FindIndex = dgv_LeaveList.Rows.Count - 1
            DeleteRowIndex = -1
            LeaveColor_Add(FindIndex, BackTextColor, ForeTextColor)
            Clear_AllTextBox()
            ddl_SelectLeaveType.Enabled = True
            If blnEdit Then
                btn_DataSaveInGrid.Text = "&Add"
                btn_DataSaveInGrid.Enabled = False
                Fill_LeaveCombo()
                Fill_Rule()
                DisableAllControl()
                btnCencel.Enabled = False
                btn_Save.Enabled = True
            End If
            blnChanged = True
            SetLeave_Color()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the chosen colour twice: as a hex string in BackColorValue for the saved row, and as a
    ''' Color for painting the grid and the preview box.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim bandColorDialog As New ColorDialog
        If bandColorDialog.ShowDialog() = DialogResult.OK Then
            BackColorValue = GetHexColor(bandColorDialog.Color)
            BackTextColor = bandColorDialog.Color
            txt_LeaveColor.BackColor = BackTextColor
        End If
    End Sub

    ''' <summary>
    ''' Setting tbtotalalwd to 0 raises its TextChanged and recalculates the monthly box.
    ''' tbMonthlyAlw is then set to 0 explicitly afterwards.
    ''' </summary>
    Private Sub Clear_AllTextBox()
        tbtotalalwd.Text = 0
        tbmaxcryfrwd.Text = 0
        tbmaxnegleave.Text = 0
        tbMonthlyAlw.Text = 0
        tbAutoLeavePrioirty.Text = 0
        tbDocumentRequired.Text = 0
        tbleavelapsedmonth.Text = 0
        tbmaxleavecont.Text = 0
        tbmaxmnthleavealwd.Text = 0
        tbLeaveEncash.Text = 0
        tbNoticePeriodApplyLeave.Text = 0
        tbLeaveEncashInYear.Text = 0
        tb_keepbalencash.Text = 0
    End Sub

    Private Sub Fetch_LeaveId()
        ' With no leave type selected, intLeaveId is reset to 0 and the check below reports it.
        If ddl_SelectLeaveType.Text.Length > 0 Then
            Dim foundRows() As System.Data.DataRow
            ' Single quotes in the name are doubled so the Select filter expression stays valid.
            ' When several rows match, only the first one's leave_id is used.
            foundRows = Dt_FillLeave.Select("leave_type='" & ddl_SelectLeaveType.Text.Trim.Replace("'", "''") & "'")
            If foundRows.Length > 0 Then
                intLeaveId = CInt(foundRows(0).Item("leave_id"))
            Else
                intLeaveId = 0
            End If
        Else
            intLeaveId = 0
        End If
        ' The message is shown here, and the caller stops on its own check of intLeaveId = 0.
        If intLeaveId = 0 Then
            MessageBox.Show("Invalid leave type selected", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
    End Sub

End Class
