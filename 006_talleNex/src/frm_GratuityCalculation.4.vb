' Drives the selection and search side of the gratuity calculation form. Master grids such as
' company, branch, department, designation, grade, shift, employee group and pay group carry a
' "chk" checkbox column. Each tick, and each "select all" box, reruns Filter_EmployeeList to
' rebuild the employee list, then reapplies the employee text search. CellEnter handlers store the
' entered column's name in the shared field strFieldNm and relabel the matching search box, and
' key presses in a grid go to Data_Grid_KeyPress together with that grid's search box. The
' CellEnter, checkbox and select-all handlers return at once while blnLoad is set, and most
' handlers route exceptions to ShowErrorMessage.
Partial Public Class frm_GratuityCalculation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hands each key pressed in the shift grid, together with the shift search box, to
    ''' Data_Grid_KeyPress.
    ''' </summary>
    Private Sub dgv_Shift_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' strFieldNm is one field written by the CellEnter handler of every grid, so the column passed
    ''' here is whichever grid cell was entered most recently.
    ''' </summary>
    Private Sub txt_SearchEmpGrp_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            ' The employee-group search uses its own grid's current column.
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            ' Returns while blnLoad is set, so cell entries raised while the grid is being filled
            ' leave strFieldNm and the label untouched.
            If blnLoad = True Then Exit Sub
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            ' The label takes the column's header text, for example a column headed "Code" makes
            ' it read "Search Code".
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' As with the employee-group search, the column passed is the shared strFieldNm, whichever
    ''' grid set it last.
    ''' </summary>
    Private Sub txt_SearchPayGrp_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            ' The pay-group search also uses its own grid's current column.
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Overwrites the same shared strFieldNm used by every other search box on the form.
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            ' Key presses in the pay-group grid are handed to Data_Grid_KeyPress with the
            ' pay-group search box.
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchGrade_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchGrade.TextChanged, btn_ClearGrade.TextChanged
        Try
            ' Passes the full grade table, the grade grid, the current search column, the search
            ' box and the result table Dt_SearchGrade to Search_Master_TextChanged.
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            ' The grade label keeps the same "Search " plus header pattern as the other grids.
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refilters the employee list and then reapplies the text search, keeping the user's current
    ''' column where possible.
    ''' </summary>
    Private Sub txt_Search_TextChanged(sender As Object, e As EventArgs) Handles txt_Search.TextChanged
        Dim intColindex As Integer
        Try
            ' The column index is read only when the list has rows and a current cell; otherwise
            ' intColindex stays 0.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell IsNot Nothing Then
                ' A current cell with column index -1 means no column is selected, so the whole
                ' refresh is skipped.
                If dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub
                intColindex = dgv_EmpList.CurrentCell.ColumnIndex
            End If
            Filter_EmployeeList()
            ' After filtering, the first row becomes current in the remembered column. For
            ' example, a search typed while in column 3 leaves the cursor on row 0, column 3, and
            ' with no earlier cell it lands on row 0, column 0.
            If dgv_EmpList.RowCount > 0 Then dgv_EmpList.CurrentCell = dgv_EmpList(intColindex, 0)
            ' Dt_SearchEmpData is passed both as the source and as the result table, so the text
            ' search runs over the data that Filter_EmployeeList has just produced.
            Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellEndEdit
        Try
            ' Records the employee_id of the row whose edit just ended in intEmpID.
            intEmpID = dgv_EmpList("employee_id", e.RowIndex).Value
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
            ' Also tracks the entered row's employee_id, so intEmpID follows the selection as the
            ' user moves through the list.
            intEmpID = dgv_EmpList("employee_id", e.RowIndex).Value
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        ' Clicking any column header sorts by "row_num" alone, toggling direction. blnSort starts
        ' False, so the first click sorts descending and sets it True, and the next click sorts
        ' ascending again.
        If blnSort Then
            dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
            blnSort = False
        Else
            dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
            blnSort = True
        End If
    End Sub

    Private Sub dgv_EmpList_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' When the list has rows, keys typed in the first column are not forwarded to the
            ' search box.
            If dgv_EmpList.RowCount > 0 Then If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            ' A space typed while the search box is empty is dropped, so a search cannot start
            ' with a blank.
            If txt_Search.Text.Length = 0 And e.KeyChar = " "c Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllComp_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllComp.CheckedChanged
        Dim dgvRow As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            ' Sets every company row's "chk" cell to the state of the select-all box before
            ' refiltering.
            For Each dgvRow In dgv_Company.Rows
                dgvRow.Cells("chk").Value = chk_AllComp.Checked
            Next
            Dt_SearchCompany = New DataTable
            ' Points the company search table back at the full company table.
            Dt_SearchCompany = Dt_company
            ' The employee list is rebuilt only after every company tick has been set, so it is
            ' filtered once rather than per row.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllDept.CheckedChanged
        Dim dgvRow As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            ' Department rows get the select-all state, then the employee list is rebuilt once.
            For Each dgvRow In dgv_Department.Rows
                dgvRow.Cells("chk").Value = chk_AllDept.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllDesig.CheckedChanged
        Dim dgvRow As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            For Each dgvRow In dgv_Designation.Rows
                dgvRow.Cells("chk").Value = chk_AllDesig.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllGrade.CheckedChanged
        Dim dgvRow As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            ' Same pattern for grades: every "chk" cell first, then a single refilter.
            For Each dgvRow In dgv_Grade.Rows
                dgvRow.Cells("chk").Value = chk_AllGrade.Checked
            Next
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShiftGroup_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Dim dgvRow As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            For Each dgvRow In dgv_ShiftGroup.Rows
                dgvRow.Cells("chk").Value = chk_AllShiftGroup.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllShift.CheckedChanged
        Dim dgvRow As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            ' Same pattern for shifts.
            For Each dgvRow In dgv_Shift.Rows
                dgvRow.Cells("chk").Value = chk_AllShift.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmpGrp_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Dim dgvRow As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            For Each dgvRow In dgv_EmpGrp.Rows
                dgvRow.Cells("chk").Value = chk_AllEmpGrp.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllPayGrp_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Dim dgvRow As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            ' Same pattern for pay groups.
            For Each dgvRow In dgv_PayGrp.Rows
                dgvRow.Cells("chk").Value = chk_AllPayGrp.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllBranch_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllBranch.CheckedChanged
        Dim dgvRow As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            For Each dgvRow In dgv_Branch.Rows
                dgvRow.Cells("chk").Value = chk_AllBranch.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Clear_Click(sender As Object, e As EventArgs) Handles btn_Clear.Click
        ' Emptying the box raises its TextChanged handler, which reruns the employee search with
        ' no text.
        txt_Search.Text = String.Empty
    End Sub

    Private Sub btn_ClearComp_Click(sender As Object, e As EventArgs) Handles btn_ClearComp.Click
        ' Each clear button empties its own search box, which triggers that box's TextChanged
        ' search.
        txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub btn_ClarDept_Click(sender As Object, e As EventArgs) Handles btn_ClarDept.Click, tp_Department.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(sender As Object, e As EventArgs) Handles btn_ClearDesig.Click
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

    Private Sub btn_ClearEmpGrp_Click(sender As Object, e As EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearPayGrp_Click(sender As Object, e As EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearBranch_Click(sender As Object, e As EventArgs) Handles btn_ClearBranch.Click
        txt_SearchBranch.Text = String.Empty
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = CType(sender, Control)
        ' Draws only when the sender is the form itself, so controls sharing this handler get no
        ' border.
        If c.Name = Me.Name Then
            Dim g As Graphics = e.Graphics
            Dim p As Pen = Pens.Blue
            ' Width and height are reduced by one so the outline falls on the last visible pixel;
            ' an 800 by 600 form gets a rectangle from (0,0) to (799,599).
            Dim r As New System.Drawing.Rectangle(0, 0, Me.Width - 1, _
            Me.Height - 1)
            g.DrawRectangle(p, r)
        End If
        System.GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Repainting is suppressed while blnSizeChange is set.
        If blnSizeChange Then Exit Sub
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown
        ' Window dragging is disabled while m_Variable.blnWizardOn is set.
        If m_Variable.blnWizardOn Then Exit Sub
        ' Releasing the mouse capture and posting WM_NCLBUTTONDOWN with hit-test 2 (the caption
        ' area) makes Windows treat a drag on the header panel as a drag of the title bar, so the
        ' form moves.
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

    Private Sub dgv_Company_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Only checkbox cells trigger a refilter; edits in other columns are ignored here.
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Commits the pending tick so the grid's value is current before
                ' Filter_EmployeeList reads it.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' The text search is reapplied after the filter, so both the ticks and the typed
                ' search text shape the list.
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            ' A checkbox click marks the cell dirty before its value is committed. Committing here
            ' applies the tick at once instead of when the cell is left, and committing raises
            ' CellValueChanged, so one click can run the refilter through both handlers.
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Branch ticks follow the same commit, filter, then search order as company ticks.
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            ' Commits the branch tick immediately, as for the company grid.
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            ' Department checkbox clicks are committed on the dirty-state change so the list
            ' updates while the cell still has focus.
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Department value changes refilter only for checkbox cells.
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Designation value changes follow the same checkbox-only commit, filter and search
            ' steps.
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            ' Commits the designation tick on the dirty-state change, then filters and searches in
            ' the same order as the other master grids.
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
