' Drives the filter and selection controls of a report-filter form: master grids for department,
' designation, grade, shift group, shift, employee group and pay group, each paired with a search
' box, plus an employee list with tick boxes. Entering a grid cell stores that column's name in
' the shared strFieldNm. Typing in a grid is redirected through Data_Grid_KeyPress to the grid's
' search box, whose TextChanged handler passes the table, grid, field name and search table to
' Search_Master_TextChanged. Ticking employee or pay groups, or changing the branch, reruns
' Filter_EmployeeList. SetRadio keeps three groups of report radio buttons mutually exclusive, and
' while blnLoad is True almost every handler returns at once.
Imports System.Data.SqlClient
Partial Public Class frm_ReportCallerMonthly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keys typed while the department grid has focus go to Data_Grid_KeyPress with the department
    ''' search box, so typing feeds the search box; each master grid below repeats this pattern with
    ''' its own search box.
    ''' </summary>
    Private Sub dgv_Department_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' strFieldNm is shared by every grid, so this search uses whichever column was most recently
    ''' entered in any grid after loading, together with the designation table and
    ''' Dt_SearchDesignation.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            ' While blnLoad is True the handler does nothing, so cell moves made in that state
            ' leave strFieldNm and the search label untouched.
            If blnLoad = True Then
                Exit Sub
            End If
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            ' The label shows the column's HeaderText, while strFieldNm keeps the column Name that
            ' is passed to the search.
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch Ex As Exception
            ShowErrorMessage(Ex)
        End Try
    End Sub

    Private Sub dgv_Designation_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchGrade_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
            Exit Sub
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' Same pattern as the designation grid: the grade grid's entered column becomes the
            ' shared search field and its header titles the grade search label.
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShiftGroup_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' Unlike the designation and grade grids, no search label is changed here; only the
            ' shared field name is updated.
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShift_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' The shift grid also updates only strFieldNm, with no label change.
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(sender As Object, e As EventArgs) Handles txt_Search.TextChanged
        Try
            Dim dtEmpCode As DataTable
            ' If the list has rows and the current cell reports column index -1, the search is
            ' skipped entirely and the grid is left as it is.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then
                    Exit Sub
                End If
            End If
            ' The table returned by Filter_forSearch is passed as both the source and the search
            ' table arguments, so this search works from that result rather than from a table kept
            ' on the form.
            dtEmpCode = Filter_forSearch()
            Search_Master_TextChanged(dtEmpCode, dgv_EmpList, strFieldNm, txt_Search, dtEmpCode)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' Sets the shared field name and the caption of the employee search box, so the next
            ' text typed in txt_Search filters by this column.
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' Keys pressed while the current cell is in column 0 stay with the grid and are not
            ' copied into the search box.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If
            ' A space typed when the search box is empty is dropped, so a search never starts with
            ' a leading space; a space after other text is forwarded normally.
            If txt_Search.Text.Length = 0 And e.KeyChar = " " Then
                Exit Sub
            End If
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearComp_Click(sender As Object, e As EventArgs) Handles btn_ClearComp.Click
        ' Emptying the box raises TextChanged whenever it held text; the clear buttons below do
        ' the same for their own boxes.
        txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub btn_ClarDept_Click(sender As Object, e As EventArgs) Handles btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(sender As Object, e As EventArgs) Handles btn_ClearDesig.Click
        ' The change triggers txt_SearchDesig_TextChanged, which reruns the designation search
        ' with empty text.
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(sender As Object, e As EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(sender As Object, e As EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub

    Private Sub btn_ClearShift_Click(sender As Object, e As EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub


    ''' <summary>
    ''' A branch change rebuilds the employee list through Filter_EmployeeList, but not while
    ''' blnLoad is True.
    ''' </summary>
    Private Sub ddl_Branch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A check box edit in a DataGridView normally commits only when the cell is left; committing
    ''' on the dirty-state change makes a tick take effect at once. The handler does nothing while
    ''' blnLoad or blnCheckAll is True.
    ''' </summary>
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Or blnCheckAll = True Then
                Exit Sub
            End If
            If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits again once the value has changed, guarded by the same blnLoad and blnCheckAll check
    ''' as the dirty-state handler.
    ''' </summary>
    Private Sub dgv_EmpList_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad = True Or blnCheckAll = True Then
                Exit Sub
            End If
            If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the first group of report buttons; when one becomes checked, SetRadio clears groups
    ''' 2 and 3 so only one report type stays selected across all groups.
    ''' </summary>
    Private Sub rbtTab1_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnmnthlyatt.CheckedChanged, rdidinout.CheckedChanged, rbtnmusterRoll.CheckedChanged, rbtnPerformanceReg.CheckedChanged,
        rbtnperformanceSum.CheckedChanged, rbtnlateArr.CheckedChanged, rbtnlateDep.CheckedChanged, rbtnEarlyarr.CheckedChanged, rbtnEarlydep.CheckedChanged, rbtnOtRegister.CheckedChanged, rbtnAbbestism.CheckedChanged,
        rbtn_monthlyformat.CheckedChanged, rbtnAttendancePenalty.CheckedChanged
        Try
            Dim rdb As RadioButton = TryCast(sender, RadioButton)
            ' Clearing buttons inside SetRadio raises CheckedChanged on them, but those calls see
            ' Checked as False and skip SetRadio, so the handlers do not call each other in a
            ' loop.
            If rdb.Checked Then
                SetRadio(False, 2)
                SetRadio(False, 3)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Second group: checking either form button clears groups 1 and 3.
    ''' </summary>
    Private Sub rbtTab2_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnform25.CheckedChanged, rbtnform12.CheckedChanged
        Try
            Dim rdb As RadioButton = TryCast(sender, RadioButton)
            If rdb.Checked Then
                SetRadio(False, 1)
                SetRadio(False, 3)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Third group: checking any of these buttons clears groups 1 and 2.
    ''' </summary>
    Private Sub rbtTab3_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnEmpattper.CheckedChanged, rbtnLoss.CheckedChanged,
        rbtnDepAtt.CheckedChanged, rbtnDepPerfor.CheckedChanged, rbtnDeptAttPer.CheckedChanged, rbtnOtSumm.CheckedChanged, rbtnEarlrAttDetail.CheckedChanged,
        rbtnLateOverStay.CheckedChanged, rbtnEarlyDepSumm.CheckedChanged, rbtnShiftAtt.CheckedChanged
        Try
            Dim rdb As RadioButton = TryCast(sender, RadioButton)
            If rdb.Checked Then
                SetRadio(False, 1)
                SetRadio(False, 2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets every button in the group numbered inttabNo to bool: group 1 has thirteen buttons,
    ''' group 2 has two and group 3 has ten, and any other number changes nothing. Example: checking
    ''' rbtnLoss runs SetRadio(False, 1) and SetRadio(False, 2), leaving rbtnLoss the only checked
    ''' button in the three groups.
    ''' </summary>
    Public Sub SetRadio(ByVal bool As Boolean, ByVal inttabNo As Integer)
        Try
            Select Case inttabNo
                Case 2
                    rbtnform25.Checked = bool
                    rbtnform12.Checked = bool

                Case 3
                    rbtnEmpattper.Checked = bool
                    rbtnDeptAttPer.Checked = bool
                    rbtnDepPerfor.Checked = bool
                    rbtnDepAtt.Checked = bool
                    rbtnEarlyDepSumm.Checked = bool
                    rbtnLoss.Checked = bool
                    rbtnLateOverStay.Checked = bool
                    rbtnEarlrAttDetail.Checked = bool
                    rbtnOtSumm.Checked = bool
                    rbtnShiftAtt.Checked = bool

                Case 1
                    rbtnmnthlyatt.Checked = bool
                    rdidinout.Checked = bool
                    rbtnmusterRoll.Checked = bool
                    rbtnPerformanceReg.Checked = bool
                    rbtnperformanceSum.Checked = bool
                    rbtnlateArr.Checked = bool
                    rbtnlateDep.Checked = bool
                    rbtnEarlyarr.Checked = bool
                    rbtnEarlydep.Checked = bool
                    rbtnOtRegister.Checked = bool
                    rbtnAbbestism.Checked = bool
                    rbtn_monthlyformat.Checked = bool
                    rbtnAttendancePenalty.Checked = bool
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub dgv_EmpList_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Only a click on the header of column index 1 sorts, and it always sorts by the
            ' row_num column, not by the clicked one. blnSort flips on each such click: if it is
            ' False, the click sorts descending and sets it True, and the next click sorts
            ' ascending.
            If e.ColumnIndex = 1 Then
                If blnSort = True Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmp_CheckedChanged_1(sender As Object, e As EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' Writes 1 or 0 into the chk cell of every row in the employee list; Refresh then
            ' repaints the grid so every box shows the new state.
            If chk_AllEmp.Checked = True Then
                For intRowCheck As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", intRowCheck).Value = 0
                Next
            End If
            dgv_EmpList.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub

    Private Sub dgv_EmpGrp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' After the tick is committed, Filter_EmployeeList reruns so the employee list follows
            ' the chosen groups. The dirty-state handler below also filters, so one click can run
            ' the filter from both handlers.
            If TypeOf (dgv_EmpGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_EmpGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                ' Committing here makes the tick final as soon as it is made, instead of when the
                ' cell is left, and the employee list is refiltered straight away.
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_PayGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                ' Same as the employee group grid: a committed tick on a pay group refilters the
                ' employee list.
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_PayGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                ' Commits a pay group tick at once and refilters, matching the employee group
                ' dirty-state handler.
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchEmpGrp_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            ' Filters the employee group grid by the shared strFieldNm, using Dt_EmpGrp and
            ' Dt_SearchEmpGrp.
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' Sets the search column and caption for the employee group search box.
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchPayGrp_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            ' Filters the pay group grid by the shared strFieldNm, using Dt_PayGrp and
            ' Dt_SearchPayGrp.
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' Sets the search column and caption for the pay group search box.
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllTabs_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_AllTabs.Checked = True Then
                ' Clear removes the pages from the tab control, but the tp_ fields still hold the
                ' page objects, so they can be added again; the order of the Add calls sets the
                ' tab order. When checked, all nine pages are shown; when unchecked, only the main
                ' and employee pages remain.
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
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub chk_AllEmpGrp_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If Chk_AllEmpGrp.Checked = True Then
                ' This ticks or clears every employee group row at once. Writing these cells
                ' raises CellValueChanged, and that handler refilters only when the current cell
                ' is a check box cell, so the list is refiltered after the loop.
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp("chk", intRowCheck).Value = 1
                Next
            Else
                ' Clearing every group row works the same way; the list is still refiltered once,
                ' after the loop.
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub chk_AllPayGrp_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' Works like the employee group select-all: every chk cell in the pay group grid is
            ' set to 1 or 0, then Filter_EmployeeList runs once after the loop.
            If chk_AllPayGrp.Checked = True Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


End Class
