Partial Public Class frm_EmployeeMaster
    ''' <summary>
    ''' Shows the employee that the caller selected (Dt_SelectedEmployee, the EMPMST_SELECTED row)
    ''' in the personal, official and bank fields and the photo; the other tabs have their own
    ''' Fill_ routines. It is the reverse of UpdateEmployee: names are shown in the combos, whose
    ''' ids Get_Master_Id reads back at save time.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            ' Without a selected row the method leaves every field as it was, so a new-employee
            ' form keeps its defaults.
            If Dt_SelectedEmployee Is Nothing OrElse Dt_SelectedEmployee.Rows.Count = 0 Then Exit Sub
            Dim dr As DataRow = Dt_SelectedEmployee.Rows(0)
            ' Txt turns a missing column or a DB null into "" and trims the rest, so a query that
            ' lacks any of the columns below still fills the other fields.
            Dim Txt = Function(strCol As String) As String
                          If Not dr.Table.Columns.Contains(strCol) OrElse IsDBNull(dr(strCol)) Then Return ""
                          Return dr(strCol).ToString.Trim
                      End Function
            ' SetDate changes a picker only when the column holds a value; for a null date the
            ' picker keeps whatever it already shows rather than being cleared.
            Dim SetDate = Sub(dtp As DateTimePicker, strCol As String)
                              If dr.Table.Columns.Contains(strCol) AndAlso Not IsDBNull(dr(strCol)) Then dtp.Value = CDate(dr(strCol))
                          End Sub
            ' PlaceName turns a stored place id into its name through Dt_CountryStateCity, e.g.
            ' res_state_id "12" gives Select("id=12") and that row's name; an empty id becomes
            ' Val("") = 0, "id=0", and an id with no match gives "".
            Dim PlaceName = Function(strCol As String) As String
                                Dim SelRow() As DataRow = Dt_CountryStateCity.Select("id=" & Val(Txt(strCol)).ToString)
                                Return If(SelRow.Length > 0, SelRow(0)("name").ToString, "")
                            End Function

            ' intMaxEmpId is set first because the photo load and the PF and ESIC existence checks
            ' below use it as the employee's key; non-numeric text gives 0 through Val.
            intMaxEmpId = CInt(Val(Txt("employee_id")))
            txt_EmpId.Text = Txt("employee_code")
            txt_EmpFName.Text = Txt("employee_fname")
            txt_EmpLName_2.Text = Txt("employee_lname")
            ddl_Gender.Text = Txt("gender")
            txt_BirthPlace.Text = Txt("birth_Place")
            txt_CardNo.Text = Txt("card_no")
            ' The card number as loaded is kept apart from the text box, which the user may edit
            ' afterwards.
            strCardNo_prev = Txt("card_no")
            ddl_EmploymentType.Text = Txt("employment_type")
            txt_FathFName.Text = Txt("father_fname")
            txt_FathLName.Text = Txt("father_lname")
            txt_MothFName.Text = Txt("monther_fname")
            txt_MothLName.Text = Txt("monther_lname")
            txt_SpouFName.Text = Txt("spouse_fname")
            txt_SpouLName.Text = Txt("spouse_lname")
            ddl_MaritalStatus.Text = Txt("marital_status")
            ddl_PhysicalStatus.Text = Txt("physical_status")
            ddl_Blood_Grp.Text = Txt("Blood Group")
            ddl_Natinality.Text = Txt("EMP Nationality")
            ddl_Religion.Text = Txt("EMP Religion")
            ddl_Social_Status.Text = Txt("Social Status")
            SetDate(dtp_DOB, "birth_date")
            SetDate(dtp_DOJ, "join_date")
            SetDate(dtp_DOC, "confirm_date")
            SetDate(dtp_ResignDate, "resig_date")
            SetDate(dtp_Left, "left_date")
            SetDate(dtp_Retired, "retire_date")
            SetDate(dtp_Marriage, "marriage_date")

            ' Each combo gets its name, not its id; a name that is not in the combo's list is
            ' still shown as text.
            ddl_Company.Text = Txt("Company Name")
            ddl_Branch.Text = Txt("Branch")
            ddl_Department.Text = Txt("Department")
            ddl_Designation.Text = Txt("Designation")
            ddl_Grade.Text = Txt("Grade")
            ' The shift group goes first: the employee group's change handler fills the shift list
            ' of the shift group shown.
            ddl_ShiftGroup.Text = Txt("Shift Group")
            ddl_EmpGroup.Text = Txt("Category")
            ddl_HolidayGroup.Text = Txt("Holiday Group")
            ddl_LeaveGroup.Text = Txt("Leave Group")
            ' Roster and shift are set after ddl_EmpGroup, whose change handler fills the shift
            ' list, so the shift name can match an item in that list.
            ddl_ShiftRoster.Text = Txt("Roster Name")
            ddl_ShiftEmp.Text = Txt("Shift Name")
            ddl_paygroup.Text = Txt("Pay_Grp")
            ' These ids are kept in fields rather than read from combos; a missing or null column
            ' gives 0.
            intCompId = CInt(Val(Txt("comp_id")))
            intPayGrpId = CInt(Val(Txt("paygroup_id")))
            intOtId = CInt(Val(Txt("ot_grp_id")))
            intBonId = CInt(Val(Txt("bonus_grp_id")))

            txt_ResAdd1.Text = Txt("res_address1")
            txt_ResAdd2.Text = Txt("res_address2")
            txt_ResPincode.Text = Txt("res_pincode")
            ' The row stores countries, states and cities as ids, so each is shown as its name
            ' through PlaceName.
            ddl_Country_Res.Text = PlaceName("res_country_id")
            ddl_State_Res.Text = PlaceName("res_state_id")
            ddl_City_Res.Text = PlaceName("res_city_id")
            txt_PerAdd1.Text = Txt("per_address1")
            txt_PerAdd2.Text = Txt("per_address2")
            txt_PerPincode.Text = Txt("per_pincode")
            ddl_Country_Per.Text = PlaceName("per_country_id")
            ddl_State_Per.Text = PlaceName("per_state_id")
            ddl_City_Per.Text = PlaceName("per_city_id")
            txt_Phone.Text = Txt("res_phone_no")
            txt_MobileNo.Text = Txt("res_mobile_no")
            txt_Email.Text = Txt("email")
            txt_EmergencyNo.Text = Txt("emergency_no")
            txt_ExtensionNo.Text = Txt("extension_no")

            txt_MachineCode.Text = Txt("machine_no")
            txt_BankAC.Text = Txt("bank_account")
            ddl_BankName.Text = Txt("bank_name")
            txt_BankBranch.Text = Txt("bank_branch_name")
            txt_IfscCode.Text = Txt("code_ifsc")
            ddl_PayType.Text = Txt("mode_of_payment")
            txt_ReasonResign.Text = Txt("reason_resign")
            ddl_Rfl.Text = Txt("left_reason")
            ddl_OTApply.Text = Txt("ot_alwd")
            ddl_AutoShift.Text = Txt("autoshift_alwd")
            ddl_bonusApplicable.Text = Txt("bonus_alwd")
            ddl_pfapplicable.Text = Txt("pf_alwd")
            txt_pfno.Text = Txt("pf_no")
            ddl_esicApplicable.Text = Txt("esi_alwd")
            txt_esicno.Text = Txt("esi_no")
            ddl_PTApplicable.Text = Txt("pt_alwd")
            txt_ProbationPeriod.Text = Txt("probation_month")
            txt_PanNo.Text = Txt("pan_no")
            txt_AadharNo.Text = Txt("aadhar_no")
            txt_DriveLicNo.Text = Txt("dl_no")
            strDevAdmin = Txt("dev_admin")
            ' AndAlso stops at an empty value, so CBool never sees a DB null, and a missing or
            ' null is_active leaves the box unticked.
            chk_EmpActive.Checked = (Txt("is_active") <> "" AndAlso CBool(dr("is_active")))
            ' The photo is fetched by the employee id, so it must come after intMaxEmpId is set.
            pic_EmpImage.Image = Fill_Image("Employee_Photo", intMaxEmpId, strDatabaseType)
            ' Showing the saved mobile number and email is no change of them.
            blnChangeMobEmail = False
        Catch ex As Exception
            ' After an error, the fields set before it keep their new values and the rest keep
            ' their old ones.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the PF details as btn_saveOt_Click saves the OT ones: an employee without an EMP_PF row
    ''' gets one (AddPf), one with a row has it updated (UpdatePf), and PF not applicable removes it.
    ''' </summary>
    Private Sub btn_savePf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_savePf.Click
        Try
            ' The save goes on only when IsInvalidField returns True for the PF Applicable combo.
            If Not IsInvalidField(ddl_pfapplicable, ep, "PF Applicable, Can't Blank", "Required ") Then Exit Sub
            If ddl_pfapplicable.Text.Trim = "Yes" Then
                ' Only the date part of the validity picker is kept; the time of day is dropped.
                dtPFValidUpto = dtpPFValidity.Value.Date
                ' blnPf is True when the check finds no EMP_PF entry for this employee id, so the
                ' add path is taken.
                blnPf = Not IsAlreadyExistEmpCodePF("EMP_PF", intMaxEmpId.ToString, "")
                If blnPf Then
                    ' AndAlso runs AddPf only after the user answers Yes, and the success message
                    ' appears only when AddPf returns True.
                    If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes AndAlso AddPf() Then
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ElseIf MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes AndAlso UpdatePf() Then
                    MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                DeleteEmpAlw("EMP_PF_DEL")
                MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' These steps run whatever the user answered, so the tab is locked again and reloaded
            ' from the stored PF data even after a No.
            btn_savePf.Enabled = False
            btn_modifyPf.Text = "&Modify"
            ddl_pfapplicable.Enabled = False
            Fill_Pf()
            Disable_Pf()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the ESIC details the same way (AddEsic, UpdateEsic, EMP_ESIC_DEL). The start month and the
    ''' validity picked on the tab reach UpdateEsic through dtEsiStart and dtEsiValidUpto.
    ''' </summary>
    Private Sub btn_saveEsic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_saveEsic.Click
        Try
            If Not IsInvalidField(ddl_esicApplicable, ep, "ESIC Applicable, Can't Blank", "Required ") Then Exit Sub
            If ddl_esicApplicable.Text.Trim = "Yes" Then
                ' The start is moved to the first day of the picked month, so a pick on the 17th
                ' is stored as the 1st of that month.
                dtEsiStart = New Date(dtpEsicApp.Value.Year, dtpEsicApp.Value.Month, 1)
                dtEsiValidUpto = dtpEsicValidity.Value.Date
                ' blnEsic is True when no EMP_ESIC entry exists for this employee id, which
                ' selects AddEsic over UpdateEsic.
                blnEsic = Not IsAlreadyExistEmpCodePF("EMP_ESIC", intMaxEmpId.ToString, "")
                If blnEsic Then
                    If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes AndAlso AddEsic() Then
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ElseIf MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes AndAlso UpdateEsic() Then
                    MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Any value other than "Yes" removes the ESIC entry through DeleteEmpAlw with
                ' "EMP_ESIC_DEL".
                DeleteEmpAlw("EMP_ESIC_DEL")
                MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' As with PF, the tab is reset and refilled even when the user declined.
            btn_saveEsic.Enabled = False
            btn_modifyEsic.Text = "&Modify"
            ddl_esicApplicable.Enabled = False
            Fill_Esic()
            Disable_Esic()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
