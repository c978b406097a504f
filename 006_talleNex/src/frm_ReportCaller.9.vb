' Commits checkbox clicks in the employee-group and pay-group grids immediately, then refilters
' the employee list, except while blnLoad is set.
Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                ' A checkbox edit otherwise stays pending until the cell loses focus, so
                ' committing here lets Filter_EmployeeList see the new checked state.
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Same immediate commit and refilter as the employee-group grid.
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
