' Stores and shows an employee's PF and ESIC settings on the employee master form. UpdatePf builds
' one new EMP_PF row for intMaxEmpId, taking scheme values from the first row of the PF master and
' employee values from the form's controls, then saves it. Fill_Pf reads that employee's EMP_PF
' record back into the same controls. Enable_Pf and Disable_Pf switch those controls between
' editable and locked, driven by the applicability dropdown handlers, which act only while
' blnDataLoad is True. The ESIC Modify button toggles between an editing state and a cancel that
' reloads the saved values.
Imports System.Drawing.Imaging
Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form


#Region " PF Validations"

    ''' <summary>
    ''' Returns True only after UpdateMaster reports success; any exception, including an empty PF
    ''' master where Rows(0) fails, is shown to the user and the function returns its default False.
    ''' </summary>
    Public Function UpdatePf() As Boolean
        Try
            ' Only row 0 of the PF master is used, as the template for the scheme-level columns
            ' copied below.
            Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "PF", strDatabaseType, 1)
                Dt_GetPf = objBCLCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_PF", strDatabaseType, 1)
                ' GetNewMasterDS supplies an empty Master_info table with the EMP_PF schema, so
                ' exactly one new row is added and saved.
                objDataSet = objBCLCommonMaster.GetNewMasterDS()
                Dim dtrRow As DataRow
                dtrRow = objDataSet.Tables("Master_info").NewRow
                dtrRow.Item("emp_id") = intMaxEmpId
                ' For each copied master column, a DBNull or empty value turns into "" through
                ' ToString and is stored as 0; otherwise the master value is copied unchanged.
                dtrRow.Item("pf_id") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("pf_id").ToString), 0, Dt_GetPf.Rows(0)("pf_id"))
                dtrRow.Item("pension_status") = IIf(String.IsNullOrEmpty(ddl_pensionApplicable.Text.Trim()), "No", ddl_pensionApplicable.Text.Trim)

                dtrRow.Item("app_date") = dtp_PfDate.Text.Trim
                dtrRow.Item("pf_name") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("pf_name").ToString), 0, Dt_GetPf.Rows(0)("pf_name"))
                dtrRow.Item("vpf") = IIf(String.IsNullOrEmpty(txt_vpf.Text), 0, txt_vpf.Text.Trim)

                dtrRow.Item("pension_wages") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("pension_wages").ToString), 0, Dt_GetPf.Rows(0)("pension_wages"))
                ' Val reads only the leading numeric part, so "1500abc" stores 1500 and an empty
                ' box stores 0, without throwing.
                dtrRow.Item("pf_emp_wages") = Val(txt_emplwages.Text.Trim)

                dtrRow.Item("pf_employer_wages") = Val(txt_emplrwages.Text.Trim)

                dtrRow.Item("pension_amount") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("pension_amount").ToString), 0, Dt_GetPf.Rows(0)("pension_amount"))

                ' Unlike Val, Convert.ToDecimal throws on text such as "12x"; the outer Catch then
                ' reports it and nothing is saved.
                dtrRow.Item("ac01") = If(String.IsNullOrEmpty(txt_emplac1.Text), 0D, Convert.ToDecimal(txt_emplac1.Text.Trim))
                dtrRow.Item("ac10") = If(String.IsNullOrEmpty(txt_pensac10.Text), 0D, Convert.ToDecimal(txt_pensac10.Text.Trim))
                dtrRow.Item("ac2") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("ac2").ToString), 0, Dt_GetPf.Rows(0)("ac2"))
                dtrRow.Item("emplr_contr_ac01") = If(String.IsNullOrEmpty(txt_emplrac1.Text), 0D, Convert.ToDecimal(txt_emplrac1.Text.Trim))
                dtrRow.Item("ac21") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("ac21").ToString), 0, Dt_GetPf.Rows(0)("ac21"))
                dtrRow.Item("ac22") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("ac22").ToString), 0, Dt_GetPf.Rows(0)("ac22"))
                dtrRow.Item("pf_roundoff") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("pf_roundoff").ToString), 0, Dt_GetPf.Rows(0)("pf_roundoff"))

                dtrRow.Item("wages_ac21") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("wages_ac21").ToString), 0, Dt_GetPf.Rows(0)("wages_ac21"))

                dtrRow.Item("ac2_amt_base") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("ac2_amt_base").ToString), 0, Dt_GetPf.Rows(0)("ac2_amt_base"))
                dtrRow.Item("ac22_amt_base") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("ac22_amt_base").ToString), 0, Dt_GetPf.Rows(0)("ac22_amt_base"))
                dtrRow.Item("PF_Form12A_Data") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("PF_Form12A_Data").ToString), 0, Dt_GetPf.Rows(0)("PF_Form12A_Data"))
                dtrRow.Item("MIN_AMT_AC2") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("MIN_AMT_AC2").ToString), 0, Dt_GetPf.Rows(0)("MIN_AMT_AC2"))
                dtrRow.Item("MIN_AMT_AC22") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("MIN_AMT_AC22").ToString), 0, Dt_GetPf.Rows(0)("MIN_AMT_AC22"))

                dtrRow.Item("epf_calc") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("epf_calc").ToString), 0, Dt_GetPf.Rows(0)("epf_calc"))
                dtrRow.Item("is_active") = IIf(String.IsNullOrEmpty(Dt_GetPf.Rows(0)("is_active").ToString), 0, Dt_GetPf.Rows(0)("is_active"))
                dtrRow.Item("mdate") = DateTime.Now()
                dtrRow.Item("muser") = intGlobalUserID
                dtrRow.Item("pf_alwd") = ddl_pfapplicable.Text.Trim()
                dtrRow.Item("pf_no") = txt_pfno.Text.Trim()
                dtrRow.Item("app_date_pension") = dtp_PensionAppl.Text.Trim()
                dtrRow.Item("uan_no") = txt_UanNo.Text.Trim
                ' An empty dtPFValidUpto is saved as 1900-01-01; Fill_Pf uses the same date when
                ' ValidUpto is DBNull.
                dtrRow.Item("ValidUpto") = IIf(String.IsNullOrEmpty(dtPFValidUpto), "1900-01-01", dtPFValidUpto)
                objDataSet.Tables("Master_info").Rows.Add(dtrRow)
                ' A False result is raised as an exception so that the failure reaches the same
                ' Catch and message path as any other error.
                If objBCLCommonMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Failed ")
                UpdatePf = True
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Does nothing while blnDataLoad is False. With "Yes" the PF fields unlock; any other value
    ''' locks them and moves pension to index 1, and that change in turn raises the pension handler.
    ''' </summary>
    Private Sub ddl_pfapplicable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_pfapplicable.SelectedIndexChanged
        If blnDataLoad Then
            If ddl_pfapplicable.SelectedValue = "Yes" Then

                Enable_Pf()
            Else
                Disable_Pf()
                ddl_pensionApplicable.SelectedIndex = 1

            End If
        End If

    End Sub
    ''' <summary>
    ''' Locks the PF, ESIC and bonus applicability dropdowns together.
    ''' </summary>
    Public Sub Disable_Combo()
        ddl_pfapplicable.Enabled = False
        ddl_esicApplicable.Enabled = False
        ddl_bonusApplicable.Enabled = False
    End Sub

    ''' <summary>
    ''' Text boxes are made ReadOnly rather than disabled, so their values stay readable.
    ''' ddl_pfapplicable is left enabled here, so the user can switch PF back on.
    ''' </summary>
    Public Sub Disable_Pf()
        dtp_PfDate.Enabled = False
        ddl_pensionApplicable.Enabled = False
        dtp_PensionAppl.Enabled = False
        txt_pfno.ReadOnly = True
        txt_UanNo.ReadOnly = True

        txt_emplwages.ReadOnly = True
        txt_emplrwages.ReadOnly = True
        txt_emplac1.ReadOnly = True
        txt_emplrac1.ReadOnly = True
        txt_pensac10.ReadOnly = True
        txt_vpf.ReadOnly = True
        dtpPFValidity.Enabled = False
    End Sub

    ''' <summary>
    ''' dtp_PensionAppl is not enabled here. It follows the pension dropdown, whose handler runs if
    ''' setting index 1 changes the selection.
    ''' </summary>
    Public Sub Enable_Pf()
        ddl_pensionApplicable.Enabled = True
        ddl_pensionApplicable.SelectedIndex = 1

        txt_pfno.ReadOnly = False
        txt_UanNo.ReadOnly = False
        txt_emplwages.ReadOnly = False
        txt_emplrwages.ReadOnly = False
        txt_emplac1.ReadOnly = False
        txt_emplrac1.ReadOnly = False
        txt_pensac10.ReadOnly = False
        txt_vpf.ReadOnly = False
        dtp_PfDate.Enabled = True
        dtpPFValidity.Enabled = True
    End Sub

    Private Sub ddl_pensionApplicable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_pensionApplicable.SelectedIndexChanged
        If blnDataLoad Then
            If ddl_pensionApplicable.SelectedValue = "Yes" Then

                dtp_PensionAppl.Enabled = True
            Else
                dtp_PensionAppl.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the EMP_PF record for intMaxEmpId. When no row exists, the controls keep whatever they
    ''' already hold.
    ''' </summary>
    Public Sub Fill_Pf()
        Try
            Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_PF", strDatabaseType, 1)
                Dt_Pf = objBCLCommonMaster.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_info")
            End Using
            If Dt_Pf.Rows.Count > 0 Then

                ddl_pensionApplicable.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("pension_status")) = True, "", Dt_Pf.Rows(0)("pension_status"))
                dtp_PfDate.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("app_date")) = True, "1900-01-01", Dt_Pf.Rows(0)("app_date"))
                txt_emplwages.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("pf_emp_wages")) = True, "", Dt_Pf.Rows(0)("pf_emp_wages"))
                txt_emplrwages.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("pf_employer_wages")) = True, "", Dt_Pf.Rows(0)("pf_employer_wages"))
                txt_emplac1.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("ac01")) = True, "", Dt_Pf.Rows(0)("ac01"))
                txt_emplrac1.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("emplr_contr_ac01")) = True, "", Dt_Pf.Rows(0)("emplr_contr_ac01"))
                txt_pensac10.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("ac10")) = True, "", Dt_Pf.Rows(0)("ac10"))
                txt_vpf.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("vpf")) = True, "", Dt_Pf.Rows(0)("vpf"))
                ' pf_alwd and pf_no come from Dt_SelectedEmployee rather than Dt_Pf, so
                ' Dt_SelectedEmployee must already hold a row.
                ddl_pfapplicable.Text = IIf(IsDBNull(Dt_SelectedEmployee.Rows(0)("pf_alwd")) = True, "", Dt_SelectedEmployee.Rows(0)("pf_alwd"))
                ' Dt_Pf's pf_no is shown as a prefix label with a slash added, e.g. "MH123"
                ' becomes "MH123/". A blank value leaves the label empty.
                lbl_epfno.Text = IIf(Dt_Pf.Rows(0)("pf_no").ToString.Trim.Length = 0, "", Dt_Pf.Rows(0)("pf_no") & "/")
                txt_pfno.Text = IIf(IsDBNull(Dt_SelectedEmployee.Rows(0)("pf_no")) = True, "", Dt_SelectedEmployee.Rows(0)("pf_no"))
                ' Falls back to "01/01/1900" here, while the other date pickers fall back to
                ' "1900-01-01".
                dtp_PensionAppl.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("app_date_pension")) = True, "01/01/1900", Dt_Pf.Rows(0)("app_date_pension"))
                txt_UanNo.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("uan_no")) = True, "", Dt_Pf.Rows(0)("uan_no"))
                dtpPFValidity.Text = IIf(IsDBNull(Dt_Pf.Rows(0)("ValidUpto")) = True, "1900-01-01", Dt_Pf.Rows(0)("ValidUpto"))
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region


#Region " Esic"


    ''' <summary>
    ''' blnEsic becomes True when Dt_Esic has no rows and False when a record exists. blnDataLoad is
    ''' set first so that the dropdown handlers respond during editing.
    ''' </summary>
    Private Sub btn_modifyEsic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_modifyEsic.Click
        If Dt_Esic.Rows.Count > 0 Then
            blnEsic = False
        Else
            blnEsic = True
        End If
        blnDataLoad = True
        ' The button caption is the toggle state: "&Modify" enters editing, and any other caption
        ' is treated as Cancel.
        If btn_modifyEsic.Text = "&Modify" Then
            btn_modifyEsic.Text = "&Cancel"
            ddl_esicApplicable.Enabled = True
            btn_saveEsic.Enabled = True
            ' The date picker and the remaining ESIC fields unlock only when ESIC is already
            ' "Yes"; otherwise only the dropdown and Save become usable.
            If ddl_esicApplicable.Text.Trim() = "Yes" Then
                dtpEsicApp.Enabled = True
                Enable_Esic()

            End If


        Else
            btn_modifyEsic.Text = "&Modify"
            ' Cancel restores esi_alwd from Dt_SelectedEmployee, reloads the saved ESIC values
            ' through Fill_Esic, then locks the fields again.
            ddl_esicApplicable.Text = IIf(IsDBNull(Dt_SelectedEmployee.Rows(0)("esi_alwd")) = True, "", Dt_SelectedEmployee.Rows(0)("esi_alwd"))
            ddl_esicApplicable.Enabled = False
            btn_saveEsic.Enabled = False
            Fill_Esic()
            Disable_Esic()
        End If
    End Sub


#End Region

End Class
