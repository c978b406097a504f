' Opens attendance, leave, payroll and employee-status reports when a dashboard tile on this user
' control is double-clicked. Most report handlers call GetEmpId, then write shared fields such as
' intCaller, Parameter2 to Parameter6 and filter strings, and pass them by position to a modal
' frmReportsViewer that is disposed once it closes. Leave tiles call GetLeaveId first and salary
' tiles call GetAlwId first. Each of those leaves its result field empty when it has nothing to
' give, and the handler then returns before GetEmpId. The Parameter fields are shared and never
' reset as a group, so a handler that skips one passes whatever the previous report left there.
Imports BCLWorkforce.BCLCrystalReport
Imports talleNex.ModGeneral
Imports talleNex.FormDesign_m
Imports VB = Microsoft.VisualBasic
Partial Public Class ucHomePayroll
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds strleaveID as a comma-separated list from the second column (index 1) of every row
    ''' the "LEAVEREP" master returns, and keeps that table in the shared DtLeave. Both leave tiles
    ''' pass the list on as Parameter4.
    ''' </summary>
    Private Sub GetLeaveId()
        Try
            strleaveID = ""
            ' The Using block disposes the master object once the table is read; DtLeave still
            ' holds the returned DataTable afterwards.
            Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEREP", strDbtype, 1)
                DtLeave = obj.GetMaster(0, strDbtype).Tables("Master_info")
            End Using

            ' If the fetch above throws, strleaveID stays empty, because it is cleared
            ' before the fetch.
            Dim i As Int32 = 0
            ' Each value is followed by a comma. Rows holding 4, 7 and 9 give "4,7,9,", and the
            ' next step drops the last character to leave "4,7,9".
            For i = 0 To DtLeave.Rows.Count - 1
                strleaveID += DtLeave.Rows(i).Item(1).ToString() & ","
            Next
            ' With zero rows the string is still empty, so the length given to Left is -1.
            ' Microsoft.VisualBasic.Left throws for a negative length, the catch shows the error,
            ' and strleaveID stays empty, so both leave tiles return without a report.
            strleaveID = VB.Left(strleaveID, strleaveID.Length - 1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    'DL_001 (22/08/2014)

    Private Sub PnlAbsentRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlAbsentRep.DoubleClick, pbRepAbsent.DoubleClick, LblRepAbsent.DoubleClick
        ' The panel, picture box and label all route here, so a double-click anywhere on the tile
        ' opens the same report. Reports with intCaller 1 put Parameter5 seventh and Parameter4
        ' tenth, and pass dt_Startval and dt_Endval with their time parts.
        Try
            ' GetEmpId is called before strEmpID is read below, so the viewer gets the value left
            ' by this call rather than one left by an earlier tile.
            GetEmpId("TABLE", 1)
            intCaller = 1
            Parameter5 = "ABSENT"
            Parameter4 = "SUMMARY"
            ' StrConv with 3 is VbStrConv.ProperCase, so "ABSENT" becomes "Absent" and the title
            ' reads "Absent  Employee List,    For Month :  " followed by the trimmed month text
            ' and a trailing space.
            Parameter3 = "" & VB.StrConv(Parameter5, 3) & "  Employee List,    For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter5, Parameter1, Parameter3, Parameter4, , , , strDbtype)
            ' ShowDialog blocks until the viewer closes, so Dispose runs only after the user has
            ' finished with the report.
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' DL_002 (22/08/2014)
    Private Sub PnlOdRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlOdRep.DoubleClick, LblRepOD.DoubleClick, pbRepOD.DoubleClick
        ' Same steps as the absent tile; only Parameter5 differs, and StrConv turns "ONDUTY" into
        ' "Onduty" in the title.
        Try
            GetEmpId("TABLE", 1)
            intCaller = 1
            Parameter5 = "ONDUTY"
            Parameter4 = "SUMMARY"
            Parameter3 = "" & VB.StrConv(Parameter5, 3) & "  Employee List,    For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter5, Parameter1, Parameter3, Parameter4, , , , strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' DL_003 (22/08/2014)

    Private Sub PnlPresentRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlPresentRep.DoubleClick, pbRepPresent.DoubleClick, LblRepPresent.DoubleClick
        ' Same steps as the absent tile, with "PRESENT" giving "Present" in the title.
        Try
            GetEmpId("TABLE", 1)
            intCaller = 1
            Parameter5 = "PRESENT"
            Parameter4 = "SUMMARY"
            Parameter3 = "" & VB.StrConv(Parameter5, 3) & "  Employee List,    For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter5, Parameter1, Parameter3, Parameter4, , , , strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ' DL_004 (22/08/2014)

    Private Sub PnlPresentWOH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlPresentWOH.DoubleClick, pbRepWoh.DoubleClick, LblRepWoH.DoubleClick
        ' Reports with intCaller 3 use another layout: title Parameter3 seventh, Parameter2 ninth,
        ' strMachine tenth, strPunchType eleventh and strWorkStatus thirteenth. Both dates are cut
        ' to midnight with .Date.
        Try
            GetEmpId("TABLE", 1)
            intCaller = 3
            Parameter2 = "DETAIL"
            ' The fragment starts with " and ", so it reads as an extra condition joined to an
            ' existing filter. The doubled single quotes around 0:00 follow SQL's way of writing a
            ' quote inside a quoted string.
            strWorkStatus = " and (work_id in (1001,1002,1003) and tot_min>''0:00'') "
            ' strMachine and strPunchType are shared fields; clearing them stops values left by
            ' another tile from narrowing this report.
            strMachine = ""
            strPunchType = ""
            Parameter3 = "Date wise Employee List worked on (Weekly Off/Holiday)" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter3, Parameter1, Parameter2, strMachine, strPunchType, , strWorkStatus, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    'DL_005 (22/08/2014)

    Private Sub PnlLateArrRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlLateArrRep.DoubleClick, pbRepLateArr.DoubleClick, LblRepLateArr.DoubleClick
        ' Same layout and steps as the weekly-off/holiday tile; only the filter and title change.
        ' Rows with shift_late_minute of 0 are left out, so only late arrivals appear.
        Try
            GetEmpId("TABLE", 1)
            intCaller = 3
            Parameter2 = "DETAIL"
            strWorkStatus = " and shift_late_minute > 0 "
            strMachine = ""
            strPunchType = ""
            Parameter3 = "Date wise Late Arrival Employee List (Summary)" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter3, Parameter1, Parameter2, strMachine, strPunchType, , strWorkStatus, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    'DL_006 (22/08/2014)
    Private Sub PnlEarlyDepRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlEarlyDepRep.DoubleClick, pbRepEarlyDep.DoubleClick, LblRepEarlyDep.DoubleClick
        ' Same layout as the late-arrival tile, filtering on early_dep_minute > 0 so only
        ' departures before time are listed.
        Try
            GetEmpId("TABLE", 1)
            intCaller = 3
            Parameter2 = "DETAIL"
            strWorkStatus = " and early_dep_minute > 0 "
            strMachine = ""
            strPunchType = ""
            Parameter3 = "Date wise Early Departure Employee List (Summary)" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter3, Parameter1, Parameter2, strMachine, strPunchType, , strWorkStatus, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    'DL_007 (22/08/2014)
    Private Sub PnlMissPunchRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlMissPunchRep.DoubleClick, pbRepMissPunch.DoubleClick, LblRepMissPunch.DoubleClick
        ' Reports with intCaller 2 put strPunchStatus seventh, title Parameter3 ninth, Parameter4
        ' tenth, strMachine eleventh and strPunchType thirteenth. This tile differs from the
        ' punch-matrix tile only in strPunchStatus "1" against "0" and in the title.
        Try
            GetEmpId("TABLE", 1)
            intCaller = 2
            Parameter4 = "MATRIX"
            strPunchStatus = "1"
            strMachine = ""
            strPunchType = ""
            Parameter3 = "Miss Punch Employee List" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "

            'DL_008 (22/08/2014) -Duplicate punch delete before Viewing Report
            Using ObjPunch As New BCLWorkforce.BCLCommonMaster(G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                ' The delete gets strstaticTable as it stands right after GetEmpId, and the full
                ' dt_Startval and dt_Endval with time parts, while the viewer below gets .Date
                ' values. The delete finishes and its object is disposed before the report opens.
                ObjPunch.DML_Punch(strstaticTable, dt_Startval, dt_Endval, strDbtype, 0)
            End Using
            'DL_008 END (22/08/2014)

            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, strPunchStatus, Parameter1, Parameter3, Parameter4, strMachine, , strPunchType, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    'DL_0013 (22/08/2014)
    Private Sub PnlPunchMatrixRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlPunchMatrixRep.DoubleClick, pbRepPunchMatrix.DoubleClick, LblRepPunchMatrix.DoubleClick
        ' Same steps as the miss-punch tile with strPunchStatus "0", so opening either matrix tile
        ' runs the same delete first.
        Try
            GetEmpId("TABLE", 1)
            intCaller = 2
            Parameter4 = "MATRIX"
            strPunchStatus = "0"
            strMachine = ""
            strPunchType = ""
            Parameter3 = "Employee's punch report as matrix" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "

            'DL_008 (22/08/2014) -Duplicate punch delete before Viewing Report
            Using ObjPunch As New BCLWorkforce.BCLCommonMaster(G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                ObjPunch.DML_Punch(strstaticTable, dt_Startval, dt_Endval, strDbtype, 0)
            End Using
            'DL_008 END (22/08/2014)

            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, strPunchStatus, Parameter1, Parameter3, Parameter4, strMachine, , strPunchType, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Tiles with intCaller 6 share one layout: Parameter1, Parameter2 (the value that differs
    ''' between them), title Parameter3, an omitted tenth argument and Parameter5 eleventh.
    ''' Parameter5 is not set here, so it carries what the last tile left, for example "TL" after
    ''' the time-loss tile or "ABSENT" after the absent tile.
    ''' </summary>
    Private Sub PnlOverTimeRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlOverTimeRep.DoubleClick, pbRepOT.DoubleClick, LblRepOT.DoubleClick
        Try
            GetEmpId("TABLE", 1)
            intCaller = 6
            Parameter2 = "OVERTIME"
            Parameter3 = "Employee's Over Time (In Hours) Register" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, , Parameter5, , , strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the overtime, performance and in/out tiles, this one sets Parameter5 ("EWA") itself.
    ''' </summary>
    Private Sub PnlAttSummaryRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlAttSummaryRep.DoubleClick, pbRepAttSummary.DoubleClick, LblRepAttSummary.DoubleClick
        Try
            GetEmpId("TABLE", 1)
            intCaller = 6
            Parameter2 = "E"
            Parameter5 = "EWA"
            Parameter3 = "Employee Wise Attendance Summary" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, , Parameter5, , , strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets both Parameter2 "TOTAL_LOSS" and Parameter5 "TL", so nothing from an earlier tile
    ''' reaches the viewer through those two.
    ''' </summary>
    Private Sub PnlTimeLossRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlTimeLossRep.DoubleClick, pbRepTimeLoss.DoubleClick, LblRepTimeLoss.DoubleClick
        Try
            GetEmpId("TABLE", 1)
            intCaller = 6
            Parameter2 = "TOTAL_LOSS"
            Parameter5 = "TL"
            Parameter3 = "Total Loss and Over Stay Summary" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, , Parameter5, , , strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Parameter5 is left as the previous tile set it, as in the overtime tile.
    ''' </summary>
    Private Sub PnlPerformRegRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlPerformRegRep.DoubleClick, pbRepPerReg.DoubleClick, LblRepPerformReg.DoubleClick
        Try
            GetEmpId("TABLE", 1)
            intCaller = 6
            Parameter2 = "PR"
            Parameter3 = "Employee's Performance Register" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, , Parameter5, , , strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Parameter2 "DETAIL" is the same text the intCaller 3 tiles use, but it travels with
    ''' intCaller 6 and that layout's argument order.
    ''' </summary>
    Private Sub PnlInOutRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlInOutRep.DoubleClick, pbRepInOut.DoubleClick, LblRepInOut.DoubleClick
        Try
            GetEmpId("TABLE", 1)
            intCaller = 6
            Parameter2 = "DETAIL"
            Parameter3 = "Monthly Attendance Report with (In\Out) Time" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, , Parameter5, , , strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Reports with intCaller 8 pass "" for company name and address, the leave id list as
    ''' Parameter4 and an empty Leavetype thirteenth. This tile differs from the leave-detail tile
    ''' only in Parameter2, Parameter5 and the title.
    ''' </summary>
    Private Sub PnlCurrLeaveBalRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlCurrLeaveBalRep.DoubleClick, pbRepCurrLeaveBal.DoubleClick, LblRepCurrLeave.DoubleClick
        Try
            Dim ObjView As frmReportsViewer
            Dim Leavetype As String = ""
            ' GetLeaveId must run before Parameter4 is taken from strleaveID. If it fails,
            ' strleaveID is empty and no report opens.
            GetLeaveId()
            If strleaveID = "" Then Exit Sub
            ' GetEmpId comes after the leave check, so when there are no leave ids the employee
            ' step is skipped as well.
            GetEmpId("TABLE", 1)
            intCaller = 8
            Parameter2 = "CURRENTBALANCE"
            Parameter5 = "balance"
            Parameter4 = strleaveID
            Parameter3 = "Current Leave Balance Report" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            ObjView = New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, , Leavetype, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as the current-balance tile, but Parameter5 is set to "" so the "balance" value
    ''' from that tile does not carry over.
    ''' </summary>
    Private Sub PnlLeaveRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlLeaveRep.DoubleClick, LblRepLeave.DoubleClick, pbRepLeave.DoubleClick
        Try
            Dim ObjView As frmReportsViewer
            Dim Leavetype As String = ""
            GetLeaveId()
            If strleaveID = "" Then Exit Sub
            GetEmpId("TABLE", 1)
            intCaller = 8
            Parameter2 = "DETAIL"
            Parameter5 = ""
            Parameter4 = strleaveID

            Parameter3 = "Employee Leave Detail" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            ObjView = New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, , Leavetype, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the allowance master for intGlobalUserID, keeps the rows marked chk=1, cuts them down
    ''' to the id column and hands that table to CraeteStaticBulk_EmpTable with "XML" and "Alw".
    ''' strAlwID then takes the value strstaticTable holds. The payslip and three salary tiles call
    ''' this first and stop when strAlwID is empty.
    ''' </summary>
    Private Sub GetAlwId()
        Try
            Dim ArrData() As String
            ' Clearing strAlwID first means an exception anywhere below leaves it empty, so the
            ' calling tile returns without a report.
            strAlwID = ""
            Dt_AlwMst = New DataTable
            Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_ALWMST", strDbtype, intGlobalUserID)
                Dt_AlwMst = obj.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            Dt_AlwMst.AcceptChanges()
            Dim dtDistint As New DataTable
            Dim Dt1 As New DataTable
            ' The filter is set on a copy made by DefaultView.ToTable, which leaves the shared
            ' Dt_AlwMst and its default view unfiltered.
            dtDistint = Dt_AlwMst.DefaultView.ToTable
            ' ArrData(1) is "id", the only column kept in Dt1.
            ArrData = "chk,id".Split(","c)
            ' Rows (chk 1, id 3), (chk 0, id 4) and (chk 1, id 9) leave Dt1 with ids 3 and 9.
            ' Passing False to ToTable keeps repeated ids instead of reducing them to distinct
            ' values.
            dtDistint.DefaultView.RowFilter = "chk=1"
            'Create a dtDistint Temp table from Default View
            Dt1 = dtDistint.DefaultView.ToTable(String.Empty, False, New String() {ArrData(1)})
            ' With no allowance marked, this exits with strAlwID empty, and the callers then
            ' open no report.
            If Dt1.Rows.Count = 0 Then
                MessageBox.Show("Please Select Allowance Type...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' strAlwID is read from strstaticTable straight after this call, so whatever that call
            ' leaves there becomes the allowance argument of the salary reports.
            CraeteStaticBulk_EmpTable(Dt1, strDbtype, "XML", "Alw")
            strAlwID = strstaticTable

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Payslip with intCaller 4: the title goes in Parameter2, strAlwID is ninth, and Parameter4
    ''' and Parameter6 are set to 0 before the call.
    ''' </summary>
    Private Sub PnlPaySlipRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlPaySlipRep.DoubleClick
        Try
            GetAlwId()
            If strAlwID = "" Then Exit Sub
            ' GetEmpId runs with "XML" only after GetAlwId has produced a value.
            GetEmpId("XML", 1)
            intCaller = 4
            ' Only the first "|" field of readfile is used as the template: "Template3|x" gives
            ' "Template3", while a blank first field shows the notice and falls back to
            ' "Template1".
            Dim str() As String = Split(readfile, "|")
            If str.Length > 0 AndAlso str(0).Trim() <> "" Then
                Parameter5 = str(0).ToString
            Else
                MessageBox.Show("Default salary template will be shown, You can change this from Salary Report menu", "Payslip template not configured", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Parameter5 = "Template1"
            End If
            Parameter2 = "Salary Slip " + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Parameter6 = 0
            Parameter4 = 0
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, strAlwID, Parameter4, Parameter5, , Parameter6, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Salary tiles with intCaller 5 differ only in Parameter2 and the title. strAlwID goes tenth,
    ''' and the eleventh to thirteenth arguments are omitted.
    ''' </summary>
    Private Sub PnlSalSummaryRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlSalSummaryRep.DoubleClick
        Try
            GetAlwId()
            If strAlwID = "" Then Exit Sub
            GetEmpId("XML", 1)
            intCaller = 5
            Parameter2 = "SUMMARY"
            Parameter3 = "Employee Salary Paid Summary with Attendance Details" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, strAlwID, , , , strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the salary summary tile with Parameter2 "SAL_VARIANCE".
    ''' </summary>
    Private Sub PnlSalaryVariance_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlSalaryVariance.DoubleClick
        Try
            GetAlwId()
            If strAlwID = "" Then Exit Sub
            GetEmpId("XML", 1)
            intCaller = 5
            Parameter2 = "SAL_VARIANCE"
            Parameter3 = "Salary Variance Report" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, strAlwID, , , , strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the salary summary tile with Parameter2 "COMP_WISE_MATRIX".
    ''' </summary>
    Private Sub PnlCompWiseSalRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlCompWiseSalRep.DoubleClick
        Try
            GetAlwId()
            If strAlwID = "" Then Exit Sub
            GetEmpId("XML", 1)
            intCaller = 5
            Parameter2 = "COMP_WISE_MATRIX"
            Parameter3 = "Company vs Salary Paid Detail" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, strAlwID, , , , strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Reports with intCaller 28 pass "" for company name and address. Parameter4 and Parameter5
    ''' are not assigned, so they carry the last tile's values. Unlike the PF and ESIC tiles, an
    ''' empty employee result is not checked before the viewer opens.
    ''' </summary>
    Private Sub PnlAdvOustsRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlAdvOustsRep.DoubleClick
        Dim ObjView As frmReportsViewer
        Dim Leavetype As String = ""
        Try
            GetEmpId("XML", 1)
            intCaller = 28
            Parameter2 = "AO"
            Parameter3 = "Advance Outstanding Report" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            ObjView = New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, , Leavetype, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the advance tile; Parameter2 "LO" in place of "AO" is the only difference
    ''' besides the title.
    ''' </summary>
    Private Sub PnlLoanOutsRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlLoanOutsRep.DoubleClick
        Dim ObjView As frmReportsViewer
        Dim LoanType As String = ""
        Try
            GetEmpId("XML", 1)
            intCaller = 28
            Parameter2 = "LO"
            Parameter3 = "Loan Outstanding Report" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            ObjView = New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, , LoanType, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' GetEmpId gets 2 as its second argument here, and dtEmp is read after the call. Zero rows
    ''' show a message and stop before the viewer, and Parameter4 and Parameter5 are cleared so
    ''' earlier values do not reach the report.
    ''' </summary>
    Private Sub PnlPFRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlPFRep.DoubleClick
        Dim ObjView As frmReportsViewer
        Dim LoanType As String = ""
        Try
            GetEmpId("XML", 2)
            If dtEmp.Rows.Count = 0 Then
                MessageBox.Show("No employee found as PF applicable ", "PF not applicable", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            intCaller = 29
            Parameter2 = "PF"
            Parameter3 = "Employee Wise PF Report" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Parameter4 = ""
            Parameter5 = ""
            ObjView = New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, , LoanType, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same guard as the PF tile, with 3 as GetEmpId's second argument. Parameter4 to Parameter6
    ''' are cleared, and unlike the PF tile the dates are cut with .Date.
    ''' </summary>
    Private Sub PnlEsicRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlEsicRep.DoubleClick
        Try
            GetEmpId("XML", 3)
            If dtEmp.Rows.Count = 0 Then
                MessageBox.Show("No employee found as ESIC applicable ", "ESIC not applicable", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            intCaller = 31
            Parameter2 = "EMP_ESIC"
            Parameter3 = "Employee Wise ESIC Details" + vbCr + "For Month" & " " & " : " & "  " & dtpCurrMonth.Text.Trim() & " "
            Parameter4 = ""
            Parameter5 = ""
            Parameter6 = ""
            Dim ObjView As New frmReportsViewer(intCaller, strEmpID.ToString(), dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, , Parameter6, strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The status tiles open frmEmpAttStatus with only a mode string and strDbtype. They pass no
    ''' employee selection, no date range and no shared Parameter fields, and they call GetEmpId
    ''' nowhere.
    ''' </summary>
    Private Sub PnlTodayBday_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlTodayBday.DoubleClick
        Try
            Dim ObjView As New frmEmpAttStatus("TODAYBIRTHDAY", strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the birthday tile with the "BIRTHDAYPERIOD" mode.
    ''' </summary>
    Private Sub PnlUpcomBday_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlUpcomBday.DoubleClick
        Try
            Dim ObjView As New frmEmpAttStatus("BIRTHDAYPERIOD", strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern with the "CONFIRMATIONDUE" mode.
    ''' </summary>
    Private Sub PnlConfirmDueRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlConfirmDueRep.DoubleClick
        Try
            Dim ObjView As New frmEmpAttStatus("CONFIRMATIONDUE", strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern with the "EMPONNOTIC" mode, passed exactly as written.
    ''' </summary>
    Private Sub PnlNoticeRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlNoticeRep.DoubleClick
        Try
            Dim ObjView As New frmEmpAttStatus("EMPONNOTIC", strDbtype)
            ObjView.ShowDialog()
            ObjView.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
