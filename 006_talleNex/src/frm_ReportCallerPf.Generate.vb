''' <summary>
''' The Generate button of frm_ReportCallerPf, as frm_EsicReportCaller and frm_ReportCallerPT have
''' it: the ticked employees go as XML to frmReportsViewer (caller 29) with the code of the chosen
''' report; on the E-Return tab their data is written instead to the chosen folder, as a text file
''' for the uploads and as a workbook for the forms.
''' </summary>
Partial Public Class frm_ReportCallerPf
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            ' Only these six options write a file instead of opening the viewer, so they alone
            ' need a template folder.
            Dim blnUpload As Boolean = rbtn_EmpDataUpload.Checked Or rbtn_EmpKycUpload.Checked Or rbtn_Form10Upload.Checked Or rbtn_Form10LeftUpload.Checked Or rbtn_Annex2Upload.Checked Or rbtn_Form5Upload.Checked
            If blnUpload And txt_BrowsePath.Text.Trim = "" Then
                MessageBox.Show("Please Select E-Return Template Path", "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btn_Browse.Focus()
                Exit Sub
            End If
            Dim Dtemp As New DataTable
            Dim chk As Integer
            Dtemp.Columns.Add("employee_id", System.Type.GetType("System.String"))
            dgv_EmpList.Refresh()
            For I As Integer = 0 To dgv_EmpList.Rows.Count - 1
                ' DBNull counts as unticked; 1 or -1 (a Boolean True through CInt) counts as
                ' ticked.
                chk = CInt(IIf(IsDBNull(dgv_EmpList.Item("chk", I).Value), 0, dgv_EmpList.Item("chk", I).Value))
                If chk = 1 Or chk = -1 Then Dtemp.Rows.Add(dgv_EmpList.Item("employee_id", I).Value.ToString)
            Next
            If Dtemp.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dtemp.TableName = "Emp"
            Using SW As New IO.StringWriter
                Dtemp.WriteXml(SW)
                strEmpID = SW.ToString
            End Using
            ' From the first of the From month to the end of the Till month.
            dt_Startval = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
            dt_Endval = Custom_Date(New Date(dtp_Till.Value.Year, dtp_Till.Value.Month, 1), "M", "F")
            ' Caller must be 29 before the data call and the viewer, because both receive it.
            Caller = 29

            Dim Reports As New Dictionary(Of RadioButton, String) From {
                {rbtnPFReport, "PF"}, {rbtnBranchWisePF, "BPF"}, {rbtnDeprtWisePf, "DPF"}, {rbtnEdlibranchwise, "PF_BES"},
                {rbtnEdliDeptwise, "PF_DES"}, {rbtnR1, "PF_R1"}, {rbtn_pf_form5, "PF_FORM5"}, {rbtnForm10, "PF_FORM10"},
                {rbtnform12A, "PF_FORM12A"}, {rbtnPfChallan, "PF CHALLAN"}, {rbtnform6A, "PF_FORM6A"}, {rbtnform3A, "FORM3A"},
                {rbtnBranchWise, "BRANCH_WISE"}, {rbtnDeptWise, "DEPT_WISE"}, {rbtnBranchWisechallan, "BRANCH_C"},
                {rbtndeptwisechallan, "DEPT_C"}, {rbtnform10c, "PF_FORM10C"}, {rbtnForm19, "PF_FORM19"}, {rbtnform2, "PF_FORM2"},
                {rbtnform11, "PF_FORM11"}, {rbtnElgilReg, "PF_ER"}, {rbtnfrm9, "PF_FORM9"},
                {rbtn_EmpDataUpload, "EMPLOYEEDATA"}, {rbtn_EmpKycUpload, "EPF_KYC"}, {rbtn_Form10Upload, "FORM10 DATA"},
                {rbtn_Form10LeftUpload, "FORM10_LEFT"}, {rbtn_Annex2Upload, "ANNEX2"}, {rbtn_Form5Upload, "FORM_05"}}
            ' The checked button sets both the report code and, from its caption, the heading;
            ' when none is checked, both keep their earlier values.
            For Each Report As KeyValuePair(Of RadioButton, String) In Reports
                If Report.Key.Checked Then
                    Parameter2 = Report.Value
                    strSubHeader = Report.Key.Text.Trim
                End If
            Next

            If blnUpload Then
                Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, Caller, strDbType)
                    ' An upload uses only the first table of the returned set.
                    Dt_TemplateData = objDevice.GetReport_DataSet(Caller, strEmpID, dt_Startval, dt_Endval, Parameter2, "", "", "", "", strDbType).Tables(0)
                End Using
                If Dt_TemplateData.Rows.Count = 0 Then
                    MessageBox.Show("Sorry... No Record Found !", "Record not Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf If(rbtn_EmpDataUpload.Checked Or rbtn_EmpKycUpload.Checked Or rbtn_Form10Upload.Checked, ExportDataToFile(Dt_TemplateData, Parameter2.Replace(" ", "_")), EmportPfToExcel(Dt_TemplateData, Parameter2.Replace(" ", "_"))) Then
                    MessageBox.Show("Data Exported Successfully", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' An upload always ends here and never opens the viewer.
                Exit Sub
            End If

            ' These are reset on each run, so challan values from an earlier Generate do not carry
            ' over into another report.
            ParameterCompNm = "a"
            ParameterCompAddress = "a"
            Parameter4 = ""
            Parameter5 = ""
            Dim strPaymentType As String = ""
            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
                Parameter1 = "A"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            End If
            If ddl_FilterBy.Text.Trim = "Month Wise" Then
                Parameter3 = strSubHeader & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
            Else
                ' Outside month-wise, the heading uses the pickers' displayed text rather than
                ' dt_Startval and dt_Endval.
                Parameter3 = strSubHeader & vbCr & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
            End If

            If rbtnform12A.Checked Then
                ' Form 12A shows the bank and the date of deposit.
                Parameter4 = dtp_ChequeDt.Value.ToString("dd-MM-yyyy")
                Parameter5 = ddl_Bank.Text.Trim
            ElseIf rbtnPfChallan.Checked Then
                ' A challan needs a bank, and it also needs a bank drawn unless the payment type
                ' is Cash.
                If ddl_Bank.Text.Trim = "" Then
                    MessageBox.Show("Please Select Bank Name", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If ddl_PaymentType.Text.Trim <> "Cash" And ddl_bankdrawn.Text.Trim = "" Then
                    MessageBox.Show("Please Select Bank Drawn", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' As the ESIC challan: the depositor and payment date, the cheque number and date,
                ' the bank drawn on (none for cash), the bank and the payment type.
                ParameterCompNm = txt_DepositorName.Text.Trim
                ParameterCompAddress = dtp_PaymentDt.Value.ToString("dd-MM-yyyy")
                ' For a challan these two slots are cleared, replacing the group letter and
                ' heading; for Cash they stay empty, and Parameter4 keeps the "" set above.
                Parameter1 = ""
                Parameter3 = ""
                If ddl_PaymentType.Text.Trim <> "Cash" Then
                    Parameter1 = txt_ChequeNo.Text.Trim
                    Parameter3 = ddl_bankdrawn.Text.Trim
                    Parameter4 = dtp_ChequeDt.Value.ToString("dd-MM-yyyy")
                End If
                Parameter5 = ddl_Bank.Text.Trim
                strPaymentType = ddl_PaymentType.Text.Trim
            End If

            ' strPaymentType is empty for every report except the PF challan.
            Dim ObjFrm As New frmReportsViewer(Caller, strEmpID, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Nothing, strPaymentType, strDbType)
            ObjFrm.ShowDialog()
            ObjFrm.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
