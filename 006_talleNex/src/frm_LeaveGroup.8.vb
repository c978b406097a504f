' Handles the leave group form's grid and control events. Entering a leave list row copies that
' row's stored leave settings into the edit controls and then locks them. A right-click on the
' list opens a context menu. In the comp-off grid, each row's checkbox decides whether its rule
' value can be edited. The handlers share form-level mode flags (blnEdit, blnview, blnNew, blnAdd,
' blnFormLoad) and the row indices DeleteRowIndex, rowIndex and intRow. CheckDeleteRow raises
' blnEnterChanged while it removes a row, so CellEnter does not reload the controls while the grid
' is shifting.
Option Explicit On
Imports System.ComponentModel
Imports System.Data.OleDb
Partial Public Class frm_LeaveGroup
    Inherits System.Windows.Forms.Form

#Region "LeaveList Grid code"

    ''' <summary>
    ''' Fills the controls only in edit or view mode and only for a data row (RowIndex of 0 or
    ''' more). The grid row index is used directly as the Dt_LeaveList row index, so grid order and
    ''' table order must match.
    ''' </summary>
    Private Sub dgv_LeaveList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_LeaveList.CellEnter
        Try
            If blnEnterChanged = True Then
                Exit Sub
            End If


            If blnEdit = True Or blnview = True Then
                If e.RowIndex >= 0 Then
                    Dim dr As DataRow
                    dr = Me.Dt_LeaveList.Rows(e.RowIndex)
                    ' Remembers the entered row so that CheckDeleteRow later removes this same row
                    ' from Dt_LeaveList.
                    DeleteRowIndex = e.RowIndex
                    With dr
                        Me.intvalidateleaveid = CInt(.Item("leave_id").ToString())
                        Me.ddl_SelectLeaveType.Text = .Item("leave_type").ToString()
                        tbtotalalwd.Text = .Item("total_alwd").ToString()
                        ' Null Yes/No columns show "Yes" throughout this block, and a null Gender
                        ' shows "Male". IIf evaluates both arguments, but only the chosen one is
                        ' assigned.
                        ddl_CarryForwardAlwd.Text = IIf(IsDBNull(.Item("carry_forward_alwd")), "Yes", .Item("carry_forward_alwd"))
                        tbmaxcryfrwd.Text = .Item("max_carry_forward").ToString()
                        ddl_NegAlwd.Text = IIf(IsDBNull(.Item("negative_alwd")), "Yes", .Item("negative_alwd"))
                        BackColorValue = .Item("leave_back_color").ToString()
                        ForeColorValue = .Item("leave_fore_color").ToString()

                        ddl_EnCash.Text = IIf(IsDBNull(.Item("is_encash")), "Yes", .Item("is_encash"))
                        ddl_AfterProb.Text = IIf(IsDBNull(.Item("after_probation")), "Yes", .Item("after_probation"))
                        ddl_CreditMonthly.Text = IIf(IsDBNull(.Item("auto_Credited")), "Yes", .Item("auto_Credited"))

                        ' A null Monthly_Credit is recalculated by Calculate_MonthlyAlwd rather
                        ' than shown blank.
                        If IsDBNull(.Item("Monthly_Credit")) Then
                            Calculate_MonthlyAlwd()
                        Else
                            tbMonthlyAlw.Text = .Item("Monthly_Credit").ToString()
                        End If

                        tbAutoLeavePrioirty.Text = .Item("Ded_Priority").ToString()
                        tbmaxnegleave.Text = .Item("max_negative_leave").ToString()
                        ddl_gender.Text = IIf(IsDBNull(.Item("Gender")), "Male", .Item("Gender"))

                        tbDocumentRequired.Text = .Item("DocReqDay").ToString()
                        tbleavelapsedmonth.Text = .Item("LapseInMonth").ToString()
                        tbmaxleavecont.Text = .Item("MaxContinue").ToString()
                        tbmaxmnthleavealwd.Text = .Item("MaxAlwdMonthly").ToString()
                        ' Null join or left dates show the string "1900-01-01", which is
                        ' implicitly converted to a Date for the picker.
                        dtp_Joiningdate.Value = IIf(IsDBNull(.Item("JoinDate")), "1900-01-01", .Item("JoinDate"))
                        dtp_LeftDate.Value = IIf(IsDBNull(.Item("LeftDate")), "1900-01-01", .Item("LeftDate"))
                        ddl_EmpLeaveRequest.Text = IIf(IsDBNull(.Item("ReqAlwd")), "Yes", .Item("ReqAlwd"))
                        ddl_AdminAsgnLeave.Text = IIf(IsDBNull(.Item("IsTlAllocate")), "Yes", .Item("IsTlAllocate"))
                        tbLeaveEncash.Text = .Item("MaxEnCash").ToString()

                        ddl_visibletoemp.Text = IIf(IsDBNull(.Item("IsVisible")), "Yes", .Item("IsVisible"))
                        ddl_adjustnextyear.Text = IIf(IsDBNull(.Item("AdjustNegative")), "Yes", .Item("AdjustNegative"))
                        tbNoticePeriodApplyLeave.Text = .Item("ReqPriorLeave").ToString()
                        ddl_leavcmplmntryemp.Text = IIf(IsDBNull(.Item("CompEmp_Alwd")), "Yes", .Item("CompEmp_Alwd"))
                        tbLeaveEncashInYear.Text = .Item("MaxEnCash_InYear").ToString()
                        ddl_BackEmpReq.Text = IIf(IsDBNull(.Item("BackupEmp_Req")), "Yes", .Item("BackupEmp_Req"))
                        tb_keepbalencash.Text = .Item("bal_aftr_encash").ToString()
                        ' A null ReqDays_InCmny shows 0 instead of an empty box.
                        txt_cmpyworking_daysRequired.Text = IIf(IsDBNull(.Item("ReqDays_InCmny")), 0, .Item("ReqDays_InCmny"))
                    End With

                    ' After loading, the controls stay read-only and Save and Cancel are disabled,
                    ' so an entered row is only displayed until some other action re-enables them.
                    DisableAllControl()
                    btn_DataSaveInGrid.Enabled = False
                    btnCencel.Enabled = False


                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Removes the last entered row, but only in edit mode, outside add mode, and only if a row was
    ''' entered (DeleteRowIndex is 0 or more).
    ''' </summary>
    Private Sub CheckDeleteRow()
        If blnEdit = True And DeleteRowIndex >= 0 And blnAdd = False Then
            Try
                ' Suppresses the CellEnter handler while the grid reacts to the removal. Finally
                ' clears the flag even if RemoveAt throws.
                blnEnterChanged = True
                Dt_LeaveList.Rows.RemoveAt(DeleteRowIndex)
                ' Marks every remaining row as unchanged once the row is gone.
                Dt_LeaveList.AcceptChanges()
            Catch ex As Exception
                ShowErrorMessage(ex)
            Finally
                blnEnterChanged = False
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Right-clicks open the menu only in new or edit mode. rowIndex is stored for the menu's
    ''' actions and is -1 when a header is clicked.
    ''' </summary>
    Private Sub dgv_LeaveList_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_LeaveList.CellMouseClick
        Try

            If blnNew = True Or blnEdit = True Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Try
                        rowIndex = e.RowIndex
                        ContextMenuStrip1.Show(dgv_LeaveList, e.Location)
                        ' The second Show call reopens the menu at the screen cursor position,
                        ' replacing the grid-relative placement from the line above.
                        ContextMenuStrip1.Show(Cursor.Position)
                    Catch ex As Exception

                    End Try
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

#Region "Leave Properties"

    ''' <summary>
    ''' "Yes" unlocks the three encashment limits. Any other text locks them and resets each to "0"
    ''' through implicit conversion.
    ''' </summary>
    Private Sub ddl_EnCash_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_EnCash.SelectedIndexChanged
        If ddl_EnCash.Text.Trim() = "Yes" Then
            tbLeaveEncash.ReadOnly = False
            tbLeaveEncashInYear.ReadOnly = False

            tb_keepbalencash.ReadOnly = False
        Else
            tbLeaveEncash.ReadOnly = True
            tbLeaveEncash.Text = 0

            tbLeaveEncashInYear.ReadOnly = True
            tbLeaveEncashInYear.Text = 0

            tb_keepbalencash.ReadOnly = True
            tb_keepbalencash.Text = 0
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs as soon as a checkbox cell becomes dirty, before the user leaves the cell.
    ''' </summary>
    Private Sub dgv_CompOff_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_CompOff.CurrentCellDirtyStateChanged
        Dim myCheck As Integer
        Try
            If TypeOf (Me.dgv_CompOff.CurrentCell) Is DataGridViewCheckBoxCell Then

                ' Committing here makes the Value read below reflect the click. Without the
                ' commit, it would still hold the old state.
                Me.dgv_CompOff.CommitEdit(DataGridViewDataErrorContexts.Commit)  'THis the key of whole problem

                ' A null checkbox value is treated as unchecked (0).
                myCheck = IIf(IsDBNull(Me.dgv_CompOff.Item("chk", Me.dgv_CompOff.CurrentRow.Index).Value), 0, Me.dgv_CompOff.Item("chk", Me.dgv_CompOff.CurrentRow.Index).Value)

                intRow = dgv_CompOff.CurrentCell.RowIndex

                If myCheck = 0 Then

                    ' When a row is unchecked, a positive rule_Value is cleared to 0. For example,
                    ' 2.5 becomes 0, and a null is treated as 1 and also becomes 0, while an
                    ' existing 0 is left alone.
                    If (IIf(IsDBNull(Me.dgv_CompOff.Item("rule_Value", Me.dgv_CompOff.CurrentRow.Index).Value), 1, Me.dgv_CompOff.Item("rule_Value", Me.dgv_CompOff.CurrentRow.Index).Value)) > 0 Then
                        Me.dgv_CompOff.Item("rule_Value", Me.dgv_CompOff.CurrentRow.Index).Value = 0
                    End If

                    ' Locks every column from index 1 to the last one. Column 0 keeps its current
                    ' read-only state.
                    For intCol = 1 To dgv_CompOff.Columns.Count - 1
                        dgv_CompOff(intCol, intRow).ReadOnly = True
                    Next

                Else
                    ' A checked row unlocks only its rule_Value cell.
                    dgv_CompOff.Item("rule_Value", dgv_CompOff.CurrentRow.Index).ReadOnly = False
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits checkbox edits again whenever a value changes, so the checked state is stored
    ''' without the user leaving the cell.
    ''' </summary>
    Private Sub dgv_CompOff_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_CompOff.CellValueChanged
        Try
            If TypeOf (Me.dgv_CompOff.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_CompOff.CommitEdit(DataGridViewDataErrorContexts.Commit)  'THis the key of whole problem
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_CompOff_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_CompOff.CellEndEdit
        Try

            ' Does nothing while the form is loading or when no valid column is current.
            If blnFormLoad = True Or dgv_CompOff.CurrentCell.ColumnIndex < 0 Then Exit Sub

            ' Columns are matched by HeaderText, not by column Name, so renaming a header changes
            ' which branch runs.
            If dgv_CompOff.Columns(dgv_CompOff.CurrentCell.ColumnIndex).HeaderText = "rule_Value" Then Exit Sub

            If dgv_CompOff.Columns(dgv_CompOff.CurrentCell.ColumnIndex).HeaderText = "chk" Then
                ' After the checkbox column is edited, the column at fixed index 11 in that row is
                ' locked. This depends on the grid's column order.
                dgv_CompOff(11, dgv_CompOff.CurrentCell.RowIndex).ReadOnly = True
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub chk_working_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_working.CheckedChanged
        If chk_working.Checked = False Then
            ' Unchecking clears the linked working amount to "0.00". Checking it leaves the text
            ' unchanged.
            txt_workng.Text = "0.00"
        End If
    End Sub

    Private Sub chk_leaveAlw_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_leaveAlw.CheckedChanged
        If chk_leaveAlw.Checked = False Then
            ' Unchecking clears the linked monthly amount to "0.00".
            txt_mnth.Text = "0.00"
        End If
    End Sub

    Private Sub chk_noticeprdmaxleave_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_noticeprdmaxleave.CheckedChanged
        If chk_noticeprdmaxleave.Checked = False Then
            ' Unchecking clears the linked notice-period maximum to "0.00".
            txt_noticeprdmaxleave.Text = "0.00"
        End If
    End Sub
    Private Sub ddl_BackEmpReq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_BackEmpReq.SelectedIndexChanged
        ' "NO" (in any case) forces the complementary-employee dropdown to its second item and
        ' disables it. Any other value selects the first item and re-enables it, so both depend on
        ' the dropdown's item order.
        If ddl_BackEmpReq.Text.ToUpper() = "NO" Then
            ddl_leavcmplmntryemp.SelectedIndex = 1
            ddl_leavcmplmntryemp.Enabled = False
        Else
            ddl_leavcmplmntryemp.SelectedIndex = 0
            ddl_leavcmplmntryemp.Enabled = True
        End If

    End Sub

    Private Sub tb_keepbalencash_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_keepbalencash.TextChanged
        ' A blank box is replaced with "0". That assignment raises TextChanged once more, which
        ' then finds "0" and stops.
        If tb_keepbalencash.Text.Trim() = "" Then
            tb_keepbalencash.Text = 0
        End If
    End Sub
#Region "Leave datatype Validation"

    Private Sub dgv_LeaveList_CellErrorTextChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_LeaveList.CellErrorTextChanged

    End Sub

#End Region
End Class
