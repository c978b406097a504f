Imports System.Windows.Forms
Imports System.Drawing
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.IO
Imports System.text
Partial Public Class TimeMain1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tears down whatever the panel holds, builds the screen chosen by the tag, and then either
    ''' embeds it in pnlMain or shows it as a modal dialog, depending on whether it fits. Every new
    ''' tag needs its own ElseIf branch. A tag with no matching branch, including "frmCBT", leaves
    ''' objForm as the blank Form created below, and that blank form is what gets placed or shown.
    ''' </summary>
    Public Sub frmShowDialog(ByVal strFormTag As String)
        Try
            ' Always disposes index 0. Disposing a child control removes it from its parent's
            ' Controls collection, so Count drops by one each pass. A For Each over the same
            ' collection would be changed while it is being enumerated.
            While pnlMain.Controls.Count > 0
                pnlMain.Controls(0).Dispose()
            End While
            pnlMain.Controls.Clear()
            pnlMain.Refresh()
            ' Starts as a plain Form so objForm is never Nothing when the sizing code below reads
            ' Width and Height.
            Dim objForm As New Form
            If strFormTag = "frmDevAdmin" Then
                objForm = New frmDevAdmin(strDbtype)
            ElseIf strFormTag = "frmBackupUtil" Then
                objForm = New frmBackUpFingre(strDbtype)
            ElseIf strFormTag = "frmRestoreUtil" Then
                objForm = New frm_BackupRestorePunch(strDbtype)
            ElseIf strFormTag = "frmPunchDown" Then
                objForm = New frmPunchDownload(strDbtype)
            ElseIf strFormTag = "frmImportTxtPunch" Then
                objForm = New frmImportTxtNew(strDbtype)
            ElseIf strFormTag = "frmRosterAssign" Then
                objForm = New frm_RosterAssign(strDbtype)
            ElseIf strFormTag = "frmShiftScheduled" Then
                ' Each constructor gets strDbtype so the screen works against the same database
                ' kind (for example "SQL" or "ACCESS") that the main form uses. The other
                ' arguments are passed exactly as each screen expects them.
                objForm = New frm_ShiftReschedule("SHIFT_RESCHEDULE", 0, strDbtype)
            ElseIf strFormTag = "frmPTStates" Then
                objForm = New frm_PtApplicablState("PTSTATE", "Professional Tax Applicable States", strDbtype)
            ElseIf strFormTag = "frmSalaryIncrement" Then
                objForm = New frm_SalaryIncrement("INCREMENT", strDbtype)
            ElseIf strFormTag = "frmCalcArrear" Then
                objForm = New frm_ArrearCalculation("ARREAR_CALC", strDbtype)
            ElseIf strFormTag = "frmCalcGratuity" Then
                objForm = New frm_GratuityCalculation("GRATUITY", strDbtype)
            ElseIf strFormTag = "frmDaily" Then
                objForm = New frm_ReportCaller_Daily("DAILY", "Daily Attendance Report", 0, strDbtype)
            ElseIf strFormTag = "frmMonthly" Then
                objForm = New frm_ReportCallerMonthly("MONTHLY", "Monthly Attendance Report", 6, strDbtype)
            ElseIf strFormTag = "frmSalaryRep" Then
                objForm = New frm_SalaryReportCaller("SALARY", "Monthly Salary Report", 0, strDbtype)
            ElseIf strFormTag = "frmEmpInfo" Then
                objForm = New frm_ReportCaller("EMPMST", "Employee Information Report", 0, strDbtype)
            ElseIf strFormTag = "frmLeaveRep" Then
                objForm = New frmLeaveReportCaller("LEAVE", "Employee Leave Report", 8, strDbtype)
            ElseIf strFormTag = "frmODRep" Then
                objForm = New frm_ReportCaller("ODLEAVE", "Employee On-Duty Report", 9, strDbtype)
            ElseIf strFormTag = "frmShiftRep" Then
                objForm = New frm_ReportCaller("SHIFT", "Employee Scheduler Report", 10, strDbtype)
            ElseIf strFormTag = "frmMasterRep" Then
                objForm = New frm_MasterReportCaller("MASTER", "Master Report", 11, strDbtype)
            ElseIf strFormTag = "frmEsicRep" Then
                objForm = New frm_EsicReportCaller("ESIC", "ESIC Report", 0, strDbtype)
            ElseIf strFormTag = "frmPFRep" Then
                objForm = New frm_ReportCallerPf("PF", "EPF Report", 0, strDbtype)
            ElseIf strFormTag = "frmLoanAdvRep" Then
                objForm = New frm_ReportCallerLoanAdvance("LOAN", "Loan && Advance Report", 28, strDbtype)
            ElseIf strFormTag = "frmPTRep" Then
                objForm = New frm_ReportCallerPT("PT", "PT  Report", 32, strDbtype)
            ElseIf strFormTag = "frmEmpStatus" Then
                objForm = New frm_ReportLeftJoin("EMP_STATUS", "Employee Information Report", 24, strDbtype)
            ElseIf strFormTag = "frmGraphRep" Then
                objForm = New frm_ReportCallerGraph("GraphReport", "Attendance Report With Graph", 23, strDbtype)
            ElseIf strFormTag = "frmMemoRep" Then
                objForm = New frm_ReportCallerMemo("MEMO", "Memo Report", 0, strDbtype)
            ElseIf strFormTag = "frmCustomRep" Then
                ' The custom report caller is shown modally and the method returns here, skipping
                ' the centring and panel-hosting code below.
                objForm = New frm_CustomReport_Caller(strDbtype)
                objForm.ShowDialog()
                Exit Sub
            ElseIf strFormTag = "frmTransferRep" Then
                objForm = New frm_EmpTransferReport("EMPTRANSFER", "Employee Transfer Detail's", 33, strDbtype)

                '==================== User Rights ====================
            ElseIf strFormTag = "frmRole" Then                                      'FOR USER RIGHTS.
                objForm = New frmAssignRoleToUser(strDbtype)
            ElseIf strFormTag = "frmImpEmp" Then
                objForm = New frmImportEmp(strDbtype)
            ElseIf strFormTag = "frmDevEmp" Then                                    'FOR FINGER PRINT.
                objForm = New frmEmpFrmDevice(strDbtype)
            ElseIf strFormTag = "frmAccCtrl" Then                                   'FOR ATTENDANCE DEVICE.
                objForm = New frmAccessCtrl(strDbtype)
            ElseIf strFormTag = "frmBulkUpdate" Then
                objForm = New frm_BulkUpdateEmp("BULKUPDATE", "Bulk Update Employee's Information", strDbtype)
            ElseIf strFormTag = "frmAlwRate" Then
                objForm = New Frm_ApplyRateToAlw(strDbtype, "VDA")
            ElseIf strFormTag = "frmAppConfig" Then                                 'FOR CENTRAL CONFIGURATION.
                objForm = New frmAppSettings(strDbtype)
            ElseIf strFormTag = "frmStandAlon" Then                                 'FOR STAND ALON SCREEN.
                objForm = New frmStandAlon(strDbtype)
            ElseIf strFormTag = "frmEmpTransfer" Then                                 'FOR EMP TRANSFER SCREEN.
                objForm = New Frm_EmpTransfer("", 0, strDbtype)
            ElseIf strFormTag = "frmImpSal" Then
                objForm = New frmImportSalaryEmp(strDbtype)
            ElseIf strFormTag = "frmImpLeave" Then
                objForm = New frmImportEmpLeaveEntry(strDbtype)
            ElseIf strFormTag = "frmDbConfig" Then
                ' Unlike the other screens, this one takes True instead of strDbtype.
                objForm = New frmDdConfig(True)
            ElseIf strFormTag = "frmCBT" Then

            ElseIf strFormTag = "frmLicReg" Then
                objForm = New frmRegistration(strDbtype)
                'FOR SOFTWARE REGISTRATION.
            ElseIf strFormTag = "frmAbout" Then
                objForm = New frmAbout()
            ElseIf strFormTag = "frmAnalyzer" Then
                ' Like the custom report caller, the query analyzer always opens modally and
                ' leaves before the placement logic.
                objForm = New frmQueryAnalyzer(strDbtype)
                objForm.ShowDialog()
                Exit Sub
            ElseIf strFormTag = "frmTdsSlab" Then
                objForm = New frm_Tds_slab("TDS_SLAB", " ", strDbtype)
            ElseIf strFormTag = "frmSavInv" Then
                objForm = New frm_SavingAndInvestment("SAVING_INVESTMENT", "Saving and Investments", strDbtype, 0, Nothing, "", "SQL")
            ElseIf strFormTag = "frmPerqMst" Then
                objForm = New frm_Perqusits_Master("PERQUSITIS_MST", "Perquisites Master", strDbtype)
            End If
            Dim intX As Int32 = 0
            Dim intY As Int32 = 0
            ' Computes the offset that centres the form in the panel, or 0 if the form is as wide
            ' as or wider than the panel. The division is floating point, and the result is
            ' converted to Int32 with banker's rounding. For a 1000-pixel panel and an 801-pixel
            ' form, (1000-801)/2 = 99.5, which rounds to 100. IIf evaluates both branches before
            ' choosing one.
            intX = IIf((pnlMain.Width - objForm.Width) / 2 <= 0, 0, (pnlMain.Width - objForm.Width) / 2)
            ' Same rule vertically. For a 600-pixel panel and a 700-pixel form the difference is
            ' negative, so intY becomes 0.
            intY = IIf((pnlMain.Height - objForm.Height) / 2 <= 0, 0, (pnlMain.Height - objForm.Height) / 2)
            ' The form is embedded only when both offsets are strictly positive, meaning it is
            ' smaller than the panel in both directions. For example, an 800x600 panel with a
            ' 900x500 form gives intX = 0, so the form opens as a modal dialog instead.
            If intX > 0 And intY > 0 Then
                objForm.StartPosition = FormStartPosition.Manual
                objForm.Location = New Point(intX, intY)
                ' A Form must have TopLevel set to False before it can be added to another
                ' control's Controls collection. Adding a top-level form raises an exception.
                objForm.TopLevel = False
                pnlMain.Controls.Add(objForm)
                ' An embedded form stays in pnlMain until the next call to frmShowDialog or
                ' another menu handler clears the panel.
                objForm.Show()
            Else
                objForm.StartPosition = FormStartPosition.CenterParent
                ' ShowDialog blocks until the user closes the form. A form closed after ShowDialog
                ' is not disposed automatically, which is why Dispose follows.
                objForm.ShowDialog()
                objForm.Dispose()
            End If
        Catch ex As Exception
            ' Any exception from building or placing the screen goes to the shared error routine,
            ' and the panel is left empty.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a database backup or restore from the menu, then returns the main form to its home
    ''' view.
    ''' </summary>
    Public Sub OptionDialog(ByVal strFormTag As String)
        Try
            ' Clear only detaches the panel's controls. Unlike frmShowDialog, it does not dispose
            ' them.
            pnlMain.Controls.Clear()
            pnlMain.Refresh()
            If strFormTag = "DbBackup" Then
                BackupDatabase()
            ElseIf strFormTag = "DbRestore" Then
                RestoreDatabase()
            End If
            ' Runs after every tag, including unknown ones. It also runs after a backup or restore
            ' that ended early. The Access restore path leaves the application through
            ' Application.Exit before this point matters.
            myStartupForm.MYHome()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the employee-wise punch log in the panel. Nothing happens unless blnEmpWisePunch is
    ''' True.
    ''' </summary>
    Public Sub pnl_Att_Log_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Test = ""
        If blnEmpWisePunch = False Then
            Exit Sub
        End If
        ' The third constructor argument is passed as an empty string here and in the two handlers
        ' below.
        Dim ct As New UserControl_Attendance("PUNCH", "Attendance Log Details", "")
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(ct)
        pnlMain.Refresh()
        ' Sets the help tag to match the screen now on display.
        VideoHelp_Tag("EMP_PUNCH")

    End Sub

    ''' <summary>
    ''' Shows the date-wise punch log, gated by blnDateWisePunch.
    ''' </summary>
    Public Sub DailyattLog(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Test = ""
        If blnDateWisePunch = False Then
            Exit Sub
        End If
        Dim ct1 As New UserControl_Attendance("PUNCH_DAILY", "Date Wise Attendance Log Details ", "")
        ' User ID 1 gets the control unrestricted. Every other user gets the restrictions from
        ' UserAccess for item 23, applied before the control is added to the panel.
        If intGlobalUserID <> 1 Then
            Dim DailyAttLogAccess As New UserAccess(23, intGlobalUserID, strDbtype)
            DailyAttLogAccess.ApplyRestriction(ct1)
        End If
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(ct1)
        pnlMain.Refresh()
        VideoHelp_Tag("DATE_PUNCH")

    End Sub
    ''' <summary>
    ''' Shows the monthly salary calculation screen, gated by blnAttProcess. Its errors are reported
    ''' in a plain MessageBox, not through ShowErrorMessage.
    ''' </summary>
    Public Sub Emp_Salary_Process(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Test = ""
            If blnAttProcess = False Then
                Exit Sub
            End If
            Dim ct1 As New UserControl_Attendance("CALCULATE_SALARY", "Calculate Monthly Salary", "")
            If intGlobalUserID <> 1 Then
                ' Same per-user restriction as the daily log, here for item 29.
                Dim SalaryProcessAccess As New UserAccess(29, intGlobalUserID, strDbtype)
                SalaryProcessAccess.ApplyRestriction(ct1)
            End If
            pnlMain.Controls.Clear()
            pnlMain.Controls.Add(ct1)
            pnlMain.Refresh()
            VideoHelp_Tag("SALARY_PROCESS")

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Closes the whole application, not just the session, and only after the user answers Yes.
    ''' </summary>
    Private Sub Lnk_LogOut_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Lnk_LogOut.LinkClicked
        If MessageBox.Show("Are You Sure To Logout....", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Application.Exit()
        End If

    End Sub

    ''' <summary>
    ''' Backs up the current database into a folder named after today's date (pattern dd-MMM-yyyy)
    ''' inside the folder the user picks. SQL Server databases use a BACKUP DATABASE statement to a
    ''' .bak file. Access databases are compacted into a copy of the .mdb file. Client mode refuses
    ''' the operation.
    ''' </summary>
    Private Sub BackupDatabase()
        Try
            If G_strAppMode.ToUpper = "CLIENT" Then
                MessageBox.Show("Could Not Backup Database When Application Mode is Client.", "Payroll Database Backup", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim objFolder As FolderBrowserDialog = New FolderBrowserDialog()
            Dim result As DialogResult = objFolder.ShowDialog()
            If result = DialogResult.OK Then
                ' strBackupPath is a shared field, not a local variable, so the chosen folder
                ' stays set after this method returns.
                strBackupPath = objFolder.SelectedPath
                If strBackupPath.Length = 0 Then
                    MessageBox.Show("Could not backup Database...!,Please select Path", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            ElseIf result = DialogResult.Cancel Then
                Exit Sub
            End If

            Dim strSQL As String = ""
            Dim strFileName As String
            Dim strDbName As String
            strDbName = strGlobalDbName
            Dim strFolderName As String
            ' Each day gets its own subfolder under the chosen path, so backups taken on different
            ' days do not collide.
            strFolderName = strBackupPath & "\" & Date.Today.ToString("dd-MMM-yyyy")
            If strDbtype = "SQL" Then
                strFileName = strFolderName & "\" & strDbName & ".bak"
                If strBackupPath = String.Empty Then
                    MessageBox.Show("Please Select Folder to Save BackUp....!", "Backup Path not Specified.")
                    Exit Sub
                End If
                df = New MyProgress
                df.show_data("Please Wait ...Processing")
                Me.Cursor = Cursors.WaitCursor

                ' An existing folder for today is deleted with everything in it. A second backup
                ' on the same day therefore replaces the first, along with any other files placed
                ' in that folder.
                If My.Computer.FileSystem.DirectoryExists(strFolderName) Then
                    My.Computer.FileSystem.DeleteDirectory(strFolderName, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
                If My.Computer.FileSystem.DirectoryExists(strFolderName) = False Then
                    My.Computer.FileSystem.CreateDirectory(strFolderName)
                End If
                ' The database name is switched to "master" before the connection check and the
                ' BACKUP statement. The Finally block switches it back if it is still "master"
                ' when the method ends, for example after an exception.
                G_strDatabaseNm = "master"
                If CheckSqlDatabaseConnection() Then
                    ' Inside the bracketed identifier, a "]" in the name is doubled; a database
                    ' named a]b becomes [a]]b]. Inside the quoted literals, single quotes are
                    ' doubled. WITH FORMAT writes a new media set, replacing anything already in
                    ' the target file.
                    strSQL = "BACKUP DATABASE [" & Replace(strDbName, "]", "]]") & "] TO DISK = '" & strFileName.Replace("'", "''") & "' WITH FORMAT,NAME = 'Full Backup of  " & Replace(strDbName, "'", "''") & "'"
                    ExecuteSQL(strSQL, G_ConString)
                    ' Restores the working database name and re-runs the check right after the
                    ' backup, so later code goes back to the application's own database.
                    G_strDatabaseNm = strGlobalDbName
                    CheckSqlDatabaseConnection()
                    Me.Cursor = Cursors.Default
                    df.Dispose()
                    MessageBox.Show("Database Backup Completed Successfully.", "File Saved to Path", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Me.Cursor = Cursors.Default
                    df.Dispose()
                    ' Reached when the check against "master" returns False. No folder cleanup
                    ' happens, so today's folder stays empty.
                    MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            ElseIf strDbtype = "ACCESS" Then
                Try
                    Dim strSourceFileName, strDestinationFileName, strConnstr As String
                    strSourceFileName = G_strDbPath
                    ' Builds the source path from G_strDbPath and the database name. It is used
                    ' only for the existence check below, because the compaction reads from
                    ' G_ConString.
                    strSourceFileName = Path.Combine(strSourceFileName, strGlobalDbName & ".mdb")
                    strDestinationFileName = strFolderName & "\" & strGlobalDbName & ".mdb"

                    '********************** COMMAND FOR CREATE FOLDER IF NOT EXISTS *************************
                    If My.Computer.FileSystem.DirectoryExists(strFolderName) Then
                        My.Computer.FileSystem.DeleteDirectory(strFolderName, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If
                    If My.Computer.FileSystem.DirectoryExists(strFolderName) = False Then
                        My.Computer.FileSystem.CreateDirectory(strFolderName)
                    End If
                    If System.IO.File.Exists(strSourceFileName) = True Then
                        df = New MyProgress
                        df.show_data("Please Wait ...Processing")
                        Me.Cursor = Cursors.WaitCursor
                        ' CompactDatabase reads through the current connection string and writes a
                        ' compacted copy to the destination. Engine Type 5 selects the Jet 4.0
                        ' format, and the destination gets the same database password.
                        Dim objJro As JRO.JetEngine = New JRO.JetEngineClass()
                        strConnstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDestinationFileName & ";Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=" & G_strDbPassword & ";"
                        objJro.CompactDatabase(G_ConString, strConnstr)
                        df.Dispose()
                        MessageBox.Show("Database Backup Completed Successfully.", "File Saved to Path", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Sorry could not connect to Ms-Access. Please try again...!", "File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                    Exit Sub
                End Try
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If df IsNot Nothing Then df.Dispose()
            MessageBox.Show(ex.Message.ToString)
            MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            If df IsNot Nothing Then df.Dispose()
            If G_strDatabaseNm = "master" Then
                G_strDatabaseNm = strGlobalDbName
                CheckSqlDatabaseConnection()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Restores from a folder the user picks. The .bak or .mdb file must sit directly in that
    ''' folder, named after the current database. Backups are written into a dated subfolder, so the
    ''' user has to select that subfolder itself. SQL restores are handed to Restore_SQL_Database.
    ''' Access restores copy the file over the live database and then close the application.
    ''' </summary>
    Private Sub RestoreDatabase()
        Try
            If G_strAppMode.ToUpper = "CLIENT" Then
                MessageBox.Show("Could Not Restore Database When Application Mode is Client.", "Payroll Database Restore", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim objFolder As FolderBrowserDialog = New FolderBrowserDialog()
            Dim result As DialogResult = objFolder.ShowDialog()

            If result = DialogResult.OK Then
                strBackupPath = objFolder.SelectedPath
                If strBackupPath.Length = 0 Then
                    MessageBox.Show("Could not Restore Database...!,Please select Path", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' Uses And, not AndAlso, so both sides are always evaluated. The check only blocks
                ' the restore when the database type matches the missing file's extension.
                If (File.Exists(strBackupPath & "\" & strGlobalDbName & ".bak") = False) And (strDbtype.ToUpper() = "SQL") Then
                    MessageBox.Show("Could not Restore Database...!,(" + strGlobalDbName + ".bak" + ") file not found at selected location", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If (File.Exists(strBackupPath & "\" & strGlobalDbName & ".mdb") = False) And (strDbtype.ToUpper() = "ACCESS") Then
                    MessageBox.Show("Could not Restore Database...!,(" + strGlobalDbName + ".mdb" + ") file not found at selected location", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            ElseIf result = DialogResult.Cancel Then
                Exit Sub
            End If
            If strDbtype.ToUpper() = "SQL" Then
                ' The whole SQL restore, including any confirmation, happens in
                ' Restore_SQL_Database. This method returns right after it.
                Restore_SQL_Database()
                Exit Sub
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                Try
                    Dim msg As DialogResult
                    ' Answering No skips everything below, and the method ends without changes.
                    msg = MessageBox.Show("Do you want to Restore the Database ?", "Do you?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Dim strSourceFile As String = strBackupPath & "\" & strGlobalDbName & ".mdb"
                    Dim strDestinationfile As String = G_strDbPath
                    strDestinationfile = Path.Combine(strDestinationfile, strGlobalDbName & ".mdb")
                    Dim objRes As DialogResult

                    If msg = DialogResult.Yes Then
                        ' A second confirmation, needed because File.Copy below overwrites the
                        ' live database file.
                        If System.IO.File.Exists(strDestinationfile) = True Then
                            objRes = MessageBox.Show("This File is already exist. Do you want to replace the Database?", "Do you?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If objRes = DialogResult.No Then
                                Exit Sub
                            End If
                        End If

                        ' Creates the database folder if it is missing, so the copy has a place to
                        ' land.
                        If My.Computer.FileSystem.DirectoryExists(G_strDbPath) = False Then
                            My.Computer.FileSystem.CreateDirectory(G_strDbPath)
                        End If
                        ' Windows ACLs: Mono has none and raises PlatformNotSupportedException.
                        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                            ' Adds an Allow rule for the well-known World SID (Everyone) to the
                            ' database folder. It uses InheritanceFlags.None and
                            ' PropagationFlags.InheritOnly, and saves the updated ACL back to the
                            ' folder.
                            Dim objSecurity As DirectorySecurity = Directory.GetAccessControl(G_strDbPath)
                            Dim [everyoneSID] As New SecurityIdentifier(WellKnownSidType.WorldSid, Nothing)
                            objSecurity.AddAccessRule(New FileSystemAccessRule([everyoneSID], FileSystemRights.FullControl, _
                            InheritanceFlags.None, PropagationFlags.InheritOnly, _
                            AccessControlType.Allow))
                            Directory.SetAccessControl(G_strDbPath, objSecurity)
                        End If
                        df = New MyProgress
                        df.show_data("Please Wait ...Processing")
                        Me.Cursor = Cursors.WaitCursor
                        ' The True argument allows the copy to replace an existing .mdb file.
                        System.IO.File.Copy(strSourceFile, strDestinationfile, True)
                        df.Dispose()
                        MessageBox.Show("Database Restored Successfully...!", "Restart Application", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The application closes after a successful Access restore, so it has to
                        ' be restarted before it works with the restored file. This is also why
                        ' the cursor is not reset on this path.
                        Application.Exit()
                    End If
                Catch ex As Exception
                    ' A failed copy or ACL change leaves the prompt answered but no restore done.
                    ' The user sees only the exception message.
                    Me.Cursor = Cursors.Default
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Catch ex As Exception
            ' Catches failures from the folder dialog, the file checks and Restore_SQL_Database.
            ' It resets the cursor and disposes MyProgress if one was created.
            Me.Cursor = Cursors.Default
            If df IsNot Nothing Then df.Dispose()
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

End Class
