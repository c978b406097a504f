' Opens the attendance dashboard's report and employee-status dialogs when a tile is
' double-clicked, and reloads the full attendance log on request. Each report handler first
' refreshes the employee selection with GetEmpId. It then fills shared fields such as intCaller,
' Parameter2 to Parameter5 and strWorkStatus, and passes them by position to frmReportsViewer; the
' meaning of each argument slot changes with intCaller. Because these fields are shared, a handler
' that passes a field it does not assign sends whatever value an earlier handler left there. The
' viewer runs modally and is disposed when it closes, and any exception is shown through
' ModGeneral.ShowErrorMessage.
Imports BCLWorkforce

Partial Public Class ucHomeAttendance
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Wired to the panel, its picture box and its label, so a double-click anywhere on the tile
    ''' opens the report. With intCaller 1 the status word goes in the seventh viewer slot, the
    ''' title in the ninth and "SUMMARY" in the tenth.
    ''' </summary>
    Private Sub PnlAbsentRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlAbsentRep.DoubleClick, pbRepAbsent.DoubleClick, LblRepAbsent.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            ' Runs before anything else so that strEmpID holds the current selection by the time
            ' it is passed to the viewer.
            GetEmpId("TABLE", 1)
            intCaller = 1
            Parameter5 = "ABSENT"
            Parameter4 = "SUMMARY"
            ' ProperCase turns "ABSENT" into "Absent", so the title reads "Absent  Employee List,
            ' For Month  :  " followed by the trimmed month picker text.
            Parameter3 = StrConv(Parameter5, VbStrConv.ProperCase) & "  Employee List,    For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            ' The start and end values keep their time of day here, whereas the intCaller 3 and 6
            ' reports pass them truncated with .Date.
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter5, Parameter1, Parameter3, Parameter4, "", Nothing, "", strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the absent report with status "ONDUTY", which ProperCase renders as "Onduty" in
    ''' the title.
    ''' </summary>
    Private Sub PnlOdRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlOdRep.DoubleClick, LblRepOD.DoubleClick, pbRepOD.DoubleClick
        Try
            GetEmpId("TABLE", 1)
            intCaller = 1
            Parameter5 = "ONDUTY"
            Parameter4 = "SUMMARY"
            Parameter3 = StrConv(Parameter5, VbStrConv.ProperCase) & "  Employee List,    For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            Dim objrptv As frmReportsViewer
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter5, Parameter1, Parameter3, Parameter4, "", Nothing, "", strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the absent report with status "PRESENT", giving the title "Present  Employee
    ''' List, ...".
    ''' </summary>
    Private Sub PnlPresentRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlPresentRep.DoubleClick, pbRepPresent.DoubleClick, LblRepPresent.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 1
            Parameter5 = "PRESENT"
            Parameter4 = "SUMMARY"
            Parameter3 = StrConv(Parameter5, VbStrConv.ProperCase) & "  Employee List,    For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter5, Parameter1, Parameter3, Parameter4, "", Nothing, "", strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' With intCaller 3 the title goes in the seventh slot, "DETAIL" in the ninth, machine and
    ''' punch type in the tenth and eleventh, and strWorkStatus in the thirteenth as a condition
    ''' fragment that begins with " and ".
    ''' </summary>
    Private Sub PnlPresentWOH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlPresentWOH.DoubleClick, pbRepWoh.DoubleClick, LblRepWoH.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 3
            Parameter2 = "DETAIL"
            ' The Access form keeps single quotes around 0:00, while the other form doubles each
            ' quote, which SQL reads as one quote inside an enclosing string literal.
            If strDbtype = "ACCESS" Then
                strWorkStatus = " and (work_id in (1001,1002,1003) and tot_min>'0:00') "
            Else
                strWorkStatus = " and (work_id in (1001,1002,1003) and tot_min>''0:00'') "
            End If
            strMachine = ""
            strPunchType = ""
            ' Chr(13) is a carriage return, so the title prints on two lines: the report name,
            ' then the month.
            Parameter3 = "Date wise Employee List worked on (Weekly Off/Holiday)" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter3, Parameter1, Parameter2, strMachine, strPunchType, Nothing, strWorkStatus, strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same intCaller 3 layout as the weekly-off report; only rows whose shift_late_minute is above
    ''' zero pass the filter.
    ''' </summary>
    Private Sub PnlLateArrRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlLateArrRep.DoubleClick, pbRepLateArr.DoubleClick, LblRepLateArr.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 3
            Parameter2 = "DETAIL"
            strWorkStatus = " and shift_late_minute > 0 "
            strMachine = ""
            strPunchType = ""
            Parameter3 = "Date wise Late Arrival Employee List (Summary)" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter3, Parameter1, Parameter2, strMachine, strPunchType, Nothing, strWorkStatus, strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same layout again, filtered on early_dep_minute above zero.
    ''' </summary>
    Private Sub PnlEarlyDepRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlEarlyDepRep.DoubleClick, pbRepEarlyDep.DoubleClick, LblRepEarlyDep.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 3
            Parameter2 = "DETAIL"
            strWorkStatus = " and early_dep_minute > 0 "
            strMachine = ""
            strPunchType = ""
            Parameter3 = "Date wise Early Departure Employee List (Summary)" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter3, Parameter1, Parameter2, strMachine, strPunchType, Nothing, strWorkStatus, strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' With intCaller 2 the punch status goes in the seventh slot and "MATRIX" in the tenth. This
    ''' handler and the punch matrix handler differ only in status "1" versus "0" and in the title.
    ''' </summary>
    Private Sub PnlMissPunchRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlMissPunchRep.DoubleClick, pbRepMissPunch.DoubleClick, LblRepMissPunch.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 2
            Parameter4 = "MATRIX"
            strPunchStatus = "1"
            strMachine = ""
            strPunchType = ""
            Parameter3 = "Miss Punch Employee List" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            ' Duplicate punches in strstaticTable for the period are deleted before the viewer
            ' opens, so the report is built from the reduced set. The Using block disposes the
            ' master object even if the delete throws.
            Using objPunch As New BCLCommonMaster(G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                objPunch.DML_Punch(strstaticTable, dt_Startval, dt_Endval, strDbtype, 0)
            End Using
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, strPunchStatus, Parameter1, Parameter3, Parameter4, strMachine, Nothing, strPunchType, strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as the miss punch report, with punch status "0".
    ''' </summary>
    Private Sub PnlPunchMatrixRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlPunchMatrixRep.DoubleClick, pbRepPunchMatrix.DoubleClick, LblRepPunchMatrix.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 2
            Parameter4 = "MATRIX"
            strPunchStatus = "0"
            strMachine = ""
            strPunchType = ""
            Parameter3 = "Employee's punch report as matrix" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            Using objPunch As New BCLCommonMaster(G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                objPunch.DML_Punch(strstaticTable, dt_Startval, dt_Endval, strDbtype, 0)
            End Using
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, strPunchStatus, Parameter1, Parameter3, Parameter4, strMachine, Nothing, strPunchType, strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With intCaller 6 the slots are Parameter1, Parameter2, the title, an empty string and
    ''' Parameter5. Parameter5 is not assigned in this handler, so it carries whatever the last
    ''' handler left, for example "EWA" after the attendance summary.
    ''' </summary>
    Private Sub PnlOverTimeRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlOverTimeRep.DoubleClick, pbRepOT.DoubleClick, LblRepOT.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 6
            Parameter2 = "OVERTIME"
            Parameter3 = "Employee's Over Time (In Hours) Register" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", Parameter5, Nothing, "", strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets both selectors for the intCaller 6 viewer: Parameter2 "E" and Parameter5 "EWA".
    ''' </summary>
    Private Sub PnlAttSummaryRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlAttSummaryRep.DoubleClick, pbRepAttSummary.DoubleClick, LblRepAttSummary.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 6
            Parameter2 = "E"
            Parameter5 = "EWA"
            Parameter3 = "Employee Wise Attendance Summary" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", Parameter5, Nothing, "", strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Parameter2 "TOTAL_LOSS" and Parameter5 "TL" are the selectors for this intCaller 6 report.
    ''' </summary>
    Private Sub PnlTimeLossRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlTimeLossRep.DoubleClick, pbRepTimeLoss.DoubleClick, LblRepTimeLoss.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 6
            Parameter2 = "TOTAL_LOSS"
            Parameter5 = "TL"
            Parameter3 = "Total Loss and Over Stay Summary" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", Parameter5, Nothing, "", strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only Parameter2 ("PR") is set; Parameter5 keeps its earlier value, as in the overtime
    ''' handler.
    ''' </summary>
    Private Sub PnlPerformRegRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlPerformRegRep.DoubleClick, pbRepPerReg.DoubleClick, LblRepPerformReg.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 6
            Parameter2 = "PR"
            Parameter3 = "Employee's Performance Register" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", Parameter5, Nothing, "", strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' intCaller 6 with Parameter2 "DETAIL"; the backslash in "(In\Out)" is a literal character,
    ''' since VB strings have no escapes.
    ''' </summary>
    Private Sub PnlInOutRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlInOutRep.DoubleClick, pbRepInOut.DoubleClick, LblRepInOut.DoubleClick
        Dim objrptv As frmReportsViewer
        Try
            GetEmpId("TABLE", 1)
            intCaller = 6
            Parameter2 = "DETAIL"
            Parameter3 = "Monthly Attendance Report with (In\Out) Time" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", Parameter5, Nothing, "", strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With intCaller 8 the company name and address slots are empty strings, the leave selection
    ''' goes in the tenth slot and strFilter, which is always empty here, goes in the thirteenth.
    ''' </summary>
    Private Sub PnlCurrLeaveBalRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlCurrLeaveBalRep.DoubleClick, pbRepCurrLeaveBal.DoubleClick, LblRepCurrLeave.DoubleClick
        Dim objrptv As frmReportsViewer
        Dim strFilter As String = ""
        Try
            ' Must run before Parameter4 is set from strleaveID below; after a failed fetch it
            ' is Nothing and no report opens.
            GetLeaveId()
            If strleaveID Is Nothing Then Exit Sub
            GetEmpId("TABLE", 1)
            intCaller = 8
            Parameter2 = "CURRENTBALANCE"
            ' "balance" goes in the eleventh slot together with "CURRENTBALANCE" in the eighth.
            Parameter5 = "balance"
            Parameter4 = strleaveID
            Parameter3 = "Current Leave Balance Report" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Nothing, strFilter, strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the current balance report. Parameter5 is reset to "" so that the "balance"
    ''' value an earlier click may have left is not sent.
    ''' </summary>
    Private Sub PnlLeaveRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlLeaveRep.DoubleClick, LblRepLeave.DoubleClick, pbRepLeave.DoubleClick
        Dim objrptv As frmReportsViewer
        Dim strFilter As String = ""
        Try
            GetLeaveId()
            ' The leave selection is checked before GetEmpId runs, so a failed fetch returns
            ' without touching strEmpID.
            If strleaveID Is Nothing Then Exit Sub
            GetEmpId("TABLE", 1)
            intCaller = 8
            Parameter2 = "DETAIL"
            Parameter5 = ""
            Parameter4 = strleaveID
            Parameter3 = "Employee Leave Detail" & Chr(13) & "For Month  :  " & dtpCurrMonth.Text.Trim() & " "
            objrptv = New frmReportsViewer(intCaller, strEmpID.ToString, dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Nothing, strFilter, strDbtype)
            objrptv.ShowDialog()
            objrptv.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the allowance master and keeps the ids of rows flagged chk=1. It stores them in a bulk
    ''' table whose name ends up in strAlwID; when nothing is flagged, the user is warned and
    ''' strAlwID is left as it was.
    ''' </summary>
    Private Sub GetAlwId()
        Try
            Dim arr() As String
            Dt_AlwMst = New DataTable

            Using bclLoadp As New BCLCommonMaster(G_ConString, "SELECT_ALWMST", strDbtype, intGlobalUserID)
                Dt_AlwMst = bclLoadp.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            ' Marks every loaded row as unchanged, so later row-state checks do not treat the
            ' fetched rows as new.
            Dt_AlwMst.AcceptChanges()

            Dim Dt_AlwMstView As New DataTable
            Dim dtpp As New DataTable
            ' Filters a copy, so setting RowFilter does not alter the default view of Dt_AlwMst
            ' itself.
            Dt_AlwMstView = Dt_AlwMst.DefaultView.ToTable
            arr = "chk,id".Split(","c)
            Dt_AlwMstView.DefaultView.RowFilter = "chk=1"
            ' Only the "id" column, arr(1), is kept, and duplicates stay because distinct is
            ' False. For example, five master rows with two flagged give a two-row table with one
            ' column.
            dtpp = Dt_AlwMstView.DefaultView.ToTable(String.Empty, False, arr(1))
            If dtpp.Rows.Count = 0 Then
                MessageBox.Show("Please Select Allowance Type...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The name of the bulk table is read from strstaticTable right after this call.
            CraeteStaticBulk_EmpTable(dtpp, strDbtype, "XML", "Alw")
            strAlwID = strstaticTable
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The key string given to frmEmpAttStatus chooses which employee list the dialog shows; here
    ''' it is today's birthdays.
    ''' </summary>
    Private Sub PnlTodayBday_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlTodayBday.DoubleClick
        Dim frmD As frmEmpAttStatus
        Try
            frmD = New frmEmpAttStatus("TODAYBIRTHDAY", strDbtype)
            frmD.ShowDialog()
            frmD.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key "BIRTHDAYPERIOD" shows the upcoming birthdays list in the same dialog.
    ''' </summary>
    Private Sub PnlUpcomBday_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlUpcomBday.DoubleClick
        Dim frmD As frmEmpAttStatus
        Try
            frmD = New frmEmpAttStatus("BIRTHDAYPERIOD", strDbtype)
            frmD.ShowDialog()
            frmD.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key "CONFIRMATIONDUE" shows the confirmation due list.
    ''' </summary>
    Private Sub PnlConfirmDueRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlConfirmDueRep.DoubleClick
        Dim frmD As frmEmpAttStatus
        Try
            frmD = New frmEmpAttStatus("CONFIRMATIONDUE", strDbtype)
            frmD.ShowDialog()
            frmD.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key "EMPONNOTIC" shows the list of employees on notice.
    ''' </summary>
    Private Sub PnlNoticeRep_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlNoticeRep.DoubleClick
        Dim frmD As frmEmpAttStatus
        Try
            frmD = New frmEmpAttStatus("EMPONNOTIC", strDbtype)
            frmD.ShowDialog()
            frmD.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the attendance log grid through FillAttLog with argument 1; errors are shown rather
    ''' than thrown.
    ''' </summary>
    Private Sub btnAllLogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllLogs.Click
        Try
            FillAttLog(1)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
