' Loads a report-selection form: it themes the form, limits the From and Till date pickers to
' whole months, fills the master-data grids and branch combo, and then fills the employee list.
' Each master list is fetched through BCLCommonMaster, bound to its grid and kept in a Dt_Search
' copy, and these form-level tables are shared with the rest of the partial class. Fill_AllGrid
' must run before Fill_GridEmployee, because the employee filter reads Dt_Branch and the branch
' combo that it fills. The blnLoad flag stays True from the start of Load until grids are filled
' and header-checkbox handlers are wired.
Imports System.Text

Partial Public Class frm_ReportLeftJoin
    Inherits System.Windows.Forms.Form

#Region "Check Box Size"
#End Region

    Private Sub frm_ReportLeftJoin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Raised first and cleared only after every fill and handler hookup below, so the
            ' whole setup runs with the flag True.
            blnLoad = True
            Rectangle_1.BackColor = gBodyColorRepCaller
            '/Load theme
            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = System.Drawing.Color.Black

            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            Using objBCLDevice As New BCLWorkforce.BCLDevice(G_ConString, Me.Caller, strDbType)
                ' The same call gives both ends of the date range; only the "MIN" or "MAX"
                ' argument differs.
                Min_Date = objBCLDevice.GetMax_MinDate(24, "MIN", strDbType)
                Max_Date = objBCLDevice.GetMax_MinDate(24, "MAX", strDbType)
                ' Both bounds are moved to the first of their month, so 17 Mar 2021 becomes 1 Mar
                ' 2021 before the maximum is passed through Custom_Date.
                Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = Custom_Date(Max_Date, "M", "F")

                ' The Date is compared with a string literal through implicit conversion, so
                ' picker bounds are set only when the minimum is later than 1 Jan 1900; otherwise
                ' the pickers keep their designer limits.
                If Min_Date.Date > "01/01/1900" Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date
                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If
            End Using

            ' Grids and the branch combo must exist before Fill_GridEmployee, which reads
            ' Dt_Branch and ddl_Branch.Text.
            Call Fill_AllGrid()
            Call Fill_AllCombo()
            Call Fill_GridEmployee()

            ' For the EMP_STATUS call type the filter list is replaced by three fixed entries,
            ' "Period Wise" (index 1) is preselected and the left-join option is chosen.
            If strCallType.ToUpper = "EMP_STATUS" Then
                Me.ddl_FilterBy.Items.Clear()
                Me.ddl_FilterBy.Items.Add("Date Wise")
                Me.ddl_FilterBy.Items.Add("Period Wise")
                Me.ddl_FilterBy.Items.Add("Month Wise")
                Me.ddl_FilterBy.SelectedIndex = 1
                Me.ddl_FilterBy.Enabled = True
                Me.rbtn_Left.Checked = True
            End If

            AddHandler Me.Paint, AddressOf Me.BorderPaint
            ' Any resize forces a full repaint, so BorderPaint redraws the border at the new size.
            AddHandler Me.Resize, AddressOf Me.Invalidate

            ' The header checkbox must be created before its KeyUp and MouseClick handlers can be
            ' attached to it.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            blnLoad = False

            ' Setting False and then True makes the later assignment a real change even if the box
            ' was already checked, and the counters are reset in between; WinForms raises
            ' CheckedChanged only when the value actually changes.
            Me.chk_AllEmp.Checked = False
            ' Counts rows bound by Fill_GridEmployee; nothing is checked yet.
            Me.TotalCheckBoxes = dgv_EmpList.RowCount
            Me.TotalCheckedCheckBoxes = 0

            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each master list sits in its own Try, so a failed query is reported and the remaining lists
    ''' still load. The pattern is: fetch the "Master_info" table, bind it to a grid, define a
    ''' checkbox column plus visible and zero-width id columns, then copy the table into its
    ''' Dt_Search counterpart.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try

            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_Company = objBCL.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The DataSource is cleared first so rebinding starts from a fresh column set.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24
            ' Copy makes a separate table, so later changes to Dt_Company do not appear in
            ' Dt_SearchCompany.
            Dt_SearchCompany = Dt_Company.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                Dt_Branch = objBCL.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' A synthetic "All" row with id 0 is added to the fetched branches and the table is
            ' sorted by id, so it sorts ahead of any branch with a positive id.
            Dim rowFull As DataRow = Dt_Branch.NewRow()
            rowFull("id") = 0
            rowFull("name") = "All"
            Dt_Branch.Rows.Add(rowFull)
            SortTable(Dt_Branch, "id")
            ' The selection is reset and existing items are cleared before the combo is reloaded
            ' from Dt_Branch.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDB_DataTable
            With ddl_Branch
                .SourceDataString = New String() {"name", "id"}
                .SourceDataTable = Dt_Branch

            End With
            ' The added "All" row means this is at least 1, so index 0 (the lowest id after
            ' sorting) is selected.
            If Dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                Dt_Department = objBCL.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department
            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            dgv_Department.CreateTextBox("id", "id", 0, True, False)
            dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Department.AllowUserToAddRows = False
            dgv_Department.MultiSelect = False
            dgv_Department.AllowUserToResizeRows = False
            dgv_Department.ColumnHeadersHeight = 24
            dgv_Department.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchDepartment = Dt_Department.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = objBCL.GetMaster(0, strDbType).Tables("Master_info")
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
            dgv_Designation.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchDesignation = Dt_Designation.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' The grade, shift group and shift queries pass a literal 1 in the place where the
            ' other queries pass intGlobalUserID.
            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = objBCL.GetMaster(0, strDbType).Tables("Master_info")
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
            dgv_Grade.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchGrade = Dt_Grade.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try
            ' Starts as an empty table, so if GetMaster throws, the grid-binding lines are skipped
            ' and the field holds an empty table instead of an earlier result.
            Dt_ShiftGroup = New DataTable
            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = objBCL.GetMaster(0, strDbType).Tables("Master_info")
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
            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = objBCL.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows name, start, end and group, and keeps id and grp_id at zero
            ' width; the group column absorbs the spare width.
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
            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = objBCL.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Unlike the grids above, this binding does not clear DataSource first.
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
            Dt_PayGrp = New DataTable()

            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = objBCL.GetMaster(0, strDbType).Tables("Master_info")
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
            ' The category list is only fetched into Dt_EmpGroup here; no grid is bound to it in
            ' this method.
            Dt_EmpGroup = New DataTable
            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
                Dt_EmpGroup = objBCL.GetMaster(0, strDbType).Tables("Master_info")
            End Using


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub
    ''' <summary>
    ''' Rebuilds the employee grid. REP_EMP_LIST is fetched, filtered to branches listed in
    ''' Dt_Branch, copied into a new table, bound with a fixed column layout, and the checkbox
    ''' counters are reset.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            ' Single quotes in the combo text are doubled so the Select filter string stays valid,
            ' e.g. a name St. John's becomes name='St. John''s'.
            Dim drBranchid As DataRow() = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If drBranchid.Length > 0 Then
                intBranchID = drBranchid(0)("id")
            Else
                ' Zero is used when no branch name matches the combo text.
                intBranchID = 0
            End If
            Using objBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = objBCL.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            strBranchID = New StringBuilder

            With Me
                ' Builds a comma-terminated list of branch ids from every row of Dt_Branch,
                ' appending only ids that compare unequal to Nothing, for example "3,5,".
                For intRow = 0 To Dt_Branch.Rows.Count - 1
                    .intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow).Item("id").ToString), 0, Dt_Branch.Rows(intRow).Item("id").ToString)
                    If .intRec <> Nothing Then
                        .strBranchID.Append(Dt_Branch.Rows(intRow).Item("id").ToString & ",")
                    End If
                Next
                ' An empty list is replaced with "0," so the IN clause below never becomes empty.
                If .strBranchID.Length = Nothing Then
                    .strBranchID.Append(0 & ",")
                End If
            End With
            ' Mid drops the trailing comma, turning "3,5," into the filter "branch_id in (3,5) ".
            ' The filter uses every listed branch, not just the intBranchID found above.
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' ToTable copies only the filtered rows, so the bound table no longer holds rows
            ' outside those branches.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable
            dgv_EmpList.DataSource = Nothing
            ' Moving "chk" to ordinal 0 puts the checkbox first; this assumes REP_EMP_LIST returns
            ' a chk column, and if it does not, the exception goes to the Catch below.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            ' Date columns such as Birth Date and Joining Date are displayed as day/month/year.
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' Width 0 keeps these key and raw date columns in the grid for lookups without showing
            ' them.
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)
            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)
            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Freezing the checkbox column keeps it visible while the wide grid is scrolled
            ' horizontally.
            dgv_EmpList.Columns("chk").Frozen = True
            ' The search copy is taken after branch filtering, so it contains only the employees
            ' shown in the grid.
            Dt_SearchEmpList = Dt_EmpList.Copy
            ' The checkbox counters are reset to match the newly bound rows, with none checked.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
