' Validates, saves and updates a leave group and its per-leave-type settings, all kept in the
' Dt_LeaveList table behind the dgv_LeaveList grid. btn_Save_Click drives the flow. It resolves
' the rule-setting leave ids from the combos, runs validation, and fixes both applicable dates to
' the first of their month. After the user confirms, it writes the group rows and then the rules.
' AddLeaveGroup and UpdateLeaveGroup copy the grid table and bulk-insert it into leavegroup_master
' together with a delete statement built for the database type. They log the outcome and set
' m_Variable.bln_GrpTranGlobal, which the click handler clears once it finishes without an
' exception.
Imports System.Data.OleDb
Imports System.Data
Imports NotificationWindow
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Windows.Forms.FormWindowState
Partial Public Class frm_LeaveGroup
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Returns False through every Exit Function path and through the catch, because a Boolean
    ''' function with no assignment yields False. It checks, in order: the grid is not empty, the
    ''' name is unique, edit-mode date and name rules, rule-setting leave ids, each checked leave
    ''' row, and finally server-side checks for unchecked rows.
    ''' </summary>
    Function CheckControl_OLD() As Boolean
        Try

            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Dt_LeaveList.AcceptChanges()

            If dgv_LeaveList.Rows.Count = 0 Then

                MessageBox.Show("Please configure atleast one or more leave type to assign in leave group", "No leave type configured", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function
            End If
            ' The uniqueness check reads intLeave_GrpID from the form field, not from the second
            ' argument shown here.
            If IsAlreadyExistCommonMaster(txt_LeaveGroup.Text.Trim, intLeave_GrpID.ToString) Then
                MessageBox.Show("Please Check Leave Group Name, Already Exist !", "Duplicate Leave Group Name ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_LeaveGroup.Focus()
                Exit Function
            End If

            If blnEdit Then

                ' Both sides are cut to the first of the month, so only the year and month of the
                ' picker count.
                Dim dtp_app As New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1)
                Dim dtp_exist As Date = date_Applicable.AddYears(1)

                ' The new month is refused if it falls before one year after the stored applicable
                ' month, unless it equals that month. For a group applicable from April, any month
                ' up to the next March is refused, while the same April or the following April
                ' passes.
                If dtp_app < dtp_exist And dtp_app <> date_Applicable Then
                    MessageBox.Show("Different leave setting is not allowed, for same year for single group !", "Validation   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtp_Applicable.Focus()
                    Exit Function
                End If

                ' The rename is refused only when both the applicable text and the name differ
                ' from the values loaded. Changing just one of them passes this check.
                If strLoadYear <> dtp_Applicable.Text.Trim AndAlso strLoadName <> txt_LeaveGroup.Text.Trim Then
                    MessageBox.Show("Group name can't be changed, for different year !", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If

            End If

            ' In edit mode, a ticked rule needs a leave id resolved by Get_Leave_Id beforehand; an
            ' id of 0 means the combo text matched no leave type.
            If blnEdit And chk_LeaveContinu.Checked And intHalf_LeaveId = 0 Then
                MessageBox.Show("Please select Leave Type in rule setting for continue late !", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            If (blnEdit And chk_LeaveMonthly.Checked = True) And intFull_LeaveId = 0 Then
                MessageBox.Show("Please select Leave Type in rule setting for late in month !", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            Dt_LeaveList.AcceptChanges()
            Dim dt1 As New DataTable
            Dim dt2 As New DataTable

            dt1 = Dt_LeaveList.Copy()
            ' Filtering a copy leaves Dt_LeaveList's own DefaultView untouched. A nonzero rule id
            ' must match a ticked row, so a rule may only point at a leave type selected in the
            ' group. An id of 0 is let through by the > 0 test.
            dt1.DefaultView.RowFilter = "chk=1 and leave_id=" & intHalf_LeaveId.ToString & " "
            dt2 = dt1.DefaultView.ToTable()

            If dt2.Rows.Count = 0 And intHalf_LeaveId > 0 Then
                MessageBox.Show("Please select valid leave type in rule setting for continue late !", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If


            Dim dt3 As New DataTable
            Dim dt4 As New DataTable

            dt3 = Dt_LeaveList.Copy()
            dt3.DefaultView.RowFilter = "chk=1 and leave_id=" & intFull_LeaveId.ToString & " "
            dt4 = dt3.DefaultView.ToTable()

            If dt4.Rows.Count = 0 And intFull_LeaveId > 0 Then
                MessageBox.Show("Please select valid leave type in rule setting for late in month !", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            Dim dt5 As New DataTable
            Dim dt6 As New DataTable

            dt5 = Dt_LeaveList.Copy()
            ' The comp-off month check runs only when a ticked row has leave id 1010 and the
            ' tpcomp tab is still present.
            dt5.DefaultView.RowFilter = "chk=1 and leave_id=1010"
            dt6 = dt5.DefaultView.ToTable()

            If dt6.Rows.Count > 0 And tcMain.TabPages.Contains(tpcomp) = True Then

                Dim dtp_CompAppMonth As New Date(dtp_CoffAppMnth.Value.Year, dtp_CoffAppMnth.Value.Month, 1)
                Dim dtp_LvAppMonth As New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1)
                ' Writes the normalised leave month into date_Applicable as a side effect, before
                ' comparing the comp-off month with it.
                date_Applicable = dtp_LvAppMonth
                If dtp_CompAppMonth < date_Applicable Then
                    MessageBox.Show("CompOff Applicable Month Can't be less than Leave Applicable Month ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If

            End If

            ' A nonzero sum of Ded_Priority over all rows makes Credit Monthly mandatory for every
            ' ticked row other than 1010, as checked further down.
            intPriority = CInt(Dt_LeaveList.Compute("Sum(Ded_Priority)", ""))

            For i = 0 To dgv_LeaveList.Rows.Count - 1

                ' DBNull cells become 0. Any other value is converted from its trimmed text, so
                ' non-numeric text throws, ends in the catch and returns False.
                Dim dbcmnth_alwd As Decimal = CType(IIf(IsDBNull(dgv_LeaveList.Item("monthly_allowed", i).Value), 0, dgv_LeaveList.Item("monthly_allowed", i).Value.ToString.Trim), Decimal)
                intSno = CType(IIf(IsDBNull(dgv_LeaveList.Item("chk", i).Value), 0, dgv_LeaveList.Item("chk", i).Value.ToString.Trim), Integer)
                intTotalAlwd = CType(IIf(IsDBNull(dgv_LeaveList.Item("total_alwd", i).Value), 0, dgv_LeaveList.Item("total_alwd", i).Value.ToString.Trim), Integer)
                intid = CType(IIf(IsDBNull(dgv_LeaveList.Item("leave_id", i).Value), 0, dgv_LeaveList.Item("leave_id", i).Value.ToString.Trim), Integer)

                ' A DBNull Auto_Credited becomes "0" after conversion, which never equals "Yes".
                strAutocr = CType(IIf(IsDBNull(dgv_LeaveList.Item("Auto_Credited", i).Value), 0, dgv_LeaveList.Item("Auto_Credited", i).Value.ToString.Trim), String)

                ' A missing carry-forward flag counts as "No", so any positive max_carry_forward
                ' on that row is then rejected.
                Dim bcf As String = CType(IIf(IsDBNull(dgv_LeaveList.Item("carry_forward_alwd", i).Value), "No", dgv_LeaveList.Item("carry_forward_alwd", i).Value.ToString.Trim), String)
                Dim dcmax_cf As Decimal = CType(IIf(IsDBNull(dgv_LeaveList.Item("max_carry_forward", i).Value), 0, dgv_LeaveList.Item("max_carry_forward", i).Value.ToString.Trim), Decimal)

                ' Only ticked rows are validated. Leave id 1010 skips the total, carry-forward and
                ' monthly checks and instead validates the dgv_CompOff rules.
                If intSno <> 0 Then

                    If intTotalAlwd = 0 And intid <> 1010 Then
                        MessageBox.Show("Please check total allowed can't be zero for selected leave type", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If

                    If bcf = "No" And dcmax_cf > 0 And intid <> 1010 Then
                        MessageBox.Show("Please check Carry Forward is not Allowed ", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If


                    If strAutocr = "Yes" And dbcmnth_alwd = 0 And intid <> 1010 Then
                        MessageBox.Show("Monthly allowed Can't be zero if credit monthly applied", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If

                    If intPriority > 0 And strAutocr <> "Yes" And intid <> 1010 Then
                        MessageBox.Show("Credit Monthly must be applied, if auto leave process required", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If

                    If intid = 1010 Then

                        For ich As Integer = 0 To dgv_CompOff.Rows.Count - 1

                            Dim int_rule_id As Integer = CType(IIf(IsDBNull(dgv_CompOff.Item("rule_id", ich).Value), 0, dgv_CompOff.Item("rule_id", ich).Value.ToString.Trim), Integer)
                            Dim int_rule_Value As Integer = CType(IIf(IsDBNull(dgv_CompOff.Item("rule_Value", ich).Value), 0, dgv_CompOff.Item("rule_Value", ich).Value.ToString.Trim), Integer)

                            Dim int_Comp_rule_sno As Integer = CType(IIf(IsDBNull(dgv_CompOff.Item("chk", ich).Value), 0, dgv_CompOff.Item("chk", ich).Value.ToString.Trim), Integer)
                            ' Counts the ticked rules 3 and 4 in Dt_Compoff. A count of 2 means
                            ' both are ticked, which the check below refuses once any ticked
                            ' comp-off row is reached.
                            Dim Str_rule_All As Integer = CType(Dt_Compoff.Compute("count(chk)", "(rule_id=3 or rule_id=4)and chk=1"), Integer)
                            '----------------------Validation For OTMin------------------------------------------
                            If int_Comp_rule_sno > 0 And int_rule_id = 3 And int_rule_Value = 0 Then
                                MessageBox.Show("Please Enter OT Min for Rule 3", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If

                            If int_Comp_rule_sno > 0 And int_rule_id = 4 And int_rule_Value = 0 Then
                                MessageBox.Show("Please Enter OT Min for Rule 4", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                            '--------------------------Validation for both Rule 3 and Rule 4
                            If int_Comp_rule_sno > 0 And Str_rule_All > 1 Then
                                MessageBox.Show("Please select only one Rule No. from Rule No.3 and 4 ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If


                        Next
                    End If

                End If

            Next

            ' In edit mode, every unticked leave row is checked against stored data. Unticking
            ' leave 1010 also deletes its comp-off data here, before the save confirmation is
            ' shown.
            If blnEdit Then

                Dim dt_comp_exists As DataTable = New DataTable

                For j As Integer = 0 To dgv_LeaveList.Rows.Count - 1
                    Dim leave_id As Integer = CType(IIf(IsDBNull(dgv_LeaveList.Item("leave_id", j).Value), 0, dgv_LeaveList.Item("leave_id", j).Value.ToString.Trim), Integer)
                    Dim int_chk As Integer = CType(IIf(IsDBNull(dgv_LeaveList.Item("chk", j).Value), 0, dgv_LeaveList.Item("chk", j).Value.ToString.Trim), Integer)

                    If int_chk = 0 Then

                        Dim ds As DataSet
                        Using bcl As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CHECK_EXIST_LEAVEID", strDatabaseType, 1)
                            ' The procedure returns a table named Attendance_info. Its first row's
                            ' Caption holds a message, and an empty one means the leave type may
                            ' be removed. The code reads Rows(0) with no count check.
                            ds = bcl.Execute_StoredProcedure(CStr(intLeave_GrpID), date_Applicable, Date.Now, leave_id, strDatabaseType, 0, "")
                        End Using
                        dt_comp_exists = ds.Tables("Attendance_info")
                        Dim result As String = CStr(dt_comp_exists.Rows(0)("Caption"))
                        If result.Length > 0 Then
                            MessageBox.Show(result, "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Function
                        End If

                    End If

                    If leave_id = 1010 And int_chk = 0 Then

                        Using bcl As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CHECKCOMPOFF", strDatabaseType, 1)
                            ' Deletes the comp-off setting for this group and applicable month as
                            ' soon as 1010 is found unticked, even if a later check then fails.
                            bcl.DeleteMaster(intLeave_GrpID, date_Applicable, 0, strDatabaseType)
                        End Using
                        showDisplay()

                    End If

                Next

            End If

            Return True
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Function

    ''' <summary>
    ''' Asks the common-master layer under the LEAVEGROUP key whether the name is already used,
    ''' passing the current group id, and returns its answer directly.
    ''' </summary>
    Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean

        Using bclCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "LEAVEGROUP", strDatabaseType, 1)
            Return bclCommonMaster.IsAlreadyMasterName(CompanyNm, CType(intLeave_GrpID.ToString, Integer), 0, strDatabaseType, Date.MinValue)
        End Using

    End Function

    ''' <summary>
    ''' Compares the ForeColor and BackColor of the Leave_Type column's default style. These are the
    ''' same for every row, so a match stops at the first row and puts that row's leave type into
    ''' the message.
    ''' </summary>
    Function LeaveColor_Validation() As Boolean

        Try

            For i = 0 To dgv_LeaveList.RowCount - 1

                ' DBNull becomes an empty string, which then only appears in the message text.
                Dim strLeaveType As String = IIf(IsDBNull(dgv_LeaveList.Rows(i).Cells("Leave_Type").Value), "", dgv_LeaveList.Rows(i).Cells("Leave_Type").Value.ToString)

                If dgv_LeaveList.Columns("Leave_Type").DefaultCellStyle.ForeColor = dgv_LeaveList.Columns("Leave_Type").DefaultCellStyle.BackColor Then
                    MessageBox.Show("Please Select differenct Back Color and Fore Color for Leave Type :  " & strLeaveType & " ", "Not a Valid Color Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function

                End If
            Next

            Return True
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Function
    ''' <summary>
    ''' Translates the two rule-setting combo texts into leave ids through Dt_LeaveCombo. An empty
    ''' combo leaves its id as it was, while text that matches nothing resets the id to 0.
    ''' </summary>
    Private Sub Get_Leave_Id()

        Try


            Dim drgetId As DataRow()
            If ddl_HalfLeave.Text.Length > 0 Then
                ' Single quotes are doubled so that a leave name containing an apostrophe stays a
                ' valid DataTable.Select filter literal.
                drgetId = Dt_LeaveCombo.Select("leave_type='" & ddl_HalfLeave.Text.Trim.Replace("'", "''") & "'")

                If drgetId.Length > 0 Then
                    intHalf_LeaveId = CType(drgetId(0)("leave_id"), Integer)

                Else
                    intHalf_LeaveId = 0
                End If
            End If

            If ddl_FullLeave.Text.Length > 0 Then
                drgetId = Dt_LeaveCombo.Select("leave_type='" & ddl_FullLeave.Text.Trim.Replace("'", "''") & "'")

                If drgetId.Length > 0 Then
                    intFull_LeaveId = CType(drgetId(0)("leave_id"), Integer)

                Else
                    intFull_LeaveId = 0
                End If
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try

            ' Must run before validation, which reads intHalf_LeaveId and intFull_LeaveId.
            Get_Leave_Id()
            If CheckControl() = False Then Exit Sub
            Dim dtp_date As Date
            Dim dtp_month As Date

            ' Both pickers are fixed to the first of the month, so the delete filters and the
            ' stored start_month match by month.
            dtp_date = New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1)
            date_Applicable = dtp_date

            dtp_month = New Date(dtp_CoffAppMnth.Value.Year, dtp_CoffAppMnth.Value.Month, 1)
            dtp_AppMonth = dtp_month


            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' Rules are added only after the group rows are written. The form is closed
                    ' once the success message is closed.
                    If AddLeaveGroup() Then
                        AddLeaveRule()
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()

                    End If
                End If


            ElseIf blnEdit Then
                ' The update path also refreshes comp-off rules when blnCompOff is set. Outside
                ' the wizard, it offers to recalculate attendance before closing.
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    If UpdateLeaveGroup() Then
                        AddLeaveRule()
                        If blnCompOff Then UpdateCompRule()
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        If m_Variable.blnWizardOn = False Then
                            If MessageBox.Show("Do you wish to calculate Attendance", GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                Attendance_Process_All()
                            End If
                        End If
                        Me.Close()
                    End If
                End If
            End If
            ' Reached only when no exception escapes. It resets the flag that AddLeaveGroup and
            ' UpdateLeaveGroup set to True.
            m_Variable.bln_GrpTranGlobal = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub showDisplay()
        Try

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when BulkInsert_tran succeeds. Otherwise the thrown exception is shown and
    ''' logged as Failed, and the function returns False. bln_GrpTranGlobal is set to True in both
    ''' cases.
    ''' </summary>
    Function AddLeaveGroup() As Boolean

        Dim l_int_Result As Long
        Try
            Dt_LeaveList.AcceptChanges()
            ' The working copy drops leave_type before the insert. Dt_LeaveList itself keeps the
            ' column for the grid.
            tempDt = Dt_LeaveList.Copy
            tempDt.Columns.Remove("leave_type")
            tempDt.AcceptChanges()


            ' For Oracle only, the sno values are assigned on the client, starting from the number
            ' GetMaxMasterID returns. Other database types leave sno as copied.
            If strDatabaseType = "ORACLE" Then
                Using Bcl As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "LEAVEGROUP_SNO", strDatabaseType, 1)
                    l_int_Result = Bcl.GetMaxMasterID(strDatabaseType)
                    For m As Integer = 0 To tempDt.Rows.Count - 1
                        l_int_Result += m
                        tempDt.Rows(m)("sno") = l_int_Result
                    Next
                    tempDt.AcceptChanges()
                End Using
            End If

            Using bclDevice As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                Dim strDeleteQuery As String
                ' For Access, the delete removes every row of the group. For other types, it
                ' removes only the rows with the same start_month, so settings for other
                ' applicable months remain.
                If strDatabaseType.ToUpper = "ACCESS" Then
                    strDeleteQuery = "delete from leavegroup_master where id=" & intLeave_GrpID & " "
                Else
                    strDeleteQuery = "delete from leavegroup_master where id=" & intLeave_GrpID & " and start_month = '" & date_Applicable.ToString("yyyy-MM-dd") & "' "
                End If

                If bclDevice.BulkInsert_tran(tempDt, "leavegroup_master", strDeleteQuery, strDatabaseType) Then
                    AddLeaveGroup = True
                    ' Logs the written table together with Dt_FillLeave and Dt_SelectedMaster. The
                    ' failure log below passes Nothing in place of Dt_SelectedMaster.
                    ModGeneral.Transaction_log(intLeave_GrpID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Success", "", tempDt, Dt_FillLeave, Dt_SelectedMaster, strDatabaseType)
                    m_Variable.bln_GrpTranGlobal = True
                Else
                    Throw New Exception("Insert Leave Group Rules Failed")
                End If
            End Using
        Catch ex As Exception

            ModGeneral.ShowErrorMessage(ex)
            ModGeneral.Transaction_log(intLeave_GrpID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, tempDt, Dt_FillLeave, Nothing, strDatabaseType)
            m_Variable.bln_GrpTranGlobal = True

        End Try
    End Function

    ''' <summary>
    ''' Unlike AddLeaveGroup, it stamps every row with the group id, trimmed name, applicable month,
    ''' remarks and year start before writing. On failure it only shows the error and returns False,
    ''' with no failure log.
    ''' </summary>
    Function UpdateLeaveGroup() As Boolean

        Dim l_int_Result As Long
        Try
            tempDt = Dt_LeaveList.Copy
            tempDt.Columns.Remove("leave_type")
            tempDt.AcceptChanges()

            For i = 0 To tempDt.Rows.Count - 1
                tempDt.Rows(i)("id") = intLeave_GrpID
                tempDt.Rows(i)("group_name") = Trim(txt_LeaveGroup.Text.Trim)
                tempDt.Rows(i)("start_month") = date_Applicable
                tempDt.Rows(i)("remarks") = Trim(txt_remarks.Text.Trim)
                ' .Date drops the time of day from the year-start picker. The picker is not cut to
                ' the first of the month.
                tempDt.Rows(i)("year_start_month") = dtp_YearFrom.Value.Date
            Next
            If strDatabaseType = "ORACLE" Then
                Using Bcl As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "LEAVEGROUP_SNO", strDatabaseType, 1)
                    l_int_Result = Bcl.GetMaxMasterID(strDatabaseType)
                    For m As Integer = 0 To tempDt.Rows.Count - 1
                        l_int_Result += m
                        tempDt.Rows(m)("sno") = l_int_Result
                    Next
                    tempDt.AcceptChanges()
                End Using
            End If

            ' Accepts changes once more so that the Oracle and non-Oracle paths hand over a table
            ' with no pending row states.
            tempDt.AcceptChanges()

            Using bclDevice As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                Dim strDeleteQuery As String
                If strDatabaseType.ToUpper = "ACCESS" Then
                    strDeleteQuery = "delete from leavegroup_master where id=" & intLeave_GrpID & " "
                Else
                    ' start_month is formatted as yyyy-MM-dd, so the delete matches rows stored
                    ' with the first-of-month date set in btn_Save_Click.
                    strDeleteQuery = "delete from leavegroup_master where id=" & intLeave_GrpID & " and start_month='" & (date_Applicable.ToString("yyyy-MM-dd")) & "'"
                End If

                If bclDevice.BulkInsert_tran(tempDt, "leavegroup_master", strDeleteQuery, strDatabaseType) Then
                    UpdateLeaveGroup = True
                    ModGeneral.Transaction_log(intLeave_GrpID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Success", "", tempDt, Dt_FillLeave, Dt_SelectedMaster, strDatabaseType)
                    m_Variable.bln_GrpTranGlobal = True
                Else
                    Throw New Exception("Update Leave Group Rules Failed")
                End If
            End Using
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)

        End Try
    End Function


End Class
