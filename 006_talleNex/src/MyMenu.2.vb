' A side menu built as an accordion of panels inside pnlContainer, where each panel holds a header
' Button at Controls(1) and a TreeView of menu entries. On load it applies the theme and, for user
' ids above 1, calls User_Permission_Access. It then removes tree nodes by key, and when
' blnIsPayroll is false it also hides payroll panels. Clicking a header button collapses every
' other panel to 27 pixels and toggles the clicked one between 27 and a height chosen from its
' caption. A click or Enter on a tree node that is not silver stores the node key in the shared
' strNodeName and passes it to a per-tree routine, which opens the matching form through
' myStartupForm.
Partial Public Class MyMenu
    Inherits System.Windows.Forms.UserControl

#Region "Control Events"

    '''<summary>
    ''' On form load set width and height of module
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MyMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Colours come from the shared gTimeMain values, so the label and panels take whatever
        ' theme is set before this control loads.
        Try
            lblMain.ForeColor = gTimeMainText
            Call ApplyThemeMenu(Me, gTimeMainHead, gTimeMainBody, gTimeMainText)

            ' A user id of 1 or less never goes through User_Permission_Access, so for that user
            ' the menu keeps every node this routine does not remove itself.
            If intGlobalUserID > 1 Then
                Call User_Permission_Access()
            End If
            ' These three nodes are removed in every case, whatever the payroll mode or user.
            Call RemoveTvNode(tvLeaveHoliday, "menuImportLeave")
            Call RemoveTvNode(tvUtility, "menuImportUHFData")
            Call RemoveTvNode(tvUtility, "menuImportStandAlone")

            ' When payroll is off, the payroll entries are removed from several trees one key at a
            ' time. The lookup in RemoveTvNode only finds root-level nodes, so each key here must
            ' name a top-level node of the tree it is paired with.
            If Not blnIsPayroll Then
                Call RemoveTvNode(tvLeaveHoliday, "menuLeaveEncashEntry")
                Call RemoveTvNode(tvLeaveHoliday, "menuCompOffEncash")
                Call RemoveTvNode(tvSundryMaster, "menuRelationship")

                Call RemoveTvNode(tvGeneralReport, "menuEmpTransferReport")

                Call RemoveTvNode(tvUtility, "menuEmployeeTransfer")
                Call RemoveTvNode(tvAttendanceProcess, "menuMonthlyAttSummary")
                Call RemoveTvNode(tvSalaryCalculation, "menuSalaryIncrement")
                Call RemoveTvNode(tvSalaryCalculation, "menuCalculateArrear")
                Call RemoveTvNode(tvSalaryCalculation, "menuExGratiaEntry")
                Call RemoveTvNode(tvSalaryCalculation, "menuPayReimbursement")
                Call RemoveTvNode(tvSalaryCalculation, "menuCalculateGratuity")
                Call RemoveTvNode(tvSalaryCalculation, "menuImportSalary")

                Call RemoveTvNode(tvSalaryReport, "menuESICReports")
                Call RemoveTvNode(tvSalaryReport, "menuEPFReports")
                Call RemoveTvNode(tvSalaryReport, "menuLoanAdvanceReport")
                Call RemoveTvNode(tvSalaryReport, "menProfessionalTaxReport")

                ' These panels stay in pnlContainer while hidden. ButtonClick still loops over
                ' them and resets their height to 27 when another header is clicked.
                pnlSalaryStructure.Visible = False
                pnlManualAttendance.Visible = False
                pnlLoanAdvance.Visible = False
            End If
            ' Runs after the nodes and panels are adjusted so that every panel, hidden ones
            ' included, starts with the collapsed expander icon.
            Call SetButtonIcon()
        Catch ex As Exception
            ' An exception here skips the remaining steps, for example the icon setup, and is
            ' shown through ShowErrorMessage instead of being thrown to the form.
            ShowErrorMessage(ex)
        End Try
    End Sub


#End Region

#Region "Procedure"

    '''<summary>
    ''' Remove child node in treeview that had been enter as parameter 
    ''' </summary>
    ''' <param name="tvName"> Enter tree view control name</param>
    ''' <param name="tvNodeName">Enter node name which is to be removed as string format</param>
    ''' <remarks></remarks>
    Private Sub RemoveTvNode(ByVal tvName As TreeView, ByVal tvNodeName As String)
        Try
            ' The string indexer matches Name only among the tree's direct children, so nested
            ' nodes cannot be removed this way. A failure is handled here, so one bad key does not
            ' stop the calls that follow in MyMenu_Load.
            tvName.Nodes.Remove(tvName.Nodes(tvNodeName))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resize panel as per child node
    ''' </summary>
    ''' <param name="pnlAct">Pass panel control name to resize</param>
    ''' <remarks></remarks>
    Private Sub ResizePanelmenu(ByRef pnlAct As Panel)
        ' Panels are matched by Name rather than by reference. The named panel gets height 50 and
        ' every other Panel in pnlContainer gets 10, while non-panel controls are left untouched.
        Dim ctrl As System.Windows.Forms.Control
        For Each ctrl In pnlContainer.Controls
            If TypeOf ctrl Is Panel Then
                If ctrl.Name = pnlAct.Name Then
                    ctrl.Height = 50
                Else
                    ctrl.Height = 10

                End If
            End If
        Next
    End Sub

    '''<summary>
    ''' Sets button images while form is loaded
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetButtonIcon()
        ' Assumes each Panel in pnlContainer has its header Button at Controls(1). Any exception,
        ' such as a bad cast, is swallowed silently, so panels after the failing one keep their
        ' previous image.
        Try
            Dim objButton As Button
            Dim ctrl As System.Windows.Forms.Control
            For Each ctrl In pnlContainer.Controls
                If TypeOf ctrl Is Panel Then
                    objButton = DirectCast(ctrl.Controls(1), Button)
                    objButton.Image = My.Resources.Expander_Collapsed16
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves every header button. The sender's Parent must be one of the panels
    ''' directly inside pnlContainer, because the loop below finds the selected panel by comparing
    ''' against that parent.
    ''' </summary>
    Private Sub ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnMaster.Click, btnManualPunch.Click, btnDeviceMaster.Click, btnShiftSetting.Click, btnTeamManagement.Click,
    btnSundryMaster.Click, btnGeneralReport.Click, btnUtility.Click, btnDBUtility.Click, btnMessageCenter.Click, btnSupport.Click, btnUserSetting.Click,
           btnLeaveHoliday.Click, btnSalaryStructure.Click, btnLoanAdvance.Click, btnTdsSettings.Click, btnRepScheduler.Click,
           btnAttendanceProcess.Click, btnManualAttendance.Click, btnSalaryCalculation.Click, btnAttendanceReport.Click, btnSalaryReport.Click
        Dim btnObject, btnEpand As Button
        Dim pnlSelected As Panel
        Dim strButtonText As String
        Dim ctrl As Windows.Forms.Control
        Try
            btnEpand = DirectCast(sender, Button)
            pnlSelected = DirectCast(btnEpand.Parent, Panel)
            ' Trimming and stripping "&" turns a mnemonic caption such as "&Master" into "Master",
            ' so it matches the literal captions compared below.
            strButtonText = btnEpand.Text.Trim
            strButtonText = strButtonText.Replace("&", "")
            ' Accordion rule: only the panel that owns the clicked button can end up open, and
            ' every other panel is collapsed in the Else branch.
            For Each ctrl In pnlContainer.Controls
                If TypeOf ctrl Is Panel Then
                    btnObject = DirectCast(ctrl.Controls(1), Button)
                    If ctrl.Equals(pnlSelected) Then
                        ' Open or closed is read from the current height. Any of these expanded
                        ' heights counts as open and collapses the panel to 27. For example,
                        ' Master at 178 goes to 27 on a click, and at 27 it goes back to 178. Any
                        ' new height given in the branches below must also be added to this list,
                        ' or that panel can never be closed by its own button.
                        If ctrl.Height = 142 Or ctrl.Height = 125 Or ctrl.Height = 178 Or ctrl.Height = 195 Or ctrl.Height = 230 Or ctrl.Height = 170 Or ctrl.Height = 276 _
                        Or ctrl.Height = 80 Or ctrl.Height = 110 Or ctrl.Height = 120 Then
                            ctrl.Height = 27
                            btnObject.Image = My.Resources.Expander_Collapsed16
                        Else
                            ' The expanded height is picked from the caption. A caption that
                            ' matches no branch leaves the height unchanged but still gets the
                            ' expanded icon at the end.
                            If strButtonText = "Device Settings" Or strButtonText = "Salary Report" Or strButtonText = "TDS Settings" Then
                                ctrl.Height = 142
                                ' Focus moves to the panel's tree so the user can move through it
                                ' with the keys and open an entry with Enter through the KeyUp
                                ' handlers.
                                If strButtonText = "Device Settings" Then
                                    tvDeviceMst.Focus()
                                ElseIf strButtonText = "Salary Report" Then
                                    tvSalaryReport.Focus()
                                ElseIf strButtonText = "TDS Settings" Then
                                    tvTdsSettings.Focus()
                                End If
                            ElseIf strButtonText = "Shift Setting" Or strButtonText = "Loan and Advance" Or strButtonText = "Attendance Report" Or strButtonText = "Support" Then
                                ctrl.Height = 125
                                If strButtonText = "Shift Setting" Then
                                    tvShiftSetting.Focus()
                                ElseIf strButtonText = "Loan and Advance" Then
                                    tvLoanAdvance.Focus()
                                ElseIf strButtonText = "Attendance Report" Then
                                    tvAttendanceReport.Focus()
                                ElseIf strButtonText = "Support" Then
                                    tvSupport.Focus()
                                End If
                            ElseIf strButtonText = "Master" Or strButtonText = ("Salary Calculation") Then
                                ctrl.Height = 178
                                If strButtonText = "Master" Then
                                    tvMaster.Focus()
                                ElseIf strButtonText = "Salary Calculation" Then
                                    tvSalaryCalculation.Focus()
                                End If
                            ElseIf strButtonText = "Sundry Master" Then
                                ctrl.Height = 195
                                tvSundryMaster.Focus()
                            ElseIf strButtonText = "Leave and Holiday" Then
                                ctrl.Height = 230
                                tvLeaveHoliday.Focus()
                            ElseIf strButtonText = "General Report" Or strButtonText = "Utility" Then
                                ctrl.Height = 170
                                If strButtonText = "General Report" Then
                                    tvGeneralReport.Focus()
                                ElseIf strButtonText = "Utility" Then
                                    tvUtility.Focus()
                                End If
                            ElseIf strButtonText = "Salary Structure Setup" Then
                                ctrl.Height = 276
                                tvSalaryStructure.Focus()

                            ElseIf strButtonText = "Manual Punch" Or strButtonText = "TeamManagement" Then
                                ctrl.Height = 80
                                If strButtonText = "Manual Punch" Then
                                    tvManualPunch.Focus()
                                ElseIf strButtonText = "TeamManagement" Then
                                    tvTeamManagement.Focus()
                                End If

                            ElseIf strButtonText = "Manual Attendance" Or strButtonText = "Attendance Process" Or strButtonText = "Database Utility" Then
                                ctrl.Height = 110
                                If strButtonText = "Manual Attendance" Then
                                    tvManualAttendance.Focus()
                                ElseIf strButtonText = "Attendance Process" Then
                                    tvAttendanceProcess.Focus()
                                ElseIf strButtonText = "Database Utility" Then
                                    tvDBUtility.Focus()
                                End If

                            ElseIf strButtonText = "Message Center" Or strButtonText = "User Setting" Or strButtonText = "Report Scheduler" Then
                                ctrl.Height = 120
                                If strButtonText = "Message Center" Then
                                    tvMessageCenter.Focus()
                                ElseIf strButtonText = "User Setting" Then
                                    tvUserSetting.Focus()
                                ElseIf strButtonText = "Report Scheduler" Then
                                    tvRepScheduler.Focus()
                                End If
                            End If
                            ' Set for every caption in the expand branch, including captions that
                            ' matched no height.
                            btnObject.Image = My.Resources.Expander_Expanded16
                        End If
                    Else
                        ' Panels other than the clicked one always collapse, whatever state they
                        ' were in.
                        ctrl.Height = 27
                        btnObject.Image = My.Resources.Expander_Collapsed16
                    End If
                End If
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Private Treeview Event"

    '''<summary>
    ''' Handles mouse click event of treeview
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tvDeviceMst_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvDeviceMst.NodeMouseClick
        Try
            ' A silver node counts as disabled, so the click is ignored. Otherwise the key goes
            ' into the shared strNodeName before dispatch.
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim()
            Call TvDeviceSettingsClick(strNodeName)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    '''<summary>
    ''' Handles keyup event of treeview
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tvDeviceMst_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvDeviceMst.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                ' SelectedNode is Nothing when no node is selected. Reading ForeColor then raises
                ' an exception, which goes to ShowErrorMessage.
                If tvDeviceMst.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvDeviceMst.SelectedNode.Name.Trim()
                Call TvDeviceSettingsClick(strNodeName)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region


    '''<summary>
    ''' Call specified form with name and text according to selection of treenode
    ''' </summary>
    ''' <param name="strSelectedNode"></param>
    ''' <remarks></remarks>
    Private Sub TvDeviceSettingsClick(ByVal strSelectedNode As String)
        Try
            ' strBtnName is cleared before any form opens, so it holds no value left over from an
            ' earlier menu choice.
            strBtnName = ""
            If strSelectedNode = "menuDevice" Then
                ' The device master opens through Device_Master without a permission check here
                ' and sets the help tag "DEVICE". The other entries open their dialog only when
                ' DialogFormUserPermission returns True, and an unmatched key does nothing.
                myStartupForm.Device_Master(strSelectedNode)
                myStartupForm.VideoHelp_Tag("DEVICE")
            ElseIf strSelectedNode = "menuDevAdmin" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    myStartupForm.frmShowDialog("frmDevAdmin")
                End If
            ElseIf strSelectedNode = "menuBackupUtil" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    myStartupForm.frmShowDialog("frmBackupUtil")
                End If
            ElseIf strSelectedNode = "menuRestoreUtil" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    myStartupForm.frmShowDialog("frmRestoreUtil")
                End If
            ElseIf strSelectedNode = "menuPunchDownload" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    myStartupForm.frmShowDialog("frmPunchDown")
                End If
            ElseIf strSelectedNode = "menuImportPunch" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    myStartupForm.frmShowDialog("frmImportTxtPunch")
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Private Treeview Event"

    '''<summary>
    ''' Handles mouse click event of treeview
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tvShiftSetting_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvShiftSetting.NodeMouseClick
        Try
            ' Same silver check as the device tree. Disabled entries never reach
            ' TvShiftSettingClick.
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim()
            Call TvShiftSettingClick(strNodeName)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    '''<summary>
    ''' Handles keyup event of treeview
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tvShiftSetting_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvShiftSetting.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter on a tree with no selected node raises an exception here, which is caught
                ' below.
                If tvShiftSetting.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvShiftSetting.SelectedNode.Name.Trim()
                Call TvShiftSettingClick(strNodeName)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    '''<summary>
    ''' Call specified form with name and text according to selection of treenode
    ''' </summary>
    ''' <param name="strSelectedNode"></param>
    ''' <remarks></remarks>
    Private Sub TvShiftSettingClick(ByVal strSelectedNode As String)
        Try

            ' Cleared before dispatch, as in TvDeviceSettingsClick.
            strBtnName = ""
            If strSelectedNode = "menuShiftMaster" Then
                ' Master screens go through Common_Master_Call with a code, a caption and the node
                ' key, and are not gated by DialogFormUserPermission here. The scheduling dialogs
                ' below are gated by it.
                myStartupForm.Common_Master_Call("SHIFTMASTER", "Shift Details", strSelectedNode)
            ElseIf strSelectedNode = "menuShiftGroup" Then
                myStartupForm.Common_Master_Call("SHIFTGROUP", "Shift Group Details", strSelectedNode)
            ElseIf strSelectedNode = "menuShiftRoster" Then
                myStartupForm.Common_Master_Call("ROSTERMASTER", "Shift Roster Details", strSelectedNode)
                ' Only the roster entry sets a help tag, so the other shift entries leave
                ' VideoHelp_Tag unchanged.
                myStartupForm.VideoHelp_Tag("SHIFTROSTER")
            ElseIf strSelectedNode = "menuRosterScheduler" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    myStartupForm.frmShowDialog("frmRosterAssign")
                End If
            ElseIf strSelectedNode = "menuShiftReschedule" Then
                If DialogFormUserPermission(strSelectedNode) = True Then
                    myStartupForm.frmShowDialog("frmShiftScheduled")
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Private Treeview Event"

    '''<summary>
    ''' Handles mouse click event of treeview
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tvMaster_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMaster.NodeMouseClick
        Try
            ' Disabled, silver entries in the master tree are ignored, and enabled ones are
            ' dispatched by key to TvMasterClick.
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim()
            Call TvMasterClick(strNodeName)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    '''<summary>
    ''' Handles keyup event of treeview
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tvMaster_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvMaster.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then

                ' Same Enter handling as the other trees: silver nodes are skipped, and a missing
                ' selection ends in ShowErrorMessage.
                If tvMaster.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvMaster.SelectedNode.Name.Trim()
                Call TvMasterClick(strNodeName)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
