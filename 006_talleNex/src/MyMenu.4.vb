' Routes the activation of menu tree-view nodes to the screens they stand for. Each tree view has
' a mouse-click handler and an Enter-key handler. Both skip nodes painted Color.Silver, store the
' trimmed node name in strNodeName, and pass it to that tree's dispatcher. Each dispatcher first
' clears m_Variable.strBtnName, then matches the name against a fixed list and makes one call on
' ModMain.myStartupForm: Common_Master_Call with a key and a caption, frmShowDialog with a form
' name once DialogFormUserPermission returns True, or one of a few special calls. An unmatched
' name does nothing, and exceptions end in ModGeneral.ShowErrorMessage.
Imports System.Data.OleDb
Partial Public Class MyMenu
    Inherits System.Windows.Forms.UserControl

#Region "Menu Section"

    ''' <summary>
    ''' Maps loan and advance node names to Common_Master_Call, passing an upper-case key, a caption
    ''' string and the node name. This method makes no DialogFormUserPermission call before any of
    ''' these branches. For example, "menuLoanType" yields the key "LOANTYPE" and the caption "Loan
    ''' Type Information".
    ''' </summary>
    Private Sub TvLoanAdvanceClick(ByVal strSelectedNode As String)
        Try
            ' strBtnName is cleared before any comparison, so even an unmatched name resets it.
            ' strFormCaption stays unassigned when nothing matches, but it is only read inside the
            ' branches that set it.
            m_Variable.strBtnName = "" : Dim strFormCaption As String
            If strSelectedNode = "menuAdvancePayment" Then
                strFormCaption = "Advance Payment Option"
                ' The node name is passed through unchanged as the third argument, so the value
                ' given to Common_Master_Call is the same string that was matched.
                ModMain.myStartupForm.Common_Master_Call("ADVANCEPAYMENT", strFormCaption, strSelectedNode)

            ElseIf strSelectedNode = "menuAdvanceSchedule" Then
                strFormCaption = "Advance Schedule"
                ModMain.myStartupForm.Common_Master_Call("ADVANCESCHEDULE", strFormCaption, strSelectedNode)

            ElseIf strSelectedNode = "menuLoanPayment" Then
                strFormCaption = "Loan Payment Option"
                ModMain.myStartupForm.Common_Master_Call("LOANPAYMENT", strFormCaption, strSelectedNode)

            ElseIf strSelectedNode = "menuLoanSchedule" Then
                strFormCaption = "Loan Schedule"
                ModMain.myStartupForm.Common_Master_Call("LOANSCHEDULE", strFormCaption, strSelectedNode)

            ElseIf strSelectedNode = "menuLoanType" Then
                strFormCaption = "Loan Type Information"
                ModMain.myStartupForm.Common_Master_Call("LOANTYPE", strFormCaption, strSelectedNode)
            End If
        Catch ex As Exception
            ' An exception raised during any branch's call is reported here and not rethrown, so
            ' the menu control stays usable after a screen fails to open.
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Acts on e.Node, the node under the pointer, rather than on SelectedNode, so the clicked
    ''' entry is the one dispatched.
    ''' </summary>
    Private Sub tvAttendanceReport_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvAttendanceReport.NodeMouseClick
        Try
            ' The Silver ForeColor is the only test here that makes a node inactive. Only a node
            ' painted exactly Color.Silver is ignored; any other grey lets it through. Color
            ' equality also compares the colour's name, so Color.FromArgb with Silver's values
            ' does not count as Silver.
            If e.Node.ForeColor = Color.Silver Then
                Exit Sub
            End If
            ' Trim removes leading and trailing spaces, so a node named " menuDailyReport " still
            ' matches its branch. strNodeName is not declared in this method, so its value stays
            ' set after the handler returns.
            strNodeName = e.Node.Name.Trim
            TvAttendanceReporClick(strNodeName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gives keyboard users the same route as a click. Only Enter acts, and only on key release;
    ''' every other key is left to the tree view's own navigation.
    ''' </summary>
    Private Sub tvAttendanceReport_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvAttendanceReport.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                ' KeyEventArgs carries no node, so the currently selected node is checked for the
                ' same Silver marker instead.
                If tvAttendanceReport.SelectedNode.ForeColor = Color.Silver Then
                    Exit Sub
                End If
                strNodeName = tvAttendanceReport.SelectedNode.Name.Trim
                TvAttendanceReporClick(strNodeName)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens attendance report forms by name through frmShowDialog, but only when
    ''' DialogFormUserPermission returns True for the node name. When it returns False, nothing
    ''' opens and this method shows no message. For example, "menuLeaveReport" with permission
    ''' granted opens "frmLeaveRep".
    ''' </summary>
    Private Sub TvAttendanceReporClick(ByVal strSelectedNode As String)
        Try
            ' Cleared here just as in every other dispatcher, before the permission check, so a
            ' denied or unmatched node still resets it.
            m_Variable.strBtnName = ""
            If strSelectedNode = "menuDailyReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmDaily")
                End If
            ElseIf strSelectedNode = "menuMonthlyReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmMonthly")
                End If
            ElseIf strSelectedNode = "menuLeaveReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmLeaveRep")
                End If
            ElseIf strSelectedNode = "menuOnDutyReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmODRep")
                End If
            ElseIf strSelectedNode = "menuShiftReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmShiftRep")
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same click pattern as the attendance tree, feeding the salary-report dispatcher.
    ''' </summary>
    Private Sub tvSalaryReport_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvSalaryReport.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then
                Exit Sub
            End If
            strNodeName = e.Node.Name.Trim
            TvSalaryReportClick(strNodeName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter on the selected salary node follows the same Silver check and trimming as a click.
    ''' </summary>
    Private Sub tvSalaryReport_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvSalaryReport.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvSalaryReport.SelectedNode.ForeColor = Color.Silver Then
                    Exit Sub
                End If
                strNodeName = tvSalaryReport.SelectedNode.Name.Trim
                TvSalaryReportClick(strNodeName)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Salary and statutory report forms, each behind a DialogFormUserPermission check. Each
    ''' comparison string must equal the node's Name exactly as the tree defines it,
    ''' "menProfessionalTaxReport" included; otherwise no branch runs. For example, "menuEPFReports"
    ''' opens "frmPFRep".
    ''' </summary>
    Private Sub TvSalaryReportClick(ByVal strSelectedNode As String)
        Try
            m_Variable.strBtnName = ""
            If strSelectedNode = "menuSalaryReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmSalaryRep")
                End If
            ElseIf strSelectedNode = "menuESICReports" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmEsicRep")
                End If
            ElseIf strSelectedNode = "menuEPFReports" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmPFRep")
                End If
            ElseIf strSelectedNode = "menuLoanAdvanceReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmLoanAdvRep")
                End If
            ElseIf strSelectedNode = "menProfessionalTaxReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmPTRep")
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Click entry point for the general-report tree; the trimmed name goes to
    ''' TvGeneralReportClick.
    ''' </summary>
    Private Sub tvGeneralReport_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvGeneralReport.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then
                Exit Sub
            End If
            strNodeName = e.Node.Name.Trim
            TvGeneralReportClick(strNodeName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard counterpart of the general-report click handler, using SelectedNode.
    ''' </summary>
    Private Sub tvGeneralReport_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvGeneralReport.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvGeneralReport.SelectedNode.ForeColor = Color.Silver Then
                    Exit Sub
                End If
                strNodeName = tvGeneralReport.SelectedNode.Name.Trim
                TvGeneralReportClick(strNodeName)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Seven general report forms. Each one is gated by DialogFormUserPermission with the node name
    ''' as its argument, then opened by form name. For example, "menuEmpTransferReport" opens
    ''' "frmTransferRep".
    ''' </summary>
    Private Sub TvGeneralReportClick(ByVal strSelectedNode As String)
        Try
            m_Variable.strBtnName = ""
            If strSelectedNode = "menuEmployeeInfo" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmEmpInfo")
                End If
            ElseIf strSelectedNode = "menuEmpReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmEmpStatus")
                End If
            ElseIf strSelectedNode = "menuGraphReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmGraphRep")
                End If
            ElseIf strSelectedNode = "menuMasterReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmMasterRep")
                End If
            ElseIf strSelectedNode = "menuMemo" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmMemoRep")
                End If
            ElseIf strSelectedNode = "menuCustomReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmCustomRep")
                End If
            ElseIf strSelectedNode = "menuEmpTransferReport" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmTransferRep")
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Click entry point for the message-center tree.
    ''' </summary>
    Private Sub tvMessageCenter_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMessageCenter.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then
                Exit Sub
            End If
            strNodeName = e.Node.Name.Trim
            TvMessageCenterClick(strNodeName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter-key entry point for the message-center tree, with the same Silver test.
    ''' </summary>
    Private Sub tvMessageCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvMessageCenter.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvMessageCenter.SelectedNode.ForeColor = Color.Silver Then
                    Exit Sub
                End If
                strNodeName = tvMessageCenter.SelectedNode.Name.Trim
                TvMessageCenterClick(strNodeName)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' All four message-center entries go through Common_Master_Call, and none calls
    ''' DialogFormUserPermission in this method. The keys differ even for similar entries:
    ''' "menuMemoTemplate" sends "TEMPLATE_MST" while "menuEmailSMSTemplate" sends "TEMPLATE". Keep
    ''' each key paired with its node name when editing.
    ''' </summary>
    Private Sub TvMessageCenterClick(ByVal strSelectedNode As String)
        Try
            m_Variable.strBtnName = "" : Dim strFormCaption As String
            If strSelectedNode = "menuMemoTemplate" Then
                strFormCaption = "Template Master Creation"
                ModMain.myStartupForm.Common_Master_Call("TEMPLATE_MST", strFormCaption, strSelectedNode)

            ElseIf strSelectedNode = "menuEmailSMSTemplate" Then
                strFormCaption = "Email/SMS Configuration Setting"
                ModMain.myStartupForm.Common_Master_Call("TEMPLATE", strFormCaption, strSelectedNode)

            ElseIf strSelectedNode = "menuEmailSetup" Then
                strFormCaption = "Email Setup Setting"
                ' The key string is passed exactly as written, "EMAILCONFIQ"; changing its
                ' spelling changes the value Common_Master_Call receives.
                ModMain.myStartupForm.Common_Master_Call("EMAILCONFIQ", strFormCaption, strSelectedNode)

            ElseIf strSelectedNode = "menuSMSAPI" Then
                strFormCaption = "SMS API Setting"
                ModMain.myStartupForm.Common_Master_Call("SMSAPI", strFormCaption, strSelectedNode)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Click entry point for the user-setting tree.
    ''' </summary>
    Private Sub tvUserSetting_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvUserSetting.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then
                Exit Sub
            End If
            strNodeName = e.Node.Name.Trim
            TvUserSettingClick(strNodeName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter-key entry point for the user-setting tree.
    ''' </summary>
    Private Sub tvUserSetting_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvUserSetting.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvUserSetting.SelectedNode.ForeColor = Color.Silver Then
                    Exit Sub
                End If
                strNodeName = tvUserSetting.SelectedNode.Name.Trim
                TvUserSettingClick(strNodeName)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mixes both routes. User, role and permission entries use Common_Master_Call without a
    ''' permission check here. "menuUserRights" is gated by DialogFormUserPermission and then opens
    ''' "frmRole" through frmShowDialog.
    ''' </summary>
    Private Sub TvUserSettingClick(ByVal strSelectedNode As String)
        Try
            m_Variable.strBtnName = "" : Dim strFormCaption As String
            If strSelectedNode = "menuUserMaster" Then
                strFormCaption = "User Login Information"
                ModMain.myStartupForm.Common_Master_Call("USER", strFormCaption, strSelectedNode)

            ElseIf strSelectedNode = "menuRoleMaster" Then
                strFormCaption = "Access Role"
                ModMain.myStartupForm.Common_Master_Call("ROLE", strFormCaption, strSelectedNode)

            ElseIf strSelectedNode = "menuUserRights" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmRole")
                End If
            ElseIf strSelectedNode = "menuAllowedMaster" Then
                strFormCaption = "User Pemission Information"
                ModMain.myStartupForm.Common_Master_Call("USERPERMISSION", strFormCaption, strSelectedNode)

            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Click entry point for the team-management tree.
    ''' </summary>
    Private Sub tvTeamManagement_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvTeamManagement.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then
                Exit Sub
            End If
            strNodeName = e.Node.Name.Trim
            TvTeamManagementClick(strNodeName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter-key entry point for the team-management tree.
    ''' </summary>
    Private Sub tvTeamManagement_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvTeamManagement.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvTeamManagement.SelectedNode.ForeColor = Color.Silver Then
                    Exit Sub
                End If
                strNodeName = tvTeamManagement.SelectedNode.Name.Trim
                TvTeamManagementClick(strNodeName)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' "menuApprover" takes the usual Common_Master_Call route. "menuTeamManagement" calls
    ''' Common_TeamManagement_Call with only the key "TEAM" and the caption; the node name is not
    ''' passed.
    ''' </summary>
    Private Sub TvTeamManagementClick(ByVal strSelectedNode As String)
        Try
            m_Variable.strBtnName = "" : Dim strFormCaption As String
            If strSelectedNode = "menuApprover" Then
                strFormCaption = "Approver Master Information"
                ModMain.myStartupForm.Common_Master_Call("APPROVER", strFormCaption, strSelectedNode)

            ElseIf strSelectedNode = "menuTeamManagement" Then
                strFormCaption = "Team Management Information"
                ModMain.myStartupForm.Common_TeamManagement_Call("TEAM", strFormCaption)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Click entry point for the utility tree.
    ''' </summary>
    Private Sub tvUtility_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvUtility.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then
                Exit Sub
            End If
            strNodeName = e.Node.Name.Trim
            TvUtilityClick(strNodeName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter-key entry point for the utility tree.
    ''' </summary>
    Private Sub tvUtility_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvUtility.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvUtility.SelectedNode.ForeColor = Color.Silver Then
                    Exit Sub
                End If
                strNodeName = tvUtility.SelectedNode.Name.Trim
                TvUtilityClick(strNodeName)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Eight utility entries. Seven are gated by DialogFormUserPermission and opened by form name.
    ''' "menuReportTemplate" goes straight to Common_Master_Call with its caption given inline and
    ''' no permission call in this method. For example, "menuImportUHFData" opens "frmAccCtrl".
    ''' </summary>
    Private Sub TvUtilityClick(ByVal strSelectedNode As String)
        Try
            m_Variable.strBtnName = ""
            If strSelectedNode = "menuImportEmployee" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmImpEmp")
                End If
            ElseIf strSelectedNode = "menuEmpFrmDev" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmDevEmp")
                End If
            ElseIf strSelectedNode = "menuImportUHFData" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmAccCtrl")
                End If
            ElseIf strSelectedNode = "menuBulkUpdate" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmBulkUpdate")
                End If
            ElseIf strSelectedNode = "menuAppConfig" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmAppConfig")
                End If
            ElseIf strSelectedNode = "menuReportTemplate" Then
                ' Unlike the other utility branches, this one has no DialogFormUserPermission
                ' check around it.
                ModMain.myStartupForm.Common_Master_Call("REPORTTEMPLATE", "Report Template Setup", strSelectedNode)

            ElseIf strSelectedNode = "menuImportStandAlone" Then

                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmStandAlon")
                End If
            ElseIf strSelectedNode = "menuEmployeeTransfer" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmEmpTransfer")
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Click entry point for the database-utility tree.
    ''' </summary>
    Private Sub tvDBUtility_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvDBUtility.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then
                Exit Sub
            End If
            strNodeName = e.Node.Name.Trim
            TvDBUtilityClick(strNodeName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter-key entry point for the database-utility tree.
    ''' </summary>
    Private Sub tvDBUtility_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvDBUtility.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvDBUtility.SelectedNode.ForeColor = Color.Silver Then
                    Exit Sub
                End If
                strNodeName = tvDBUtility.SelectedNode.Name.Trim
                TvDBUtilityClick(strNodeName)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Database configuration opens a form through frmShowDialog. Backup and restore instead call
    ''' OptionDialog with a mode string, "DbBackup" or "DbRestore". All three open only when
    ''' DialogFormUserPermission returns True.
    ''' </summary>
    Private Sub TvDBUtilityClick(ByVal strSelectedNode As String)
        Try
            m_Variable.strBtnName = ""
            If strSelectedNode = "menuDBConfiguration" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmDbConfig")
                End If
            ElseIf strSelectedNode = "menuBackupDatabase" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ' OptionDialog takes a mode string rather than a form name, so backup and
                    ' restore share one call that differs only by its argument.
                    ModMain.myStartupForm.OptionDialog("DbBackup")
                End If
            ElseIf strSelectedNode = "menuRestoreDatabase" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.OptionDialog("DbRestore")
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Click entry point for the support tree.
    ''' </summary>
    Private Sub tvSupport_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvSupport.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then
                Exit Sub
            End If
            strNodeName = e.Node.Name.Trim
            TvSupportClick(strNodeName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter-key entry point for the support tree.
    ''' </summary>
    Private Sub tvSupport_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvSupport.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvSupport.SelectedNode.ForeColor = Color.Silver Then
                    Exit Sub
                End If
                strNodeName = tvSupport.SelectedNode.Name.Trim
                TvSupportClick(strNodeName)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Help opens without any permission call. License, About and query-analyzer forms each need
    ''' DialogFormUserPermission to return True before frmShowDialog runs.
    ''' </summary>
    Private Sub TvSupportClick(ByVal strSelectedNode As String)
        Try
            m_Variable.strBtnName = ""
            If strSelectedNode = "menuHelp" Then
                ' Opens the help file for any user, owned by myStartupForm, at the index keyword
                ' "Introduction".
                Help.ShowHelp(ModMain.myStartupForm, "talleNex.chm", HelpNavigator.KeywordIndex, "Introduction")

            ElseIf strSelectedNode = "menuProductLicense" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmLicReg")
                End If
            ElseIf strSelectedNode = "menuAbout" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ModMain.myStartupForm.frmShowDialog("frmAbout")
                End If
            ElseIf strSelectedNode = "menuQueryAnalyzer" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    ' "menuQueryAnalyzer" opens "frmAnalyzer" once DialogFormUserPermission
                    ' returns True.
                    ModMain.myStartupForm.frmShowDialog("frmAnalyzer")
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Click entry point for the report-scheduler tree; like the others, it skips Silver nodes and
    ''' passes the trimmed name on.
    ''' </summary>
    Private Sub tvRepScheduler_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvRepScheduler.NodeMouseClick
        Try
            If e.Node.ForeColor = Color.Silver Then
                Exit Sub
            End If
            strNodeName = e.Node.Name.Trim
            TvRepSchedulerClick(strNodeName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter-key entry point for the report-scheduler tree. It uses SelectedNode because the key
    ''' event carries no node.
    ''' </summary>
    Private Sub tvRepScheduler_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvRepScheduler.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvRepScheduler.SelectedNode.ForeColor = Color.Silver Then
                    Exit Sub
                End If
                strNodeName = tvRepScheduler.SelectedNode.Name.Trim
                TvRepSchedulerClick(strNodeName)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
