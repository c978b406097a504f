' Loads the report scheduler form in a NEW, MODIFY or VIEW mode and puts a saved report group's
' employee selection back onto its filter grids. The load handler builds the tab set, fills combos
' and grids, and in MODIFY and VIEW then calls SetGrid. SetGrid reads the group's stored
' selection, filters copies of the shared employee or team tables, and ticks the matching rows in
' each grid. SetGrid must run after the grids are filled, because it only walks rows that already
' exist.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class frmReportScheduler
    Inherits System.Windows.Forms.Form

#Region "Global Variables"

#End Region

#Region "Load_form"

    ''' <summary>
    ''' Turns the stored selection into ticks: "N" groups tick company, department, designation,
    ''' grade, shift group, shift and employee rows, and other groups tick only team rows. Every
    ''' "chk" column is cleared first, so ticks from earlier filling do not remain.
    ''' </summary>
    Private Sub SetGrid()
        Try
            Dim dtSelectedEmp As New DataTable
            ' Only row 0 is read, so the group must return at least one row; with none, Rows(0)
            ' throws and the Catch below reports it.
            dtSelectedEmp = GetReportGroupEmployee()

            ' Copy gives each table its own DefaultView, so the RowFilter set below leaves the
            ' shared Dt_EmpList and Dt_Team views as they were.
            Dim _Dt_EmpList As DataTable = Dt_EmpList.Copy()
            Dim _Dt_Team As DataTable = Dt_Team.Copy()

            Dim strOperator As String = ""

            If strTagType.ToUpper.Trim = "N" Then
                rdNormal.Checked = True
                rdTeam.Checked = False

                ' "ALL" means the saved selection is held as a filter expression in dtfilter. Any
                ' other value is used as a comma list of ids.
                If dtSelectedEmp.Rows(0).Item("selectedemp").ToString.ToUpper = "ALL" Then
                    strOperator = dtSelectedEmp.Rows(0).Item("dtfilter").ToString()
                    _Dt_EmpList.DefaultView.RowFilter = strOperator
                Else
                    strOperator = dtSelectedEmp.Rows(0).Item("selectedemp").ToString()
                    ' For example, selectedemp "3,7" gives the filter "employee_id in (3,7)", so
                    ' dtnew1 holds just those two employees.
                    _Dt_EmpList.DefaultView.RowFilter = "employee_id in (" & strOperator & ")"
                End If

                Dim dtnew1 As DataTable = _Dt_EmpList.DefaultView.ToTable()

                ' ToTable(True, column) returns the distinct values of one column. If employees 3
                ' and 7 both have department_id 2, Dt_department has one row and only the
                ' department grid row with id 2 gets ticked.
                Dim Dt_department As DataTable = dtnew1.DefaultView.ToTable(True, "department_id")
                Dim Dt_designation As DataTable = dtnew1.DefaultView.ToTable(True, "designation_id")
                Dim Dt_Company As DataTable = dtnew1.DefaultView.ToTable(True, "comp_id")
                Dim Dt_shiftgroup As DataTable = dtnew1.DefaultView.ToTable(True, "shift_groupid")
                Dim Dt_shift As DataTable = dtnew1.DefaultView.ToTable(True, "shift_id")
                Dim Dt_grade As DataTable = dtnew1.DefaultView.ToTable(True, "grade_id")
                Dim Dt_category As DataTable = dtnew1.DefaultView.ToTable(True, "category_id")

                Dim i, j, K, M, N, O As Int32
                Dim R As Integer
                For intRow = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRow).Value = 0
                Next

                For intRow = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRow).Value = 0
                Next

                For intRow = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRow).Value = 0
                Next
                For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRow).Value = 0
                Next
                For intRow = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRow).Value = 0
                Next

                For intRow = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRow).Value = 0
                Next

                ' Each grid row is compared with every distinct id. A match sets chk to 1, and a
                ' repeated match just sets it again. Grid rows with no match keep the 0 set above.
                For intRow = 0 To dgv_Department.Rows.Count - 1
                    For M = 0 To Dt_department.Rows.Count - 1
                        If dgv_Department.Item("id", intRow).Value = Dt_department.Rows(M).Item(0) Then
                            dgv_Department.Item("chk", intRow).Value = 1
                        End If
                    Next
                Next

                For intRow = 0 To dgv_Designation.Rows.Count - 1
                    For j = 0 To Dt_designation.Rows.Count - 1
                        If dgv_Designation.Item("id", intRow).Value = Dt_designation.Rows(j).Item(0) Then
                            dgv_Designation.Item("chk", intRow).Value = 1
                        End If
                    Next
                Next

                For intRow = 0 To dgv_Grade.Rows.Count - 1
                    For i = 0 To Dt_grade.Rows.Count - 1
                        If dgv_Grade.Item("id", intRow).Value = Dt_grade.Rows(i).Item(0) Then
                            dgv_Grade.Item("chk", intRow).Value = 1
                        End If
                    Next
                Next
                For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                    For O = 0 To Dt_shiftgroup.Rows.Count - 1
                        If dgv_ShiftGroup.Item("id", intRow).Value = Dt_shiftgroup.Rows(O).Item(0) Then
                            dgv_ShiftGroup.Item("chk", intRow).Value = 1
                        End If
                    Next
                Next
                For intRow = 0 To dgv_Shift.Rows.Count - 1
                    For N = 0 To Dt_shift.Rows.Count - 1
                        If dgv_Shift.Item("id", intRow).Value = Dt_shift.Rows(N).Item(0) Then
                            dgv_Shift.Item("chk", intRow).Value = 1
                        End If
                    Next
                Next
                For intRow = 0 To dgv_Company.Rows.Count - 1
                    For K = 0 To Dt_Company.Rows.Count - 1
                        If dgv_Company.Item("id", intRow).Value = Dt_Company.Rows(K).Item(0) Then
                            dgv_Company.Item("chk", intRow).Value = 1
                        End If
                    Next
                Next
                ' blnLoad is held True while the employee ticks change and set False afterwards.
                ' Because SetGrid runs inside the load handler, the flag is False from here until
                ' the handler's own reset.
                blnLoad = True
                For intRow = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRow).Value = 0
                Next
                For intRow = 0 To dgv_EmpList.Rows.Count - 1
                    ' CInt on the grid's employee_id throws for a non-numeric value, which ends
                    ' the method through the Catch.
                    R = CInt(dgv_EmpList.Item("employee_id", intRow).Value)
                    ' Select returns the matching rows of the filtered table, so a non-empty
                    ' result means this employee belongs to the saved selection.
                    Dim rw As DataRow() = dtnew1.Select("employee_id =" + R.ToString())
                    If rw.Length > 0 Then
                        dgv_EmpList.Item("chk", intRow).Value = 1
                    End If
                Next
                blnLoad = False
            Else
                rdTeam.Checked = True
                rdNormal.Checked = False

                ' In the "ALL" case the stored filter is set on the employee copy, not the team
                ' copy. That leaves _Dt_Team unfiltered, so dtTeam1 holds every team row.
                If dtSelectedEmp.Rows(0).Item("selectedemp").ToString.ToUpper = "ALL" Then
                    strOperator = dtSelectedEmp.Rows(0).Item("dtfilter").ToString()
                    _Dt_EmpList.DefaultView.RowFilter = strOperator
                Else
                    strOperator = dtSelectedEmp.Rows(0).Item("selectedemp").ToString()
                    _Dt_Team.DefaultView.RowFilter = "emp_userid in (" & strOperator & ")"
                End If

                Dim dtTeam1 As DataTable = _Dt_Team.DefaultView.ToTable()

                For intRow = 0 To dgvTeam.Rows.Count - 1
                    dgvTeam.Item("chk", intRow).Value = 0
                Next

                For intRow = 0 To dgvTeam.Rows.Count - 1
                    For i = 0 To dtTeam1.Rows.Count - 1
                        ' Team rows are matched on emp_userid, the same column the team filter
                        ' above uses.
                        If dgvTeam.Item("emp_userid", intRow).Value = dtTeam1.Rows(i).Item("emp_userid") Then
                            dgvTeam.Item("chk", intRow).Value = 1
                        End If
                    Next
                Next

            End If
        Catch ex As Exception
            ' Any failure, including a missing row 0 or a bad filter expression, is shown to the
            ' user instead of being thrown out of the form.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' blnLoad stays True while the form is being built. The tab control is rebuilt in a fixed
    ''' order, so the tabs always appear in the same sequence whatever state the designer left.
    ''' </summary>
    Private Sub frm_ReportCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            TC_Filteration.TabPages.Clear()

            TC_Filteration.TabPages.Add(tabReports)
            TC_Filteration.TabPages.Add(tp_Main)
            TC_Filteration.TabPages.Add(tp_Company)
            TC_Filteration.TabPages.Add(tp_Department)
            TC_Filteration.TabPages.Add(tp_Designation)
            TC_Filteration.TabPages.Add(tp_Grade)
            TC_Filteration.TabPages.Add(tp_Shift)
            TC_Filteration.TabPages.Add(tp_Employee)
            ' NEW takes a fresh group id from LoadMaxID and fills empty grids. MODIFY and VIEW
            ' load the saved group with FillData and restore its ticks with SetGrid.
            If strCallType.ToUpper = "NEW" Then
                Me.intReportGroupID = LoadMaxID()
                Fill_AllGrid()
                Fill_AllCombo()
                Fill_GridEmployee()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                Fill_AllCombo()

                FillData()
                ' The "N" tag keeps all filter tabs. Any other tag removes the six detail tabs and
                ' shows the team tab instead.
                If strTagType.ToUpper.Trim = "N" Then
                Else
                    TC_Filteration.TabPages.Remove(tp_Company)
                    TC_Filteration.TabPages.Remove(tp_Department)
                    TC_Filteration.TabPages.Remove(tp_Designation)
                    TC_Filteration.TabPages.Remove(tp_Grade)
                    TC_Filteration.TabPages.Remove(tp_Shift)
                    TC_Filteration.TabPages.Remove(tp_Employee)
                    TC_Filteration.TabPages.Add(tcTeam)
                End If

                ' The grids are filled before SetGrid, because SetGrid only ticks rows that
                ' already exist.
                Fill_AllGrid()
                Fill_GridEmployee()
                SetGrid()

            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_AllCombo()
                FillData()
                If strTagType.ToUpper.Trim = "N" Then
                Else
                    TC_Filteration.TabPages.Remove(tp_Company)
                    TC_Filteration.TabPages.Remove(tp_Department)
                    TC_Filteration.TabPages.Remove(tp_Designation)
                    TC_Filteration.TabPages.Remove(tp_Grade)
                    TC_Filteration.TabPages.Remove(tp_Shift)
                    TC_Filteration.TabPages.Remove(tp_Employee)
                    TC_Filteration.TabPages.Add(tcTeam)
                End If

                Fill_AllGrid()
                Fill_GridEmployee()
                SetGrid()
                ' VIEW runs the same loading as MODIFY, then locks the form: grids become
                ' read-only, every select-all box is disabled and saving is turned off.
                Enable_False(Me)
                dgv_Report.ReadOnly = True
                dgv_Company.ReadOnly = True
                chk_AllComp.Enabled = False

                dgv_Branch.ReadOnly = True
                chk_AllBranch.Enabled = False

                dgv_Department.ReadOnly = True
                chk_AllDept.Enabled = False

                dgv_Designation.ReadOnly = True
                chk_AllDesig.Enabled = False

                dgv_Grade.ReadOnly = True
                chk_AllGrade.Enabled = False

                dgv_ShiftGroup.ReadOnly = True
                chk_AllShiftGroup.Enabled = False

                dgv_Shift.ReadOnly = True
                chk_AllShift.Enabled = False

                dgv_EmpList.ReadOnly = True
                dgvTeam.ReadOnly = True
                chkAllTeam.Enabled = False
                btn_Save.Enabled = False
            End If

            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_MachineNo.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Leave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            ' Resize calls Invalidate, so BorderPaint redraws the border at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            ' The header checkbox is created before its KeyUp and MouseClick handlers are
            ' attached, so those handlers are bound to a control that exists.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            Check_All_Control()
            ' In VIEW the header checkbox is disabled after Check_All_Control runs, so the last
            ' word on it belongs to the read-only mode.
            If strCallType.ToUpper = "VIEW" Then
                HeaderCheckBox.Enabled = False
            End If

            ' Clearing blnLoad marks the end of form setup.
            blnLoad = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
