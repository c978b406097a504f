' Handles the report form's user events. Choosing a template copies its header and subheader from
' Dt_Template into the text boxes, and View calls Generate_ReportData. Changing the template or
' either date clears blnRefresh. Column layout is edited on Dt_Report rather than on the grid:
' CellEnter stores the current column in intColindex, Forward and Backward pass it to SetForwrd to
' shift that column one place, and Remove deletes the current column by its header text.
Partial Public Class frm_CustomReport_Caller
    Inherits System.Windows.Forms.Form

#Region "Designer Event"
    Private Sub ddl_Template_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Template.SelectedIndexChanged
        If ddl_Template.Items.Count > 0 Then
            ' Single quotes are doubled so a name such as Year's End becomes the valid filter
            ' literal 'Year''s End'.
            Dim dr() As DataRow = Dt_Template.Select("name='" & ddl_Template.Text.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                ' Only the first matching row is used; with no match the text boxes keep their old
                ' values.
                txt_Header.Text = CStr(dr(0)("Header"))
                txt_SubHeader.Text = CStr(dr(0)("subheader"))
            End If
        End If
        ' Cleared on every selection change, even with no match, as the date pickers below also
        ' do.
        blnRefresh = False
    End Sub
    Private Sub btn_View_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_View.Click
        Generate_ReportData()
    End Sub
    Private Sub dgv_Report_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_Report.ColumnHeaderMouseClick
        ' A click on any header except the first renumbers SNO as 1 to n in the grid's current row
        ' order.
        If e.ColumnIndex > 0 Then
            For i = 0 To dgv_Report.Rows.Count - 1
                dgv_Report.Item("SNO", i).Value = i + 1
            Next
        End If

    End Sub
    Private Sub dtp_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged
        blnRefresh = False
    End Sub

    Private Sub dtp_Till_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_Till.ValueChanged
        blnRefresh = False
    End Sub
    ''' <summary>
    ''' "F" in any case moves the column one place right, and any other value moves it left. With
    ''' three columns and index 1, "F" gives ordinal 2 and "B" gives ordinal 0. Moving the last
    ''' column forward or the first column back does nothing.
    ''' </summary>
    Private Sub SetForwrd(ByVal intCurrColumnIndex As Integer, ByVal strSet As String)
        Try
            ' A row is needed because the moved column is then selected in row 0.
            If dgv_Report.RowCount = 0 Then Return
            If strSet.ToUpper = "F" Then
                If dgv_Report.ColumnCount > 1 And intCurrColumnIndex < dgv_Report.ColumnCount - 1 Then
                    Dt_Report.Columns(intCurrColumnIndex).SetOrdinal(intCurrColumnIndex + 1)
                    Dt_Report.AcceptChanges()
                    ' Clearing the source first makes the grid rebuild its columns from the
                    ' table's new ordinals.
                    dgv_Report.DataSource = Nothing
                    dgv_Report.DataSource = Dt_Report
                    ' The cell in row 0 at the column's new index is selected, so the highlight
                    ' follows the moved column.
                    dgv_Report.Rows(0).Cells(intCurrColumnIndex + 1).Selected = True
                    dgv_Report.Focus()
                End If
            Else
                If dgv_Report.ColumnCount > 1 And intCurrColumnIndex > 0 Then
                    Dt_Report.Columns(intCurrColumnIndex).SetOrdinal(intCurrColumnIndex - 1)
                    Dt_Report.AcceptChanges()
                    dgv_Report.DataSource = Nothing
                    dgv_Report.DataSource = Dt_Report
                    dgv_Report.Rows(0).Cells(intCurrColumnIndex - 1).Selected = True
                    dgv_Report.Focus()
                End If
            End If
            dgv_Report.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Forward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Forward.Click
        SetForwrd(intColindex, "F")
    End Sub
    Private Sub dgv_Report_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Report.CellEnter
        If blnLoad = True Then Exit Sub
        ' Skipped while blnLoad is set. Otherwise this records the column that Forward and
        ' Backward will move.
        intColindex = dgv_Report.CurrentCell.ColumnIndex
    End Sub
    Private Sub btn_Backward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Backward.Click
        SetForwrd(intColindex, "B")
    End Sub
    Private Sub btn_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Remove.Click
        Try
            If dgv_Report.RowCount = 0 Then Exit Sub
            If dgv_Report.CurrentCell Is Nothing Then
                MessageBox.Show("Please select column for remove..", "Column Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim intCurrColumnIndex As Integer = dgv_Report.CurrentCell.ColumnIndex
            ' The grid header text is used as the Dt_Report column name, so it must match exactly.
            Dim strCol As String = dgv_Report.Columns(intCurrColumnIndex).HeaderText
            Dt_Report.Columns.Remove(strCol)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Forward_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Forward.MouseEnter
        ' Static keeps one ToolTip for this handler across calls, so each mouse-enter reuses it
        ' instead of creating a new one.
        Static ToolTip1 As New System.Windows.Forms.ToolTip()
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500
        ToolTip1.ShowAlways = True
        ToolTip1.SetToolTip(Me.btn_Forward, "Move Selected Column To Next")
    End Sub
    Private Sub btn_Backward_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Backward.MouseEnter
        Static ToolTip1 As New System.Windows.Forms.ToolTip()
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500
        ToolTip1.ShowAlways = True
        ToolTip1.SetToolTip(Me.btn_Backward, "Move Selected Column To Previous")
    End Sub
    Private Sub btn_Remove_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Remove.MouseEnter
        Static ToolTip1 As New System.Windows.Forms.ToolTip()
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500
        ToolTip1.ShowAlways = True
        ToolTip1.SetToolTip(Me.btn_Remove, "Remove Selected Column")
    End Sub
#End Region
End Class
