' Loads the lookup lists for a report-scheduling form from the database through BCLCommonMaster
' and binds each one to a grid or combo box. The lists are company, branch, department,
' designation, grade, shift group, shift, reports and approvers. Fill_AllGrid stores each result
' in a form-level DataTable and keeps a separate copy in a matching Dt_Search* field. It then
' builds the report grid, whose Daily, Weekly, Monthly and Yearly checkbox columns
' Disable_Cell_ModuleWise locks per row using Dt_ReportMaster. Because of this, Dt_ReportMaster
' and dgv_Report must both be filled before Disable_Cell_ModuleWise runs. LoadMaxID is separate
' and returns the highest id for the "REPORTGROUPTRA" master.
Imports System.Data.OleDb
Imports CustomGridView
Partial Public Class frmReportScheduler
    Inherits System.Windows.Forms.Form

#Region "Var Declaration"

#End Region

    ''' <summary>
    ''' Each lookup sits in its own Try block, so a failed query or binding shows its error and the
    ''' remaining lists still load. Dt_ReportMaster is filled in the report block before
    ''' Disable_Cell_ModuleWise is called there, which is the order that method needs.
    ''' </summary>
    Private Sub Fill_AllGrid()

        Try
            ' The command string passed to the constructor selects which list GetMaster returns,
            ' and every lookup reads it from the "Master_info" table of the returned DataSet.
            Using oclsCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDatabaseType, intGlobalUserID)
                Dt_Company = oclsCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' Clearing DataSource before assigning the new table drops the earlier binding, so a
            ' repeated call binds the freshly loaded table instead of the old one.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24

            ' Copy duplicates both rows and schema, so later edits to the bound Dt_Company, such
            ' as ticking its checkboxes, do not change Dt_SearchCompany.
            Dt_SearchCompany = Dt_Company.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using oclsCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDatabaseType, intGlobalUserID)
                Dt_Branch = oclsCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            Dim dr As DataRow
            dr = Dt_Branch.NewRow
            ' The added "All" row carries id 0 and is appended before the sort, so it is ordered
            ' by id together with the real branches.
            dr("id") = 0
            dr("name") = "All"
            Dt_Branch.Rows.Add(dr)
            SortTable(Dt_Branch, "id")

            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DatoPassatoManualmente
            ddl_Branch.SourceDataString = {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch
            ' The "All" row was just added, so the count is at least 1 here and index 0 is always
            ' selected.
            If Dt_Branch.Rows.Count > 0 Then ddl_Branch.SelectedIndex = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using oclsCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDatabaseType, intGlobalUserID)
                Dt_Department = oclsCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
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
            Using oclsCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDatabaseType, intGlobalUserID)
                Dt_Designation = oclsCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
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
            ' Unlike the company, branch, department and designation lookups, this one and the
            ' ones after it pass 1 as the last constructor argument instead of intGlobalUserID.
            Using oclsCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDatabaseType, 1)
                Dt_Grade = oclsCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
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
            ' Setting a new empty table first means that, if GetMaster throws, Dt_ShiftGroup is an
            ' empty table rather than the list from an earlier call.
            Dt_ShiftGroup = New DataTable
            Using oclsCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDatabaseType, 1)
                Dt_ShiftGroup = oclsCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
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
            Using oclsCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDatabaseType, 1)
                Dt_ShiftMst = oclsCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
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
            Dt_SearchShiftMst = Dt_ShiftMst.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_Reports = New DataTable
            Dt_ReportMaster = New DataTable
            Using oclsCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                ' Both report tables come from the same call for intReportGroupID and the current
                ' time. The "REPORTGROUP" result feeds the grid, and the "REPORTMASTER" result
                ' supplies the frequency flags read by Disable_Cell_ModuleWise.
                Dt_Reports = oclsCommonMaster.Execute_AutoReportCaller(intReportGroupID, Date.Now, "REPORTGROUP", "", strDatabaseType).Tables(0)
                Dt_ReportMaster = oclsCommonMaster.Execute_AutoReportCaller(intReportGroupID, Date.Now, "REPORTMASTER", "", strDatabaseType).Tables(0)
            End Using
            ' The extra "Full" column is given 0 for every existing row, so the Full checkbox
            ' starts unticked instead of DBNull.
            Dim Dc As DataColumn = New DataColumn("Full", GetType(System.Int32))
            Dt_Reports.Columns.Add(Dc)
            For i As Integer = 0 To Dt_Reports.Rows.Count - 1
                Dt_Reports.Rows(i).Item("Full") = 0
            Next

            ' Clone copies only the schema, so Dt_Reports_Clone has the same columns minus "sno"
            ' and holds no rows until Load_Grid runs.
            Dt_Reports_Clone = Dt_Reports.Clone

            Dt_Reports_Clone.Columns.Remove("sno")
            Dt_Reports_Clone.Clear()
            ' Load_Grid is called after the empty, sno-less table exists and before it is bound,
            ' so anything it adds to Dt_Reports_Clone is present when dgv_Report first shows it.
            Load_Grid()
            dgv_Report.DataSource = Dt_Reports_Clone

            ' The unbound button column shows "+" on every row, because
            ' UseColumnTextForButtonValue puts the column's Text in each cell, and its 25-pixel
            ' width is fixed.
            Dim obtn As DataGridViewButtonColumn
            obtn = New DataGridViewButtonColumn()
            obtn.Text = "+"
            obtn.UseColumnTextForButtonValue = True
            obtn.Resizable = DataGridViewTriState.False
            obtn.Width = 25
            obtn.SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_Report.Columns.Add(obtn)
            dgv_Report.CreateTextBox("sno", "sno", 0, True, False)
            dgv_Report.CreateTextBox("report_id", "report_id", 0, True, False)
            dgv_Report.CreateTextBox("report_groupid", "report_groupid", 0, True, False)
            dgv_Report.CreateTextBox("report_name", "Report Name", 200, True, True)
            dgv_Report.CreateTextBox("header_id", "header_id", 200, True, False)
            dgv_Report.CreateTextBox("header", "header", 200, True, False)
            dgv_Report.CreateCheckBox("full", "Full", 70, False, True, False, False)
            dgv_Report.CreateCheckBox("daily", "Daily", 70, False, True, False, False)
            dgv_Report.CreateCheckBox("weekly", "Weekly", 70, False, True, False, False)
            dgv_Report.CreateCheckBox("monthly", "Monthly", 70, False, True, False, False)
            dgv_Report.CreateCheckBox("yearly", "Yearly", 70, False, True, False, False)
            dgv_Report.CreateCheckBox("caller_id", "caller_id", 70, False, False, False, False)
            dgv_Report.Columns("report_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Report.AllowUserToAddRows = False
            dgv_Report.AllowUserToResizeColumns = False
            dgv_Report.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_Report.MultiSelect = False
            ' DataGridView ignores ColumnHeadersHeight while the header height is auto-sized.
            ' Enabling resizing lets the height of 25 take effect, and switching to
            ' DisableResizing then locks it against user dragging.
            dgv_Report.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgv_Report.ColumnHeadersHeight = 25
            dgv_Report.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            dgv_Report.ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            dgv_Report.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            ' With no rows, Rows(0) throws, and the Catch below shows the error. In that case
            ' Fill_Color, Disable_Cell_ModuleWise, the sort-mode loop and the freezing of row 0
            ' are all skipped.
            dgv_Report.Rows(0).DefaultCellStyle.BackColor = Color.LightSteelBlue
            Fill_Color()
            ' This runs after Fill_Color, so any cell that both methods colour keeps the LightGray
            ' set by Disable_Cell_ModuleWise.
            Disable_Cell_ModuleWise()
            ' Disabling sorting on every column, including the button column, keeps rows in load
            ' order. That order matters because row 0 is highlighted and frozen and
            ' Disable_Cell_ModuleWise works by row position.
            For Each col As DataGridViewColumn In dgv_Report.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            dgv_Report.Rows(0).Frozen = True

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using oclsCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "APPROVER", strDatabaseType, 1)
                Dt_Team = oclsCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ' The approver grid is bound only when at least one row comes back; otherwise dgvTeam
            ' keeps whatever it showed before.
            If Dt_Team.Rows.Count > 0 Then
                Dt_Team.Columns.Add("chk", GetType(System.Int32))
                ' Each approver's new "chk" value is set to 1, so every team head starts ticked.
                For i As Integer = 0 To Dt_Team.Rows.Count - 1
                    Dt_Team.Rows(i).Item("chk") = 1
                Next
                dgvTeam.DataSource = Nothing
                dgvTeam.DataSource = Dt_Team
                dgvTeam.CreateTextBox("sno", "sno", 0, True, False)
                dgvTeam.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgvTeam.CreateTextBox("userName", "Team Head", 100, True, True)
                dgvTeam.CreateTextBox("ApprovelType", "Approver Type", 120, True, True)
                dgvTeam.CreateTextBox("UserType", "UserType", 70, True, False)
                dgvTeam.CreateTextBox("RoleType", "RoleType", 100, True, False)
                dgvTeam.CreateTextBox("emp_userid", "emp_userid", 0, True, False)
                dgvTeam.Columns("userName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgvTeam.AllowUserToAddRows = False
                dgvTeam.MultiSelect = False
                dgvTeam.AllowUserToResizeRows = False
                dgvTeam.ColumnHeadersHeight = 24
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' If GetMaxMasterID throws, the message is shown and the function ends without reaching
    ''' Return. Callers then receive Integer's default value, 0.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using oclsCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "REPORTGROUPTRA", strDatabaseType, 1)
            Try
                Return oclsCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Walks the report rows, finds each row's entry in Dt_ReportMaster, and locks any frequency
    ''' that entry does not allow. A locked frequency has its value set to 0, is made read-only and
    ''' is greyed. Frequencies that are allowed are left as they are, so this method never unlocks a
    ''' cell.
    ''' </summary>
    Private Sub Disable_Cell_ModuleWise()
        Try
            ' Row 0 is skipped, and every row after it up to the last row is checked. The
            ' look-ahead at intRow + 1 is only taken when a row below exists, so it stays inside
            ' the grid.
            For intRow = 1 To dgv_Report.Rows.Count - 1
                ' A DBNull report_id counts as 0, and a 0 id is then taken from the row below.
                ' Example: row 3 has DBNull and row 4 has report_id 12, so row 3 is checked
                ' against report 12. intReportId is not a local of this method, so after the loop
                ' it holds the id used for the last row.
                intReportId = IIf(IsDBNull(dgv_Report.Item("report_id", intRow).Value), 0, dgv_Report.Item("report_id", intRow).Value)

                If intReportId = 0 AndAlso intRow + 1 < dgv_Report.Rows.Count Then
                    intReportId = IIf(IsDBNull(dgv_Report.Item("report_id", intRow + 1).Value), 0, dgv_Report.Item("report_id", intRow + 1).Value)
                End If
                ' For id 12 the filter is "report_id =12"; if no row matches, this grid row is
                ' left unchanged. When both this row and the next lack an id, the filter searches
                ' for report_id 0.
                Dim Dr_ReportMaster() As DataRow = Dt_ReportMaster.Select("report_id =" + intReportId.ToString)
                If Dr_ReportMaster.Length > 0 Then
                    ' Only the first matching master row is used, and a DBNull flag counts as 0,
                    ' which locks that frequency.
                    Dim intdaily As Integer = IIf(IsDBNull(Dr_ReportMaster(0).Item("daily")), 0, Dr_ReportMaster(0).Item("daily"))
                    Dim intweekly As Integer = IIf(IsDBNull(Dr_ReportMaster(0).Item("weekly")), 0, Dr_ReportMaster(0).Item("weekly"))
                    Dim intmonthly As Integer = IIf(IsDBNull(Dr_ReportMaster(0).Item("monthly")), 0, Dr_ReportMaster(0).Item("monthly"))
                    Dim intyearly As Integer = IIf(IsDBNull(Dr_ReportMaster(0).Item("yearly")), 0, Dr_ReportMaster(0).Item("yearly"))

                    ' Example: for daily = 1 and weekly = 0, the daily cell is left editable while
                    ' the weekly cell is cleared to 0, made read-only and shaded LightGray.
                    If intdaily = 0 Then
                        dgv_Report.Item("daily", intRow).Value = 0
                        dgv_Report.Item("daily", intRow).ReadOnly = True
                        dgv_Report.Item("daily", intRow).Style.BackColor = Color.LightGray
                    End If
                    If intweekly = 0 Then
                        dgv_Report.Item("weekly", intRow).Value = 0
                        dgv_Report.Item("weekly", intRow).ReadOnly = True
                        dgv_Report.Item("weekly", intRow).Style.BackColor = Color.LightGray
                    End If
                    If intmonthly = 0 Then
                        dgv_Report.Item("monthly", intRow).Value = 0
                        dgv_Report.Item("monthly", intRow).ReadOnly = True
                        dgv_Report.Item("monthly", intRow).Style.BackColor = Color.LightGray
                    End If
                    If intyearly = 0 Then
                        dgv_Report.Item("yearly", intRow).Value = 0
                        dgv_Report.Item("yearly", intRow).ReadOnly = True
                        dgv_Report.Item("yearly", intRow).Style.BackColor = Color.LightGray
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception ends the loop at the row where it occurred, so rows after that one are
            ' not locked.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
