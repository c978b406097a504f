' Routes choices made in the menu control's tree views to the screens that the main startup form
' opens. Each tree has two handlers, one for a mouse click and one for the Enter key. Both
' handlers ignore nodes drawn in Silver, store the trimmed node name in the shared strNodeName
' field and pass it to that tree's dispatcher method. The dispatcher clears strBtnName and
' compares the name against fixed strings. On a match it calls myStartupForm's Common_Master_Call
' or Common_Attendance_Call with a code and a caption, or it checks DialogFormUserPermission
' before calling frmShowDialog. Names that match nothing do nothing, and each method passes any
' exception to ShowErrorMessage.
Imports talleNex.ModMain
Imports talleNex.ModGeneral

Partial Public Class MyMenu
    Inherits System.Windows.Forms.UserControl

#Region "Common Method"
    ''' <summary>
    ''' Maps a master-data node name to a screen code and a caption, then asks myStartupForm to open
    ''' that screen through Common_Master_Call. Matching is a plain string comparison, so a renamed
    ''' tree node matches no branch and quietly does nothing.
    ''' </summary>
    Private Sub TvMasterClick(ByVal strSelectedNode As String)
        Try
            ' Cleared on every call so that a value left by an earlier selection does not carry
            ' into this one. Only the employee-group and employee-master branches below set it
            ' again.
            strBtnName = ""
            ' In every branch of this method the node name itself is passed as the third argument,
            ' together with the code and caption chosen for that branch.
            If strSelectedNode = "menuCompany" Then
                myStartupForm.Common_Master_Call("COMPMST", "Company Information", strSelectedNode)
            ElseIf strSelectedNode = "menuEmployeeGroup" Then
                ' Set before Common_Master_Call so that the value is already in place while that
                ' call runs. For example, selecting menuEmployeeGroup leaves strBtnName =
                ' "menuEmployeeGroup" afterwards, while selecting menuDepartment leaves it empty.
                strBtnName = strSelectedNode
                myStartupForm.Common_Master_Call("CATEGORY", "Employee Group Information", strSelectedNode)
            ElseIf strSelectedNode = "menuDepartment" Then
                myStartupForm.Common_Master_Call("DEPARTMENT", "Department Information", strSelectedNode)
            ElseIf strSelectedNode = "menuDesignation" Then
                myStartupForm.Common_Master_Call("DESIGNATION", "Designation Information", strSelectedNode)
            ElseIf strSelectedNode = "menuGrade" Then
                myStartupForm.Common_Master_Call("GRADE", "Grade Information", strSelectedNode)
            ElseIf strSelectedNode = "menuBranch" Then
                myStartupForm.Common_Master_Call("BRANCH", "Branch Information", strSelectedNode)
            ElseIf strSelectedNode = "menuQualification" Then
                myStartupForm.Common_Master_Call("QUALIFICATION", "Qualification Information", strSelectedNode)
            ElseIf strSelectedNode = "menuEmployeeMaster" Then
                strBtnName = strSelectedNode
                myStartupForm.Common_Master_Call("EMPMST", "Employee Information", strSelectedNode)
            End If
        Catch ex As Exception
            ' An exception thrown from the called screen code is shown to the user here instead of
            ' escaping into the WinForms event loop. Every method below follows the same pattern.
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs when a node of tvSundryMaster is clicked. Nodes drawn in Silver count as disabled and
    ''' are skipped. For any other node, its trimmed name is stored and then dispatched.
    ''' </summary>
    Private Sub tvSundryMaster_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvSundryMaster.NodeMouseClick
        Try
            ' The test looks only at the node's colour, so greying a node out in Silver is enough
            ' to make it do nothing when clicked.
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            ' Trim lets a node whose name has outer spaces, such as " menuReligion ", still match
            ' the exact strings in the dispatcher.
            strNodeName = e.Node.Name.Trim
            ' strNodeName is written before the dispatch, so it holds the last chosen node even
            ' when the dispatcher matches nothing.
            TvSundryMasterClick(strNodeName)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Gives the keyboard the same path as a mouse click. It acts on the currently selected node
    ''' and applies the same Silver check.
    ''' </summary>
    Private Sub tvSundryMaster_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvSundryMaster.KeyUp
        Try
            ' KeyUp fires for every key, so this filter stops arrow-key navigation through the
            ' tree from opening screens.
            If e.KeyCode = Keys.Enter Then
                ' If no node is selected, SelectedNode is Nothing and this line throws. The Catch
                ' below then reports the error through ShowErrorMessage and nothing is opened.
                If tvSundryMaster.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvSundryMaster.SelectedNode.Name.Trim
                TvSundryMasterClick(strNodeName)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Dispatches sundry-master node names through Common_Master_Call. No branch here sets
    ''' strBtnName, so it always ends up empty after this method.
    ''' </summary>
    Private Sub TvSundryMasterClick(ByVal strSelectedNode As String)
        Try
            strBtnName = ""
            If strSelectedNode = "menuBloodGroup" Then
                myStartupForm.Common_Master_Call("BLOODGROUP", "Blood Group Information", strSelectedNode)
            ElseIf strSelectedNode = "menuReligion" Then
                myStartupForm.Common_Master_Call("RELIGION", "Religion Information", strSelectedNode)
            ElseIf strSelectedNode = "menuNationality" Then
                myStartupForm.Common_Master_Call("NATIONALITY", "Nationality Information", strSelectedNode)
            ElseIf strSelectedNode = "menuSocial Status" Then
                myStartupForm.Common_Master_Call("SOCIALSTATUS", "Social Status Information", strSelectedNode)
            ElseIf strSelectedNode = "menuCountry" Then
                myStartupForm.Common_Master_Call("COUNTRY", "Country Master Information", strSelectedNode)
            ElseIf strSelectedNode = "menuState" Then
                myStartupForm.Common_Master_Call("STATE", "State Master Information", strSelectedNode)
            ElseIf strSelectedNode = "menuCity" Then
                myStartupForm.Common_Master_Call("CITY", "City Master Information", strSelectedNode)
            ElseIf strSelectedNode = "menuRelationship" Then
                myStartupForm.Common_Master_Call("RELATIONSHIP", "Relationship Information", strSelectedNode)
            ElseIf strSelectedNode = "menuBankMaster" Then
                myStartupForm.Common_Master_Call("BANKMST", "Bank Information", strSelectedNode)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mouse-click entry for the leave and holiday tree. It follows the same Silver check, trim and
    ''' store steps as the other trees before calling TvLeaveHolidayClick.
    ''' </summary>
    Private Sub tvLeaveHoliday_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvLeaveHoliday.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim
            TvLeaveHolidayClick(strNodeName)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter-key route for the leave and holiday tree. Other keys are ignored, and a missing
    ''' selection ends in the Catch.
    ''' </summary>
    Private Sub tvLeaveHoliday_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvLeaveHoliday.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvLeaveHoliday.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvLeaveHoliday.SelectedNode.Name.Trim
                TvLeaveHolidayClick(strNodeName)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave and holiday dispatcher that reaches three kinds of target. Master screens open through
    ''' Common_Master_Call. The special-holiday entry opens through Common_Attendance_Call. The
    ''' leave import dialog opens only after a permission check.
    ''' </summary>
    Private Sub TvLeaveHolidayClick(ByVal strSelectedNode As String)
        Try
            strBtnName = ""
            If strSelectedNode = "menuLeaveEntry" Then
                myStartupForm.Common_Master_Call("LEAVE_ENTRY", "Employee Leave Information", strSelectedNode)
                ' VideoHelp_Tag is called after the screen has been requested. In this method only
                ' the leave entry branch calls it.
                myStartupForm.VideoHelp_Tag("LEAVE_ENTRY")
            ElseIf strSelectedNode = "menuCompOffEntry" Then
                myStartupForm.Common_Master_Call("COMPOFF_ENTRY", "Employee CompOff Information", strSelectedNode)
            ElseIf strSelectedNode = "menuLeaveEncashEntry" Then
                myStartupForm.Common_Master_Call("LEAVE_ENCASHMENT", "Employee Leave Encash Information", strSelectedNode)
            ElseIf strSelectedNode = "menuCompOffEncash" Then
                myStartupForm.Common_Master_Call("COMPOFF_ENCASH", "Employee CompOff Encash", strSelectedNode)
            ElseIf strSelectedNode = "menuLeaveType" Then
                myStartupForm.Common_Master_Call("LEAVETYPE", "Leave Category Information", strSelectedNode)
            ElseIf strSelectedNode = "menuLeaveGroup" Then
                ' menuLeaveGroup is the only node in this method that leaves strBtnName set to its
                ' own name after the call.
                strBtnName = strSelectedNode
                myStartupForm.Common_Master_Call("LEAVEGROUP", "Leave Group Information", strSelectedNode)
            ElseIf strSelectedNode = "menuLeaveApprover" Then
                myStartupForm.Common_Master_Call("LEAVE_APPROVAL", "Leave Approver Information", strSelectedNode)
            ElseIf strSelectedNode = "menuHoliday" Then
                myStartupForm.Common_Master_Call("HOLIDAYMST", "Holiday Master Information", strSelectedNode)
            ElseIf strSelectedNode = "menuHolidayGroup" Then
                myStartupForm.Common_Master_Call("HOLIDAYGROUP", "Holiday Group Information", strSelectedNode)
            ElseIf strSelectedNode = "ndSpecialHolidayEntry" Then
                myStartupForm.Common_Attendance_Call("SPECIALHOLIDAY", "Special Holiday Entry", strSelectedNode)
            ElseIf strSelectedNode = "menuImportLeave" Then
                ' When DialogFormUserPermission returns False for this node name, the method exits
                ' before frmShowDialog, so no dialog is opened from here.
                If DialogFormUserPermission(strSelectedNode) = False Then Exit Sub
                myStartupForm.frmShowDialog("frmImpLeave")
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mouse-click entry for the salary-structure tree. It uses the same Silver filter and the
    ''' shared strNodeName before dispatching.
    ''' </summary>
    Private Sub tvSalaryStructure_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvSalaryStructure.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim
            TvSalaryStructureClick(strNodeName)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter-key route for the salary-structure tree. It acts on the selected node exactly as a
    ''' click would.
    ''' </summary>
    Private Sub tvSalaryStructure_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvSalaryStructure.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvSalaryStructure.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvSalaryStructure.SelectedNode.Name.Trim
                TvSalaryStructureClick(strNodeName)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Salary-structure dispatcher. Most entries open master screens through Common_Master_Call.
    ''' The allowance-rate revision and the PT-applicable-state entries instead open named dialogs,
    ''' and only after DialogFormUserPermission succeeds.
    ''' </summary>
    Private Sub TvSalaryStructureClick(ByVal strSelectedNode As String)
        Try
            strBtnName = ""
            If strSelectedNode = "menuPFSettings" Then
                myStartupForm.Common_Master_Call("PF", "PF Setting Information", strSelectedNode)
            ElseIf strSelectedNode = "menuESICSettings" Then
                myStartupForm.Common_Master_Call("ESIC", "ESIC Setting Information", strSelectedNode)
            ElseIf strSelectedNode = "menuAllowanceMaster" Then
                ' Allowance and deduction masters use the single-letter codes "E" and "D" where
                ' other branches use longer codes. Both go to the same Common_Master_Call with
                ' their own captions, so these literals must stay exactly as written.
                myStartupForm.Common_Master_Call("E", "Allowance Information", strSelectedNode)
            ElseIf strSelectedNode = "menuDeductionMaster" Then
                myStartupForm.Common_Master_Call("D", "Deduction Information", strSelectedNode)
            ElseIf strSelectedNode = "menuSlabMaster" Then
                myStartupForm.Common_Master_Call("SLABMST", "Salary Slab Information", strSelectedNode)
            ElseIf strSelectedNode = "menuPayGroup" Then
                myStartupForm.Common_Master_Call("PAYGRPMST", "Pay Group Information", strSelectedNode)
            ElseIf strSelectedNode = "menuReviseAllowanceRate" Then
                If DialogFormUserPermission(strSelectedNode) = False Then Exit Sub
                myStartupForm.frmShowDialog("frmAlwRate")
            ElseIf strSelectedNode = "menuBonusSettings" Then
                myStartupForm.Common_Master_Call("BONUS", "Bonus Setting Information", strSelectedNode)
            ElseIf strSelectedNode = "menuOverTimeSettings" Then
                myStartupForm.Common_Master_Call("OTMST", "Over Time Information", strSelectedNode)
            ElseIf strSelectedNode = "menuArrearMaster" Then
                myStartupForm.Common_Master_Call("ARREARS", "Arrears Setting Information", strSelectedNode)
            ElseIf strSelectedNode = "menuGratuityMaster" Then
                myStartupForm.Common_Master_Call("GRATMST", "Gratuity Setting Information", strSelectedNode)
            ElseIf strSelectedNode = "menuPTApplicableState" Then
                If DialogFormUserPermission(strSelectedNode) = False Then Exit Sub
                ' Like the allowance-rate branch, this opens a named dialog form rather than a
                ' master screen, so access is checked by node name first.
                myStartupForm.frmShowDialog("frmPTStates")
            ElseIf strSelectedNode = "menuProfessionalTax" Then
                myStartupForm.Common_Master_Call("PTMST", "Professional Tax Information", strSelectedNode)
            ElseIf strSelectedNode = "menuReimbursementMaster" Then
                myStartupForm.Common_Master_Call("REIMBURSE", "Reimbursement Information", strSelectedNode)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mouse-click entry for the manual punch tree. A non-Silver node's trimmed name is stored and
    ''' passed to TvManualPunchClick.
    ''' </summary>
    Private Sub tvManualPunch_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvManualPunch.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim
            TvManualPunchClick(strNodeName)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter-key route for the manual punch tree, using the same checks as the click handler.
    ''' </summary>
    Private Sub tvManualPunch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvManualPunch.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvManualPunch.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvManualPunch.SelectedNode.Name.Trim
                TvManualPunchClick(strNodeName)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Both punch branches go through Common_Attendance_Call and then set a video-help tag that
    ''' differs from the screen code. For example, code "PUNCH" pairs with tag "EMP_PUNCH", and
    ''' "PUNCH_DAILY" pairs with "DATE_PUNCH".
    ''' </summary>
    Private Sub TvManualPunchClick(ByVal strSelectedNode As String)
        Try
            strBtnName = ""
            If strSelectedNode = "menuEmpWisePunch" Then
                myStartupForm.Common_Attendance_Call("PUNCH", "Employee Wise Punch Details", strSelectedNode)
                myStartupForm.VideoHelp_Tag("EMP_PUNCH")
            ElseIf strSelectedNode = "menuDateWisePunch" Then
                ' The caption string ends with a space, and it is passed unchanged to
                ' Common_Attendance_Call.
                myStartupForm.Common_Attendance_Call("PUNCH_DAILY", "Date Wise Punch Details ", strSelectedNode)
                myStartupForm.VideoHelp_Tag("DATE_PUNCH")
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mouse-click entry for the manual attendance tree. Silver nodes are skipped, and the name is
    ''' trimmed and stored before dispatch.
    ''' </summary>
    Private Sub tvManualAttendance_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvManualAttendance.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim
            TvManualAttendanceClick(strNodeName)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter-key route for the manual attendance tree. It mirrors the click handler.
    ''' </summary>
    Private Sub tvManualAttendance_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvManualAttendance.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvManualAttendance.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvManualAttendance.SelectedNode.Name.Trim
                TvManualAttendanceClick(strNodeName)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Manual attendance dispatcher. All three branches use Common_Attendance_Call, and none of
    ''' them sets strBtnName or a help tag.
    ''' </summary>
    Private Sub TvManualAttendanceClick(ByVal strSelectedNode As String)
        Try
            strBtnName = ""
            If strSelectedNode = "menuEmpWiseAtt" Then
                myStartupForm.Common_Attendance_Call("EMP_WISE_PA", "Emp. Wise P/A", strSelectedNode)
            ElseIf strSelectedNode = "menuDateWiseAtt" Then
                myStartupForm.Common_Attendance_Call("DATE_WISE_PA", "Date Wise Attendance P/A", strSelectedNode)
            ElseIf strSelectedNode = "menuMonthlyAttendance" Then
                myStartupForm.Common_Attendance_Call("EMP_DATE_WISE_PA", "Emp. Date Wise Attendance P/A", strSelectedNode)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mouse-click entry for the attendance-process tree. It uses the same filter and dispatch
    ''' pattern as the other trees.
    ''' </summary>
    Private Sub tvAttendanceProcess_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvAttendanceProcess.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim
            TvAttendanceProcessClick(strNodeName)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter-key route for the attendance-process tree. It acts only on Enter and on the selected
    ''' node.
    ''' </summary>
    Private Sub tvAttendanceProcess_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvAttendanceProcess.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvAttendanceProcess.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvAttendanceProcess.SelectedNode.Name.Trim
                TvAttendanceProcessClick(strNodeName)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mixes both routes. On-duty entry opens through Common_Master_Call, while the attendance
    ''' calculation and the monthly summary go through Common_Attendance_Call.
    ''' </summary>
    Private Sub TvAttendanceProcessClick(ByVal strSelectedNode As String)
        Try
            strBtnName = ""
            If strSelectedNode = "menuOnDutyEntry" Then
                myStartupForm.Common_Master_Call("ONDUTY_ENTRY", "Employee On Duty Information", strSelectedNode)
                myStartupForm.VideoHelp_Tag("ONDUTY_ENTRY")
            ElseIf strSelectedNode = "menuAttendanceProcess" Then
                myStartupForm.Common_Attendance_Call("CALCULATE_DAYS", "Calculate Monthly Attendance", strSelectedNode)
                ' The tag passed here is "SALARY_PROCESS" rather than the screen code
                ' "CALCULATE_DAYS", so the screen code and the help tag are chosen separately in
                ' each branch.
                myStartupForm.VideoHelp_Tag("SALARY_PROCESS")
            ElseIf strSelectedNode = "menuMonthlyAttSummary" Then
                myStartupForm.Common_Attendance_Call("MONTH_WISE_EMP_ATT", "Emp. Monthly Attendance Summary", strSelectedNode)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mouse-click entry for the salary-calculation tree. A non-Silver node's trimmed name goes
    ''' into strNodeName and then to TvSalaryCalculationClick.
    ''' </summary>
    Private Sub tvSalaryCalculation_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvSalaryCalculation.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim
            TvSalaryCalculationClick(strNodeName)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter-key route for the salary-calculation tree, with the same Silver check on the selected
    ''' node.
    ''' </summary>
    Private Sub tvSalaryCalculation_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvSalaryCalculation.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvSalaryCalculation.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvSalaryCalculation.SelectedNode.Name.Trim
                TvSalaryCalculationClick(strNodeName)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Salary-calculation dispatcher with eight branches. Four of them (increment, arrear, gratuity
    ''' and salary import) open dialogs only after DialogFormUserPermission succeeds. The other four
    ''' open screens directly through Common_Attendance_Call or Common_Master_Call.
    ''' </summary>
    Private Sub TvSalaryCalculationClick(ByVal strSelectedNode As String)
        Try
            strBtnName = ""
            ' Calculating the monthly salary goes through the attendance route, while changing the
            ' payroll month on the next branch goes through the master route.
            If strSelectedNode = "menuCalculateSalary" Then
                myStartupForm.Common_Attendance_Call("CALCULATE_SALARY", "Calculate Monthly Salary", strSelectedNode)
            ElseIf strSelectedNode = "menuChangePayrollMonth" Then
                myStartupForm.Common_Master_Call("CALC_MONTH", "Calculation Month", strSelectedNode)
            ElseIf strSelectedNode = "menuSalaryIncrement" Then
                If DialogFormUserPermission(strSelectedNode) = False Then Exit Sub
                myStartupForm.frmShowDialog("frmSalaryIncrement")
            ElseIf strSelectedNode = "menuCalculateArrear" Then
                If DialogFormUserPermission(strSelectedNode) = False Then Exit Sub
                myStartupForm.frmShowDialog("frmCalcArrear")
            ElseIf strSelectedNode = "menuExGratiaEntry" Then
                myStartupForm.Common_Attendance_Call("EMP_GRAITA_DETAILS", "Employee Ex-Gratia Process", strSelectedNode)
            ElseIf strSelectedNode = "menuPayReimbursement" Then
                myStartupForm.Common_Master_Call("EMP_REIMBURSE", "Reimbursement Payment", strSelectedNode)
            ElseIf strSelectedNode = "menuCalculateGratuity" Then
                If DialogFormUserPermission(strSelectedNode) = False Then Exit Sub
                myStartupForm.frmShowDialog("frmCalcGratuity")
            ElseIf strSelectedNode = "menuImportSalary" Then
                If DialogFormUserPermission(strSelectedNode) = False Then Exit Sub
                myStartupForm.frmShowDialog("frmImpSal")
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mouse-click entry for the loan and advance tree. A clicked node that is not Silver has its
    ''' trimmed name stored in strNodeName and passed to TvLoanAdvanceClick.
    ''' </summary>
    Private Sub tvLoanAdvance_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvLoanAdvance.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim
            TvLoanAdvanceClick(strNodeName)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter on the selected loan or advance node follows the same path as a click. Other keys are
    ''' ignored, and a missing selection is reported through ShowErrorMessage.
    ''' </summary>
    Private Sub tvLoanAdvance_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvLoanAdvance.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvLoanAdvance.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvLoanAdvance.SelectedNode.Name.Trim
                TvLoanAdvanceClick(strNodeName)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
#End Region
End Class
