' Validates and saves employee master records for a Windows form, and lets the user create missing
' branches and departments from the combo boxes. The save button calls CheckControl first, which
' checks required fields, duplicates, date order and lookup masters, and sets the intDef_ fields
' from the masters. Only then does the form add or update the record. The duplicate checks, the
' lookup reads and the OT cleanup each open their own BCLCommonMaster with G_ConString and
' strDatabaseType inside a Using block. The Leave handlers reload Dt_Branch and Dt_Department and
' rebind the combos after a new master is created.
#Region " Import(s) "

Imports BCLWorkforce
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types

#End Region

Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

#Region " Declaration(s) "

#End Region

#Region " Control(s) "

#End Region

    ''' <summary>
    ''' Returns True only when every check passes. Each failing check shows its own message or error
    ''' marker, moves focus to the offending control, and leaves through Exit Function with the
    ''' False set on the first line. The checks run in a fixed order, so the user sees only the
    ''' first problem found.
    ''' </summary>
    Public Function CheckControl() As Boolean
        CheckControl = False
        Try

            ' The required-field checks stop at the first control IsInvalidField rejects, and the
            ' error provider is set to blink first so that marker is easy to see.
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            If IsInvalidField(ddl_Branch, ep, "Please Enter Branch\Location !", "Branch\Location Name is Required ") = False Then Exit Function
            If IsInvalidField(txt_EmpId, ep, "Please Enter Employee Code !", "Employee Code is Required") = False Then Exit Function
            If IsInvalidField(txt_CardNo, ep, "Please Enter Employee card !", "Card Number is Required") = False Then Exit Function
            If IsInvalidField(txt_EmpFName, ep, "Please Enter Employee First Name !", "Employee Name is Required") = False Then Exit Function
            If IsInvalidField(ddl_Designation, ep, "Please Enter Designation !", " Designation is Required") = False Then Exit Function
            If IsInvalidField(ddl_Department, ep, "Please Enter Department Name !", "Department Name is Required") = False Then Exit Function
            If IsInvalidField(ddl_Grade, ep, "Please Enter Employee Grade !", " Grade is Required") = False Then Exit Function
            If IsInvalidField(ddl_Gender, ep, "Pleas Enter Employee Gender !", "Gender is Required") = False Then Exit Function
            If IsInvalidField(dtp_DOJ, ep, "Please Enter Employee Joining Date !", "Employee Joining Date is Required") = False Then Exit Function
            If IsInvalidField(ddl_EmploymentType, ep, "Please Enter Employment Type !", "Employment Type is Required") = False Then Exit Function
            If IsInvalidField(ddl_ShiftEmp, ep, "Please Enter Default Shift !", "Shift is Required") = False Then Exit Function
            ' An empty email is allowed, and the address is validated only when some text was
            ' typed.
            If txt_Email.Text.Length > 0 Then
                If ValidateEmail(txt_Email, "") = False Then
                    Exit Function
                End If
            End If

            ' The current record's id, intMaxEmpId, is passed as text and turned back into an
            ' Integer with CInt inside IsAlreadyExistEmpCode.
            If IsAlreadyExistEmpCode(txt_EmpId.Text.Trim(), intMaxEmpId.ToString()) = True Then
                MessageBox.Show("Please Check Employee Code....", "Duplicate Employee Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_EmpId.Focus()
                Exit Function
            End If

            ' Val reads leading digits and returns a Double, which becomes a String on the way
            ' into the call. For example, "0012" is passed as "12", and "12AB" is also passed as
            ' "12", because the IsNumeric check on the card comes later.
            If IsAlreadyExistEmpCardNo(Val(txt_CardNo.Text.Trim()), intMaxEmpId.ToString()) = True Then
                MessageBox.Show("Please Check Employee Card Number....", "Duplicate Employee Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_CardNo.Focus()
                Exit Function
            End If
            Dim age As Integer
            ' A picker holding 01/01/1900 is treated as having no birth date, and the age check is
            ' skipped.
            If dtp_DOB.Value.Date <> "01/01/1900" Then
                ' DateDiff by year counts only calendar-year boundaries, so the next line takes
                ' off one year when the birthday has not yet come in the joining year. For
                ' example, a birth on 10 Jun 2000 and a join on 1 Mar 2018 give 18 - 1 = 17, which
                ' is rejected.
                age = CInt(DateDiff(DateInterval.Year, dtp_DOB.Value, dtp_DOJ.Value))
                If CDate(dtp_DOJ.Value.Date) < DateSerial(Year(dtp_DOJ.Value), Month(dtp_DOB.Value), dtp_DOB.Value.Day) Then
                    age = age - 1
                End If

                If age < 18 Then
                    MessageBox.Show("Please check...Age should be greater than 18 Years", "Invalid Birth/Join Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtp_DOJ.Focus()
                    Exit Function
                End If
            End If
            Dim NoofDays As Integer
            ' The day count is worked out before the 1900 test. A confirmation date still at
            ' 01/01/1900 gives a negative count but is let through by the second part of the
            ' condition.
            NoofDays = CInt(DateDiff(DateInterval.Day, dtp_DOJ.Value, dtp_DOC.Value))

            If NoofDays < 0 And dtp_DOC.Value.Date <> "01/01/1900" Then
                MessageBox.Show("Please check...Confirm Date should be greater than Date of Joining", "Invalid Confirm Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtp_DOC.Focus()
                Exit Function
            End If

            ' A left date is checked only when it is set. It must fall at least one day after
            ' joining, so a left date on the joining date itself fails, and a set left date also
            ' needs a reason in ddl_Rfl.
            If dtp_Left.Value.Date <> "01/01/1900" Then
                Dim NoofLeftDay As Integer = CInt(DateDiff(DateInterval.Day, dtp_DOJ.Value, dtp_Left.Value))


                If NoofLeftDay <= 0 Then
                    MessageBox.Show("Please check...Left Date should be greater than Date of Joining", "Invalid Confirm Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtp_Left.Focus()
                    Exit Function
                Else
                    If ddl_Rfl.Text.Trim = "" Then
                        MessageBox.Show("Please select employee left reason", "Employee Left Reason is Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ddl_Rfl.Focus()
                        Exit Function
                    End If
                End If
            End If
            ' The resignation and retirement dates follow the same rule as the left date. When
            ' set, each must be strictly later than the joining date.
            If dtp_ResignDate.Value.Date <> "01/01/1900" Then
                Dim NoofResignDays As Integer = CInt(DateDiff(DateInterval.Day, dtp_DOJ.Value, dtp_ResignDate.Value))

                If NoofResignDays <= 0 Then
                    MessageBox.Show("Please check...Resigned Date should be greater than Date of Joining", "Invalid Confirm Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtp_ResignDate.Focus()
                    Exit Function
                End If
            End If

            If dtp_Retired.Value.Date <> "01/01/1900" Then
                Dim NoofRetiredDays As Integer = CInt(DateDiff(DateInterval.Day, dtp_DOJ.Value, dtp_Retired.Value))

                If NoofRetiredDays <= 0 Then
                    MessageBox.Show("Please check...Retired Date should be greater than Date of Joining", "Invalid Confirm Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtp_Retired.Focus()
                    Exit Function
                End If
            End If

            ' This numeric check runs after the card-number duplicate lookup, which has already
            ' read the text through Val.
            If IsNumeric(txt_CardNo.Text.Trim()) = False Then
                MessageBox.Show("Please enter numeric card number", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            ' Each lookup master reads its maximum id and stores that value minus one in a
            ' form-level intDef_ field. A stored result of zero stops validation with a warning,
            ' so these fields hold their new values even when a later check fails.
            Using objShiftGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEF_SHIFTGROUP", strDatabaseType, 1)
                intDef_ShiftGrp = objShiftGroup.GetMaxMasterID(strDatabaseType)
                intDef_ShiftGrp = intDef_ShiftGrp - 1
                If intDef_ShiftGrp = 0 Then
                    MessageBox.Show("Sorry... No Shift Group Found", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            End Using

            Using objBloodGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEF_BLOODGROUP", strDatabaseType, 1)
                intDef_BloodGrp = objBloodGroup.GetMaxMasterID(strDatabaseType)
                intDef_BloodGrp = intDef_BloodGrp - 1
                If intDef_BloodGrp = 0 Then
                    MessageBox.Show("Sorry... No Blood Group Found", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            End Using

            Using objNationality As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEF_NATIONALITY", strDatabaseType, 1)
                intDef_Nationality = objNationality.GetMaxMasterID(strDatabaseType)
                intDef_Nationality = intDef_Nationality - 1
                If intDef_Nationality = 0 Then
                    MessageBox.Show("Sorry... No Nationality Found", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            End Using

            Using objReligion As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEF_RELIGION", strDatabaseType, 1)
                intDef_Religion = objReligion.GetMaxMasterID(strDatabaseType)
                intDef_Religion = intDef_Religion - 1
                If intDef_Religion = 0 Then
                    MessageBox.Show("Sorry... No Religion Found", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            End Using

            Using objSocialStatus As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEF_SOCIALSTATUS", strDatabaseType, 1)
                intDef_SocialStatus = objSocialStatus.GetMaxMasterID(strDatabaseType)
                intDef_SocialStatus = intDef_SocialStatus - 1
                If intDef_SocialStatus = 0 Then
                    MessageBox.Show("Sorry... No Social Status Found", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            End Using

            ' The holiday master is read the same way, but a zero result does not stop the save.
            Using objHoliday As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEF_HOLIDAY", strDatabaseType, 1)
                intDef_Holiday = objHoliday.GetMaxMasterID(strDatabaseType)
                intDef_Holiday = intDef_Holiday - 1
            End Using

            ' Only year and month are compared, so the day is ignored. With joining on 15 Mar
            ' 2020, a PF date of 1 Mar 2020 passes and 28 Feb 2020 fails. Any later year passes
            ' without the month check.
            If ddl_pfapplicable.Text.Trim = "Yes" Then
                If dtp_PfDate.Value.Year <= dtp_DOJ.Value.Year Then
                    If dtp_PfDate.Value.Year < dtp_DOJ.Value.Year Then
                        MessageBox.Show("Employee joining date is not greater than PF applicable date", "Invalid joining date", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        dtp_DOJ.Focus()
                        Exit Function
                    Else
                        If dtp_PfDate.Value.Month < dtp_DOJ.Value.Month Then
                            MessageBox.Show("Employee joining date is not greater than PF applicable date", "Invalid joining date", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            dtp_DOJ.Focus()
                            Exit Function
                        End If
                    End If
                End If

                ' The pension check sits inside the PF block, so it runs only when PF is also
                ' "Yes".
                If ddl_pensionApplicable.Text.Trim = "Yes" Then
                    If dtp_PensionAppl.Value.Year <= dtp_DOJ.Value.Year Then
                        If dtp_PensionAppl.Value.Year < dtp_DOJ.Value.Year Then
                            MessageBox.Show("Employee joining date is not greater than Pension applicable date", "Invalid joining date", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            dtp_DOJ.Focus()
                            Exit Function
                        Else
                            If dtp_PensionAppl.Value.Month < dtp_DOJ.Value.Month Then
                                MessageBox.Show("Employee joining date is not greater than Pension applicable date", "Invalid joining date", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                dtp_DOJ.Focus()
                                Exit Function
                            End If
                        End If
                    End If
                End If
            End If

            ' The ESIC date uses the same year-then-month comparison as PF, whatever the PF
            ' setting.
            If ddl_esicApplicable.Text.Trim = "Yes" Then
                If dtpEsicApp.Value.Year <= dtp_DOJ.Value.Year Then
                    If dtpEsicApp.Value.Year < dtp_DOJ.Value.Year Then
                        MessageBox.Show("Employee joining date is not greater than ESIC applicable date", "Invalid joining date", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        dtp_DOJ.Focus()
                        Exit Function
                    Else
                        If dtpEsicApp.Value.Month < dtp_DOJ.Value.Month Then
                            MessageBox.Show("Employee joining date is not greater than ESIC applicable date", "Invalid joining date", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            dtp_DOJ.Focus()
                            Exit Function
                        End If
                    End If
                End If
            End If


            ' The bank name is required for NEFT only while editing, so a new record with NEFT and
            ' no bank passes.
            If ddl_PayType.Text.Trim = "NEFT" And ddl_BankName.Text.Trim = "" And blnEdit = True Then
                MessageBox.Show("Please select bank name", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ddl_BankName.Focus()
                Exit Function
            End If

            ' Get_OtId is called just before intOtId is read. With payroll on, OT set to "Yes" and
            ' an id of zero, an edited record is blocked until OT is configured.
            If blnIsPayroll = True Then
                Get_OtId()
                If ddl_OTApply.Text.Trim = "Yes" And blnEdit = True And intOtId = 0 Then
                    MessageBox.Show("Please set OT configuration", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    btn_modifyOt.Focus()
                    Exit Function
                End If
            End If

            ' The PT setup is required only for records that are not new and only when PT is set
            ' to Yes.
            If blnNew = False AndAlso ddl_PTApplicable.Text.Trim = "Yes" AndAlso ddl_PtSetUpName.Text = "" Then
                MessageBox.Show("Please select PT setup", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ddl_PtSetUpName.Focus()
                Exit Function
            End If

            ' Reached only when every check above has passed.
            CheckControl = True

        Catch ex As Exception
            ' An exception is shown to the user, and the function returns the False assigned at
            ' the start.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Asks the EMPMST master whether the employee code already exists. The current record id is
    ''' passed as its second argument, after being converted from text with CInt. A text id that is
    ''' not numeric makes CInt throw, and CheckControl's handler catches that.
    ''' </summary>
    Public Function IsAlreadyExistEmpCode(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using Master As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPMST", strDatabaseType, 1)
            IsAlreadyExistEmpCode = Master.IsAlreadyMasterName(CompanyNm, CInt(strcompcode), 0, strDatabaseType, Nothing)
        End Using
    End Function

    ''' <summary>
    ''' Same lookup as the code check, but against the EMPMST_CARDNO master. The card number arrives
    ''' as text built from Val's numeric result.
    ''' </summary>
    Public Function IsAlreadyExistEmpCardNo(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using Master As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPMST_CARDNO", strDatabaseType, 1)
            IsAlreadyExistEmpCardNo = Master.IsAlreadyMasterName(CompanyNm, CInt(strcompcode), 0, strDatabaseType, Nothing)
        End Using

    End Function

    ''' <summary>
    ''' Runs CheckControl first, then branches on blnNew or blnEdit. Each branch asks for
    ''' confirmation before writing. When neither flag is set, nothing is saved after validation.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try

            If CheckControl() = False Then Exit Sub
            If blnNew = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' After a successful add with payroll on and OT set to "No", the OT rows for
                    ' intMaxEmpId are removed through the EMP_OT_DEL master.
                    If AddEmployee() = True Then
                        If blnIsPayroll = True Then
                            If ddl_OTApply.Text.Trim = "No" Then
                                DeleteEmpAlw("EMP_OT_DEL")
                            End If
                        End If
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' These groups are enabled just before the form closes.
                        Grp_Earning.Enabled = True
                        Grp_Deduction.Enabled = True
                        Grp_Qualification.Enabled = True
                        Grp_Experience.Enabled = True
                        ' The form closes once the save has succeeded. A failed add
                        ' leaves the form open with no message here.
                        Me.Close()
                    End If
                End If
            ElseIf blnEdit = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The edit path applies the same OT cleanup as the add path. It then deals
                    ' with the photo: it deletes the stored photo when the picture box was
                    ' cleared, and saves strFile when a file path is set. If both are true, the
                    ' delete runs before the save.
                    If UpdateEmployee() = True Then
                        If blnIsPayroll = True Then
                            If ddl_OTApply.Text.Trim = "No" Then
                                DeleteEmpAlw("EMP_OT_DEL")
                            End If
                        End If
                        If pic_EmpImage.Image Is Nothing Then
                            DeleteEmpPhoto(intMaxEmpId, "Employee_Photo", strDatabaseType)
                        End If
                        If strFile.Length > 0 Then
                            ModMain.Save_Image(strFile, intMaxEmpId, "Employee_Photo", "image for employee", strDatabaseType)
                        End If
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        ' A failed update keeps the form open with an error message, while a
                        ' failed add is silent.
                        MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If

        Catch ex As Exception
            df.Close()
            df.Dispose()
            MsgBox(ex.Message)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows for intMaxEmpId from the master named by strTag. When the optional tag is
    ''' left empty, an empty master name is passed through to BCLCommonMaster.
    ''' </summary>
    Public Sub DeleteEmpAlw(Optional ByVal strTag As String = "")
        Try
            Using MasterObj As New BCLWorkforce.BCLCommonMaster(G_ConString, strTag, strDatabaseType, 1)
                MasterObj.DeleteMaster(intMaxEmpId, Nothing, Nothing, "SQL")
            End Using
        Catch ex As Exception
            ' Errors are reported here and not rethrown, so the save flow carries on to its
            ' success message even when the OT delete fails.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When focus leaves the branch combo with text that matches no loaded branch name, the handler
    ''' offers to create that branch. It first runs the user-access check and reads
    ''' blnMasterCreationDisable.
    ''' </summary>
    Private Sub ddl_Branch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Branch.Leave
        Try
            ' Single quotes are doubled so the typed name stays inside the DataTable.Select
            ' literal. For example, O'Neil becomes name='O''Neil'.
            Dim rows() As DataRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            ' And evaluates both sides, which is harmless here. An empty combo skips the whole
            ' block, so clearing the field never prompts.
            If rows.Length = 0 And ddl_Branch.Text.Trim <> "" Then
                ' Get_FormId is given "BRANCH" before UserAccess is built from intFormID, so the
                ' restriction check uses the branch form's id.
                Get_FormId("BRANCH")
                Dim ObjUserAccess As New UserAccess(intFormID, intGlobalUserID, strDatabaseType)
                ObjUserAccess.Check_Master_Restriction(intFormID, intGlobalUserID)
                If blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Branch Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_Branch.Text = ""
                    ddl_Branch.Focus()
                    Exit Sub
                End If
                If MessageBox.Show("Do You Wish To Create New Branch ?", "Branch Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The new-branch dialog opens with the typed name filled in and blocks until
                    ' it closes.
                    Dim obj As New frm_BranchMaster("NEW", "Branch Master(New)", 0, Nothing, ddl_Branch.Text.Trim(), strDatabaseType)
                    obj.ShowInTaskbar = False
                    obj.ShowDialog()
                    ' The branch table is reloaded whether or not the dialog saved anything, and
                    ' the combo is cleared and rebound to the fresh table. The combo binds both
                    ' the name and id columns.
                    Dt_Branch = New DataTable
                    Using Branch As New BCLWorkforce.BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, intGlobalUserID)
                        Dt_Branch = Branch.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ddl_Branch.SelectedIndex = -1
                    ddl_Branch.Items.Clear()
                    ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddl_Branch.SourceDataString = New String(1) {"name", "id"}
                    ddl_Branch.SourceDataTable = CType(Dt_Branch, DataTable)
                    ddl_Branch.Focus()
                Else
                    ' Declining to create a branch clears the unknown text, so an unmatched name
                    ' never stays in the combo.
                    ddl_Branch.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the branch handler, but for departments. It uses the DEPARTMENT form id and
    ''' frm_CommonMaster, and it binds only the name column after the reload.
    ''' </summary>
    Private Sub ddl_Department_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Department.Leave
        Try
            ' Quotes are doubled the same way as in the branch filter, so a department name
            ' containing an apostrophe still builds a valid filter.
            Dim rows() As DataRow = Dt_Department.Select("name='" & ddl_Department.Text.Trim.Replace("'", "''") & "'")
            If rows.Length = 0 And ddl_Department.Text.Trim <> "" Then
                Get_FormId("DEPARTMENT")
                Dim ObjUserAccess As New UserAccess(intFormID, intGlobalUserID, strDatabaseType)
                ObjUserAccess.Check_Master_Restriction(intFormID, intGlobalUserID)
                If blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Department Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_Department.Text = ""
                    ddl_Department.Focus()
                    Exit Sub
                End If
                If MessageBox.Show("Do You Wish To Create New Department ?", "Department Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Unlike the branch dialog, the typed department text is passed without Trim.
                    Dim obj As New frm_CommonMaster("NEW", "Department Master (New)", "Name", "DEPARTMENT", 0, Nothing, ddl_Department.Text, strDatabaseType)
                    obj.ShowInTaskbar = False
                    obj.ShowDialog()
                    Dt_Department = New DataTable
                    ' The local is named Branch, but it reads the DEPARTMENT master. Its
                    ' Master_info table replaces Dt_Department, which the next Leave check filters
                    ' against.
                    Using Branch As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEPARTMENT", strDatabaseType, intGlobalUserID)
                        Dt_Department = Branch.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ddl_Department.SelectedIndex = -1
                    ddl_Department.Items.Clear()
                    ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddl_Department.SourceDataString = New String(0) {"name"}
                    ddl_Department.SourceDataTable = CType(Dt_Department, DataTable)
                    ddl_Department.Focus()
                Else
                    ddl_Department.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
