Partial Public Class frm_ReportCallerLoanAdvance
    ''' <summary>
    ''' Sets the date pickers to the chosen period (a free period, a month or a year) and filters
    ''' the employee list to it. blnDtp_To keeps the pickers' own ValueChanged handler from
    ''' calling back in while they are set.
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            ' The flag is raised before the pickers change and lowered in Finally, so the
            ' ValueChanged handler is switched off only while the values are set, even if an error
            ' occurs.
            blnDtp_To = True
            If ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                ' A free period takes both pickers' dates as they stand, without the time part.
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                ' A month-wise start is the first of the From month, e.g. a From on the 17th
                ' becomes the 1st; the end comes from Custom_Date with "M", "F".
                dt_Startval = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "YEAR WISE" Then
                dtp_From.CustomFormat = "yyyy"
                dtp_Till.CustomFormat = "yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                ' A year-wise start is the first of January of the From year, and Custom_Date with
                ' "Y", "F" gives the end.
                dt_Startval = New Date(dtp_From.Value.Year, 1, 1)
                dt_Endval = Custom_Date(dt_Startval, "Y", "F")
            End If
            ' Writing the computed values back moves the pickers onto the range, and the list is
            ' filtered only once both are set.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            blnDtp_To = False
        End Try
    End Sub

    ''' <summary>
    ''' The Generate button, as frm_ReportCallerPT has it: the ticked employees go to frmReportsViewer
    ''' (caller 28) as XML, with the report code of the chosen option (A or L, then S, O or D).
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Generate.Click
        Try
            Dim Dt_TempSelection As New DataTable
            Dim iCount As Integer
            Dt_TempSelection.Columns.Add("employee_id", Type.GetType("System.String"))
            dgv_EmpList.Refresh()
            For J As Integer = 0 To dgv_EmpList.Rows.Count - 1
                ' An unticked cell holds DBNull and counts as 0, while a ticked Boolean cell
                ' converts to -1 through CInt(True), so both 1 and -1 count as ticked.
                iCount = CInt(IIf(IsDBNull(dgv_EmpList.Item("chk", J).Value), 0, dgv_EmpList.Item("chk", J).Value))
                If iCount = 1 Or iCount = -1 Then Dt_TempSelection.Rows.Add(dgv_EmpList.Item("employee_id", J).Value.ToString)
            Next
            If Dt_TempSelection.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' This check is exact and case-sensitive; a period-wise report stops when Validation
            ' returns True.
            If ddl_FilterBy.Text.Trim = "Period Wise" AndAlso Validation() Then Exit Sub

            ' WriteXml needs a table name, which also becomes each row's element name, so every
            ' ticked id is written as an Emp element.
            Dt_TempSelection.TableName = "Emp"
            Using SW As New IO.StringWriter
                Dt_TempSelection.WriteXml(SW)
                strEmpID = SW.ToString
            End Using
            ' If no option matches, Parameter1 keeps its value from an earlier run.
            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
                Parameter1 = "A"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            End If
            ' The two-letter code combines A for advance or L for loan with S (summary), O
            ' (outstanding) or D (detail); strSubHeader becomes the first line of the report
            ' heading.
            If rbtnAdvSummary.Checked Then
                Parameter2 = "AS" : strSubHeader = "Advance Payment Summary"
            ElseIf rbtnAdvoutstanding.Checked Then
                Parameter2 = "AO" : strSubHeader = "Advance Outstanding Report"
            ElseIf rbtnAdvdetail.Checked Then
                Parameter2 = "AD" : strSubHeader = "Advance Payment Detail"
            ElseIf rbtnLoanSummery.Checked Then
                Parameter2 = "LS" : strSubHeader = "Loan Payment Summary"
            ElseIf rbtnloanOutstanding.Checked Then
                Parameter2 = "LO" : strSubHeader = "Loan Outstanding Report"
            ElseIf rbtnLoandetail.Checked Then
                Parameter2 = "LD" : strSubHeader = "Loan Payment Detail"
            End If
            ' The month heading shows only the start month; every other filter shows the start and
            ' end dates.
            If ddl_FilterBy.Text.Trim = "Month Wise" Then
                Parameter3 = strSubHeader & vbCr & "For the Month of  : " & dt_Startval.ToString("MMMM/yyyy")
            Else
                Parameter3 = strSubHeader & vbCr & "For Period   : " & dt_Startval.ToString("dd/MM/yyyy") & " To " & dt_Endval.ToString("dd/MM/yyyy") & " "
            End If
            Dim objReportViewer As New frmReportsViewer(Caller, strEmpID, dt_Startval, dt_Endval, "a", "a", Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
            objReportViewer.ShowDialog()
            ' The dialog is disposed explicitly, because a form shown with ShowDialog is not
            ' disposed when it closes.
            objReportViewer.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
