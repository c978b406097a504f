' Sets up a report-selection form: the Load handler themes the form, limits both date pickers to
' whole months between the earliest and latest dates from device data, and fills the filter grids
' and branch combo. It then changes the layout to suit strCallType. Fill_AllGrid loads each lookup
' into a DataTable field. It binds most of them to a grid with a check column, a fill-width name
' column and an id column, and keeps a Copy in the matching Dt_Search field. Each lookup has its
' own Try, so one failure shows an error and the later lookups still load. The order matters:
' grids and combos are filled before the call-type layout, and header check-box handlers are
' attached after AddHeaderCheckBox creates the box.
Imports BCLWorkforce

Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

#Region "Global Variable"

#End Region

#Region "Call Option"

    ''' <summary>
    ''' Every setup step shares one Try, so an exception anywhere stops the rest of the load after
    ''' showing the error. That includes the handler wiring and the employee check-box reset at the
    ''' end.
    ''' </summary>
    Private Sub frm_ReportCaller_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' blnLoad stays True while controls are filled and is set back to False just before
            ' chk_AllEmp is toggled at the end.
            blnLoad = True
            Rectangle_1.BackColor = ModTheme.gBodyColorRepCaller
            ModTheme.Apply_theme(Me, ModTheme.gHeadColorRepCaller, ModTheme.gBodyColorRepCaller, ModTheme.gGridColor, ModTheme.gTimeMainText, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black
            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' Caller is passed both to the constructor and to each GetMax_MinDate call, so the
            ' date range depends on the Caller value at load time. It is read before the EMPMST
            ' branch changes Caller.
            Using objDevice As New BCLDevice(m_Variable.G_ConString, Caller, strDbType)
                Min_Date = objDevice.GetMax_MinDate(Caller, "MIN", strDbType)
                Max_Date = objDevice.GetMax_MinDate(Caller, "MAX", strDbType)
                ' Both bounds are moved to day 1 of their month; for example, a day-17 value
                ' becomes day 1 of the same month and year. Max_Date is then passed to Custom_Date
                ' with "M" and "F".
                Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = ModGeneral.Custom_Date(Max_Date, "M", "F")
                ' The pickers are limited only when the earliest date is after 1/1/1900; otherwise
                ' they keep their existing bounds. MinDate is set before MaxDate on each picker.
                If Min_Date.Date > CDate("01/01/1900") Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date
                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If
            End Using
            Fill_AllGrid()
            Fill_AllCombo()
            Fill_GridEmployee()
            ' EMPMST reuses the date area of the form for field selection. It sets Caller to 7,
            ' fixes the filter index at 2, hides the date and radio controls, and relabels and
            ' moves the labels beside the print-option grid and text box.
            If strCallType.ToUpper() = "EMPMST" Then
                Caller = 7
                ddl_FilterBy.SelectedIndex = 2
                ddl_FilterBy.Visible = False
                dtp_From.Visible = False
                Lbl_DateTill.Visible = False
                dtp_Till.Visible = False
                LineShape1.Visible = False
                RadioButton1.Visible = False
                RadioButton2.Visible = False
                Lbl_GroupBy.Location = New Point(5, 8)
                ddl_GroupBy.Location = New Point(81, 5)
                Lbl_FromDate.Location = New Point(2, 32)
                Lbl_FromDate.Text = "Select Information Field"
                Lbl_FilterBy.Location = New Point(401, 32)
                Lbl_FilterBy.Text = "Print Sequence"
                dgv_PrintOption.Visible = True
                dgv_PrintOption.Location = New Point(0, 48)
                dgv_PrintOption.Size = New Size(400, 361)
                chk_AllField.Visible = True
                chk_AllField.Location = New Point(7, 53)
                chk_AllField.BringToFront()
                txt_DispFields.Visible = True
                txt_DispFields.Location = New Point(401, 48)
                txt_DispFields.Size = New Size(487, 361)
                ' The print-option grid is filled before chk_AllField is checked, so checking it
                ' acts on rows that already exist.
                FillGrid_PrintOption()
                chk_AllField.Checked = True
                ' For Oracle, the hidden date label is shown again and reused to display the
                ' length of txt_DispFields. The length is read after the all-field check has run.
                If strDbType = "ORACLE" Then
                    Lbl_DateTill.Visible = True
                    Lbl_DateTill.Enabled = True
                    Lbl_DateTill.Location = New Point(560, 32)
                    Lbl_DateTill.Text = "Textlength = " & txt_DispFields.Text.Length
                End If
            ElseIf strCallType.ToUpper() = "ODLEAVE" Then
                ' The ODLEAVE and SHIFT branches build the same three filter choices and select
                ' Date Wise with the first radio button. They differ only in the radio button
                ' captions.
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 0
                ddl_FilterBy.Enabled = True
                RadioButton1.Checked = True
                RadioButton1.Text = "OD Summary"
                RadioButton2.Text = "OD Detail"
                Rectangle_1.Visible = True
                Lbl_Rect1.Visible = True
                Lbl_Rect1.Text = "General Report"
                Line_Rect1.Visible = True
            ElseIf strCallType.ToUpper() = "SHIFT" Then
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 0
                ddl_FilterBy.Enabled = True
                RadioButton1.Checked = True
                RadioButton1.Text = "Employee Shift Scheduler"
                RadioButton2.Text = "Employee Shift Scheduler Group by Shift"
                Rectangle_1.Visible = True
                Lbl_Rect1.Visible = True
                Lbl_Rect1.Text = "General Report"
                Line_Rect1.Visible = True
            End If
            ' Invalidate is attached to Resize, so each resize forces a repaint and BorderPaint
            ' redraws the border at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            ' The header check box must exist before its KeyUp and MouseClick handlers are
            ' attached below.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnLoad = False
            ' chk_AllEmp is cleared and then checked, with the counters reset in between. This
            ' guarantees a real False-to-True change, so CheckedChanged fires even if the box was
            ' already checked. The counters start at every row and zero checked.
            chk_AllEmp.Checked = False
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the lookup tables in a fixed order. Each loaded table is also kept as a separate Copy
    ''' in its Dt_Search field.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            ' GetMaster(0, ...) is read from its "Master_info" table. If that table is absent, the
            ' binding below fails and is caught by this block.
            Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_COMPANY", strDbType, m_Variable.intGlobalUserID)
                Dt_Company = objMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The grid is unbound first, so rebinding starts from an empty grid.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            ' The check column is added first. The id column is created with width 0 and a False
            ' last flag, unlike the visible name column, so ids stay on each row.
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24
            ' The Copy is a separate table, so later changes to Dt_Company do not change
            ' Dt_SearchCompany.
            Dt_SearchCompany = Dt_Company.Copy()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

        Try
            Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_BRANCH", strDbType, m_Variable.intGlobalUserID)
                Dt_Branch = objMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' An extra "All" row with id 0 is added to the branch data before binding.
            Dim drBranch As DataRow = Dt_Branch.NewRow()
            drBranch("id") = 0
            drBranch("name") = "All"
            Dt_Branch.Rows.Add(drBranch)
            ' The table is sorted by id before it is handed to the combo.
            ModGeneral.SortTable(Dt_Branch, "id")
            ' The selection and items are reset before the combo switches to loading from the data
            ' table with "name" and "id".
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Branch.SourceDataString = New String() {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch
            ' The count is never zero here because the All row was just added, so index 0 is
            ' always selected.
            If Dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

        Try
            Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_DEPARTMENT", strDbType, m_Variable.intGlobalUserID)
                Dt_Department = objMaster.GetMaster(0, strDbType).Tables("Master_info")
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
            ModGeneral.ShowErrorMessage(ex)
        End Try

        Try
            Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_DESIGNATION", strDbType, m_Variable.intGlobalUserID)
                Dt_Designation = objMaster.GetMaster(0, strDbType).Tables("Master_info")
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
            ModGeneral.ShowErrorMessage(ex)
        End Try

        Try
            ' Grade, shift group and shift lookups pass 1 as the user id. The other lookups pass
            ' intGlobalUserID.
            Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = objMaster.GetMaster(0, strDbType).Tables("Master_info")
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
            ModGeneral.ShowErrorMessage(ex)
        End Try

        Try
            ' The empty table is replaced by the loaded one. If GetMaster throws, Dt_ShiftGroup
            ' stays an empty table rather than keeping an earlier one.
            Dt_ShiftGroup = New DataTable()
            Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = objMaster.GetMaster(0, strDbType).Tables("Master_info")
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
            ModGeneral.ShowErrorMessage(ex)
        End Try

        Try
            Dt_ShiftMst = New DataTable()
            Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = objMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows name, start, end and group columns. It carries both the shift
            ' id and its group id in width-0 columns.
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

            ' The employee-group and pay-group loads sit inside the shift block, each with its own
            ' Try. A failure in either is reported and skipped, but a failure earlier in the shift
            ' block skips both of them and the category load.
            Try
                Dt_EmpGrp = New DataTable()
                Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_EMPGRP", strDbType, m_Variable.intGlobalUserID)
                    Dt_EmpGrp = objMaster.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                ' Unlike the earlier grids, this grid is bound without being set to Nothing first.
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
                ModGeneral.ShowErrorMessage(ex)
            End Try

            Try
                Dt_PayGrp = New DataTable()
                Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_PAYGRP", strDbType, m_Variable.intGlobalUserID)
                    Dt_PayGrp = objMaster.GetMaster(0, strDbType).Tables("Master_info")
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
                ModGeneral.ShowErrorMessage(ex)
            End Try

            ' The employee-category table is loaded but not bound to a grid here. Any error in
            ' this load reaches the outer shift-block Catch.
            Dt_EmpGroup = New DataTable()
            Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "EMPCATEGORY_COMBO", strDbType, m_Variable.intGlobalUserID)
                Dt_EmpGroup = objMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
