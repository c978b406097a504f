' Builds the daily report filter form. It fills the option combos and the device list, checks the
' selected date range and turns the chosen device name into an id. A set of "select all"
' checkboxes ticks or clears every row of a master grid and then re-filters the employee list. The
' shared flag blnLoad is set by the parameterised constructors so the checkbox handlers return
' early while it is True. strDevID, dt_Startval and dt_Endval are written here for the code that
' runs the report.
Imports System.Data
Imports System.Data.Sql
Imports System.Text

Partial Public Class frm_ReportCaller_Daily
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Master tables for each filter grid; the Search counterparts are pointed at them by the
    ''' select-all handlers, as Dt_SearchCompany is below.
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
    ''' <summary>
    ''' Replaced in Fill_AllCombo by the table returned from GetMaster, which then gets an extra
    ''' "ALL" row; Get_DeviceID looks device names up in it.
    ''' </summary>
    Dim Dt_Device As New DataTable
    Dim Dt_PrintOption As New DataTable

    Dim Dt_SearchCompany As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_EmpGroupA As New DataTable
    Dim Dt_SearchBranch As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable

    Dim strBuildEmp As New StringBuilder
    Dim strBranchID As New StringBuilder
    Dim intTeamplateId As New StringBuilder
    Dim strDeptID As New StringBuilder
    Dim strEmpGrpID As New StringBuilder
    Dim strPayGrpID As New StringBuilder
    Dim strDesigId As New StringBuilder
    Dim strGradId As New StringBuilder
    Dim strCompID As New StringBuilder
    Dim strShiftGrpID As New StringBuilder
    Dim strShiftID As New StringBuilder
    Private TotalCheckBoxes As Integer = 0
    Private TotalCheckedCheckBoxes As Integer = 0
    Private IsHeaderCheckBoxClicked As Boolean = False

    Dim Dt_EmpGrp As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable
    Dim Dt_PayGrp As New DataTable
    Dim Dt_SearchPayGrp As New DataTable

#End Region

#Region "User Defined Function"

    ''' <summary>
    ''' Two separate Try blocks mean a failure while filling the fixed option lists does not stop
    ''' the device list from loading, and the reverse; every combo starts on its first item.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try
            With ddl_FilterBy
                .Items.Clear()
                .Items.Add("Date Wise")
                .Items.Add("Period Wise")
                .Items.Add("Month Wise")
                .SelectedIndex = 0
            End With

            Lbl_PunchType.Text = "Punch Status"
            With ddl_PunchType
                .Items.Clear()
                .Items.Add("All Punch")
                .Items.Add("Missed Punch")
                .Items.Add("Complete Punch")
                .SelectedIndex = 0
            End With

            Lbl_PunchFrom.Text = "Punch From"
            With ddl_PunchFrom
                .Items.Clear()
                .Items.Add("All")
                .Items.Add("Device")
                .Items.Add("Manual")
                .SelectedIndex = 0
            End With

            With ddl_GroupBy
                .Items.Clear()
                .Items.Add("Group by Location")
                .Items.Add("Group by Department")
                .Items.Add("Group by Designation")
                .Items.Add("Without Grouping")
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' The Using block disposes the client once the "Master_info" table has been taken from
            ' the returned DataSet.
            Using _ObjClient As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEVICE", strDbType, 1)
                Dt_Device = _ObjClient.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' The "ALL" row carries id "0", the same value Get_DeviceID falls back to, so choosing
            ' ALL and an unmatched name both give strDevID = "0".
            Dim ROW As DataRow = Dt_Device.NewRow
            ROW.Item("dev_name") = "ALL" : ROW.Item("dev_id") = "0" : Dt_Device.Rows.Add(ROW)

            SortTable(Dt_Device, "dev_id")

            ' The selection is reset to -1 before the items are cleared and the table is rebound,
            ' so no index into the old list is kept.
            ddl_MachineNo.SelectedIndex = -1
            ddl_MachineNo.Items.Clear()
            ddl_MachineNo.LoadingType = CustomComboBox.CaricamentoCombo.DynamicLoading
            ddl_MachineNo.SourceDataString = New String(1) {"dev_name", "dev_id"}
            ddl_MachineNo.SourceDataTable = Dt_Device

            ' The ALL row was just added, so the count is at least 1 whenever this line is
            ' reached.
            If Dt_Device.Rows.Count > 0 Then ddl_MachineNo.SelectedIndex = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only InitializeComponent and leaves blnLoad, strCallType, strHeaderName and strDbType
    ''' as they already are.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' blnLoad is set before InitializeComponent, so any CheckedChanged raised while the designer
    ''' sets up the controls returns at once; strDbType defaults to "SQL" and is later passed to
    ''' BCLCommonMaster in Fill_AllCombo.
    ''' </summary>
    Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")

        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm

        strDbType = _strDbType

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Same as the overload above, but also stores iCaller in Caller.
    ''' </summary>
    Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")

        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller

        strDbType = _strDbType

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The result is inverted: True means the range was rejected and False means it passed. If an
    ''' exception is caught, the function ends with its default of False. The chosen dates are
    ''' stored in dt_Startval and dt_Endval even when they are rejected.
    ''' </summary>
    Function Validation() As Boolean        'To Validate Date Range
        Try

            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date

            ' The latest allowed end is one month after the start, less a day. Starting on the
            ' 15th gives the 14th of the next month: an end on the 14th passes and an end on the
            ' 15th fails.
            Dim endLimit As Date = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)

            If dt_Endval > endLimit Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If

            ' Reached only when the end is within the month limit, which includes every case where
            ' the start is after the end.
            If dt_Startval > dt_Endval Then
                MessageBox.Show("Till Date can't be greater than From Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If

            Validation = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Resolves the text shown in ddl_MachineNo to a dev_id and stores it in strDevID.
    ''' </summary>
    Private Sub Get_DeviceID()
        Try
            ' Single quotes are doubled so a name containing an apostrophe still forms a valid
            ' DataTable.Select filter expression; only the first matching row is used.
            Dim SerarchRows() As DataRow = Dt_Device.Select("dev_name='" & ddl_MachineNo.Text.Trim.Replace("'", "''") & "'")
            If SerarchRows.Length > 0 Then
                strDevID = CStr(SerarchRows(0).Item("dev_id"))
            Else
                strDevID = "0"
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into the "chk" cell of every company row to match the header box, then
    ''' re-filters employees. It does nothing while blnLoad is True.
    ''' </summary>
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            If chk_AllComp.Checked = True Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' After these two lines, Dt_SearchCompany refers to the same DataTable object as
            ' Dt_Company, so the search table covers the whole company list.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Department version of the select-all pattern: it sets every "chk" cell and calls
    ''' Filter_EmployeeList, but does not touch any Search table.
    ''' </summary>
    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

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
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Designation version of the same select-all pattern.
    ''' </summary>
    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            If chk_AllDesig.Checked = True Then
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

    ''' <summary>
    ''' Grade version of the same select-all pattern.
    ''' </summary>
    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            If chk_AllGrade.Checked = True Then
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

    ''' <summary>
    ''' Shift group version of the same select-all pattern.
    ''' </summary>
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            If chk_AllShiftGroup.Checked = True Then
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

    ''' <summary>
    ''' Shift version of the same select-all pattern, applied to dgv_Shift.
    ''' </summary>
    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            If chk_AllShift.Checked = True Then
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
    ''' Employee group version of the same select-all pattern.
    ''' </summary>
    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            If chk_AllEmpGrp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pay group version of the same select-all pattern.
    ''' </summary>
    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            If chk_AllPayGrp.Checked = True Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the handlers above, this changes no grid cells. It only points Dt_SearchEmpList at
    ''' the full Dt_EmpList.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If blnLoad = True Then Exit Sub

            ' blnCheckAll is True only while the search list is being reassigned and is set back
            ' to False straight afterwards.
            blnCheckAll = True
            Dt_SearchEmpList = New DataTable
            Dt_SearchEmpList = Dt_EmpList
            blnCheckAll = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
