' Code-behind for part of the leave group editor: it picks the leave text colour, deletes leave
' rows from the grid, keeps numeric text boxes from going blank, locks fields that depend on
' Yes/No choices, validates a leave row before it is added or updated, and switches the editor
' controls between add, modify and cancel modes. The state these handlers share lives on the rest
' of the form: rowIndex selects the grid row, Dt_LeaveList holds the rows behind dgv_LeaveList,
' and blnEdit gates add, modify and delete. The caption of btn_DataSaveInGrid ("&Add" or
' "&Update") doubles as the mode flag that ValidateControl reads. Add and Modify set that caption
' and enable the inputs, and Cancel resets it and disables them again.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports BCLWorkforce


Imports Oracle.DataAccess.Client

Partial Public Class frm_LeaveGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only an OK result changes anything: the colour is kept both as a hex string through
    ''' GetHexColor and as a Color, and previewed on txt_LeaveColor. Cancelling keeps the earlier
    ''' values.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        Dim objForeColor As New ColorDialog

        Dim result As DialogResult = objForeColor.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            ForeColorValue = GetHexColor(objForeColor.Color)
            ForeTextColor = objForeColor.Color
            txt_LeaveColor.ForeColor = ForeTextColor
        End If

    End Sub

    ''' <summary>
    ''' Paints the leave_type cell of one grid row. Errors, such as a RowIndex outside the grid, go
    ''' to ShowErrorMessage and are not thrown to the caller.
    ''' </summary>
    Private Sub LeaveColor_Add(ByVal RowIndex As Integer, ByVal cBcColor As Color, ByVal cFCColor As Color)
        Try
            With dgv_LeaveList
                .Item("leave_type", RowIndex).Style.BackColor = cBcColor
                .Item("leave_type", RowIndex).Style.ForeColor = cFCColor
            End With
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the grid row at rowIndex. blnEnterChanged is raised while this runs and cleared on
    ''' the normal path and on both early exits. blnChanged is set only when the handler runs to the
    ''' end, so an early Exit Sub leaves it untouched.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click

        Try
            Dim dr_row As DataGridViewRow
            Dim dsData As DataSet
            Dim dtdeleteItem As DataTable
            Dim leave_id As Integer
            Dim exist_leave_id As Integer
            Dim Str_Result As String
            blnEnterChanged = True

            ' The row is captured before anything is removed, so the checks below read the values
            ' of the row being deleted.
            dr_row = dgv_LeaveList.Rows.Item(rowIndex)

            ' In edit mode the database is asked whether this leave is already in use. On SQL
            ' Server this goes through a stored procedure whose first row of the Attendance_info
            ' table carries the message in Caption. Other database types use Validate_Deletion.
            ' Any non-empty message blocks the delete.
            If blnEdit Then
                dtdeleteItem = New DataTable
                ' IIf evaluates both branches. A DBNull leave_id becomes 0, and otherwise the
                ' trimmed text is converted implicitly to Integer.
                leave_id = IIf(IsDBNull(dgv_LeaveList.Item("leave_id", rowIndex).Value), 0, dgv_LeaveList.Item("leave_id", rowIndex).Value.ToString.Trim())

                Str_Result = ""
                If exist_leave_id = 0 Then

                    If strDatabaseType = "SQL" Then
                        Using ObjComm As New BCLCommonMaster(G_ConString, "CHECK_EXIST_LEAVEID", strDatabaseType, 1)
                            dsData = ObjComm.Execute_StoredProcedure(intLeave_GrpID, date_Applicable, Date.Now, leave_id, strDatabaseType, 0, "")
                        End Using
                        dtdeleteItem = dsData.Tables("Attendance_info")
                        Str_Result = dtdeleteItem.Rows(0).Item("Caption")
                    Else
                        Str_Result = Validate_Deletion("CHECK_EXIST_LEAVEID", leave_id, date_Applicable)
                    End If

                    If Str_Result.Length > 0 Then
                        MessageBox.Show(Str_Result, "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        blnEnterChanged = False
                        Exit Sub
                    End If

                End If

            End If


            ' The grid's new-row placeholder has no matching row in Dt_LeaveList, so it is
            ' skipped.
            If Not dgv_LeaveList.Rows.Item(rowIndex).IsNewRow Then


                ' A leave type chosen as the rule's half-day or full-day leave cannot be removed
                ' while that rule's flag is 1. For example, if ddl_HalfLeave shows "CL" and
                ' intChk_HalfLeave is 1, the row whose leave_type is "CL" is refused.
                If dr_row.Cells("leave_type").Value = ddl_HalfLeave.Text And intChk_HalfLeave = 1 Then
                    MessageBox.Show("You can't delete this leave because it is used in leave rule", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf dr_row.Cells("leave_type").Value = ddl_FullLeave.Text And intChk_FullLeave = 1 Then
                    MessageBox.Show("You can't delete this leave because it is used in leave rule", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    Try
                        ' Removing by rowIndex assumes grid rows and table rows share the same
                        ' order. The leave combos and the rule are then rebuilt so they stop
                        ' offering the removed type.
                        Dt_LeaveList.Rows.RemoveAt(rowIndex)
                        Fill_LeaveCombo()
                        Fill_Rule()
                    Catch ex As Exception
                        Call ShowErrorMessage(ex)
                        blnEnterChanged = False
                        Exit Sub
                    End Try
                End If

                ' Committing drops the removed row instead of leaving it in the Deleted state, and
                ' the leave colours are painted again over the rows that remain.
                Dt_LeaveList.AcceptChanges()
                SetLeave_Color()
            End If

            blnEnterChanged = False
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        blnChanged = True


    End Sub

    ''' <summary>
    ''' Asks BCLCommonMaster whether strCode may be deleted from group intLeave_GrpID, using
    ''' strDbtype. An exception is not rethrown; its message becomes the result, so callers treat it
    ''' as a blocking validation message just like a non-empty answer.
    ''' </summary>
    Public Function Validate_Deletion(ByVal strTag As String, Optional ByVal strCode As String = "0", Optional ByVal dateApp As Date = Nothing) As String
        Dim strResult As String
        Using ObjComm As New BCLCommonMaster(G_ConString, strTag, strDbtype, 1)
            Try
                strResult = ObjComm.Validate_Deletion(intLeave_GrpID, strDbtype, strCode, dateApp)
            Catch ex As Exception
                strResult = ex.Message.ToString()
            End Try
        End Using
        Return strResult
    End Function

    ''' <summary>
    ''' A blank value is replaced with "0". Setting the text raises TextChanged again, but the text
    ''' is then "0", so it does not loop. The handlers below follow the same pattern.
    ''' </summary>
    Private Sub tbmaxcryfrwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbmaxcryfrwd.TextChanged
        If tbmaxcryfrwd.Text.Trim = "" Then
            tbmaxcryfrwd.Text = 0

        End If
    End Sub

    Private Sub tbmaxnegleave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbmaxnegleave.TextChanged
        If tbmaxnegleave.Text.Trim = "" Then
            tbmaxnegleave.Text = 0

        End If
    End Sub

    Private Sub tbAutoLeavePrioirty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAutoLeavePrioirty.TextChanged
        If tbAutoLeavePrioirty.Text.Trim = "" Then
            tbAutoLeavePrioirty.Text = 0

        End If
    End Sub

    Private Sub tbLeaveEncash_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLeaveEncash.TextChanged
        If tbLeaveEncash.Text.Trim = "" Then
            tbLeaveEncash.Text = 0

        End If
    End Sub

    Private Sub tbLeaveEncashInYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLeaveEncashInYear.TextChanged
        If tbLeaveEncashInYear.Text.Trim = "" Then
            tbLeaveEncashInYear.Text = 0

        End If
    End Sub

    Private Sub tbmaxleavecont_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbmaxleavecont.TextChanged
        If tbmaxleavecont.Text.Trim = "" Then
            tbmaxleavecont.Text = 0

        End If
    End Sub

    Private Sub tbmaxmnthleavealwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbmaxmnthleavealwd.TextChanged
        If tbmaxmnthleavealwd.Text.Trim = "" Then
            tbmaxmnthleavealwd.Text = 0

        End If
    End Sub

    ''' <summary>
    ''' Besides defaulting blank text to "0", this warns when the month is above 11. The text is
    ''' left as typed, and non-numeric text passes silently because TryParse fails.
    ''' </summary>
    Private Sub tbleavelapsedmonth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbleavelapsedmonth.TextChanged
        If tbleavelapsedmonth.Text.Trim = "" Then
            tbleavelapsedmonth.Text = 0
        Else
            Dim dblLapseMonth As Double
            If Double.TryParse(tbleavelapsedmonth.Text.Trim, dblLapseMonth) AndAlso dblLapseMonth > 11 Then
                MessageBox.Show("Lapsed after month is invalid, Maximum allowed 11 ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If


        End If
    End Sub

    Private Sub tbDocumentRequired_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDocumentRequired.TextChanged
        If tbDocumentRequired.Text.Trim = "" Then
            tbDocumentRequired.Text = 0

        End If
    End Sub

    Private Sub tbNoticePeriodApplyLeave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNoticePeriodApplyLeave.TextChanged
        If tbNoticePeriodApplyLeave.Text.Trim = "" Then
            tbNoticePeriodApplyLeave.Text = 0

        End If
    End Sub
    ''' <summary>
    ''' Only the exact text "Yes" unlocks the maximum carry-forward box. Any other choice locks it
    ''' and resets it to 0.
    ''' </summary>
    Private Sub ddl_CarryForwardAlwd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_CarryForwardAlwd.SelectedIndexChanged
        If ddl_CarryForwardAlwd.Text.Trim = "Yes" Then
            tbmaxcryfrwd.ReadOnly = False
        Else
            tbmaxcryfrwd.ReadOnly = True
            tbmaxcryfrwd.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' The same rule applies to the maximum negative leave box.
    ''' </summary>
    Private Sub ddl_NegAlwd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_NegAlwd.SelectedIndexChanged

        If ddl_NegAlwd.Text.Trim = "Yes" Then
            tbmaxnegleave.ReadOnly = False
        Else
            tbmaxnegleave.ReadOnly = True
            tbmaxnegleave.Text = 0
        End If

    End Sub
    ''' <summary>
    ''' Checks the editor before a row is written to the grid. The checks run in order, and the
    ''' first failure shows a message, focuses the offending control and returns False. Duplicate
    ''' leave types are counted only in Add mode; the filter doubles single quotes so names like
    ''' "Mother's Leave" do not break the expression.
    ''' </summary>
    Public Function ValidateControl() As Boolean

        Try

            If btn_DataSaveInGrid.Text = "&Add" Then
                intval = Dt_LeaveList.Compute("count(leave_type)", "leave_type='" & ddl_SelectLeaveType.Text.Replace("'", "''") & "'")
            Else
                intval = 0
            End If


            If btn_DataSaveInGrid.Text = "&Add" Or btn_DataSaveInGrid.Text = "&Update" Then
                ' Counts other rows that already use this auto-deduction priority, excluding the
                ' row intvalidateleaveid. For example, text "2" with another leave_id already at
                ' priority 2 gives 1 and is rejected. Priority 0 never clashes because of the ">
                ' 0" term.
                intchk_Priority = Dt_LeaveList.Compute("count(Ded_Priority)", "Ded_Priority='" & tbAutoLeavePrioirty.Text & "' and Ded_Priority > 0 and leave_id <> '" & intvalidateleaveid & "'")
            Else
                intchk_Priority = 0
            End If

            If Trim(txt_LeaveGroup.Text).Length = 0 Then
                MessageBox.Show("Please Enter Leave Group Name !", "Leave Group Name is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Dt_LeaveList.AcceptChanges()
                txt_LeaveGroup.Focus()
                Return False
            End If


            ' The trimmed text is compared with 0 through implicit conversion, so "0" or "0.0"
            ' fails this check.
            If Trim(tbtotalalwd.Text) = 0 Then
                MessageBox.Show("Please Enter Total Allowed Leave !", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                tbtotalalwd.Focus()
                Return False
            End If


            ' Only a count of exactly 1 is treated as a duplicate.
            If intval = 1 Then
                MessageBox.Show("Selected Leave Already Exist! Please Select Another Leave", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ddl_SelectLeaveType.Focus()
                Return False
            End If

            If intchk_Priority > 0 Then
                MessageBox.Show("Selected Auto Leave Priority  Already Exist! Please Select Another Leave Priority", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                tbAutoLeavePrioirty.Focus()
                Return False
            End If

            ' A leave with an auto-deduction priority above 0 may not be encashable. It also must
            ' have zero maximum continuous leave, zero monthly maximum and zero days before an
            ' attachment is required, with neither backup-employee option set to "Yes". Passing
            ' every check returns True.
            If CDbl(tbAutoLeavePrioirty.Text.Trim) > 0 Then
                If ddl_EnCash.Text.Trim = "Yes" Then
                    MessageBox.Show(" Auto leave priority applied, encashable leave  can't be assign ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ddl_EnCash.Focus()
                    Return False
                End If
                If CDbl(tbmaxleavecont.Text.Trim) > 0 Then
                    MessageBox.Show(" Auto leave priority applied, maximum continue leave  can't be assign ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    tbmaxleavecont.Focus()
                    Return False
                End If
                If CDbl(tbmaxmnthleavealwd.Text.Trim) > 0 Then
                    MessageBox.Show(" Auto leave priority applied, maximum monthly leave  can't be assign ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    tbmaxmnthleavealwd.Focus()
                    Return False
                End If
                If CDbl(tbDocumentRequired.Text.Trim) > 0 Then
                    MessageBox.Show(" Auto leave priority applied, attachment for continuous leave  can't be assign ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    tbDocumentRequired.Focus()
                    Return False
                End If
                If ddl_BackEmpReq.Text.Trim = "Yes" Then
                    MessageBox.Show("Auto leave priority applied, backup Employee  can't be assign ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ddl_BackEmpReq.Focus()
                    Return False
                End If

                If ddl_leavcmplmntryemp.Text.Trim = "Yes" Then
                    MessageBox.Show("Auto leave priority applied, backup employee leave can't be assign ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ddl_leavcmplmntryemp.Focus()
                    Return False
                End If

                Return True
            End If

            Return True

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Function

    ''' <summary>
    ''' Modify works only in edit mode. The leave type is locked so the row's identity cannot
    ''' change, and the caption becomes "&amp;Update" for ValidateControl. btn_Save stays disabled
    ''' until Cancel. Outside edit mode, the warning appears only when blnNew is set.
    ''' </summary>
    Private Sub ModifyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyToolStripMenuItem.Click
        If blnEdit Then
            ddl_SelectLeaveType.Enabled = False
            EnableAllControl()
            btn_DataSaveInGrid.Enabled = True
            btnCencel.Enabled = True
            btn_DataSaveInGrid.Text = "&Update"
            btn_Save.Enabled = False
            blnAdd = False
        Else
            If blnNew Then
                MessageBox.Show("Sorry you can't modify", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Locks every editor input, including ddl_SelectLeaveType, which EnableAllControl does not
    ''' touch; its callers set that one themselves. dtp_Applicable is left as it is here.
    ''' </summary>
    Private Sub DisableAllControl()
        Try
            ddl_SelectLeaveType.Enabled = False
            ddl_EnCash.Enabled = False
            tbtotalalwd.Enabled = False
            ddl_CarryForwardAlwd.Enabled = False
            tbmaxcryfrwd.Enabled = False
            ddl_NegAlwd.Enabled = False
            ddl_AfterProb.Enabled = False
            ddl_CreditMonthly.Enabled = False
            tbMonthlyAlw.Enabled = False
            tbAutoLeavePrioirty.Enabled = False
            tbmaxnegleave.Enabled = False
            ddl_gender.Enabled = False
            tbDocumentRequired.Enabled = False
            tbleavelapsedmonth.Enabled = False
            tbmaxleavecont.Enabled = False
            tbmaxmnthleavealwd.Enabled = False
            dtp_Joiningdate.Enabled = False
            dtp_LeftDate.Enabled = False
            ddl_EmpLeaveRequest.Enabled = False
            ddl_AdminAsgnLeave.Enabled = False
            tbLeaveEncash.Enabled = False
            ddl_visibletoemp.Enabled = False
            ddl_adjustnextyear.Enabled = False
            tbNoticePeriodApplyLeave.Enabled = False
            ddl_leavcmplmntryemp.Enabled = False
            tbLeaveEncashInYear.Enabled = False

            ddl_BackEmpReq.Enabled = False
            tb_keepbalencash.Enabled = False
            LinkLabel1.Enabled = False
            LinkLabel2.Enabled = False


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Unlocks the editor inputs and both colour links. It also enables dtp_Applicable, which
    ''' DisableAllControl never disables.
    ''' </summary>
    Private Sub EnableAllControl()
        Try
            ddl_EnCash.Enabled = True
            tbtotalalwd.Enabled = True
            dtp_Applicable.Enabled = True
            ddl_CarryForwardAlwd.Enabled = True
            tbmaxcryfrwd.Enabled = True
            ddl_NegAlwd.Enabled = True
            ddl_AfterProb.Enabled = True
            ddl_CreditMonthly.Enabled = True
            tbMonthlyAlw.Enabled = True
            tbAutoLeavePrioirty.Enabled = True
            tbmaxnegleave.Enabled = True
            ddl_gender.Enabled = True
            tbDocumentRequired.Enabled = True
            tbleavelapsedmonth.Enabled = True
            tbmaxleavecont.Enabled = True
            tbmaxmnthleavealwd.Enabled = True
            dtp_Joiningdate.Enabled = True
            dtp_LeftDate.Enabled = True
            ddl_EmpLeaveRequest.Enabled = True
            ddl_AdminAsgnLeave.Enabled = True
            tbLeaveEncash.Enabled = True
            ddl_visibletoemp.Enabled = True
            ddl_adjustnextyear.Enabled = True
            tbNoticePeriodApplyLeave.Enabled = True
            ddl_leavcmplmntryemp.Enabled = True
            tbLeaveEncashInYear.Enabled = True

            ddl_BackEmpReq.Enabled = True
            tb_keepbalencash.Enabled = True

            LinkLabel1.Enabled = True
            LinkLabel2.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Add mode makes the leave type selectable and clears the inputs. It sets the caption to
    ''' "&amp;Add" so ValidateControl runs the duplicate leave check.
    ''' </summary>
    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        If blnEdit Then
            ddl_SelectLeaveType.Enabled = True
            EnableAllControl()
            Clear_AllTextBox()
            btn_DataSaveInGrid.Enabled = True
            blnChanged = True
            blnAdd = True
            btn_DataSaveInGrid.Text = "&Add"
            ddl_SelectLeaveType.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns to view mode: inputs are locked, the caption is reset to "&amp;Add" with the button
    ''' disabled, DeleteRowIndex is set to -1, and btn_Save, disabled by Modify, is enabled again.
    ''' </summary>
    Private Sub btnCencel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCencel.Click
        DisableAllControl()
        btn_DataSaveInGrid.Text = "&Add"
        btn_DataSaveInGrid.Enabled = False
        btnCencel.Enabled = False
        DeleteRowIndex = -1

        btn_Save.Enabled = True
    End Sub
End Class
