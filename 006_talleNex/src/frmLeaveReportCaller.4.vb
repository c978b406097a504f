' Collects the filter choices for a report: the date-range mode, punch status and source,
' grouping, a device, and employees ticked in check-box grids. It turns them into values in fields
' kept outside this part: strEmpID, strDevID, dt_Startval and dt_Endval. The constructors store
' the call type, header text and database type, and set blnLoad before InitializeComponent, so the
' "select all" handlers do nothing while blnLoad is True. Fill_AllCombo fills the drop-downs, and
' the device list's source and columns depend on whether the call type is LEAVE. The filter-by
' choice sets the pickers' formats and whether Till is locked to From. Validation allows at most
' one month and no reversed range, and every handler reports exceptions through ShowErrorMessage
' instead of passing them on.
Partial Public Class frmLeaveReportCaller
    Inherits System.Windows.Forms.Form

#Region "Declartion"
    ''' <summary>
    ''' Each grid's source table has a Dt_Search counterpart, so a selection's backing table and the
    ''' table used for searching can be kept apart, though an assignment can make both names point
    ''' at one table.
    ''' </summary>
    Dim Dt_Company As New DataTable
    Dim Dt_Branch As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_CompImage As New DataTable
    Dim Dt_Device As New DataTable
    Dim Dt_PrintOption As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_EmpGroupA As New DataTable
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_SearchBranch As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    ''' <summary>
    ''' strBuildEmp is replaced with a new builder at the start of Get_EmployeeID_List, so IDs from
    ''' an earlier call never leak into the next list.
    ''' </summary>
    Dim strBuildEmp As New Text.StringBuilder
    Dim strBranchID As New Text.StringBuilder
    Dim strDeptID As New Text.StringBuilder
    Dim strDesigId As New Text.StringBuilder
    Dim strGradId As New Text.StringBuilder
    Dim strCompID As New Text.StringBuilder
    Dim strEmpGrpID As New Text.StringBuilder
    Dim strShiftGrpID As New Text.StringBuilder
    Dim strPayGrpID As New Text.StringBuilder
    Dim strShiftID As New Text.StringBuilder
    Dim strEmpGroupID As New Text.StringBuilder

    ' Flags
    Dim TotalCheckBoxes As Integer = 0
    Dim TotalCheckedCheckBoxes As Integer = 0
    Dim IsHeaderCheckBoxClicked As Boolean = False
    Dim Dt_EmpGrp As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable
#End Region

    Private Sub ddl_DayEmpWise_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            ' Setting Till below raises the pickers' ValueChanged, which calls back into this
            ' handler; the flag holds that off.
            blnDtp_To = True
            ' The comparisons use upper case and trimmed text, so they match the mixed-case items
            ' that Fill_AllCombo adds, such as "Date Wise".
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Then
                If strCallType.ToUpper = "LEAVE" Then
                    'This is Conditioon For Leave Report
                    RadioButton4.Visible = False
                    RadioButton5.Visible = False
                    RadioButton6.Visible = False
                End If
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                ' In single-date mode the range is one day, so Till is disabled and copied from
                ' From, which also makes Validation's checks pass trivially.
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dtp_Till.Value = dtp_From.Value
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                If strCallType.ToUpper = "LEAVE" Then
                    'This is Conditioon For Leave Report
                    RadioButton4.Visible = False
                    RadioButton5.Visible = False
                    RadioButton6.Visible = False
                End If
                ' Period Wise is the only mode that lets the user pick Till freely, so only here
                ' can Validation reject a span longer than a month or a reversed range.
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "MONTH WISE" Then
                If strCallType.ToUpper = "LEAVE" Then
                    'This is Conditioon For Leave Report
                    RadioButton4.Visible = False
                    RadioButton5.Visible = False
                    RadioButton6.Visible = False
                End If
                ' Month mode shows only month and year, but the stored Value is still a full date;
                ' Till is set to the same value, not to the month's last day.
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dtp_Till.Value = dtp_From.Value
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "YEAR WISE" Then
                If strCallType.ToUpper = "LEAVE" Then
                    'This is Condition For Leave Report
                    RadioButton4.Visible = True
                    RadioButton5.Visible = True
                    RadioButton6.Visible = True
                End If
                dtp_From.CustomFormat = "yyyy"
                dtp_Till.CustomFormat = "yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dtp_Till.Value = dtp_From.Value
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            ' The flag is cleared in Finally, so an exception in any branch still re-enables the
            ' date-changed logic guarded by blnDtp_To.
            blnDtp_To = False
        End Try
    End Sub


    Private Sub dtp_From_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Only Period Wise leaves Till alone; every other mode, Date, Month or Year, keeps
            ' Till equal to From whenever From changes.
            If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                dtp_Till.Value = dtp_From.Value
            ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
            Else
                dtp_Till.Value = dtp_From.Value
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The first Try fills the fixed text lists and the second loads devices. With separate Try
    ''' blocks, a failed device query still leaves the other combos filled.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try

            ' ------Fill Filter By----------
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ' Setting SelectedIndex here raises ddl_FilterBy's SelectedIndexChanged, which applies
            ' the Date Wise formats and locks Till as soon as the list is filled.
            ddl_FilterBy.SelectedIndex = 0

            ' ------Punchstatus----------
            Lbl_PunchType.Text = "Punch Status"
            ddl_PunchType.Items.Clear()
            ddl_PunchType.Items.Add("All Punch")
            ddl_PunchType.Items.Add("Missed Punch")
            ddl_PunchType.Items.Add("Complete Punch")
            ddl_PunchType.SelectedIndex = 0

            ' ------Punchfrom----------
            Lbl_PunchFrom.Text = "Punch From"
            ddl_PunchFrom.Items.Clear()
            ddl_PunchFrom.Items.Add("All")
            ddl_PunchFrom.Items.Add("Device")
            ddl_PunchFrom.Items.Add("Manual")
            ddl_PunchFrom.SelectedIndex = 0

            ' ------Grouping Item----------
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.SelectedIndex = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        ' ------- Fill Device No -------
        Try
            If strCallType.ToUpper = "LEAVE" Then
                ' The leave path loads devices with the "LEAVEREP" request and binds to
                ' disp_name/id columns, while the other path uses "SELECT_DEVICE" with
                ' dev_name/dev_id.
                Using BL As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEREP", strDbType, 1)
                    Dt_Device = BL.GetMaster(0, strDbType).Tables("Master_info")
                End Using

                ' Clearing the selection before Items.Clear and rebinding keeps a stale index from
                ' pointing into the old list while the data source is swapped.
                ddl_MachineNo.SelectedIndex = -1
                ddl_MachineNo.Items.Clear()
                ddl_MachineNo.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_MachineNo.SourceDataString = New String(1) {"disp_name", "id"}
                Dim dr As DataRow
                dr = Dt_Device.NewRow
                dr.Item("disp_name") = "ALL"
                dr.Item("id") = "-999"
                ' The synthetic "ALL" row with id -999 goes in at position 0, so it becomes the
                ' default selection when SelectedIndex is set to 0 below.
                Dt_Device.Rows.InsertAt(dr, 0)
                ddl_MachineNo.SourceDataTable = Dt_Device
            Else
                Using BL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEVICE", strDbType, 1)
                    Dt_Device = BL.GetMaster(0, strDbType).Tables("Master_info")
                End Using

                ddl_MachineNo.SelectedIndex = -1
                ddl_MachineNo.Items.Clear()
                ddl_MachineNo.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_MachineNo.SourceDataString = New String(1) {"dev_name", "dev_id"}
                ddl_MachineNo.SourceDataTable = Dt_Device
            End If

            ' In the leave path the inserted ALL row makes the count at least 1, so only the other
            ' path can leave the combo with nothing selected.
            If Dt_Device.Rows.Count > 0 Then
                ddl_MachineNo.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")

        ' blnLoad is set before InitializeComponent because designer setup can raise
        ' CheckedChanged on the "all" check boxes, and those handlers exit while blnLoad is True.
        blnLoad = True

        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' This overload also records iCaller in Caller. Otherwise it matches the two-argument form,
    ''' and _strDbType defaults to "SQL" in both.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")

        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm

        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    Private Sub Get_EmployeeID_List()
        Try
            strBuildEmp = New Text.StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                ' A DBNull check cell is read as 0, and the row is skipped. Only a cell equal to 1
                ' adds that row's employee_id followed by a comma.
                intRec = CInt(IIf(IsDBNull(dgv_EmpList.Item("chk", intRow).Value), 0, dgv_EmpList.Item("chk", intRow).Value))
                If intRec <> 0 Then
                    If dgv_EmpList.Item("chk", intRow).Value = 1 Then
                        strBuildEmp.Append(dgv_EmpList.Item("employee_id", intRow).Value & ",")
                    End If
                End If
            Next
            ' If no row is ticked, a placeholder "0," is added so the trimming below always has a
            ' trailing comma to remove.
            If strBuildEmp.Length = 0 Then
                strBuildEmp.Append(0 & ",")
            End If
            ' Mid drops the final comma. For example, ticked IDs 12 and 15 build "12,15," and give
            ' strEmpID "12,15"; no ticks give "0".
            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the period is rejected and False when it is accepted. If an exception is
    ''' caught, the function falls through and returns the default False.
    ''' </summary>
    Public Function Validation() As Boolean
        Dim dt_End As Date
        Try
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date
            ' The latest allowed Till is one month after From, less a day. A From on the 15th
            ' allows Till up to the 14th of the next month; a longer span shows a warning and
            ' moves focus to Till.
            dt_End = DateAdd(DateInterval.Month, 1, dt_Startval)
            dt_End = dt_End.AddDays(-1)
            If dt_Endval > dt_End Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            ' This check runs after the length check, so a reversed range that also ends past the
            ' one-month limit gets only the length warning.
            If dt_Startval > dt_Endval Then
                MessageBox.Show("From Date can't be greater than Till Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            Return False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    Private Sub Get_DeviceID()
        Try
            Dim drw() As DataRow
            ' Single quotes in the device name are doubled so the name cannot end the
            ' DataTable.Select string literal early. The lookup reads the dev_name and dev_id
            ' columns, which are the ones bound by the non-leave load in Fill_AllCombo.
            drw = Dt_Device.Select("dev_name='" & ddl_MachineNo.Text.Trim.Replace("'", "''") & "'")
            If drw.Length > 0 Then
                strDevID = CStr(drw(0)("dev_id"))
            Else
                ' When no device row matches the shown text, strDevID falls back to "0".
                strDevID = "0"
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllComp.Checked Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    ' Every company row's check cell is set to match the "all" box, and then the
                    ' employee list is filtered again from the new selection.
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Dt_SearchCompany = New DataTable
            ' After this assignment Dt_SearchCompany and Dt_Company refer to the same table, so
            ' the new DataTable created on the line above is discarded.
            Dt_SearchCompany = Dt_Company
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            ' Like every "all" handler here, this one returns at once while blnLoad is True, so
            ' check boxes set during loading do not refilter the employee list.
            If blnLoad Then Exit Sub
            If chk_AllDept.Checked Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' Filter_EmployeeList is called after all department rows are updated, so it sees the
            ' full new selection and not a partly updated grid.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllDesig.Checked Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllGrade.Checked Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllShiftGroup.Checked Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllShift.Checked Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' These pay-group tables are ordinary instance fields like the ones in the declaration region;
    ''' Visual Basic allows fields after the methods.
    ''' </summary>
    Dim Dt_PayGrp As New DataTable
    Dim Dt_SearchPayGrp As New DataTable
End Class
