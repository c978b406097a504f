' Wires the filter side of a report form: each master grid (department, designation, grade, shift
' group, shift, employee group, pay group and the employee list) is paired with a search box.
' Entering a grid cell stores that column's name in the shared strFieldNm. Keys typed in a grid go
' to its box through Data_Grid_KeyPress. Each box's TextChanged passes the table, grid,
' strFieldNm, box and a second table to Search_Master_TextChanged. Ticks in the group grids
' refilter the employee list, ticks in the print-option grid build a comma-separated field list,
' and blnLoad, blnCheckAll and blnAllChecked silence handlers while set.
Imports System.Data.OleDb

Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad Then Exit Sub
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none. The blnLoad guard keeps binding
            ' during load from setting it.
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            ' The typed character and this grid's own search box go to Data_Grid_KeyPress, which
            ' decides what the key does; the same forwarding repeats for every master grid below.
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ' Passes the designation table, its grid, the shared strFieldNm, the box and
            ' Dt_SearchDesignation to the common search routine. strFieldNm holds whichever column
            ' was entered last in any grid, not only in this one.
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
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
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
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
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the department, designation and grade grids, this handler and the shift one below
    ''' update no search label; they only record the column name.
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
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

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

    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' The search is skipped only when the list has rows and a current cell whose column
            ' index is -1. With no rows, or no current cell, the search still runs.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub

            Dim DT As DataTable
            ' Filter_forSearch supplies the table that is searched, instead of a stored master
            ' table.
            DT = Filter_forSearch()
            ' The same table is passed as both the source and the last argument. The parentheses
            ' around the second DT make Visual Basic pass a copy of the reference, so a ByRef
            ' parameter there cannot replace the local DT.
            Search_Master_TextChanged(DT, dgv_EmpList, strFieldNm, txt_Search, (DT))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' Keys typed while the first column (index 0) is current are not forwarded, so they
            ' never reach the search box.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub

            ' A space typed into an empty search box is dropped, so a search never begins with a
            ' leading space.
            If txt_Search.Text.Length = 0 And e.KeyChar = " "c Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PrintOption_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PrintOption.CellEnter
        Try
            If blnLoad Then Exit Sub
            ' With more than one row, the chk cell of row 0 is made read-only so its tick cannot
            ' be changed; with one row it stays editable.
            If dgv_PrintOption.Rows.Count > 1 Then
                dgv_PrintOption.Item("chk", 0).ReadOnly = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when a tick's value is committed, including the commit forced by the dirty-state
    ''' handler below, so Fill_TextBox_PrintSeq can run more than once for one click. Its duplicate
    ''' checks keep a field from being appended twice. While blnAllChecked is set nothing happens.
    ''' </summary>
    Private Sub dgv_PrintOption_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PrintOption.CellValueChanged
        Try
            If blnAllChecked Then Exit Sub
            If TypeOf dgv_PrintOption.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PrintOption.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Fill_TextBox_PrintSeq()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox click only marks the cell dirty; CommitEdit pushes the new value at once, which
    ''' raises CellValueChanged above before the field list is rebuilt here.
    ''' </summary>
    Private Sub dgv_PrintOption_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PrintOption.CurrentCellDirtyStateChanged
        Try
            If blnAllChecked Then Exit Sub
            If TypeOf dgv_PrintOption.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PrintOption.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Fill_TextBox_PrintSeq()

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing first and re-adding rebuilds the tab order each time. The page objects are kept in
    ''' the tp_ fields, so they can be added back after removal; unchecked leaves only the main and
    ''' employee pages.
    ''' </summary>
    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad Then Exit Sub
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
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates txt_DispFields from the current row of dgv_PrintOption, reading its chk and
    ''' field_name cells with DBNull taken as 0 and an empty string. Only a chk value equal to 1
    ''' counts as ticked; any other value takes the removal branch.
    ''' </summary>
    Private Sub Fill_TextBox_PrintSeq()
        Try
            strFld = String.Empty
            intRow = dgv_PrintOption.CurrentCell.RowIndex
            intRec = IIf(IsDBNull(dgv_PrintOption.Item("chk", intRow).Value), 0, dgv_PrintOption.Item("chk", intRow).Value)
            strFld = IIf(IsDBNull(dgv_PrintOption.Item("field_name", intRow).Value) = True, "", dgv_PrintOption.Item("field_name", intRow).Value)
            ' On a tick, the field is appended as ", name" unless it is empty, already the whole
            ' text, or already the last entry. For example, "Name" plus a tick on Dept gives
            ' "Name, Dept".
            If intRec = 1 Then
                If txt_DispFields.Text.Trim.Length = 0 Then
                    txt_DispFields.Text = strFld
                Else
                    If Not (strFld.Length = 0 OrElse txt_DispFields.Text = strFld OrElse txt_DispFields.Text.EndsWith(", " & strFld)) Then txt_DispFields.Text = txt_DispFields.Text & ", " & strFld
                End If
            Else
                If txt_DispFields.Text.Trim.Length = 0 Then
                    txt_DispFields.Text = txt_DispFields.Text.Replace(strFld, "")
                Else
                    ' BRANCH in any letter case takes this path only when the text ends with ", "
                    ' followed by the name exactly as stored. Otherwise it falls through to the
                    ' general removal below.
                    If strFld.ToUpper = "BRANCH" And txt_DispFields.Text.EndsWith(", " & strFld) = True Then
                        ' Only the trailing ", BRANCH" is cut off: 2 separator chars + 6 letters =
                        ' 8. For example, "Name, BRANCH" (length 12) becomes Remove(4, 8) =
                        ' "Name". Only the last entry is cut, so any other entry that contains the
                        ' same text stays untouched.
                        txt_DispFields.Text = txt_DispFields.Text.Remove(txt_DispFields.Text.Trim.Length - 8, 8)

                    Else
                        ' General removal covers four positions: the whole text, the first entry,
                        ' the last entry, and an entry in the middle. If the field is not in the
                        ' text at all, the text is left unchanged.
                        If txt_DispFields.Text = strFld Then
                            txt_DispFields.Text = ""
                        ElseIf txt_DispFields.Text.StartsWith(strFld & ", ") Then
                            ' Cuts the leading "name, " off: unticking A in "A, B, C" takes
                            ' Substring(3), leaving "B, C".
                            txt_DispFields.Text = txt_DispFields.Text.Substring((strFld & ", ").Length)
                        ElseIf txt_DispFields.Text.EndsWith(", " & strFld) Then
                            ' This unticks the last field: "A, B" with B unticked becomes "A".
                            ' Only the trailing ", B" is removed, not other occurrences.
                            txt_DispFields.Text = txt_DispFields.Text.Remove(txt_DispFields.Text.Length - (", " & strFld).Length)
                        Else
                            ' A middle entry is replaced by a single separator: unticking B in "A,
                            ' B, C" gives "A, C". Replace acts on every such middle occurrence.
                            txt_DispFields.Text = txt_DispFields.Text.Replace(", " & strFld & ", ", ", ")

                        End If
                    End If
                End If
            End If
            ' The length of the field list is shown in Lbl_DateTill only when strDbType is ORACLE;
            ' otherwise the label keeps its text.
            If strDbType = "ORACLE" Then
                Lbl_DateTill.Text = "Textlength = " & txt_DispFields.Text.Length
            End If

            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Emptying a box raises its TextChanged, which reruns that grid's search with no text; if the
    ''' box was already empty, no event is raised.
    ''' </summary>
    Private Sub btn_ClearComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub btn_ClarDept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub
    Private Sub btn_ClearShift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub

    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            ' A branch change refilters the employee list, except while the form is loading.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Checkbox edits in the employee list are committed at once so the tick lands in the cell
    ''' value straight away. This is skipped while loading or while blnCheckAll is set.
    ''' </summary>
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            If blnLoad Or blnCheckAll Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad Or blnCheckAll Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Only the header of column 1 is handled: it sorts the grid by the row_num column,
            ' flipping direction each click. blnSort starts the cycle, so with blnSort False the
            ' first click sorts descending and sets it True.
            If e.ColumnIndex = 1 Then
                If blnSort Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A tick in an employee group is committed, then the employee list is refiltered to match the
    ''' new selection; the pay-group handler below does the same.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearPayGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearEmpGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad Then Exit Sub

            ' Sets chk to 1 or 0 on every row and then refilters once. Each assignment can also
            ' raise CellValueChanged, whose handler refilters as well when the current cell is a
            ' checkbox cell. intRowCheck is not declared locally here.
            If chk_AllEmpGrp.Checked Then
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged

        Try
            If blnLoad Then Exit Sub

            ' Same bulk tick or untick as for employee groups, applied to the pay-group grid and
            ' followed by one refilter of the employee list.
            If chk_AllPayGrp.Checked Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
