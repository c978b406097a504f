' Loads the salary-increment screen's lookup grids and shows one employee's allowances, with the
' increased amounts worked out from the increments typed per allowance head. FillGrid fetches each
' master list through BCLWorkforce.BCLCommonMaster.GetMaster, binds it to its grid, and keeps a
' separate copy in a matching Dt_Search table. It then builds the employee list and calls
' Fill_Emp_Wise_Allowance for the first employee. The shared flag blnLoad gates that call:
' Fill_Emp_Wise_Allowance does nothing while blnLoad is True, so FillGrid clears the flag just
' around its own call. Fill_Emp_Wise_Allowance reads the Value entries in dgv_Alw_Ded_Heads,
' applies them to the fetched allowance rows when blnIncrement is True, and binds a copy of the
' result to dgv_EmpWiseAlw.
Partial Public Class frm_SalaryIncrement
    Inherits System.Windows.Forms.Form

    Private Sub FillGrid()
        Try
            ' Setting blnLoad first makes any call to Fill_Emp_Wise_Allowance made while the grids
            ' are being bound return at once; FillGrid clears it itself only for the final call on
            ' the first employee.
            blnLoad = True
            Try
                ' Each master list is loaded inside its own Try, so a failed fetch or bind only
                ' reports the error through ShowErrorMessage, and the lists after it still load.
                Using cmmCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                    Dt_company = cmmCommon.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                ' Clearing the binding first makes the grid drop the columns it generated for any
                ' earlier table before the fresh one is bound.
                dgv_Company.DataSource = Nothing
                dgv_Company.DataSource = Dt_company
                dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
                ' Key columns such as id are created with zero width, so they stay in the bound
                ' data where code can read them by name without taking visible space.
                dgv_Company.CreateTextBox("id", "id", 0, True, False)
                dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Company.MultiSelect = False
                dgv_Company.AllowUserToResizeRows = False
                dgv_Company.ColumnHeadersHeight = 24
                ' DataTable.Copy copies schema and rows into a separate table, so later changes to
                ' Dt_company or its grid do not reach Dt_SearchCompany; each list below keeps a
                ' copy the same way.
                Dt_SearchCompany = Dt_company.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            Try
                Using cmmd As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                    dt_Branch = cmmd.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                dgv_Branch.DataSource = Nothing
                dgv_Branch.DataSource = dt_Branch
                dgv_Branch.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Branch.CreateTextBox("name", "Branch/Location", 100, True, True)
                dgv_Branch.CreateTextBox("id", "id", 0, True, False)
                dgv_Branch.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Branch.MultiSelect = False
                dgv_Branch.AllowUserToResizeRows = False
                dgv_Branch.ColumnHeadersHeight = 24
                Dt_SearchBranch = dt_Branch.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try
            Try
                Using cmmd As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                    dt_department = cmmd.GetMaster(0, strDbType).Tables("Master_info")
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
                Using cmmd As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                    Dt_Designation = cmmd.GetMaster(0, strDbType).Tables("Master_info")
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
                ' The grade, shift group and shift lists pass 1 as the last constructor argument,
                ' where the other lists pass intGlobalUserID.
                Using m_cmmCommon1 As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                    Dt_Grade = m_cmmCommon1.GetMaster(0, strDbType).Tables("Master_info")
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
                ' The new empty table is replaced by the fetched one; if the fetch throws,
                ' Dt_ShiftGroup is left as this empty table and is not bound.
                Dt_ShiftGroup = New DataTable
                Using m_cmmCommon1 As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                    Dt_ShiftGroup = m_cmmCommon1.GetMaster(0, strDbType).Tables("Master_info")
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
                Using m_cmmCommon1 As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                    Dt_ShiftMst = m_cmmCommon1.GetMaster(0, strDbType).Tables("Master_info")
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
                Dt_SearchShiftMst = Dt_ShiftMst.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try
            Try
                Dt_EmpGrp = New DataTable
                Using m_cmmCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                    Dt_EmpGrp = m_cmmCommon.GetMaster(0, strDbType).Tables("Master_info")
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
                Dt_SearchEmpGrp = Dt_EmpGrp.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try
            Try
                Dt_PayGrp = New DataTable
                Using m_cmmCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                    Dt_PayGrp = m_cmmCommon.GetMaster(0, strDbType).Tables("Master_info")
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
                Dt_AlwHead = New DataTable
                ' The allowance heads table gets an extra Value column, and
                ' Fill_Emp_Wise_Allowance reads that column back per row together with id and
                ' name.
                Using m_cmmCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "ALWMST", strDbType, intGlobalUserID)
                    Dt_AlwHead = m_cmmCommon.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                ' This adds the column where the increment for each head is entered. Because it is
                ' typed Decimal, fractional percentages and amounts can be stored.
                Dt_AlwHead.Columns.Add("Value", GetType(Decimal))
                dgv_Alw_Ded_Heads.DataSource = Dt_AlwHead
                dgv_Alw_Ded_Heads.CreateTextBox("name", "Name", 50, True, True)
                dgv_Alw_Ded_Heads.CreateTextBox("id", "id", 0, True, False)
                dgv_Alw_Ded_Heads.CreateTextBox("calculation_base", "", 0, True, False)
                dgv_Alw_Ded_Heads.CreateTextBox("calculation_style", "Calc Style", 90, True, True)
                ' Value is the column bound to the Decimal column added above, and the only one of
                ' this grid whose fourth argument is False.
                dgv_Alw_Ded_Heads.CreateTextBox("Value", "Value", 150, False, True)
                dgv_Alw_Ded_Heads.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Alw_Ded_Heads.AllowUserToAddRows = False
                dgv_Alw_Ded_Heads.MultiSelect = False
                dgv_Alw_Ded_Heads.AllowUserToResizeRows = False
                dgv_Alw_Ded_Heads.ColumnHeadersHeight = 24
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try
            ' The employee list sits outside any inner Try, so a failure here goes to the outer
            ' handler and skips the rest of FillGrid, including the allowance fill.
            Using cmmCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, 0)
                Dt_employee = cmmCommon.GetMaster(0, strDbType).Tables(0)
            End Using
            'filter records on employee list
            Dt_employee.DefaultView.RowFilter = String.Format("(left_date= '01-01-1900 00:00:00')")
            ' ToTable copies only the rows passing the filter into a new table, so Dt_EmpList, its
            ' grid and the count label hold just those rows, while Dt_employee keeps them all.
            Dt_EmpList = Dt_employee.DefaultView.ToTable
            dgv_EmpList.DataSource = Nothing
            ' Moving chk to ordinal 0 before binding puts the checkbox column first in the grid;
            ' freezing it below keeps it in view when the wide list is scrolled sideways.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, False)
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

            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dgv_EmpList.Columns("chk").Frozen = True
            ' The count is taken from the filtered table, so it matches the rows shown in
            ' dgv_EmpList.
            lbl_No_of_Emp.Text = "No. of Employees :" & Dt_EmpList.Rows.Count
            ' blnLoad must be False for the next call, or Fill_Emp_Wise_Allowance would return at
            ' its guard without loading anything.
            blnLoad = False
            ' With an empty filtered list, Rows(0) throws IndexOutOfRangeException and the outer
            ' handler reports it; blnLoad is then left False, because the next line is never
            ' reached.
            Fill_Emp_Wise_Allowance(Dt_EmpList.Rows(0).Item("employee_id").ToString)
            blnLoad = True

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Emp_id is an Integer, so the string passed by FillGrid is converted on the call. The method
    ''' fetches that employee's allowance rows, fills Incr_Amount in increment mode, and rebinds
    ''' dgv_EmpWiseAlw.
    ''' </summary>
    Private Sub Fill_Emp_Wise_Allowance(ByVal Emp_id As Integer)
        ' Nothing runs while blnLoad is True, which is the state FillGrid keeps for most of its
        ' own run.
        If blnLoad = True Then Exit Sub
        Dim Dt_Alw_Detail As New DataTable
        Try
            Using CmdEarning As New BCLWorkforce.BCLCommonMaster(G_ConString, "ALW_DETAIL", strDbType, intGlobalUserID)
                ' The result replaces the form-level Dt_Alw_Detail_Emp on every call, so
                ' Incr_Amount values worked out for an earlier employee are not kept.
                Dt_Alw_Detail_Emp = CmdEarning.GetMaster(Emp_id, strDbType).Tables("Master_info")
            End Using
            ' Outside increment mode the rows are shown exactly as fetched and the Incr_Amount
            ' column is hidden further down.
            If blnIncrement = True Then
                Dim intId As Integer
                Dim block_value As Double
                Dim calculation_style As String
                For intRowCnt As Integer = 0 To dgv_Alw_Ded_Heads.RowCount - 1
                    ' A DBNull Value is read as 0, so heads left blank, zero or negative are
                    ' skipped, and their allowance rows keep the Incr_Amount the query returned.
                    If Val(IIf(IsDBNull(dgv_Alw_Ded_Heads.Item("Value", intRowCnt).Value), 0, dgv_Alw_Ded_Heads.Item("Value", intRowCnt).Value)) <= 0 Then
                        Continue For
                    End If
                    ' The head's id is matched against alw_id in the employee's rows; a head with
                    ' no matching row changes nothing.
                    intId = dgv_Alw_Ded_Heads.Item("id", intRowCnt).Value
                    block_value = Val(dgv_Alw_Ded_Heads.Item("value", intRowCnt).Value)
                    calculation_style = dgv_Alw_Ded_Heads.Item("Calculation_style", intRowCnt).Value
                    ' The increment type is compared with two exact strings; any other selected
                    ' value leaves every row unchanged.
                    If ddl_IncrementType.SelectedValue = "Percentage Base" Then
                        ' This asks for confirmation. Answering No clears this head's value, so its
                        ' percentage above 100 is neither shown nor saved, and Process must run again.
                        If block_value > 100 Then
                            If MessageBox.Show("Do you really want to make the percentage of " & dgv_Alw_Ded_Heads.Item("name", intRowCnt).Value & " greater than 100", "Warining", MessageBoxButtons.YesNo, MessageBoxIcon.Error) <> DialogResult.Yes Then
                                dgv_Alw_Ded_Heads.Item("Value", intRowCnt).Value = DBNull.Value
                                btn_Process.Enabled = True
                                Continue For
                            End If
                        End If
                        ' Rows must carry alw_id, alw_amount and Incr_Amount, because both
                        ' branches read or write them by name.
                        For Each dr As DataRow In Dt_Alw_Detail_Emp.Rows
                            If dr.Item("alw_id") = intId Then
                                ' The percentage is applied to the current amount and added to it.
                                ' For example, alw_amount 2000 with Value 10 gives 2000 + (2000 /
                                ' 100) * 10 = 2200.
                                dr.Item("Incr_Amount") = dr.Item("alw_amount") + ((dr.Item("alw_amount") / 100) * block_value)
                            End If
                        Next

                    ElseIf ddl_IncrementType.SelectedValue = "Fixed Amount" Then
                        For Each dr As DataRow In Dt_Alw_Detail_Emp.Rows
                            If dr.Item("alw_id") = intId Then
                                ' A fixed increment is added as it stands. For example, alw_amount
                                ' 2000 with Value 500 gives 2500.
                                dr.Item("Incr_Amount") = block_value + dr.Item("alw_amount")
                            End If
                        Next

                    End If
                Next
            End If
            ' The grid is given a further copy built through DefaultView.ToTable, so edits made in
            ' dgv_EmpWiseAlw do not write back into Dt_Alw_Detail_Emp.
            Dt_Alw_Detail = Dt_Alw_Detail_Emp.Copy
            dgv_EmpWiseAlw.DataSource = Dt_Alw_Detail.DefaultView.ToTable
            dgv_EmpWiseAlw.CreateTextBox("month_date", "", 0, True, False)
            dgv_EmpWiseAlw.CreateTextBox("employee_id", "id", 0, True, False)
            dgv_EmpWiseAlw.CreateTextBox("alw_id", "", 0, True, False)
            dgv_EmpWiseAlw.CreateTextBox("alw_name", "Name", 100, True, True)
            dgv_EmpWiseAlw.CreateTextBox("alw_nature", "", 0, True, False)
            dgv_EmpWiseAlw.CreateTextBox("calculation_style", "Calc Style", 100, True, True)
            dgv_EmpWiseAlw.CreateTextBox("alw_amount", "Value", 100, True, True)
            ' Incr_Amount is shown only in increment mode. Otherwise it is created with zero width
            ' like the other key columns, so the grid layout stays the same in both modes.
            If blnIncrement = True Then
                dgv_EmpWiseAlw.CreateTextBox("Incr_Amount", "Incr Amount", 100, True, True)
            Else
                dgv_EmpWiseAlw.CreateTextBox("Incr_Amount", "", 0, True, False)
            End If
            dgv_EmpWiseAlw.Columns("alw_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_EmpWiseAlw.AllowUserToAddRows = False
            dgv_EmpWiseAlw.MultiSelect = False
            dgv_EmpWiseAlw.AllowUserToResizeRows = False
            dgv_EmpWiseAlw.ColumnHeadersHeight = 24
            ' This line is reached only when no step above threw; blnLoad was already False to get
            ' past the guard, so it stays False and later calls are not blocked.
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
