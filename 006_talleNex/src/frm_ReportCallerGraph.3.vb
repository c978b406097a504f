' Loads the master lists used to filter a report (company, branch, department, designation, grade,
' shift group, shift, employee group, pay group, employee category) and the employee list, then
' binds them to checkbox grids and the branch combo. The Load handler bounds the date pickers,
' fills every grid before the employee list, and then wires paint, resize and header-checkbox
' handlers. Each list keeps a copy in a matching Dt_Search field, separate from the bound table.
' TotalCheckBoxes and TotalCheckedCheckBoxes are shared state: Fill_GridEmployee and Load reset
' them, RowCheckBoxClick updates them and keeps the header checkbox in step.
Imports Oracle.DataAccess.Client
Imports talleNex.ModGeneral
Imports CustomGridView
Imports System.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports excel = Microsoft.Office.Interop.Excel
Partial Public Class frm_ReportCallerGraph
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the checked-row count in step with one employee cell. A nonzero value counts as
    ''' checked and a zero counts as unchecked, and the count stays between 0 and TotalCheckBoxes.
    ''' For example, with 5 rows and 4 counted, checking a fifth row makes the count 5, which equals
    ''' the total, so the header becomes checked. Unchecking any row then drops the count to 4 and
    ''' clears the header.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If (RCheckBox IsNot Nothing) Then
            ' A DBNull cell is treated as unchecked. A Boolean True converts to a nonzero Integer,
            ' so it counts as checked.
            Dim bChecked As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)
            If bChecked <> 0 Then
                ' The cap stops a repeated report for the same cell from pushing the count past
                ' the number of rows, which would leave the header unchecked for good.
                If TotalCheckedCheckBoxes < TotalCheckBoxes Then TotalCheckedCheckBoxes = TotalCheckedCheckBoxes + 1
            ElseIf TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes = TotalCheckedCheckBoxes - 1
            End If
            ' The clamps above keep the count from ever exceeding the total, so these two branches
            ' cover every case.
            If (TotalCheckedCheckBoxes < TotalCheckBoxes) Then
                HeaderCheckBox.Checked = False
            ElseIf (TotalCheckedCheckBoxes = TotalCheckBoxes) Then
                HeaderCheckBox.Checked = True
            End If

        End If
    End Sub


    ''' <summary>
    ''' Draws a one-pixel blue outline around the form, but only when the paint event comes from the
    ''' form itself. Width - 1 and Height - 1 are used because DrawRectangle includes the right and
    ''' bottom edge pixels, so full width and height would draw those edges just outside the client
    ''' area. Pens.Blue is a shared stock pen, so it is not disposed here.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = DirectCast(sender, Control)
        If ctl.Name = Me.Name Then
            Dim rect As Rectangle
            Dim grph As Graphics = e.Graphics
            Dim thick_pen As Pen = Pens.Blue
            rect = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            grph.DrawRectangle(thick_pen, rect)
        End If

        GC.Collect()
    End Sub
    ''' <summary>
    ''' Attached to Resize so the whole form repaints and BorderPaint redraws the outline at the new
    ''' size, rather than leaving the old edge inside the enlarged area.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Lets the borderless form be dragged by its header panel. Releasing the mouse capture and
    ''' then posting a non-client left-button-down with hit-test 2 (the caption) makes Windows run
    ''' its normal title-bar move loop.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub
    ''' <summary>
    ''' blnLoad is True from the start of setup until the grids, combos and handlers are in place.
    ''' It is set to False before the chk_AllEmp toggle below.
    ''' </summary>
    Private Sub frm_ReportCaller_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            ''''''''Theme color'''''''''
            Rectangle_2.BackColor = gBodyColorRepCaller
            Rectangle_1.BackColor = gBodyColorRepCaller
            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black
            rdbdailtperformance.Checked = True
            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' Bounds the date pickers to whole months. The earliest date is moved back to the 1st
            ' of its month. The latest date is pushed forward one month, moved to the 1st, and
            ' then passed through Custom_Date. For example, a minimum on the 17th becomes the 1st
            ' of that month, and a maximum in July becomes the 1st of August before Custom_Date
            ' runs.
            Using BLdevice As New BCLWorkforce.BCLDevice(G_ConString, Caller, strDbType)
                Min_Date = BLdevice.GetMax_MinDate(0, "MIN", strDbType)
                Max_Date = BLdevice.GetMax_MinDate(0, "MAX", strDbType)
                Max_Date = Max_Date.AddMonths(1)
                Dim dtpmin As DateTime = New DateTime(Min_Date.Year, Min_Date.Month, 1)
                Min_Date = dtpmin
                Dim Dtpmax As DateTime = New DateTime(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = Dtpmax
                Max_Date = Custom_Date(Max_Date, "M", "F")
                ' The pickers are limited only when the minimum is later than the 01/01/1900
                ' cutoff. Otherwise they keep their existing MinDate and MaxDate.
                If Min_Date.Date > "01/01/1900" Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date
                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If
            End Using
            ' The order matters: Fill_GridEmployee reads Dt_Branch and the text of ddl_Branch,
            ' which Fill_AllGrid sets up first.
            Fill_AllGrid()
            Fill_AllCombo()
            'Main Tab
            Fill_GridEmployee()
            ddl_FilterBy.SelectedIndex = 1
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            ' The header checkbox is added after the employee grid is bound, and its key and mouse
            ' handlers are attached straight after it is created.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, New KeyEventHandler(AddressOf HeaderCheckBox_KeyUp)
            AddHandler HeaderCheckBox.MouseClick, New MouseEventHandler(AddressOf HeaderCheckBox_MouseClick)
            blnLoad = False
            ' Setting False and then True guarantees that CheckedChanged fires even if the box was
            ' already checked, because a CheckBox raises no event when its value does not change.
            ' The counters are reset between the two assignments.
            chk_AllEmp.Checked = False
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
    ''' Each master list is loaded in its own Try block, so a failed query shows an error and the
    ''' remaining lists still load. Most grids follow the same steps: unbind, bind the new table,
    ''' add a "chk" checkbox column and a visible name column, hide "id" with zero width, make the
    ''' name column fill, and keep a Copy so later filtering of the bound table leaves the full list
    ''' intact.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_Company = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            dgv_Company.CreateCheckBox("chk", "", 30, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24
            Dt_SearchCompany = Dt_Company.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                Dt_Branch = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Adds a synthetic "All" row with id 0, then sorts the table on id. Because that row
            ' has just been added, Rows.Count is at least 1 and index 0 is always selected.
            Dim dr As DataRow
            dr = Dt_Branch.NewRow()
            dr("id") = 0
            dr("name") = "All"
            Dt_Branch.Rows.Add(dr)
            Call SortTable(Dt_Branch, "id")
            ' The selection and items are cleared before rebinding, so a selection from an earlier
            ' load does not carry over.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            With ddl_Branch
                ' A two-element array naming the display column "name" and the value column "id"
                ' of Dt_Branch.
                .SourceDataString = New String(1) {"name", "id"}
                ddl_Branch.SourceDataTable = Dt_Branch
                If Dt_Branch.Rows.Count > 0 Then
                    ddl_Branch.SelectedIndex = 0
                End If

            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                Dt_Department = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department
            dgv_Department.CreateCheckBox("chk", "", 30, False)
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
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Designation.DataSource = Nothing
            dgv_Designation.DataSource = Dt_Designation
            dgv_Designation.CreateCheckBox("chk", "", 30, False)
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
            ' The grade, shift group and shift lists pass 1 as the fourth constructor argument
            ' instead of intGlobalUserID.
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Grade.DataSource = Nothing
            dgv_Grade.DataSource = Dt_Grade
            dgv_Grade.CreateCheckBox("chk", "", 30, False)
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
            ' The field is reset to an empty table first, so if GetMaster throws, the field holds
            ' an empty table rather than the rows from a previous load.
            Dt_ShiftGroup = New DataTable
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_ShiftGroup.DataSource = Nothing
            dgv_ShiftGroup.DataSource = Dt_ShiftGroup
            dgv_ShiftGroup.CreateCheckBox("chk", "", 30, False)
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
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False)
            ' The shift grid shows name, in time, out time and group. Both id and grp_id are
            ' hidden, and shift_group is the fill column.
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
            Dt_EmpGrp = New DataTable
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Unlike the grids above, this grid and the pay-group grid are bound without first
            ' setting DataSource to Nothing.
            dgv_EmpGrp.DataSource = Dt_EmpGrp
            dgv_EmpGrp.CreateCheckBox("chk", "", 30, False)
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
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_PayGrp.DataSource = Dt_PayGrp
            dgv_PayGrp.CreateCheckBox("chk", "", 30, False)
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
        Try
            ' Employee categories are only loaded into Dt_EmpGroup and are not bound to any grid
            ' here. Dt_EmpGroupA is only reset to an empty table.
            Dt_EmpGroup = New DataTable
            Dt_EmpGroupA = New DataTable
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
                Dt_EmpGroup = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves intBranchID from the branch name shown in the combo, then loads the full employee
    ''' list and filters it to every nonzero branch id in Dt_Branch. The filter does not use
    ''' intBranchID.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            Dim drCol() As DataRow

            ' Single quotes are doubled so that a branch name containing an apostrophe stays a
            ' valid DataTable.Select string literal. If no name matches, intBranchID falls back to
            ' 0.
            drCol = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")

            If drCol.Length > 0 Then
                intBranchID = drCol(0)("id")

            Else
                intBranchID = 0

            End If
            Using BLcommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = BLcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Builds a comma-terminated list of branch ids and skips the "All" row, whose id is 0.
            ' For example, branches All(0), 3 and 7 give "3,7,".
            strBranchID = New System.Text.StringBuilder()
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow).Item("id").ToString), 0, Dt_Branch.Rows(intRow).Item("id").ToString)

                If intRec <> 0 Then
                    strBranchID.Append(Dt_Branch.Rows(intRow).Item("id").ToString + ",")
                End If
            Next
            ' If no real branch exists, "0," is used instead, so the filter becomes "branch_id in
            ' (0)". That is still a valid expression and matches no rows.
            If (strBranchID.Length = 0) Then
                strBranchID.Append(CStr(0) + ",")
            End If
            ' Mid drops the trailing comma. For example, "3,7," becomes "branch_id in (3,7) ".
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' ToTable copies only the rows that pass the filter into a new table, so the grid, the
            ' search copy and the counters all see the filtered list.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable
            dgv_EmpList.DataSource = Nothing
            ' Moves "chk" to the first position, so the result of REP_EMP_LIST must contain a
            ' "chk" column. If it does not, Columns("chk") is Nothing, and the exception is caught
            ' and shown by the Catch block.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)

            ' Columns with zero width stay in each row with their ids and dates but are not
            ' visible to the user.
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
            ' Freezing "chk" keeps the checkbox column in view when the wide grid is scrolled
            ' sideways.
            dgv_EmpList.Columns("chk").Frozen = True
            Dt_SearchEmpList = Dt_EmpList.Copy()
            ' The counters restart on every reload. The total is the grid's current row count, and
            ' nothing is counted as checked until RowCheckBoxClick runs.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
