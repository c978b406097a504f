''' <summary>
''' The Generate button of frmLeaveReportCaller, as the other report callers have it: the ticked
''' employees (Get_EmployeeID_List) are staged in a table (CraeteStaticBulk_EmpTable), and the
''' chosen leave report opens in frmReportsViewer (caller 8) for the period, the leave types of
''' ddl_MachineNo and the grouping.
''' </summary>
Partial Public Class frmLeaveReportCaller
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            Get_EmployeeID_List()
            If strEmpID = "0" Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If Validation() Then Exit Sub
            Dim Dt_EmpSelected As New DataTable
            Dt_EmpSelected.Columns.Add("employee_id", Type.GetType("System.String"))
            For Each strId As String In strEmpID.Split(","c)
                Dt_EmpSelected.Rows.Add(strId)
            Next

            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
                Parameter1 = "A"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            End If

            ' Parameter5 carries the matrix a matrix report shows, or the two employee tables that
            ' the leave register reads.
            Parameter5 = ""
            If RadioButton1.Checked Then
                Parameter2 = "PREVIOUSTAKEN" : strSubHeader = "Leave Summary"
            ElseIf RadioButton2.Checked Then
                Parameter2 = "DETAIL" : strSubHeader = "Leave Detail"
            ElseIf RadioButton3.Checked Then
                Parameter2 = "MATRIX" : Parameter5 = "TAKEN" : strSubHeader = "Leave Taken By Month"
            ElseIf RadioButton4.Checked Then
                Parameter2 = "LEAVECARD" : strSubHeader = "Leave Card"
            ElseIf RadioButton5.Checked Then
                Parameter2 = "YEARLYMATRIX" : Parameter5 = "OPENING" : strSubHeader = "Leave Opening"
            ElseIf RadioButton6.Checked Then
                Parameter2 = "YEARLYMATRIX" : Parameter5 = "BALANCE" : strSubHeader = "Yearly Leave Balance"
            ElseIf RadioButton7.Checked Then
                Parameter2 = "MATRIX" : Parameter5 = "TAKENYEAR" : strSubHeader = "Leave Taken"
            ElseIf RadioButton8.Checked Then
                Parameter2 = "LEAVEREGISTER" : strSubHeader = "Leave Register"
            ElseIf rbtn_LeaveEncash.Checked Then
                Parameter2 = "LEAVEENCASH" : strSubHeader = "Leave Encashment"
            ElseIf rbtn_leaveBackupEmp.Checked Then
                Parameter2 = "LEAVEBACKUPEMP" : strSubHeader = "On Leave (Backup Employee)"
            ElseIf rbtn_Currentbalance_Leave.Checked Then
                Parameter2 = "CURRENTBALANCE" : Parameter5 = "balance" : strSubHeader = "Current Leave Balance Report"
            End If
            If Parameter2 = "LEAVEREGISTER" Then
                Parameter5 = String.Join(",", CraeteStaticBulk_EmpTable(Dt_EmpSelected, 2, strDbType).ToArray())
            Else
                CraeteStaticBulk_EmpTable(Dt_EmpSelected, strDbType, "TABLE", "Emp")
            End If

            ' The leave types: the one chosen in ddl_MachineNo, or all of them for ALL.
            Parameter4 = ""
            For Each drLeave As DataRow In Dt_Device.Rows
                If drLeave("id").ToString <> "-999" And (ddl_MachineNo.Text.Trim.ToUpper = "ALL" Or drLeave("disp_name").ToString = ddl_MachineNo.Text.Trim) Then
                    Parameter4 = Parameter4 & drLeave("id").ToString & ","
                End If
            Next
            Parameter4 = Parameter4.TrimEnd(","c)

            ' Validation has set dt_Startval and dt_Endval to the pickers for the date and period
            ' modes; a month or a year covers the whole of it.
            If ddl_FilterBy.Text.Trim.ToUpper = "MONTH WISE" Then
                dt_Startval = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
                Parameter3 = strSubHeader & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
            ElseIf ddl_FilterBy.Text.Trim.ToUpper = "YEAR WISE" Then
                dt_Startval = New Date(dtp_From.Value.Year, 1, 1)
                dt_Endval = Custom_Date(dt_Startval, "Y", "F")
                Parameter3 = strSubHeader & vbCr & "For the Year  : " & dtp_From.Value.Year.ToString
            ElseIf dt_Startval = dt_Endval Then
                Parameter3 = strSubHeader & vbCr & "On Dated  : " & dtp_From.Text.Trim
            Else
                Parameter3 = strSubHeader & vbCr & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
            End If

            Dim objReportViewer As New frmReportsViewer(Caller, strstaticTable, dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Nothing, "", strDbType)
            objReportViewer.ShowDialog()
            objReportViewer.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
