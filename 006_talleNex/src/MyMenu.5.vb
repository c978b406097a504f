' Routes menu tree-node selections to the screens opened through myStartupForm, and limits which
' modules and nodes the current user can reach. User_Permission_Access loads the user's permission
' rows into Dt_GetMenuPermission and disables every module button through DisableMenuButtons. It
' then re-enables each button whose caption matches a permitted ModuleType, greys all top-level
' tree nodes to Silver, and turns the nodes named by a permitted Form_Name back to Black. The TDS
' tree's click and Enter handlers ignore Silver nodes, so node colour is what blocks navigation
' there. DialogFormUserPermission reads the same table, so it relies on User_Permission_Access
' having filled it first.
Partial Public Class MyMenu
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds the current user's permission rows, loaded by User_Permission_Access and filtered by
    ''' DialogFormUserPermission; the RowFilter set on its DefaultView stays in place after each
    ''' check.
    ''' </summary>
    Dim Dt_GetMenuPermission As New DataTable

#Region "   Report Scheduler"
    ' Report Scheduler
    Private Sub TvRepSchedulerClick(ByVal strSelectedNode As String)

        Try

            m_Variable.strBtnName = ""

            ' Node names not listed here match no case, so nothing opens.
            Select Case strSelectedNode
                Case "menuRptSchSett"
                    ' Report Scheduler
                    myStartupForm.Common_Master_Call("REPORTCONFIGTRA", "Report Configuration Transaction", strSelectedNode)
                Case "menuEmpScheSett"
                    ' Report Scheduler
                    myStartupForm.Common_Master_Call("REPORTGROUPEMP", "Report Group Employee Config.", strSelectedNode)
                Case "menuReportGroup"
                    ' Report Scheduler
                    myStartupForm.Common_Master_Call("REPORTGROUPCONFIG", "Report Group Master", strSelectedNode)
                Case "menuScheduler"
                    ' Report Scheduler
                    myStartupForm.Common_Master_Call("SCHEDULER", "Scheduler Master", strSelectedNode)
            End Select
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region


#Region "   Tds Settings Tree Click Event"

    ''' <summary>
    ''' Maps a TDS node name to a screen through Common_Master_Call, frmShowDialog or
    ''' Common_Attendance_Call; unlike the report scheduler, the node name is not passed on, and
    ''' unmatched names do nothing.
    ''' </summary>
    Private Sub TvTdsSettingsClick(ByVal strSelectedNode As String)
        Try
            m_Variable.strBtnName = ""
            Select Case strSelectedNode

                Case "menuFinancialYear"
                    myStartupForm.Common_Master_Call("FIN_YEAR", "Financial Year Information", "")

                Case "menuTDSSlabMaster"
                    myStartupForm.frmShowDialog("frmTdsSlab")

                Case "menuSavingsInvestment"
                    myStartupForm.frmShowDialog("frmSavInv")

                Case "menuPerquisitesMaster"
                    myStartupForm.frmShowDialog("frmPerqMst")

                Case "menuEmpWisePerquisites"
                    myStartupForm.Common_Attendance_Call("PERQUISITES_DETAILS", "Employee Perquisites details", "")

            End Select

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub tvTdsSettings_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvTdsSettings.NodeMouseClick
        Try
            ' Silver marks a node the permission pass left ungranted, so clicking it opens
            ' nothing.
            If e.Node.ForeColor = Color.Silver Then Exit Sub
            strNodeName = e.Node.Name.Trim
            TvTdsSettingsClick(strNodeName)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub tvTdsSettings_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvTdsSettings.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If tvTdsSettings.SelectedNode.ForeColor = Color.Silver Then Exit Sub
                strNodeName = tvTdsSettings.SelectedNode.Name.Trim
                TvTdsSettingsClick(strNodeName)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "User Permission Access"
    Private Sub User_Permission_Access()

        Try
            Dim Dt_ModuleDistict As New DataTable
            Dim Dt_FormNameDistinct As New DataTable

            Using BC As New BCLWorkforce.BCLUser(G_ConString, strDbtype)
                ' The ASSIGN_PERMISSION call is keyed by intGlobalUserID; the returned User_info
                ' table must supply the ModuleType, Form_Name, TreeNodeName, View and New columns
                ' read in this region.
                Dt_GetMenuPermission = BC.Execute_SP_User("ASSIGN_PERMISSION", strDbtype, 0, intGlobalUserID, strDbtype).Tables("User_info")
            End Using


            ' An empty result leaves every module button disabled, the same outcome as the Else
            ' branch and the Catch block.
            If Dt_GetMenuPermission.Rows.Count > 0 Then

                DisableMenuButtons()
                Dt_ModuleDistict = Dt_GetMenuPermission.Copy

                ' ToTable(True, ...) keeps distinct values only; for example, ModuleType rows
                ' "Master", "Master" and "Utility" give two rows to loop over.
                Dt_ModuleDistict = Dt_ModuleDistict.DefaultView.ToTable(True, "ModuleType")

                Dt_FormNameDistinct = Dt_GetMenuPermission.Copy
                Dt_FormNameDistinct = Dt_FormNameDistinct.DefaultView.ToTable(True, "Form_Name")

                Dim Drow_module As String
                For i10 As Integer = 0 To Dt_ModuleDistict.Rows.Count - 1
                    Drow_module = Dt_ModuleDistict.Rows(i10)!ModuleType

                    ' Only controls exactly two levels inside a top-level Panel are checked, as
                    ' Panel, then its child, then the button or tree; anything nested deeper or
                    ' shallower is not touched.
                    For Each ctr As Control In Me.Controls
                        If ctr.GetType Is GetType(Panel) Then
                            For Each ctr1 As Control In ctr.Controls
                                For Each ctr2 As Control In ctr1.Controls
                                    If ctr2.GetType Is GetType(Button) Then
                                        Dim btnText As String = ctr2.Text
                                        ' The mnemonic ampersand is removed so a caption such as
                                        ' "&Master" matches "Master", and ToUpper makes the match
                                        ' case-insensitive.
                                        If btnText.Contains("&") Then
                                            btnText = btnText.Replace("&", "")
                                        End If
                                        If btnText.ToUpper = Drow_module.ToUpper Then
                                            ctr2.Enabled = True
                                        End If
                                    End If

                                    ' Every top-level node of each tree is greyed on every module
                                    ' pass, and child nodes keep their colour; the repeat has the
                                    ' same effect each time.
                                    If ctr2.GetType Is GetType(TreeView) Then
                                        Dim treev As TreeView = ctr2
                                        For Each tNode As TreeNode In treev.Nodes
                                            tNode.ForeColor = Color.Silver
                                        Next
                                    End If
                                Next
                            Next
                        End If
                    Next
                Next


                Dim Drow_FormName As String
                ' This pass must run after the greying loop, or those nodes would be set back to
                ' Silver. Only top-level nodes whose Text equals a permitted Form_Name, ignoring
                ' case, become Black and clickable.
                For i10_F As Integer = 0 To Dt_FormNameDistinct.Rows.Count - 1
                    Drow_FormName = Dt_FormNameDistinct.Rows(i10_F)!Form_Name

                    For Each ctr As Control In Me.Controls
                        If ctr.GetType Is GetType(Panel) Then
                            For Each ctr1 As Control In ctr.Controls
                                For Each ctr2 As Control In ctr1.Controls
                                    If ctr2.GetType Is GetType(TreeView) Then
                                        Dim treev As TreeView = ctr2
                                        For Each tNode As TreeNode In treev.Nodes
                                            If tNode.Text.ToUpper = Drow_FormName.ToUpper Then
                                                tNode.ForeColor = Color.Black
                                            End If
                                        Next
                                    End If
                                Next
                            Next
                        End If
                    Next
                Next

            Else
                DisableMenuButtons()

            End If

        Catch ex As Exception
            ' Any failure while loading or matching leaves all module buttons disabled before the
            ' error is shown.
            DisableMenuButtons()
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' pnlTdsSettings is hidden rather than disabled, and the matching loops above only change
    ''' buttons and tree nodes, so it stays hidden after User_Permission_Access.
    ''' </summary>
    Private Sub DisableMenuButtons()
        Try
            btnDeviceMaster.Enabled = False
            btnShiftSetting.Enabled = False
            btnMaster.Enabled = False
            btnSundryMaster.Enabled = False
            btnLeaveHoliday.Enabled = False
            btnSalaryStructure.Enabled = False
            btnManualPunch.Enabled = False
            btnManualAttendance.Enabled = False
            btnAttendanceProcess.Enabled = False
            btnSalaryCalculation.Enabled = False
            btnLoanAdvance.Enabled = False
            btnAttendanceReport.Enabled = False
            btnSalaryReport.Enabled = False
            btnGeneralReport.Enabled = False
            btnMessageCenter.Enabled = False
            btnUserSetting.Enabled = False
            btnTeamManagement.Enabled = False
            btnUtility.Enabled = False
            btnDBUtility.Enabled = False
            btnSupport.Enabled = False
            btnRepScheduler.Enabled = False
            pnlTdsSettings.Visible = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Users with an id of 1 or lower skip the check and get True. For other users, a missing
    ''' TreeNodeName row gives False.
    ''' </summary>
    Private Function DialogFormUserPermission(Optional ByVal strPermissionTag As String = "") As Boolean

        Try
            If intGlobalUserID > 1 Then
                Dim Dt_MainMenuChk As New DataTable

                ' The filter is an exact match on TreeNodeName. Because it is set on the shared
                ' table's view, it also affects later reads of that view.
                Dt_GetMenuPermission.DefaultView.RowFilter = "TreeNodeName='" & strPermissionTag & "' "
                Dt_MainMenuChk = Dt_GetMenuPermission.DefaultView.ToTable

                If Dt_MainMenuChk.Rows.Count > 0 Then
                    ' A row with ModuleType "Salary Report" returns its View value and ignores
                    ' New, while a "Master" row returns its New value. The CStr-then-CBool
                    ' conversion accepts either stored booleans or "True"/"False" text.
                    If Dt_MainMenuChk.Rows(0)!TreeNodeName = strPermissionTag And (Dt_MainMenuChk.Rows(0)!ModuleType = "Attendance Report" Or Dt_MainMenuChk.Rows(0)!ModuleType = "Salary Report" Or Dt_MainMenuChk.Rows(0)!ModuleType = "General Report") Then
                        Return CBool(CStr(Dt_MainMenuChk.Rows(0)!View))
                    Else
                        Return CBool(CStr(Dt_MainMenuChk.Rows(0)!New))
                    End If
                Else
                    Return CBool(False)
                End If
            Else
                Return CBool(True)
            End If
        Catch ex As Exception
            ' After an exception the function ends without a Return, so it yields the Boolean
            ' default, False.
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' The database type defaults to "SQL" and is stored before InitializeComponent, and
    ''' User_Permission_Access later passes it to BCLUser.
    ''' </summary>
    Public Sub New(Optional ByVal strDbType_ As String = "SQL")
        strDbtype = strDbType_
        InitializeComponent()

    End Sub


End Class
