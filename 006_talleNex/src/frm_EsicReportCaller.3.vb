' Fills the selection controls of an ESIC report form with master data, then loads the employee
' list those selections apply to. Fill_AllGrid runs one lookup per master (company, branch, bank,
' department, designation, grade, shift group, shift, employee group, pay group, employee
' category) through BCLCommonMaster. It binds each "Master_info" table to a grid or combo and
' keeps a copy in a matching Dt_Search* field. Fill_GridEmployee needs Dt_Branch from
' Fill_AllGrid, because its branch filter is built from those rows. It then replaces Dt_EmpList
' with the filtered result and resets the checkbox counters.
Imports BCLWorkforce
Imports CustomGridView
Imports CustomTextBox
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports System.Data.OleDb

Partial Public Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

#Region "User Defined Functions"

    ''' <summary>
    ''' Each lookup has its own Try block, so a failed query shows an error and the later masters
    ''' still load. The last lookup, the employee category one, has no Try, so its exceptions go to
    ''' the caller. For each grid, the "Master_info" table becomes the DataSource, a "chk" checkbox
    ''' column is added, and a zero-width "id" column keeps the key in the row without showing it.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            ' Passes the current user id, as most lookups here do. The grade, shift group and
            ' shift lookups below pass a fixed 1 instead.
            Using BCLMst As New BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_Company = BCLMst.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' Clearing DataSource before rebinding makes the grid drop the old table's columns, so
            ' calling this again binds fresh.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24
            ' A separate copy of the loaded rows, kept in the Dt_Search* field, so that filtering
            ' or reshaping the bound table does not change it.
            Dt_SearchCompany = Dt_Company.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            'getting Branch Data to Fill in Branch Name ComboBox
            Using BCLMst As New BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                Dt_Branch = BCLMst.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            Dim dr_location As DataRow

            ' Appends an "All" row with id 0. The sort by id puts it before every positive id, so
            ' index 0 below selects it.
            dr_location = Dt_Branch.NewRow()
            dr_location("id") = 0
            dr_location("name") = "All"
            Dt_Branch.Rows.Add(dr_location)
            SortTable(Dt_Branch, "id")

            ' The index is reset and Items cleared before the table is set, so the combo is
            ' rebuilt rather than added to.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            With ddl_Branch
                .LoadingType = CustomComboBox.CaricamentoCombo.Desktop
                ' The two-element array gives the display column ("name") first and the value
                ' column ("id") second for the custom combo.
                .SourceDataString = New String(1) {"name", "id"}
                .SourceDataTable = Dt_Branch
            End With
            ' Selects the first row only when there is one, which avoids setting an index on an
            ' empty combo.
            If Dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using BCLMst As New BCLCommonMaster(G_ConString, "SELECT_BANK", strDbType, intGlobalUserID)
                Dt_Bank = BCLMst.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            SortTable(Dt_Bank, "id")
            ddl_Bank.SelectedIndex = -1
            ddl_Bank.Items.Clear()

            With ddl_Bank
                .LoadingType = CustomComboBox.CaricamentoCombo.Desktop
                .SourceDataString = New String(1) {"name", "id"}
                .SourceDataTable = Dt_Bank
            End With
            ' The header bank combo is bound to the same Dt_Bank table as ddl_Bank, and both start
            ' on its first row.
            ddl_BankHeader.SelectedIndex = -1
            ddl_BankHeader.Items.Clear()

            With ddl_BankHeader
                .LoadingType = CustomComboBox.CaricamentoCombo.Desktop
                .SourceDataString = New String(1) {"name", "id"}
                .SourceDataTable = Dt_Bank
            End With
            If Dt_Bank.Rows.Count > 0 Then
                ddl_Bank.SelectedIndex = 0
                ddl_BankHeader.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            'getting Department Data to Fill in Department Grid
            Using BCLMst As New BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                Dt_Department = BCLMst.GetMaster(0, strDbType).Tables("Master_info")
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
            Dt_SearchDepartment = Dt_Department.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            'getting Designation Data to Fill in Designation Grid
            Using BCLMst As New BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = BCLMst.GetMaster(0, strDbType).Tables("Master_info")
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
            Dt_SearchDesignation = Dt_Designation.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            'getting Grade Data to Fill in Grade Grid
            Using BCLMst As New BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = BCLMst.GetMaster(0, strDbType).Tables("Master_info")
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
            Dt_SearchGrade = Dt_Grade.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' getting shift data
            Dt_ShiftGroup = New DataTable
            Using bcl_shift As New BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = bcl_shift.GetMaster(0, strDbType).Tables("Master_info")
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
            Dt_SearchShiftGroup = Dt_ShiftGroup.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_ShiftMst = New DataTable
            Using bcl_shift As New BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = bcl_shift.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows name, in and out times and group. Its "id" and "grp_id" columns
            ' have zero width, so they are kept in the row but not shown.
            dgv_Shift.CreateTextBox("shift_name", "Shift Name", 100, True, True)
            dgv_Shift.CreateTextBox("shift_start", "In Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_end", "Out Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_group", "Shift Group", 100, True, True)
            dgv_Shift.CreateTextBox("id", "id", 0, True, False)
            dgv_Shift.CreateTextBox("grp_id", "grp_id", 0, True, False)

            dgv_Shift.Columns("shift_group").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Shift.AllowUserToAddRows = False
            dgv_Shift.MultiSelect = False
            dgv_Shift.AllowUserToResizeRows = False
            dgv_Shift.ColumnHeadersHeight = 24
            Dt_SearchShiftMst = Dt_ShiftMst.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_EmpGrp = New DataTable
            Using bcl_EmpGrp As New BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = bcl_EmpGrp.GetMaster(0, strDbType).Tables("Master_info")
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
            Dt_SearchEmpGrp = Dt_EmpGrp.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_PayGrp = New DataTable
            Using bcl_PayGrp As New BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = bcl_PayGrp.GetMaster(0, strDbType).Tables("Master_info")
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
            Dt_SearchPayGrp = Dt_PayGrp.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        ' Dt_EmpGroup is loaded but not bound to any control here.
        Dt_EmpGroup = New DataTable
        Using BCLMst As New BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
            Dt_EmpGroup = BCLMst.GetMaster(0, strDbType).Tables("Master_info")
        End Using
    End Sub

    ''' <summary>
    ''' Loads the employee list, keeps only rows whose branch_id is in Dt_Branch, binds the grid and
    ''' resets the check counters. Needs Fill_AllGrid to have filled Dt_Branch first. Errors are
    ''' shown and leave the grid as it was.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            ' finding bracnch ID 
            Dim rows As DataRow()
            ' Single quotes in the combo text are doubled so the text is valid inside the quoted
            ' Select expression. For example, O'Neil becomes name='O''Neil'. If the text is not
            ' found, the id falls back to 0.
            rows = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If rows.Length > 0 Then
                intBranchID = rows(0)("id")
            Else
                intBranchID = 0
            End If

            Using BCLMst As New BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                ' Uses lookup mode 101 rather than the 0 used for the master tables.
                Dt_EmpList = BCLMst.GetMaster(101, strDbType).Tables("Master_info")
            End Using
            ' The id list comes from every branch row with a nonzero id, not from intBranchID. The
            ' "All" row is skipped this way.
            strBranchID = New StringBuilder
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow)("id").ToString), 0, Dt_Branch.Rows(intRow)("id").ToString)
                If intRec <> 0 Then
                    strBranchID.Append(Dt_Branch.Rows(intRow)("id").ToString & ",")
                End If
            Next
            ' With no nonzero branch, a lone 0 is used, so the filter stays valid as "branch_id in
            ' (0)" instead of an empty list.
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If
            ' Mid drops the trailing comma. For example, ids 1 and 3 give "1,3,", then Mid(…, 1,
            ' 3) gives "1,3", and the filter becomes "branch_id in (1,3) ".
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' ToTable copies only the rows that pass the filter. Dt_EmpList then holds the
            ' filtered rows only, and Dt_SearchEmpList below is copied from them.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable
            dgv_EmpList.DataSource = Nothing
            ' The "chk" column is moved to position 0 before binding, so the checkbox shows as the
            ' first grid column. The query result must contain a "chk" column, or this throws.
            Dt_EmpList.Columns.Item("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            ' Date columns in the grid are shown day first, for example 05/03/2024 for 5 March.
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' The id, date-helper and validity columns get width 0, so they stay in the row for
            ' later use but are not visible.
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

            ' Freezing the checkbox column keeps it visible while the wide employee columns are
            ' scrolled sideways.
            dgv_EmpList.Columns("chk").Frozen = True
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dt_SearchEmpList = Dt_EmpList.Copy()
            ' The total is set to the bound grid's row count, and the checked count restarts at
            ' zero for the new list.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region
End Class
