' Loads the allowance dropdown, several master lists (company, department, designation, grade,
' shift group, shift, employee group), the paygroups for one allowance and the current employee
' list into checkbox grids, then narrows the employee grid by the paygroups the user ticks.
' FillCombo fills dt_Alw_Ded, which Get_Master_Id searches by the dropdown text to set intAlw_ID.
' FillGrid reads intAlw_ID when it fetches paygroups, so the paygroup grid reflects whichever
' allowance was last resolved. FilterEmpPayGrp depends on Dt_EmpList, which FillGrid builds, and
' always filters a fresh copy of it. Each master list is also copied into a Dt_Search* field.
#Region " Imports "
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
#End Region

Partial Public Class Frm_ApplyRateToAlw
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each master-list block has its own Try, so a failed query shows the error and loading moves
    ''' on to the next grid. The paygroup and employee sections sit only in the outer Try, so a
    ''' failure there skips every remaining step, including the reset of blnLoad.
    ''' </summary>
    Private Sub FillGrid()
        Try
            ' blnLoad stays True while the grids are rebuilt and goes back to False only at the
            ' end of the outer Try.
            blnLoad = True
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

            Try
                ''*********''Company Combo***************
                Using objBcl4 As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDBType, intGlobalUserID)
                    ' GetMaster is called with 0 and its "Master_info" table is taken; the same
                    ' pattern repeats for each of the first seven master lists below.
                    Dt_company = objBcl4.GetMaster(0, strDBType).Tables("Master_info")
                End Using
                ' Clearing the binding before rebinding drops columns generated from an earlier
                ' table when this method runs again.
                dgv_Company.DataSource = Nothing
                dgv_Company.DataSource = Dt_company
                dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
                dgv_Company.CreateTextBox("id", "id", 0, True, False)
                dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Company.MultiSelect = False
                dgv_Company.AllowUserToResizeRows = False
                dgv_Company.ColumnHeadersHeight = 24
                ' DataTable.Copy takes schema and rows into an independent table, so later changes
                ' to the bound Dt_company do not reach Dt_SearchCompany.
                Dt_SearchCompany = Dt_company.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try
            Try
                ''Department Combo
                Using ObjBCl2 As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDBType, intGlobalUserID)
                    dt_department = ObjBCl2.GetMaster(0, strDBType).Tables("Master_info")
                End Using
                dgv_Department.DataSource = Nothing
                dgv_Department.DataSource = dt_department
                dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Department.CreateTextBox("name", "Department", 100, True, True)
                dgv_Department.CreateTextBox("id", "id", 0, True, False)
                dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Department.AllowUserToAddRows = False
                dgv_Department.MultiSelect = False
                dgv_Department.AllowUserToResizeRows = False
                dgv_Department.ColumnHeadersHeight = 24
                Dt_SearchDepartment = dt_department.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try
            Try
                ''Designation Combo***************
                Using objBcl5 As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDBType, intGlobalUserID)
                    Dt_Designation = objBcl5.GetMaster(0, strDBType).Tables("Master_info")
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
                ''Grade Combo***************
                Using objBcl6 As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDBType, 1)
                    Dt_Grade = objBcl6.GetMaster(0, strDBType).Tables("Master_info")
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
                ''ShiftGroup Combo***************
                Dt_ShiftGroup = New DataTable
                Using objBcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDBType, 1)
                    Dt_ShiftGroup = objBcl.GetMaster(0, strDBType).Tables("Master_info")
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
                ''Shift Combo***************
                Dt_ShiftMst = New DataTable
                Using objBcl7 As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDBType, 1)
                    Dt_ShiftMst = objBcl7.GetMaster(0, strDBType).Tables("Master_info")
                End Using
                dgv_Shift.DataSource = Nothing
                dgv_Shift.DataSource = Dt_ShiftMst
                dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
                ' The shift grid shows start time, end time and group name as well as the shift
                ' name, and the group column is the one that stretches to fill.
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
                ''EmpGrp Combo***************
                Dt_EmpGrp = New DataTable
                Using objBcl3 As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDBType, intGlobalUserID)
                    Dt_EmpGrp = objBcl3.GetMaster(0, strDBType).Tables("Master_info")
                End Using
                ' The employee group grid is bound directly, without first clearing DataSource as
                ' the other grids do.
                dgv_EmpGroup.DataSource = Dt_EmpGrp
                dgv_EmpGroup.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_EmpGroup.CreateTextBox("name", "Emp Group", 100, True, True)
                dgv_EmpGroup.CreateTextBox("id", "id", 0, True, False)
                dgv_EmpGroup.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_EmpGroup.AllowUserToAddRows = False
                dgv_EmpGroup.MultiSelect = False
                dgv_EmpGroup.AllowUserToResizeRows = False
                dgv_EmpGroup.ColumnHeadersHeight = 24
                Dt_SearchEmpGrp = Dt_EmpGrp.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try
            Using ObjBcl1 As New BCLWorkforce.BCLCommonMaster(G_ConString, "PAYGRPMST_ALW", strDBType, intGlobalUserID)
                ' The paygroup query receives intAlw_ID rather than 0, and its first table is used
                ' instead of "Master_info".
                dt_Paygroup = ObjBcl1.GetMaster(intAlw_ID, strDBType).Tables(0)
            End Using
            dgv_PayGrp.DataSource = dt_Paygroup
            ' The copy is taken before the grid columns are created, so dt_FilterPaygrp holds the
            ' rows exactly as the query returned them.
            dt_FilterPaygrp = dt_Paygroup.Copy
            dgv_PayGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_PayGrp.CreateTextBox("id", "", 0, True, False)
            dgv_PayGrp.CreateTextBox("grp_name", "Paygroup", 370, True, True)
            dgv_PayGrp.CreateTextBox("app_Month", "Applicable Month", 370, True, True)
            dgv_PayGrp.Columns("grp_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_PayGrp.SelectionMode = DataGridViewSelectionMode.CellSelect

            ' The employee list is fetched with 0 as both the GetMaster argument and the
            ' constructor's last argument.
            Using ObjBcl2 As New BCLWorkforce.BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDBType, 0)
                dt_Employee = ObjBcl2.GetMaster(0, strDBType).Tables(0)
            End Using
            ' String.Format has no arguments here, so the filter is the literal text. Only rows
            ' whose left_date equals 01-01-1900 00:00:00 pass it.
            dt_Employee.DefaultView.RowFilter = String.Format("(left_date= '01-01-1900 00:00:00')")
            ' ToTable copies just the rows that pass the filter into Dt_EmpList. dt_Employee keeps
            ' all its rows, with the filter left on its DefaultView.
            Dt_EmpList = dt_Employee.DefaultView.ToTable
            dgv_EmpList.DataSource = Nothing
            ' Columns("chk") returns Nothing if the query result has no chk column, and the call
            ' then throws to the outer handler. When the column exists, SetOrdinal(0) moves it to
            ' the front of the table.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, False)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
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
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)
            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("ESICValidity", "ESICValidity", 0, True, False)
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Freezing the checkbox column keeps it in view while the wide employee grid is
            ' scrolled sideways.
            dgv_EmpList.Columns("chk").Frozen = True
            ' The label shows the count of rows that passed the left_date filter, before any
            ' paygroup filtering.
            lblNoOfEmp.Text = CStr(Dt_EmpList.Rows.Count)
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the allowance master into dt_Alw_Ded, which is the table Get_Master_Id later searches
    ''' by name.
    ''' </summary>
    Private Sub FillCombo()
        Try
            dt_Alw_Ded = New DataTable
            Using ObjBcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "ALWMST", strDBType, 0)
                dt_Alw_Ded = ObjBcl.GetMaster(0, strDBType).Tables(0)
            End Using
            ' Clearing the selection and items first stops a repeated call from stacking new
            ' entries onto the old ones.
            ddl_Allowance.SelectedIndex = -1
            ddl_Allowance.Items.Clear()
            ddl_Allowance.LoadingType = CustomComboBox.CaricamentoCombo.DaDatabase
            ' In Visual Basic, New String(3) has an upper bound of 3, so this array holds four
            ' column names: name, id, calculation_base and calculation_style.
            ddl_Allowance.SourceDataString = New String(3) {"name", "id", "calculation_base", "calculation_style"}
            ddl_Allowance.SourceDataTable = dt_Alw_Ded
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the dropdown text into an allowance id in intAlw_ID. With empty text, intAlw_ID keeps
    ''' its previous value; with text that matches no row, it becomes 0.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            If ddl_Allowance.Text.Length > 0 Then
                ' Single quotes are doubled so the name stays inside the filter literal. For
                ' example, the text "Driver's Alw" becomes name='Driver''s Alw'. The text is
                ' trimmed, and when several rows share the name, the first one wins.
                Dim Rows As DataRow() = dt_Alw_Ded.Select("name='" & ddl_Allowance.Text.Trim.Replace("'", "''") & "'")
                If Rows.Length > 0 Then
                    intAlw_ID = Rows(0)("id")
                Else
                    intAlw_ID = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Collects the ids of ticked paygroup rows into an IN clause and rebinds the employee grid to
    ''' matching rows of a fresh Dt_EmpList copy. Because it starts from the copy each time, filters
    ''' never stack on one another.
    ''' </summary>
    Private Sub FilterEmpPayGrp()
        Dim Index As Integer
        Dim chk As Integer
        Dim strPayGrp As String
        Dim sbR2 As New System.Text.StringBuilder
        Try
            For Index = 0 To dgv_PayGrp.RowCount - 1 Step 1
                ' DBNull counts as unticked. A ticked Boolean True converts to -1 in Visual Basic,
                ' which is nonzero. IIf evaluates both branches before choosing one.
                chk = (IIf(IsDBNull(dgv_PayGrp("chk", Index).Value) = True, 0, dgv_PayGrp("chk", Index).Value))
                If chk <> 0 Then
                    sbR2.Append(dgv_PayGrp("id", Index).Value & ",")
                End If
            Next
            ' With no rows ticked, "0," is appended so the IN clause stays valid; only employees
            ' whose paygroup_id is 0 then pass the filter.
            If sbR2.Length = 0 Then sbR2.Append(0 & ",")
            ' Mid drops the trailing comma. For example, ticked ids 3 and 7 build "3,7,", which
            ' becomes " and paygroup_id in (3,7)".
            strPayGrp = " and paygroup_id in (" & Mid(sbR2.ToString, 1, sbR2.Length - 1) & ")"

            dt_FilterEmp = Dt_EmpList.Copy
            ' The "employee_id>0" condition gives the " and …" clause something to attach to, and
            ' it also excludes rows whose employee_id is not positive.
            dt_FilterEmp.DefaultView.RowFilter = "employee_id>0" & strPayGrp
            ' The grid is bound to a new table made from the filtered view, so dt_FilterEmp keeps
            ' all its rows, with the filter set on its DefaultView.
            dgv_EmpList.DataSource = dt_FilterEmp.DefaultView.ToTable
            lblNoOfEmp.Text = dgv_EmpList.RowCount
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
