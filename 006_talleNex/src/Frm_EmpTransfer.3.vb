' Supports moving employees between master values: it loads the current employees into a checkbox
' grid, turns the names chosen in the branch, department, company and employee-group combos into
' ids, and fills ddl_newtext with the values an employee could be moved to. The master DataTables
' declared below are shared state. Get_Master_Id reads ids out of them by name, and
' Bind_FilterCombo filters their DefaultView so the current value is left out. Picking an
' attribute in ddl_SelectText rebinds the text combo first and then refilters the grid. Each time
' the target list is rebuilt, every grid row's check is cleared.
Imports BCLWorkforce
Imports System.ServiceProcess
Imports System.IO.Path
Imports System.Text.RegularExpressions
Imports System
Imports Microsoft.Win32
Imports System.CodeDom.Compiler
Imports System.Net.Mail
Imports System.Data.OleDb
Partial Public Class Frm_EmpTransfer
    Inherits System.Windows.Forms.Form

    Dim blnDataLoad As Boolean = True
    ''' <summary>
    ''' Cached master tables, one per attribute. Get_Master_Id looks names up in them, and
    ''' Bind_FilterCombo sets a RowFilter on their DefaultView. That filter stays on the view until
    ''' it is set again, so anything else that reads the same DefaultView sees only the filtered
    ''' rows.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_Location As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Comapny As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_Record As New DataTable
    Dim Dt_Record1 As New DataTable
    Dim Dt_shift As New DataTable
    Dim DT_Employee As New DataTable
    Dim Dt_NewBranch As New DataTable
    Dim Dt_grade As New DataTable
    Dim Dt_shiftgrp As New DataTable
    Dim Dt_leavegrp As New DataTable
    Dim Dt_holidaygrp As New DataTable
    Dim Dt_design As New DataTable
    Dim Dt_leavegrp2 As New DataTable

    ''' <summary>
    ''' Turns each combo's displayed name into its id by searching the matching cached table with
    ''' DataTable.Select. Single quotes are doubled so a name like O'Neil becomes name='O''Neil' and
    ''' does not break the filter expression. The first matching row supplies the id, and 0 is
    ''' stored when nothing matches. If a combo's text is empty, its id field is left unchanged
    ''' rather than reset.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            Dim dr() As DataRow
            ' The length test uses the untrimmed text, so a combo holding only spaces passes it.
            ' That text then trims to empty and looks up name=''.
            If ddl_branch.Text.Length > 0 Then
                dr = Dt_Location.Select("name='" & ddl_branch.Text.Trim.Replace("'", "''") & "'")
                If dr.Length > 0 Then
                    intMaster_Filter1_Id = dr(0)("id")
                Else
                    intMaster_Filter1_Id = 0
                End If
            End If
            If ddl_department.Text.Length > 0 Then
                dr = Dt_Department.Select("name='" & ddl_department.Text.Trim.Replace("'", "''") & "'")
                If dr.Length > 0 Then
                    intMaster_Filter2_Id = dr(0)("id")
                Else
                    intMaster_Filter2_Id = 0
                End If
            End If
            If ddl_company.Text.Length > 0 Then
                ' The company table is keyed by company_nm rather than name, unlike the other
                ' three lookups.
                dr = Dt_Comapny.Select("company_nm='" & ddl_company.Text.Trim.Replace("'", "''") & "'")
                If dr.Length > 0 Then
                    intCompany_Id = dr(0)("id")
                Else
                    intCompany_Id = 0
                End If
            End If
            If ddl_EmpGroup.Text.Length > 0 Then
                dr = Dt_EmpGroup.Select("name='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'")
                If dr.Length > 0 Then
                    intEmp_category_Id = dr(0)("id")
                Else
                    intEmp_category_Id = 0
                End If
            End If

            ' Runs only after the four ids above have been stored, and is skipped if any lookup
            ' throws.
            GetComboId()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the employee list from BCLCommonMaster under the CURRENTEMPTRANSFER key and binds the
    ''' Master_info table to the grid. It then declares the grid columns, starting with the chk
    ''' checkbox that marks which employees are selected. The Using block disposes the master object
    ''' as soon as the table has been taken from it.
    ''' </summary>
    Private Sub Fill_EmployeeGrid()
        Try
            Using _ClsCommon As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CURRENTEMPTRANSFER", Me.strDatabaseType, 1)
                DT_Employee = _ClsCommon.GetMaster(0, Me.strDatabaseType).Tables("Master_info")
            End Using
            ' Clearing the source first detaches the grid from its previous table before
            ' DT_Employee is attached.
            dgv_CurrentEmpList.DataSource = Nothing
            dgv_CurrentEmpList.DataSource = DT_Employee
            ' The column names passed here must match the column names in Master_info for the
            ' cells to show bound data.
            dgv_CurrentEmpList.CreateCheckBox("chk", "", 30, True, True, False, False)
            dgv_CurrentEmpList.CreateTextBox("Employee Code", "Employee Code", 120, True, True)
            dgv_CurrentEmpList.CreateTextBox("Card No", "Card No", 90, True, True)
            dgv_CurrentEmpList.CreateTextBox("Employee Name", "Name", 150, True, True)
            dgv_CurrentEmpList.CreateTextBox("company_nm", "Company Name", 150, True, True)
            dgv_CurrentEmpList.CreateTextBox("Branch", "Branch/Location", 100, True, True)
            dgv_CurrentEmpList.CreateTextBox("Department", "Department", 100, True, True)
            dgv_CurrentEmpList.CreateTextBox("Designation", "Designation", 100, True, True)
            dgv_CurrentEmpList.CreateTextBox("Category", "Emp Group", 100, True, True)
            dgv_CurrentEmpList.CreateTextBox("holidaygrp", "Holiday Group", 110, True, True)
            dgv_CurrentEmpList.CreateTextBox("leavegrp", "Leave Group", 110, True, True)
            dgv_CurrentEmpList.CreateTextBox("shiftgrp", "Shift group", 100, True, True)
            dgv_CurrentEmpList.CreateTextBox("Grade", "Grade", 90, True, True)
            ' These id columns carry the employee's current ids next to the display columns above
            ' them. Each is created with a width argument of 0.
            dgv_CurrentEmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_CurrentEmpList.CreateCheckBox("is_active", "Is Active ?", 100, True, False, False, False)
            dgv_CurrentEmpList.CreateTextBox("comp_id", "comp_id", 0, False, False)
            dgv_CurrentEmpList.CreateTextBox("branch_id", "branch_id", 0, False, False)
            dgv_CurrentEmpList.CreateTextBox("department_id", "department_id", 0, False, False)
            dgv_CurrentEmpList.CreateTextBox("category_id", "category_id", 0, False, False)
            dgv_CurrentEmpList.CreateTextBox("designation_id", "designation_id", 0, False, False)
            dgv_CurrentEmpList.CreateTextBox("leave_group", "leave_group", 0, False, False)
            dgv_CurrentEmpList.CreateTextBox("holiday_group", "holiday_group", 0, False, False)
            dgv_CurrentEmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, False, False)
            dgv_CurrentEmpList.CreateTextBox("employee_id", "employee_id", 0, False, False)
            dgv_CurrentEmpList.CreateTextBox("row_num", "row_num", 50, False, False)
            ' Blocks the blank new row and limits selection to one cell at a time, so only the
            ' existing employee rows appear and can be acted on.
            dgv_CurrentEmpList.AllowUserToAddRows = False
            dgv_CurrentEmpList.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_CurrentEmpList.MultiSelect = False
            dgv_CurrentEmpList.AllowUserToResizeRows = False
            ' chk is the only column switched to editable here, so ticking employees is the only
            ' edit this method enables.
            dgv_CurrentEmpList.Columns("chk").ReadOnly = False
            dgv_CurrentEmpList.Columns("chk").DefaultCellStyle.BackColor = Color.White
            ' Freezing chk, Employee Code and Card No keeps the selection box and identifiers in
            ' view while the wider column set scrolls horizontally.
            dgv_CurrentEmpList.Columns("chk").Frozen = True
            dgv_CurrentEmpList.Columns("Employee Code").Frozen = True
            dgv_CurrentEmpList.Columns("Card No").Frozen = True
            ' Every column is made NotSortable, so clicking a header never reorders the rows and
            ' the grid keeps the row order of DT_Employee.
            For Each dc As DataGridViewColumn In dgv_CurrentEmpList.Columns
                dc.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Stores the caller's arguments before InitializeComponent runs, so intEmpID, strCallType and
    ''' strDatabaseType already hold their values when the controls are created. If strDbtype is
    ''' omitted, the database type defaults to "SQL" and the id to 0.
    ''' </summary>
    Public Sub New(ByVal CallType As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal strDbtype As String = "SQL")

        intEmpID = intMst_Id
        blnLoad = True
        strCallType = CallType
        strDatabaseType = strDbtype
        strDatabaseType = strDbtype
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Reacts to a new attribute being chosen. BindDdltext runs before Filter_MasterGrid, and an
    ''' exception from either is passed to ShowErrorMessage.
    ''' </summary>
    Private Sub ddl_SelectText_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_SelectText.SelectedIndexChanged
        Try
            BindDdltext()
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ddl_newtext for the attribute named in ddl_SelectText, offering every value except
    ''' the one shown in ddl_text. For example, if ddl_text shows Head Office and the attribute is
    ''' BRANCH, the filter becomes name &lt;&gt;'Head Office' and every other branch is listed. If
    ''' ddl_SelectText matches none of the eight names, nothing is changed.
    ''' </summary>
    Private Sub Bind_FilterCombo()
        Try
            If ddl_SelectText.Text = "COMPANY" Then

                ' Clears every tick before the target list changes, so employees picked for one
                ' attribute are not carried into another.
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList("chk", intRowCheck).Value = 0
                Next

                Dt_Comapny.DefaultView.RowFilter = "company_nm <>'" & ddl_text.Text.Replace("'", "''") & "'"
                ' ToTable copies only the rows that pass the filter, and that copy becomes the
                ' combo's data source.
                dt_comp = Dt_Comapny.DefaultView.ToTable
                ' The selection is reset and the items cleared before the new source is assigned,
                ' so no item from the previous attribute remains.
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaX_DataTable
                ddl_newtext.SourceDataString = New String() {"company_nm", "id"}
                Me.ddl_newtext.SourceDataTable = dt_comp
                ' The first remaining value is preselected. If the filter leaves no rows, the
                ' index stays at -1.
                If Me.ddl_newtext.Items.Count > 0 Then _
                  Me.ddl_newtext.SelectedIndex = 0
            ElseIf ddl_SelectText.Text = "BRANCH" Then

                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList("chk", intRowCheck).Value = 0
                Next

                ' ddl_text.Text is compared without trimming here, unlike the trimmed lookup in
                ' Get_Master_Id.
                Dt_Location.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_branch = Dt_Location.DefaultView.ToTable
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaX_DataTable
                ddl_newtext.SourceDataString = New String() {"name", "id"}
                Me.ddl_newtext.SourceDataTable = dttmp_branch
                If Me.ddl_newtext.Items.Count > 0 Then _
                  Me.ddl_newtext.SelectedIndex = 0
            ElseIf ddl_SelectText.Text = "DEPARTMENT" Then

                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList("chk", intRowCheck).Value = 0
                Next

                Dt_Department.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_dept = Dt_Department.DefaultView.ToTable
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaX_DataTable
                ' Only the name column is passed to the combo for departments, whereas the company
                ' and branch branches pass both name and id.
                ddl_newtext.SourceDataString = New String() {"name"}
                Me.ddl_newtext.SourceDataTable = dttmp_dept
                If Me.ddl_newtext.Items.Count > 0 Then _
                  Me.ddl_newtext.SelectedIndex = 0
            ElseIf ddl_SelectText.Text = "DESIGNATION" Then


                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList("chk", intRowCheck).Value = 0
                Next

                Dt_design.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_design = Dt_design.DefaultView.ToTable
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaX_DataTable
                ddl_newtext.SourceDataString = New String() {"name"}
                Me.ddl_newtext.SourceDataTable = dttmp_design
                If Me.ddl_newtext.Items.Count > 0 Then _
                  Me.ddl_newtext.SelectedIndex = 0
            ElseIf ddl_SelectText.Text = "GRADE" Then


                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList("chk", intRowCheck).Value = 0
                Next

                Dt_grade.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_grade = Dt_grade.DefaultView.ToTable
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaX_DataTable
                ddl_newtext.SourceDataString = New String() {"name", "id"}
                Me.ddl_newtext.SourceDataTable = dttmp_grade
                If Me.ddl_newtext.Items.Count > 0 Then _
                  Me.ddl_newtext.SelectedIndex = 0
            ElseIf ddl_SelectText.Text = "EMPLOYEE GROUP" Then


                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList("chk", intRowCheck).Value = 0
                Next

                Dt_EmpGroup.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_empgrp = Dt_EmpGroup.DefaultView.ToTable
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaX_DataTable
                ddl_newtext.SourceDataString = New String() {"name", "id"}
                Me.ddl_newtext.SourceDataTable = dttmp_empgrp
                If Me.ddl_newtext.Items.Count > 0 Then _
                  Me.ddl_newtext.SelectedIndex = 0
            ElseIf ddl_SelectText.Text = "HOLIDAY GROUP" Then


                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList("chk", intRowCheck).Value = 0
                Next

                ' Holiday groups are keyed by group_name, so both the filter and the combo's data
                ' string use that column.
                Dt_holidaygrp.DefaultView.RowFilter = "group_name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dt_holiday = Dt_holidaygrp.DefaultView.ToTable
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaX_DataTable
                ddl_newtext.SourceDataString = New String() {"group_name", "id"}
                Me.ddl_newtext.SourceDataTable = dt_holiday
                If Me.ddl_newtext.Items.Count > 0 Then _
                  Me.ddl_newtext.SelectedIndex = 0
            ElseIf ddl_SelectText.Text = "SHIFT GROUP" Then

                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList("chk", intRowCheck).Value = 0
                Next


                ' Same pattern as the other branches: filter out the current shift group, copy the
                ' remaining rows, and rebind ddl_newtext with the first item selected.
                Dt_shiftgrp.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_shiftgrp = Dt_shiftgrp.DefaultView.ToTable
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaX_DataTable
                ddl_newtext.SourceDataString = New String() {"name", "id"}
                Me.ddl_newtext.SourceDataTable = dttmp_shiftgrp
                If Me.ddl_newtext.Items.Count > 0 Then _
                  Me.ddl_newtext.SelectedIndex = 0
            End If
        Catch ex As Exception
            ' Any failure while filtering or rebinding is passed to ShowErrorMessage. By then some
            ' rows' checks may already have been cleared.
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
