' Puts a checkbox over the employee grid's first column header so the user can check or uncheck
' every row's "chk" cell at once. Row edits keep a running checked count that sets the header's
' state. Dirty checkbox cells are committed at once so CellValueChanged fires on each click, and
' that handler updates the count unless the IsHeaderCheckBoxClicked flag is set during a bulk
' update. Header painting re-centres the checkbox. The form also draws a blue border around itself
' and starts a native window drag from its header panel.
Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

#Region " Header Checkbox "

    Private Sub AddHeaderCheckBox()
        ' Created checked, matching the all-rows-selected state that the header checkbox stands
        ' for.
        HeaderCheckBox = New CheckBox
        HeaderCheckBox.Size = New Size(15, 15)
        Me.dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        If IsHeaderCheckBoxClicked Then Exit Sub
        RowCheckBoxClick(CType(dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        ' Committing right away raises CellValueChanged on each click, not only when the cell
        ' loses focus.
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' RowIndex -1 is the header row. Repositioning on every paint keeps the box centred after
        ' a column resize or a scroll.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        Dim oPoint As New Point

        ' Example: a 50-wide cell at X 0 gives 0 + (50 - 15) \ 2 + 1 = 18.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        ' The flag stops the per-row handler while every cell is set, so the count is set once
        ' below instead of once per row.
        IsHeaderCheckBoxClicked = True

        For Each oRow As DataGridViewRow In dgv_EmpList.Rows
            CType(oRow.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        dgv_EmpList.RefreshEdit()
        ' A checked header counts every row (TotalCheckBoxes), and an unchecked header counts
        ' zero.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)

        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox Is Nothing Then Exit Sub
        ' DBNull counts as unchecked. True converts to -1, so any nonzero value means checked.
        Dim CheckBoxValue As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)
        If CheckBoxValue Then
            ' The counter stays within 0 to TotalCheckBoxes.
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then TotalCheckedCheckBoxes += 1
        ElseIf TotalCheckedCheckBoxes > 0 Then
            TotalCheckedCheckBoxes -= 1
        End If

        ' Example: with 5 rows and 4 checked, the header is unchecked. Checking the fifth makes 5
        ' = 5, which checks the header.
        If TotalCheckedCheckBoxes < TotalCheckBoxes Then
            HeaderCheckBox.Checked = False
        ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
            HeaderCheckBox.Checked = True
        End If
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim R As Control = CType(sender, Control)

        ' The border is drawn only when the sender is this form itself.
        If R.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If

        GC.Collect()

    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

#End Region

#Region "Move Form"

    ''' <summary>
    ''' Move form on header mouse down.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Hit-test code 2 is the caption, so Windows handles the press as a title-bar drag and
        ' moves the form.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

#End Region

End Class
