Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a single Master_info row from the form's controls and current id fields, saves it
    ''' through UpdateMaster, then writes a transaction log entry and can copy the mobile number and
    ''' email into login_info. Returns True only when UpdateMaster succeeds. On any exception the
    ''' error is shown and the function returns its default False, because the result is assigned
    ''' only on the success path.
    ''' </summary>
    Public Function UpdateEmployee() As Boolean
        Try
            ' The Using block disposes this BCLCommonMaster when the block ends, including when an
            ' exception leaves it early.
            Using objEmp As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPMST", strDatabaseType, 1)
                Dim objrow As DataRow
                ' Called before any field is copied into the row, so the ids read below are taken
                ' after it has run.
                Get_Master_Id()
                intCompId = intCompId
                ' The shift comes from Col2 of the selected combo item; an empty list falls back
                ' to shift 1.
                If ddl_ShiftEmp.Items.Count > 0 Then
                    intShiftID = ddl_ShiftEmp.SelectedItem.Col2
                Else
                    intShiftID = 1
                End If

                ' NewRow gives a row shaped like Master_info, but the row is not part of the table
                ' until Rows.Add further down.
                objDataSet = objEmp.GetNewMasterDS()
                objrow = objDataSet.Tables("Master_info").NewRow()

                ' intMaxEmpId keys this row and is used again for the transaction log and for both
                ' login_info queries.
                objrow.Item("employee_id") = intMaxEmpId
                objrow.Item("employee_code") = Trim(txt_EmpId.Text.Trim)
                objrow.Item("employee_fname") = Trim(txt_EmpFName.Text)
                objrow.Item("employee_lname") = Trim(txt_EmpLName_2.Text)
                objrow.Item("gender") = Trim(ddl_Gender.Text)
                objrow.Item("comp_id") = (intCompId)
                objrow.Item("branch_id") = (intBranchId)
                objrow.Item("department_id") = (intDepartmentId)
                objrow.Item("designation_id") = (intDesignationId)
                objrow.Item("grade_id") = (intGradeId)
                objrow.Item("category_id") = (intCategoryId)

                ' .Date drops the time of day, so a picker value of 14:35 on a given day is stored
                ' as midnight of that day.
                objrow.Item("birth_date") = dtp_DOB.Value.Date
                objrow.Item("join_date") = dtp_DOJ.Value.Date
                objrow.Item("confirm_date") = dtp_DOC.Value.Date
                objrow.Item("resig_date") = dtp_ResignDate.Value.Date
                objrow.Item("left_date") = dtp_Left.Value.Date
                objrow.Item("retire_date") = dtp_Retired.Value.Date

                objrow.Item("birth_Place") = Trim(txt_BirthPlace.Text)
                ' Val reads only the leading number, so "123AB" becomes 123 and an empty box
                ' becomes 0.
                objrow.Item("card_no") = Val(Trim(txt_CardNo.Text))
                objrow.Item("EmployeeRFIDNumber") = ""
                objrow.Item("employment_type") = ddl_EmploymentType.Text.Trim
                objrow.Item("EmployeeDevicePassword") = ""
                objrow.Item("EmployeeDeviceGroup") = ""
                objrow.Item("father_fname") = Trim(txt_FathFName.Text)
                objrow.Item("father_lname") = Trim(txt_FathLName.Text)
                objrow.Item("monther_fname") = Trim(txt_MothFName.Text)
                objrow.Item("monther_lname") = Trim(txt_MothLName.Text)
                objrow.Item("res_address1") = Trim(txt_ResAdd1.Text)
                objrow.Item("res_address2") = Trim(txt_ResAdd2.Text)
                ' A zero id is stored as -1 (for example 0 becomes -1 and 5 stays 5); the same
                ' mapping is used for every residence and permanent address id.
                objrow.Item("res_country_id") = IIf(intCountryId_Res = 0, -1, intCountryId_Res)
                objrow.Item("res_state_id") = IIf(intStateId_Res = 0, -1, intStateId_Res)
                objrow.Item("res_city_id") = IIf(intCityId_Res = 0, -1, intCityId_Res)
                objrow.Item("res_pincode") = Trim(txt_ResPincode.Text)
                objrow.Item("per_address1") = Trim(txt_PerAdd1.Text)
                objrow.Item("per_address2") = Trim(txt_PerAdd2.Text)
                objrow.Item("per_country_id") = IIf(intCountryId_Per = 0, -1, intCountryId_Per)
                objrow.Item("per_state_id") = IIf(intStateId_Per = 0, -1, intStateId_Per)
                objrow.Item("per_city_id") = IIf(intCityId_Per = 0, -1, intCityId_Per)
                objrow.Item("per_pincode") = Trim(txt_PerPincode.Text)
                objrow.Item("res_phone_no") = Trim(txt_Phone.Text)
                objrow.Item("res_mobile_no") = Trim(txt_MobileNo.Text)
                objrow.Item("email") = Trim(txt_Email.Text)
                ' IIf always evaluates both of its arguments and returns Object; the default id is
                ' used only when the variable is Nothing.
                objrow.Item("bloodgroup") = IIf(IsNothing(intBloodGrp_Id), intDef_BloodGrp, intBloodGrp_Id)
                objrow.Item("physical_status") = Trim(ddl_PhysicalStatus.Text)
                objrow.Item("extension_no") = (txt_ExtensionNo.Text.Trim)
                ' The login name and login password are both set from the employee code text box.
                objrow.Item("login_name") = Trim(txt_EmpId.Text)
                objrow.Item("login_password") = Trim(txt_EmpId.Text)

                objrow.Item("holiday_group") = IIf(IsNothing(intHolidayGroup), intDef_Holiday, intHolidayGroup)
                objrow.Item("leave_group") = IIf(IsNothing(intLeaveGroup), vbNull, intLeaveGroup)
                objrow.Item("paygroup_id") = intPayGrpId
                objrow.Item("shift_groupid") = IIf(IsNothing(intShiftGroup), intDef_ShiftGrp, intShiftGroup)
                objrow.Item("ot_alwd") = (ddl_OTApply.Text.Trim)
                objrow.Item("autoshift_alwd") = (ddl_AutoShift.Text.Trim)
                objrow.Item("ot_grp_id") = (intOtId)
                objrow.Item("bonus_alwd") = (ddl_bonusApplicable.Text.Trim)
                objrow.Item("bonus_grp_id") = (intBonId)
                objrow.Item("shift_roasterid") = IIf(IsNothing(intRosterID), vbNull, intRosterID)
                objrow.Item("marital_status") = (ddl_MaritalStatus.Text)
                objrow.Item("nationality") = IIf(IsNothing(intNationality_Id), intDef_Nationality, intNationality_Id)
                objrow.Item("religion") = IIf(IsNothing(intReligion_Id), intDef_Religion, intReligion_Id)
                objrow.Item("Social_Status") = IIf(IsNothing(intSocStatus_Id), intDef_SocialStatus, intSocStatus_Id)
                objrow.Item("machine_no") = Trim(txt_MachineCode.Text)
                objrow.Item("bank_account") = Trim(txt_BankAC.Text)
                objrow.Item("bank_name") = Trim(ddl_BankName.Text)
                objrow.Item("bank_id") = intBankId
                objrow.Item("bank_branch_name") = Trim(txt_BankBranch.Text)
                objrow.Item("code_ifsc") = Trim(txt_IfscCode.Text)
                objrow.Item("reason_resign") = Trim(txt_ReasonResign.Text)
                objrow.Item("pf_alwd") = (ddl_pfapplicable.Text.Trim)
                objrow.Item("pf_no") = (txt_pfno.Text.Trim)
                objrow.Item("esi_alwd") = (ddl_esicApplicable.Text.Trim)
                objrow.Item("esi_no") = (txt_esicno.Text.Trim)
                objrow.Item("Marriage_Date") = (dtp_Marriage.Value.Date)
                objrow.Item("Emergency_No") = Trim(txt_EmergencyNo.Text)
                objrow.Item("spouse_fname") = Trim(txt_SpouFName.Text)
                objrow.Item("spouse_Lname") = Trim(txt_SpouLName.Text)
                ' From here the passport, licence, badge, election, height, mark, doctor, LWF and
                ' child columns are filled with constants rather than with values from the form.
                objrow.Item("passport_no") = ""
                objrow.Item("passport_valid_dt") = ("01/01/1900")
                objrow.Item("drive_licence_no") = Trim(txt_DriveLicNo.Text)
                objrow.Item("drive_licence_date") = ("01/01/1900")
                objrow.Item("drive_badge_Number") = ""
                objrow.Item("drive_badge_exp_date") = ("01/01/1900")
                objrow.Item("Election_card_number") = ""
                objrow.Item("Emp_Height_cms") = 0
                objrow.Item("Emp_identy_mark") = ("")
                objrow.Item("Emp_DoctorName") = ("")
                objrow.Item("Emp_lwf_number") = ("")
                objrow.Item("Total_child") = 0
                objrow.Item("Total_child_studying") = 0
                objrow.Item("shift_id") = IIf(IsNothing(intShiftID), vbNull, intShiftID)
                objrow.Item("is_active") = chk_EmpActive.Checked
                objrow.Item("allowed_location") = ""
                objrow.Item("mode_of_payment") = Trim(ddl_PayType.Text)
                objrow.Item("dev_admin") = strDevAdmin
                objrow.Item("probation_month") = Val(txt_ProbationPeriod.Text.Trim)
                objrow.Item("pan_no") = Trim(txt_PanNo.Text)
                objrow.Item("left_reason") = (ddl_Rfl.Text.Trim)
                objrow.Item("card_no_prev") = strCardNo_prev
                objrow.Item("pt_alwd") = ddl_PTApplicable.Text.Trim
                objrow.Item("aadhar_no") = Trim(txt_AadharNo.Text)

                ' The comparison with "Yes" is case-sensitive, so any other text, including "yes",
                ' takes the DELETE branch.
                If blnIsPayroll Then
                    If ddl_PTApplicable.Text.Trim = "Yes" Then
                        AddDelete_PT("ADD")
                    Else
                        AddDelete_PT("DELETE")
                    End If
                    ' Get_PT_Id is read only after AddDelete_PT has run for this save.
                    objrow.Item("pt_id") = Get_PT_Id()
                Else
                    objrow.Item("pt_id") = 0
                End If

                ' The row is added only after every column is set, so UpdateMaster receives a
                ' dataset whose Master_info table holds just this row.
                objDataSet.Tables("Master_info").Rows.Add(objrow)
                ' A False result is turned into an exception, which the Catch below reports.
                If objEmp.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update Employee Failed")
                Else
                    UpdateEmployee = True
                    ' Runs only after a successful save. It receives the newly saved Master_info
                    ' table together with Dt_SelectedEmployee.
                    Transaction_log(intMaxEmpId, strCallType, strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Master_info"), Dt_SelectedEmployee, Nothing, strDatabaseType)
                    ' The login_info sync runs only when blnChangeMobEmail is set.
                    If blnChangeMobEmail = True Then
                        Dim dtloginfo As New DataTable
                        Dim strVideoErrMsg As String
                        Dim strUquery As String = String.Empty
                        ' emp_id is built from an integer's ToString, so only digits enter the
                        ' query text.
                        Dim strqry = "select * from login_info where emp_id=" & intMaxEmpId.ToString & ""
                        Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                            objData.ExecuteQuery(strqry, strVideoErrMsg, dtloginfo, strDatabaseType)
                        End Using
                        ' The user is asked only when a login_info row exists for this employee.
                        If dtloginfo.Rows.Count > 0 Then
                            If MessageBox.Show("Do you wish to update mobile number and email in User Master for this employee", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                If txt_MobileNo.Text.Trim.Length > 0 And txt_Email.Text.Trim.Length = 0 Then
                                    strUquery = " mobile_no='" & txt_MobileNo.Text.Trim.Replace("'", "''") & "' "
                                ElseIf txt_MobileNo.Text.Trim.Length = 0 And txt_Email.Text.Trim.Length > 0 Then
                                    strUquery = " user_emailid='" & txt_Email.Text.Trim.Replace("'", "''") & "' "
                                ElseIf txt_MobileNo.Text.Trim.Length > 0 And txt_Email.Text.Trim.Length > 0 Then
                                    strUquery = " mobile_no='" & txt_MobileNo.Text.Trim.Replace("'", "''") & "' , user_emailid='" & txt_Email.Text.Trim.Replace("'", "''") & "' "
                                End If

                                If strUquery.Length > 0 Then
                                    ' Updates every login_info row that has this emp_id.
                                    Dim strUpdate = "update login_info set " & strUquery & " where emp_id=" & intMaxEmpId.ToString & ""
                                    Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                                        objData.Execute_DML_Qry(strUpdate, strDatabaseType)
                                    End Using
                                End If
                            End If
                        End If
                    End If
                End If
            End Using
        Catch ex As Exception
            ' The function returns its default value False here.
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Passes the id to DeleteMaster together with a fixed date string and 0, and returns
    ''' DeleteMaster's Boolean result.
    ''' </summary>
    Public Function DeleteCompany(ByVal Emp_Id As Integer) As Boolean
        Try
            Return objEmp.DeleteMaster(Emp_Id, "01/01/1900", 0, strDatabaseType)
        Catch ex As Exception
            ' The new exception keeps the caught exception's message and its InnerException, but
            ' not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Fills ddl_Branch with two fixed branch names in place of whatever items it held before.
    ''' </summary>
    Private Sub LoadComboBox_MtgcComboBoxItem()

        ' The upper bound 1 gives two elements, at indices 0 and 1.
        Dim mtgcCbi(1) As MTGCComboBoxItem

        mtgcCbi(0) = New MTGCComboBoxItem("Delhi", "", "", "")
        mtgcCbi(1) = New MTGCComboBoxItem("Noida", "", "", "")

        ' The selection is reset before the items are cleared, so no index keeps pointing at a
        ' removed item.
        ddl_Branch.SelectedIndex = -1
        ddl_Branch.Items.Clear()

        ' The loading type is set before AddRange, so the items are added under the
        ' MTGCComboBoxItem mode.
        ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.MTGCComboBoxItem

        ddl_Branch.Items.AddRange(mtgcCbi)
    End Sub

End Class
