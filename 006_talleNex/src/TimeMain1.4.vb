' Restores the SQL Server database from a .bak file, checks a licence database for a newer release
' and announces it, and routes menu clicks and function-key shortcuts to screens opened through
' myStartupForm. A restore points G_strDatabaseNm at master, creates or rewrites the stored
' procedure Kill_ConDb, runs it through a BCLDevice object and then closes the application. The
' release check is split in two: ShowPopup fills the shared fields intMaxRelease_Id,
' strMaxRelVersion, strTittle and strContentText, and Display_Popup only reads them, so ShowPopup
' must run first. BWLic keeps that order by calling ShowPopup in DoWork and Display_Popup in
' RunWorkerCompleted. The key handler calls the same handlers as the menu items, mostly only when
' that menu item is enabled.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports talleNex.ModMain
Imports System.IO
Imports System.Management
Imports System.Net.NetworkInformation

Partial Public Class TimeMain1
    Inherits System.Windows.Forms.Form

    'Progress bar

    'Restore Sql Database
    Private Sub Restore_SQL_Database()
        ' Any exception in the restore is reported in a message box, and the Finally block below
        ' sets the database name back from master.
        Try
            'Take Database Name
            'Take Dbname from global 
            'variable and then use dynamically 
            Dim strBackupName As String
            ' The backup file is expected in strBackupPath under the database name; for example
            ' strBackupPath "D:\Bk" and strGlobalDbName "Pay" give "D:\Bk\Pay.bak".
            strBackupName = strBackupPath & "\" & strGlobalDbName & ".bak"

            'Quoted forms of the database name for the SQL text
            Dim strDbNameLiteral As String = Replace(strGlobalDbName, "'", "''")
            ' The name is quoted in two ways for the generated SQL: doubled single quotes for the
            ' string literal, so O'Brien becomes O''Brien, and doubled closing brackets inside
            ' brackets for the identifier, so a]b becomes [a]]b].
            Dim strDbNameIdent As String = "[" & Replace(strGlobalDbName, "]", "]]") & "]"

            'Replace Database Name in Connection String After Restore
            G_strDatabaseNm = "master"

            'Check Database Connection
            If CheckSqlDatabaseConnection() = True Then
                ' No session may be using a database while it is restored, including this
                ' program's own, which is why the database name is moved to master before this
                ' connection check.
                Dim strMsg As Windows.Forms.DialogResult
                ' Only Yes goes on to the restore; No leaves the database untouched and reaches
                ' the cancel branch.
                strMsg = MessageBox.Show("Do you want replace dataBase..!", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If strMsg = Windows.Forms.DialogResult.Yes Then
                    ' The progress form is created only on this path, so the cancel and error
                    ' paths check df for Nothing before disposing it.
                    df = New MyProgress
                    df.show_data("Please Wait ...Processing")
                    Me.Cursor = Cursors.WaitCursor

                    'Empty variable
                    Dim dtEntry As New DataSet
                    Dim strEntrySelect As String

                    ' Looks up the stored procedure in sys.objects; the type filter matches both
                    ' T-SQL (P) and CLR (PC) procedures.
                    strEntrySelect = "SELECT * FROM sys.objects " & _
                    "WHERE object_id = OBJECT_ID(N'[dbo].[Kill_ConDb]') AND type in (N'P', N'PC')"
                    dtEntry = GetdataSet(strEntrySelect, G_ConString, "SQL")
                    ' Count - 1 < 0 means no row was found, so the procedure is created; otherwise
                    ' the ElseIf rewrites it with Alter.
                    If dtEntry.Tables(0).Rows.Count - 1 < 0 Then
                        ' The procedure builds one kill statement for every session on the target
                        ' database except its own, runs them, sets the database to single user
                        ' with rollback immediate so open transactions are rolled back, restores
                        ' WITH REPLACE to overwrite the existing database, and returns it to multi
                        ' user. The database name is written into the procedure text, so it has to
                        ' be rebuilt for the current name.
                        strEntrySelect = "Create procedure Kill_ConDb (@FilePath" & _
                                        vbTab & "varchar(800)) as declare @execSql varchar(1000), @databaseName " & _
                                        "varchar(100) set @databaseName = '" & strDbNameLiteral & "' set @execSql = '' select  " & _
                                        "@execSql = @execSql + 'kill ' + convert(char(10), spid) + ' ' from    master.dbo.sysprocesses where  " & _
                                        " db_name(dbid) = @databaseName  and  DBID <> 0 and spid <> @@spid exec(@execSql) " & _
                                        "alter database " & strDbNameIdent & " set single_user with rollback immediate;restore database " & strDbNameIdent & " FROM " & _
                                        "DISK = @FilePath with replace;" & _
                                        "alter database " & strDbNameIdent & " set multi_user with rollback immediate;"

                        ' Runs the Create text built above against G_ConString.
                        ExecuteSQL(strEntrySelect, G_ConString)

                    ElseIf dtEntry.Tables(0).Rows.Count > 0 Then
                        ' Same body as the Create branch; the Alter runs on every restore so the
                        ' stored text always carries the current strGlobalDbName.
                        strEntrySelect = "Alter procedure Kill_ConDb (@FilePath" & _
                                       vbTab & "varchar(800)) as declare @execSql varchar(1000), @databaseName " & _
                                       "varchar(100) set @databaseName = '" & strDbNameLiteral & "' set @execSql = '' select  " & _
                                       "@execSql = @execSql + 'kill ' + convert(char(10), spid) + ' ' from    master.dbo.sysprocesses where  " & _
                                       " db_name(dbid) = @databaseName  and  DBID <> 0 and spid <> @@spid exec(@execSql) " & _
                                       "alter database " & strDbNameIdent & " set single_user with rollback immediate;restore database " & strDbNameIdent & " FROM " & _
                                       "DISK = @FilePath with replace;" & _
                                       "alter database " & strDbNameIdent & " set multi_user with rollback immediate;"

                        ' Runs the Alter text built above against G_ConString.
                        ExecuteSQL(strEntrySelect, G_ConString)
                    End If
                    ' The Using block disposes the device object once the procedure call returns.
                    Using obj_B As New BCLWorkforce.BCLDevice(G_ConString, 0, "SQL")
                        Dim strQuery As String
                        ' The backup path is passed as a quoted string literal with its quotes
                        ' doubled, so C:\It's\Pay.bak is sent as 'C:\It''s\Pay.bak'.
                        strQuery = "exec Kill_ConDb '" & strBackupName.Replace("'", "''") & "' "
                        ' This is the call that executes the exec text built above.
                        obj_B.DeleteBackup(strQuery, "SQL")
                    End Using
                    ' The database name is switched back from master here, just before the
                    ' program ends; the Finally block does the same on every other path.
                    G_strDatabaseNm = strGlobalDbName
                    ' The cursor and progress form are reset before the message box so the user is
                    ' not left at a wait cursor while the box is open.
                    Me.Cursor = Cursors.Default
                    df.Dispose()
                    MessageBox.Show("DataBase Restored Successfully...!", "Restart Application", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The application closes after a successful restore. The Finally block still
                    ' runs, but the name is no longer master, so it does not reconnect.
                    Application.Exit()
                Else
                    Me.Cursor = Cursors.Default
                    ' The cancel path only resets the cursor and progress form and reports that
                    ' nothing was restored.
                    If df IsNot Nothing Then df.Dispose()
                    MessageBox.Show("Could not Restore Database...!", "Canceled by User")
                End If
            Else
                ' When the connection check fails, nothing is changed on the server; the Finally
                ' block then puts the database name back.
                MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If df IsNot Nothing Then df.Dispose()
            ' Only the exception text is shown; the Finally block still runs after this.
            MessageBox.Show(ex.Message.ToString())
        Finally
            ' This runs after a cancel, a failed connection or an exception: it puts back the
            ' working database name and runs the connection check again against it.
            If G_strDatabaseNm = "master" Then
                G_strDatabaseNm = strGlobalDbName
                CheckSqlDatabaseConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Browse Official Website 
    ''' Download Latest Release versions ...!
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub lnkLblRenew_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLblRenew.LinkClicked
        Try
            ' Opens the product website through the shell, which normally uses the default
            ' browser; a failure is shown as an error message instead of being raised.
            Diagnostics.Process.Start("http://www.company.example")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Connect Internet and download  Latest Release versions ...!
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BWLic_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWLic.DoWork
        ' DoWork runs on the worker's thread. Trial installs and machines with no network skip the
        ' release check, so the fields Display_Popup reads keep their earlier values.
        Try
            'Checking Release Version Dock Only
            If strProdSerial <> "Trial" Then
                'Internet Connection Channel
                If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() Then
                    ' Fills the release fields that RunWorkerCompleted later passes on to the
                    ' display.
                    ShowPopup("RELEASE")
                    CheckBlockedLicenseStatus()
                End If
            End If
        Catch ex As Exception
            ' Errors are shown here, and RunWorkerCompleted still fires afterwards.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Show Pop up Official Website 
    ''' Download Latest Release versions ...!
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BWLic_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLic.RunWorkerCompleted
        ' RunWorkerCompleted fires only after DoWork has finished, so the fields set by ShowPopup
        ' are ready when Display_Popup reads them.
        Try
            'Internet Connection Active Show Pop

            Call Display_Popup()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Direct Pop up Click Official Website
    ''' Download Latest Release versions ...!
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopupNotifier_release_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupNotifier_release.Click
        Try
            'Check Error Message and Successfully Response Message
            If PopupNotifier_release.ContentText.Trim.Length = 0 Then Exit Sub
            Diagnostics.Process.Start("http://www.product.example/download-center.html")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Message Show ...Show PoupUp Checking Release And news version
    ''' </summary>
    ''' <param name="strTag"></param>
    ''' <remarks></remarks>
    Private Sub ShowPopup(ByVal strTag As String)
        ' The listed serials and Trial leave before any field is reset, so the popup fields keep
        ' whatever they last held.
        Try
            'Check Product Serial
            If strProdSerial = "<PRODUCT_SERIAL_1>" Or _
                strProdSerial = "<PRODUCT_SERIAL_2>" Or strProdSerial = "Trial" Then Exit Sub

            ' Cleared first so an earlier title or content text is not carried into this check.
            strTittle = ""
            strContentText = ""

            'Verify the content title is "Release"
            If strTag.ToUpper = "RELEASE" Then

                'Check internet connection
                If Not NetworkInterface.GetIsNetworkAvailable() Then
                    ' Without a network the user gets two messages and the release fields stay as
                    ' they were.
                    MessageBox.Show("You must be connected to the internet for download", _
                                    "Internet connection not detected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MessageBox.Show("Please re-establish connection to the Internet and try again, thank you.")
                    Exit Sub
                End If
                'get all release info from the server
                Try
                    ' When a Debug.txt file exists in the application folder, message boxes mark
                    ' each step of the lookup.
                    If File.Exists(G_AplPath & "\Debug.txt") = True Then
                        MsgBox("Pop Start")
                    End If
                    Dim dtMaxRelease As New DataTable

                    ' The query returns the newest release row, by AppVersionId descending, for
                    ' the product tagged SYW from the licence database. It runs here only to test
                    ' for Nothing and runs again on the next statement to take its table.
                    If GetdataSet("select top 1 a.AppVersionId,a.AppVersion,a.AppLiveDate,A.Remarks from ProductReleaseInfo a inner join Products b on a.ProductId=b.ProductId and b.Tag='SYW' order by AppVersionId desc", strLicConString, "SQL") Is Nothing Then
                        If File.Exists(G_AplPath & "\Debug.txt") = True Then
                            MsgBox("Pop Message1")
                        End If
                        Exit Sub
                    End If
                    dtMaxRelease = GetdataSet("select top 1 a.AppVersionId,a.AppVersion,a.AppLiveDate,A.Remarks from ProductReleaseInfo a inner join Products b on a.ProductId=b.ProductId and b.Tag='SYW' order by AppVersionId desc", strLicConString, "SQL").Tables(0)
                    If File.Exists(G_AplPath & "\Debug.txt") = True Then
                        MsgBox("Pop Message2")
                    End If
                    ' An empty result sets the newest id to 0, which is never above a positive
                    ' current id, so no update is offered; strMaxRelVersion is left as it was.
                    If dtMaxRelease.Rows.Count > 0 Then
                        intMaxRelease_Id = dtMaxRelease.Rows(0)("AppVersionId")
                        strMaxRelVersion = dtMaxRelease.Rows(0)("AppVersion")
                    Else
                        intMaxRelease_Id = 0
                    End If
                    If File.Exists(G_AplPath & "\Debug.txt") = True Then
                        MsgBox("Pop End")
                    End If
                Catch ex As Exception
                    ' A lookup error is shown, and the version comparison below still runs with
                    ' whatever intMaxRelease_Id holds.
                    ShowErrorMessage(ex)
                End Try
                'version checking (online and offline)
                If intMaxRelease_Id > intCurRelease_Id Then
                    ' For example, a newest AppVersionId of 12 against a current intCurRelease_Id
                    ' of 10 sets the update title and the click text.
                    strTittle = "A new update " & strMaxRelVersion & " is available now," & vbNewLine & _
                                "It is highly recommended to update," & vbNewLine & _
                                "in order to increase your software performance."
                    strContentText = "Click Here to download"

                Else
                    ' The empty content text is what PopupNotifier_release_Click checks to ignore
                    ' clicks.
                    strContentText = String.Empty
                    strTittle = "New Release Not Available"
                End If

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Check release version and display Pop up with versions
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Display_Popup()

        'Check release version and Display Version 
        If intMaxRelease_Id > intCurRelease_Id Then
            ' Uses the same comparison as ShowPopup, so the link and the popup only appear when
            ' the shared newest id is above the current id.
            LinkLabel_newRelease.Visible = True
            LinkLabel_newRelease.Text = "Click here to update version " & strMaxRelVersion
            LinkLabel_newRelease.Text = "Update"
            ' The link is moved to a fixed spot on the form each time it is shown.
            LinkLabel_newRelease.Location = New Point(133, 4)

            'Config the popup notifier properties
            PopupNotifier_release.TitleText = strTittle
            ' Title and content come straight from the fields ShowPopup filled.
            PopupNotifier_release.ContentText = strContentText
            PopupNotifier_release.ShowCloseButton = True
            ' Timing values the notifier uses for how long it stays open and how it animates in
            ' and out.
            PopupNotifier_release.Delay = 3000
            PopupNotifier_release.AnimationInterval = 10
            PopupNotifier_release.AnimationDuration = 1000
            PopupNotifier_release.TitlePadding = New Padding(0)
            PopupNotifier_release.ContentPadding = New Padding(35)
            PopupNotifier_release.ImagePadding = New Padding(0)
            PopupNotifier_release.Scroll = True
            'show the popup
            PopupNotifier_release.Popup()
        Else
            ' With no newer release, the link is hidden and its text cleared.
            LinkLabel_newRelease.Visible = False
            LinkLabel_newRelease.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' click link and check release version download controls
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LinkLabel_newRelease_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_newRelease.LinkClicked
        Try
            'Current release version it's updated
            If Me.lbl_Version.Text.Trim.ToUpper = strMaxRelVersion.Trim Then
                MessageBox.Show("You are using currently updated version", "Payroll and Attendance Version", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Here the check runs synchronously on the UI thread, and then the result is
            ' displayed.
            ShowPopup("RELEASE")
            Display_Popup()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The handler is bound to KeyUp, so shortcuts fire when the key is released.
    ''' </summary>
    Private Sub TimeMain1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Try
            ' The Ctrl combinations are tested before the plain keys, because e.KeyCode is F1
            ' through F12 whether or not Ctrl is held. Ctrl+F9 and Ctrl+F10 have no branch of
            ' their own, so they fall through to the plain F9 and F10 actions.
            If e.Control And e.KeyCode = Keys.F1 Then
                If menuPayGroup.Enabled = True Then
                    ' KeyEventArgs derives from EventArgs, so the key arguments can be passed
                    ' straight to the click handlers.
                    btnPayGroupShort_Click(sender, e)
                End If
            ElseIf e.Control And e.KeyCode = Keys.F2 Then
                If menuDevice.Enabled = True Then
                    btnDeviceShort_Click(sender, e)
                End If
            ElseIf e.Control And e.KeyCode = Keys.F3 Then
                If menuPunchDownload.Enabled = True Then
                    btnPunchDownloadShort_Click(sender, e)
                End If
            ElseIf e.Control And e.KeyCode = Keys.F4 Then
                If menuDailyReport.Enabled = True Then
                    btnDailyRepShort_Click(sender, e)
                End If
            ElseIf e.Control And e.KeyCode = Keys.F5 Then
                If menuMonthlyReport.Enabled = True Then
                    btnMonthlyShort_Click(sender, e)
                End If
            ElseIf e.Control And e.KeyCode = Keys.F6 Then
                If menuSalaryReport.Enabled = True Then
                    btnSalaryRep_Click(sender, e)
                End If
            ElseIf e.Control And e.KeyCode = Keys.F7 Then
                If menuBulkUpdate.Enabled = True Then
                    btnBulkUpdate_Click(sender, e)
                End If
            ElseIf e.Control And e.KeyCode = Keys.F8 Then
                If menuBackupDatabase.Enabled = True Then
                    btnBackupDb_Click(sender, e)
                End If
            ElseIf e.Control And e.KeyCode = Keys.F11 Then
                If btnShowMenu.Enabled = True Then
                    btnShowMenu_Click(sender, e)
                End If
            ElseIf e.Control And e.KeyCode = Keys.F12 Then
                If btnShowFavorite.Enabled = True Then
                    btnShowFavorite_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F5 Then
                ' F5 (Home) and F1 (Help) run without checking any menu item's Enabled state.
                btn_HomeShort_Click(sender, e)
            ElseIf e.KeyCode = Keys.F1 Then
                btn_Help_Click(sender, e)
            ElseIf e.KeyCode = Keys.F2 Then
                If menuEmployeeMaster.Enabled = True Then
                    menuEmployeeMaster_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F3 Then
                If menuEmpWiseAtt.Enabled = True Then
                    btnPunchShort_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F4 Then
                If menuOnDutyEntry.Enabled = True Then
                    btnODShort_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If menuLeaveEntry.Enabled = True Then
                    btn_LvEntryShort_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                If menuAttendanceProcess.Enabled = True Then
                    btn_AttProcessShort_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                If menuCalculateSalary.Enabled = True Then
                    btnCalSalShort_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If menuChangePayrollMonth.Enabled = True Then
                    btnChangeMonth_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If menuEmployeeGroup.Enabled = True Then
                    btnEmpGroup_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                If menuShiftMaster.Enabled = True Then
                    menuShiftMaster_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F12 Then
                If menuShiftGroup.Enabled = True Then
                    menuShiftGroup_Click(sender, e)
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub btn_HomeShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_HomeShort.Click
        ' The home action is left entirely to the startup form.
        myStartupForm.MYHome()
    End Sub

    Private Sub btn_Help_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.BackColorChanged
    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        ' Opens the compiled help file by relative name at its keyword index on the Introduction
        ' entry.
        Help.ShowHelp(Me, "talleNex.chm", HelpNavigator.KeywordIndex, "Introduction")
    End Sub

    Private Sub menuEmployeeMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEmployeeMaster.Click
        ' Master screens open through myStartupForm with a screen key, a window caption and the
        ' name of the menu item.
        Try
            'Menu - Employee Master
            myStartupForm.Common_Master_Call("EMPMST", "Employee Information", "menuEmployeeMaster")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnPunchShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEmpWiseAtt.Click
        Try
            myStartupForm.Common_Attendance_Call("PUNCH", "Employee Wise Punch Details", "menuEmpWisePunch")
            ' After the screen opens, the startup form is given the video help key for this
            ' screen.
            myStartupForm.VideoHelp_Tag("EMP_PUNCH")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnODShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuOnDutyEntry.Click
        Try
            myStartupForm.Common_Master_Call("ONDUTY_ENTRY", "Employee On Duty Information", "menuOnDutyEntry")
            myStartupForm.VideoHelp_Tag("ONDUTY_ENTRY")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_LvEntryShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuLeaveEntry.Click
        Try
            myStartupForm.Common_Master_Call("LEAVE_ENTRY", "Employee Leave Information", "menuLeaveEntry")
            myStartupForm.VideoHelp_Tag("LEAVE_ENTRY")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_AttProcessShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAttendanceProcess.Click
        Try
            myStartupForm.Common_Attendance_Call("CALCULATE_DAYS", "Calculate Monthly Attendance", "menuAttendanceProcess")
            ' The video help key is set after the attendance screen is opened.
            myStartupForm.VideoHelp_Tag("SALARY_PROCESS")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnCalSalShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCalculateSalary.Click
        Try
            ' The salary calculation opens through the same attendance entry point, with no video
            ' help key.
            myStartupForm.Common_Attendance_Call("CALCULATE_SALARY", "Calculate Monthly Salary", "menuCalculateSalary")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnChangeMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuChangePayrollMonth.Click
        Try
            ' The payroll month screen opens as a master screen.
            myStartupForm.Common_Master_Call("CALC_MONTH", "Calculation Month", "menuChangePayrollMonth")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnEmpGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEmployeeGroup.Click
        Try
            ' The global strBtnName is set before the group screen opens; of all the handlers
            ' here, only this one sets it.
            strBtnName = "EmpGroup"
            myStartupForm.Common_Master_Call("CATEGORY", "Employee Group Information", "menuEmployeeGroup")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub menuShiftMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuShiftMaster.Click
        Try
            ' The shift screen opens as a master screen.
            myStartupForm.Common_Master_Call("SHIFTMASTER", "Shift Details", "menuShiftMaster")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub menuShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuShiftGroup.Click
        Try
            ' The shift group screen opens as a master screen.
            myStartupForm.Common_Master_Call("SHIFTGROUP", "Shift Group Details", "menuShiftGroup")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnPayGroupShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuPayGroup.Click
        Try
            ' The pay group screen opens as a master screen.
            myStartupForm.Common_Master_Call("PAYGRPMST", "Pay Group Information", "menuPayGroup")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnDeviceShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDevice.Click
        Try
            ' Device setup has its own entry point on the startup form, which takes only the menu
            ' name.
            myStartupForm.Device_Master("menuDevice")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnPunchDownloadShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuPunchDownload.Click
        Try
            ' Dialog screens first pass DialogFormUserPermission for their menu name and only then
            ' open by form name through frmShowDialog.
            If DialogFormUserPermission("menuPunchDownload") = True Then
                myStartupForm.frmShowDialog("frmPunchDown")

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnDailyRepShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDailyReport.Click
        Try
            If DialogFormUserPermission("menuDailyReport") = True Then
                ' Opens the daily report dialog once permission is granted.
                myStartupForm.frmShowDialog("frmDaily")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnMonthlyShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuMonthlyReport.Click
        Try
            If DialogFormUserPermission("menuMonthlyReport") = True Then
                ' Opens the monthly report dialog once permission is granted.
                myStartupForm.frmShowDialog("frmMonthly")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnSalaryRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalaryReport.Click
        Try
            If DialogFormUserPermission("menuSalaryReport") = True Then
                ' Opens the salary report dialog once permission is granted.
                myStartupForm.frmShowDialog("frmSalaryRep")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnBulkUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBulkUpdate.Click
        Try
            If DialogFormUserPermission("menuBulkUpdate") = True Then
                ' Opens the bulk update dialog once permission is granted.
                myStartupForm.frmShowDialog("frmBulkUpdate")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnBackupDb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBackupDatabase.Click
        Try
            If DialogFormUserPermission("menuBackupDatabase") = True Then
                ' Backup uses the same permission check but opens through OptionDialog with the
                ' DbBackup key instead of a form name.
                myStartupForm.OptionDialog("DbBackup")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
