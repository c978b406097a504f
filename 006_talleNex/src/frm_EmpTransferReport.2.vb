' Sets up the filter screen of an employee transfer report. On load it themes the window, limits
' both date pickers to a month range read through BCLDevice, then fills one checkbox grid per
' master list, a branch combo, and fixed status, filter and grouping combos. Each master list is
' read through BCLCommonMaster under a query key from its "Master_info" table, bound to its grid,
' and copied into a matching Dt_Search table. The constructors store the caller type, header text
' and database type, which Load then reads. The blnLoad flag stays true until the grids, combos
' and header checkbox exist.
Imports BCLWorkforce
Imports CustomGridView.CustomDataGridView
Imports CustomCombobox
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Partial Public Class frm_EmpTransferReport
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"

    ''' <summary>
    ''' Each master DataTable is replaced wholesale by its fetch in Fill_AllGrid, so the New
    ''' instance here only matters when that fetch fails.
    ''' </summary>
    Dim Dt_Company As New DataTable
    Dim Dt_Branch As New DataTable
    Dim Dt_Bank As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_AlwMst As New DataTable
    Dim Dt_CompImage As New DataTable
    Dim Dt_PrintOption As New DataTable
    ''' <summary>
    ''' The Dt_Search tables are filled with DataTable.Copy after binding, so they hold their own
    ''' rows and later edits to the bound table do not reach them.
    ''' </summary>
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SeacrhAlwMst As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim strBuildEmp As New System.Text.StringBuilder
    Dim strBranchID As New System.Text.StringBuilder
    Dim strDeptID As New System.Text.StringBuilder
    Dim strDesigId As New System.Text.StringBuilder
    Dim strGradId As New System.Text.StringBuilder
    Dim strShiftGrpID As New System.Text.StringBuilder
    Dim strShiftID As New System.Text.StringBuilder
    Dim strCompID As New System.Text.StringBuilder
    Dim strEmpGroupID As New System.Text.StringBuilder
    Dim strEmpGrpID As New System.Text.StringBuilder
    Dim strPayGrpID As New System.Text.StringBuilder
    ''' <summary>
    ''' Load sets TotalCheckBoxes to the employee grid's row count and resets TotalCheckedCheckBoxes
    ''' to 0.
    ''' </summary>
    Public TotalCheckBoxes As Integer = 0
    Public TotalCheckedCheckBoxes As Integer = 0
    Public IsHeaderCheckBoxClicked As Boolean = False
    Dim Dt_EmpGrp As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable
    Dim Dt_PayGrp As New DataTable
    Dim Dt_SearchPayGrp As New DataTable
    Dim Dt_TemplateData As New DataTable
    ''' <summary>
    ''' True from construction and set again at the start of Load; Load clears it just before it
    ''' toggles chk_AllEmp, so that toggle runs outside the loading state.
    ''' </summary>
    Dim blnLoad As Boolean = True

#End Region

#Region "FORM LOAD"
    ''' <summary>
    ''' The fields are assigned before InitializeComponent, and _strDbType defaults to "SQL". Caller
    ''' is not set by this overload, so it keeps whatever value it already has.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")

        Me.strCallType = strCall
        Me.strHeaderName = strHeaderNm
        Me.strDbType = _strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Also stores iCaller in Caller, which Load passes both to the BCLDevice constructor and to
    ''' each GetMax_MinDate call.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")

        Me.strCallType = strCall
        Me.strHeaderName = strHeaderNm
        Me.Caller = iCaller
        Me.strDbType = _strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' The order matters: grids are filled before the employee grid, combos after, and the header
    ''' checkbox is created before its handlers are attached. Any exception skips the remaining
    ''' steps and is shown through ShowErrorMessage.
    ''' </summary>
    Private Sub frm_EmpTransferReport_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            blnLoad = True
            RectangleShape1.BackColor = gBodyColorRepCaller
            RectangleShape4.BackColor = gBodyColorRepCaller
            RectangleShape5.BackColor = gBodyColorRepCaller
            Call Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black
            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Using oDevDB As New BCLDevice(G_ConString, Caller, strDbType)
                Min_Date = oDevDB.GetMax_MinDate(Caller, "MIN", strDbType)
                Max_Date = oDevDB.GetMax_MinDate(Caller, "MAX", strDbType)
                ' Both bounds are moved to the first day of their month, for example a minimum of
                ' 17 March becomes 1 March. The maximum is then passed through Custom_Date with
                ' "M" and "F" before it is used as the upper limit.
                Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = Custom_Date(Max_Date, "M", "F")
                ' The Date is compared with the string "01/01/1900" through implicit conversion.
                ' When the minimum is not later than that, both pickers keep their default limits.
                If Min_Date.Date > "01/01/1900" Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date
                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If
            End Using
            Call Fill_AllGrid()
            Call Fill_GridEmployee()
            Call Fill_AllCombo()
            ' The radio button is checked only after all grids and combos are filled.
            rbtn_EmpCompany.Checked = True
            AddHandler Me.Paint, AddressOf BorderPaint
            ' A resize invalidates the form, so BorderPaint redraws the border at the new size.
            AddHandler Me.Resize, AddressOf Invalidate
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnLoad = False
            ' Setting False and then True forces a change to True, so any CheckedChanged handler
            ' runs even if the box was already checked.
            chk_AllEmp.Checked = False
            ' RowCount is read after Fill_GridEmployee has filled the employee grid.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads fixed item sets, so the only failures expected here come from the combo controls
    ''' themselves.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try
            ' arr(2) declares indexes 0 to 2, so it holds the three status items.
            Dim arr(2) As MTGCComboBoxItem
            arr(0) = New MTGCComboBoxItem("Working", "", "", "")
            arr(1) = New MTGCComboBoxItem("Left", "", "", "")
            arr(2) = New MTGCComboBoxItem("All", "", "", "")
            ' The selection is cleared before Items.Clear, so no stale index points past the new
            ' list.
            ddl_Status.SelectedIndex = -1
            ddl_Status.Items.Clear()
            ddl_Status.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Status.Items.AddRange(arr)
            ' Three items were just added, so this always selects index 0, "Working".
            If ddl_Status.Items.Count > 0 Then
                ddl_Status.SelectedIndex = 0
            End If
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.SelectedIndex = 0
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ' Grouping starts at "Group by Location", the first of the four options.
            ddl_GroupBy.SelectedIndex = 0
            ddl_Status.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each master list has its own Try block, so a failing query shows its error and the lists
    ''' after it still load.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            Using oComp As New BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_Company = oComp.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The old binding is dropped before the new table is attached.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            ' Every grid gets a "chk" checkbox column of width 30, then its text columns. The "id"
            ' column is created with width 0.
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24
            Dt_SearchCompany = Dt_Company.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            ''''''''''  All Combobox
            Using oBranch As New BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                ' An "All" row with id 0 is appended to the fetched branches, and the table is
                ' passed to SortTable with the "id" column before it is bound to the combo.
                Dt_Branch = oBranch.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            Dim DR As DataRow
            DR = Dt_Branch.NewRow
            DR("id") = 0
            DR("name") = "All"
            Dt_Branch.Rows.Add(DR)
            SortTable(Dt_Branch, "id")
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DatiInTabella
            ddl_Branch.SourceDataString = {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch
            ' The "All" row was just added, so the count is at least 1 and index 0 is selected.
            If Dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Using oDep As New BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                Dt_Department = oDep.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department
            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            dgv_Department.CreateTextBox("id", "id", 0, True, False)
            dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Unlike the company grid, this grid and the ones after it set AllowUserToAddRows to
            ' False.
            dgv_Department.AllowUserToAddRows = False
            dgv_Department.MultiSelect = False
            dgv_Department.AllowUserToResizeRows = False
            dgv_Department.ColumnHeadersHeight = 24
            Dt_SearchDepartment = Dt_Department.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Using oDesig As New BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = oDesig.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Designation.DataSource = Nothing
            dgv_Designation.DataSource = Dt_Designation
            dgv_Designation.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Designation.CreateTextBox("name", "Designation", 100, True, True)
            dgv_Designation.CreateTextBox("id", "id", 0, True, False)
            dgv_Designation.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Designation.AllowUserToAddRows = False
            dgv_Designation.MultiSelect = False
            dgv_Designation.AllowUserToResizeRows = False
            dgv_Designation.ColumnHeadersHeight = 24
            Dt_SearchDesignation = Dt_Designation.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            ' Grade, shift group and shift pass 1 as the last constructor argument, where the
            ' other lists pass intGlobalUserID.
            Using oGrade As New BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = oGrade.GetMaster(0, strDbType).Tables("Master_info")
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
            ' The field is reset first, so if the fetch throws it holds an empty table rather than
            ' an earlier result.
            Dt_ShiftGroup = New DataTable
            Using oShftGrp As New BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = oShftGrp.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_ShiftGroup.DataSource = Nothing
            dgv_ShiftGroup.DataSource = Dt_ShiftGroup
            dgv_ShiftGroup.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_ShiftGroup.CreateTextBox("name", "Shift Group", 100, True, True)
            dgv_ShiftGroup.CreateTextBox("id", "id", 0, True, False)
            dgv_ShiftGroup.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_ShiftGroup.AllowUserToAddRows = False
            dgv_ShiftGroup.MultiSelect = False
            dgv_ShiftGroup.AllowUserToResizeRows = False
            dgv_ShiftGroup.ColumnHeadersHeight = 24
            Dt_SearchShiftGroup = Dt_ShiftGroup.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Dt_ShiftMst = New DataTable
            Using oShf As New BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = oShf.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows the start time, end time and group name as well as the name,
            ' and adds "grp_id" next to "id", both with width 0.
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
            Dt_SearchShiftMst = Dt_ShiftMst.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Dt_EmpGrp = New DataTable
            Using oEmpGrp As New BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = oEmpGrp.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' This grid and the pay group grid are bound without first setting DataSource to
            ' Nothing.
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
            Using oPayGrp As New BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = oPayGrp.GetMaster(0, strDbType).Tables("Master_info")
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
            ' Read under the "EMPCATEGORY_COMBO" key into Dt_EmpGroup, which is kept in the field
            ' and not bound to any control here.
            Dt_EmpGroup = New DataTable
            Using oEmpGrp As New BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
                Dt_EmpGroup = oEmpGrp.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
