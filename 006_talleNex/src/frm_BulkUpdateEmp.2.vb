Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        ' Set Checkbox'S Size
        HeaderCheckBox.Size = New Size(15, 15)
        ' Add HeaderCheckBox to DataGrid's Controls List
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        ' The header starts ticked, so the counter has to equal TotalCheckBoxes from the start, or
        ' the first row click puts the header in the wrong state.
        HeaderCheckBox.Checked = True
    End Sub
    'Change and Update the Data Gridview Checkbox value
    Private Sub dgvSelectAll_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        If blnApplyClick Then Exit Sub
        ' When changes are not allowed, only edits in column 0, the tick column, reach the
        ' counter; edits in any other column leave here.
        If blnAllowChange = False Then
            intRec = IIf(IsDBNull(dgv_EmpList.CurrentCell.ColumnIndex), 0, dgv_EmpList.CurrentCell.ColumnIndex).ToString
            If intRec > 0 Then Exit Sub

        End If
        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(TryCast(dgv_EmpList.Item(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub
    'Data Gridview current cell
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            ' Commit the tick as soon as the box is clicked, so CellValueChanged fires at once
            ' instead of only when the cell loses focus, and the counter and header follow each
            ' click.
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    ' Handle Click on Header Checkbox
    Private Sub HeaderCheckBox_MouseClick(sender As Object, e As MouseEventArgs)
        ' There is no Handles clause, so this runs only for a check-box it has been attached to
        ' with AddHandler.
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub
    ' Handle Pressing Space when Focus on Header Checkbox
    Private Sub HeaderCheckBox_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub
    ' Handle celll Painting For Header CheckBox Location
    Private Sub dgvSelectAll_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        'Check for the Row AND Column Index at which the Hader CheckBox should be placed
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ' The header cell is repainted on resize and scroll, so placing the box here keeps it
            ' over column 0.
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub
    ' Calculate Header CheckBox Location AND Set Location
    Private Sub ResetHeaderCheckBoxLocation(ColumnIndex As Integer, RowIndex As Integer)
        ' Get Rectangle Of Header Cell
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        ' Set HeaderCheckBox Location By Calculating Equal Witdth/Height Offset
        Dim oHeaderLocation As Point = New Point()
        ' Integer division centres the box. For a 60 x 24 cell and a 15 x 15 box: X = left + 45 \
        ' 2 + 1 = left + 23, Y = top + 9 \ 2 + 1 = top + 5.
        oHeaderLocation.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oHeaderLocation.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oHeaderLocation
    End Sub
    ' Select or Deselect all RowCheckBox on Header CheckBox Click
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        ' While the flag is set, the CellValueChanged events raised by the loop below skip
        ' RowCheckBoxClick, so the counter is not stepped once per row; it is set directly after
        ' the loop.
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            ' Every row must have a check-box cell in a column named "chk", or the lookup or the
            ' cast fails.
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' Reloads the current cell from its value so a cell in edit mode shows the new tick
        ' instead of its pending edit.
        dgv_EmpList.RefreshEdit()
        ' After a select or clear all, the counter is either the full TotalCheckBoxes or zero.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub
    ' Handle Header CheckBox Update on each RowCheckBox Click
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        ' A ticked value converts to a non-zero Integer and DBNull counts as unticked, so chk is
        ' non-zero only for a ticked box.
        If RCheckBox IsNot Nothing Then
            ' Get Current State of the Row's CheckBox
            Dim chk As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)
            ' Modify Counter;if Checked AND checked count is less than total count then increment
            'else if unchecked AND checkbox count greater than zeri then decrement
            If chk <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            Else
                ' The counter never drops below zero, even if more untick events arrive than ticks
                ' were counted.
                If chk = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                    TotalCheckedCheckBoxes -= 1
                End If
            End If
            ' Change state of the header CheckBox
            ' If CheckedCheckBoxes count is less than total CheckBox count then update the header checkbox and set it to false
            ' If CheckedCheckBoxes count is equal to the total CheckBox count,then update the header checkBox and set it to true
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                ' Setting Checked in code raises no MouseClick or KeyUp, so updating the header
                ' here never re-runs HeaderCheckBoxClick and the rows keep their own ticks.
                HeaderCheckBox.[Checked] = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.[Checked] = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same header check-box rules as AddHeaderCheckBox, for the group grid, with its own counters
    ''' and flag.
    ''' </summary>
    Private Sub AddHeaderCheckBox_Group()
        HeaderCheckBox_Group = New CheckBox()
        ' Set Checkbox'S Size
        HeaderCheckBox_Group.Size = New Size(15, 15)
        ' Add HeaderCheckBox to DataGrid's Controls List
        dgv_EmpListGroup.Controls.Add(HeaderCheckBox_Group)
        HeaderCheckBox_Group.Checked = True
    End Sub
    'Change and Update the Data Gridview Checkbox value
    Private Sub dgvSelectAll_Group_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpListGroup.CellValueChanged
        If blnApplyClick Then Exit Sub
        ' Same rule as the employee grid: when changes are not allowed, only column 0 edits update
        ' the group counter.
        If blnAllowChange = False Then
            intRec = IIf(IsDBNull(dgv_EmpListGroup.CurrentCell.ColumnIndex), 0, dgv_EmpListGroup.CurrentCell.ColumnIndex)
            If intRec > 0 Then Exit Sub

        End If
        If IsHeaderCheckBoxClicked_Group = False Then
            RowCheckBoxClick_Group(TryCast(dgv_EmpListGroup.Item(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub
    'Data Gridview current cell
    Private Sub dgvSelectAll_Group_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_EmpListGroup.CurrentCellDirtyStateChanged
        If TypeOf dgv_EmpListGroup.CurrentCell Is DataGridViewCheckBoxCell Then
            ' Commit at once so each tick in the group grid raises CellValueChanged immediately.
            dgv_EmpListGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    ' Handle Click on Header Checkbox
    Private Sub HeaderCheckBox_Group_MouseClick(sender As Object, e As MouseEventArgs)
        HeaderCheckBoxClick_Group(CType(sender, CheckBox))
    End Sub
    ' Handle Pressing Space when Focus on Header Checkbox
    Private Sub HeaderCheckBox_Group_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick_Group(CType(sender, CheckBox))
        End If
    End Sub
    ' Handle celll Painting For Header CheckBox Location
    Private Sub dgvSelectAll_CellPainting_Group(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgv_EmpListGroup.CellPainting
        'Check for the Row AND Column Index at which the Hader CheckBox should be placed
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox_Group IsNot Nothing Then
            ResetHeaderCheckBoxLocation_Group(e.ColumnIndex, e.RowIndex)
        End If
    End Sub
    ' Calculate Header CheckBox Location AND Set Location
    Private Sub ResetHeaderCheckBoxLocation_Group(ColumnIndex As Integer, RowIndex As Integer)
        ' Get Rectangle Of Header Cell
        Dim oRectangle As Rectangle = dgv_EmpListGroup.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        ' Set HeaderCheckBox Location By Calculating Equal Witdth/Height Offset
        Dim oHeaderLocation As Point = New Point()
        ' Same centring as the employee grid, with the same integer-division offsets.
        oHeaderLocation.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox_Group.Width) \ 2 + 1
        oHeaderLocation.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox_Group.Height) \ 2 + 1
        HeaderCheckBox_Group.Location = oHeaderLocation
    End Sub
    ' Select or Deselect all RowCheckBox on Header CheckBox Click
    Private Sub HeaderCheckBoxClick_Group(ByVal HCheckBox As CheckBox)
        ' Suppresses RowCheckBoxClick_Group for the loop; the group counter is set once
        ' afterwards.
        IsHeaderCheckBoxClicked_Group = True
        For Each Row As DataGridViewRow In dgv_EmpListGroup.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        dgv_EmpListGroup.RefreshEdit()
        TotalCheckedCheckBoxes_Group = IIf(HCheckBox.Checked = True, TotalCheckBoxes_Group, 0)
        IsHeaderCheckBoxClicked_Group = False
    End Sub
    ' Handle Header CheckBox Update on each RowCheckBox Click
    Private Sub RowCheckBoxClick_Group(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            ' Get Current State of the Row's CheckBox
            Dim chk As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)
            ' Modify Counter;if Checked AND checked count is less than total count then increment
            'else if unchecked AND checkbox count greater than zeri then decrement
            If chk <> 0 AndAlso TotalCheckedCheckBoxes_Group < TotalCheckBoxes_Group Then
                TotalCheckedCheckBoxes_Group += 1
            Else
                If TotalCheckedCheckBoxes_Group > 0 Then
                    TotalCheckedCheckBoxes_Group -= 1
                End If
            End If
            ' Change state of the header CheckBox
            ' If CheckedCheckBoxes count is less than total CheckBox count then update the header checkbox and set it to false
            ' If CheckedCheckBoxes count is equal to the total CheckBox count,then update the header checkBox and set it to true
            If TotalCheckedCheckBoxes_Group < TotalCheckBoxes_Group Then
                ' Setting Checked in code does not raise the group header's click handlers, so the
                ' rows are not changed.
                HeaderCheckBox_Group.[Checked] = False
            ElseIf TotalCheckedCheckBoxes_Group = TotalCheckBoxes_Group Then
                HeaderCheckBox_Group.[Checked] = True
            End If
        End If
    End Sub
End Class
