' Signs a user in against the configured database and, on success, fills the startup form's menu
' and main panels; it also backs up and restores the application database. The database kind comes
' from global flags and is kept in strDbtype, which the login, backup and restore handlers all
' read. For SQL Server, backup and restore switch the global G_strDatabaseNm to master, check the
' connection, run their statements, then switch back and reconnect; each Finally block repeats
' that switch if an exception left the name at master. Other database kinds shell out to the exp
' and imp tools with credentials taken from globals.
Imports BCLWorkforce
Imports talleNex.ModSql
Imports talleNex.ModMain
Imports talleNex.ModGeneral
Imports talleNex.EncDec

Public Class frmLogin
    Private objDataSet As DataSet
    Private objUserDataSet As DataSet
    Private objUser As BCLUser
    ''' <summary>
    ''' Folder picked in the last backup or restore dialog; it is set to empty when the dialog is
    ''' cancelled, and that stops the operation.
    ''' </summary>
    Private strBackupPath As String
    Dim output As String = Nothing
    ''' <summary>
    ''' One of "SQL", "ACCESS" or "ORACLE", set on Load and again on OK; the backup and restore
    ''' handlers branch on it.
    ''' </summary>
    Dim strDbtype As String

    ''' <summary>
    ''' Recomputes strDbtype, then asks BCLUser whether the trimmed user name and the EncryptData
    ''' form of the trimmed password may log in.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If blnSqlServer Then
            strDbtype = "SQL"
        ElseIf blnAccess Then
            strDbtype = "ACCESS"
        Else
            strDbtype = "ORACLE"
        End If

        ' The local objUser hides the field of the same name and is disposed when the Using block
        ' ends.
        Using objUser As New BCLUser(G_ConString, strDbtype)
            ' Only a return value of -1 counts as a successful login; any other value takes the
            ' failure branch.
            If objUser.CanLogIn(txtUserName.Text.Trim(), EncryptData(txtPassword.Text.Trim()), intGlobalUserID, strDbtype) = -1 Then
                strLoginUser_Name = txtUserName.Text.Trim()
                ' The form is closed before the wizard and panels load, which ends its dialog once
                ' this handler returns. The rest of this block uses only globals and myStartupForm,
                ' never this form's controls.
                Me.Close()

                ' The wizard is shown modally, so the menu and home panels are built only after it
                ' closes.
                If blnWizardOn Then
                    Dim objfrmWizard As New frmWizard(strDbtype)
                    objfrmWizard.ShowDialog()
                End If

                ' The new menu replaces whatever pnlMenu held and is docked to fill it after being
                ' added.
                Dim ucMyMenu As New MyMenu(strDbtype)
                myStartupForm.pnlMenu.Controls.Clear()
                myStartupForm.pnlMenu.Controls.Add(ucMyMenu)
                ucMyMenu.Dock = DockStyle.Fill

                ' Payroll is checked first, so it wins when both flags are set; when neither is
                ' set, pnlMain keeps its current content.
                If blnIsPayroll Then
                    Dim ucHomePayroll As New ucHomePayroll
                    myStartupForm.pnlMain.Controls.Clear()
                    myStartupForm.pnlMain.Controls.Add(ucHomePayroll)
                    ucHomePayroll.Dock = DockStyle.Fill
                ElseIf blnIsAttendance Then
                    Dim ucHomeAttendance As New ucHomeAttendance
                    myStartupForm.pnlMain.Controls.Clear()
                    myStartupForm.pnlMain.Controls.Add(ucHomeAttendance)
                    ucHomeAttendance.Dock = DockStyle.Fill
                End If
            Else
                ' The password box is left as typed and focus returns to the user name.
                MessageBox.Show("Invalid User or password!", "Login Fail", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtUserName.Focus()
            End If
        End Using

    End Sub

    ''' <summary>
    ''' The flags are tested in order, so SQL Server wins over Access, and when neither is set the
    ''' type falls back to "ORACLE".
    ''' </summary>
    Private Sub LoginForm1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If blnSqlServer Then
            strDbtype = "SQL"
        ElseIf blnAccess Then
            strDbtype = "ACCESS"
        Else
            strDbtype = "ORACLE"
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens frmDdConfig modally, passing False to its constructor.
    ''' </summary>
    Private Sub lbl_Setting_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim objfrmIpAddres As New frmDdConfig(False)
        Call objfrmIpAddres.ShowDialog()
    End Sub

    ''' <summary>
    ''' Backs up the database into a folder the user chooses.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try

            Dim objFolder As FolderBrowserDialog = New FolderBrowserDialog()

            If objFolder.ShowDialog().Equals(Windows.Forms.DialogResult.OK) Then
                strBackupPath = objFolder.SelectedPath
            Else
                strBackupPath = ""
            End If

            Dim strQuery, strPath, strDBname, strDirectory As String
            strQuery = ""
            strDBname = strGlobalDbName
            ' Example: folder C:\Backups and database Db1 give C:\Backups\<today as
            ' dd-MMM-yyyy>\Db1.bak. The path is built before the empty check, but it is used only
            ' once a folder was chosen.
            strDirectory = strBackupPath + "\" + Date.Today.ToString("dd-MMM-yyyy")
            strPath = strDirectory & "\" & strDBname & ".bak"


            If strBackupPath = String.Empty Then
                MessageBox.Show("Please Select Folder to Save BackUp....!", "Backup Path not Specified.")
            Else
                If strDbtype.Trim().ToUpper = "SQL" Then
                    ' An existing folder for today is deleted with everything in it, so a second
                    ' backup on the same day replaces the first one.
                    If My.Computer.FileSystem.DirectoryExists(strDirectory) Then
                        My.Computer.FileSystem.DeleteDirectory(strDirectory, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If

                    If Not My.Computer.FileSystem.DirectoryExists(strDirectory) Then
                        My.Computer.FileSystem.CreateDirectory(strDirectory)
                    End If

                    ' The check runs against master while the backup executes. The name is set
                    ' back to strGlobalDbName afterwards.
                    G_strDatabaseNm = "master"
                    If CheckSqlDatabaseConnection() Then


                        ' A checkpoint and a shrink run on the application database before the
                        ' backup statement.
                        ExecuteSql("use " & strDBname & "; checkpoint", G_ConString)
                        ExecuteSql("DBCC SHRINKDATABASE (" & strDBname & ")", G_ConString)

                        ' WITH FORMAT overwrites any existing backup media in the target file, and
                        ' apostrophes in the path are doubled so the T-SQL literal stays intact.
                        strQuery = "BACKUP DATABASE " & strDBname & " TO DISK = '" + strPath.Replace("'", "''") + "' WITH FORMAT,NAME = 'Full Backup of  " & strDBname & "'"
                        Call ExecuteSQL(strQuery, G_ConString)

                        ' The global name is switched back before reconnecting, so later queries
                        ' use the application database again.
                        G_strDatabaseNm = strGlobalDbName

                        CheckSqlDatabaseConnection()

                        MessageBox.Show("Database Backup Completed Successfully.", "File Saved to Path", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    ' Wait is True, so control returns when exp finishes. The file= argument
                    ' receives a dump file inside the chosen folder.
                    Shell("exp " & G_strDbUserNm.Trim() & "/" & G_strDbPassword & "@" & G_strServerNm & " buffer=4096 grants=Y file=""" & strBackupPath & "\" & strDBname & ".dmp""", AppWinStyle.NormalFocus, True)
                    ' The exp dump goes straight into the chosen folder, not into a dated
                    ' subfolder.
                    MessageBox.Show("Database Backup Completed Successfully.", "File Saved to Path", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            ' Any exception is shown as a message box; the Finally block still runs after it.
            MessageBox.Show(ex.Message.ToString)

        Finally
            ' Puts the global name back and reconnects when an exception left it at master.
            If G_strDatabaseNm = "master" Then
                G_strDatabaseNm = strGlobalDbName
                CheckSqlDatabaseConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Restores the database from a file in a folder the user chooses.
    ''' </summary>
    Private Sub lklRestore_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        Try


            Dim objFolder As FolderBrowserDialog = New FolderBrowserDialog()

            If objFolder.ShowDialog().Equals(Windows.Forms.DialogResult.OK) Then
                strBackupPath = objFolder.SelectedPath
            Else
                strBackupPath = ""
            End If

            If strBackupPath = String.Empty Then
                MessageBox.Show("Please Select Folder to Restore BackUp....!", "Backup Path not Specified.")
                ' Exit Sub still runs the Finally block, but G_strDatabaseNm has not yet been
                ' changed at this point.
                Exit Sub
            End If

            If strDbtype.ToUpper = "SQL" Then
                ' The file must sit directly in the chosen folder and be named after the database,
                ' so after a SQL Server backup the user has to pick the dated subfolder.
                Dim strSource As String = strBackupPath & "\" & strGlobalDbName & ".bak"
                G_strDatabaseNm = "master"

                If CheckSqlDatabaseConnection() Then
                    Dim qstr_r As String = ""
                    ' The user is asked to confirm only after the connection to master succeeds.
                    Dim Result As DialogResult = MessageBox.Show("Do you want replace dataBase..!", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Result = DialogResult.Yes Then
                        Dim objdstcount As New DataSet
                        ' Any existing Kill_ConDb is dropped and created again, so its body always
                        ' names the current database.
                        Dim strquery As String = "SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[Kill_ConDb]') AND type in (N'P', N'PC')"
                        objdstcount = GetdataSet(strquery, G_ConString, "SQL")
                        ' The procedure is dropped when the query returned rows.
                        If objdstcount.Tables(0).Rows.Count > 0 Then
                            ExecuteSql("drop procedure dbo.Kill_ConDb", G_ConString)
                        End If
                            ' The procedure builds a batch of kill statements for every other
                            ' session on the database, forces single-user mode, restores from
                            ' @FilePath WITH REPLACE, then returns the database to multi-user
                            ' mode.
                            qstr_r = "Create procedure Kill_ConDb (@FilePath" & vbTab & "varchar(800)) as declare @execSql varchar(1000), @databaseName varchar(100) set @databaseName = '" & strGlobalDbName & "' set @execSql = '' select  @execSql = @execSql + 'kill ' + convert(char(10), spid) + ' ' " + _
                    "from    master.dbo.sysprocesses where   db_name(dbid) = @databaseName " + _
                    " and  DBID <> 0 and spid <> @@spid exec(@execSql)" + _
                    " alter database " + strGlobalDbName + " set single_user with rollback immediate;restore database " + strGlobalDbName + " FROM DISK = @FilePath with replace;alter database " + strGlobalDbName + " set multi_user with rollback immediate;"
                            ExecuteSql(qstr_r, G_ConString)

                        qstr_r = "restore database " + strGlobalDbName + " FROM DISK = '" + strSource + "'with replace"

                        Using objDev As New BCLDevice(G_ConString, 0, "SQL")
                            Dim s01 As String = "exec Kill_ConDb '" & strSource.Replace("'", "''") & "' "
                            ' The exec statement, with apostrophes in the file path doubled, is
                            ' handed to BCLDevice.DeleteBackup for the "SQL" database type.
                            objDev.DeleteBackup(s01, "SQL")
                        End Using

                        ' Reconnects to the restored database before reporting success.
                        G_strDatabaseNm = strGlobalDbName
                        CheckSqlDatabaseConnection()
                        MessageBox.Show("DataBase Restored Successfully...!", "Done", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Could not Restore Database...!", "Canceled by User")
                    End If
                Else
                    MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' If the Oracle connection check fails, nothing is shown to the user.
                If CheckOracleConnection() Then
                    Dim Result As DialogResult = MessageBox.Show("Do you want replace dataBase..!", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Result = DialogResult.Yes Then
                        ' This runs only after the user confirms. Wait is False, and no message
                        ' follows. The file= argument names the dump file the backup writes in the
                        ' chosen folder.
                        Shell("imp " & G_strDbUserNm.Trim() & "/" & G_strDbPassword & "@" & G_strServerNm & " buffer=4096 grants=Y file=""" & strBackupPath & "\" & strGlobalDbName & ".dmp""", AppWinStyle.NormalFocus, False)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Exceptions are shown as a message; the Finally block then resets the global name if
            ' it is still master.
            MessageBox.Show(ex.Message.ToString)
        Finally
            If G_strDatabaseNm = "master" Then
                G_strDatabaseNm = strGlobalDbName
                CheckSqlDatabaseConnection()
            End If
        End Try
    End Sub

    Private Sub chk_Utility_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub SurroundingSub()

        ' Each call creates a new balloon ToolTip that always shows and attaches fixed text to
        ' Label1.
        Dim tip As New ToolTip()
        tip.IsBalloon = True
        tip.ShowAlways = True
        tip.SetToolTip(Me.Label1, "This is a dynamic tooltip")

    End Sub

    ''' <summary>
    ''' This handler runs on both hover and click; because toolTip is Static, every call reapplies
    ''' the same settings and text to that one shared instance.
    ''' </summary>
    Private Sub Label1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.MouseHover, Label1.Click
        Try
            Static toolTip As New ToolTip()
            ' All times are in milliseconds: 1000 before showing, 5000 visible, 500 between
            ' reshows. One ToolTip is created on the first hover or click and reused.
            toolTip.AutoPopDelay = 5000
            toolTip.InitialDelay = 1000
            toolTip.ReshowDelay = 500
            toolTip.ShowAlways = True
            toolTip.IsBalloon = True
            toolTip.SetToolTip(Me.Label1, "Default User=Admin  &  Password=calvitra")

        Catch ex As Exception
            ' Errors from setting up the tooltip go to ShowErrorMessage rather than a message box.
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
