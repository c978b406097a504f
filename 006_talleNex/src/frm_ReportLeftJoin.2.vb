' Adds select-all behaviour to the employee grid by placing a checkbox over the header cell of
' column 0. It also keeps a count of checked rows in step with that checkbox. Row checkbox edits
' are committed at once, so CellValueChanged adjusts the count and the header state. A header
' click or Space press sets every row and uses a flag to keep that loop from recounting row by
' row. The form also draws its own blue border and can be dragged by its header panel.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports CustomGridView

Partial Public Class frm_ReportLeftJoin
    Inherits System.Windows.Forms.Form

#Region "Multi-select in dgv"
    Private Sub AddHeaderCheckBox()
        ' The checkbox is added to the grid's own controls, so its location is relative to the
        ' grid.
        HeaderCheckBox = New CheckBox
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As System.Object, _
   ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
   Handles dgv_EmpList.CellValueChanged
        ' While the header loop writes every row, this flag skips the per-row recount that each
        ' write would trigger.
        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(dgv_EmpList.Item(e.ColumnIndex, e.RowIndex))
        End If
    End Sub
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles dgv_EmpList.CurrentCellDirtyStateChanged
        ' Committing straight away makes CellValueChanged fire on the click itself, not only when
        ' focus leaves the cell.
        If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, _
   ByVal e As MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, _
   ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub
    Private Sub dgvSelectAll_CellPainting(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) _
    Handles dgv_EmpList.CellPainting
        ' Row index -1 is the header row, so the checkbox is re-centred on each header repaint,
        ' such as after scrolling or resizing.
        If e.RowIndex = -1 And e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRect As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()
        ' For a 40-pixel-wide cell, (40 - 15) \ 2 + 1 gives an X offset of 13.
        oPoint.X = oRect.Location.X + (oRect.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRect.Location.Y + (oRect.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint
    End Sub
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            DirectCast(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' Refreshes the cell being edited so it shows the value written by the loop.
        dgv_EmpList.RefreshEdit()
        TotalCheckedCheckBoxes = CInt(IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0))
        IsHeaderCheckBoxClicked = False
    End Sub
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            ' DBNull counts as unchecked, and a checked True converts to -1, which is non-zero.
            Dim Chkd As Integer = CInt(IIf(IsDBNull(RCheckBox.Value) = True, 0, RCheckBox.Value))
            ' The bounds keep the count between 0 and TotalCheckBoxes.
            If Chkd <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf Chkd = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If
            ' One unchecked row is enough to clear the header checkbox.
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If
        End If
    End Sub
#End Region

#Region "TouchScreen KeyBoard"
    Private Sub BorderPaint(sender As Object, e As PaintEventArgs)
        Dim obj As Control = CType(sender, Control)
        ' Only the form itself gets the border. Subtracting 1 keeps the rectangle's right and
        ' bottom edges inside the drawable area.
        If obj.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, _
                New Rectangle(0, 0, Width - 1, Height - 1))
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(sender As Object, e As EventArgs)
        MyBase.Invalidate()
    End Sub
#End Region
#Region "Enabling Form Panning using Mouse"
    Private Sub pnl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        ' Sending a non-client button-down with hit-test value 2 (the caption) after releasing the
        ' mouse capture makes Windows drag the form as if its title bar were held.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub
#End Region

End Class
