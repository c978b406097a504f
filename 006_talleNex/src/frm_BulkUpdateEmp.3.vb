' Loads the company, branch, department, designation, grade, shift group and shift masters into
' checkbox grids, keeps a copy of each table, and then fills the employee and employee-group
' grids. The constructors and Load set blnLoad to True while setup runs, so the select-all
' handlers do nothing until it is cleared. After loading, Load adds header checkboxes to the
' employee and grouping grids and primes their counters. Ticking or clearing a select-all box sets
' every row's chk cell in that grid and then calls Filter_EmployeeList once.
Imports System.Text

Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

#Region "VariableDeclaration"
    ''' <summary>
    ''' Each master table loaded in Fill_AllGrid is paired with a Dt_Search table made by Copy right
    ''' after loading, so the copy holds the rows as first fetched, separate from the table bound to
    ''' the grid.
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
    Dim dt_EmpDdlList As New DataTable
    Dim Dt_FillGroup As New DataTable
    Dim Dt_Nationality As New DataTable
    Dim Dt_Religion As New DataTable
    Dim Dt_FillCombo As New DataTable
    Dim Dt_ChkDates As New DataTable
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
    Dim Dt_BulkUpdateMaster As New DataTable
    Dim Dt_EmpListGrp As New DataTable
    Dim Dt_SearchEmpListGrp As New DataTable
    Dim Dt_SearchGrpEmployee As New DataTable
    Dim strBuildEmp As New StringBuilder
    Dim strBranchID As New StringBuilder
    Dim strDeptID As New StringBuilder
    Dim strDesigId As New StringBuilder
    Dim strGradId As New StringBuilder
    Dim strCompID As New StringBuilder
    Dim strShiftGrpID As New StringBuilder
    Dim strShiftID As New StringBuilder
    Dim strEmpGroupID As New StringBuilder
    ''' <summary>
    ''' Filled in Load with fixed option text, so each list holds its choices in the order added.
    ''' </summary>
    Dim arrGender As New ArrayList
    Dim arrEmploymentType As New ArrayList
    Dim arrOTApplicable As New ArrayList
    Dim arrMaritalStatus As New ArrayList
    Dim arrPhysicalStatus As New ArrayList
    ''' <summary>
    ''' Set in Load to the employee grid's row count and zero checked, just before the select-all
    ''' box is set to True.
    ''' </summary>
    Private TotalCheckBoxes As Integer = 0
    Private TotalCheckedCheckBoxes As Integer = 0
    Private IsHeaderCheckBoxClicked As Boolean = False

    ''' <summary>
    ''' The grouping counterparts of the employee counters above, primed in Load in the same way.
    ''' </summary>
    Private TotalCheckBoxes_Group As Integer = 0
    Private TotalCheckedCheckBoxes_Group As Integer = 0
    Private IsHeaderCheckBoxClicked_Group As Boolean = False

    Dim df As New MyProgress
#End Region

#Region "Default Form Events"
    ''' <summary>
    ''' Only builds the controls; unlike the other constructors it does not set blnLoad,
    ''' strCallType, strHeaderName or strDatabaseType, so Load sets blnLoad itself.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The values are stored before InitializeComponent, and blnLoad is True, so any change event
    ''' raised while the controls are built is ignored by handlers that test blnLoad. strDbtype
    ''' defaults to "SQL".
    ''' </summary>
    Public Sub New(ByVal strCall As String, _
                   ByVal strHeaderNm As String, _
                   Optional ByVal strDbtype As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The same as the constructor above, but it also records the caller number in Caller.
    ''' </summary>
    Public Sub New(ByVal strCall As String, _
                 ByVal strHeaderNm As String, _
                 ByVal iCaller As Integer, _
                 Optional ByVal strDbtype As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The order matters: the grids are filled while blnLoad is True, the flag is cleared, and only
    ''' then are the header checkboxes and counters set up.
    ''' </summary>
    Private Sub frm_EmpReportMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Apply_theme_BulkUpdate(Me, gHeadColor, gBodyColor, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            arrGender.Add("Male")
            arrGender.Add("Female")
            arrEmploymentType.Add("Permanent")
            arrEmploymentType.Add("Probation")
            arrOTApplicable.Add("Yes")
            arrOTApplicable.Add("No")
            arrMaritalStatus.Add("U-Unmarried")
            arrMaritalStatus.Add("M-Married")
            arrPhysicalStatus.Add("Good")
            arrPhysicalStatus.Add("Handicaped")
            arrPhysicalStatus.Add("Others")
            ' Set again here because the parameterless constructor never sets it.
            blnLoad = True
            Lbl_Header.Text = strHeaderName

            ddl_BulkGrpFld.Location = New Point(142, 9) 'Toggle Function

            ' The grids are filled before SelectedIndex is set to 1 (the second item), all while
            ' blnLoad suppresses the select-all handlers.
            Fill_AllGrid()
            ddl_EmpStatus.SelectedIndex = 1
            ddl_GroupField.Enabled = True
            ddl_GroupFieldDetail.Enabled = False
            dtp_FieldDate.Enabled = False

            ' Cleared here, so from this point handlers that test blnLoad, such as the select-all
            ' ones, do their work.
            blnLoad = False

            rbtn_General_Info_Click(sender, e)
            'Employee Grid Header checkBox
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnAllowChange = True
            ' Setting False and then True makes the True assignment a real change, so
            ' CheckedChanged is raised even if the box was already checked. The counters are set
            ' between the two assignments, and the box is then hidden.
            chk_AllEmp.Checked = False
            '------Total Checkboxes = Total Rows ---------------- 
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            'Employee Grid Header checkBox
            'Employee Grouping Header checkbox
            AddHeaderCheckBox_Group()
            AddHandler HeaderCheckBox_Group.KeyUp, AddressOf HeaderCheckBox_Group_KeyUp
            AddHandler HeaderCheckBox_Group.MouseClick, AddressOf HeaderCheckBox_Group_MouseClick
            ' The same False-then-True sequence for the grouping select-all box, with its own
            ' counters set in between.
            chk_AllEmployeeGroup.Checked = False
            '------Total Checkboxes = Total Rows ---------------- 
            TotalCheckBoxes_Group = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes_Group = 0
            chk_AllEmployeeGroup.Checked = True
            chk_AllEmployeeGroup.Visible = False
            'Employee Grouping Header checkbox
            blnAllowChange = False

            ' Paint draws the form border, and Resize invalidates the form so the border is
            ' redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint

            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Filling Grid From Existing Master to Form"
    ''' <summary>
    ''' Each master sits in its own Try, so if one fails its message box appears and the rest still
    ''' load. Each block takes table "Master_info" from GetMaster(0, ...), rebinds the grid, defines
    ''' a chk checkbox column, a visible name column and a zero-width id column, and copies the
    ''' table.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            Using Comp_Mst = New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDatabaseType, intGlobalUserID)
                Dt_Company = Comp_Mst.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' The old binding is cleared before the newly fetched table is bound.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            ' The id column has width 0, so it stays with each row without taking space, and
            ' checked rows can still be matched to their master id.
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            ' The name column fills the remaining width beside the 30-wide checkbox column.
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24
            ' Taken after binding, from the same table the grid shows.
            Dt_SearchCompany = Dt_Company.Copy
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            Using Branch_Mst = New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDatabaseType, intGlobalUserID)
                Dt_Branch = Branch_Mst.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' A row is created from the branch table's schema but is never added to the table, so
            ' the grid rows are unchanged.
            Dim dr As DataRow = Dt_Branch.NewRow
            dgv_Branch.DataSource = Nothing
            dgv_Branch.DataSource = Dt_Branch
            dgv_Branch.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Branch.CreateTextBox("name", "Branch/Location", 100, True, True)
            dgv_Branch.CreateTextBox("id", "id", 0, True, False)
            dgv_Branch.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Branch.MultiSelect = False
            dgv_Branch.AllowUserToResizeRows = False
            dgv_Branch.ColumnHeadersHeight = 24
            Dt_SearchBranch = Dt_Branch.Copy
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            Using Dept_Mst = New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDatabaseType, intGlobalUserID)
                Dt_Department = Dept_Mst.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department
            ' Same layout as the company grid, with the department name in a column called name.
            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            dgv_Department.CreateTextBox("id", "id", 0, True, False)
            dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Department.AllowUserToAddRows = False
            dgv_Department.MultiSelect = False
            dgv_Department.AllowUserToResizeRows = False
            dgv_Department.ColumnHeadersHeight = 24
            Dt_SearchDepartment = Dt_Department.Copy
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            Using Desig_Mst = New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDatabaseType, intGlobalUserID)
                Dt_Designation = Desig_Mst.GetMaster(0, strDatabaseType).Tables("Master_info")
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
            MsgBox(ex.Message)
        End Try
        Try
            ' Grade, shift group and shift pass 1 as the last constructor argument, where the
            ' blocks above pass intGlobalUserID.
            Using Grade_Mst = New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDatabaseType, 1)
                Dt_Grade = Grade_Mst.GetMaster(0, strDatabaseType).Tables("Master_info")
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
            MsgBox(ex.Message)
        End Try
        Try
            Dt_ShiftGroup = New DataTable
            Using Shift_Grp_Mst = New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDatabaseType, 1)
                Dt_ShiftGroup = Shift_Grp_Mst.GetMaster(0, strDatabaseType).Tables("Master_info")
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
            MsgBox(ex.Message)
        End Try
        Try
            Dt_ShiftMst = New DataTable
            ' Fetched the same way as the other masters, under the command name SELECT_SHIFT.
            Using Shift_Mst = New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDatabaseType, 1)
                Dt_ShiftMst = Shift_Mst.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows four columns (name, in time, out time, group), and the group
            ' column takes the spare width. grp_id is kept hidden beside id, which links each
            ' shift to its group.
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
            MsgBox(ex.Message)
        End Try
        Try
            Dt_EmpGroup = New DataTable
            ' The employee category data is only stored in Dt_EmpGroup and is not bound to a grid
            ' here. A failure goes to ShowErrorMessage instead of a plain message box.
            Using EmpGrpMst = New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDatabaseType, intGlobalUserID)
                Dt_EmpGroup = EmpGrpMst.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        ' Both employee grids are filled last and outside any Try here, so an error in them
        ' reaches the Catch in Load, and Load skips the header checkbox setup.
        FillGridEmp("UPDATE_BULK_EMP")
        FillGridEmpGrp("BULK_UPDATE_EMP_LIST")
    End Sub
#End Region

#Region "Exit Button Code"
    ''' <summary>
    ''' Any exception from either call is shown in a message box.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' Close removes the form, but the handler keeps running, so the home
            ' screen is still shown after it.
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Check Box Call In All Grid Data"
    ''' <summary>
    ''' Ignored while blnLoad is True. Otherwise it writes 1 or 0 into every row's chk cell and then
    ''' filters once, not once per row. For example, with three companies, checking the box sets all
    ''' three cells to 1 and then calls Filter_EmployeeList a single time.
    ''' </summary>
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllComp.Checked = True Then
                ' Rows.Count includes the new-row placeholder when AllowUserToAddRows is on, and
                ' the company grid does not turn it off here, so that row's cell is set as well.
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' Runs for both the checked and unchecked paths, so the employee list always follows
            ' the new selection.
            Filter_EmployeeList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the company handler but on the branch grid, writing 1 or 0 into each chk cell and
    ''' then filtering the employee list once.
    ''' </summary>
    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllBranch.Checked = True Then
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

End Class
