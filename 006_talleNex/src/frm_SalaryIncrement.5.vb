Imports Oracle.DataAccess.Client
Imports System.Data.OleDb

Partial Public Class frm_SalaryIncrement
    Inherits System.Windows.Forms.Form

#Region " Events "

    ''' <summary>
    ''' This also handles btn_ClearGrade.TextChanged, so changing the button's text reruns the grade
    ''' search too. The searched column is the grade grid's current column.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.TextChanged, txt_SearchGrade.TextChanged
        '----------------------------
        'Type                   :   DataGridView Search TextBox Textchanged Event.
        'Created Date           :   10 OCT 2011
        'modify by              :   09-Jan-2014    -   Added searchData Table Parameater.
        'Last Modify Date       :   09-Jan-2014
        'Last Modify Date       :   27-Jan-2015
        '----------------------------
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so the form stays open with the last
            ' successful search result.
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        '----------------------------
        'Type                   :   DataGridView Cellenter Event.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014    -    Change Searchproperty.
        '----------------------------
        Try
            ' Cell events raised while the form is loading and binding are ignored, so strFieldNm
            ' and the label keep their set values.
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        '----------------------------
        'Type                   :   DataGridView KeyPress Event.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014    -    Change Seaerchproperty.
        '----------------------------
        Try
            ' Typing in the grade grid is forwarded to txt_SearchGrade, which runs the search
            ' through its TextChanged handler.
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        '----------------------------
        'Type                   :   DataGridView Search TextBox Textchanged Event.
        'Created Date           :   09-Jan-2014
        '----------------------------
        Try
            If dgv_EmpList.RowCount > 0 Then
                ' CurrentCell is read only when rows exist. With no rows it may be Nothing. While
                ' the current cell is in column 0, typing does not filter the list.
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If
            ' Dt_EmpList is passed as both the source table and the search table, so the search
            ' runs over the full employee table.
            Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, strFieldNm, txt_Search, Dt_EmpList)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEndEdit
        '----------------------------
        'Type                   :   DataGridView CellEndEdit Event.
        'Created Date           :   05-Jan-2014
        '----------------------------
        Try
            ' After an edit, the allowances of that row's employee are fetched again, so the view
            ' reflects the edited row.
            intEmpID = dgv_EmpList.Item("employee_id", e.RowIndex).Value
            Fill_Emp_Wise_Allowance(intEmpID)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        '----------------------------
        'Type                   :   DataGridView Cellenter Event.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014    -    Change Existing Search Property.
        '----------------------------
        Try
            ' This skips load-time events, so no allowance query runs while the grid is being
            ' bound.
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText

            ' Allowances are reloaded on every cell entered, including moves within the same row.
            ' employee_id must be present and convertible to intEmpID's type, or the error is
            ' shown and the allowance view is not updated.
            intEmpID = dgv_EmpList.Item("employee_id", e.RowIndex).Value
            Fill_Emp_Wise_Allowance(intEmpID)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        '----------------------------
        'Type                   :   Datagridview ColumnHeaderMouseClick Event.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014   
        '----------------------------

        If blnSort = True Then

            ' Every header click sorts by row_num whatever column was clicked, and the direction
            ' alternates on each click. The first click's direction depends on the starting value
            ' of blnSort.
            dgv_EmpList.Sort(dgv_EmpList.Columns.Item("row_num"), System.ComponentModel.ListSortDirection.Ascending)
            blnSort = False
        Else
            dgv_EmpList.Sort(dgv_EmpList.Columns.Item("row_num"), System.ComponentModel.ListSortDirection.Descending)
            blnSort = True
        End If
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        '----------------------------
        'Type                   :   Datagridview KeyPress Event.
        'Created Date           :   09-Jan-2014
        '----------------------------
        
        Try
            
            If dgv_EmpList.RowCount > 0 Then
                ' This uses the same column 0 rule as txt_Search_TextChanged, so keys typed there
                ' are not sent to the search box.
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If
            ' A leading space is dropped while the search box is empty, so a space alone never
            ' starts a search.
            If txt_Search.Text.Length = 0 And e.KeyChar = " " Then Exit Sub
            ' The key is forwarded to txt_Search, whose TextChanged handler then performs the
            ' search.
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        '----------------------------
        'Type                   :   Checkbox Checkedchange Event.
        'Created Date           :   06 MAY 2011
        'Last Modify Date       :   04-Jan-2014    -    Change Company ID.
        '----------------------------
        Try
            ' While loading, the All box can change without overwriting the row ticks that are
            ' being bound.
            If blnLoad = True Then Exit Sub

            ' Each assignment raises dgv_Company.CellValueChanged. That handler refilters only
            ' when the current cell is a checkbox, so the list is refiltered after the loop.
            For Each row As DataGridViewRow In dgv_Company.Rows
                row.Cells("chk").Value = chk_AllComp.Checked
            Next

            Dt_SearchCompany = New DataTable
            ' Dt_SearchCompany refers to the same DataTable object as Dt_company, not a copy, so
            ' changes made through either name show in both.
            Dt_SearchCompany = Dt_company
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        '----------------------------
        'Type                   :   Checkbox Checkedchange Event.
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            For Each row As DataGridViewRow In dgv_Department.Rows
                row.Cells("chk").Value = chk_AllDept.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        '----------------------------
        'Type                   :   Checkbox Checkedchange Event.
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            For Each row As DataGridViewRow In dgv_Designation.Rows
                row.Cells("chk").Value = chk_AllDesig.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        '----------------------------
        'Type                   :   Checkbox CheckedChange Event.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            For Each row As DataGridViewRow In dgv_Grade.Rows
                row.Cells("chk").Value = chk_AllGrade.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        '----------------------------
        'Type                   :   Checkbox CheckedChange Event.
        'Created Date           :   31-Dec-2013
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            For Each row As DataGridViewRow In dgv_ShiftGroup.Rows
                row.Cells("chk").Value = chk_AllShiftGroup.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        '----------------------------
        'Type                   :   Checkbox CheckedChange Event.
        'Created Date           :   31-Dec-2013
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            For Each row As DataGridViewRow In dgv_Shift.Rows
                row.Cells("chk").Value = chk_AllShift.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        '----------------------------
        'Type                   :   Checkbox Checkedchange Event.
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub

            For Each row As DataGridViewRow In dgv_EmpGrp.Rows
                row.Cells("chk").Value = chk_AllEmpGrp.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        '----------------------------
        'Type                   :   Checkbox Checkedchange Event.
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub

            For Each row As DataGridViewRow In dgv_PayGrp.Rows
                row.Cells("chk").Value = chk_AllPayGrp.Checked
            Next
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        '----------------------------
        'Type                   :   Checkbox Checkedchange Event.
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            For Each row As DataGridViewRow In dgv_Branch.Rows
                row.Cells("chk").Value = chk_AllBranch.Checked
            Next
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        '----------------------------
        'Type                   :   Button Click Event For Clear Search TextBox.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014   
        '----------------------------
        txt_Search.Text = String.Empty
    End Sub

    Private Sub btn_ClearComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        '----------------------------
        'Type                   :   Button Click Event For Clear Company TextBox.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014    -    Change Company ID.
        '----------------------------
        txt_SearchComp.Text = String.Empty
    End Sub

    ''' <summary>
    ''' This also handles clicks on the tp_Department page itself, so clicking the page body clears
    ''' the department search text.
    ''' </summary>
    Private Sub btn_ClarDept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click, tp_Department.Click
        '----------------------------
        'Type                   :   Button Click Event For Clear Department TextBox.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014    -    Change Department ID.
        '----------------------------
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        '----------------------------
        'Type                   :   Button Click Event For Clear Designation TextBox.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014    -    Change Designation ID.
        '----------------------------
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        ''----------------------------
        'Type                   :   Button Click Event For Clear Grade TextBox.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014    -    Change Grade ID.
        '----------------------------
        txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        ''----------------------------
        'Type                   :   Button Click Event For Clear Shift Group TextBox.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014    -    Change Shift Group ID.
        '----------------------------
        txt_SearchShiftGroup.Text = String.Empty
    End Sub

    Private Sub btn_ClearShift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        ''----------------------------
        'Type                   :   Button Click Event For Clear Shift TextBox.
        'Created Date           :   10 OCT 2011
        'Last Modify Date       :   04-Jan-2014    -    Change Shift ID.
        '----------------------------
        txt_SearchShift.Text = String.Empty
    End Sub

    Private Sub btn_ClearEmpGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        '----------------------------
        'Type                   :   Button Click Event For Clear Employee Group TextBox.
        'Last Modify Date       :   04-Jan-2014    -    Change Employee Grp ID.
        '----------------------------
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearPayGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        '----------------------------
        'Type                   :   Button Click Event For Clear Pay Group TextBox.
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        txt_SearchPayGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearBranch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearBranch.Click
        '----------------------------
        'Type                   :   Button Click Event For Clear Branch TextBox.
        'Last Modify Date       :   04-Jan-2014    -    Change Branch ID
        '----------------------------
        txt_SearchBranch.Text = String.Empty
    End Sub

    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        '----------------------------
        'Type                   :   Checkbox CheckedChange Event.
        'Created Date           :   31-Dec-2013
        '----------------------------

        Try
            If blnLoad = True Then Exit Sub
            If chk_AllTabs.Checked = True Then

                ' The pages are cleared and re-added, so the Add order below sets the tab order.
                ' tp_Employee is always added last.
                TC_Filteration.TabPages.Clear()

                TC_Filteration.TabPages.Add(tp_Branch)
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_EmpGrp)
                TC_Filteration.TabPages.Add(tp_PayGrp)

                TC_Filteration.TabPages.Add(tp_Employee)

            Else
                ' When unchecked, only the employee page is shown, and the filter pages are
                ' removed from the tab control.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
       

    End Sub

    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            ' The filter runs only when the current cell is a checkbox. The handler checks
            ' CurrentCell rather than the changed cell, so value changes raised while another cell
            ' type is current are ignored.
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Committing on the dirty-state change makes a checkbox tick take effect at once,
                ' instead of waiting until the cell is left. The commit also raises
                ' CellValueChanged, so one click can run Filter_EmployeeList from both handlers.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            ' This follows the same commit-then-filter rule as the company grid, applied to the
            ' branch checkboxes.
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Committing here makes a branch tick apply at once, and it also raises
                ' CellValueChanged, which filters again.
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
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

    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            ' Department ticks refilter only when the current cell is a checkbox. The dirty-state
            ' handler commits first, so this usually follows it.
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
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

    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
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

    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            ' Besides refiltering employees, a shift-group change restricts which shifts dgv_Shift
            ' offers.
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' The shift list is limited to the ticked shift groups, using strShiftGrpID as it
                ' stands after Filter_EmployeeList has run, so these two calls must stay in this
                ' order. The last character is dropped as a trailing separator: "3,7," becomes
                ' "grp_id in (3,7)". It is empty when Filter_EmployeeList left early (no
                ' employees), and then stands for id 0.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                ' The grid is rebound to the filtered view, so shifts of unticked groups drop out
                ' of dgv_Shift until a group tick changes again.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
               
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' This mirrors the shift filter in dgv_ShiftGroup_CellValueChanged, so a single
                ' click usually applies it from both handlers. Both copies must change together.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            ' Shift ticks follow the same commit-then-filter pattern as the other filter grids.
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            ' This is reached either by a committed tick or by chk_AllEmpGrp setting every row.
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        '----------------------------
        'Type                   :   gridview CurrentCellDirtyStateChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing in this grid commits the checkbox on the dirty-state change, so a tick reaches this
    ''' event only when the edit is committed, such as on leaving the cell.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        '----------------------------
        'Type                   :   gridview Checkbox M CheckedChanged Event. 
        'Created Date           :   28 Jun 2012
        'Last Modify Date       :   04-Jan-2014
        '----------------------------
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
