' Opens the edit dialog that matches the current screen tag strFrmTag, compared upper-cased, for
' the record selected in DgvMain. Filter_Record is called first, and the dialog then receives the
' record id intMaster_Id, the table Dt_Filter_Record and the database type strDbtype. Several tags
' are checked before their dialog opens: the two report tags go through Validate_Deletion,
' approvers go through a team lookup, and leave and payment tags test a column of the first
' filtered row. Each dialog is shown modally, so Fill_MasterGrid and Filter_MasterGrid run only
' after it closes. The explicit Exit Sub paths and any exception skip that reload.
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    Private Sub btn_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Modify.Click
        Try
            ' blnLoad is cleared before the empty-grid check, so it is False after this handler
            ' even when nothing is selected.
            blnLoad = False
            ' With no rows there is no record to edit, and returning here also skips the grid
            ' reload at the end.
            If DgvMain.RowCount = 0 Then Exit Sub

            ' Called before any branch reads Dt_Filter_Record, intMaster_Id or strEmpName, which
            ' the dialogs below receive.
            Filter_Record()

            ' Only the two report tags pass through Validate_Deletion before editing. It is given
            ' the upper-cased tag, "0" and Date.MinValue, and any non-empty text it returns stops
            ' the modification.
            If strFrmTag.ToUpper = "REPORTCONFIGTRA" Or strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                If strFrmTag.ToUpper = "DEVICE" Then
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, strDevCode, Date.MinValue)
                Else
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, "0", Date.MinValue)
                End If

                ' Only a non-empty result blocks. Its text is shown above the refusal line, and
                ' Exit Sub leaves the grid unreloaded.
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage & vbCrLf & "You can not Modify it !", "Modification Not Allowed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' Every tag test uses ToUpper, so a tag of "empmst" selects this branch as "EMPMST"
            ' does. Tags that match no branch open nothing but still reach the reload.
            If strFrmTag.ToUpper = "EMPMST" Then
                ' Fill_SelectedEmployee runs with the selected id before the column count is read
                ' and before the employee form is built from Dt_Filter_Record.
                Fill_SelectedEmployee(intMaster_Id)
                ' intCommPort receives the column count of Dt_Filter_Record at this moment. For
                ' example, a 12-column table stores 12.
                intCommPort = Dt_Filter_Record.Columns.Count
                ' The employee form gets 0 where other forms get intMaster_Id, plus the employee
                ' name held in strEmpName.
                Dim frmEmployeeMaster As New frm_EmployeeMaster("MODIFY", Dt_Filter_Record, 0, strEmpName, strDbtype)
                frmEmployeeMaster.ShowInTaskbar = False
                frmEmployeeMaster.ShowDialog()
            ElseIf strFrmTag.ToUpper = "DEVICE" Then
                ' The device form takes the id before the table, which is the reverse of the
                ' employee form's argument order.
                Dim frmDeviceMaster As New frmDevice("MODIFY", intMaster_Id, Dt_Filter_Record, strDbtype)
                frmDeviceMaster.ShowInTaskbar = False
                frmDeviceMaster.ShowDialog()
            ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or _
            strFrmTag.ToUpper = "GRADE" Or strFrmTag.ToUpper = "QUALIFICATION" Or strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or _
            strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or _
            strFrmTag.ToUpper = "ROLE" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or strFrmTag.ToUpper = "LOANTYPE" Or strFrmTag.ToUpper = "RELATIONSHIP" Then

                ' The outer condition lists exactly the fourteen tags handled in this chain, so
                ' each of them sets all three fields. strTagType always equals the upper-cased
                ' tag, and the label is "Name" except for leave type, loan type, and the approver
                ' and role entries, which carry a trailing space.
                If strFrmTag.ToUpper = "DEPARTMENT" Then
                    strFormName = "Department Master Modification"
                    strLabelName = "Name"
                    strTagType = "DEPARTMENT"
                ElseIf strFrmTag.ToUpper = "DESIGNATION" Then
                    strFormName = "Designation Master Modification"
                    strLabelName = "Name"
                    strTagType = "DESIGNATION"
                ElseIf strFrmTag.ToUpper = "GRADE" Then
                    strFormName = "Grade Master Modification"
                    strLabelName = "Name"
                    strTagType = "GRADE"
                ElseIf strFrmTag.ToUpper = "QUALIFICATION" Then
                    strFormName = "Qualification Master Modification"
                    strLabelName = "Name"
                    strTagType = "QUALIFICATION"
                ElseIf strFrmTag.ToUpper = "BLOODGROUP" Then
                    strFormName = "Blood Group Master Modification"
                    strLabelName = "Name"
                    strTagType = "BLOODGROUP"
                ElseIf strFrmTag.ToUpper = "RELIGION" Then
                    strFormName = "Religion Master Modification"
                    strLabelName = "Name"
                    strTagType = "RELIGION"
                ElseIf strFrmTag.ToUpper = "NATIONALITY" Then
                    strFormName = "Nationality Master Modification"
                    strLabelName = "Name"
                    strTagType = "NATIONALITY"
                ElseIf strFrmTag.ToUpper = "SOCIALSTATUS" Then
                    strFormName = "Social Status Master Modification"
                    strLabelName = "Name"
                    strTagType = "SOCIALSTATUS"
                ElseIf strFrmTag.ToUpper = "LEAVETYPE" Then
                    strFormName = "Leave Master Modification"
                    strLabelName = "Leave Type"
                    strTagType = "LEAVETYPE"
                ElseIf strFrmTag.ToUpper = "LEAVE_APPROVAL" Then
                    strFormName = "Leave Approver Master Modification"
                    strLabelName = "Name "
                    strTagType = "LEAVE_APPROVAL"
                ElseIf strFrmTag.ToUpper = "ROLE" Then
                    strFormName = "Access Role Master Modification"
                    strLabelName = "Name "
                    strTagType = "ROLE"
                ElseIf strFrmTag.ToUpper = "REPORTGROUPMASTER" Then
                    strFormName = "Report Group Modification"
                    strLabelName = "Name"
                    strTagType = "REPORTGROUPMASTER"
                ElseIf strFrmTag.ToUpper = "RELATIONSHIP" Then
                    strFormName = "Relationship Modification"
                    strLabelName = "Name"
                    strTagType = "RELATIONSHIP"
                ElseIf strFrmTag.ToUpper = "LOANTYPE" Then
                    strFormName = "Loan Type Modification"
                    strLabelName = "Loan Type"
                    strTagType = "LOANTYPE"
                End If

                ' One shared form serves all fourteen simple masters, and the three fields set
                ' above choose its title, its field label and the master it edits. These are class
                ' fields, so they keep these values after the dialog closes.
                Dim frmCommonMaster As New frm_CommonMaster("MODIFY", strFormName, strLabelName, strTagType, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmCommonMaster.ShowInTaskbar = False
                frmCommonMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "BRANCH" Then
                strFormName = "Branch Master Modification"
                Dim frmbranchMaster As New frm_BranchMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmbranchMaster.ShowInTaskbar = False
                frmbranchMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "ADVANCESCHEDULE" Or strFrmTag.ToUpper = "LOANSCHEDULE" Then
                ' Here strFormName holds the upper-cased tag itself rather than a title, and the
                ' original strFrmTag is passed as well.
                If strFrmTag.ToUpper = "ADVANCESCHEDULE" Then
                    strFormName = "ADVANCESCHEDULE"
                Else
                    strFormName = "LOANSCHEDULE"
                End If
                Dim frmLoanAdvanceSchedule As New frm_loan_advance_schedule("MODIFY", strEmpName, strFormName, intMaster_Id, Dt_Filter_Record, strFrmTag, strDbtype)
                frmLoanAdvanceSchedule.ShowInTaskbar = False
                frmLoanAdvanceSchedule.ShowDialog()

            ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Then

                ' Each geographic level sets its own title and label, while strTagType repeats the
                ' upper-cased tag as in the common-master chain.
                If strFrmTag.ToUpper = "COUNTRY" Then
                    strFormName = "Country Master Modification"
                    strLabelName = "Country Name"
                    strTagType = "COUNTRY"
                ElseIf strFrmTag.ToUpper = "STATE" Then
                    strFormName = "State Master Modification"
                    strLabelName = "State Name"
                    strTagType = "STATE"
                ElseIf strFrmTag.ToUpper = "CITY" Then
                    strFormName = "City Master Modification"
                    strLabelName = "City Name"
                    strTagType = "CITY"
                End If

                ' This form takes the tag type before the title and the table before the id, which
                ' differs from the common-master argument order.
                Dim frmCountryStateCity As New frm_CountryStateCity("MODIFY", strTagType, strFormName, Dt_Filter_Record, intMaster_Id, strLabelName, "", "", strDbtype)
                frmCountryStateCity.ShowInTaskbar = False
                frmCountryStateCity.ShowDialog()

            ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Then
                ' The shift, shift-group and roster forms get 0 rather than intMaster_Id,
                ' alongside Dt_Filter_Record.
                Dim frmShiftMst As New frmShift_Master("MODIFY", Dt_Filter_Record, 0, strDbtype)
                frmShiftMst.ShowInTaskbar = False
                frmShiftMst.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SHIFTGROUP" Then
                Dim frmGroupAssignment As New frmGroup_Assignment("MODIFY", Dt_Filter_Record, 0, "Group Details", strDbtype)
                frmGroupAssignment.ShowInTaskbar = False
                frmGroupAssignment.ShowDialog()
            ElseIf strFrmTag.ToUpper = "ROSTERMASTER" Then
                Dim frmRoster_Master As New frmRoster_Master("MODIFY", Dt_Filter_Record, 0, strDbtype)
                frmRoster_Master.ShowInTaskbar = False
                frmRoster_Master.ShowDialog()
            ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                strFormName = "Leave Group Modification"
                Dim frmLeaveGroup As New frm_LeaveGroup("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmLeaveGroup.ShowInTaskbar = False
                frmLeaveGroup.ShowDialog()
            ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then
                strFormName = "Holiday Master Modification"
                Dim frmHolidayMaster As New frm_HolidayMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmHolidayMaster.ShowInTaskbar = False
                frmHolidayMaster.ShowDialog()
            ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then
                strFormName = "Holiday Group Modification"
                ' The holiday group form also receives the current text of ddl_Show as it reads at
                ' the time of the click.
                Dim frmHolidayGroup As New frm_HolidayGroup("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype, ddl_Show.Text.ToString)
                frmHolidayGroup.ShowInTaskbar = False
                frmHolidayGroup.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CATEGORY" Then
                strFormName = "Employee Category Modification"
                Dim frmCategoryMaster As New frm_CategoryMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmCategoryMaster.ShowInTaskbar = False
                frmCategoryMaster.ShowDialog()
            ElseIf strFrmTag.ToUpper = "COMPMST" Then
                strFormName = "Company Modification"
                Dim frmCompanyMasterModify As New frm_Company("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmCompanyMasterModify.ShowInTaskbar = False
                frmCompanyMasterModify.ShowDialog()

            ElseIf strFrmTag.ToUpper = "USER" Then
                Dim frmUserMaster As New frmUserMst("MODIFY", Dt_Filter_Record, intMaster_Id, strDbtype)
                frmUserMaster.ShowInTaskbar = False
                frmUserMaster.ShowDialog()
            ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Then
                strFormName = "Employee Leave Assignment"
                ' The leave editor opens only when the first filtered row's taken value is above
                ' zero. A zero shows a notice, and the grid is still reloaded because this path
                ' has no Exit Sub. If Dt_Filter_Record has no rows, Rows(0) throws and the Catch
                ' reports it.
                If Dt_Filter_Record.Rows(0).Item("taken") > 0 Then
                    ' Mode "LEAVE" is passed with today's date as both date arguments, together
                    ' with "" and 0.
                    Dim frmLevEntry As New frmLevEntry("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "LEAVE", Date.Now.Date, Date.Now.Date, "", 0, strDbtype)
                    frmLevEntry.ShowInTaskbar = False
                    frmLevEntry.ShowDialog()
                Else
                    MessageBox.Show("Selected employee have not taken any leave", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            ElseIf strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                strFormName = "Employee OD Assignment"
                ' Filter_Record is called a second time in this branch before frmLevEntry is built
                ' with mode "ONDUTY" and today's date twice.
                Filter_Record()
                Dim frmLevEntry As New frmLevEntry("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "ONDUTY", Date.Now.Date, Date.Now.Date, "", 0, strDbtype)
                frmLevEntry.ShowInTaskbar = False
                frmLevEntry.ShowDialog()
            ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                ' strFormName is not assigned in this branch, so the form receives whatever value
                ' an earlier branch or click left in that field.
                Dim _frmUser_ As New frm_UserPemission("USERPERMISSION", "MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                _frmUser_.ShowInTaskbar = False
                _frmUser_.ShowDialog()
            ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                strFormName = "Template Master Setting"
                Dim frmTemplate As New frm_TemplateMaster("MODIFY", strFormName, "Template Master Settings", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmTemplate.ShowInTaskbar = False
                frmTemplate.ShowDialog()

            ElseIf strFrmTag.ToUpper = "USERACCESS" Then
                If DgvMain.RowCount = 0 Then Exit Sub

                ' User access has no form here. ShowUserAccess is given "MODIFY" and does the
                ' work, and the reload still follows.
                ShowUserAccess("MODIFY")
            ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then
                strFormName = "Email Configuration Setting"
                Dim frmEmailSetup As New frm_EmailSetup("MODIFY", strFormName, "Email Configuration Setting", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmEmailSetup.ShowInTaskbar = False
                frmEmailSetup.ShowDialog()

            ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                strFormName = "Scheduler Master Creation"
                ' As in the on-duty branch, Filter_Record runs again here before the dialog is
                ' built.
                Filter_Record()
                Dim frmSchdulerSetting As New frmSchdeuler("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmSchdulerSetting.ShowInTaskbar = False
                frmSchdulerSetting.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then
                Filter_Record()
                Dim frmReportSetGroup As New frmReportGroupSetTransaction("MODIFY", intMaster_Id, Dt_Filter_Record, strDbtype)
                frmReportSetGroup.ShowInTaskbar = False
                frmReportSetGroup.ShowDialog()

            ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                Filter_Record()
                Dim frmReportSetGroup As New frmReportGroupApplied("MODIFY", intMaster_Id, Dt_Filter_Record, strDbtype)
                frmReportSetGroup.ShowInTaskbar = False
                frmReportSetGroup.ShowDialog()

            ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then
                Filter_Record()
                Dim frmReportSetup As New frmReportScheduler("MODIFY", intMaster_Id, Dt_Filter_Record, strDbtype)
                frmReportSetup.ShowInTaskbar = False
                frmReportSetup.ShowDialog()

            ElseIf strFrmTag.ToUpper = "APPROVER" Then
                strFormName = "Approver Master Setting Modification"
                Dim _DtTeam_ As DataTable
                ' The Using block disposes the BCLCommonMaster object even when Exit Sub leaves
                ' from inside it.
                Using bcl As New BCLWorkforce.BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                    ' The lookup is made for the selected id and the current time, and only the
                    ' "Master_info" table of the returned set is read.
                    _DtTeam_ = bcl.GetMasterById(intMaster_Id, Date.Now, strDbtype, 0).Tables("Master_info")
                    ' Zero rows in Master_info is the only case that opens the approver form. Any
                    ' row shows the refusal and returns without reloading the grid.
                    If _DtTeam_.Rows.Count = 0 Then
                        Dim frmApprover As New frmApproverMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                        frmApprover.ShowInTaskbar = False
                        frmApprover.ShowDialog()
                    Else
                        MessageBox.Show("Team has been assigned for this user you can not modify !", "Validation  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End Using

            ElseIf strFrmTag.ToUpper = "TEMPLATE" Then
                strFormName = "Template Master Setting"
                Dim frmSchdulerSetting As New frm_TemplateConfiq("MODIFY", strFormName, "Email/SMS Configuration Setting", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmSchdulerSetting.ShowInTaskbar = False
                frmSchdulerSetting.ShowDialog()


            ElseIf strFrmTag.ToUpper = "SMSAPI" Then
                ' Like the permission branch, this branch and the report template branch below
                ' pass strFormName without setting it first.
                Dim frm_SmsApi As New frm_SmsApi("MODIFY", strFormName, "SMS API Settings", intMaster_Id, Dt_Filter_Record, "", strDbtype)

                frm_SmsApi.ShowInTaskbar = False
                frm_SmsApi.ShowDialog()

            ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                Dim frm_ReportTemp As New frmReportTemplate("MODIFY", strFormName, "Report Template Settings", intMaster_Id, Dt_Filter_Record, "", strDbtype)

                frm_ReportTemp.ShowInTaskbar = False
                frm_ReportTemp.ShowDialog()

            ElseIf strFrmTag.ToUpper = "BANKMST" Then
                strFormName = "Bank Master Modification"
                Dim frmBankMaster As New frm_BankMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmBankMaster.ShowInTaskbar = False
                frmBankMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "SLABMST" Then
                strFormName = "Slab Master Modification"
                Dim frmSlabMaster As New frm_SlabMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmSlabMaster.ShowInTaskbar = False
                frmSlabMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "PAYGRPMST" Then
                strFormName = "Pay Group Master Modification"
                Dim frmPayGroupMaster As New frm_PayGroupMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmPayGroupMaster.ShowInTaskbar = False
                frmPayGroupMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "E" Or strFrmTag.ToUpper = "D" Then
                If strFrmTag.ToUpper = "E" Then
                    strFormName = "Allowance Master Modification"
                Else
                    strFormName = "Deduction Master Modification"
                End If
                Dim frm_AllowanceMaster As New frm_AllowanceMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, strFrmTag, strDbtype)
                frm_AllowanceMaster.ShowInTaskbar = False
                frm_AllowanceMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "OTMST" Then
                strFormName = "Over Time Configuration"
                Dim frmOtConfig As New frmOtConfig("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmOtConfig.ShowInTaskbar = False
                frmOtConfig.ShowDialog()

            ElseIf strFrmTag.ToUpper = "ESIC" Then
                strFormName = "ESIC Setting Modification"

                Dim frmEsicSetting As New frm_EsicSetting("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmEsicSetting.ShowInTaskbar = False
                frmEsicSetting.ShowDialog()

            ElseIf strFrmTag.ToUpper = "PF" Then
                strFormName = "PF Setting Modification"

                Dim frmPfSetting As New frmPFSetting("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmPfSetting.ShowInTaskbar = False
                frmPfSetting.ShowDialog()

            ElseIf strFrmTag.ToUpper = "BONUS" Then
                strFormName = "Bonus Setting Modification"
                Dim frmbonus As New frm_bonusSetting("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmbonus.ShowInTaskbar = False
                frmbonus.ShowDialog()

            ElseIf strFrmTag.ToUpper = "ARREARS" Then
                strFormName = "Arrear Master Modification"
                Dim frmarrear As New frm_ArrearSetUp("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmarrear.ShowInTaskbar = False
                frmarrear.ShowDialog()

            ElseIf strFrmTag.ToUpper = "GRATMST" Then
                strFormName = "Gratuity Setting Modification"
                Dim frmGratuity As New frm_GratuityMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmGratuity.ShowInTaskbar = False
                frmGratuity.ShowDialog()

            ElseIf strFrmTag.ToUpper = "PTMST" Then
                strFormName = "Professional Tax"
                ' The professional tax form receives strFrmTag in the position where most other
                ' forms get "".
                Dim frmPT As New frm_PTmaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, strFrmTag, strDbtype)
                frmPT.ShowInTaskbar = False
                frmPT.ShowDialog()

            ElseIf strFrmTag.ToUpper = "REIMBURSE" Then
                strFormName = "Reimbursement Master Modification"
                strLabelName = "Reimb. Name"
                strTagType = "REIMBURSE"
                ' Reimbursement masters use their own form, yet they set the same three fields as
                ' the common masters and leave them set afterward.
                Dim frmReimburse As New frm_ReimburseMaster("MODIFY", strFormName, strLabelName, strTagType, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmReimburse.ShowInTaskbar = False
                frmReimburse.ShowDialog()

            ElseIf strFrmTag.ToUpper = "EMP_REIMBURSE" Then
                strFormName = "Reimbursement Entry"
                ' This form receives Nothing instead of Dt_Filter_Record, so it gets only the id,
                ' the title and the employee name.
                Dim frmReimburseEntry As New frm_EmpReimbursement("MODIFY", strFormName, intMaster_Id, Nothing, strEmpName, strDbtype)
                frmReimburseEntry.ShowInTaskbar = False
                frmReimburseEntry.ShowDialog()

            ElseIf strFrmTag.ToUpper = "ADVANCEPAYMENT" Or strFrmTag.ToUpper = "LOANPAYMENT" Then
                ' Loan and advance payments open only when the first row's tot_amt is above zero.
                ' Zero or less shows an error and exits before the reload.
                If Dt_Filter_Record.Rows(0).Item("tot_amt") > 0 Then

                    Dim frmLoanAdvancePayment As New frm_LoanAdvancePayment("MODIFY", strEmpName, strFormName, strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                    frmLoanAdvancePayment.ShowInTaskbar = False
                    frmLoanAdvancePayment.ShowDialog()
                Else
                    MessageBox.Show("No records found for selected employee..", "Validation  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            ElseIf strFrmTag.ToUpper = "FIN_YEAR" Then
                strFormName = "Financial Year Modify"
                Dim frmFinYear As New frm_FinYear("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmFinYear.ShowInTaskbar = False
                frmFinYear.ShowDialog()

            ElseIf strFrmTag.ToUpper = "CALC_MONTH" Then
                ' The calculation-month form receives only the filtered table and the database
                ' type, with no id or title.
                Dim frmModifyCalcMonth As New frm_Salary_Calc_Month("MODIFY", Dt_Filter_Record, strDbtype)
                frmModifyCalcMonth.ShowInTaskbar = False
                frmModifyCalcMonth.ShowDialog()
            ElseIf strFrmTag.ToUpper = "LEAVE_ENCASHMENT" Then
                strFormName = "Employee Leave Assignment"
                ' Encashment uses the same taken test as leave entry but opens frmLevEncashEntry.
                ' A zero value shows the notice and still reloads.
                If Dt_Filter_Record.Rows(0).Item("taken") > 0 Then
                    Dim frmLevEntry As New frmLevEncashEntry("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "LEAVE", Date.Now.Date, Date.Now.Date, "", 0, strDbtype)
                    frmLevEntry.ShowInTaskbar = False
                    frmLevEntry.ShowDialog()
                Else
                    MessageBox.Show("Selected employee have not taken any leave", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            ElseIf strFrmTag.ToUpper = "COMPOFF_ENTRY" Then
                ' Both compensatory-off forms receive int_LeaveGroup next to the tag and the id,
                ' with "" between them.
                Dim FrmCompOffAssignment As New FrmCompOffEntry("MODIFY", strFrmTag, intMaster_Id, Dt_Filter_Record, "", int_LeaveGroup, strDbtype)
                FrmCompOffAssignment.ShowInTaskbar = False
                FrmCompOffAssignment.ShowDialog()
            ElseIf strFrmTag.ToUpper = "COMPOFF_ENCASH" Then
                Dim FrmCoffEncash As New frm_CoffEncash("MODIFY", strFrmTag, intMaster_Id, Dt_Filter_Record, "", int_LeaveGroup, strDbtype)
                FrmCoffEncash.ShowInTaskbar = False
                FrmCoffEncash.ShowDialog()
            End If
            ' Each dialog above is modal, so this reload runs only after it closes. Branches that
            ' showed a notice without Exit Sub also reach it.
            Fill_MasterGrid()
            Filter_MasterGrid()

            ' Focus returns to the grid after the reload so the list is ready for the next
            ' selection.
            DgvMain.Focus()

        Catch ex As Exception
            ' Any exception from a branch, such as a missing column or an empty filtered table, is
            ' passed to ShowErrorMessage. It also skips the reload and the focus call.
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
