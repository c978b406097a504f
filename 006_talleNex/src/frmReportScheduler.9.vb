' Handles the events of a form's selection grids, search boxes, branch combo and print-option
' grid. Ticking a checkbox in the grade, shift-group or shift grid commits the edit at once and
' calls Filter_EmployeeList. A shift-group change also rebinds the shift grid to the groups
' collected in strShiftGrpID. Each grid's CellEnter stores the entered column in the shared
' strFieldNm, its KeyPress forwards typed keys to its search box, and that box's TextChanged runs
' Search_Master_TextChanged. Ticking print options keeps txt_DispFields as a comma-separated list
' of field names, and the blnLoad, blnCheckAll and blnAllChecked flags silence handlers while set.
Partial Public Class frmReportScheduler
    Inherits System.Windows.Forms.Form

#Region "Variables Declaration..."

#End Region

#Region "GridEvents..."

    ''' <summary>
    ''' Fires once the tick is committed, either by the CommitEdit in the dirty-state handler below
    ''' or when the cell loses focus, so one click can reach Filter_EmployeeList from both handlers.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            ' While blnLoad is set, changes made by filling the grid do not refilter the employee
            ' list.
            If blnLoad Then Exit Sub
            'Captrue Grade Cell value is change 
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Commits the checkbox so Filter_EmployeeList reads the new tick rather than the
                ' value before the click.
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox only reports its new value after the edit is committed, so this handler commits
    ''' on the first dirty change to make the filter react on the click itself.
    ''' </summary>
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A shift-group change refilters employees and then narrows the shift grid to the groups
    ''' Filter_EmployeeList collected in strShiftGrpID.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            'Captrue shift Group Cell value is change 
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
                ' strShiftGrpID is expected to end with one trailing separator, which Mid drops;
                ' for example "3,5," becomes the filter "grp_id in (3,5)". It is unset or empty
                ' when Filter_EmployeeList left early (no employees), and then stands for id 0.
                ' The shift list is rebound only after Filter_EmployeeList has run.
                If strShiftGrpID Is Nothing OrElse strShiftGrpID.Length = 0 Then strShiftGrpID = New System.Text.StringBuilder(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same refilter and shift-list rebind as the CellValueChanged handler above, but as
    ''' soon as the checkbox becomes dirty.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            'Captrue shift Group Cell value is change
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
                ' Stands in "0," for an unset or empty list so Mid still yields a valid filter,
                ' "grp_id in (0)".
                If strShiftGrpID Is Nothing OrElse strShiftGrpID.Length = 0 Then strShiftGrpID = New System.Text.StringBuilder(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Shift ticks refilter the employee list only; the shift grid itself is not rebound here.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            'Captrue Shift Cell value is change 
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits a shift checkbox on its first dirty change so the refilter sees the new value.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            'Captrue shift Cell value is change
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Emptying the box raises txt_Search_TextChanged, which reruns the employee search with no
    ''' text.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        Me.txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Passes the company table, its grid, the shared strFieldNm, this box and the company search
    ''' table to Search_Master_TextChanged, which filters the grid by the typed text.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' strFieldNm is one field for all grids, so entering a cell in any grid replaces the column
    ''' set by the previous grid.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad Then Exit Sub
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            ' Tells the user which column the company search box filters on.
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards each key typed in the grid to the company search box, so typing on the grid starts
    ''' a search without moving focus.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Call Data_Grid_KeyPress(Me.txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same search as the company box, using the branch table, grid and search table.
    ''' </summary>
    Private Sub txt_SearchBranch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Branch, dgv_Branch, strFieldNm, txt_SearchBranch, Dt_SearchBranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the entered branch column and shows its header beside the branch search box.
    ''' </summary>
    Private Sub dgv_Branch_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            Call Data_Grid_KeyPress(Me.txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same search as the company box, using the department table, grid and search table.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Call Data_Grid_KeyPress(Me.txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same search as the company box, using the designation table, grid and search table.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Call Data_Grid_KeyPress(Me.txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Same search as the company box, using the grade table, grid and search table.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Call Data_Grid_KeyPress(Me.txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same search as the company box, using the shift-group table, grid and search table.
    ''' </summary>
    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the company, branch, department, designation and grade grids, entering a shift-group
    ''' cell updates strFieldNm but no search label.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Call Data_Grid_KeyPress(Me.txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Searches the shift master table, the same table whose default view the shift-group handlers
    ''' filter by grp_id.
    ''' </summary>
    Private Sub txt_SearchShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updates strFieldNm only; no label shows the shift search column.
    ''' </summary>
    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Call Data_Grid_KeyPress(Me.txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes Dt_EmpList both as the source table and as the search table.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' While the employee list's current cell is in column 0, typed text does not filter
            ' the list; with no rows this check is skipped and the search runs.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            Call Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, strFieldNm, Me.txt_Search, Dt_EmpList) 'Search Master values in employee list
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the employee column to search and shows its header in lbl_Search.
    ''' </summary>
    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " + dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed while column 0 is current are not forwarded to the search box, matching the guard
    ''' in txt_Search_TextChanged.
    ''' </summary>
    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            ' A space typed while the search box is empty is dropped, so the first search
            ' character can never be a space; once text exists, spaces pass through.
            If Me.txt_Search.Text.Length = 0 And e.KeyChar = Chr(32) Then Exit Sub
            Call Data_Grid_KeyPress(txt_Search, e.KeyChar) 'Grid KeyPress Value pass to textbox
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When the grid has more than one row, the first row's chk cell becomes read-only on any cell
    ''' entry, so that option cannot be toggled.
    ''' </summary>
    Private Sub dgv_PrintOption_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PrintOption.CellEnter
        Try
            If blnLoad Then Exit Sub
            If dgv_PrintOption.Rows.Count > 1 Then
                dgv_PrintOption.Item("chk", 0).ReadOnly = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Skipped while blnAllChecked is set, so bulk changes to the print options do not rebuild
    ''' txt_DispFields row by row.
    ''' </summary>
    Private Sub dgv_PrintOption_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PrintOption.CellValueChanged
        Try
            If blnAllChecked Then Exit Sub
            If TypeOf dgv_PrintOption.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PrintOption.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Fill_TextBox_PrintSeq() 'Get Display Filedname
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the print-option checkbox on its first dirty change so Fill_TextBox_PrintSeq reads
    ''' the new tick state.
    ''' </summary>
    Private Sub dgv_PrintOption_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PrintOption.CurrentCellDirtyStateChanged
        Try
            If blnAllChecked Then Exit Sub
            If TypeOf dgv_PrintOption.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PrintOption.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Fill_TextBox_PrintSeq() 'Get Display Filedname
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds or removes the current row's field_name in txt_DispFields according to that row's chk
    ''' value, keeping the text as names joined by ", ".
    ''' </summary>
    Private Sub Fill_TextBox_PrintSeq()
        Try
            strFld = String.Empty
            ' Works only on the current row, so the row being edited must be current when this
            ' runs.
            intRow = dgv_PrintOption.CurrentCell.RowIndex
            ' DBNull in chk counts as 0, and 0 takes the unchecked branch.
            intRec = IIf(IsDBNull(dgv_PrintOption.Item("chk", intRow).Value), 0, dgv_PrintOption.Item("chk", intRow).Value)
            strFld = IIf(IsDBNull(dgv_PrintOption.Item("field_name", intRow).Value), "", dgv_PrintOption.Item("field_name", intRow).Value)

            ' Only a chk value equal to 1 appends; any other value runs the removal logic.
            If intRec = 1 Then
                'when user checked
                If txt_DispFields.Text.Trim.Length = 0 Then
                    ' The first chosen field goes in without a separator, so with an empty box and
                    ' "Name" ticked the text becomes "Name".
                    txt_DispFields.Text = strFld
                ElseIf txt_DispFields.Text.EndsWith(strFld) = False Then
                    ' Appends with ", " unless the text already ends with this name; for example
                    ' "Code" plus "Name" gives "Code, Name", and ticking "Name" again leaves it
                    ' unchanged.
                    txt_DispFields.Text += ", " & strFld
                End If
            Else
                'when user unchecked
                If txt_DispFields.Text.Trim.Length = 0 Then
                    txt_DispFields.Text = txt_DispFields.Text.Replace(strFld, "")
                Else
                    ' A lone field leaves the box empty when it is unticked, for example "Name"
                    ' becomes "".
                    If txt_DispFields.Text = strFld Then
                        txt_DispFields.Text = String.Empty
                    ElseIf txt_DispFields.Text.StartsWith(strFld & ", ") Then
                        ' Drops the leading name and its ", "; for example removing "Code" from
                        ' "Code, Name" skips 4 + 2 characters and leaves "Name".
                        txt_DispFields.Text = txt_DispFields.Text.Substring(strFld.Length + 2)
                    ElseIf strFld.ToUpper = "BRANCH" And txt_DispFields.Text.EndsWith(strFld) = True Then
                        ' A trailing "Branch" is cut by length: 8 characters are the ", "
                        ' separator plus the six letters, so "Code, Branch" becomes "Code".
                        txt_DispFields.Text = txt_DispFields.Text.Remove(txt_DispFields.Text.Trim.Length - 8, 8)
                    Else
                        If txt_DispFields.Text.EndsWith(strFld) = True Then
                            ' Removes the last name with its leading separator, for example "Code,
                            ' Name" becomes "Code" when "Name" is unticked.
                            txt_DispFields.Text = txt_DispFields.Text.Replace(", " & strFld, "")
                        Else
                            ' Removes a middle name and keeps one separator, for example "A, B, C"
                            ' becomes "A, C" when "B" is unticked.
                            txt_DispFields.Text = txt_DispFields.Text.Replace(", " & strFld & ", ", ", ")
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the text raises the company box's TextChanged, which reruns its search with no
    ''' filter text; the other clear buttons below work the same way for their own boxes.
    ''' </summary>
    Private Sub btn_ClearComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        Me.txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub btn_ClearBranch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearBranch.Click
        Me.txt_SearchBranch.Text = String.Empty
    End Sub

    Private Sub btn_ClarDept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click
        Me.txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        Me.txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        Me.txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        Me.txt_SearchShiftGroup.Text = String.Empty
    End Sub

    Private Sub btn_ClearShift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        Me.txt_SearchShift.Text = String.Empty
    End Sub

#End Region

#Region "ComboBox Events"

    ''' <summary>
    ''' Changing the branch selection refilters the employee list unless the form is still loading.
    ''' </summary>
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            Call Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Employee List Grid Events"

    ''' <summary>
    ''' Only commits the employee checkbox; unlike the selection grids, ticking an employee triggers
    ''' no refilter.
    ''' </summary>
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            ' Also skipped while blnCheckAll is set, so a bulk tick of all employees does not
            ' commit cell by cell.
            If blnLoad = True Or blnCheckAll = True Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the current employee checkbox when its value changes, with the same blnLoad and
    ''' blnCheckAll guard, and any error is ignored without a message.
    ''' </summary>
    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad = True Or blnCheckAll = True Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
