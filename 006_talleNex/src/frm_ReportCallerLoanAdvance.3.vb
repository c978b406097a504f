' Fills the filter controls of a report-selection form: period and grouping combos, a branch combo
' with an added "All" entry, and checkbox grids for company, department, designation, grade, shift
' group, shift, employee group and pay group. Each list comes from BCLCommonMaster.GetMaster using
' a query key, and each grid's table is also copied into a matching Dt_Search* field. Six "All"
' checkboxes set or clear the chk column of their grid and then call Filter_EmployeeList. The
' shared blnLoad flag links these parts: while it is True the checkbox handlers return at once,
' and Fill_Allgrid sets it to True before binding. Two constructors store the call type, header
' name, optional Caller value and database type before InitializeComponent runs.
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCLWorkforce


Partial Public Class frm_ReportCallerLoanAdvance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These StringBuilders are Friend, so other code in the same assembly can read or append to
    ''' them; each one starts empty when the form is created.
    ''' </summary>
    Friend strBuildEmp As New StringBuilder()
    ''' <summary>
    ''' Guard flag checked first by every "All" checkbox handler. While it is True those handlers
    ''' exit without touching the grids or calling Filter_EmployeeList. It starts True and
    ''' Fill_Allgrid sets it True again.
    ''' </summary>
    Dim blnLoad As Boolean = True
    Dim dt_location As DataTable
    Dim dt_pay As DataTable
    Dim dt_Grp As DataTable
    Friend strBranchID As New StringBuilder()
    Friend strDeptID As New StringBuilder()
    Friend strDesigId As New StringBuilder()
    Friend strGradId As New StringBuilder()
    Friend strCompID As New StringBuilder()
    Friend strShiftGrpID As New StringBuilder()
    Friend strShiftID As New StringBuilder()
    Friend strEmpGroupID As New StringBuilder()
    Friend strEmpGrpID As New StringBuilder()
    Friend strPayGrpID As New StringBuilder()
    Dim IsHeaderCheckBoxClicked As Boolean = False
    ''' <summary>
    ''' Created as empty tables so they are never Nothing before Fill_Allgrid runs. If a load
    ''' section throws before its Copy line, that field keeps whatever table it held before.
    ''' </summary>
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchPayGrp As New DataTable
    Dim Dt_SearchEmpList As New DataTable

    ''' <summary>
    ''' Marks every designation row when the "All" box is ticked and clears every row when it is
    ''' unticked. It writes 1 or 0 into the chk column that Fill_Allgrid creates, then refreshes the
    ''' employee list once.
    ''' </summary>
    Private Sub chk_AllDesig_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            ' Stops programmatic changes of the checkbox during loading from mass-editing the
            ' grid.
            If blnLoad = True Then Exit Sub
            If chk_AllDesig.Checked = True Then
                ' The range runs from 0 to Rows.Count - 1, so an empty grid runs no iterations,
                ' and Filter_EmployeeList is still called afterwards.
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation("chk", intRowCheck).Value = 0
                Next
            End If
            ' Called once after the whole loop rather than once per row, so the filter sees the
            ' final state of every row.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same select-all pattern on dgv_Grade. Because that grid has AllowUserToAddRows =
    ''' False, Rows.Count matches the bound grade rows.
    ''' </summary>
    Private Sub chk_AllGrade_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same select-all pattern on the shift-group grid, followed by one
    ''' Filter_EmployeeList call.
    ''' </summary>
    Private Sub chk_AllShiftGroup_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGrp.Rows.Count - 1
                    dgv_ShiftGrp("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGrp.Rows.Count - 1
                    dgv_ShiftGrp("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same select-all pattern on dgv_Shift, where each row is one shift carrying its
    ''' group name and times.
    ''' </summary>
    Private Sub chk_AllShift_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same select-all pattern on the employee-group grid.
    ''' </summary>
    Private Sub chk_AllEmpGrp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllEmpGrp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same select-all pattern on the pay-group grid, the last of the six "All"
    ''' checkboxes.
    ''' </summary>
    Private Sub chk_AllPayGrp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllPayGrp.Checked = True Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds both option lists from scratch with Clear, then loads the device master into
    ''' Dt_Device.
    ''' </summary>
    Private Sub Fill_comboBox()
        Try
            '***********Report For*******'
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.Items.Add("Year Wise")
            ' Index 1 selects "Month Wise" as the default report period.
            ddl_FilterBy.SelectedIndex = 1

            '***********Group by*************************'
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ' Index 0 selects "Without Grouping" as the default.
            ddl_GroupBy.SelectedIndex = 0

            ' The inner Try means a failed device load is reported without undoing the combos
            ' already filled above.
            Try
                Using objMstData As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEVICE", strDbType, 1)
                    ' The named-table indexer returns Nothing if the result has no "Master_info"
                    ' table, and Dt_Device would then be Nothing.
                    Dt_Device = objMstData.GetMaster(0, strDbType).Tables("Master_info")
                End Using
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The call type and header name are stored before InitializeComponent, so they are set before
    ''' any control exists. The database type defaults to "SQL" and is passed to every GetMaster
    ''' call later.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        ' This call is required by the designer.
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Works like the first constructor but also stores iCaller in Caller.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        ' This call is required by the designer.
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Loads each master list in its own Try block, so a failure in one list shows an error and the
    ''' remaining lists still load. Each grid is bound to its table, given a chk checkbox column and
    ''' display columns, and its table is copied to a Dt_Search* field.
    ''' </summary>
    Private Sub Fill_Allgrid()
        Try
            ' Set first so that checkbox changes raised while grids are rebound do not run the
            ' select-all handlers.
            blnLoad = True
            Using objmstdata As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                dt_company = objmstdata.GetMaster(0, strDbType).Tables("Master_info")

            End Using
            ' Clearing the data source before reassigning it makes the grid rebind from scratch
            ' rather than keep columns from an earlier binding.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = dt_company

            ' The chk column is added after binding, and it is the column the "All" handlers write
            ' 1 or 0 into.
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            ' The id column has width 0, so it stays in the grid for lookups without taking
            ' visible space.
            dgv_Company.CreateTextBox("id", "Id", 0, True, False)

            dgv_Company.MultiSelect = False
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' DataTable.Copy copies both schema and rows, so later edits to dt_company do not
            ' change Dt_SearchCompany.
            Dt_SearchCompany = dt_company.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        'Fill Branch

        Try
            Using objmstdata As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                dt_Branch = objmstdata.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            Dim dt_drnew As DataRow
            ' An "All" row with id 0 is appended to the fetched branches before sorting, so it
            ' takes part in the ordering by id.
            dt_drnew = dt_Branch.NewRow()
            dt_drnew.Item("id") = 0
            dt_drnew.Item("name") = "All"
            dt_Branch.Rows.Add(dt_drnew)

            SortTable(dt_Branch, "id")

            ' The selection is cleared before the items are removed and the source table is
            ' swapped.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaTabella
            ' New String(1) makes a two-element array because the VB bound is the upper index,
            ' here holding the "name" and "id" column names.
            ddl_Branch.SourceDataString = New String(1) {"name", "id"}
            ddl_Branch.SourceDataTable = dt_Branch

            ' This is always True here, because the "All" row was just added, so the first row in
            ' sorted order becomes selected.
            If dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try

            Using objmstdata As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                dt_department = objmstdata.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            'dt_department
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = dt_department
            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            dgv_Department.CreateTextBox("id", "Id", 0, True, False)
            dgv_Department.MultiSelect = False
            dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dt_SearchDepartment = dt_department.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try

            Using objmstdata As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_designation = objmstdata.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Designation.DataSource = Nothing
            dgv_Designation.DataSource = Dt_designation
            dgv_Designation.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Designation.CreateTextBox("name", "Designation", 100, True, True)
            dgv_Designation.CreateTextBox("id", "Id", 0, True, False)

            dgv_Designation.MultiSelect = False
            dgv_Designation.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dt_SearchDesignation = Dt_designation.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try

            Using objmstdata As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = objmstdata.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Grade.DataSource = Nothing
            dgv_Grade.DataSource = Dt_Grade
            dgv_Grade.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Grade.CreateTextBox("name", "Grade", 100, True, True)
            dgv_Grade.CreateTextBox("id", "id", 0, True, False)


            dgv_Grade.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Grade.AllowUserToAddRows = False
            dgv_Grade.MultiSelect = False
            dgv_Grade.AllowUserToResizeRows = False
            dgv_Grade.ColumnHeadersHeight = 24
            Dt_SearchGrade = Dt_Grade.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' Resetting the field to a new empty table before the query means a failed load leaves
            ' an empty table rather than data from an earlier call.
            Dt_shiftgrp = New DataTable
            Using objmstdata As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_shiftgrp = objmstdata.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_ShiftGrp.DataSource = Nothing
            dgv_ShiftGrp.DataSource = Dt_shiftgrp
            dgv_ShiftGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_ShiftGrp.CreateTextBox("name", "Shift Group", 100, True, True)
            dgv_ShiftGrp.CreateTextBox("id", "id", 0, True, False)
            dgv_ShiftGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_ShiftGrp.AllowUserToAddRows = False
            dgv_ShiftGrp.MultiSelect = False
            dgv_ShiftGrp.AllowUserToResizeRows = False
            dgv_ShiftGrp.ColumnHeadersHeight = 24
            Dt_SearchShiftGroup = Dt_shiftgrp.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_shift = New DataTable
            Using objmstdata As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_shift = objmstdata.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_shift
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows name, start, end and group, and keeps id and grp_id as
            ' zero-width columns. The group column fills the remaining width.
            dgv_Shift.CreateTextBox("shift_name", "Shift Name", 100, True, True)
            dgv_Shift.CreateTextBox("shift_start", "In Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_end", "out Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_group", "Shift Group", 100, True, True)
            dgv_Shift.CreateTextBox("id", "id", 0, True, False)
            dgv_Shift.CreateTextBox("grp_id", "grp_id", 0, True, False)

            dgv_Shift.Columns("shift_group").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dgv_Shift.AllowUserToAddRows = False
            dgv_Shift.MultiSelect = False
            dgv_Shift.AllowUserToResizeRows = False
            dgv_Shift.ColumnHeadersHeight = 24
            ' The snapshot includes grp_id, so each copied shift row still carries its group id.
            Dt_SearchShiftMst = Dt_shift.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_EmpGrp = New DataTable
            Using objmstdata As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = objmstdata.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_EmpGrp.DataSource = Dt_EmpGrp
            dgv_EmpGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpGrp.CreateTextBox("name", "Emp Group", 100, True, True)
            dgv_EmpGrp.CreateTextBox("id", "id", 0, True, False)
            dgv_EmpGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_EmpGrp.AllowUserToAddRows = False
            dgv_EmpGrp.MultiSelect = False
            dgv_EmpGrp.AllowUserToResizeRows = False
            dgv_EmpGrp.ColumnHeadersHeight = 24
            Dt_SearchEmpGrp = Dt_EmpGrp.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_PayGrp = New DataTable
            Using objmstdata As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = objmstdata.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_PayGrp.DataSource = Dt_PayGrp
            dgv_PayGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_PayGrp.CreateTextBox("name", "Pay Group", 100, True, True)
            dgv_PayGrp.CreateTextBox("id", "id", 0, True, False)
            dgv_PayGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_PayGrp.AllowUserToAddRows = False
            dgv_PayGrp.MultiSelect = False
            dgv_PayGrp.AllowUserToResizeRows = False
            dgv_PayGrp.ColumnHeadersHeight = 24
            Dt_SearchPayGrp = Dt_PayGrp.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_EmpGroup = New DataTable
            ' The employee-category list is only stored in Dt_EmpGroup; this method binds no
            ' control to it.
            Using ObjMstData As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
                Dt_EmpGroup = ObjMstData.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
