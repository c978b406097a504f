' Loads the master lists for a daily report screen and binds each one to a checkbox grid or a
' combo box. Fill_AllGrid fills form-level DataTables for company, branch, department,
' designation, grade, shift group, shift, employee group, pay group and employee category, and
' keeps a separate Dt_Search copy of most of them. Fill_GridEmployee reads Dt_Branch, so it must
' run after Fill_AllGrid has loaded the branches. It then filters the employee list by those
' branch ids. The print-option checkbox expands or collapses its parent panel, and getMacAddress
' reads the first network adapter's hardware address.
Imports System
Imports System.Text
Imports System.Drawing.Printing
Imports DG = System.Data.OleDb
Imports talleNex.Data
Imports System.Data.SqlClient
Imports NotificationWindow.PopupNotifier
Imports Microsoft.Office.Interop
Imports Microsoft.Win32.Registry
Imports System.Management.ManagementObject
Imports System.Net.NetworkInformation.NetworkInterface
Imports System.Management
Imports BCLWorkforce

Partial Public Class frm_ReportCaller_Daily
    Inherits System.Windows.Forms.Form

    Private Sub Fill_AllGrid()
        'Company
        Try
            ' Each master list comes from the same BCLCommonMaster call with a different command
            ' name, and the "Master_info" table of the returned set is kept. The Using block
            ' disposes the object before the grid is bound, so the table has to be pulled out
            ' inside it.
            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_Company = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Setting DataSource to Nothing before rebinding makes the grid reset its binding on
            ' repeat calls, not keep columns from an earlier table.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company

            ' The "chk" column is 30 wide and comes first, and id is added with zero width after
            ' the visible name column. Later code can read the checked rows back through their id.
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            '---------------Grid Properties Start----------------
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24
            '---------------Grid Properties End ----------------

            Dt_SearchCompany = Dt_Company.Copy

        Catch ex As Exception
            ' Each master list has its own Try block. A failed load shows the error and the method
            ' goes on to the next list, so one bad query leaves only its own grid empty.
            Call ShowErrorMessage(ex)
        End Try

        ' Branches go into a combo box, not a grid, with an extra "All" entry added on the client
        ' side.
        Try
            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                Dt_Branch = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using


            Dim dr As DataRow
            ' The synthetic "All" row uses id 0. Fill_GridEmployee relies on that value, because
            ' it skips id 0 when it builds its branch filter.
            dr = Dt_Branch.NewRow()
            dr("id") = 0
            dr("name") = "All"
            Dt_Branch.Rows.Add(dr)
            ' The table is passed to SortTable on id before binding, so the combo's item order
            ' follows that sort.
            SortTable(Dt_Branch, "id")

            ' The selection and old items are cleared before the combo switches to data-source
            ' loading, so repeat calls don't keep stale entries.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            With ddl_Branch
                .LoadingType = CustomComboBox.CaricamentoCombo.DataSource
                ' The two-element array names the name and id columns of Dt_Branch for the combo
                ' to use.
                .SourceDataString = New String(1) {"name", "id"}
                .SourceDataTable = Dt_Branch
                ' Dt_Branch always holds at least the "All" row added above, so index 0 is
                ' selected after every load.
                If Dt_Branch.Rows.Count > 0 Then .SelectedIndex = 0
            End With

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        'department
        Try
            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                Dt_Department = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department

            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            dgv_Department.CreateTextBox("id", "id", 0, True, False)
            '---------------Grid Properties Start----------------
            dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' This grid and the ones after it turn off the new-row line, so the only rows are the
            ' loaded master records.
            dgv_Department.AllowUserToAddRows = False
            dgv_Department.MultiSelect = False
            dgv_Department.AllowUserToResizeRows = False
            dgv_Department.ColumnHeadersHeight = 24
            '---------------Grid Properties End ----------------

            Dt_SearchDepartment = Dt_Department.Copy

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        'Designation
        Try
            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Designation.DataSource = Nothing
            dgv_Designation.DataSource = Dt_Designation

            dgv_Designation.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Designation.CreateTextBox("name", "Designation", 100, True, True)
            dgv_Designation.CreateTextBox("id", "id", 0, True, False)
            '---------------Grid Properties Start----------------
            dgv_Designation.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Designation.AllowUserToAddRows = False
            dgv_Designation.MultiSelect = False
            dgv_Designation.AllowUserToResizeRows = False
            dgv_Designation.ColumnHeadersHeight = 24
            '---------------Grid Properties End ----------------

            Dt_SearchDesignation = Dt_Designation.Copy

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        'Grade
        Try
            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_Grade.DataSource = Nothing
            dgv_Grade.DataSource = Dt_Grade

            dgv_Grade.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Grade.CreateTextBox("name", "Grade", 100, True, True)
            dgv_Grade.CreateTextBox("id", "id", 0, True, False)
            '---------------Grid Properties Start----------------
            dgv_Grade.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Grade.AllowUserToAddRows = False
            dgv_Grade.MultiSelect = False
            dgv_Grade.AllowUserToResizeRows = False
            dgv_Grade.ColumnHeadersHeight = 24
            '---------------Grid Properties End ----------------

            Dt_SearchGrade = Dt_Grade.Copy

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        'ShiftGroup
        Try
            ' The field is reset to an empty table first. If GetMaster throws, the field then
            ' holds an empty table, not the one from an earlier load.
            Dt_ShiftGroup = New DataTable
            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_ShiftGroup.DataSource = Nothing
            dgv_ShiftGroup.DataSource = Dt_ShiftGroup

            dgv_ShiftGroup.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_ShiftGroup.CreateTextBox("name", "Shift Group", 100, True, True)
            dgv_ShiftGroup.CreateTextBox("id", "id", 0, True, False)

            '---------------Grid Properties Start----------------
            dgv_ShiftGroup.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_ShiftGroup.AllowUserToAddRows = False
            dgv_ShiftGroup.MultiSelect = False
            dgv_ShiftGroup.AllowUserToResizeRows = False
            dgv_ShiftGroup.ColumnHeadersHeight = 24
            '---------------Grid Properties End ----------------

            Dt_SearchShiftGroup = Dt_ShiftGroup.Copy
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        'Shift
        Try
            Dt_ShiftMst = New DataTable
            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst

            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows name, in-time, out-time and group columns. Its id and grp_id
            ' are both kept at zero width, so a checked shift can be tied back to its group.
            dgv_Shift.CreateTextBox("shift_name", "Shift Name", 100, True, True)
            dgv_Shift.CreateTextBox("shift_start", "In Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_end", "out Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_group", "Shift Group", 100, True, True)
            dgv_Shift.CreateTextBox("id", "id", 0, True, False)
            dgv_Shift.CreateTextBox("grp_id", "grp_id", 0, True, False)
            '---------------Grid Properties Start----------------
            dgv_Shift.Columns("shift_group").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Shift.AllowUserToAddRows = False
            dgv_Shift.MultiSelect = False
            dgv_Shift.AllowUserToResizeRows = False
            dgv_Shift.ColumnHeadersHeight = 24
            '---------------Grid Properties End ----------------

            Dt_SearchShiftMst = Dt_ShiftMst.Copy
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        'Employee Group
        Try
            Dt_EmpGrp = New DataTable
            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' The employee-group and pay-group grids are bound straight to the new table, without
            ' clearing DataSource first.
            dgv_EmpGrp.DataSource = Dt_EmpGrp
            dgv_EmpGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpGrp.CreateTextBox("name", "Emp Group", 100, True, True)
            dgv_EmpGrp.CreateTextBox("id", "id", 0, True, False)
            '---------------Grid Properties Start----------------
            dgv_EmpGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_EmpGrp.AllowUserToAddRows = False
            dgv_EmpGrp.MultiSelect = False
            dgv_EmpGrp.AllowUserToResizeRows = False
            dgv_EmpGrp.ColumnHeadersHeight = 24
            '---------------Grid Properties End ----------------


            Dt_SearchEmpGrp = Dt_EmpGrp.Copy
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        'Pay group
        Try
            Dt_PayGrp = New DataTable
            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_PayGrp.DataSource = Dt_PayGrp
            dgv_PayGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_PayGrp.CreateTextBox("name", "Pay Group", 100, True, True)
            dgv_PayGrp.CreateTextBox("id", "id", 0, True, False)
            '---------------Grid Properties Start----------------
            dgv_PayGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_PayGrp.AllowUserToAddRows = False
            dgv_PayGrp.MultiSelect = False
            dgv_PayGrp.AllowUserToResizeRows = False
            dgv_PayGrp.ColumnHeadersHeight = 24
            '---------------Grid Properties End ----------------


            Dt_SearchPayGrp = Dt_PayGrp.Copy
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        'Employee Category Grid Fill 
        Try
            Dt_EmpGroup = New DataTable
            ' Only Dt_EmpGroup is loaded here. Dt_EmpGroupA is just reset to an empty table, and
            ' no grid is bound to either one in this method.
            Dt_EmpGroupA = New DataTable

            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
                Dt_EmpGroup = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub Fill_GridEmployee()
        'Employee List Grid Fill 
        Try
            Dim dr() As DataRow
            ' Single quotes in the branch name are doubled so that a name like O'Neil stays a
            ' valid DataTable.Select literal. If no row matches, such as an empty combo text,
            ' intBranchID becomes 0.
            dr = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then intBranchID = dr(0).Item("id") Else intBranchID = 0

            Using Obj_Comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = Obj_Comm.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            strBranchID = New StringBuilder
            ' This loop builds a comma-separated list of every non-zero branch id in Dt_Branch.
            ' The list does not depend on which combo item is selected. For example, Dt_Branch ids
            ' 0, 3 and 7 give "3,7,". The last character is then cut off by Mid, so the filter
            ' reads "branch_id in (3,7)".
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                ' The id is turned into its string form and assigned to intRec. A row whose id
                ' reads as 0, the "All" row, is skipped on the next line.
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow).Item("id").ToString), 0, Dt_Branch.Rows(intRow).Item("id").ToString)
                If intRec = 0 Then Continue For
                strBranchID.Append(Dt_Branch.Rows(intRow).Item("id").ToString & ",")
            Next
            ' If the list is empty, "0," is added so the IN clause still parses, as "branch_id in
            ' (0)". Mid then never gets a negative length.
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",")

            'Branch_id 
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' ToTable turns the filtered view into a new table. The grid, the column reordering
            ' and Dt_SearchEmpList then see only employees from the listed branches.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable

            ' The grid is unbound before "chk" is moved to ordinal 0 in the table, and then
            ' rebound. This way the checkbox column is placed first when the grid binds.
            dgv_EmpList.DataSource = Nothing
            'For Move chk Column to First Position
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            ' Visible date columns use a day-first format here. The left_date and join_date picker
            ' columns below are set up with month-first formats.
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"

            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            ' Employment Type gets a width of 120 but the same trailing False flag as the
            ' zero-width id columns, unlike the other visible text columns.
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)
            'Hided Fileds
            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)


            ' left_date and join_date are bound as date-picker columns with zero width, separate
            ' from the "Left Date" and "Joining Date" text columns above.
            dgv_EmpList.CreateDatePicker("left_date", "left_date", 0, True, False, "MM/dd/yyyy")
            dgv_EmpList.CreateDatePicker("join_date", "join_date", 0, True, False, "MM/dd/yyyy")
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)

            '---------------Grid Properties Start----------------
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            ' Freezing the checkbox column keeps it in view while the wide employee grid scrolls
            ' sideways.
            dgv_EmpList.Columns("chk").Frozen = True
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            '---------------Grid Properties End ----------------

            Dt_SearchEmpList = Dt_EmpList.Copy
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub Chk_PrintOptionComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_PrintOptionComp.CheckedChanged
        ' CheckedChanged can fire while the designer code sets Checked during start-up. Nothing is
        ' resized until the form has been created.
        If Me.Created = False Then Exit Sub
        ' The container holding the checkbox is resized, not the checkbox itself, so one handler
        ' can serve whatever panel is its parent.
        Dim p_con As Control = DirectCast(sender, Control).Parent
        Dim p_chk As CheckBox = DirectCast(sender, CheckBox)
        If p_chk.Checked Then
            ' With AutoSize on, the parent grows to show all the print-option controls it holds.
            p_con.AutoSize = True
            p_chk.Text = "Print Option (<<)"
        Else
            p_con.AutoSize = False
            ' The collapsed size is the checkbox size plus 1 pixel of height and 4 of width. Only
            ' the checkbox stays visible, and the arrow in its text shows which way it will
            ' toggle.
            p_con.Height = Chk_PrintOptionComp.Height + 1
            p_con.Width = Chk_PrintOptionComp.Width + 4
            p_chk.Text = "Print Option (>>)"
        End If
    End Sub

    ''' <summary>
    ''' No return type is declared, so under VB rules the function returns Object holding the string
    ''' built below.
    ''' </summary>
    Public Function getMacAddress()
        Dim strMacAdd As String
        ' GetAllNetworkInterfaces returns every adapter the machine reports, including loopback
        ' and ones that are down.
        Dim getnetworkID As System.Net.NetworkInformation.NetworkInterface() = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        ' Only the first adapter in the array is used. PhysicalAddress.ToString gives uppercase
        ' hex digits with no separators. If the array is empty, the index throws, and nothing here
        ' catches it.
        strMacAdd = getnetworkID(0).GetPhysicalAddress.ToString


        Return strMacAdd
    End Function

End Class
