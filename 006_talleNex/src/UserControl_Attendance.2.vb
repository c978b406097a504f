' Overlays a select-all check box on the grid's first column header and keeps it in step with the
' row check boxes in column "chk". A header click writes every row cell and sets
' TotalCheckedCheckBoxes directly, while each committed row edit moves that count by one and
' updates the header. IsHeaderCheckBoxClicked is raised during the bulk write so those row changes
' are not counted again. Painting the header cell of column 0 re-centres the box.
Partial Public Class UserControl_Attendance
    Inherits System.Windows.Forms.UserControl

    Private WithEvents pnl_Header As System.Windows.Forms.Panel


    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        dgvMain.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Checked = True
        HeaderCheckBox.Location = New Point(11, 6)
    End Sub
    Private Sub dgvSelectAll_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMain.CellValueChanged
        If IsHeaderCheckBoxClicked = False Then _
            RowCheckBoxClick(TryCast(dgvMain(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvMain.CurrentCellDirtyStateChanged
        ' Committing at once makes CellValueChanged fire on each click rather than only when the
        ' cell loses focus.
        If TypeOf dgvMain.CurrentCell Is DataGridViewCheckBoxCell Then dgvMain.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub HeaderCheckBox_MouseClick(sender As Object, e As MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub dgvSelectAll_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgvMain.CellPainting
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ColumnIndex As Integer, RowIndex As Integer)
        Dim oRectangle As Rectangle = dgvMain.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As Point = (New Point())
        ' Centres the box plus one pixel: a 40-pixel-wide cell gives (40 - 15) \ 2 + 1 = 13 pixels
        ' from its left edge.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(HCheckBox As CheckBox)
        ' Suppresses RowCheckBoxClick while the loop sets every row, since the count is set in one
        ' step afterwards.
        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In dgvMain.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        dgvMain.RefreshEdit()
        Dim c As Integer = dgvMain.Rows.Count
        TotalCheckedCheckBoxes = CInt(IIf(HCheckBox.Checked, TotalCheckBoxes, 0))
        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox Is Nothing Then Return
        ' DBNull counts as unchecked, and True converts to -1, so any nonzero value means checked.
        Dim IsChecked As Integer = CInt(IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value))
        ' The bounds keep the count between 0 and TotalCheckBoxes.
        If IsChecked <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
            TotalCheckedCheckBoxes += 1
        ElseIf IsChecked = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
            TotalCheckedCheckBoxes -= 1
        End If
        ' The header is ticked only when every row is counted as checked.
        If TotalCheckedCheckBoxes < TotalCheckBoxes Then
            HeaderCheckBox.Checked = False
        ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
            HeaderCheckBox.Checked = True
        End If
    End Sub

End Class
