' Saves a new employee from this form's inputs. Get_Master_Id turns the texts shown in the combo
' boxes into ids by looking them up in the form's lookup tables, and stores them in form-level
' fields. AddEmployee then builds one "Master_info" row for "EMPMST" from those fields and the
' text boxes, and passes it to AddMaster. AddShift_Schedule reads intMaxEmpId and intRosterID,
' which the other two set, so it has to run after AddEmployee. Each method reports its own errors
' in a message box instead of passing them up.
Imports BCLWorkforce

Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"

#End Region

#Region "Add Employee Information"
    ''' <summary>
    ''' Returns True only when AddMaster succeeds. When any step throws, including the exception
    ''' raised below when AddMaster reports failure, the error goes to ShowErrorMessage and the
    ''' function returns the Boolean default, False.
    ''' </summary>
    Public Function AddEmployee() As Boolean
        ' Get_Master_Id must run first because every id field written into the row is filled by
        ' it. It catches its own errors, so a failed lookup still lets the insert go ahead with
        ' whatever values the fields already hold.
        Try
            'Set Master Id
            Call Get_Master_Id()

            intCompId = intCompId

            ' GetNewMasterDS supplies the dataset whose "Master_info" table gives the column
            ' layout for the new row. The Using block disposes the BCLCommonMaster object on both
            ' success and failure.
            Using ObjCommon As New BCLCommonMaster(m_Variable.G_ConString, "EMPMST", strDatabaseType, 1)
                objDataSet = ObjCommon.GetNewMasterDS

                Dim dr As System.Data.DataRow = objDataSet.Tables("Master_info").NewRow()
                ' The new id is kept in the form field intMaxEmpId rather than a local, because
                ' AddShift_Schedule later uses the same value as the employee key.
                intMaxEmpId = LoadMaxEmpID()
                dr("employee_id") = intMaxEmpId
                dr("employee_code") = Trim(txt_EmpId.Text.Trim)
                dr("employee_fname") = Trim(txt_EmpFName.Text.Trim)
                dr("employee_lname") = Trim(txt_EmpLName_2.Text.Trim)
                dr("gender") = Trim(ddl_Gender.Text.Trim)
                dr("comp_id") = intCompId.ToString
                dr("branch_id") = intBranchId.ToString
                dr("department_id") = intDepartmentId.ToString
                dr("designation_id") = intDesignationId.ToString
                dr("grade_id") = intGradeId.ToString
                dr("category_id") = intCategoryId.ToString
                ' Each date picker contributes only its date part, so any time of day is dropped.
                ' The resign, left and retire dates are written for every employee, whatever the
                ' employment state.
                dr("birth_date") = dtp_DOB.Value.Date
                dr("join_date") = dtp_DOJ.Value.Date
                dr("confirm_date") = dtp_DOC.Value.Date
                dr("resig_date") = dtp_ResignDate.Value.Date
                dr("left_date") = dtp_Left.Value.Date
                dr("retire_date") = dtp_Retired.Value.Date
                dr("birth_Place") = Trim(txt_BirthPlace.Text.Trim)
                ' Val reads only the leading numeric part of the text. For example "1204A" gives
                ' 1204, and an empty or non-numeric entry gives 0.
                dr("card_no") = Val(Trim(txt_CardNo.Text.Trim))
                dr("EmployeeRFIDNumber") = ""
                dr("employment_type") = ddl_EmploymentType.Text.Trim
                dr("EmployeeDevicePassword") = ""
                dr("EmployeeDeviceGroup") = ""
                dr("father_fname") = Trim(txt_FathFName.Text.Trim)
                dr("father_lname") = Trim(txt_FathLName.Text.Trim)
                dr("monther_fname") = Trim(txt_MothFName.Text.Trim)
                dr("monther_lname") = Trim(txt_MothLName.Text.Trim)
                dr("res_address1") = Trim(txt_ResAdd1.Text.Trim)
                dr("res_address2") = Trim(txt_ResAdd2.Text.Trim)
                ' An id of 0 means Get_Master_Id found no match, and -1 is stored in its place.
                ' For example, a residential state that is absent from the lookup table leaves
                ' intStateId_Res at 0, so res_state_id becomes -1. The same rule applies to all
                ' six address ids.
                dr("res_country_id") = IIf(intCountryId_Res = 0, -1, intCountryId_Res)
                dr("res_state_id") = IIf(intStateId_Res = 0, -1, intStateId_Res)
                dr("res_city_id") = IIf(intCityId_Res = 0, -1, intCityId_Res)
                dr("res_pincode") = Trim(txt_ResPincode.Text.Trim)
                dr("per_address1") = Trim(txt_PerAdd1.Text.Trim)
                dr("per_address2") = Trim(txt_PerAdd2.Text.Trim)
                dr("per_country_id") = IIf(intCountryId_Per = 0, -1, intCountryId_Per)
                dr("per_state_id") = IIf(intStateId_Per = 0, -1, intStateId_Per)
                dr("per_city_id") = IIf(intCityId_Per = 0, -1, intCityId_Per)
                dr("per_pincode") = Trim(txt_PerPincode.Text.Trim)
                dr("res_phone_no") = Trim(txt_Phone.Text.Trim)
                dr("res_mobile_no") = Trim(txt_MobileNo.Text.Trim)
                dr("email") = Trim(txt_Email.Text)
                ' Blood group, nationality, religion and social status use a different fallback: a
                ' zero id is replaced by the matching intDef_ value instead of -1.
                dr("bloodgroup") = IIf(intBloodGrp_Id = 0, intDef_BloodGrp, intBloodGrp_Id)
                dr("physical_status") = "Good"
                dr("extension_no") = txt_ExtensionNo.Text.Trim
                dr("login_name") = Trim(txt_EmpId.Text.Trim)
                dr("login_password") = Trim(txt_EmpId.Text.Trim)
                ' Holiday and shift groups fall back to their intDef_ defaults, while leave group,
                ' pay group and roster fall back to vbNull.
                dr("holiday_group") = IIf(IsNothing(intHolidayGroup) = True, intDef_Holiday, intHolidayGroup)
                dr("leave_group") = IIf(IsNothing(intLeaveGroup) = True, vbNull, intLeaveGroup)
                dr("paygroup_id") = vbNull
                dr("shift_groupid") = IIf(IsNothing(intShiftGroup) = True, intDef_ShiftGrp, intShiftGroup)
                dr("ot_alwd") = ddl_OTApply.Text.Trim
                dr("autoshift_alwd") = ddl_AutoShift.Text.Trim
                ' The OT group is derived from the combo text: exactly "Yes" gives 1, and anything
                ' else, including an empty selection, gives 0. ot_alwd above keeps the raw text.
                dr("ot_grp_id") = IIf(ddl_OTApply.Text.Trim = "Yes", 1, 0)
                dr("bonus_alwd") = ""
                dr("bonus_grp_id") = 0
                dr("shift_roasterid") = IIf(IsNothing(intRosterID) = True, vbNull, intRosterID)
                dr("marital_status") = ddl_MaritalStatus.Text.Trim()
                dr("nationality") = IIf(intNationality_Id = 0, intDef_Nationality, intNationality_Id)
                dr("religion") = IIf(intReligion_Id = 0, intDef_Religion, intReligion_Id)
                dr("Social_Status") = IIf(intSocStatus_Id = 0, intDef_SocialStatus, intSocStatus_Id)
                dr("machine_no") = "0"
                dr("bank_account") = Trim(txt_BankAC.Text)
                dr("bank_name") = Trim(ddl_BankName.Text)
                dr("bank_branch_name") = ""
                dr("code_ifsc") = Trim(txt_IfscCode.Text)
                dr("reason_resign") = Trim(txt_ReasonResign.Text)
                dr("pf_alwd") = ""
                dr("pf_no") = ""
                dr("esi_alwd") = ""
                dr("esi_no") = ""
                dr("Marriage_Date") = dtp_Marriage.Value.Date
                dr("Emergency_No") = Trim(txt_EmergencyNo.Text)
                dr("spouse_fname") = Trim(txt_SpouFName.Text)
                dr("spouse_Lname") = Trim(txt_SpouLName.Text)
                dr("passport_no") = ""
                dr("passport_valid_dt") = "01/01/1900"
                dr("drive_licence_no") = ""
                dr("drive_licence_date") = "01/01/1900"
                dr("drive_badge_Number") = ""
                dr("drive_badge_exp_date") = "01/01/1900"
                dr("Election_card_number") = ""
                dr("Emp_Height_cms") = 0
                dr("Emp_identy_mark") = ""
                dr("Emp_DoctorName") = ""
                dr("Emp_lwf_number") = ""
                dr("Total_child") = 0
                dr("Total_child_studying") = 0
                dr("shift_id") = intShiftID
                dr("is_active") = 1
                dr("allowed_location") = ""
                dr("mode_of_payment") = Trim(ddl_PayType.Text)
                dr("dev_admin") = "USER"
                dr("deleted") = 0
                ' The probation period goes through Val, so an entry such as "6 months" is stored
                ' as 6 and a blank entry as 0.
                dr("probation_month") = Val(txt_ProbationPeriod.Text.Trim)
                dr("aadhar_no") = Trim(txt_AadharNo.Text)
                dr("pan_no") = Trim(txt_PanNo.Text)

                ' The row has to be in the table before AddMaster is called, because AddMaster
                ' receives the whole dataset, not the row.
                objDataSet.Tables("Master_info").Rows.Add(dr)

                ' A False result is turned into an exception so that the single Catch below
                ' handles both failure paths.
                If ObjCommon.AddMaster(objDataSet, Me.strDatabaseType) = False Then
                    Throw New Exception("Insert Employee Failed")
                Else
                    AddEmployee = True
                End If
            End Using
        Catch ex As System.Exception
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Replaces the roster schedule of the employee held in intMaxEmpId. The delete call runs
    ''' whether or not a roster is selected. A new row is inserted only when one is selected. Errors
    ''' appear in a message box and are not rethrown, so the caller cannot tell that this step
    ''' failed.
    ''' </summary>
    Private Sub AddShift_Schedule()
        Try
            Using objSchedule As New BCLCommonMaster(G_ConString, "SHIFT_SCHEDULE", strDatabaseType, 1)
                objSchedule.DeleteMaster(intMaxEmpId.ToString, Nothing, intRosterID, Me.strDatabaseType)
            End Using
            ' An index of 0 or -1 counts as no roster chosen, so in that case only the delete
            ' above takes effect.
            If ddl_ShiftRoster.SelectedIndex > 0 Then
                Using ObjCommon As New BCLCommonMaster(G_ConString, "SHIFT_SCHEDULE", strDatabaseType, 1)
                    ' This overwrites the form-level objDataSet, replacing the dataset that
                    ' AddEmployee used.
                    objDataSet = ObjCommon.GetNewMasterDS
                    Dim dr As System.Data.DataRow = objDataSet.Tables("Master_info").NewRow()
                    dr("employee_id") = intMaxEmpId

                    dr("roster_id") = IIf(IsNothing(intRosterID) = True, vbNull, intRosterID)

                    objDataSet.Tables("Master_info").Rows.Add(dr)

                    If ObjCommon.AddMaster(objDataSet, Me.strDatabaseType) = False Then
                        Throw New Exception("Insert Shift Schedule Failed")
                    End If
                End Using
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For each combo box, selects the rows of its lookup table whose name column equals the
    ''' trimmed text, and takes the id from the first match through Val. The fallback when nothing
    ''' matches differs by field: company becomes 0, while branch, department, designation and grade
    ''' become 1. Every other field keeps whatever value it held before, which may come from an
    ''' earlier call.
    ''' </summary>
    Private Sub Get_Master_Id()
        Dim SelRow() As System.Data.DataRow
        Try
            ' An empty company text leaves intCompId unchanged. Only non-empty text that matches
            ' no row resets it to 0.
            If ddl_Company.Text.Length > 0 Then
                ' The text is placed inside quotes in the filter, its apostrophes doubled.
                SelRow = Dt_Company.Select("company_nm='" & ddl_Company.Text.Trim.Replace("'", "''") & "'")
                If SelRow.Length > 0 Then
                    intCompId = Val(SelRow(0)("id"))
                Else
                    intCompId = 0
                End If
            End If

            ' For example, a branch text of "North " is trimmed to "North", and the filter becomes
            ' name='North'. If no row matches, intBranchId is set to 1.
            SelRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intBranchId = Val(SelRow(0)("id"))
            Else
                intBranchId = 1
            End If

            SelRow = Dt_Department.Select("name='" & ddl_Department.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intDepartmentId = Val(SelRow(0)("id"))
            Else
                intDepartmentId = 1
            End If

            SelRow = Dt_Desig.Select("name='" & ddl_Designation.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intDesignationId = Val(SelRow(0)("id"))
            Else
                intDesignationId = 1
            End If

            SelRow = Dt_Grade.Select("name='" & ddl_Grade.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intGradeId = Val(SelRow(0)("id"))
            Else
                intGradeId = 1
            End If

            ' The lookups from here on have no Else branch, so an unmatched text leaves the
            ' field's previous value in place.
            SelRow = Dt_EmpGroup.Select("name='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intCategoryId = Val(SelRow(0)("id"))
            End If

            SelRow = Dt_Religion.Select("name='" & ddl_Religion.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intReligion_Id = Val(SelRow(0)("id"))
            End If

            SelRow = Dt_Social_Status.Select("name='" & ddl_Social_Status.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intSocStatus_Id = Val(SelRow(0)("id"))
            End If

            SelRow = Dt_Nationality.Select("name='" & ddl_Natinality.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intNationality_Id = Val(SelRow(0)("id"))
            End If

            SelRow = Dt_BloodGrp.Select("name='" & ddl_Blood_Grp.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intBloodGrp_Id = Val(SelRow(0)("id"))
            End If

            '''''''''''''SHIFT SCHEDULE INFORMTION''''''''''''''''''
            If ddl_ShiftRoster.SelectedIndex > 0 Then
                ' The roster is looked up only when a real item is selected. Otherwise intRosterID
                ' keeps its earlier value, which AddEmployee and AddShift_Schedule both read.
                SelRow = Dt_ShiftRoster.Select("name='" & ddl_ShiftRoster.Text.Trim.Replace("'", "''") & "'")
                If SelRow.Length > 0 Then
                    intRosterID = Val(SelRow(0)("id"))
                End If
            End If

            ' The holiday and leave group tables are matched on group_name rather than name.
            SelRow = Dt_HolidayGroup.Select("group_name='" & ddl_HolidayGroup.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intHolidayGroup = Val(SelRow(0)("id"))
            End If

            SelRow = Dt_LeaveGroup.Select("group_name='" & ddl_LeaveGroup.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intLeaveGroup = Val(SelRow(0)("id"))
            End If

            SelRow = Dt_ShiftGroup.Select("name='" & ddl_ShiftGroup.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intShiftGroup = Val(SelRow(0)("id"))
            End If
            SelRow = Dt_ShiftMst.Select("name='" & ddl_ShiftEmp.Text.Trim.Replace("'", "''") & "'")
            If SelRow.Length > 0 Then
                intShiftID = Val(SelRow(0)("id"))
            End If
            'Residential Address
            SelRow = Dt_CountryStateCity.Select("name='" & ddl_Country_Res.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
            ' Countries, states and cities share Dt_CountryStateCity. tag_type narrows this search
            ' to countries, while states and cities are found further down through parent_id.
            If SelRow.Length > 0 Then
                intCountryId_Res = Val(SelRow(0)("id"))
            End If
            'Permanent Address
            SelRow = Dt_CountryStateCity.Select("name='" & ddl_Country_Per.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
            If SelRow.Length > 0 Then
                intCountryId_Per = Val(SelRow(0)("id"))
            End If


            ' States are searched only under a resolved country, and cities only under a resolved
            ' state. For example, country id 7 leads to the filter parent_id=7 for the state, and
            ' a state id of 31 then leads to parent_id=31 for the city. The ids are numbers, so
            ' they are joined into the filter without quotes.
            If intCountryId_Per <> 0 Then
                SelRow = Dt_CountryStateCity.Select("name='" & ddl_State_Per.Text.Trim.Replace("'", "''") & "' and parent_id=" & intCountryId_Per & "")
                If SelRow.Length > 0 Then
                    intStateId_Per = Val(SelRow(0)("id"))
                End If
                If intStateId_Per <> 0 Then
                    SelRow = Dt_CountryStateCity.Select("name='" & ddl_City_Per.Text.Trim.Replace("'", "''") & "' and parent_id=" & intStateId_Per & "")
                    If SelRow.Length > 0 Then
                        intCityId_Per = Val(SelRow(0)("id"))
                    End If
                End If
            End If
            ' The residential chain follows the same steps as the permanent one. The two chains
            ' use separate fields, so the order in which they run does not change either result.
            If intCountryId_Res <> 0 Then
                SelRow = Dt_CountryStateCity.Select("name='" & ddl_State_Res.Text.Trim.Replace("'", "''") & "' and parent_id=" & intCountryId_Res & "")
                If SelRow.Length > 0 Then
                    intStateId_Res = Val(SelRow(0)("id"))
                End If

                If intStateId_Res <> 0 Then
                    SelRow = Dt_CountryStateCity.Select("name='" & ddl_City_Res.Text.Trim.Replace("'", "''") & "' and parent_id=" & intStateId_Res & "")
                    If SelRow.Length > 0 Then
                        intCityId_Res = Val(SelRow(0)("id"))
                    End If
                End If
            End If
            'End of Country State City

            SelRow = Dt_Bank.Select("name='" & ddl_BankName.Text.Trim.Replace("'", "''") & "' ")
            If SelRow.Length > 0 Then
                intBankId = Val(SelRow(0)("id"))
            End If
        Catch ex As System.Exception
            ' An exception here, for example a missing column, skips every lookup after the
            ' failing one. Those fields keep their previous values, and after the message box
            ' AddEmployee still builds the row.
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
