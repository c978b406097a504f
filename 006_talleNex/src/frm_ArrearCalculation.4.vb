' Event handlers for the arrear calculation form's filter panel and its employee list. A checkbox
' edit in a master grid (company, branch, department, designation or shift group) is committed at
' once and then Filter_EmployeeList runs, so the employee list follows the ticked rows. Each "All"
' checkbox writes its own state into every row's chk cell and filters once. Search boxes pass the
' shared strFieldNm to Search_Master_TextChanged, and each grid's CellEnter sets strFieldNm to its
' current column name. Most handlers exit while blnLoad is True. The last handlers paint a border,
' skip repaints during resizing and let the header panel drag the window.
Imports System.Data.OleDb
Imports ADODB
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Partial Public Class frm_ArrearCalculation
    Inherits System.Windows.Forms.Form

#Region "All Events"

#Region "Company Details"
    ''' <summary>
    ''' Runs after a check state has been committed, including the commit made by the dirty-state
    ''' handler below. A single click can therefore reach Filter_EmployeeList more than once.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            ' While blnLoad is True the grids are being filled by code, and each value set would
            ' otherwise refilter the employee list.
            If blnLoad = True Then Exit Sub
            ' Only checkbox cells drive the filter; edits to other columns leave the employee list
            ' as it is.
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Commits any pending edit so that Filter_EmployeeList reads the new check state
                ' rather than the old one.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fires when the click first makes the cell dirty. Committing here puts the new check state
    ''' into the cell at once, instead of when the cell loses focus, so the list updates on the
    ''' click itself.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Branch Details"
    ''' <summary>
    ''' Same commit-then-filter pattern as the company grid, applied to branch checkboxes.
    ''' </summary>
    Private Sub dgv_Branch_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the branch checkbox as soon as it turns dirty, so filtering follows the click rather
    ''' than the focus change.
    ''' </summary>
    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Department Details"
    ''' <summary>
    ''' Department version of the immediate commit on dirty state, followed by a refilter.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Department version of the committed-value handler; it may run after the dirty-state handler
    ''' above has already filtered.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Designation Details"
    ''' <summary>
    ''' Designation version of the commit-then-filter handler.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits designation check changes as soon as they become dirty.
    ''' </summary>
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Shift Group Details"
    ''' <summary>
    ''' Besides refiltering employees, this narrows the shift grid to the shifts that belong to the
    ''' selected shift groups, using strShiftGrpID.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' Mid keeps all but the last character of strShiftGrpID, so "3,7," becomes "3,7"
                ' and the filter reads "grp_id in (3,7)". The value is read after
                ' Filter_EmployeeList runs, so it reflects whatever that call leaves in it. It is
                ' empty when Filter_EmployeeList left early (no employees), and then stands for
                ' id 0.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ")"
                ' Rebinding to the filtered DefaultView makes dgv_Shift show only the matching
                ' rows. The filter leaves the rows of Dt_ShiftMst itself untouched.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dirty-state twin of the handler above. It applies the same shift filter straight after the
    ''' click commits.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' Same filter as the CellValueChanged handler. Mid drops the final character, and
                ' an empty strShiftGrpID stands for id 0.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Left Panel Master Selection checkbox checked changed event"

#Region "All Employee Group"
    ''' <summary>
    ''' Writes the master box's state into every employee-group row, then filters once after the
    ''' loop, so the list reflects the whole batch.
    ''' </summary>
    Private Sub chk_AllEmpGrp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Dim r As DataGridViewRow
        Try
            If blnLoad = True Then Exit Sub
            For Each r In dgv_EmpGrp.Rows
                r.Cells("chk").Value = chk_AllEmpGrp.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "All Pay Group"
    ''' <summary>
    ''' Pay-group version of the select-all loop, with one refilter after all rows are set.
    ''' </summary>
    Private Sub chk_AllPayGrp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Dim r As DataGridViewRow
        Try
            If blnLoad = True Then Exit Sub
            For Each r In dgv_PayGrp.Rows
                r.Cells("chk").Value = chk_AllPayGrp.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "All Branch"
    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Dim r As DataGridViewRow

        Try
            If blnLoad Then Exit Sub

            ' Each assignment raises dgv_Branch_CellValueChanged. That handler also calls
            ' Filter_EmployeeList whenever the grid's current cell is a checkbox cell, so the list
            ' may be refiltered for every row before the final call.
            For Each r In dgv_Branch.Rows
                r.Cells("chk").Value = chk_AllBranch.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "Search Clear Button Click Event"
    ''' <summary>
    ''' Emptying a search box raises its TextChanged event. For the boxes with a handler in this
    ''' class (employee, employee group, pay group, grade), that reruns the search with empty text.
    ''' </summary>
    Private Sub btn_Clear_Click(sender As System.Object, e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Also handles tp_Department.Click, so a click on the department tab page clears the
    ''' department search box as well.
    ''' </summary>
    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_Department.Click, btn_ClarDept.Click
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

    Private Sub btn_ClearEmpGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearPayGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearBranch.Click
        txt_SearchBranch.Text = String.Empty
    End Sub

#End Region

#Region "Employee Grousp Search"
    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            ' The search runs on the current column of this grid, not on strFieldNm, which another
            ' grid's CellEnter may have set.
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Pay Group Search"
    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Grade Search"
    ''' <summary>
    ''' Also handles btn_ClearGrade.TextChanged, so changing that button's caption reruns the grade
    ''' search too.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged, btn_ClearGrade.TextChanged
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Search Employee Text Change Event"
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' When the employee list has rows and its current cell is in the first column, no
            ' search runs.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If
            ' Dt_EmpList is passed both as the source table and as the last table argument. The
            ' master searches pass a separate Dt_Search table in that position.
            Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, strFieldNm, txt_Search, Dt_EmpList)
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "Grid Search Click Event"
    'Employee Grid Click Event

    Private Sub dgv_EmpList_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEndEdit
        Try
            ' Keeps intEmpID on the employee of the row just edited. A DBNull employee_id fails
            ' the Integer conversion and is reported through ShowErrorMessage.
            intEmpID = dgv_EmpList.Item("employee_id", e.RowIndex).Value
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
    Private Sub dgv_EmpList_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try

            If blnLoad = True Then Exit Sub
            ' strFieldNm is shared by every grid's search; each search box matches against the
            ' current column of its own grid.
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            ' Shows which column the search box will match; entering a cell under the header
            ' "Name" sets the label to "Search Name".
            lbl_Search.Text = "Search " + dgv_EmpList.Columns(e.ColumnIndex).HeaderText
            ' Tracks the employee of whichever row the cursor enters, not only rows that are
            ' edited.
            intEmpID = dgv_EmpList.Item("employee_id", e.RowIndex).Value
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Whatever header is clicked, the sort is by row_num, and each click flips the direction. With
    ''' blnSort False the first click sorts descending and sets it True; the next click sorts
    ''' ascending and sets it back to False.
    ''' </summary>
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        If blnSort Then
            dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
            blnSort = False
        Else
            dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
            blnSort = True
        End If
    End Sub
#End Region

#Region "Grid Search Key Press Event"

    Private Sub dgv_EmpList_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            If dgv_EmpList.RowCount > 0 Then
                ' Keys typed while the first column is current are not forwarded to the search
                ' box, which matches the skip in txt_Search_TextChanged.
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If

            ' A space typed while the search box is empty is dropped, so a search never starts
            ' with a space.
            If txt_Search.Text.Length = 0 And e.KeyChar = " "c Then
                Exit Sub
            End If
            ' Hands the employee search box and the typed character to Data_Grid_KeyPress, so
            ' typing in the grid can drive txt_Search.
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The master grids forward every key to their search boxes, without the first-column and
    ''' leading-space checks used for the employee list.
    ''' </summary>
    Private Sub dgv_EmpGrp_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

    Private Sub dgv_PayGrp_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "Grid Search Cell Enter"

    ''' <summary>
    ''' Whichever grid's cell was entered last sets the column name that every
    ''' Search_Master_TextChanged call in this class receives.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " + dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Pay-group version: it sets the shared strFieldNm and labels the pay-group search with the
    ''' column header.
    ''' </summary>
    Private Sub dgv_PayGrp_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " + dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Grade version: it sets the shared strFieldNm and labels the grade search with the column
    ''' header.
    ''' </summary>
    Private Sub dgv_Grade_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " + dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "All Grade Check Change"

    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Dim r As DataGridViewRow
        Try

            If blnLoad Then Exit Sub
            ' Sets every grade row's chk cell to the master state, then filters once.
            For Each r In dgv_Grade.Rows
                r.Cells("chk").Value = chk_AllGrade.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "All Shift Group Check Change"

    ''' <summary>
    ''' Only Filter_EmployeeList runs here. The grp_id filter on the shift grid is applied by the
    ''' shift-group cell handlers, which may also fire as each row's value is set.
    ''' </summary>
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Dim r As DataGridViewRow
        Try
            If blnLoad Then Exit Sub

            For Each r In dgv_ShiftGroup.Rows
                r.Cells("chk").Value = chk_AllShiftGroup.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "All Shift Check Change"

    Private Sub chk_AllShift_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Dim r As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            ' Sets every shift row's chk cell, including rows hidden by the current grp_id filter
            ' only if they are in the bound view's Rows, then filters once.
            For Each r In dgv_Shift.Rows
                r.Cells("chk").Value = chk_AllShift.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "All Department Check Change"

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Dim r As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            ' Select-all for departments; per-row assignments can also reach
            ' dgv_Department_CellValueChanged before the final filter.
            For Each r In dgv_Department.Rows
                r.Cells("chk").Value = chk_AllDept.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "All Company Check Change"

    Private Sub chk_AllComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Dim r As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            For Each r In dgv_Company.Rows
                r.Cells("chk").Value = chk_AllComp.Checked
            Next
            ' The new table is replaced on the next line. After that, Dt_SearchCompany and
            ' Dt_company refer to the same DataTable, so changes made through either name show in
            ' both.
            Dt_SearchCompany = New DataTable

            Dt_SearchCompany = Dt_company
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "All Designation Check Change"

    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Dim r As DataGridViewRow
        Try
            If blnLoad Then Exit Sub
            ' Select-all for designations, followed by a single refilter.
            For Each r In dgv_Designation.Rows
                r.Cells("chk").Value = chk_AllDesig.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

#End Region

#End Region
#End Region


#Region "Form Close, Minimize Button Click Event"
    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached with AddHandler. It draws only
    ''' when the sender has the form's own name. For a 400 by 300 form the rectangle is 0,0,399,299,
    ''' which puts the one-pixel blue outline on the last visible column and row.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = CType(sender, Control)
        If ctl.Name = Me.Name Then
            Dim graphics As Graphics = e.Graphics
            Dim pen As Pen = New Pen(System.Drawing.Color.Blue)
            Dim rect As Rectangle = New Rectangle(0, 0, (Me.Width - 1), (Me.Height - 1))
            graphics.DrawRectangle(pen, rect)
            ' Releases the pen's GDI resources as soon as the border is drawn, before the forced
            ' garbage collection below.
            pen.Dispose()
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Skips repainting while blnSizeChange is True. Otherwise it invalidates the whole form, so
    ''' the border is redrawn at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        If blnSizeChange = True Then Exit Sub
        ' MyBase is needed to reach Control.Invalidate, because this method's name hides the
        ' inherited overloads within the class.
        MyBase.Invalidate()
    End Sub
#End Region

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' While the wizard flag is on, the window cannot be dragged by its header.
        If m_Variable.blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        ' Releasing mouse capture and then sending WM_NCLBUTTONDOWN with hit-test value 2, which
        ' Windows defines as HTCAPTION, makes a press on the header panel act like a press on a
        ' title bar. Dragging the panel then moves the window.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub
End Class
