Imports BCLWorkforce

Partial Public Class frmLevEntry
    ''' <summary>
    ''' Checks the entry before btn_Save_Click saves it and tells the user the first thing wrong:
    ''' the required fields, the period (From not after To; for a leave, inside the leave year,
    ''' for the leave's gender and within its longest continuous stretch), an overlap with the
    ''' employee's other entries, a month whose attendance is already closed, a leave that starts
    ''' or ends on a weekly off or holiday, and the balance and limit checks of the leave type.
    ''' </summary>
    Function CheckControl() As Boolean
        Try
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ' The leave-only checks below apply to both entry modes, compared without regard to
            ' case.
            Dim blnLeave As Boolean = (strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP")
            ' The user is stopped at the first empty required field, so only one message shows at
            ' a time.
            If Not IsInvalidField(ddl_Duration, ep, "Duration is Required!", "Require!") Then Return False
            ' In auto-process mode the leave type is not required.
            If blnLeave And strAutoProcess <> "AUTOPROCESS" Then
                If Not IsInvalidField(ddl_LeaveType, ep, "Leave Type is Required !", "Require!") Then Return False
            End If
            If Not IsInvalidField(ddl_ApprovedBy, ep, "Approved by is Required!", "Require!") Then Return False
            If ddl_backupemp.Visible Then
                If Not IsInvalidField(ddl_backupemp, ep, "Backup employee is Required!", "Require!") Then Return False
            End If
            ' Only the date parts are compared, so the times held by the pickers do not matter.
            If dtpFrom.Value.Date > dtpTo.Value.Date Then
                MessageBox.Show("From date can't be greater than To date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                dtpTo.Focus()
                Return False
            End If
            Get_Master_Id()
            ' Counts both ends of the period: 1st to 3rd gives 2 + 1 = 3 days.
            Dim decDays As Decimal = DateDiff(DateInterval.Day, dtpFrom.Value.Date, dtpTo.Value.Date) + 1

            If blnLeave And strAutoProcess <> "AUTOPROCESS" Then
                ' Doubling quotes keeps a leave name with an apostrophe from breaking the filter.
                ' Only the first matching row is used.
                Dim drLeave() As DataRow = Dt_EmpLeave_Dtl.Select("leave_type='" & ddl_LeaveType.Text.Trim.Replace("'", "''") & "'")
                If drLeave.Length = 0 Then
                    MessageBox.Show("No valid leave found for selected year, Either leave group not configured", "Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                If dtpFrom.Value.Date < CDate(drLeave(0)("date_from")).Date Or dtpTo.Value.Date > CDate(drLeave(0)("date_till")).Date Then
                    MessageBox.Show("Leave period must fall within the leave year", "Verify date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtpFrom.Focus()
                    Return False
                End If
                Dim strLeaveGender As String = drLeave(0)("leavegender").ToString.Trim
                ' A blank value or BOTH allows any employee. Otherwise the leave gender must equal
                ' the employee's gender, ignoring case, so "Female" against "MALE" is refused.
                If strLeaveGender <> "" And strLeaveGender.ToUpper <> "BOTH" And strLeaveGender.ToUpper <> drLeave(0)("empgender").ToString.Trim.ToUpper Then
                    MessageBox.Show("This leave is not allowed for the employee's gender", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                ' Appending "" turns DBNull into text, so Val gives 0 and no limit applies. With a
                ' limit of 5, the 1st to the 7th is 7 days and is refused.
                If Val(drLeave(0)("MaxContAlwd") & "") > 0 And decDays > Val(drLeave(0)("MaxContAlwd") & "") Then
                    MessageBox.Show("Continuous leave can't exceed " & drLeave(0)("MaxContAlwd").ToString & " days", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If

            Using objCommon As New BCLCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                ' The period is tested against the employee's other entries from both ends. OrElse
                ' skips the second query when the first already finds a clash.
                If objCommon.IsAlreadyDate(intMaxId, intEmpID, "validate_from", dtpFrom.Value.Date, dtpTo.Value.Date, _strDbType, intLeave_Id) _
                   OrElse objCommon.IsAlreadyDate(intMaxId, intEmpID, "validate_till", dtpFrom.Value.Date, dtpTo.Value.Date, _strDbType, intLeave_Id) Then
                    MessageBox.Show("An entry already exists for the selected period", "Duplicate Assignment", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtpFrom.Focus()
                    Return False
                End If
                If objCommon.IsAlreadyDate(intMaxId, intEmpID, "att_month", dtpFrom.Value.Date, dtpTo.Value.Date, _strDbType, intLeave_Id) Then
                    MessageBox.Show("Attendance of the selected period is already closed", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                ' AndAlso skips the weekly-off and holiday query for entries that are not leave.
                If blnLeave AndAlso objCommon.IsAlreadyDate(intMaxId, intEmpID, "validate_wo_ho", dtpFrom.Value.Date, dtpTo.Value.Date, _strDbType, intLeave_Id) Then
                    MessageBox.Show("Leave can't start or end on a weekly off or holiday", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtpFrom.Focus()
                    Return False
                End If
            End Using

            If blnLeave Then
                If strAutoProcess = "AUTOPROCESS" Then
                    ' The balances of all types together; beyond them only the negative allowance.
                    If Check_AutoNigativeAllowProcess() AndAlso Not Check_negativevalue() Then Return False
                Else
                    ' Check_NegLeave runs just before blnNegativeBalance is read.
                    Check_NegLeave()
                    If blnNegativeBalance Then
                        MessageBox.Show("Leave balance is not sufficient", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    ' This cannot come back empty. The same mode already returned False above when
                    ' no row matched this leave type.
                    Dim drLeave() As DataRow = Dt_EmpLeave_Dtl.Select("leave_type='" & ddl_LeaveType.Text.Trim.Replace("'", "''") & "'")
                    ' The match with "Yes" is exact, including case.
                    If drLeave(0)("negative_alwd").ToString = "Yes" AndAlso validate_totalLeave() Then
                        MessageBox.Show("Sorry you can only apply for '" & drLeave(0)("max_negative_leave").ToString & "' negative leaves.", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    End If
                End If
                ' An empty or Nothing result means the leave passes the type's limits. Any other
                ' text is the message shown to the user.
                Dim strLimit As String = Check_MaximumLeavevalue()
                If Not String.IsNullOrEmpty(strLimit) Then
                    MessageBox.Show(strLimit, "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            ' Any failure while checking counts as invalid, so the caller does not save.
            ShowErrorMessage(ex)
            Return False
        End Try
    End Function
End Class
