' Drives the filter panel of a report form. Each master grid (department, designation, grade,
' shift group, shift, employee group, pay group) pairs with a search box, a label and a clear
' button, and the employee list has its own set. Entering a cell records its column name in
' strFieldNm, and typing in a grid forwards the key to that grid's search box. The search box's
' TextChanged then calls Search_Master_TextChanged with the grid, its tables and strFieldNm. Radio
' buttons rebuild the filter-by and group-by lists, and group-checkbox edits, the branch choice
' and check-all call Filter_EmployeeList; handlers return early while blnLoad is True.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frm_ReportCallerGraph
    Inherits System.Windows.Forms.Form

    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            ' While blnLoad is True the handler returns before touching strFieldNm or the label,
            ' so cell entries raised while blnLoad is set leave both unchanged.
            If blnLoad Then
                Exit Sub
            End If
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            ' The label shows the header text rather than the column name, e.g. entering a column
            ' whose HeaderText is "Name" sets it to "Search Name".
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            ' Passes the typed character to Data_Grid_KeyPress along with the department search
            ' box, so typing while the grid has focus feeds that box and, through its TextChanged
            ' handler, the search.
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchDesig_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ' Passes strFieldNm, which the last CellEnter in any grid may have set, together with
            ' the full designation table and its search table.
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Any grid's CellEnter overwrites the same strFieldNm, so the value a search box
            ' passes depends on which grid was entered last, not on which box is being typed in.
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchGrade_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Unlike most grids here, the shift-group and shift grids update only strFieldNm and
            ' have no search label to change.
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            ' Same call shape as the other master searches: full table, grid, shared column name,
            ' search box, search table.
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' The row-header check runs only when the employee list has rows; with zero rows the
            ' search always proceeds.
            If dgv_EmpList.RowCount > 0 Then
                ' A current cell with ColumnIndex -1 stops the search before Filter_forSearch is
                ' called, so the text change is ignored.
                If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then
                    Exit Sub
                End If
            End If
            ' The employee search builds its source table fresh from Filter_forSearch on each
            ' keystroke, unlike the masters, which use stored tables.
            Dim dtDatasource As DataTable = Filter_forSearch()
            ' The same table is passed as both the source and the search table, so no separate
            ' search copy is kept for the employee list.
            Search_Master_TextChanged(dtDatasource, dgv_EmpList, strFieldNm, txt_Search, dtDatasource)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            ' Also updates lbl_Search, so the employee label follows the entered column in the
            ' same way as the master labels.
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            If dgv_EmpList.RowCount > 0 Then
                ' Keys pressed while the current cell is in the first column are not forwarded to
                ' txt_Search when the list has rows.
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If
            ' A space typed while txt_Search is empty is dropped, so a search never starts with a
            ' leading space; once text exists, spaces pass through.
            If txt_Search.Text.Length = 0 And e.KeyChar = ChrW(Keys.Space) Then
                Exit Sub
            End If
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Compares strCallType upper-cased, so "daily", "Daily" and "DAILY" all take the first branch;
    ''' any other value leaves Caller and ddl_FilterBy unchanged.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rdbdailtperformance.Checked = True Then
            If strCallType.ToUpper() = "DAILY" Then
                Caller = 3
            ElseIf strCallType.ToUpper() = "MONTHLY" Then
                Caller = 6
            ElseIf strCallType.ToUpper() = "SALARY" Then
                Caller = 4
                ' With the three-item list that the CheckedChanged handlers restore ("Date Wise",
                ' "Period Wise", "Month Wise"), index 2 selects "Month Wise", and disabling the
                ' box keeps it there.
                ddl_FilterBy.SelectedIndex = 2
                ddl_FilterBy.Enabled = False
            End If
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rdbdailytimeloss.Checked = True Then
            If strCallType.ToUpper() = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
            ElseIf strCallType.ToUpper() = "MONTHLY" Then
                Caller = 6
            ElseIf strCallType.ToUpper() = "SALARY" Then
                ' For SALARY this radio and the next two set Caller to 5, while the first radio
                ' sets 4; DAILY and MONTHLY give 3 and 6 in every arm that handles them.
                Caller = 5
                ddl_FilterBy.SelectedIndex = 2
                ddl_FilterBy.Enabled = False
            End If
        End If
    End Sub


    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rdbmonthlyperformance.Checked = True Then
            If strCallType.ToUpper() = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
            ElseIf strCallType.ToUpper() = "MONTHLY" Then
                Caller = 6
            ElseIf strCallType.ToUpper() = "SALARY" Then
                Caller = 5
                ddl_FilterBy.SelectedIndex = 2
                ddl_FilterBy.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler has no MONTHLY arm, so a MONTHLY call type leaves Caller as it was.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rdbmonthlytimeloss.Checked = True Then
            If strCallType.ToUpper() = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
            ElseIf strCallType.ToUpper() = "SALARY" Then
                Caller = 5
                ddl_FilterBy.SelectedIndex = 2
                ddl_FilterBy.Enabled = False
            End If
        End If
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only the DAILY call type is handled; for it, Caller becomes 3 and the filter box is
        ' enabled again after a SALARY arm may have disabled it.
        If rdbMonthlyLeaveStatus.Checked = True Then
            If strCallType.ToUpper() = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
            End If
        End If
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rdbdeptwiseemp.Checked = True Then
            If strCallType.ToUpper() = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
            End If
        End If
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rdbweeklypresencestatus.Checked = True Then
            If strCallType.ToUpper() = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
            End If
        End If
    End Sub

    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        ' Assigning an empty string raises TextChanged only if the box held text, which reruns the
        ' search with no filter; an already-empty box raises nothing.
        txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub

    Private Sub btn_ClearShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub

    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            ' Branch changes while blnLoad is True do not refilter.
            If blnLoad Then
                Exit Sub
            End If
            ' Each branch change refilters the employee list through Filter_EmployeeList.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            ' Non-short-circuit Or; either flag being True skips the commit, so nothing is
            ' committed while blnLoad or blnCheckAll is set.
            If blnLoad Or blnCheckAll Then
                Exit Sub
            End If
            ' A DataGridView keeps a checkbox toggle as an uncommitted edit until the cell is
            ' left; committing here makes the new value take effect at once and raises
            ' CellValueChanged.
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad Or blnCheckAll Then
                Exit Sub
            End If
            ' Commits again once the value has changed, guarded by the same flags as the
            ' dirty-state handler.
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub rdbMonthlyLeaveStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbMonthlyLeaveStatus.CheckedChanged
        ' Both branches end by setting SelectedIndex to 0, so the selection always falls inside
        ' the list just built: one item when checked, three when unchecked.
        If rdbMonthlyLeaveStatus.Checked = True Then
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0
        Else
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0
        End If
    End Sub
    Private Sub rdbweeklypresencestatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbweeklypresencestatus.CheckedChanged
        If rdbweeklypresencestatus.Checked = True Then
            ' When checked, "Weekly Wise" is the only choice, so the first item is always the one
            ' selected.
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Weekly Wise")
            ddl_FilterBy.SelectedIndex = 0
        Else
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0
        End If
    End Sub
    Private Sub rdbmonthlyperformance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbmonthlyperformance.CheckedChanged
        If rdbmonthlyperformance.Checked = True Then
            ' Index 0 means "Month Wise" while this radio is checked but "Date Wise" once it is
            ' unchecked, so code reading SelectedIndex must know which list is loaded.
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0
        Else
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0
        End If
    End Sub
    Private Sub rdbmonthlytimeloss_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbmonthlytimeloss.CheckedChanged
        ' Same one-item/three-item swap as the other report radios; the last handler to run
        ' decides which list remains.
        If rdbmonthlytimeloss.Checked = True Then
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0
        Else
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0
        End If
    End Sub
    Private Sub rdbdeptwiseemp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbdeptwiseemp.CheckedChanged
        ' Checking this radio removes "Group by Department", which shifts later positions: "Group
        ' by Designation" is index 1 here and index 2 in the four-item list, and "Without
        ' Grouping" moves from 3 to 2.
        If rdbdeptwiseemp.Checked = True Then
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.SelectedIndex = 0
        Else
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.SelectedIndex = 0
        End If
    End Sub

    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Only a click on the header of column 1 changes the order, and it always sorts by the
            ' "row_num" column rather than by the clicked column.
            If e.ColumnIndex = 1 Then
                ' blnSort flips on each click, so clicks alternate: when blnSort is False the sort
                ' is Descending and the flag becomes True; the next click sorts Ascending and sets
                ' it back to False.
                If blnSort Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns.Item("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns.Item("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Clearing and re-adding fixes the tab order on every toggle; the pages are kept in
            ' their fields, so they can be added back after Clear.
            If chk_AllTabs.Checked = True Then
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_EmpGrp)
                TC_Filteration.TabPages.Add(tp_PayGrp)
                TC_Filteration.TabPages.Add(tp_Employee)
            Else
                ' With the box unchecked only the main and employee tabs remain, and the master
                ' filter tabs are hidden.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            ' Errors here are shown as a plain message box with ex.Message, unlike the other
            ' handlers, which call ShowErrorMessage.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            ' Employee-group cells set the same shared strFieldNm as the other grids and update
            ' lbl_SearchEmpGrp.
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Only checkbox cells commit and refilter; edits in other cell types leave the
            ' employee list as it is.
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' The employee list is refiltered after each checkbox change, so one toggle can
                ' reach Filter_EmployeeList from both this handler and the dirty-state handler.
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Unlike the employee list, this grid checks only blnLoad; blnCheckAll does not stop
            ' it.
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' Commits the pending toggle and refilters at once, so checking a group updates
                ' the employee list without leaving the cell.
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            ' Forwards typed characters to txt_SearchEmpGrp, whose TextChanged handler runs the
            ' group search.
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearEmpGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            ' Searches the stored employee-group table using the shared strFieldNm and keeps
            ' matches in Dt_SearchEmpGrp.
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Writes 1 or 0 into every row's "chk" cell; with zero rows the loop body never runs
            ' and only the final refilter happens.
            If chk_AllEmpGrp.Checked = True Then
                ' Each assignment raises dgv_EmpGrp_CellValueChanged. That handler refilters only
                ' while the current cell is a checkbox cell, so the list is refiltered after the loop.
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    ' Row indexes run from 0 to Rows.Count - 1, so each visible group row is set.
                    dgv_EmpGrp.Rows(intRowCheck).Cells("chk").Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Rows(intRowCheck).Cells("chk").Value = 0
                Next
            End If
            ' Refilters once after the bulk change, whether boxes were set or cleared.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            ' Pay-group cells update the shared strFieldNm and lbl_SearchPayGrp in the same way.
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Same commit-and-refilter rule as the employee-group grid: only checkbox cells
            ' trigger Filter_EmployeeList, and nothing runs while blnLoad is True.
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
