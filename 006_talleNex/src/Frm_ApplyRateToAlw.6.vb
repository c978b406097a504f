Imports System.Text

Partial Public Class Frm_ApplyRateToAlw
    Inherits System.Windows.Forms.Form

#Region "Grade Grid Events"
    ''' <summary>
    ''' Records which column of the Grade grid the user has entered, so the search box knows which
    ''' field to match typed text against. strFieldNm is one field shared by every grid's CellEnter
    ''' handler, so it holds the column of whichever grid was entered most recently.
    ''' </summary>
    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            ' While blnLoad is set the form is still filling its grids, and cell entries raised by
            ' data binding must not overwrite strFieldNm or the label.
            If blnLoad Then Return
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            ' Only the Grade grid updates a label, naming the column the typed text will be
            ' matched against.
            lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ' Errors are shown to the user here and not rethrown, so a failure inside one grid
            ' event leaves the form open and the grid usable.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Raised as soon as the current cell becomes dirty, before its value is committed, which is
    ''' why the tick is committed here rather than waiting for focus to move.
    ''' </summary>
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            ' Skipping during load keeps FilterEmployee from running while the grid is still being
            ' bound and its cells filled.
            If blnLoad Then Exit Sub
            ' Same commit-on-dirty pattern as the Company grid. The CurrentCell check keeps edits
            ' in text columns from refiltering the employees.
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            ' Key presses on the grid are passed along with this grid's own search box, so typing
            ' on the grid works with txt_SearchGrade.
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "ShiftGroup Grid Events"
    ''' <summary>
    ''' Each change of the box text reruns the search over Dt_ShiftGroup, with Dt_SearchShiftGroup
    ''' passed alongside. The column comes from strFieldNm, which holds whatever the last CellEnter
    ''' of any grid stored, so it names a dgv_ShiftGroup column only when that grid was the last one
    ''' entered.
    ''' </summary>
    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            ' Matches on the shift group grid's own current column.
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the Grade grid, no label is updated here; only the shared column name changes.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hands each typed character to Data_Grid_KeyPress together with txt_SearchShiftGroup, pairing
    ''' this grid with its own search box.
    ''' </summary>
    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Shift Grid Events"
    Private Sub txt_SearchShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            ' Searches Dt_ShiftMst, the same table whose DefaultView the ShiftGroup handlers
            ' filter by group id.
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the shift grid's entered column in the shared strFieldNm that
    ''' txt_SearchShift_TextChanged reads.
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
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same commit-and-refilter step as the checkbox handlers. The test looks at
    ''' dgv_Shift.CurrentCell, not at the cell whose value e asks for, so every request made while a
    ''' checkbox cell is current commits and refilters.
    ''' </summary>
    Private Sub dgv_Shift_CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgv_Shift.CellValueNeeded
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Company Grid Event "

    ''' <summary>
    ''' Raised after a value is committed, including the commit made by the dirty-state handler
    ''' below, so a single checkbox tick reaches FilterEmployee twice: once from that handler and
    ''' once from here.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad Then Return
            ' CurrentCell, not e.ColumnIndex, decides whether to refilter. A value change raised
            ' while another cell is current therefore follows that cell's type.
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                ' The commit comes before FilterEmployee so the filter reads the newly ticked
                ' value and not the value from before the edit.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                FilterEmployee()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            ' A checkbox change stays uncommitted until the cell loses focus. Committing on the
            ' dirty state raises CellValueChanged straight away, so the employee list follows each
            ' tick instead of waiting for the user to leave the cell.
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Department Grid Event "

    ''' <summary>
    ''' The Department grid repeats the Company pair: this handler commits the tick and refilters,
    ''' and the CellValueChanged handler below refilters again on the committed value.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fires for the commit made just above as well as for any other committed change while a
    ''' checkbox cell is current.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Designation Grid Event "

    ''' <summary>
    ''' The Designation handlers repeat the Company pair, so changes here refilter employees only
    ''' while the current cell is a checkbox.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " ShiftGroup Grid Event "

    ''' <summary>
    ''' Besides refiltering employees, a shift group tick rebinds dgv_Shift to
    ''' Dt_ShiftMst.DefaultView, so the shift grid then lists only the shifts whose grp_id appears
    ''' in strShiftGrpID.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Builds the shift filter from strShiftGrpID only after FilterEmployee has run, so the
            ' shift list uses the id list as it stands after that call. Mid drops the last
            ' character, which assumes a trailing separator. For example, "3,7," becomes "3,7" and
            ' the filter reads grp_id in (3,7). The ids go into the expression unquoted, so each
            ' must already be a valid DataView literal. An empty list (FilterEmployee left early,
            ' no employees) stands for id 0.
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee() : Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & If(strShiftGrpID.Length = 0, "0", Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1)) & ")" : dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Committing here also raises the CellValueChanged handler above, so one tick rebuilds both
    ''' the employee filter and the shift filter twice.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            ' Same shift filter as the ShiftGroup CellValueChanged handler. strShiftGrpID is
            ' empty when FilterEmployee left early (no employees), and then stands for id 0.
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee() : Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & If(strShiftGrpID.Length = 0, "0", Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1)) & ")" : dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Shift Grid Event "

    ''' <summary>
    ''' Shift selections feed only FilterEmployee; unlike the ShiftGroup handlers, no other grid is
    ''' rebound here.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the tick at once, which in turn raises dgv_Shift_CellValueChanged and its own
    ''' FilterEmployee call.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#End Region

#Region " Employee Group Grid Events "

    ''' <summary>
    ''' Refilters only while a checkbox cell is current; the commit before FilterEmployee makes the
    ''' ticked value the one the filter reads.
    ''' </summary>
    Private Sub dgv_EmpGroup_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGroup.CellValueChanged
        Try
            If blnLoad Then Exit Sub

            If TypeOf dgv_EmpGroup.CurrentCell Is DataGridViewCheckBoxCell Then dgv_EmpGroup.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resizing a column also commits and refilters when the current cell is a checkbox, because
    ''' the test depends only on CurrentCell and not on what raised the event. With a text cell
    ''' current, a width change does nothing.
    ''' </summary>
    Private Sub dgv_EmpGroup_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgv_EmpGroup.ColumnWidthChanged
        Try
            If blnLoad Then Exit Sub

            If TypeOf dgv_EmpGroup.CurrentCell Is DataGridViewCheckBoxCell Then dgv_EmpGroup.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The pay group grid follows the same commit-then-filter order as the other selection grids,
    ''' guarded by blnLoad and the checkbox test.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad Then Exit Sub

            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' As with the employee group grid, a width change refilters whenever the current cell happens
    ''' to be a checkbox.
    ''' </summary>
    Private Sub dgv_PayGrp_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgv_PayGrp.ColumnWidthChanged
        Try
            If blnLoad Then Exit Sub

            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The Grade grid also has a dirty-state handler above whose commit raises this event, so one
    ''' tick reaches FilterEmployee from both handlers.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad Then Exit Sub

            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same width-change behaviour as the other grids: the outcome depends only on the type of the
    ''' current cell, not on the column being resized.
    ''' </summary>
    Private Sub dgv_Grade_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgv_Grade.ColumnWidthChanged
        Try
            If blnLoad Then Exit Sub

            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit) : FilterEmployee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
