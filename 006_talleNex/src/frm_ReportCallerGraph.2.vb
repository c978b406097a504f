' Implements a select-all checkbox for the dgv_EmpList grid by laying a CheckBox control over the
' header cell of the first column. Clicking the checkbox or pressing Space on it writes its state
' into every row's "chk" cell. Row checkbox edits are committed at once and passed to
' RowCheckBoxClick, except while a bulk update is running. The IsHeaderCheckBoxClicked flag keeps
' these two paths apart.
Imports System.Data.OleDb
Imports NotificationWindow
Imports clsBL
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class frm_ReportCallerGraph
    Inherits System.Windows.Forms.Form

    Private Sub AddHeaderCheckBox()
        Me.HeaderCheckBox = New CheckBox
        Me.HeaderCheckBox.Size = New Size(15, 15)
        Me.dgv_EmpList.Controls.Add(Me.HeaderCheckBox)
        ' This is only a starting position; each repaint of the header cell re-centres the box.
        Me.HeaderCheckBox.Location = New Point(9, 6)
        Me.HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(DirectCast(dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        ' Committing right away makes CellValueChanged fire on the click, not when the cell loses
        ' focus.
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRect As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point
        ' With a cell at X=0 and Width=50 and a box 15 wide, integer division gives 0 + 35\2 + 1 =
        ' 18.
        oPoint.X = oRect.Location.X + (oRect.Width - Me.HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRect.Location.Y + (oRect.Height - Me.HeaderCheckBox.Height) \ 2 + 1
        Me.HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        ' While this flag is set, CellValueChanged ignores the per-row changes made by this loop.
        IsHeaderCheckBoxClicked = True
        Dim ri As DataGridViewRow
        For Each ri In dgv_EmpList.Rows
            DirectCast(ri.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        dgv_EmpList.RefreshEdit()
        ' The count becomes TotalCheckBoxes when checked and zero when unchecked.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub
End Class
