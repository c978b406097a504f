Partial Public Class frm_LoanAdvancePayment
    ''' <summary>
    ''' Saves the payment and (re)builds its deduction schedule from the first of the deduction
    ''' month (dtp_ded, which the add, update and schedule functions read), then closes the form.
    ''' A payment from which something has been received keeps its schedule: its amounts are
    ''' locked in the form (dgvadvance_CellEnter).
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If Not CheckControl() Then Exit Sub
            dtp_ded = New Date(dtp_dedMonth.Value.Year, dtp_dedMonth.Value.Month, 1)
            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
                If AddAdvancePayment() AndAlso AddAdvanceSchedule() Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            ElseIf blnEdit Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
                If UpdateAdvancePayment() AndAlso (blnUsed OrElse AddAdvanceSchedule()) Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
