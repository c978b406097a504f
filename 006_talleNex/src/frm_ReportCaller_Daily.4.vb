' Collects the employees ticked in the grid and turns the form's report choices into arguments for
' a modal frmReportsViewer. It also keeps the two date pickers in step with the chosen filter
' mode. The generate handler stages the ticked ids through CraeteStaticBulk_EmpTable and reads the
' result from strstaticTable. It then branches on Caller to build a title, a date range and mode
' codes for each report family. The filter handler and both pickers' ValueChanged events share the
' blnDtp_To flag, so writing the picker values back does not re-enter the handler. dt_Startval and
' dt_Endval are shared by both paths: the filter handler sets them and the generate branches
' recompute them.
Imports System.Math
Imports System.Drawing.Printing
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frm_ReportCaller_Daily
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a one-column table of ticked employee ids, stages it, and sets the shared Parameter
    ''' fields for the report selected by Caller. It then opens the viewer modally and disposes it
    ''' after the dialog closes. Any exception along the way goes to ShowErrorMessage, so a failing
    ''' step ends the click without opening a viewer.
    ''' </summary>
    Private Sub btn_Generate_Click(sender As System.Object, e As System.EventArgs) Handles btn_Generate.Click
        Dim myFrm As frmReportsViewer

        Try
            Dim dt As New DataTable
            Dim intCtr As Integer = 0
            Dim intCtr2 As Integer = 0
            Dim dr As DataRow
            Dim strPunchFrom As String = ""
            Dim strD As String = ""

            ' The staging table holds ids as strings, so numeric grid ids are converted with
            ' ToString as they are added.
            dt.Columns.Add("employee_id", System.Type.GetType("System.String"))

            dgv_EmpList.Refresh()
            For intCtr2 = 0 To dgv_EmpList.Rows.Count - 1
                ' The tick cell may hold a number or a Boolean. Assigning Boolean True to an
                ' Integer yields -1, so the test below accepts both 1 and -1. A DBNull cell counts
                ' as 0, which means unticked.
                intCtr = IIf(IsDBNull(dgv_EmpList.Item("chk", intCtr2).Value), 0, dgv_EmpList.Item("chk", intCtr2).Value)
                If intCtr = 1 Or intCtr = -1 Then
                    dr = dt.NewRow
                    ' A DBNull id is staged as the string "0" rather than skipped.
                    dr("employee_id") = IIf(IsDBNull(dgv_EmpList.Item("employee_id", intCtr2).Value), 0, dgv_EmpList.Item("employee_id", intCtr2).Value).ToString
                    dt.Rows.Add(dr)
                End If
            Next


            ' With nothing ticked the click stops here, before anything is staged or any report
            ' parameter is changed.
            If dt.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Report 34 on a SQL database stages the ids in "XML" form; every other combination
            ' uses "TABLE". In both cases the staged name is read back from strstaticTable into
            ' strEmpID.
            If Caller = 34 And strDbType = "SQL" Then
                Call CraeteStaticBulk_EmpTable(dt, strDbType, "XML", "Emp")
                strEmpID = strstaticTable
            Else
                Call CraeteStaticBulk_EmpTable(dt, strDbType, "TABLE", "Emp")
                strEmpID = strstaticTable
            End If


            ' Both the report cases and the viewer calls for Caller 1, 2 and 3 pass these two "a"
            ' values. Callers 18 to 34 pass empty strings in the same slots instead.
            ParameterCompNm = "a"
            ParameterCompAddress = "a"


            '-------------------Group By----------------
            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
                ' The group-by text maps to the letters A to E. If the text matches none of them,
                ' Parameter1 keeps whatever value it held before.
                Parameter1 = "A"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Machine Code" Then
                Parameter1 = "E"
            End If

            Select Case Caller

                ' Caller 1 builds a status list of present, absent or on-duty employees. Caller 2
                ' builds punch reports and runs a punch DML step before the viewer opens.
                Case 1, 2
                    If Caller = 1 Then

                        ' If no status button is checked, Parameter5 is empty, which leaves the
                        ' proper-cased title prefix empty too.
                        If rbtn_present.Checked = True Then
                            Parameter5 = "PRESENT"
                        ElseIf rbtn_abs.Checked = True Then
                            Parameter5 = "ABSENT"
                        ElseIf rbtn_Onduty.Checked = True Then
                            Parameter5 = "ONDUTY"
                        Else
                            Parameter5 = ""
                        End If

                        Parameter4 = "SUMMARY"

                        If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                            ' StrConv proper-cases the status, so "ABSENT" becomes the title
                            ' "Absent  Employee List,    On Dated  :  " followed by the from date.
                            ' Month-wise mode falls into the period form and shows both picker
                            ' texts.
                            Parameter3 = StrConv(Parameter5, vbProperCase) & "  Employee List,    On Dated  :  " & dtp_From.Text.Trim
                        Else
                            Parameter3 = StrConv(Parameter5, vbProperCase) & "  Employee List,    For Period  :  " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                        End If

                        ' The date-wise range is a single day. Period-wise spans both pickers.
                        ' Month-wise starts on the 1st of dtp_From's month, so 17 Mar gives 1 Mar,
                        ' and the end date comes from Custom_Date applied to that start.
                        If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                            dt_Startval = dtp_From.Value.Date
                            dt_Endval = dtp_From.Value.Date
                        ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                            dt_Startval = dtp_From.Value.Date
                            dt_Endval = dtp_Till.Value.Date
                        Else
                            Dim dtFirst As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                            dt_Startval = dtFirst
                            dt_Endval = Custom_Date(dt_Startval, "M", "F")
                        End If

                        ' The status travels in the Parameter5 slot and the title in Parameter3.
                        ' The device and source slots are left empty.
                        myFrm = New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter5, Parameter1, Parameter3, Parameter4, "", Nothing, "", strDbType)
                        myFrm.ShowDialog()
                        myFrm.Dispose()


                    ElseIf Caller = 2 Then


                        Dim strHdr As String = ""
                        Dim strSrcFrom As String = ""

                        ' The device line is only added when a specific machine is chosen. "ALL"
                        ' leaves it empty.
                        If ddl_MachineNo.Text.Trim.ToUpper = "ALL" Then
                            strSrcFrom = ""
                        Else
                            strSrcFrom = "Device Name :  " & ddl_MachineNo.Text.Trim
                        End If

                        ' The comma prefix only appears when a device line precedes it. For
                        ' example, machine "ALL" with source Device gives "  Punch From :
                        ' Device", while machine M1 gives "Device Name :  M1,  Punch From :
                        ' Device".
                        If ddl_PunchFrom.Text.Trim.ToUpper = "ALL" Then
                            strHdr = ""
                        ElseIf strSrcFrom.Length = 0 Then
                            strHdr = "  Punch From :  " & ddl_PunchFrom.Text.Trim
                        Else
                            strHdr = ",  Punch From :  " & ddl_PunchFrom.Text.Trim
                        End If


                        ' The "MMM/yyyy" format is set only by the month-wise branch of the filter
                        ' handler, so this format test selects the month title. vbCr puts the
                        ' device and source text on a second line.
                        If dtp_From.CustomFormat = "MMM/yyyy" Then
                            '--Calculate For The Total No Of Days Of Selected Month..............-------
                            Parameter3 = ddl_PunchType.Text.Trim & " Employee List,   For the Month of  :  " & dtp_From.Value.ToString("MMMM/yyyy") & vbCr & strSrcFrom & strHdr
                        Else
                            If dtp_From.Value.Date = dtp_Till.Value.Date Then
                                Parameter3 = ddl_PunchType.Text.Trim & " Employee List,   On Dated  :  " & dtp_From.Text.Trim & vbCr & strSrcFrom & strHdr
                            Else
                                Parameter3 = ddl_PunchType.Text.Trim & " Employee List,   For Period  :  " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " " & vbCr & strSrcFrom & strHdr
                            End If
                        End If

                        If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                            dt_Startval = dtp_From.Value.Date
                            dt_Endval = dtp_From.Value.Date
                        ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                            dt_Startval = dtp_From.Value.Date
                            dt_Endval = dtp_Till.Value.Date
                        Else
                            Dim dtFirst As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                            dt_Startval = dtFirst
                            dt_Endval = Custom_Date(dt_Startval, "M", "F")
                        End If

                        '----------------------------
                        Get_DeviceID()
                        ' strDevID is read right after Get_DeviceID runs. A value of "0" sends an
                        ' empty device id, and any other value is passed on as text.
                        strD = ""
                        Dim strDID As String = ""
                        If strDevID = "0" Then
                            strDID = ""
                        Else
                            strDID = strDevID.ToString
                        End If

                        ' The source becomes "1" for DEVICE and "0" for MANUAL. Any other text,
                        ' such as ALL, sends an empty string and therefore no source filter.
                        If ddl_PunchFrom.Text.ToUpper = "DEVICE" Then
                            strD = "1"
                        ElseIf ddl_PunchFrom.Text.Trim.ToUpper = "MANUAL" Then
                            strD = "0"
                        Else
                            strD = ""
                        End If

                        Dim chkpunch As String = ""
                        ' The punch type becomes "0" for all punches and "1" for missed punches.
                        ' Every other selection becomes "2".
                        If ddl_PunchType.Text.Trim.ToUpper = "ALL PUNCH" Then
                            chkpunch = "0"
                        ElseIf ddl_PunchType.Text.Trim.ToUpper = "MISSED PUNCH" Then
                            chkpunch = "1"
                        Else
                            chkpunch = "2"
                        End If

                        ' Summary and detail layouts switch to their GRP variants whenever the
                        ' range covers more than one date mode's single day. That means
                        ' period-wise and month-wise both use the grouped layouts.
                        If rbtn_PunchSummary.Checked = True Then
                            If ddl_FilterBy.Text.Trim.ToUpper <> "DATE WISE" Then
                                Parameter4 = "GRPSUMMARY"
                            Else
                                Parameter4 = "SUMMARY"
                            End If
                        ElseIf rbtn_PunchMatrixDateWise.Checked = True Then
                            Parameter4 = "MATRIX"
                        ElseIf rbtn_PunchByDate.Checked = True Then
                            Parameter4 = "GRPBYDATE"
                        ElseIf rbtn_PunchDetails.Checked = True Then
                            If ddl_FilterBy.Text.Trim.ToUpper <> "DATE WISE" Then
                                Parameter4 = "GRPDETAIL"
                            Else
                                Parameter4 = "DETAIL"
                            End If
                        ElseIf rbtn_PunchWithDetails.Checked = True Then
                            Parameter4 = "PUNCH_IMAGE"
                        ElseIf rbtn_RawPunch.Checked = True Then
                            Parameter4 = "RAW_PUNCH"
                        ElseIf rbtn_DevicePunch.Checked = True Then
                            Parameter4 = "DEVICE_PUNCH"
                        ElseIf rbtn_PunchInOut.Checked = True Then
                            Parameter4 = "IN_OUT"
                            ' The In/Out layout replaces the device id computed above with the
                            ' result of getMacAddress.
                            strDID = getMacAddress()
                        ElseIf rbtnAllPunchWithImageTemp.Checked = True Then
                            ' One specific product serial selects a separate image-and-temperature
                            ' layout code. If no layout button is checked at all, Parameter4 keeps
                            ' its previous value.
                            If strProdSerial = "YOUR-PRODUCT-SERIAL" Then
                                Parameter4 = "PUNCH_IMAGE_TEMP_MANKIND"
                            Else
                                Parameter4 = "PUNCH_IMAGE_TEMP"
                            End If
                        End If

                        ' DML_Punch runs over the staged employee table and the resolved date
                        ' range before the viewer opens, so the report reads the data after this
                        ' step. The Using block disposes the helper even if the call throws.
                        Using BCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "DELETE_DUPLICATE_PUNCH", strDbType, 1)
                            BCL.DML_Punch(strstaticTable, dt_Startval, dt_Endval, strDbType, 0)
                        End Using

                        ' The argument order differs from Caller 1. The punch-type code goes in
                        ' the status slot, followed by the device id and the source code;
                        ' Parameter4 carries the layout.
                        myFrm = New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, chkpunch, Parameter1, Parameter3, Parameter4, strDID, Nothing, strD, strDbType)
                        myFrm.ShowDialog()
                        myFrm.Dispose()

                    End If

                ' Daily attendance. Parameter2 picks the layout, and strSub carries an extra
                ' condition text that starts with " and ". That text is passed to the viewer in
                ' the slot Caller 1 and 2 fill with an empty string.
                Case 3

                    Dim strSub As String = ""
                    Dim strHdr As String = ""
                    strPunchFrom = ""

                    If rbtn_DlyAtt_Summary.Checked = True Then
                        Parameter2 = "SUMMARY"
                        strSubHeader = "Date wise Daily Attendance Report (Summary)"
                        strSub = ""
                    ElseIf rbtn_DlyAtt_Details.Checked = True Then
                        Parameter2 = "DETAIL"
                        strSubHeader = "Date wise Daily Attendance Report (Detailed)"
                        strSub = ""
                    ElseIf rbtn_EmpWiseSummary.Checked = True Then
                        Parameter2 = "EMPSUMMARY"
                        strSubHeader = "Employee wise Daily Attendance Report (Summary)"
                        strSub = ""
                    ElseIf rbtn_EmpWiseDtl.Checked = True Then
                        Parameter2 = "EMPDETAIL"
                        strSubHeader = "Employee wise Daily Attendance Report (Detailed)"
                        strSub = ""
                    ElseIf rbtn_ErlyArrival.Checked = True Then
                        ' The early and late variants all reuse the DETAIL layout and differ only
                        ' by the sign test: a late-minute value below 0 means early arrival and
                        ' above 0 means late arrival. The departure tests run the other way, with
                        ' an early-departure value above 0 meaning early departure and below 0
                        ' meaning late departure.
                        Parameter2 = "DETAIL"
                        strSub = " and shift_late_minute < 0 "
                        strSubHeader = "Date wise Early Arrival Employee List (Summary)"
                    ElseIf rbtn_LateArrival.Checked = True Then
                        Parameter2 = "DETAIL"
                        strSub = " and shift_late_minute > 0 "
                        strSubHeader = "Date wise Late Arrival Employee List (Summary)"
                    ElseIf rbtn_ErlyDeparture.Checked = True Then
                        Parameter2 = "DETAIL"
                        strSub = " and early_dep_minute > 0 "
                        strSubHeader = "Date wise Early Departure Employee List (Summary)"
                    ElseIf rbtn_LteDeparture.Checked = True Then
                        Parameter2 = "DETAIL"
                        strSub = " and early_dep_minute < 0 "
                        strSubHeader = "Date wise Late Departure Employee List (Summary)"
                    ElseIf rbtn_Wo_Holiday.Checked = True Then
                        Parameter2 = "DETAIL"
                        ' Access and Oracle compare total_minute as a number. Other databases
                        ' compare tot_min with a text literal, written with doubled single quotes
                        ' inside the condition string.
                        If strDbType = "ACCESS" Or strDbType = "ORACLE" Then
                            strSub = " and (work_id in (1001,1002,1003) and total_minute>0) "
                        Else
                            strSub = " and (work_id in (1001,1002,1003) and tot_min>''0:00'') "
                        End If
                        strSubHeader = "Date wise Employee List worked on (Weekly Off/Holiday)"
                    ElseIf rbtn_HalfStatus.Checked = True Then
                        ' The half-day layout adds no condition, so strSub stays empty. If no
                        ' button is checked, Parameter2 and strSubHeader keep their previous
                        ' values.
                        Parameter2 = "HALFDAY"
                        strSubHeader = "Date wise Employee List I-Half,II-Half Work Status"
                    End If


                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_From.Value.Date
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                    Else
                        Dim dtFirst As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Startval = dtFirst
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                    End If

                    '----------------------------
                    Get_DeviceID()
                    strHdr = ""
                    strD = ""

                    Dim strDID As String = ""
                    ' When a device is chosen, its name becomes the second title line. The source
                    ' text then starts with a comma, so "Device Name : M1,  Punch From : Device"
                    ' reads as one line.
                    If strDevID = "0" Then
                        strDID = ""
                        strPunchFrom = ""
                    Else
                        strDID = strDevID.ToString
                        strPunchFrom = "Device Name : " & ddl_MachineNo.Text.Trim
                    End If

                    If ddl_PunchFrom.Text.ToUpper = "DEVICE" Then
                        strD = "1"
                        If strPunchFrom.Length = 0 Then
                            strHdr = "  Punch From : Device"
                        Else
                            strHdr = ",  Punch From : Device"
                        End If

                    ElseIf ddl_PunchFrom.Text.Trim.ToUpper = "MANUAL" Then
                        strD = "0"
                        If strPunchFrom.Length = 0 Then
                            strHdr = "  Punch From : MANUAL"
                        Else
                            strHdr = ",  Punch From : MANUAL"
                        End If
                    Else
                        strD = ""
                        strHdr = ""
                    End If


                    ' The title has three vbCr-separated lines: the report name, the device and
                    ' source line (which may be empty), and the date text chosen by picker format
                    ' and by whether the two dates match.
                    If dtp_From.CustomFormat = "MMM/yyyy" Then
                        '--Calculate For The Total No Of Days Of Selected Month..............-------
                        Parameter3 = strSubHeader & vbCr & strPunchFrom & strHdr & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    Else
                        If dtp_From.Value.Date = dtp_Till.Value.Date Then
                            Parameter3 = strSubHeader & vbCr & strPunchFrom & strHdr & vbCr & "On Dated  : " & dtp_From.Text.Trim
                        Else
                            Parameter3 = strSubHeader & vbCr & strPunchFrom & strHdr & vbCr & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                        End If
                    End If


                    ' In this call Parameter3 (the title) sits first among the parameters,
                    ' followed by the group code, the layout, the device id and the source. strSub
                    ' is passed near the end.
                    myFrm = New frmReportsViewer(Caller, strEmpID, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter3, Parameter1, Parameter2, strDID, strD, Nothing, strSub, strDbType)
                    myFrm.ShowDialog()
                    myFrm.Dispose()

                Case 18, 19, 20

                    Dim strMsg As String = String.Empty
                    If rbtn_RptConAbsenti.Checked = True Then
                        strMsg = "Continuous Absent Report"
                        ' Caller is reassigned to match the selected report, so the viewer
                        ' receives 18, 19 or 20 by the button chosen, whichever of the three
                        ' opened the form. With no button checked, Caller and the empty message
                        ' stay as they are.
                        Caller = 18
                    ElseIf rbtn_RptConLate.Checked = True Then
                        strMsg = "Continuous Late Report"
                        Caller = 19
                    ElseIf rbtn_RptEarlyDepartu.Checked = True Then
                        strMsg = "Continuous Early Departure Report"
                        Caller = 20
                    End If

                    ' Only an empty box is rejected; the text is then passed as Parameter2
                    ' unchanged. The rejection happens after staging, so the staged table has
                    ' already been built.
                    If txt_ContinueDays.Text.Trim = String.Empty Then
                        MessageBox.Show("Please enter Continue Days", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txt_ContinueDays.Focus()
                        Exit Sub
                    Else
                        Parameter2 = txt_ContinueDays.Text
                    End If

                    ' The date-wise end date is read from dtp_Till. The filter handler sets
                    ' dtp_Till equal to dtp_From in date-wise mode, so both ends normally match.
                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = strMsg & vbCr & "On Dated  : " & dtp_From.Text.Trim
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = strMsg & vbCr & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                    Else
                        Dim dtFirst As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Startval = dtFirst
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                        Parameter3 = strMsg & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    End If

                    myFrm = New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                    myFrm.ShowDialog()
                    myFrm.Dispose()
                Case 21


                    Dim strMsg As String = String.Empty
                    If rbtn_OTDate.Checked = True Then
                        strMsg = "Over Time DateWise"
                        Parameter2 = "DATEWISE"
                    ElseIf rbtn_OTDepartment.Checked = True Then
                        ' The department-wise overtime report forces the group code to "A", which
                        ' overrides whatever the group-by list set above.
                        Parameter1 = "A"
                        strMsg = "Over Time Department Wise"
                        Parameter2 = "DEP_WISE"
                    ElseIf rbtn_Time_Loss.Checked = True Then
                        strMsg = "Time Loss Report"
                        Parameter2 = "TOTAL_LOSS"
                    End If


                    ' The range and title logic mirrors Caller 18 to 20: date-wise uses the till
                    ' picker kept equal to the from picker, and month-wise uses the 1st of the
                    ' month through Custom_Date.
                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = strMsg & vbCr & "On Dated  : " & dtp_From.Text.Trim
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = strMsg & vbCr & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                    Else
                        Dim dtFirst As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Startval = dtFirst
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                        Parameter3 = strMsg & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    End If

                    myFrm = New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                    myFrm.ShowDialog()
                    myFrm.Dispose()

                Case 34
                    Dim strText As String = String.Empty
                    ' Report 34 is the family staged in XML form on SQL. If neither button is
                    ' checked, Parameter2 keeps its previous value and the title text is empty.
                    If rbtnInOutImageTemp.Checked = True Then
                        strText = "Date wise Employee's In/Out with Image and Temperature"
                        Parameter2 = "IN_OUT_TEMP_IMAGE"
                    ElseIf rbtnInOutTemp.Checked = True Then
                        strText = "Date wise Employee's In/Out with Temperature"
                        Parameter2 = "IN_OUT_TEMP"
                    End If


                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = strText & vbCr & "On Dated  : " & dtp_From.Text.Trim
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = strText & vbCr & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                    Else
                        Dim dtFirst As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Startval = dtFirst
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                        Parameter3 = strText & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    End If

                    ' Callers 18 to 34 share this argument order: empty company fields, then the
                    ' group code, the mode and the title. All device and condition slots are left
                    ' empty.
                    myFrm = New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                    myFrm.ShowDialog()
                    myFrm.Dispose()

            End Select

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form before calling MYHome on myStartupForm. An error in either step is reported
    ''' through ShowErrorMessage.
    ''' </summary>
    Private Sub btn_Exit_Click(sender As System.Object, e As System.EventArgs) Handles btn_Exit.Click
        Try
            Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Normalises the pickers and the shared range for the chosen mode, then refreshes the employee
    ''' list. Empty text is treated as date-wise.
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            ' Setting picker values below raises ValueChanged, which would call this handler
            ' again. The flag makes those nested calls return at once.
            blnDtp_To = True
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Or ddl_FilterBy.Text = "" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                ' In single-date modes dtp_Till is disabled and copied from dtp_From. The generate
                ' branches rely on this when they read dtp_Till for the end date.
                dtp_Till.Value = dtp_From.Value
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_From.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dtp_Till.Value = dtp_From.Value
                ' In month-wise mode a from date of 17 Mar becomes a start of 1 Mar. The end date
                ' is Custom_Date of that start, and both values are then written back to the
                ' pickers below.
                Dim dtFirst As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = dtFirst
                dt_Endval = Custom_Date(dt_Startval, "M", "F")

            End If
            ' Writing the range back makes the pickers show exactly what will be queried. For
            ' example, in date-wise mode the till picker becomes equal to the from picker.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            ' Filter_EmployeeList runs with the range already written back, so the list reflects
            ' the normalised dates.
            Call Filter_EmployeeList()
            blnDtp_To = False

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        Finally
            ' The Finally block clears the flag even after an error, so later picker changes still
            ' re-run this handler.
            blnDtp_To = False
        End Try

    End Sub

    ''' <summary>
    ''' Both pickers route every user change through the filter handler. For example, a day picked
    ''' in month-wise mode is snapped to the month's bounds. The flag check skips the changes the
    ''' handler makes itself.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To = True Then Exit Sub
            ddl_FilterBy_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

End Class
