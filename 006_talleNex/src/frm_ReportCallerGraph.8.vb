' Lets the user pick pay groups in a checkbox grid that filters the employee list. Single checkbox
' edits and the select-all box both end in Filter_EmployeeList, and the search box narrows the
' grid. While blnLoad is true, checkbox changes are ignored so the form can fill the grid without
' filtering.
Partial Public Class frm_ReportCallerGraph
    Inherits System.Windows.Forms.Form

#Region "PayGrp"

    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                ' A checkbox value normally stays pending until the cell loses focus, so it is
                ' committed here first and Filter_EmployeeList sees the new state.
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            ' Keys typed while the grid has focus are passed to the search box.
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearPayGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        ' Emptying the text raises TextChanged, which runs the search again.
        Me.txt_SearchPayGrp.Text = String.Empty
    End Sub

    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllPayGrp.Checked = True Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' The filter runs once after every row is set, not once per row.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
