' Drives a monthly attendance report screen: the user ticks employees in a grid, picks a filter
' mode, a grouping and one report option, and the generate handler turns those choices into shared
' parameter fields and opens a report viewer dialog, or for the penalty option exports a
' stored-procedure result to Excel. Ticked employee IDs are staged through ModGeneral before any
' report runs, and Validation caps the date range at one month from the start date. The
' filter-mode handler and the pickers' ValueChanged handler call each other, so blnDtp_To must be
' raised before the pickers are written. The parameterized constructors store call type, header,
' caller code and database type before InitializeComponent runs.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BCLWorkforce
Imports System.Text
Imports System.IO
Partial Public Class frm_ReportCallerMonthly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expands or collapses the print-option container that holds this checkbox; collapsed, it
    ''' shrinks to the checkbox's own size plus one pixel of height and four of width, so only the
    ''' checkbox stays visible. Changes made before the form is created are ignored.
    ''' </summary>
    Private Sub Chk_PrintOptionComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_PrintOptionComp.CheckedChanged
        If Not Me.Created Then Exit Sub

        Dim dropdown As System.Windows.Forms.Control
        Dim chkbox As System.Windows.Forms.CheckBox

        ' The container being resized is the checkbox's parent, so the checkbox must stay a direct
        ' child of the print-option panel.
        dropdown = CType(sender, System.Windows.Forms.Control).Parent
        chkbox = CType(sender, System.Windows.Forms.CheckBox)

        If chkbox.Checked Then
            dropdown.AutoSize = True
            chkbox.Text = "Print Option (<<)"
        Else
            dropdown.AutoSize = False
            dropdown.Height = Chk_PrintOptionComp.Height + 1
            dropdown.Width = Chk_PrintOptionComp.Width + 4
            chkbox.Text = "Print Option (>>)"
        End If

    End Sub
    ''' <summary>
    ''' Collects the ticked employees, stages them as a bulk table, maps the group-by and report
    ''' radio choices to Parameter1, Parameter2, Parameter3 and Parameter5, then opens the viewer;
    ''' every failure ends in ShowErrorMessage.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try

            Dim arrCustomTable As New ArrayList
            Dim dtblEmployee As New DataTable
            Dim drowNewRow As DataRow
            Dim int_rw As Integer
            Dim chk As Integer = 0

            ' One string column of IDs; the same table is passed to the staging call and, for the
            ' penalty report, serialized to XML.
            dtblEmployee.Columns.Add("employee_id", Type.GetType("System.String"))

            dgv_EmpList.Refresh()

            For int_rw = 0 To dgv_EmpList.Rows.Count - 1
                ' A checked cell can hold 1 or a Boolean True, and CInt(True) gives -1, so both
                ' count as selected. DBNull counts as unchecked.
                chk = CInt(IIf(IsDBNull((dgv_EmpList("chk", int_rw).Value)), 0, dgv_EmpList("chk", int_rw).Value))
                If chk = 1 Or chk = -1 Then
                    drowNewRow = dtblEmployee.NewRow
                    ' An employee row whose ID is DBNull is staged as "0".
                    drowNewRow("employee_id") = IIf(IsDBNull((dgv_EmpList("employee_id", int_rw).Value)), 0, dgv_EmpList("employee_id", int_rw).Value).ToString
                    dtblEmployee.Rows.Add(drowNewRow)
                End If
            Next

            ' Nothing is staged or shown when no row is ticked.
            If dtblEmployee.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Only Form 12 on Access uses the overload whose returned ArrayList is kept; its
            ' strings are joined into Parameter5 further down. All other cases stage through the
            ' four-argument overload and ignore its result.
            If rbtnform12.Checked = True And strDbType = "ACCESS" Then
                arrCustomTable = ModGeneral.CraeteStaticBulk_EmpTable(dtblEmployee, 2, strDbType)
            Else
                ModGeneral.CraeteStaticBulk_EmpTable(dtblEmployee, strDbType, "TABLE", "Emp")
            End If
            ' The viewer receives these fixed values for employee ID, company name and address;
            ' the grid selection is carried only by the staged table built above.
            strEmpID = "a"
            ParameterCompNm = "a"
            ParameterCompAddress = "a"

            ' Grouping text maps to a letter, for example "Group by Department" gives "C". Text
            ' matching none of the branches leaves Parameter1 at whatever it held from an earlier
            ' run.
            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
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

            ' Only a Caller of 6 produces a report; any other value leaves the handler without
            ' output.
            Select Case Caller
                Case 6
                    ' Validation returns True when the range is invalid, so True means stop here.
                    If Validation() Then Exit Sub
                    Dim Header As String = String.Empty

                    ' Branches are tested in order and the first checked option wins. Some options
                    ' also force Parameter1 to "A", overriding the chosen grouping. Parameter5 is
                    ' assigned only by some branches, so the remaining options pass on whatever
                    ' value it already held.
                    If rbtnmnthlyatt.Checked = True Then
                        Parameter2 = "SUMMARY"
                        Header = "Monthly Attendance Report (Summary)"
                    ElseIf rdidinout.Checked = True Then
                        Parameter2 = "DETAIL"
                        Header = "Monthly Attendance Report with (In\Out) Time"
                    ElseIf rbtnmusterRoll.Checked Then
                        Parameter2 = "MROLL"
                        Header = "Muster Roll Register  "
                    ElseIf rbtnPerformanceReg.Checked = True Then
                        Parameter2 = "PR"
                        Header = "Employee's Performance Register"
                    ElseIf rbtnform25.Checked = True Then
                        Parameter2 = "FORM25"
                        Header = "Attendance Register (Form No-25)"
                    ElseIf rbtnperformanceSum.Checked = True Then
                        Parameter2 = "PRS"
                        Header = "Employee's Performance Register"
                    ElseIf rbtnlateArr.Checked = True Then
                        Parameter2 = "LATE_ARR"
                        Header = "Employee's Late Arrival (In Minute) Register"
                    ElseIf rbtnlateDep.Checked = True Then
                        Parameter2 = "LATE_DEP"
                        Header = "Employee's Late Departure (In Minute) Register"
                    ElseIf rbtnEarlyarr.Checked = True Then
                        Parameter2 = "EARLY_ARR"
                        Header = "Employee's Early Arrival (In Minute) Register"
                    ElseIf rbtnEarlydep.Checked = True Then
                        Parameter2 = "EARLY_DEP"
                        Header = "Employee's Early Departure (In Minute) Register"
                    ElseIf rbtnOtRegister.Checked = True Then
                        Parameter2 = "OVERTIME"
                        Header = "Employee's Over Time (In Hours) Register"
                    ElseIf rbtnAbbestism.Checked = True Then
                        Parameter2 = "ABSENT"
                        Header = "Employee's Absenteeism Register"
                    ElseIf rbtnEmpattper.Checked = True Then
                        Parameter2 = "E"
                        Parameter5 = "EP"
                        Header = "Employee Wise Attendance Percentage"
                    ElseIf rbtnDeptAttPer.Checked = True Then
                        Parameter2 = "D"
                        Parameter1 = "A"
                        Parameter5 = "DP"
                        Header = "Department Wise Attendance Percentage"
                    ElseIf rbtnDepPerfor.Checked = True Then
                        Parameter2 = "E"
                        Parameter5 = "EWA"
                        Header = "Employee Wise Attendance"
                    ElseIf rbtnDepAtt.Checked = True Then
                        Parameter2 = "D"
                        Parameter1 = "A"
                        Parameter5 = "DWA"
                        Header = "Department Wise Attendance"
                    ElseIf rbtnEarlyDepSumm.Checked = True Then
                        Parameter2 = "EARLY_DEP_SUMM"
                        Header = "Early Departure Summary (Hrs)"
                    ElseIf rbtnOtSumm.Checked = True Then
                        Parameter2 = "OVERTIME_SUMM"
                        Header = "Over Time Summary"
                    ElseIf rbtnEarlrAttDetail.Checked = True Then
                        Parameter2 = "EARLY_ARR_SUMM"
                        Header = "Early Attendance Detail (Hrs)"
                    ElseIf rbtnLateOverStay.Checked = True Then
                        Parameter2 = "LATE_OVERSTAY"
                        Parameter5 = "LO"
                        Header = "Late and Over Stay"
                    ElseIf rbtnShiftAtt.Checked = True Then
                        Parameter2 = "SHIFTWISEATT"
                        Parameter1 = "A"
                        Parameter5 = "SWA"
                        Header = "Shift Wise Attendance"
                    ElseIf rbtnLoss.Checked = True Then
                        Parameter2 = "TOTAL_LOSS"
                        Parameter5 = "TL"
                        Header = "Total Loss and Over Stay"
                    ElseIf rbtnform12.Checked = True Then
                        Parameter2 = "FORM12"
                        ' Chr(13) splits the header into lines; the date line is appended the same
                        ' way further down.
                        Header = "Form No. 12" + Chr(13) + "(Rule No. 76)" + Chr(13) + "Register of adult workers as per prescribed under sec. 62 of the act"
                        Parameter5 = ""
                        ' Joins the staged names with commas and drops the last one, e.g. "T1" and
                        ' "T2" give "T1,T2," and then "T1,T2". With an empty list, Left receives
                        ' length -1, throws, and the outer Catch reports it.
                        If strDbType = "ACCESS" Then
                            For Each Temp As String In arrCustomTable
                                Parameter5 = Parameter5 & Temp & ","
                            Next
                            Parameter5 = Microsoft.VisualBasic.Left(Parameter5, Parameter5.Length - 1)
                        End If
                    ElseIf rbtn_monthlyformat.Checked = True Then
                        Parameter2 = "SUMMARY_FORMAT"
                        Header = "Monthly Attendance Report"
                    ElseIf rbtnAttendancePenalty.Checked = True Then

                        ' The penalty report never reaches the viewer: the employee table goes to
                        ' the stored procedure as XML together with the From and Till dates, the
                        ' result is exported to Excel with an empty header, and the handler always
                        ' exits before the date-range code below.
                        Try
                            ' DataTable.WriteXml throws when the table has no name, so the name is
                            ' set before serializing.
                            dtblEmployee.TableName = "emp_list"
                            Dim strXmlTable As String = ""

                            Using writer As New StringWriter()
                                dtblEmployee.WriteXml(writer)
                                strXmlTable = writer.ToString()
                            End Using
                            m_Variable.strstaticTable = strXmlTable

                            Dim dt_AttPenalty As New DataTable
                            Header = ""

                            Using clsBCLMst As New BCLCommonMaster(m_Variable.G_ConString, "ATT_PENALTY_REPOT", "SQL", m_Variable.intGlobalUserID)


                                Try
                                    ' If execution throws, the message is shown and dt_AttPenalty
                                    ' stays the empty table created above, so the user then also
                                    ' sees "No Record Found".
                                    dt_AttPenalty = clsBCLMst.Execute_StoredProcedure(m_Variable.strstaticTable, dtp_From.Value.Date, dtp_Till.Value.Date, 0, "SQL", 0, "").Tables("Attendance_info")
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message.ToString())
                                End Try

                                If dt_AttPenalty.Rows.Count > 0 Then
                                    ' Both columns must exist in the result, since Remove throws
                                    ' for an unknown name; they are dropped so they do not appear
                                    ' in the exported sheet.
                                    dt_AttPenalty.Columns.Remove("Employee_id")
                                    dt_AttPenalty.Columns.Remove("row_num")
                                    ModGeneral.ExportDataTableToExcel(dt_AttPenalty, Header, True, "")
                                Else
                                    MessageBox.Show("No Record Found", "Infromation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            End Using

                            Exit Sub

                        Catch ex As Exception
                            Call ShowErrorMessage(ex)
                            Exit Sub
                        End Try

                    End If
                    ' Recomputes the range from the filter mode, replacing what Validation stored.
                    ' Date Wise uses the From day as both ends; Month Wise starts on day 1 of the
                    ' From month (day 17 becomes day 1) and takes its end from Custom_Date.
                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_From.Value.Date
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                    Else
                        dt_Startval = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                    End If
                    ' The title's second line depends on the picker format: month format gives a
                    ' month line, equal From and Till gives a single day, and anything else gives
                    ' a period. In Date Wise mode the filter handler has already set Till equal to
                    ' From, so the single-day line is used.
                    If dtp_From.CustomFormat = "MMM/yyyy" Then
                        Parameter3 = Header + Chr(13) + "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    Else
                        If dtp_From.Value.Date = dtp_Till.Value.Date Then
                            Parameter3 = Header + Chr(13) + "On Dated  : " & dtp_From.Text.Trim
                        Else
                            Parameter3 = Header + Chr(13) + "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                        End If
                    End If
                    Dim ObjViewer As frmReportsViewer
                    ' ShowDialog blocks until the viewer closes, and only then is the viewer
                    ' disposed.
                    ObjViewer = New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval.Date, dt_Endval.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", Parameter5, Nothing, "", strDbType)
                    ObjViewer.ShowDialog()
                    ObjViewer.Dispose()

            End Select
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The form is closed first and the home screen is shown after it.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the filter mode to the pickers: formats, whether Till is enabled, and the start and
    ''' end values, then refilters the employee list. An empty selection is handled like Date Wise.
    ''' </summary>
    Private Sub ddl_DayEmpWise_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            Dim dtStart As Date
            ' Setting the pickers below raises ValueChanged, which calls back into this handler.
            ' The flag stops that re-entry; it is cleared in Finally, even when something throws.
            blnDtp_To = True
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Or ddl_FilterBy.Text = "" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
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
                dtStart = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = dtStart
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
            End If
            ' Writing the computed range back snaps the pickers, e.g. in Month Wise a From of day
            ' 20 becomes day 1 and Till becomes the Custom_Date result, so later reads of the
            ' pickers match dt_Startval and dt_Endval.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date

            Call Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            blnDtp_To = False
        End Try
    End Sub

    ''' <summary>
    ''' Both pickers share this handler; any change made while the filter handler is not already
    ''' running re-runs it, which normalizes the range again.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To Then Exit Sub
            Call ddl_DayEmpWise_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the two dropdowns and loads Dt_Device, each step in its own Try so one failure does
    ''' not stop the next. Setting ddl_FilterBy.SelectedIndex to 0 raises SelectedIndexChanged, so
    ''' the Date Wise layout is applied at once.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.SelectedIndex = 0
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        Try
            Using ObjFill As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_DEVICE", strDbType, 1)
                Dt_Device = ObjFill.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        Try
                ' A "LEAVE" call type, compared case-insensitively, loads the "LEAVEREP" master
                ' instead of "SELECT_DEVICE"; this result replaces the one loaded in the block
                ' above.
                If strCallType.ToUpper = "LEAVE" Then
                    Using ObjFill As New BCLCommonMaster(m_Variable.G_ConString, "LEAVEREP", strDbType, 1)
                        Dt_Device = ObjFill.GetMaster(0, strDbType).Tables("Master_info")
                    End Using
                Else
                    Using ObjFill As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_DEVICE", strDbType, 1)
                        Dt_Device = ObjFill.GetMaster(0, strDbType).Tables("Master_info")
                    End Using
                End If
                If Dt_Device.Rows.Count > 0 Then
                End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Lookup tables and comma-list builders held for each form instance; Fill_AllCombo fills
    ''' Dt_Device and Get_EmployeeID_List rebuilds strBuildEmp.
    ''' </summary>
    Dim Dt_Company As New DataTable
    Dim Dt_Branch As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_CompImage As New DataTable
    Dim Dt_Device As New DataTable
    Dim Dt_PrintOption As New DataTable
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_SearchBranch As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim strBuildEmp As New StringBuilder
    Dim strBranchID As New StringBuilder
    Dim strDeptID As New StringBuilder
    Dim strEmpGrpID As New StringBuilder
    Dim strPayGrpID As New StringBuilder
    Dim strDesigId As New StringBuilder
    Dim strGradId As New StringBuilder
    Dim strCompID As New StringBuilder
    Dim strShiftGrpID As New StringBuilder
    Dim strShiftID As New StringBuilder
    Dim strEmpGroupID As New StringBuilder
    Dim TotalCheckBoxes As Integer = 0
    Dim TotalCheckedCheckBoxes As Integer = 0
    Dim IsHeaderCheckBoxClicked As Boolean = False
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The call fields are assigned before InitializeComponent, so any handler raised during
    ''' designer setup already sees them. Caller is not set by this overload, so the generate
    ''' handler's Case 6 runs only if Caller is set elsewhere.
    ''' </summary>
    Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Same as the overload above but also sets Caller; passing 6 is what enables report generation
    ''' in btn_Generate_Click.
    ''' </summary>
    Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Builds a comma list of ticked employee IDs in strEmpID; a row counts only when its chk value
    ''' compares equal to 1, and DBNull counts as unticked. IDs 5 and 9 give "5,9," and then "5,9".
    ''' </summary>
    Private Sub Get_EmployeeID_List()
        '----------------------------------------------------------------

        '       THIS FUNCTION USED TO FETCH CHECKED EMPLOYESS FROM LIST
        'ID = CODE
        '----------------------------------------------------------------

        Try

            'FOR EMPLOYEES                

            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                intRec = IIf(IsDBNull((dgv_EmpList("chk", intRow).Value)), 0, dgv_EmpList("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpList("chk", intRow).Value = 1 Then
                        strBuildEmp.Append(dgv_EmpList("employee_id", intRow).Value & ",")
                    End If
                End If
            Next

            ' With nothing ticked, "0," is appended so the trim below yields "0" and never works
            ' on an empty builder.
            If strBuildEmp.Length = 0 Then
                strBuildEmp.Append(0 & ",")
            End If

            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the range is invalid, after warning and focusing Till; returns False when
    ''' it passes. If an exception is caught, the function returns its default False, so callers
    ''' continue.
    ''' </summary>
    Public Function Validation() As Boolean
        Try

            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date

            ' Latest allowed end date: one month after the start, minus a day. A start on day 10
            ' allows up to day 9 of the next month; a start on day 31 before a 30-day month is
            ' clamped to day 30 by DateAdd, giving day 29.
            Dim lastDayOfThisMonth As Date = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)

            If dt_Endval > lastDayOfThisMonth Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If

            ' A start after the end is rejected even when the one-month check above passed.
            If dt_Startval > dt_Endval Then
                MessageBox.Show("Till Date can't be greater than From Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            Validation = False

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function
    Private Sub Get_DeviceID()
    End Sub
End Class
