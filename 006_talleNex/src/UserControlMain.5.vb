' Handles the New button by opening a modal creation dialog chosen by the current strFrmTag,
' compared in upper case so the tag's casing does not matter. Each branch builds its dialog from
' shared control state: the selected id intMaster_Id, the filtered rows Dt_Filter_Record and the
' database type strDbtype. Some branches first refuse to open when a license limit is reached,
' when a single-instance record already exists, or when the grid is empty. Once a dialog has
' closed, or an exception has been reported, the grid is reloaded, filtered again and focused so
' that new records appear. The early Exit Sub paths return before that refresh, and a tag that
' matches no branch only refreshes the grid.
Imports BCLWorkforce
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports System.Net.Mail
Imports System.Data.OleDb


Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each branch follows the same steps: construct the dialog in "NEW" mode, hide it from the
    ''' taskbar, show it modally, then dispose it. The record id is 0 or intMaster_Id depending on
    ''' whether the dialog needs a selected parent record.
    ''' </summary>
    Private Sub btn_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_New.Click

        Try
            ' Cleared before any branch runs, so it is False on every path through this handler,
            ' including the paths that exit early.
            blnLoad = False

            If strFrmTag.ToUpper = "EMPMST" Then
                ' The master data is loaded again here rather than reusing the cached set, so the
                ' license count below sees the current employee rows. The result replaces the
                ' shared objMasterDataSet, and the Using block disposes the data object as soon as
                ' the fetch finishes.
                Using dbObj As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                    objMasterDataSet = dbObj.GetMaster(0, strDbtype)
                End Using
                ' A limit of 0 means no employee limit is applied. For example, with intValid_Emp
                ' = 50, a count of 50 shows the upgrade message and exits without refreshing the
                ' grid, while a count of 49 continues on to the dialog.
                If intValid_Emp <> 0 Then
                    Dim intCount As Integer
                    ' The table must be named "Master_info". If it is missing, the lookup throws,
                    ' and the Catch reports the error before the grid is refreshed.
                    intCount = objMasterDataSet.Tables("Master_info").Rows.Count
                    If intCount >= intValid_Emp Then
                        MessageBox.Show("Please upgrade license to add more Employees.", "Upgrade License", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                ' This runs before the dialog is constructed, so whatever it prepares for the
                ' selected employee is in place when Dt_Filter_Record is read as an argument.
                Fill_SelectedEmployee(intMaster_Id)
                ' A new employee is created with id 0 and an empty name. The "NEW" mode string
                ' tells the shared employee form that it is creating a record.
                Dim frm_Employee As New frm_EmployeeMaster("NEW", Dt_Filter_Record, 0, "", strDbtype)
                frm_Employee.ShowInTaskbar = False
                ' ShowDialog blocks until the user closes the form. A modally shown form is hidden
                ' on close rather than disposed, which is why Dispose is called explicitly on the
                ' next line in every branch.
                frm_Employee.ShowDialog()
                frm_Employee.Dispose()

            ElseIf strFrmTag.ToUpper = "DEVICE" Then

                ' Unlike the employee branch, this check does not reload the data. It counts the
                ' first table of whatever objMasterDataSet last held, and a limit of 0 means no
                ' device limit is applied.
                If intValid_Machine <> 0 Then
                    Dim intCount As Integer
                    intCount = objMasterDataSet.Tables(0).Rows.Count
                    If intCount >= intValid_Machine Then
                        MessageBox.Show("Please upgrade license to add more device.", "Upgrade License", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                ' The device dialog receives intMaster_Id and the filtered rows in addition to the
                ' "NEW" mode.
                Dim frmDev As New frmDevice("NEW", intMaster_Id, Dt_Filter_Record, strDbtype)

                frmDev.ShowInTaskbar = False
                frmDev.ShowDialog()
                frmDev.Dispose()

            ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or strFrmTag.ToUpper = "GRADE" Or strFrmTag.ToUpper = "QUALIFICATION" Or strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "ROLE" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or strFrmTag.ToUpper = "LOANTYPE" Or strFrmTag.ToUpper = "RELATIONSHIP" Then

                ' All of these simple lookup masters share frm_CommonMaster and differ only in
                ' three shared fields: the window title, the caption of the entry field and a tag
                ' type equal to the upper-case tag. The caption is "Name" for each type except
                ' LEAVETYPE and LOANTYPE. These fields are class-level, so they keep their values
                ' after the dialog closes.
                If strFrmTag.ToUpper = "DEPARTMENT" Then
                    strFormName = "Department Master Creation"
                    strLabelName = "Name"
                    strTagType = "DEPARTMENT"
                ElseIf strFrmTag.ToUpper = "DESIGNATION" Then
                    strFormName = "Designation Master Creation"
                    strLabelName = "Name"
                    strTagType = "DESIGNATION"
                ElseIf strFrmTag.ToUpper = "GRADE" Then
                    strFormName = "Grade Master Creation"
                    strLabelName = "Name"
                    strTagType = "GRADE"
                ElseIf strFrmTag.ToUpper = "QUALIFICATION" Then
                    strFormName = "Qualification Master Creation"
                    strLabelName = "Name"
                    strTagType = "QUALIFICATION"
                ElseIf strFrmTag.ToUpper = "BLOODGROUP" Then
                    strFormName = "Blood Group Master Creation"
                    strLabelName = "Name"
                    strTagType = "BLOODGROUP"
                ElseIf strFrmTag.ToUpper = "RELIGION" Then
                    strFormName = "Religion Master Creation"
                    strLabelName = "Name"
                    strTagType = "RELIGION"
                ElseIf strFrmTag.ToUpper = "NATIONALITY" Then
                    strFormName = "Nationality Master Creation"
                    strLabelName = "Name"
                    strTagType = "NATIONALITY"
                ElseIf strFrmTag.ToUpper = "SOCIALSTATUS" Then
                    strFormName = "Social Status Master Creation"
                    strLabelName = "Name"
                    strTagType = "SOCIALSTATUS"
                ElseIf strFrmTag.ToUpper = "LEAVETYPE" Then
                    strFormName = "Leave Master Creation"
                    strLabelName = "Leave Type "
                    strTagType = "LEAVETYPE"
                ElseIf strFrmTag.ToUpper = "LEAVE_APPROVAL" Then
                    strFormName = "Leave Approver Master Creation"
                    strLabelName = "Name"
                    strTagType = "LEAVE_APPROVAL"
                ElseIf strFrmTag.ToUpper = "ROLE" Then
                    strFormName = "Access Role Creation"
                    strLabelName = "Name"
                    strTagType = "ROLE"
                ElseIf strFrmTag.ToUpper = "REPORTGROUPMASTER" Then
                    strFormName = "Report Group Creation"
                    strLabelName = "Name"
                    strTagType = "REPORTGROUPMASTER"
                ElseIf strFrmTag.ToUpper = "RELATIONSHIP" Then
                    strFormName = "Relationship Creation"
                    strLabelName = "Name"
                    strTagType = "RELATIONSHIP"
                ElseIf strFrmTag.ToUpper = "LOANTYPE" Then
                    strFormName = "Loan Type Creation"
                    strLabelName = "Loan Type"
                    strTagType = "LOANTYPE"
                End If

                ' For example, the tag "religion" produces "Religion Master Creation", "Name" and
                ' "RELIGION" here, together with the selected id and the filtered rows.
                Dim frm_CommonMaster As New frm_CommonMaster("NEW", strFormName, strLabelName, strTagType, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm_CommonMaster.ShowInTaskbar = False
                frm_CommonMaster.ShowDialog()
                frm_CommonMaster.Dispose()


            ElseIf strFrmTag.ToUpper = "BRANCH" Then

                strFormName = "Branch Master Creation"
                ' The branch dialog gets id 0 and Nothing in place of a record table, so it does
                ' not depend on the current grid filter.
                Dim frm_Branch As New frm_BranchMaster("NEW", strFormName, 0, Nothing, "", strDbtype)
                frm_Branch.ShowInTaskbar = False

                frm_Branch.ShowDialog()
                frm_Branch.Dispose()

            ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Then

                ' Country, state and city share one dialog, with the caption of the entry field
                ' changed per type, for example "State Name" for STATE.
                If strFrmTag.ToUpper = "COUNTRY" Then
                    strFormName = "Country Master Creation"
                    strLabelName = "Country Name"
                    strTagType = "COUNTRY"
                ElseIf strFrmTag.ToUpper = "STATE" Then
                    strFormName = "State Master Creation"
                    strLabelName = "State Name"
                    strTagType = "STATE"
                ElseIf strFrmTag.ToUpper = "CITY" Then
                    strFormName = "City Master Creation"
                    strLabelName = "City Name"
                    strTagType = "CITY"
                End If
                ' Here the tag type comes before the form title in the argument list, the reverse
                ' of frm_CommonMaster's order.
                Dim frm_CommonC As New frm_CountryStateCity("NEW", strTagType, strFormName, Dt_Filter_Record, 0, strLabelName, "", "", strDbtype)
                frm_CommonC.ShowInTaskbar = False
                frm_CommonC.ShowDialog()
                frm_CommonC.Dispose()

            ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Then

                ' The shift master, shift group and roster dialogs each take only the filtered
                ' rows and id 0 besides the mode and database type.
                Dim frmShift As New frmShift_Master("NEW", Dt_Filter_Record, 0, strDbtype)
                frmShift.ShowInTaskbar = False
                frmShift.ShowDialog()
                frmShift.Dispose()

            ElseIf strFrmTag.ToUpper = "SHIFTGROUP" Then

                ' The extra string "Group Details" is passed to the group assignment dialog along
                ' with the usual arguments.
                Dim frmShiftgrp As New frmGroup_Assignment("NEW", Dt_Filter_Record, 0, "Group Details", strDbtype)
                frmShiftgrp.ShowInTaskbar = False
                frmShiftgrp.ShowDialog()
                frmShiftgrp.Dispose()

            ElseIf strFrmTag.ToUpper = "ROSTERMASTER" Then

                Dim frmRoster As New frmRoster_Master("NEW", Dt_Filter_Record, 0, strDbtype)
                frmRoster.ShowInTaskbar = False
                frmRoster.ShowDialog()
                frmRoster.Dispose()

            ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then

                strFormName = "Leave Group Creation"
                Dim frm_lev As New frm_LeaveGroup("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype)

                frm_lev.ShowInTaskbar = False

                frm_lev.ShowDialog()
                frm_lev.Dispose()

            ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then

                strFormName = "Holiday Master Creation"

                Dim frm_HolidayMaster As New frm_HolidayMaster("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype)

                frm_HolidayMaster.ShowInTaskbar = False

                frm_HolidayMaster.ShowDialog()
                frm_HolidayMaster.Dispose()

            ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then

                strFormName = "Holiday Group Creation"

                ' The holiday group dialog needs the ddl_Show text as an integer. A blank
                ' selection falls back to the first list item, and an empty list exits without
                ' opening the dialog or refreshing the grid.
                If ddl_Show.Text.Trim = "" Then
                    If ddl_Show.Items.Count > 0 Then
                        ddl_Show.SelectedIndex = 0
                    Else
                        Exit Sub
                    End If
                End If

                ' CType to Integer turns a text such as "3" into 3. Text that cannot be converted
                ' throws, which the Catch reports.
                Dim frm_HolidayGroup As New frm_HolidayGroup("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype, CType(ddl_Show.Text.ToString, Integer))

                frm_HolidayGroup.ShowInTaskbar = False

                frm_HolidayGroup.ShowDialog()
                frm_HolidayGroup.Dispose()
            ElseIf strFrmTag.ToUpper = "CATEGORY" Then
                strFormName = "Employee Category Creation"

                Dim frm_Category As New frm_CategoryMaster("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype)


                frm_Category.ShowInTaskbar = False

                frm_Category.ShowDialog()
                frm_Category.Dispose()
            ElseIf strFrmTag.ToUpper = "COMPMST" Then
                strFormName = "Company Creation"

                Dim frm_Company As New frm_Company("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype)


                frm_Company.ShowInTaskbar = False

                frm_Company.ShowDialog()
                frm_Company.Dispose()
            ElseIf strFrmTag.ToUpper = "USER" Then
                Dim frm_User As New frmUserMst("NEW", Nothing, 0, strDbtype)
                frm_User.ShowInTaskbar = False

                frm_User.ShowDialog()
                frm_User.Dispose()
            ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Then
                ' Leave assignment acts on the listed employees, so an empty grid exits at once
                ' without a refresh.
                If DgvMain.RowCount = 0 Then
                    Exit Sub
                End If
                ' In the "ASSIGNED" view the leave entry dialog opens for the filtered employees.
                ' In any other view the employee master opens in "ASSIGN" mode for the selected
                ' employee instead.
                If ddl_Show.Text.Trim.ToUpper = "ASSIGNED" Then
                    strFormName = "Employee Leave Assignment"
                    ' Filter_Record runs first so that Dt_Filter_Record holds the current
                    ' selection before it is handed to the dialog.
                    Filter_Record()
                    ' The "LEAVE" kind is passed, and today's date is used as both the start and
                    ' end date of the new entry.
                    Dim frmLeEn As New frmLevEntry("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "LEAVE", Date.Now, Date.Now, "", 0, strDbtype)
                    frmLeEn.ShowInTaskbar = False

                    frmLeEn.ShowDialog()
                    frmLeEn.Dispose()
                Else
                    Fill_SelectedEmployee(intMaster_Id)
                    Dim frm_EmployeeMaster As New frm_EmployeeMaster("ASSIGN", Dt_Filter_Record, intMaster_Id, strEmpName, strDbtype)
                    frm_EmployeeMaster.ShowInTaskbar = False
                    frm_EmployeeMaster.ShowDialog()
                    frm_EmployeeMaster.Dispose()
                End If


            ElseIf strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                If DgvMain.RowCount = 0 Then
                    Exit Sub
                End If
                strFormName = "Employee OD Assignment"
                Filter_Record()
                ' On-duty entries reuse the leave entry dialog, with "ONDUTY" as the kind instead
                ' of "LEAVE".
                Dim frmodEn As New frmLevEntry("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "ONDUTY", Date.Now, Date.Now, "", 0, strDbtype)
                frmodEn.ShowInTaskbar = False

                frmodEn.ShowDialog()
                frmodEn.Dispose()
            ElseIf strFrmTag.ToUpper = "USERACCESS" Then
                If DgvMain.RowCount = 0 Then
                    Exit Sub
                End If
                ' strFormName is not set in this branch, so it carries whatever value an earlier
                ' branch left in it.
                Filter_Record()
                Dim frm_UseraccessMst As New frmUserAccess("NEW", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                ' The user id and login name come from the first filtered row. If Filter_Record
                ' leaves no rows, or the values are DBNull, the conversion throws and the Catch
                ' reports it.
                frm_UseraccessMst.intUserid = CInt(Dt_Filter_Record.Rows(0)("id"))
                frm_UseraccessMst.strLoginName = CStr(Dt_Filter_Record.Rows(0)("name"))
                frm_UseraccessMst.ShowInTaskbar = False

                frm_UseraccessMst.ShowDialog()
                frm_UseraccessMst.Dispose()
            ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then

                strFormName = "User Pemission"
                ' The permission dialog gets its kind, mode and title as literals, with id 0 and
                ' no record table.
                Dim frmpr As New frm_UserPemission("USERPERMISSION", "NEW", "User Permission Creation", 0, Nothing, strDbtype)

                frmpr.ShowInTaskbar = False

                frmpr.ShowDialog()
                frmpr.Dispose()
            ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                strFormName = "Template Master Setting"

                Dim frm_Template As New frm_TemplateMaster("NEW", strFormName, "Template Master Setting", 0, Nothing, "", strDbtype)

                frm_Template.ShowInTaskbar = False
                frm_Template.ShowDialog()
                frm_Template.Dispose()
            ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then

                ' Both report-group dialogs here, and the scheduler configuration below, take the
                ' selected id and the filtered rows.
                Dim frm_reportGroup As New frmReportGroupSetTransaction("NEW", intMaster_Id, Dt_Filter_Record, strDbtype)

                frm_reportGroup.ShowInTaskbar = False
                frm_reportGroup.ShowDialog()
                frm_reportGroup.Dispose()
            ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then

                Dim frm_reportGroup As New frmReportGroupApplied("NEW", intMaster_Id, Dt_Filter_Record, strDbtype)

                frm_reportGroup.ShowInTaskbar = False
                frm_reportGroup.ShowDialog()
                frm_reportGroup.Dispose()

            ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then

                Dim frm_reportconfig As New frmReportScheduler("NEW", intMaster_Id, Dt_Filter_Record, strDbtype)

                frm_reportconfig.ShowInTaskbar = False
                frm_reportconfig.ShowDialog()
                frm_reportconfig.Dispose()

            ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then

                strFormName = "Email Confiquration Setting"

                Dim frmemailsetup As New frm_EmailSetup("NEW", strFormName, "Email Confiquration Setting", 0, Nothing, "", strDbtype)

                frmemailsetup.ShowInTaskbar = False
                frmemailsetup.ShowDialog()
                frmemailsetup.Dispose()
            ElseIf strFrmTag.ToUpper = "SCHEDULER" Then

                ' Only one scheduler is allowed. Any row in the grid blocks creation before the
                ' database is consulted.
                If DgvMain.RowCount > 0 Then
                    MessageBox.Show("You can not create more than one scheduler", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' The Using block keeps the data object alive for as long as the dialog is shown
                ' and disposes it afterward.
                Using objBclCommon As New BCLCommonMaster(G_ConString, "", strDbtype, 1)
                    ' This second check queries the database for an existing "Report" scheduler,
                    ' so creation is refused even when the grid shows no rows but one is stored.
                    If objBclCommon.IsExistsScheduler("Report", strDbtype) = False Then
                        strFormName = "Scheduler Master Creation"
                        Filter_Record()
                        Dim frmSchdeuler As New frmSchdeuler("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)

                        frmSchdeuler.ShowInTaskbar = False
                        frmSchdeuler.ShowDialog()
                        frmSchdeuler.Dispose()
                    Else
                        ' This Exit Sub leaves the Using block, which still disposes objBclCommon,
                        ' but the grid refresh is skipped.
                        MessageBox.Show("Scheduler already exists,you can not create more than one scheduler", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End Using
            ElseIf strFrmTag.ToUpper = "APPROVER" Then

                strFormName = "Approver Master "
                ' The approver dialog gets a fixed title and no record table.
                Dim frmSchdeuler As New frmApproverMaster("NEW", "Approver Master", 0, Nothing, "", strDbtype)

                frmSchdeuler.ShowInTaskbar = False
                frmSchdeuler.ShowDialog()
                frmSchdeuler.Dispose()

            ElseIf strFrmTag.ToUpper = "TEMPLATE" Then
                strFormName = "Template Master Setting"
                ' The title passed as the third argument is the email configuration text, although
                ' strFormName is set to the template title.
                Dim frm_Template As New frm_TemplateConfiq("NEW", strFormName, "Email Configuration Setting", 0, Nothing, "", strDbtype)

                frm_Template.ShowInTaskbar = False
                frm_Template.ShowDialog()
                frm_Template.Dispose()
            ElseIf strFrmTag.ToUpper = "SMSAPI" Then
                ' Only one SMS API setting is allowed. Unlike the scheduler, this is judged only
                ' from the grid row count.
                If DgvMain.RowCount > 0 Then
                    MessageBox.Show("You can not create more than one API", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' The raw strFrmTag is passed as the dialog's tag argument, in its original
                ' casing.
                Dim frm_Template As New frm_SmsApi("NEW", strFrmTag, "SMS API Settings", 0, Nothing, "", strDbtype)
                frm_Template.ShowInTaskbar = False
                frm_Template.ShowDialog()
                frm_Template.Dispose()

            ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then

                ' The report template dialog likewise receives the raw strFrmTag.
                Dim frmreptempsetup As New frmReportTemplate("NEW", strFrmTag, "Report Template Setting", 0, Nothing, "", strDbtype)

                frmreptempsetup.ShowInTaskbar = False
                frmreptempsetup.ShowDialog()
                frmreptempsetup.Dispose()
            ElseIf strFrmTag.ToUpper = "BANKMST" Then
                strFormName = "Bank Master Creation"

                ' The bank, slab and pay group dialogs take id 0 and Nothing for the record table.
                Dim frm_Bank As New frm_BankMaster("NEW", strFormName, 0, Nothing, "", strDbtype)


                frm_Bank.ShowInTaskbar = False

                frm_Bank.ShowDialog()
                frm_Bank.Dispose()

            ElseIf strFrmTag.ToUpper = "SLABMST" Then
                strFormName = "Slab Master Creation"

                Dim frm_Slab As New frm_SlabMaster("NEW", strFormName, 0, Nothing, "", strDbtype)


                frm_Slab.ShowInTaskbar = False

                frm_Slab.ShowDialog()
                frm_Slab.Dispose()
            ElseIf strFrmTag.ToUpper = "PAYGRPMST" Then

                strFormName = "Pay Group Creation"

                Dim frm_PayGroupMaster As New frm_PayGroupMaster("NEW", strFormName, 0, Nothing, "", strDbtype)
                frm_PayGroupMaster.ShowInTaskbar = False

                frm_PayGroupMaster.ShowDialog()
                frm_PayGroupMaster.Dispose()

            ElseIf strFrmTag.ToUpper = "E" Or strFrmTag.ToUpper = "D" Then

                ' "E" selects the allowance title and "D" the deduction title. Both share
                ' frm_AllowanceMaster, which also receives strFrmTag to tell the two apart.
                If strFrmTag.ToUpper = "E" Then
                    strFormName = "Allowance Master Creation"
                Else
                    strFormName = "Deduction Master Creation"
                End If

                Dim frm_Allow As New frm_AllowanceMaster("NEW", strFormName, intMaster_Id, Dt_Filter_Record, strFrmTag, strDbtype)


                frm_Allow.ShowInTaskbar = False

                frm_Allow.ShowDialog()
                frm_Allow.Dispose()

            ElseIf strFrmTag.ToUpper = "OTMST" Then

                strFormName = "Over Time Configuration"

                ' The OT, ESIC, PF, bonus, arrear and gratuity configurations share this pattern:
                ' a fixed title, the selected id, the filtered rows and an empty string.
                Dim frmOt As New frmOtConfig("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmOt.ShowInTaskbar = False
                frmOt.ShowDialog()
                frmOt.Dispose()
            ElseIf strFrmTag.ToUpper = "ESIC" Then

                strFormName = "ESIC Configuration"
                Dim esicSet As New frm_EsicSetting("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                esicSet.ShowInTaskbar = False
                esicSet.ShowDialog()
                esicSet.Dispose()
            ElseIf strFrmTag.ToUpper = "PF" Then
                strFormName = "PF Configuration"

                Dim frm_pf = New frmPFSetting("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)

                frm_pf.ShowInTaskbar = False
                frm_pf.ShowDialog()
                frm_pf.Dispose()
            ElseIf strFrmTag.ToUpper = "BONUS" Then

                strFormName = "Bonus Configuration"
                Dim bonusSet As New frm_bonusSetting("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                bonusSet.ShowInTaskbar = False
                bonusSet.ShowDialog()
                bonusSet.Dispose()
            ElseIf strFrmTag.ToUpper = "ARREARS" Then
                strFormName = "Arrear Master Configuration"

                Dim arrearSet As New frm_ArrearSetUp("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)

                arrearSet.ShowInTaskbar = False
                arrearSet.ShowDialog()
                arrearSet.Dispose()

            ElseIf strFrmTag.ToUpper = "GRATMST" Then
                strFormName = "Gratuity Configuration"

                Dim frm_grat As New frm_GratuityMaster("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)

                frm_grat.ShowInTaskbar = False

                frm_grat.ShowDialog()
                frm_grat.Dispose()
            ElseIf strFrmTag.ToUpper = "PTMST" Then

                strFormName = "Professional Tax"

                ' Professional tax passes strFrmTag where the neighbouring configurations pass an
                ' empty string.
                Dim frmpt As New frm_PTmaster("NEW", strFormName, intMaster_Id, Dt_Filter_Record, strFrmTag, strDbtype)
                frmpt.ShowInTaskbar = False
                frmpt.ShowDialog()
                frmpt.Dispose()
            ElseIf strFrmTag.ToUpper = "REIMBURSE" Then
                ' The reimbursement master sets the same three shared fields as the common masters
                ' but uses its own dialog class.
                strFormName = "Reimbursement Master Creation"
                strLabelName = "Reimb. Name"
                strTagType = "REIMBURSE"

                Dim frmReimb As New frm_ReimburseMaster("NEW", strFormName, strLabelName, strTagType, intMaster_Id, Dt_Filter_Record, "", strDbtype)


                frmReimb.ShowInTaskbar = False

                frmReimb.ShowDialog()
                frmReimb.Dispose()
            ElseIf strFrmTag.ToUpper = "EMP_REIMBURSE" Then
                strFormName = "Reimbursement Entry"
                ' A reimbursement entry is tied to the selected id and strEmpName, with no record
                ' table.
                Dim frmReimb As New frm_EmpReimbursement("NEW", strFormName, intMaster_Id, Nothing, strEmpName, strDbtype)
                frmReimb.ShowInTaskbar = False
                frmReimb.ShowDialog()
                frmReimb.Dispose()

            ElseIf strFrmTag.ToUpper = "ADVANCEPAYMENT" Or strFrmTag.ToUpper = "LOANPAYMENT" Then

                ' Loan and advance payments share one dialog, distinguished by strFrmTag.
                ' strFormName is not set here, so its earlier value is passed.
                Dim frmLoan As New frm_LoanAdvancePayment("NEW", strEmpName, strFormName, strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype)

                frmLoan.ShowInTaskbar = False

                frmLoan.ShowDialog()
                frmLoan.Dispose()

            ElseIf strFrmTag.ToUpper = "FIN_YEAR" Then
                ' The financial year dialog also receives strFormName as it was last set.
                Dim frmFinYear As New frm_FinYear("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)

                frmFinYear.ShowInTaskbar = False

                frmFinYear.ShowDialog()
                frmFinYear.Dispose()
            ElseIf strFrmTag.ToUpper = "CALC_MONTH" Then

                ' The salary calculation month dialog needs only the mode and database type.
                Dim frmCalcMonth As New frm_Salary_Calc_Month("NEW", Nothing, strDbtype)

                frmCalcMonth.ShowInTaskbar = False

                frmCalcMonth.ShowDialog()
                frmCalcMonth.Dispose()
            ElseIf strFrmTag.ToUpper = "LEAVE_ENCASHMENT" Then

                ' Leave encashment mirrors the leave entry branch: it requires grid rows, opens
                ' the encashment dialog in the "ASSIGNED" view, and otherwise opens the employee
                ' master in "ASSIGN" mode.
                If DgvMain.RowCount = 0 Then
                    Exit Sub
                End If
                If ddl_Show.Text.Trim.ToUpper = "ASSIGNED" Then
                    strFormName = "Employee Leave Assignment"
                    Filter_Record()
                    Dim frmLevEncash As New frmLevEncashEntry("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "LEAVE", Date.Now, Date.Now, "", 0, strDbtype)
                    frmLevEncash.ShowInTaskbar = False

                    frmLevEncash.ShowDialog()
                    frmLevEncash.Dispose()
                Else
                    Fill_SelectedEmployee(intMaster_Id)
                    Dim frm_EmployeeMaster As New frm_EmployeeMaster("ASSIGN", Dt_Filter_Record, intMaster_Id, strEmpName, strDbtype)
                    frm_EmployeeMaster.ShowInTaskbar = False
                    frm_EmployeeMaster.ShowDialog()
                    frm_EmployeeMaster.Dispose()
                End If
            ElseIf strFrmTag.ToUpper = "COMPOFF_ENTRY" Then

                If DgvMain.RowCount = 0 Then
                    Exit Sub
                End If
                ' Compensatory-off entry and encashment filter the rows first and also pass
                ' int_LeaveGroup to their dialogs.
                Filter_Record()

                Dim frmCoff As New FrmCompOffEntry("NEW", strFrmTag, intMaster_Id, Dt_Filter_Record, "", int_LeaveGroup, strDbtype)

                frmCoff.ShowInTaskbar = False

                frmCoff.ShowDialog()
                frmCoff.Dispose()
            ElseIf strFrmTag.ToUpper = "COMPOFF_ENCASH" Then

                If DgvMain.RowCount = 0 Then
                    Exit Sub
                End If
                Filter_Record()

                Dim frmCoffEn As New frm_CoffEncash("NEW", strFrmTag, intMaster_Id, Dt_Filter_Record, "", int_LeaveGroup, strDbtype)

                frmCoffEn.ShowInTaskbar = False

                frmCoffEn.ShowDialog()
                frmCoffEn.Dispose()

            End If

        Catch ex As Exception
            ' After reporting an exception, execution continues to the refresh below, so the grid
            ' is reloaded even when a dialog failed.
            ShowErrorMessage(ex)
        End Try


        ' Reloading after the dialog closes makes a newly saved record appear. Filtering must
        ' follow the reload so that the current view applies to the new data.
        Fill_MasterGrid()

        Filter_MasterGrid()

        ' Focus goes back to the grid so the user can keep working from the list.
        DgvMain.Focus()

    End Sub


End Class
