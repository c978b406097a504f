' Opens a read-only ("VIEW") detail dialog for the row picked in the main grid, choosing the
' dialog from the screen tag held in strFrmTag. Control goes from the button click through
' Filter_Record, then through one branch of a long tag chain, then to a modal dialog, and back to
' a grid refresh. Each dialog gets its data from fields shared across the partial class:
' Dt_Filter_Record, intMaster_Id, strEmpName and strDbtype. Most branches first write strFormName,
' and some also write strLabelName and strTagType. These writes stay in the fields after the
' click, so later branches that don't set them pass on the older values.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.Office.Interop
Imports System.ServiceProcess
Imports System.Data
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The tag is upper-cased before each comparison, so "Device" and "DEVICE" pick the same
    ''' branch. A tag that matches no branch opens nothing but still reaches the grid refresh at the
    ''' end.
    ''' </summary>
    Private Sub btn_View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_View.Click
        Try

            ' blnLoad is cleared before the empty-grid check, so it is False even when the method
            ' exits at once.
            blnLoad = False
            ' With no rows there is nothing to view, so the method leaves before Filter_Record
            ' runs and before the grid is refreshed or focused.
            If DgvMain.RowCount = 0 Then Exit Sub
            ' Filter_Record runs once before any branch reads Dt_Filter_Record, intMaster_Id or
            ' strEmpName, so every dialog below is built from the values left after this call.
            Filter_Record()

            ' The employee branch calls Fill_SelectedEmployee with the selected id before building
            ' the form, and passes 0 as the form's fourth argument.
            If strFrmTag.ToUpper = "EMPMST" Then
                Fill_SelectedEmployee(intMaster_Id)
                ' ShowDialog is modal, so the Filter_MasterGrid call at the end runs only after
                ' the user closes the dialog.
                Dim frmMaster As New frm_EmployeeMaster("VIEW", Dt_Filter_Record, 0, strEmpName, strDbtype)
                frmMaster.ShowInTaskbar = False
                frmMaster.ShowDialog()
            ElseIf strFrmTag.ToUpper = "DEVICE" Then
                Dim frmMaster As New frmDevice("VIEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                frmMaster.ShowInTaskbar = False
                frmMaster.ShowDialog()
            ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or strFrmTag.ToUpper = "GRADE" Or strFrmTag.ToUpper = "QUALIFICATION" Or strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "ROLE" Or strFrmTag.ToUpper() = "REPORTGROUPMASTER" Or strFrmTag.ToUpper() = "LOANTYPE" Or strFrmTag.ToUpper() = "RELATIONSHIP" Then
                ' strTagType always ends up equal to the upper-cased tag. For example, "Grade"
                ' gives "GRADE". The captions and labels differ per tag: LEAVETYPE and LOANTYPE
                ' use their own label text, and LEAVE_APPROVAL and ROLE use "Name " with a
                ' trailing space.
                If strFrmTag.ToUpper = "DEPARTMENT" Then
                    strFormName = "Department Master "
                    strLabelName = "Name"
                    strTagType = "DEPARTMENT"
                ElseIf strFrmTag.ToUpper = "DESIGNATION" Then
                    strFormName = "Designation Master "
                    strLabelName = "Name"
                    strTagType = "DESIGNATION"
                ElseIf strFrmTag.ToUpper = "GRADE" Then
                    strFormName = "Grade Master "
                    strLabelName = "Name"
                    strTagType = "GRADE"
                ElseIf strFrmTag.ToUpper = "QUALIFICATION" Then
                    strFormName = "Qualification Master "
                    strLabelName = "Name"
                    strTagType = "QUALIFICATION"
                ElseIf strFrmTag.ToUpper = "BLOODGROUP" Then
                    strFormName = "Blood Group Master "
                    strLabelName = "Name"
                    strTagType = "BLOODGROUP"
                ElseIf strFrmTag.ToUpper = "RELIGION" Then
                    strFormName = "Religion Master "
                    strLabelName = "Name"
                    strTagType = "RELIGION"
                ElseIf strFrmTag.ToUpper = "NATIONALITY" Then
                    strFormName = "Nationality Master "
                    strLabelName = "Name"
                    strTagType = "NATIONALITY"
                ElseIf strFrmTag.ToUpper = "SOCIALSTATUS" Then
                    strFormName = "Social Status Master "
                    strLabelName = "Name"
                    strTagType = "SOCIALSTATUS"
                ElseIf strFrmTag.ToUpper = "LEAVETYPE" Then
                    strFormName = "Leave Master "
                    strLabelName = "Leave Type"
                    strTagType = "LEAVETYPE"
                ElseIf strFrmTag.ToUpper = "LEAVE_APPROVAL" Then
                    strFormName = "Leave Approver Master "
                    strLabelName = "Name "
                    strTagType = "LEAVE_APPROVAL"
                ElseIf strFrmTag.ToUpper() = "ROLE" Then
                    strFormName = "Access Role Master "
                    strLabelName = "Name "
                    strTagType = "ROLE"
                ElseIf strFrmTag.ToUpper() = "REPORTGROUPMASTER" Then
                    strFormName = "Report Group"
                    strLabelName = "Name"
                    strTagType = "REPORTGROUPMASTER"
                ElseIf strFrmTag.ToUpper() = "RELATIONSHIP" Then
                    strFormName = "Relationship Master"
                    strLabelName = "Name"
                    strTagType = "RELATIONSHIP"
                ElseIf strFrmTag.ToUpper() = "LOANTYPE" Then
                    strFormName = "Loan Type Master"
                    strLabelName = "Loan Type"
                    strTagType = "LOANTYPE"
                End If
                ' The empty string and strDbtype are passed straight through. The three shared
                ' fields set just above reach the dialog here.
                Dim frmName As New frm_CommonMaster("VIEW", strFormName, strLabelName, strTagType, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmName.ShowInTaskbar = False
                frmName.ShowDialog()
            ElseIf strFrmTag.ToUpper = "BRANCH" Then
                strFormName = "Branch Master "
                ' The branch form sets only the caption, so strLabelName and strTagType keep
                ' whatever values they already had.
                Dim frm As New frm_BranchMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Then
                ' Country, state and city share frm_CountryStateCity, and the chain chooses the
                ' caption, the label and the tag type for it.
                If strFrmTag.ToUpper = "COUNTRY" Then
                    strFormName = "Country Master "
                    strLabelName = "Country Name"
                    strTagType = "COUNTRY"
                ElseIf strFrmTag.ToUpper = "STATE" Then
                    strFormName = "State Master "
                    strLabelName = "State Name"
                    strTagType = "STATE"
                ElseIf strFrmTag.ToUpper = "CITY" Then
                    strFormName = "City Master "
                    strLabelName = "City Name"
                    strTagType = "CITY"
                End If
                ' The argument order differs from frm_CommonMaster: tag type comes before caption,
                ' then the record table, 0, the label and two empty strings.
                Dim frm As New frm_CountryStateCity("VIEW", strTagType, strFormName, Dt_Filter_Record, 0, strLabelName, "", "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Then
                ' The shift master, shift group and roster forms get 0 in place of intMaster_Id,
                ' so they have only Dt_Filter_Record to go on.
                Dim frm As New frmShift_Master("VIEW", Dt_Filter_Record, 0, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SHIFTGROUP" Then
                Dim frm As New frmGroup_Assignment("VIEW", Dt_Filter_Record, 0, "Group Details", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "ROSTERMASTER" Then
                Dim frm As New frmRoster_Master("VIEW", Dt_Filter_Record, 0, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "ADVANCESCHEDULE" Or strFrmTag.ToUpper = "LOANSCHEDULE" Then
                ' The caption is set to the upper-cased tag itself, while strFrmTag is passed in
                ' its original casing. For example, a tag "LoanSchedule" gives strFormName
                ' "LOANSCHEDULE" but hands "LoanSchedule" to the form.
                If strFrmTag.ToUpper = "ADVANCESCHEDULE" Then strFormName = "ADVANCESCHEDULE" Else strFormName = "LOANSCHEDULE"
                Dim frm As New frm_loan_advance_schedule("VIEW", strEmpName, strFormName, intMaster_Id, Dt_Filter_Record, strFrmTag, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "ADVANCEPAYMENT" Or strFrmTag.ToUpper = "LOANPAYMENT" Then
                ' strFormName is not assigned in this branch, so the form receives whatever the
                ' field holds at this point, for example a value left by an earlier click on
                ' another screen.
                Dim frm As New frm_LoanAdvancePayment("VIEW", strEmpName, strFormName, strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "LEAVEGROUP" Then
                strFormName = "Leave Group Master "
                ' Leave group, holiday, category and company forms share one constructor shape:
                ' mode, caption, id, record table, empty string, database type.
                Dim frm As New frm_LeaveGroup("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then
                strFormName = "Holiday Master "
                Dim frm As New frm_HolidayMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then
                strFormName = "Holiday Group Master"
                ' ddl_Show.Text is converted with CInt. Text that is not numeric throws, the Catch
                ' reports the error, and both the grid refresh and the focus change are skipped.
                Dim frm As New frm_HolidayGroup("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype, CInt(ddl_Show.Text.ToString()))
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CATEGORY" Then
                strFormName = "Employee Category "
                Dim frm As New frm_CategoryMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "COMPMST" Then
                strFormName = "Company Information "
                Dim frm As New frm_Company("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "USER" Then
                ' The user form takes the record table before the id, unlike most branches.
                Dim frm As New frmUserMst("VIEW", Dt_Filter_Record, intMaster_Id, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Then
                strFormName = "Employee Leave Assignment"
                ' The leave dialog opens only when the first filtered row's "taken" value is above
                ' 0. Otherwise nothing opens, but the grid is still refreshed. If the table has no
                ' rows, Rows(0) throws and the Catch reports it.
                If Dt_Filter_Record.Rows(0).Item("taken") > 0 Then
                    Dim frm As New frmLevEntry("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "LEAVE", Date.Now.Date, Date.Now.Date, "", 0, strDbtype)
                    frm.ShowInTaskbar = False
                    frm.ShowDialog()
                End If
            ElseIf strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                strFormName = "Employee On Duty Assignment"
                ' On-duty uses the same frmLevEntry class with kind "ONDUTY", and it has no
                ' "taken" check. Both date arguments are today's date.
                Dim frm As New frmLevEntry("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "ONDUTY", Date.Now.Date, Date.Now.Date, "", 0, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "USERACCESS" Then
                If DgvMain.RowCount = 0 Then Exit Sub
                ' User access is shown through ShowUserAccess with the "VIEW" mode rather than by
                ' building a form here.
                ShowUserAccess("VIEW")
            ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                ' This constructor takes the tag first and the mode second, the reverse of the
                ' other forms. strFormName is whatever the field currently holds.
                Dim frm As New frm_UserPemission("USERPERMISSION", "VIEW", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                strFormName = "Template Master Setting"
                Dim frm As New frm_TemplateMaster("VIEW", strFormName, "Template Master Setting", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then
                ' Filter_Record runs a second time for this tag, right before the form is built
                ' from its results. The same happens for REPORTGROUPEMP, REPORTCONFIGTRA and
                ' SCHEDULER.
                Filter_Record()
                Dim frm As New frmReportGroupSetTransaction("VIEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then
                strFormName = "Email Configuration Setting"
                Dim frm As New frm_EmailSetup("VIEW", strFormName, "Email Configuration Setting", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                Filter_Record()
                Dim frm As New frmReportGroupApplied("VIEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then
                Filter_Record()
                Dim frm As New frmReportScheduler("VIEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                strFormName = "Scheduler Master"
                Filter_Record()
                Dim frm As New frmSchdeuler("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "APPROVER" Then
                ' The approver, SMS API, report template and financial year branches also pass
                ' strFormName without setting it first.
                Dim frm As New frmApproverMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "TEMPLATE" Then
                strFormName = "Template Master Setting"
                ' The caption field is set to "Template Master Setting", while the third argument
                ' passes a different title string.
                Dim frm As New frm_TemplateConfiq("VIEW", strFormName, "Email/SMS Configuration Setting", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SMSAPI" Then
                Dim frm As New frm_SmsApi("VIEW", strFormName, "SMS API Settings", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                Dim frm As New frmReportTemplate("VIEW", strFormName, "Report Template Settings", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "BANKMST" Then
                strFormName = "Bank Master"
                Dim frm As New frm_BankMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "SLABMST" Then
                strFormName = "Slab Master"
                Dim frm As New frm_SlabMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "PAYGRPMST" Then
                strFormName = "Pay Group Master"
                Dim frm As New frm_PayGroupMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "E" Or strFrmTag.ToUpper() = "D" Then
                If strFrmTag.ToUpper() = "E" Then
                    strFormName = "Allowance Type Information"
                Else
                    strFormName = "Deduction Type Information"
                End If
                Dim frm As New frm_AllowanceMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, strFrmTag, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "OTMST" Then
                strFormName = "Over Time Information"
                Dim frm As New frmOtConfig("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "ESIC" Then
                strFormName = "ESIC Information"
                Dim frm As New frm_EsicSetting("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "PF" Then
                strFormName = "PF Information"
                Dim frm As New frmPFSetting("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "BONUS" Then
                strFormName = "Bonus Information"
                Dim frm As New frm_bonusSetting("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "ARREARS" Then
                strFormName = "Arrear Master Information"
                Dim frm As New frm_ArrearSetUp("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "GRATMST" Then
                strFormName = "Gratuity Information"
                Dim frm As New frm_GratuityMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "PTMST" Then
                strFormName = "Professional Tax"
                ' Professional tax also passes strFrmTag instead of the empty string most other
                ' settings forms get.
                Dim frm As New frm_PTmaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, strFrmTag, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "REIMBURSE" Then
                strFormName = "Reimbursement Master"
                strLabelName = "Reimb. Name"
                strTagType = "REIMBURSE"
                ' Reimbursement sets all three shared fields, as the common-master branch does,
                ' but opens its own form class.
                Dim frm As New frm_ReimburseMaster("VIEW", strFormName, strLabelName, strTagType, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "EMP_REIMBURSE" Then
                strFormName = "Reimbursement Entry"
                ' The employee reimbursement entry receives Nothing in place of Dt_Filter_Record,
                ' plus the employee name that Filter_Record left in strEmpName.
                Dim frm As New frm_EmpReimbursement("VIEW", strFormName, intMaster_Id, Nothing, strEmpName, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "FIN_YEAR" Then
                Dim frm As New frm_FinYear("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "CALC_MONTH" Then
                ' The salary month form takes only the mode, the record table and the database
                ' type, with no id or caption.
                Dim frm As New frm_Salary_Calc_Month("VIEW", Dt_Filter_Record, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "LEAVE_ENCASHMENT" Then
                strFormName = "Employee Leave Assignment"
                ' Leave encashment uses the same "taken" guard as leave entry, so a first row with
                ' zero taken leave opens nothing.
                If Dt_Filter_Record.Rows(0).Item("taken") > 0 Then
                    Dim frm As New frmLevEncashEntry("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "LEAVE", Date.Now.Date, Date.Now.Date, "", 0, strDbtype)
                    frm.ShowInTaskbar = False
                    frm.ShowDialog()
                End If
            ElseIf strFrmTag.ToUpper() = "COMPOFF_ENTRY" Then
                ' Both comp-off forms receive int_LeaveGroup in addition to the usual id and
                ' record table.
                Dim frm As New FrmCompOffEntry("VIEW", strFrmTag, intMaster_Id, Dt_Filter_Record, "", int_LeaveGroup, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper() = "COMPOFF_ENCASH" Then
                Dim frm As New frm_CoffEncash("VIEW", strFrmTag, intMaster_Id, Dt_Filter_Record, "", int_LeaveGroup, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            End If
            ' This runs after every branch, including an unmatched tag or a skipped "taken" guard,
            ' so the grid is refreshed once the modal dialog has closed.
            Filter_MasterGrid()
            DgvMain.Focus()
        Catch ex As Exception
            ' Any exception from the branches, the dialogs or the conversions ends up here, so
            ' neither the refresh nor the focus change happens on failure.
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
