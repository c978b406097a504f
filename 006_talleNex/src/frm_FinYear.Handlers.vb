Partial Public Class frm_FinYear
    ''' <summary>
    ''' NEW starts an empty active year, MODIFY and VIEW show the selected one (VIEW read-only).
    ''' </summary>
    Private Sub frm_FinYear_Load(ByVal sender As Object, ByVal e As EventArgs)
        Try
            blnLoad = True
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            lbl_Header.Text = strFormName
            If strCalltype.ToUpper = "NEW" Then
                blnNew = True : blnEdit = False
                Txt_YearName.Text = strNewText
                chk_isactive.Checked = True
                dtp_DateStart_ValueChanged(dtp_DateStart, EventArgs.Empty)
            ElseIf strCalltype.ToUpper = "MODIFY" Then
                blnNew = False : blnEdit = True
                Fill_Data()
            ElseIf strCalltype.ToUpper = "VIEW" Then
                Fill_Data()
                Enable_False(Me)
                btn_Save.Enabled = False
            End If
            blnLoad = False
            If Not blnWizardOn Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A financial year runs a whole year from its start, so the end follows the start picked.
    ''' </summary>
    Private Sub dtp_DateStart_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dtp_DateEnd.Value = dtp_DateStart.Value.Date.AddYears(1).AddDays(-1)
    End Sub
End Class
