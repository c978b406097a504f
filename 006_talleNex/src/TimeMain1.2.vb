' Runs the main window's startup sequence and then acts as the shell that hosts one module control
' at a time. On load it checks for administrator rights and decrypts start_up.ini to choose the
' database kind and connection values. It then checks the connection, validates the license,
' applies pending releases, compares versions and shows the login dialog. Only after all that are
' the shell panels revealed. Module-level globals (connection string, database flags, user id,
' release info) carry state from this sequence to the caller methods. The order matters:
' configuration before the connection check, license checks before login, and LoadMaxRelease
' before the version compare.
Imports BCLWorkforce
Imports System.ComponentModel
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports talleNex.ModGeneral
Partial Public Class TimeMain1
    Inherits System.Windows.Forms.Form

    Private Sub TimeMain1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With KeyPreview set, the form receives key events before the focused child control does.
        Me.KeyPreview = True
        Try
            ' blnLoad is set back to False only near the end of the successful path, so every
            ' early exit leaves it True.
            blnLoad = True
            G_AplPath = Application.StartupPath
            strAppTitle = My.Application.Info.Title
            strWindowPath = System.Environment.GetFolderPath(Environment.SpecialFolder.System) & "\" & strLicWinFilNm
            strWindowPrevPath = System.Environment.GetFolderPath(Environment.SpecialFolder.System) & "\" & strLicWinPrevFilNm

            Dim blnIsAdministrator As Boolean
            '-----------Start Load Theme and Color-------------
            gBodyColor = System.Drawing.Color.FromName("Control")
            ' These colors live in module-level variables; within this method only pnlMain, the
            ' three header panels and the two toggle buttons are colored directly.
            gHeadColor = System.Drawing.Color.FromName("Green")
            gGridColor = System.Drawing.Color.FromArgb(240, 240, 128)
            gHeadColorRepCaller = System.Drawing.Color.Green
            gBodyColorRepCaller = System.Drawing.Color.FromName("LightGreen")
            gTimeMainHead = System.Drawing.Color.FromName("Yellow")
            gTimeMainBody = System.Drawing.Color.FromName("YellowGreen")
            gTimeMainText = System.Drawing.Color.FromName("Black")
            gLoginBackground = System.Drawing.Color.FromArgb(255, 255, 128)
            Me.BackColor = Color.White
            pnlMain.BackColor = gLoginBackground

            ' The top, favourites and bottom panels all get the same head color and text color.
            ModTheme.ApplyThemePannelForeColor(pnlTop, gTimeMainHead, gTimeMainText)
            ModTheme.ApplyThemePannelForeColor(pnlFavorite, gTimeMainHead, gTimeMainText)
            ModTheme.ApplyThemePannelForeColor(pnlBottom, gTimeMainHead, gTimeMainText)

            btnShowMenu.BackColor = Color.DarkGreen
            btnShowMenu.ForeColor = Color.White
            btnShowFavorite.BackColor = Color.DarkGreen
            btnShowFavorite.ForeColor = Color.White


            '----------Grid Color Theme-------------
            gGridRowColor = System.Drawing.Color.FromName("White")
            gGridRowAltColor = System.Drawing.Color.FromArgb(255, 255, 128)


            '---------------End Load Theme and Color----------------

            lblCopyRight.Text = "Powered by : Example Software"

            Dim strError_Lic_msg As String
            ShowToolTip()
            Dim user As System.Security.Principal.WindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent()
            Dim principal As System.Security.Principal.WindowsPrincipal = New System.Security.Principal.WindowsPrincipal(user)
            ' Is this application running with Administrator rights?
            blnIsAdministrator = principal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)

            ' Without administrator rights the form is disposed and the application exits before
            ' any configuration file or database is touched.
            If blnIsAdministrator = False Then
                MessageBox.Show("You must have administrative rights to use the application! ", "Error: no administative rights", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Me.Dispose()
                Application.Exit()
                Exit Sub
            End If

            ' The shell panels stay hidden until login succeeds, and IsVisibleCtrl(True) near the
            ' end reveals them. Any exit or exception before that point leaves them hidden.
            IsVisibleCtrl(False)

            strAppTag = "SYW"
            SetFileName()

            strRegPathG = "SOFTWARE\SYW\" & strAppTag
            ' SetFileName runs between the two builds of this path, so this second build uses
            ' whatever strLicWinFilNm holds after that call.
            strWindowPath = System.Environment.GetFolderPath(Environment.SpecialFolder.System) & "\" & strLicWinFilNm

            ' Without start_up.ini the configuration dialog is shown, and flow then reaches the
            ' module check below, which exits unless the three module flags are set by then.
            If File.Exists(G_AplPath & "\start_up.ini") = False Then
                Dim frmDBCfg As New frmDdConfig(False)
                frmDBCfg.ShowDialog()
            Else
                ' The file is decrypted and split on '^'. The first field picks the layout: for
                ' example, "ACCESS^<path>^Server^True^False^False" gives the Access path, the app
                ' mode "Server", and the attendance, payroll and access-control flags from indexes
                ' 3 to 5.
                strSplitData = ReadDecriptFile(G_AplPath & "\start_up.ini").ToString.Split("^"c)
                If strSplitData.Length > 0 Then
                    If strSplitData(0) = "ACCESS" Then
                        blnAccess = True
                        blnSqlServer = False
                        blnOracle = False
                        strDbtype = "ACCESS"
                        G_strDbServer = "ACCESS"
                        G_strDbPath = strSplitData(1)
                        G_strAppMode = strSplitData(2).ToString
                        ' The module flags are read only when more than three fields exist, and
                        ' each string such as "True" is implicitly converted to Boolean.
                        If strSplitData.Length > 3 Then
                            blnIsAttendance = strSplitData(3).ToString
                            blnIsPayroll = strSplitData(4).ToString
                            blnIsAccessCtrl = strSplitData(5).ToString
                        End If
                    ElseIf strSplitData(5) = "ORACLE" Then
                        blnSqlServer = False
                        blnOracle = True
                        strDbtype = "ORACLE"
                    Else
                        ' Any first field other than "ACCESS", with no "ORACLE" marker, is treated
                        ' as the SQL layout.
                        blnOracle = False
                        blnSqlServer = True
                        blnAccess = False
                        strDbtype = "SQL"
                    End If
                End If
                ' This second pass loads the connection fields for the chosen kind; Access fields
                ' were already read above.
                If blnAccess = True Then
                    strDbtype = "ACCESS"
                ElseIf blnSqlServer = True Then
                    strDbtype = "SQL"
                    ' SQL layout: 0 server kind, 1 auth mode, 2 instance, 3 server name, 4 user, 5
                    ' password, 6 app mode; index 7 is not read, and 8 to 10 hold the module flags
                    ' when more than eight fields exist. The database name comes from
                    ' strGlobalDbName rather than from the file.
                    If strSplitData.Length > 0 Then
                        G_strDbServer = strSplitData(0).ToString
                        G_strAuthMode = strSplitData(1).ToString
                        G_strInstanceNm = strSplitData(2).ToString
                        G_strServerNm = strSplitData(3).ToString
                        G_strDbUserNm = strSplitData(4).ToString
                        G_strDbPassword = strSplitData(5).ToString
                        G_strAppMode = strSplitData(6).ToString
                        G_strDatabaseNm = strGlobalDbName
                        If strSplitData.Length > 8 Then
                            blnIsAttendance = strSplitData(8).ToString
                            blnIsPayroll = strSplitData(9).ToString
                            blnIsAccessCtrl = strSplitData(10).ToString
                        End If
                    End If
                Else
                    strDbtype = "ORACLE"
                    ' Oracle layout: 0 server, 1 user, 2 password, 3 port, 4 instance, 5 the
                    ' ORACLE marker, 6 app mode. No module flags are read for this layout.
                    If strSplitData.Length > 0 Then
                        G_strServerNm = strSplitData(0).ToString
                        G_strDbUserNm = strSplitData(1).ToString
                        G_strDbPassword = strSplitData(2).ToString
                        strOracle_Port = strSplitData(3).ToString
                        G_strInstanceNm = strSplitData(4).ToString
                        G_strDbServer = strSplitData(5).ToString
                        G_strAppMode = strSplitData(6).ToString
                        G_strDatabaseNm = strGlobalDbName
                    End If
                End If
            End If

            ' If no module is enabled, the user must configure one, and the application exits even
            ' after the dialog closes.
            If blnIsAttendance = False And blnIsPayroll = False And blnIsAccessCtrl = False Then
                MessageBox.Show("Please configure application type....", "Application type required", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                Dim frmDBCfg As New frmDdConfig(False)
                frmDBCfg.ShowDialog()
                Application.Exit()
                Exit Sub
            End If
            ' blnIsPayroll is tested here after start_up.ini is read, so the title follows the
            ' configured modules.
            If blnIsPayroll Then
                Me.Text = "Attendance and Payroll Management"
                LblProjectTitle.Text = "Attendance and Payroll Management"
            Else
                ' Without payroll, the payroll-only pay group menu is hidden.
                Me.Text = "Attendance Management"
                LblProjectTitle.Text = "Attendance Management"
                menuPayGroup.Visible = False
            End If
            '------------------------Validate DB Connection------------------------------------
            If CheckSqlDatabaseConnection() = False Then
                ' A failed connection check ends startup before any license or database read.
                MessageBox.Show("Please restart application....", "Restart Application", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                Application.Exit()
                Exit Sub
            End If
            ' A Debug.txt file in the application folder turns on diagnostic message boxes here
            ' and for the license status below.
            If File.Exists(G_AplPath & "\Debug.txt") = True Then _
                MsgBox("DbConnection success")
            ' strDbtype is rederived from the flags with SQL checked first, then Access, with
            ' Oracle as the fallback.
            If blnSqlServer = True Then
                strDbtype = "SQL"
            ElseIf blnAccess = True Then
                strDbtype = "ACCESS"
            Else
                strDbtype = "ORACLE"
            End If

            strLicpath = G_AplPath

            '-------------Validating Lic Registration----------------
            Dim next_status As String = ""
            strError_Lic_msg = ""
            Dim strError_Msg1 As String = ""
            ' ValidateActivatedLic returns a status code. The Select shows a message only for the
            ' listed codes; "MISMATCHCLIENTSERVER", "SYSINFO" and any unlisted code show nothing
            ' here.
            next_status = LicRegConfig.ValidateActivatedLic
            Select Case next_status
                Case "REGWINFAIL"
                    strError_Msg1 = "License validation failed...Mismatched"
                    strError_Lic_msg = "Contact support team"
                    MessageBox.Show(strError_Msg1, strError_Lic_msg, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Case "REGDBFAIL"
                    strError_Msg1 = "Server License validation failed...Mismatched"
                    strError_Lic_msg = "Contact support team"
                    MessageBox.Show(strError_Msg1, strError_Lic_msg, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Case "DEACTIVE"
                    strError_Msg1 = "License is Deactive now..."
                    strError_Lic_msg = "Please activate"
                    MessageBox.Show(strError_Msg1, strError_Lic_msg, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Case "TRIALEXPIRED"
                    strError_Msg1 = "Application trial period expired..."
                    strError_Lic_msg = "Contact support team"
                    MessageBox.Show(strError_Msg1, strError_Lic_msg, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Case "GETTRIAL"
                    ' For GETTRIAL, Save_DemoLic(7) registers a trial. On success no message
                    ' appears and loading continues.
                    If LicRegConfig.Save_DemoLic(7) = False Then
                        strError_Msg1 = "Unable to register as trial..."
                        strError_Lic_msg = "Contact System Administrator"
                        MessageBox.Show(strError_Msg1, strError_Lic_msg, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    End If
                Case "REGDEL"
                    strError_Msg1 = "Invalid operation, Lic info changed..."
                    strError_Lic_msg = "Contact support team"
                    MessageBox.Show(strError_Msg1, strError_Lic_msg, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Case "INVALIDDATE"
                    strError_Msg1 = "Invalid System Date as per last activation date..."
                    strError_Lic_msg = "Contact support team"
                    MessageBox.Show(strError_Msg1, strError_Lic_msg, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Case "LICEXPIRED", "EXPIRED"
                    strError_Msg1 = "Application license validity period expired... Please Renew"

                    strError_Lic_msg = "Contact support team"
                    MessageBox.Show(strError_Msg1, strError_Lic_msg, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End Select

            ' These statuses open the registration dialog and then exit. GETTRIAL, LICEXPIRED and
            ' EXPIRED are not in this list, so loading continues after their message.
            If next_status = "REGWINFAIL" Or next_status = "MISMATCHCLIENTSERVER" Or next_status = "REGDBFAIL" _
                Or next_status = "DEACTIVE" Or next_status = "SYSINFO" Or next_status = "TRIALEXPIRED" Or next_status = "REGDEL" Then
                If File.Exists(G_AplPath & "\Debug.txt") = True Then _
                    MsgBox(next_status)
                Dim frmReg As New frmRegistration(strDbtype)
                frmReg.ShowDialog()
                Me.Dispose()
                Application.Exit()
                Exit Sub
            ElseIf next_status = "INVALIDDATE" Then
                ' INVALIDDATE exits without offering registration.
                Me.Dispose()
                Application.Exit()
                Exit Sub
            End If
            Dim dsServerLic As New DataSet
            Dim strServerData As String = ""

            ' Row id 1 of company_rules is read from a column that differs by kind: value_data for
            ' Access, value for SQL. No query is issued for Oracle.
            If blnAccess Then
                dsServerLic = GetdataSet("select value_data from company_rules where id=1", G_ConString, "ACCESS")
            ElseIf blnSqlServer Then
                dsServerLic = GetdataSet("select value from company_rules where id=1", G_ConString, "SQL")
            End If
            If dsServerLic.Tables(0).Rows.Count > 0 Then
                ' Only the first column of the first row is kept, as the encrypted server license
                ' text.
                strServerData = dsServerLic.Tables(0).Rows(0).Item(0).ToString
            End If
            '----------------Validating Lic registration info-----------------

            '----------------------Trial Software------------------------

            If strProdSerial = "Trial" Then
                ' strProdSerial is read here but not assigned in this method.
                LblRegisteredCompany.Text = "Trial License"
            Else
                If strServerData.Length > 0 Then
                    ' The decrypted text is split on '^', and the company name is index 15. That
                    ' needs at least 16 fields: with 16 fields the label shows field 15, and with
                    ' 15 fields it is blanked.
                    strServerData = DecryptString(strServerData)
                    strSplitServerData = strServerData.Split("^"c)
                    If strSplitServerData.Length > 15 Then _
                        LblRegisteredCompany.Text = System.Convert.ToString(strSplitServerData(15))
                    If strSplitServerData.Length <= 15 Then _
                        LblRegisteredCompany.Text = ""
                Else
                    strServerData = ""
                    LblRegisteredCompany.Text = ""
                End If
                '------------------Show Customer to software Label-Company Name------------------
            End If
            ' ----------Check Calculate Month---------
            Using ObjMaster As New BCLCommonMaster(G_ConString, "CALC_MONTH_FOR_ATTEN", strDbtype, intGlobalUserID)
                ' The current attendance month comes from the CALC_MONTH_FOR_ATTEN master. If no
                ' row is returned, dt_CurrentMonth keeps its previous value.
                dtCalcMonth = ObjMaster.GetMasterById(0, Nothing, strDbtype, 0).Tables(0)
            End Using
            If dtCalcMonth.Rows.Count > 0 Then
                dt_CurrentMonth = dtCalcMonth.Rows(0).Item("att_month").ToString
            End If
            ' This sets intCurRelease_Id and strVersion, which the release check and the version
            ' compare below depend on.
            LoadMaxRelease()
            ' ----------End Check Calculate Month-----
            If G_strAppMode = "Server" And Not (strProdSerial = "Trial") Then
                ' Releases are applied only in Server mode, for a non-trial serial, when the
                ' current release id is between 1 and 12. For example, id 5 runs Release_Access(5)
                ' or Release_Payroll(5), and LoadMaxRelease then reloads the new id and version.
                If 13 > intCurRelease_Id And intCurRelease_Id > 0 Then
                    If blnValidLic = True Then
                        If strDbtype = "ACCESS" Then
                            Release_Access(intCurRelease_Id)
                        Else
                            Release_Payroll(intCurRelease_Id)
                        End If
                        LoadMaxRelease()
                    Else
                        ' Without a valid license, the release is still applied when dtValid falls
                        ' on or after a fixed cutoff date.
                        If blnValidLic = False And dtValid.Date >= (stringToDate("2020-11-24", "yyyy-MM-dd")).Date Then
                            If strDbtype = "ACCESS" Then
                                Release_Access(intCurRelease_Id)
                            Else
                                Release_Payroll(intCurRelease_Id)
                            End If
                            LoadMaxRelease()
                        Else


                            ' Otherwise the user is told the subscription has expired and is shown
                            ' the registration dialog.
                            MessageBox.Show("Dear customer your Payroll license subscription period is expired, Please renew your license to avail this release",
                                            "Subscription period expired", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                            Dim frmLcInfo As New frmRegistration("SQL")
                            frmLcInfo.ShowDialog()
                            Application.Exit()
                        End If
                    End If
                End If
            End If
            strAppVersion = My.Application.Info.Version.ToString.Trim
            strVersion = strVersion + ".0"
            If strAppVersion <> strVersion Then
                MessageBox.Show("Payroll version is not compatible with current database", "Require", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                Application.Exit()
                Exit Sub
            Else
                ' The login dialog is modal. Startup continues only if intGlobalUserID is above
                ' zero after it closes.
                Dim frmID As New frmLogin
                frmID.ShowDialog()
            End If
            If intGlobalUserID <= 0 Then
                Application.Exit()
                Exit Sub
            End If

            lbl_SerialNo.Text = strProdSerial

            ' Days left are clamped at zero. For example, validity 10 days ahead gives 10, while a
            ' past date gives 0 rather than a negative count.
            intDaysLeft = IIf(DateDiff(DateInterval.Day, Date.Now.Date, dtValidity.Date) < 0, 0, DateDiff(DateInterval.Day, Date.Now.Date, dtValidity.Date))
            ' At 0 the label is blank and the renew link shows; from 1 to 30 both the count and
            ' the link show; above 30 only the count shows.
            If intDaysLeft = 0 Then
                lblDaysLeft.Text = ""
                lnkLblRenew.Visible = True
            ElseIf intDaysLeft <= 30 Then
                lblDaysLeft.Text = intDaysLeft.ToString & " Days Remaining"
                lnkLblRenew.Visible = True
            Else
                lblDaysLeft.Text = intDaysLeft.ToString & " Days Remaining"
                lnkLblRenew.Visible = False
            End If
            ' The shell panels are revealed only after login and the license display are done.
            IsVisibleCtrl(True)

            lbl_User_Name.Text = strLoginUser_Name
            lbl_login_Time.Text = Date.Now
            blnLoad = False
            '-----------Start Run Background Process------------------
            BWLic.RunWorkerAsync()

            '------------------------------------------------------------------------
            If strDbtype.ToUpper = "SQL" Or strDbtype.ToUpper = "ACCESS" Then
                ' Delete tmp_Emp_selected Table for creating new
                Using ObjTemp As New BCLCommonMaster(G_ConString, "DROP_EMP_SELECTED", strDbtype, 1)
                    ' SQL and Access run the DROP_EMP_SELECTED tag, and other kinds run
                    ' DROP_ALL_TEMP_TABLE. Both go through DML_Punch with the same fixed
                    ' arguments.
                    ObjTemp.DML_Punch("", "01/01/1900", "01/01/1900", strDbtype, 0)
                End Using
            Else
                Using ObjTemp As New BCLCommonMaster(G_ConString, "DROP_ALL_TEMP_TABLE", strDbtype, 1)
                    ObjTemp.DML_Punch("", "01/01/1900", "01/01/1900", strDbtype, 0)
                End Using
            End If

            ' User id 1 skips permission restriction, matching the intGlobalUserID <> 1 test in
            ' Device_Master.
            If intGlobalUserID > 1 Then User_Permission_Access()

        Catch ex As Exception
            ' Any exception in the load sequence is reported here and ends the method, so later
            ' steps such as revealing the panels may not run.
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ShowToolTip()
        Try
            ' Each tooltip only names a shortcut key; no key binding is made here.
            ToolTipFavorite.SetToolTip(btn_HomeShort, "Press F5")
            ToolTipFavorite.SetToolTip(btn_Help, "Press F1")
            ToolTipFavorite.SetToolTip(menuEmployeeMaster, "Press F2")
            ToolTipFavorite.SetToolTip(menuEmpWiseAtt, "Press F3")
            ToolTipFavorite.SetToolTip(menuOnDutyEntry, "Press F4")
            ToolTipFavorite.SetToolTip(menuLeaveEntry, "Press F6")
            ToolTipFavorite.SetToolTip(menuAttendanceProcess, "Press F7")
            ToolTipFavorite.SetToolTip(menuCalculateSalary, "Press F8")
            ToolTipFavorite.SetToolTip(menuChangePayrollMonth, "Press F9")
            ToolTipFavorite.SetToolTip(menuEmployeeGroup, "Press F10")
            ToolTipFavorite.SetToolTip(menuShiftMaster, "Press F11")
            ToolTipFavorite.SetToolTip(menuShiftGroup, "Press F12")
            ToolTipFavorite.SetToolTip(menuPayGroup, "Press Ctrl+F1")
            ToolTipFavorite.SetToolTip(menuDevice, "Press Ctrl+F2")
            ToolTipFavorite.SetToolTip(menuPunchDownload, "Press Ctrl+F3")
            ToolTipFavorite.SetToolTip(menuDailyReport, "Press Ctrl+F4")
            ToolTipFavorite.SetToolTip(menuMonthlyReport, "Press Ctrl+F5")
            ToolTipFavorite.SetToolTip(menuSalaryReport, "Press Ctrl+F6")
            ToolTipFavorite.SetToolTip(menuBulkUpdate, "Press Ctrl+F7")
            ToolTipFavorite.SetToolTip(menuBackupDatabase, "Press Ctrl+F8")
            ToolTipFavorite.SetToolTip(btnShowMenu, "Press Ctrl+F11")
            ToolTipFavorite.SetToolTip(btnShowFavorite, "Press Ctrl+F12")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Declared as a Function but used as a Sub. It shows or hides the five shell parts together.
    ''' </summary>
    Private Function IsVisibleCtrl(ByVal blnVisible As Boolean)
        Try
            pnlTop.Visible = blnVisible
            pnlMenu.Visible = blnVisible
            pnlFavorite.Visible = blnVisible
            pnlBottom.Visible = blnVisible
            pbLogo.Visible = blnVisible
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    Public Function LoadMaxRelease() As Integer
        ' The first row of the RELEASE master's Master_info table becomes the current release id
        ' and version, and it updates both the version label and the update link text. With no
        ' rows, the globals and labels keep their previous values.
        Using ObjMaster As New BCLCommonMaster(G_ConString, "RELEASE", strDbtype, 1)
            Try
                Dt_ReleaseInfo = ObjMaster.GetMaster(0, strDbtype).Tables("Master_info")
                If Dt_ReleaseInfo.Rows.Count > 0 Then
                    intCurRelease_Id = Dt_ReleaseInfo.Rows(0)("rel_id")
                    strVersion = Dt_ReleaseInfo.Rows(0)("rel_version").ToString.Trim
                    lbl_Version.Text = strVersion
                    LinkLabel_newRelease.Text = "Click here to update version " & strVersion
                    lbl_Version.Refresh()
                End If

            Catch ex As Exception
                ' Errors are shown as a plain message and not rethrown, so callers carry on with
                ' the previous release values.
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    Public Sub VideoHelp_Tag(ByVal strVidTag As String)
        ' The tag is only stored in strVTag for later use.
        strVTag = strVidTag
    End Sub
#Region "Caller"
    Public Sub MYHome()
        Test = ""
        Test = "Home"
        ' Payroll's home control takes precedence over attendance's. If neither flag is set, the
        ' panel is left unchanged. This targets myStartupForm.pnlMain rather than this instance's
        ' panel.
        If blnIsPayroll Then
            Dim ucHome As New ucHomePayroll
            myStartupForm.pnlMain.Controls.Clear()
            myStartupForm.pnlMain.Controls.Add(ucHome)
            ucHome.Dock = DockStyle.Fill
        ElseIf blnIsAttendance Then
            Dim ucHome As New ucHomeAttendance
            myStartupForm.pnlMain.Controls.Clear()
            myStartupForm.pnlMain.Controls.Add(ucHome)
            ucHome.Dock = DockStyle.Fill
        End If
    End Sub
    Public Sub Device_Master(Optional strTreeNodeName As String = "")
        Try
            Dim ucDevice As New UserControlMain("DEVICE", "Device Configuration", strTreeNodeName)
            ' Users other than id 1 get the access restrictions for entry 28 applied to the
            ' control before it is shown.
            If intGlobalUserID <> 1 Then
                Dim ObjUserAccess As New UserAccess(28, intGlobalUserID, strDbtype)
                ObjUserAccess.ApplyRestriction(ucDevice)
            End If
            ' Each Dispose removes the control from pnlMain.Controls, so the count shrinks and the
            ' loop ends once the panel is empty.
            While pnlMain.Controls.Count > 0
                pnlMain.Controls(0).Dispose()
            End While
            pnlMain.Controls.Clear()
            pnlMain.Controls.Add(ucDevice)
            pnlMain.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Whatever module was in the main panel is removed and disposed before the new one is added.
    ''' </summary>
    Public Sub Common_TeamManagement_Call(ByVal strFrmTag As String, ByVal strFrmHeader As String)
        Dim ucMaster As New UserControl_TeamManageMent(strFrmTag, strFrmHeader)
        While pnlMain.Controls.Count > 0
            pnlMain.Controls(0).Dispose()
        End While
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(ucMaster)
        pnlMain.Refresh()
    End Sub

    Public Sub Common_Master_Call(ByVal strFrmTag As String, ByVal strFrmHeader As String, Optional strTreeNodeName As String = "")
        ' This uses the same dispose-and-swap pattern as Device_Master, without applying any user
        ' restriction.
        Dim ucMaster As New UserControlMain(strFrmTag, strFrmHeader, strTreeNodeName)
        While pnlMain.Controls.Count > 0
            pnlMain.Controls(0).Dispose()
        End While
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(ucMaster)
        pnlMain.Refresh()
    End Sub
    Public Sub Common_Attendance_Call(ByVal strFrmTag As String, ByVal strFrmHeader As String, Optional strTreeNodeName As String = "")
        ' The attendance module control is swapped in the same way, receiving the tag, header and
        ' tree node name.
        Dim ucAttendance As New UserControl_Attendance(strFrmTag, strFrmHeader, strTreeNodeName)
        While pnlMain.Controls.Count > 0
            pnlMain.Controls(0).Dispose()
        End While
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(ucAttendance)
        pnlMain.Refresh()
    End Sub
#End Region


End Class
