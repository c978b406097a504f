Partial Public Class frm_ReportCallerLoanAdvance
    ''' <summary>
    ''' Sets the date pickers to the chosen period (a free period, a month or a year) and filters
    ''' the employee list to it. blnDtp_To keeps the pickers' own ValueChanged handler from
    ''' calling back in while they are set.
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            blnDtp_To = True
            If ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dt_Startval = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "YEAR WISE" Then
                dtp_From.CustomFormat = "yyyy"
                dtp_Till.CustomFormat = "yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dt_Startval = New Date(dtp_From.Value.Year, 1, 1)
                dt_Endval = Custom_Date(dt_Startval, "Y", "F")
            End If
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            Filter_EmployeeList()
            blnDtp_To = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
