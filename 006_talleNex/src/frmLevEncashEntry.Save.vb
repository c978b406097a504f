Imports BCLWorkforce

Partial Public Class frmLevEncashEntry
    ''' <summary>
    ''' Saves the encashment in the month of dtpFrom (dtp_date, the first of that month, is what
    ''' CheckControl and the add and update functions read), reprocesses the employee's attendance
    ''' from that month to today, and closes the form.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            dtp_date = New Date(dtpFrom.Value.Year, dtpFrom.Value.Month, 1)
            If CheckControl() = False Then Exit Sub
            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
                If Not AddLeaveEntry() Then
                    MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            ElseIf blnEdit Then
                If Dt_EmpLeave_Taken.Rows.Count = 0 Then
                    MessageBox.Show("Sorry no record found to Save !", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
                If Not UpdateLeaveEntry() Then
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            ' As after a delete: a failure here is only shown, the saved entry stays.
            Try
                Using objComm As New BCLCommonMaster(m_Variable.G_ConString, "ATTENDANCE_PROCESS_BYID", _strDbType, 1)
                    objComm.DML_Punch(intEmpID, dtp_date, Now.Date, _strDbType, 0)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            MessageBox.Show(ResultMessage(If(blnNew, MessageBoxMessage.Save, MessageBoxMessage.Update)), GetCaption(If(blnNew, Caption.Save, Caption.Update)), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
