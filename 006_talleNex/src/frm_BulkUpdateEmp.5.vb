' Handles the check-box filter grids, search boxes and border painting of the bulk employee update
' form. Ticking a check box in the designation, grade, shift-group or shift grid commits the edit
' and calls Filter_EmployeeList. A shift-group tick also narrows the shift grid through
' strShiftGrpID. Each grid is paired with a search box, a label and a clear button: entering a
' cell stores the column name in the shared strFieldNm, a key typed in the grid is passed to
' Data_Grid_KeyPress with that grid's search box, and editing the box calls
' Search_Master_TextChanged. While blnLoad is True the cell handlers do nothing, and every handler
' shows any exception in a message box rather than letting it escape.
Imports System.Data.OleDb
Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only check-box cells lead to Filter_EmployeeList, so a change in any other designation
    ''' column leaves the employee list as it is.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            ' While blnLoad is True this returns at once, so values written into the grid while
            ' that flag is set do not start a filter pass.
            If blnLoad Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A click on a check box only marks the cell dirty, and the value stays pending until the cell
    ''' is committed. Committing here makes the new tick part of the cell value at once, so
    ''' Filter_EmployeeList sees it. The commit also raises CellValueChanged, whose handler above
    ''' commits and filters as well.
    ''' </summary>
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same pattern as the designation grid: once a grade check-box value has been
    ''' committed, Filter_EmployeeList runs again.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Besides refreshing the employee list, a shift-group tick also restricts the shift grid to
    ''' rows whose grp_id appears in strShiftGrpID.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' Filter_EmployeeList runs before the shift filter is built, so the filter below
                ' reads strShiftGrpID in whatever state that call leaves it.
                Filter_EmployeeList()
                ' strShiftGrpID is expected to end with a comma, which Mid drops, so "3,7," gives
                ' "grp_id in (3,7)". It is empty when no employee is loaded, and the filter is then
                ' cleared, so every shift is shown.
                Dt_ShiftMst.DefaultView.RowFilter = If(strShiftGrpID.Length = 0, String.Empty, "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")")
                ' Binding the shift grid to the filtered default view makes it show only the rows
                ' that pass the grp_id filter.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Commits a shift-group tick as soon as the cell turns dirty, then applies the same employee
    ''' and shift filters as the handler above.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' The comma-trimming works the same way as above; for example, a lone id "12,"
                ' gives "grp_id in (12)".
                Dt_ShiftMst.DefaultView.RowFilter = If(strShiftGrpID.Length = 0, String.Empty, "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")")
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A committed shift tick reruns Filter_EmployeeList only and leaves every other grid's row
    ''' filter unchanged.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Commits a shift tick while the cell is still dirty, so the employee filter follows each
    ''' click without waiting for the cell to lose focus.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Emptying the box raises txt_Search.TextChanged, which runs the employee search again with an
    ''' empty term. If the box is already empty, no event is raised and nothing happens.
    ''' </summary>
    Private Sub btn_Clear_Click(sender As System.Object, e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub txt_SearchComp_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' strFieldNm is shared by every grid on the form, so each search box takes the column
            ' of its own grid's current cell when there is one.
            Call Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the column's Name, not its header, in strFieldNm for the next search, and shows the
    ''' header in the label. For example, a column with header Code makes the label read "Search
    ''' Code".
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A key pressed while the company grid has focus is passed to Data_Grid_KeyPress together with
    ''' the company search box, so each grid is tied to its own box.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the branch master table, its grid, the current strFieldNm and the branch search
    ''' table, in the same order as the company box.
    ''' </summary>
    Private Sub txt_SearchBranch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Branch, dgv_Branch, strFieldNm, txt_SearchBranch, Dt_SearchBranch)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the company grid: it records the entered column for searching and shows its
    ''' header text after "Search ".
    ''' </summary>
    Private Sub dgv_Branch_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The department search follows the same call pattern, with the department master table and
    ''' the department search table.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Designation searches use Dt_Designation as the source and Dt_SearchDesignation as the search
    ''' table.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the grade grid go to the grade search box through Data_Grid_KeyPress.
    ''' </summary>
    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Grade searches pass Dt_Grade with dgv_Grade and Dt_SearchGrade.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress_1(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Call Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shift-group searches run against Dt_ShiftGroup and its search table Dt_SearchShiftGroup.
    ''' </summary>
    Private Sub txt_SearchShiftGroup_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only strFieldNm is updated here, so the shift-group search label keeps its current text.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shift searches use Dt_ShiftMst, the same table whose default view the shift-group handlers
    ''' filter by grp_id.
    ''' </summary>
    Private Sub txt_SearchShift_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' As with the shift-group grid, only strFieldNm changes and no label text is set.
    ''' </summary>
    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For the employee list, Dt_SearchEmpList is passed both as the source table and as the search
    ''' table.
    ''' </summary>
    Private Sub txt_Search_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_SearchEmpList, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpList)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Also returns while blnFillEmp is True, so cells entered while that flag is set do not change
    ''' strFieldNm or the search label.
    ''' </summary>
    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Or blnFillEmp Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Emptying the group search box raises its TextChanged handler, which repeats the group search
    ''' with no term.
    ''' </summary>
    Private Sub btn_ClearEmpGroup_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearEmpGroup.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub dgv_EmpListGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpListGroup.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpListGroup.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpListGroup.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_EmpListGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpListGroup.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The grouped employee list also passes Dt_SearchGrpEmployee in both table positions.
    ''' </summary>
    Private Sub txt_SearchEmpGrp_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_SearchGrpEmployee, dgv_EmpListGroup, strFieldNm, txt_SearchEmpGrp, Dt_SearchGrpEmployee)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each clear button below works the same way: emptying its search box raises that box's
    ''' TextChanged handler and reruns the search with an empty term.
    ''' </summary>
    Private Sub btn_ClearComp_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub btn_ClearBranch_Click_1(sender As System.Object, e As System.EventArgs) Handles btn_ClearBranch.Click
        txt_SearchBranch.Text = String.Empty
    End Sub

    Private Sub btn_ClarDept_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub

    Private Sub btn_ClearShift_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame around the form. It takes its size from the form itself, not
    ''' from the sender.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim ctrl As Control = DirectCast(sender, Control)
            ' The frame is drawn only when the sender's Name equals the form's Name; for any other
            ' sender nothing is drawn.
            If ctrl.Name = Me.Name Then
                Dim borderColor As Color = Color.Blue
                ' The Using block disposes the pen once the rectangle has been drawn.
                Using borderPen As New Pen(borderColor)
                    ' DrawRectangle with a one-pixel pen covers one pixel past the given width and
                    ' height, so one is taken off each. On an 800 by 600 form the frame runs from
                    ' 0,0 to 799,599 and stays inside the client edge.
                    e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                End Using
            End If
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Has the shape of an event handler, so it can be attached to any EventHandler event. It
    ''' invalidates the whole form, which raises Paint so the border is drawn again.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
End Class
