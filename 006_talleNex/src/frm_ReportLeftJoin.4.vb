' Builds employee reports. The user picks a date filter, a grouping and a report kind, then ticks
' employees in a grid. The filter combo and the two date pickers drive each other: each change
' recomputes the start and end dates and refilters the employee list. A shared flag stops the
' picker updates from re-entering that handler. On Generate, the ticked employee IDs go into a
' one-column table that is handed to CraeteStaticBulk_EmpTable. The checked radio buttons are then
' mapped to a Caller code from 24 to 27, and frmReportsViewer opens modally with strstaticTable
' and three report parameters.
Imports System.Text

Partial Public Class frm_ReportLeftJoin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Master tables for the selection grids and combos, one per filter dimension.
    ''' </summary>
    Dim Dt_Company As New DataTable
    Dim Dt_Branch As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_PayGrp As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_CompImage As New DataTable
    Dim Dt_EmpGrp As New DataTable
    Dim Dt_Device As New DataTable
    Dim Dt_PrintOption As New DataTable
    Dim Dt_EmpGroup As New DataTable

    ''' <summary>
    ''' Search copies of the master tables; the company check-all handler points Dt_SearchCompany at
    ''' Dt_Company.
    ''' </summary>
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_SearchBranch As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable
    Dim Dt_SearchPayGrp As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim Dt_EmpGroupA As New DataTable

    ''' <summary>
    ''' Comma-separated ID lists, one per filter dimension; Get_EmployeeID_List rebuilds strBuildEmp
    ''' from scratch on every call.
    ''' </summary>
    Dim strBuildEmp As New StringBuilder
    Dim strBranchID As New StringBuilder
    Dim strDeptID As New StringBuilder
    Dim strDesigId As New StringBuilder
    Dim strGradId As New StringBuilder
    Dim strCompID As New StringBuilder
    Dim strEmpGrpID As New StringBuilder
    Dim strPayGrpID As New StringBuilder
    Dim strShiftGrpID As New StringBuilder
    Dim strShiftID As New StringBuilder
    Dim strEmpGroupID As New StringBuilder

    ''' <summary>
    ''' Counters and a flag for header check-box handling of the grids.
    ''' </summary>
    Dim TotalCheckBoxes As Integer = 0
    Dim TotalCheckedCheckBoxes As Integer = 0
    Dim IsHeaderCheckBoxClicked As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sets shared state before InitializeComponent, so any handler fired while the controls are
    ''' built already sees blnLoad True. While blnLoad is True, the check-all handlers below do
    ''' nothing. strDbType defaults to "SQL" and is passed on to every master lookup and report
    ''' viewer call.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Same as the two-argument constructor, but also presets Caller. btn_Generate overwrites
    ''' Caller whenever one of its report radio buttons is checked, so iCaller survives only when
    ''' none is.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub

#Region "Common Function"
    ''' <summary>
    ''' Builds strEmpID as a comma-separated list from the grid. A row is included only when its chk
    ''' value equals 1. Example: rows with IDs 5 and 9 ticked give "5,9," and then "5,9". With
    ''' nothing ticked the list becomes "0", so it is never empty.
    ''' </summary>
    Private Sub Get_EmployeeID_List()
        Try
            '---Get the Employees ID
            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                ' A DBNull check cell counts as unticked.
                intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", intRow).Value), 0, dgv_EmpList.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_EmpList.Item("chk", intRow).Value = 1 Then
                        strBuildEmp.Append(dgv_EmpList.Item("employee_id", intRow).Value & ",")
                    End If
                End If
            Next
            If strBuildEmp.Length = 0 Then
                ' Adds a placeholder ID of 0 so the trailing-comma trim below always has a
                ' character to remove.
                strBuildEmp.Append(String.Concat(0) & ",")
            End If
            ' Drops the trailing comma.
            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the period is invalid and False when it is acceptable. If an exception is
    ''' raised, the error is shown and the default False is returned.
    ''' </summary>
    Function Validation() As Boolean
        Try
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date

            ' The latest allowed end date is one calendar month after the start, less a day.
            ' Example: a start of 15 Jan allows up to 14 Feb. A start of 31 Jan moves to the last
            ' day of February, so the limit becomes 27 or 28 Feb.
            Dim dt_EndMonth As Date = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)

            'One Month Restriction
            If dt_Endval > dt_EndMonth Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Focus moves to the Till picker so the user can correct the end date.
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            ' Checked after the one-month rule, so a reversed range that also breaks the month
            ' rule shows only the month message.
            If dt_Startval > dt_Endval Then
                MessageBox.Show("From Date can't be greater than Till Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            Validation = False
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills the fixed filter and grouping lists, then the branch combo. The grouping texts must
    ''' match, after Trim, the strings btn_Generate compares to build Parameter1.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Dim dr As DataRow

        Try
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ' Selecting index 0 raises SelectedIndexChanged, which runs the Date Wise setup and
            ' refilters the employee list.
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


        ' The branch lookup has its own Try, so a failure here does not undo the combo lists
        ' already filled above.
        Dim dtAllApl As New DataTable
        Try
            Using BCLCommMast As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)

                dtAllApl = BCLCommMast.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' Adds an "All" entry with id 0 to the fetched branch list. The table is then sorted
            ' on id, so this row comes first whenever the real branch ids are positive.
            dr = dtAllApl.NewRow
            dr("id") = 0
            dr("name") = "All"

            dtAllApl.Rows.Add(dr)
            Call SortTable(dtAllApl, "id")

            ' The selection is reset before Items is cleared and the new source table is bound.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DaDatabase
            ddl_Branch.SourceDataString = New String(1) {"name", "id"}
            ddl_Branch.SourceDataTable = dtAllApl

            If dtAllApl.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Sub


#End Region

#Region "Generate Button"

    ''' <summary>
    ''' Collects ticked employees, builds the bulk employee table, picks the report kind from the
    ''' radio buttons, and shows the matching report modally.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            Dim dtTran As New DataTable
            Dim drTran As DataRow
            Dim ichk As Integer = 0

            '---Create Table and add values for the individually selected Employee
            dtTran.Columns.Add("employee_id", Type.GetType("System.String"))
            dgv_EmpList.Refresh()
            For i As Integer = 0 To dgv_EmpList.Rows.Count - 1
                ichk = IIf(IsDBNull(dgv_EmpList.Item("chk", i).Value), 0, dgv_EmpList.Item("chk", i).Value)

                ' A tick stored as either 1 or -1 counts as selected here. Get_EmployeeID_List
                ' accepts only 1.
                If (ichk = 1 Or ichk = -1) Then

                    drTran = dtTran.NewRow
                    ' A missing employee ID is written as "0".
                    drTran.Item("employee_id") = IIf(IsDBNull(dgv_EmpList.Item("employee_id", i).Value), 0, dgv_EmpList.Item("employee_id", i).Value).ToString
                    dtTran.Rows.Add(drTran)
                End If
            Next

            ' Stops before the bulk table is built when no employee is ticked.
            If dtTran.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            CraeteStaticBulk_EmpTable(dtTran, strDbType, "TABLE", "Emp")

            ' If the grouping text matches none of the four options, Parameter1 keeps whatever
            ' value it held before.
            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
                Parameter1 = "A"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            End If


            ' The radio groups are tested in order and the first match wins. If nothing is
            ' checked, Caller keeps its earlier value, and any value other than 24 to 27 falls
            ' through the Select without showing a report.
            If rbtn_Left.Checked Or rbtn_Join.Checked = True Then
                Caller = 24
            ElseIf (rbtn_empimage.Checked Or rbtn_empnoimage.Checked Or rbtn_withwithoutimg.Checked) = True Then
                Caller = 25
            ElseIf (rb_WorkingEmpRpt.Checked Or rb_LeftEmpRpt.Checked) = True Then
                Caller = 26
            ElseIf (rb_DeptWiseCount.Checked Or rb_CompWiseCount.Checked) = True Then
                Caller = 27
            End If

            Select Case Caller
                Case 24

                    If rbtn_Join.Checked = True Then
                        Parameter2 = "JOIN_DATE"
                        strSubHeader = "Join Employee List"
                    Else
                        Parameter2 = "LEFT_DATE"
                        strSubHeader = "Left Employee List"
                    End If

                    ' The "MMM/yyyy" format is set only by the Month Wise filter, so it marks
                    ' month mode. The caption line is joined with vbCr, for example "Join Employee
                    ' List", a carriage return, then "For the Month of  : March/2024".
                    If dtp_From.CustomFormat = "MMM/yyyy" Then
                        Parameter3 = strSubHeader & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    Else
                        ' When both pickers show the same day, the caption reads "On Dated".
                        ' Otherwise it shows the From and Till texts as a period.
                        If dtp_From.Value.Date = dtp_Till.Value.Date Then
                            Parameter3 = strSubHeader & vbCr & "On Dated  : " & dtp_From.Text.Trim
                        Else
                            Parameter3 = strSubHeader & vbCr & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                        End If
                    End If
                    ' Join/left reports take the picker dates directly rather than
                    ' dt_Startval/dt_Endval.
                    Dim frmReport As New frmReportsViewer(Caller, strstaticTable.ToString, dtp_From.Value.Date, dtp_Till.Value.Date, "", "", Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                    frmReport.ShowDialog()
                    ' The viewer is disposed only after ShowDialog returns, once the user closes
                    ' it.
                    frmReport.Dispose()

                Case 25

                    ' Parameter2 selects the image variant: IMAGEDATA for employees with images,
                    ' WITHOUTIMAGE for those without, ALL for both.
                    If rbtn_empimage.Checked = True Then
                        Parameter2 = "IMAGEDATA"
                        strSubHeader = "Employee Information With Image"
                    ElseIf rbtn_empnoimage.Checked = True Then
                        Parameter2 = "WITHOUTIMAGE"
                        strSubHeader = "Employee Information Without Image"
                    ElseIf rbtn_withwithoutimg.Checked = True Then
                        Parameter2 = "ALL"
                        strSubHeader = "Employee Information (With/Without) Image"
                    End If

                    ' Unlike the other cases, the image report recomputes its range from the
                    ' filter. Date Wise uses From for both ends, Period Wise uses From and Till,
                    ' and Month Wise starts on the 1st with the end taken from Custom_Date.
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
                    ' Every branch here sets the same subheader, so the image report caption
                    ' carries no date line.
                    If dtp_From.CustomFormat = "MMM/yyyy" Then
                        Parameter3 = strSubHeader
                    Else
                        If dtp_From.Value.Date = dtp_Till.Value.Date Then
                            Parameter3 = strSubHeader
                        Else
                            Parameter3 = strSubHeader
                        End If
                    End If

                    Dim frmReport1 As New frmReportsViewer(Caller, strstaticTable.ToString, dt_Startval.Date, dt_Endval.Date, "", "", Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                    frmReport1.ShowDialog()
                    frmReport1.Dispose()

                Case 26

                    ' Parameter2 chooses working or left employees for the details report. Its
                    ' caption follows the same date rules as the join/left report.
                    If rb_WorkingEmpRpt.Checked = True Then
                        Parameter2 = "WORKING"
                        strSubHeader = "Employee Details Report (Working)"
                    Else
                        Parameter2 = "LEFT_EMP"
                        strSubHeader = "Employee Details Report (Left)"
                    End If

                    If dtp_From.CustomFormat = "MMM/yyyy" Then
                        Parameter3 = strSubHeader & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    Else
                        If dtp_From.Value.Date = dtp_Till.Value.Date Then
                            Parameter3 = strSubHeader & vbCr & "On Dated  : " & dtp_From.Text.Trim
                        Else
                            Parameter3 = strSubHeader & vbCr & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                        End If
                    End If

                    Dim frmReport2 As New frmReportsViewer(Caller, strstaticTable.ToString, dtp_From.Value.Date, dtp_Till.Value.Date, "", "", Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                    frmReport2.ShowDialog()
                    frmReport2.Dispose()

                Case 27

                    ' The count report is either per department or per company. Its caption has no
                    ' date line, although the picker dates are still passed to the viewer.
                    If rb_DeptWiseCount.Checked = True Then
                        Parameter2 = "DEPARTMENT"
                        strSubHeader = "Department  v/s  Employees"
                    Else
                        Parameter2 = "COMPANY"
                        strSubHeader = "Company  v/s  Employees"
                    End If

                    If dtp_From.CustomFormat = "MMM/yyyy" Then
                        Parameter3 = strSubHeader
                    Else
                        If dtp_From.Value.Date = dtp_Till.Value.Date Then
                            Parameter3 = strSubHeader
                        Else
                            Parameter3 = strSubHeader
                        End If
                    End If

                    Dim frmReport3 As New frmReportsViewer(Caller, strstaticTable.ToString, dtp_From.Value.Date, dtp_Till.Value.Date, "", "", Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                    frmReport3.ShowDialog()
                    frmReport3.Dispose()

            End Select

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Exit Button"

    ''' <summary>
    ''' Closes this form first, then asks the startup form to show its home view.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "filterby"
    ''' <summary>
    ''' Runs when the filter changes and also when either date picker changes. It sets the picker
    ''' formats and enabled states, computes dt_Startval and dt_Endval, writes them back to the
    ''' pickers, and refilters the employee list.
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            ' Raised while this handler sets the picker values below, so their ValueChanged events
            ' return at once instead of calling back in. Finally clears it even after an error.
            blnDtp_To = True

            ' An empty filter text is treated as Date Wise.
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Or ddl_FilterBy.Text = "" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"

                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False

                ' In Date Wise the Till picker is disabled and tied to From, giving a single-day
                ' range.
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

                Dim D_1 As New Date
                ' Month Wise always starts on the first day of the From month. Example: From 17
                ' Mar becomes 1 Mar.
                D_1 = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)

                dt_Startval = D_1
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
            End If
            ' Writing the computed dates back snaps the pickers to the range, such as the first of
            ' the month in Month Wise.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            Call Filter_EmployeeList()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        Finally
            blnDtp_To = False
        End Try
    End Sub
#End Region

#Region "Date From"
    ''' <summary>
    ''' Handles both pickers. Any user change reruns the filter handler, which recomputes the range
    ''' and refilters, unless that handler is itself setting the values.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To Then Exit Sub
            Call ddl_FilterBy_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Company all"
    ''' <summary>
    ''' Ticks or unticks every company row to match the header box, then refilters the employee
    ''' list. It does nothing while blnLoad is True.
    ''' </summary>
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            If chk_AllComp.Checked = True Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If

            ' After the second assignment, Dt_SearchCompany refers to the same DataTable object as
            ' Dt_Company, so a change through either name shows in both.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company
            Filter_EmployeeList()

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "department all"
    ''' <summary>
    ''' Ticks or unticks every department row to match the header box and refilters. Unlike the
    ''' company version, it leaves the search tables untouched.
    ''' </summary>
    Private Sub chk_AllDept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
