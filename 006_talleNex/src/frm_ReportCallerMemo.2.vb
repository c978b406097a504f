' Keeps a select-all checkbox in the header of the grid's first column in step with the per-row
' "chk" checkbox cells. A real CheckBox control sits over the header cell and is moved back into
' place whenever that cell paints. Clicking it or pressing Space writes its state into every row
' and sets the checked count. IsHeaderCheckBoxClicked is raised during that bulk write so the
' cell-change handler skips per-row handling.
Imports System.Data.SqlClient

Imports System.Security.Cryptography
Partial Public Class frm_ReportCallerMemo
    Inherits System.Windows.Forms.Form

    '==========================================================================================================================================================='
    'Private Methods '
    '==========================================================================================================================================================='
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        ' This fixed spot is only a starting point; ResetHeaderCheckBoxLocation moves the box once
        ' the header cell paints.
        HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        ' Skipping while the flag is set keeps RowCheckBoxClick from running once per row during a
        ' header-driven bulk update.
        If Not IsHeaderCheckBoxClicked Then
            RowCheckBoxClick(CType(dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If (TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell) Then
            ' A checkbox cell stays dirty until focus leaves it, so committing now makes
            ' CellValueChanged fire on the click itself.
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' RowIndex -1 is the header row, so this runs only when column 0's header paints, which
        ' also covers scrolling and resizing.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        'Get the column header cell bounds 
        Dim oRectangle As Rectangle = Me.dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()
        ' Centers the box in the cell: a 40-wide cell at X 0 with the 15-wide box gives 0 + 25 \ 2
        ' + 1 = 13.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        dgv_EmpList.RefreshEdit()
        ' The count becomes TotalCheckBoxes when the header is checked, otherwise zero.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)
        ' Cleared after the loop so later single-row edits are handled again.
        IsHeaderCheckBoxClicked = False
    End Sub

End Class
