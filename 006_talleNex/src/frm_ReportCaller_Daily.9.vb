' Handlers for two checkboxes on the daily report form: one ticks or clears the "chk" cell on
' every employee grid row, and the other switches the filter tab control between the full set of
' filter pages and only the main and employee pages. Both return at once while blnLoad is True, so
' setting the checkboxes during loading does not fire them.
Partial Public Class frm_ReportCaller_Daily
    Inherits System.Windows.Forms.Form

#Region "Select All"

    Private Sub chk_AllEmp_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllEmp.Checked = True Then
                For i As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", i).Value = 1
                Next
            Else
                For j As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", j).Value = 0
                Next
            End If

            ' Repaints the grid so the changed check cells show at once.
            dgv_EmpList.Refresh()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllTabs.Checked = True Then
                ' Clearing first means no page is added twice, and the pages always appear in this
                ' fixed order.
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
#End Region

End Class
