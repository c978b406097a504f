' Loads the lookup data behind the custom report form: the format, report-name, branch and
' template combos, six checkbox filter grids, a branch-filtered employee grid, and the data table
' for the chosen report. Each loader opens a BCLCommonMaster or BCLDevice in a Using block and
' takes one named table from the returned DataSet. It stores that table in a form-level DataTable
' field and binds it to a control; the grid loaders also keep a Copy in a matching Dt_Search*
' field. Separate Try blocks let a failing lookup show its error without stopping the lookups
' after it. Fill_GridEmployee reads Dt_Branch, so Fill_RepType must have run first.
' Fill_ReportData reads ddl_Report_Name, the two date pickers and strstaticTable.
Imports BCLWorkforce
Imports System.Text

Partial Public Class frm_CustomReport_Caller
    Inherits System.Windows.Forms.Form

    'branch wise empname


    Private Sub Fill_RepType()
        ' Fills three combos in order: a fixed list of output formats, the report names from the
        ' CUSTOM_REPORT lookup, and the branches with an extra "All" row. The other members of
        ' this form read these combos.
        Try
            ' The upper bound 2 gives three slots, indices 0 to 2, one per format item below.
            Dim model(2) As MTGCComboBoxItem
            model(0) = New MTGCComboBoxItem("HTML", "", "", "")
            model(1) = New MTGCComboBoxItem("Excel File", "", "", "")
            model(2) = New MTGCComboBoxItem("Text File", "", "", "")

            ' LoadingType is set to 0 where items are added directly with AddRange, and to 1 where
            ' a table and a display/value column pair are bound instead. Clearing the selection
            ' before Items.Clear leaves no stale index pointing at removed items.
            With ddl_ReportFormat
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = 0
                .Items.AddRange(model)
                .SelectedIndex = 0
                If ddl_ReportFormat.Items.Count > 0 Then
                    ddl_ReportFormat.SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try
            Dt_RepName = New DataTable()
            ' The fourth constructor argument is the literal 1 here, while the branch, company,
            ' department and designation lookups pass the current user id.
            Using ObjBCLCommonMaster As New BCLCommonMaster(G_ConString, "CUSTOM_REPORT", strDatabaseType, 1)
                Dt_RepName = ObjBCLCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            With ddl_Report_Name
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = 1
                ' Both the display and the value come from report_type, so SelectedValue equals
                ' the shown text. Fill_ReportData uppercases it and compares it to fixed names
                ' such as "ATTENDANCE".
                .SourceDataString = New String() {"report_type", "report_type"}
                .SourceDataTable = Dt_RepName

                ' With no rows the selection stays at -1, and later reads of SelectedValue have
                ' nothing selected.
                If Dt_RepName.Rows.Count > 0 Then
                    ddl_Report_Name.SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_Branch = New DataTable()
            ' Passes the global user id as the fourth argument, so the branch list can differ per
            ' user.
            Using ObjBCLCommonMaster As New BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_Branch = ObjBCLCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            Dim dtRow As DataRow
            ' Adds an "All" row with id 0 to the branch table itself. Fill_GridEmployee later
            ' skips id 0 when it builds its branch list, so this row never becomes a filter value.
            dtRow = Dt_Branch.NewRow
            dtRow("id") = 0
            dtRow("name") = "All"

            Dt_Branch.Rows.Add(dtRow)
            ' The table is reordered on id before binding, and index 0 below selects whichever row
            ' comes first after that.
            SortTable(Dt_Branch, "id")

            With ddl_Branch
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = 1
                .SourceDataString = New String() {"name", "id"}
                .SourceDataTable = Dt_Branch

                If Dt_Branch.Rows.Count > 0 Then
                    ddl_Branch.SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads six master tables (company, department, designation, grade, shift group, shift) into
    ''' their grids. Each gets a checkbox column "chk", a visible name column that fills the width,
    ''' and an id column of width 0. Also loads the employee category table into Dt_EmpGroup.
    ''' </summary>
    Private Sub Fill_AllGrid()
        '==================== Company Grid ====================
        Try
            Using ObjCM As New BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_Company = ObjCM.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' Setting DataSource to Nothing before rebinding drops the earlier binding, so a
            ' reload starts from an empty grid.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company

            ' The "chk" column gives each row a tick box for choosing filter values. The id column
            ' is kept at width 0 so selected rows can still be mapped back to their ids.
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)

            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24


            ' DataTable.Copy makes a separate table with the same schema and rows, so later
            ' filtering of the search copy does not change the bound Dt_Company.
            Dt_SearchCompany = Dt_Company.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        '==================== Department Grid ====================
        Try
            Dt_Department = New DataTable()
            Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_Department = objBCLCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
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

            Dt_SearchDepartment = Dt_Department.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        '==================== Designation Grid  ====================
        Try
            Dt_Designation = New DataTable()
            Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_Designation = objBCLCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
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
        '==================== Grade Grid ====================
        Try
            Dt_Grade = New DataTable()
            ' Grade, shift group and shift lookups pass the literal 1 instead of the user id.
            Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDatabaseType, 1)
                Dt_Grade = objBCLCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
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
        '==================== ShiftGroup Grid  ====================
        Try
            Dt_ShiftGroup = New DataTable()
            Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDatabaseType, 1)
                Dt_ShiftGroup = objBCLCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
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
        '==================== Shift Grid  ====================
        Try
            Dt_ShiftMst = New DataTable()
            Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDatabaseType, 1)
                Dt_ShiftMst = objBCLCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst

            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows start and end times and the group name. Its hidden grp_id
            ' column carries the shift group id alongside each shift's own id.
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
            'emp category
            Dt_EmpGroup = New DataTable
            ' The employee category table loads inside the shift grid's Try. If any shift step
            ' throws, Dt_EmpGroup keeps the empty table created just above.
            Using obj As New BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_EmpGroup = obj.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the templates for the given report name through GetMasterByName and binds them by
    ''' name/id to ddl_Template. The first template is selected when any exist.
    ''' </summary>
    Private Sub Template_Combo(ByVal strReportName As String)
        Try
            Dt_Template = New DataTable()
            Using ObjCM As New BCLCommonMaster(G_ConString, "REPORT_TEMPLATE", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_Template = ObjCM.GetMasterByName(strReportName, 0, 0, strDatabaseType).Tables("Master_info")
            End Using


            With ddl_Template
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = 1
                .SourceDataString = New String() {"name", "id"}
                .SourceDataTable = Dt_Template

                If Dt_Template.Rows.Count > 0 Then
                    ddl_Template.SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the selected branch's id, loads REP_EMP_LIST, keeps only employees whose branch_id
    ''' is among the branches in Dt_Branch, and binds the result. The search copy and checkbox
    ''' counters are reset to match.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            Dim arrValue() As DataRow
            ' Single quotes are doubled for the DataTable filter syntax: a branch text of O'Hare
            ' becomes name='O''Hare'. If no row matches, intBranchID falls back to 0.
            arrValue = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If arrValue.Length > 0 Then
                intBranchID = arrValue(0).Item("id")
            Else
                intBranchID = 0
            End If
            Using ObjCM As New BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_EmpList = ObjCM.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            'branch wise
            strBranchID = New StringBuilder
            ' Builds a comma list of every non-zero id in Dt_Branch. The "All" row's id 0 is
            ' skipped, so ids 0, 3 and 7 give "3,7,". This list uses all loaded branches, not
            ' intBranchID.
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = CInt(IIf(IsDBNull(Dt_Branch.Rows(intRow)("id").ToString), 0, Dt_Branch.Rows(intRow)("id").ToString))
                If intRec <> 0 Then
                    strBranchID.Append(Dt_Branch.Rows(intRow)("id").ToString & ",")
                End If
            Next
            ' With no real branches the list becomes "0,". The filter then reads "branch_id in
            ' (0)" instead of an empty "in ()" that the filter parser would reject.
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",")
            'Branch wise DataFiltering
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' ToTable copies only the rows that pass the filter into a new table. The grid, the
            ' search copy and the row count below therefore all see the filtered set.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable

            dgv_EmpList.DataSource = Nothing

            ' Moves "chk" to the first ordinal before binding so the checkbox column is leftmost.
            ' This requires REP_EMP_LIST to return a chk column, or it throws and the grid stays
            ' unbound.
            Dt_EmpList.Columns("chk").SetOrdinal(0)


            dgv_EmpList.DataSource = Dt_EmpList
            ' Date cells in this grid are shown day first, for example 05/03/2024 for 5 March.
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"

            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 80, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 260, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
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
            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id,", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)


            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24

            ' Freezing the first column keeps the tick boxes visible while the many employee
            ' columns are scrolled sideways.
            dgv_EmpList.Columns("chk").Frozen = True

            ' The search copy and the counters must be refreshed after each load. TotalCheckBoxes
            ' takes the grid's current row count and the checked count restarts at 0.
            Dt_SearchEmpList = Dt_EmpList.Copy
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Expands or collapses the container that holds the print option checkbox. Checked lets the
    ''' parent autosize to show everything inside it. Unchecked shrinks it to the checkbox plus 1
    ''' pixel in height and 4 in width, hiding the other options.
    ''' </summary>
    Private Sub Chk_PrintOptionComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_PrintOptionComp.CheckedChanged

        ' Changes raised while the form is still being built are ignored, so sizing only happens
        ' once the form exists.
        If Not Me.Created Then Exit Sub


        Dim cnt As Control = CType(sender, Control)

        ' The resize acts on the sender's direct parent, so the checkbox must sit inside the
        ' container that is meant to fold.
        Dim DDL As Control = cnt.Parent
        With CType(sender, CheckBox)
            If .Checked = True Then
                DDL.AutoSize = True
                .Text = "Print Option (<<)"
            Else
                DDL.AutoSize = False
                DDL.Height = Chk_PrintOptionComp.Height + 1
                DDL.Width = Chk_PrintOptionComp.Width + 4
                .Text = "Print Option (>>)"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills Dt_Report with the rows of the report named in ddl_Report_Name, for the From to Till
    ''' date range and strstaticTable. A name that matches no branch leaves Dt_Report as the empty
    ''' table created first.
    ''' </summary>
    Private Sub Fill_ReportData()
        Try
            Dt_Report = New DataTable()
            If ddl_Report_Name.SelectedValue.Trim.ToUpper = "ATTENDANCE" Then
                ' The same number is passed to the BCLDevice constructor and to GetReport_DataSet:
                ' 3 here, 2 for punch, 10 for shift and 8 for both leave reports.
                Using obj As New BCLDevice(G_ConString, 3, strDatabaseType)
                    ' This branch alone catches its own failure and shows only the message text.
                    ' Dt_Report then stays empty, and the outer ShowErrorMessage is not reached.
                    Try
                        Dt_Report = obj.GetReport_DataSet(3, strstaticTable, dtp_From.Value.Date, dtp_Till.Value.Date, "", "", "", "", "", strDatabaseType).Tables("Daily_Attendance")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using

            ElseIf ddl_Report_Name.SelectedValue.Trim.ToUpper = "PUNCH" Then
                Using obj As New BCLDevice(G_ConString, 2, strDatabaseType)
                    Dt_Report = obj.GetReport_DataSet(2, strstaticTable, dtp_From.Value.Date, dtp_Till.Value.Date, 0, "DETAIL", "", "", "", strDatabaseType).Tables("Present_Absent")
                End Using
            ElseIf ddl_Report_Name.SelectedValue.Trim.ToUpper = "SHIFT" Then
                Using obj As New BCLDevice(G_ConString, 10, strDatabaseType)
                    Dt_Report = obj.GetReport_DataSet(10, strstaticTable, dtp_From.Value.Date, dtp_Till.Value.Date, 0, "", "", "", "", strDatabaseType).Tables("Shift_Schedule")
                End Using

            ElseIf ddl_Report_Name.SelectedValue.Trim.ToUpper = "LEAVE DETAILS" Then
                'Leave
                Dim Dt_leave As New DataTable
                ' Joins the second column of each LEAVEREP row into a comma list. Rows "a" and "b"
                ' give "a,b," and Left trims it to "a,b".
                Dim strleave As String = String.Empty
                Using Obj As New BCLCommonMaster(G_ConString, "LEAVEREP", strDatabaseType, 1)
                    Dt_leave = Obj.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ' The row check stops Left from being called with length -1 on an empty string.
                ' With no rows, strleave is passed on as String.Empty.
                If Dt_leave.Rows.Count > 0 Then
                    Dim inti As Integer = 0
                    For inti = 0 To Dt_leave.Rows.Count - 1
                        strleave = strleave & Dt_leave.Rows(inti).Item(1).ToString & ","
                    Next
                    strleave = Microsoft.VisualBasic.Left(strleave, strleave.Length - 1)
                End If
                Using obj As New BCLDevice(G_ConString, 8, strDatabaseType)
                    ' The detail report passes "DETAIL" in the fifth argument. The summary branch
                    ' below passes "PREVIOUSTAKEN" with the same leave list and dates.
                    Dt_Report = obj.GetReport_DataSet(8, strstaticTable, dtp_From.Value.Date, dtp_Till.Value.Date, "DETAIL", strleave, "", "", "", strDatabaseType).Tables("Emp_Leave")
                End Using
            ElseIf ddl_Report_Name.SelectedValue.Trim.ToUpper = "LEAVE SUMMARY" Then
                'Leave
                Dim Dt_leave As New DataTable
                Dim strleave As String = String.Empty
                Using Obj As New BCLCommonMaster(G_ConString, "LEAVEREP", strDatabaseType, 1)
                    Dt_leave = Obj.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                If Dt_leave.Rows.Count > 0 Then
                    Dim inti As Integer = 0
                    For inti = 0 To Dt_leave.Rows.Count - 1
                        strleave = strleave & Dt_leave.Rows(inti).Item(1).ToString & ","
                    Next
                    strleave = Microsoft.VisualBasic.Left(strleave, strleave.Length - 1)
                End If
                Using obj As New BCLDevice(G_ConString, 8, strDatabaseType)
                    Dt_Report = obj.GetReport_DataSet(8, strstaticTable, dtp_From.Value.Date, dtp_Till.Value.Date, "PREVIOUSTAKEN", strleave, "", "", "", strDatabaseType).Tables("Emp_Leave")
                End Using

            ElseIf ddl_Report_Name.SelectedValue.Trim.ToUpper = "EMPLOYEE MASTER" Then
                Using Obj As New BCLCommonMaster(G_ConString, "EMP_INFO", strDatabaseType, 1)
                    ' The employee master report uses Execute_StoredProcedure with the same table
                    ' name and dates, and reads the "Attendance_info" table rather than a
                    ' BCLDevice result.
                    Dt_Report = Obj.Execute_StoredProcedure(strstaticTable, dtp_From.Value.Date, dtp_Till.Value.Date, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
