' Copies data from a source database into the application's SQL Server database. The user picks a
' source type, enters connection details and tests them. Each test routine builds the shared
' G_ConMigrate connection string and enables the apply button when its connection opens. Applying
' checks the target's release number through LoadMaxID, can write a dated .bak backup, empties
' target tables whose names also exist in the source, then hands the copy to
' BCLCommonMaster.sub_ImportAccessToSql. A fix-up script follows on success; on failure the backup
' is restored if one was taken, and the application exits either way.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices
''' <summary>
''' Form-level fields carry the chosen database type and backup folder between separate button
''' clicks, so the test, backup and restore routines share state instead of passing it.
''' </summary>
Public Class frmDdConfigMigrate
    Dim objDataSet As DataSet
    Dim testConnection As SqlConnection
    Dim fsInput As FileStream
    Dim fsOutput As FileStream
    Dim strTestConStr As String
    Dim strFileToEncrypt As String
    Dim strFileToDecrypt As String
    Dim strOutputEncrypt As String
    Dim strOutputDecrypt As String
    Dim strDestinationDecrypt As String
    Dim strServerInfo As String
    Dim strSplitData() As String
    ''' <summary>
    ''' Progress dialog; btnApply_Click replaces it before each migration and several exit paths
    ''' dispose it.
    ''' </summary>
    Dim df As MyProgress = New MyProgress
    Dim blnDirectCall As Boolean
    Dim L_strServerNm As String
    Dim L_strDbUserNm As String
    Dim L_strDbPassword As String
    Dim L_Strcon As String
    ''' <summary>
    ''' Set to "ACCESS" or "SQL" by the connection tests and passed to BCLCommonMaster in LoadMaxID;
    ''' OracleConTest leaves it unchanged.
    ''' </summary>
    Dim strDBType As String
    ''' <summary>
    ''' Comes from the constructor; the Load check and the backup step act only when it equals
    ''' "SQL".
    ''' </summary>
    Dim strDatabaseType As String
    Dim strBackupPath As String
    ''' <summary>
    ''' Dated backup folder written by Backup_Database and read by Restore_SQL_Database, so a
    ''' restore finds its file only after a backup in the same session.
    ''' </summary>
    Dim StrFullBackupPath As String
    Dim strBackupFolder As String
    Dim strTagType As String

    ''' <summary>
    ''' Expects a folder, not a file: the fixed name ontime_att.mdb is appended to the folder typed
    ''' or browsed into txt_AccessDbPath.
    ''' </summary>
    Private Sub AccessConTest()
        Try
            L_strDbUserNm = "admin"
            G_strDbPath = txt_AccessDbPath.Text.Trim
            L_strDbPassword = "admin"
            ' An empty path skips the existence check; btnTest_Click already refuses an empty path
            ' before calling here.
            If txt_AccessDbPath.Text.Trim = String.Empty Then

            Else
                If File.Exists(G_strDbPath & "\ontime_att.mdb") = False Then
                    MessageBox.Show("Database not found", "Required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If
            ' Builds a Jet 4.0 OleDb string (Engine Type=5 plus database password) and stores it
            ' in G_ConMigrate, where the clean and import steps pick it up later.
            G_ConMigrate = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + txt_AccessDbPath.Text.Trim + "\ontime_att.mdb;Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=" + L_strDbPassword + ";"
            Using connection As New System.Data.OleDb.OleDbConnection(G_ConMigrate)
                Try
                    ' Set before Open, so a failed open still leaves strDBType as "ACCESS".
                    strDBType = "ACCESS"
                    connection.Open()
                    MessageBox.Show("Successfully Connected", "verified", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnApply.Enabled = True
                Catch ex As System.Data.OleDb.OleDbException
                    MessageBox.Show("Sorry...! Could not connect to Database path", "Try Again", MessageBoxButtons.OK)
                    btnApply.Enabled = False
                Finally
                End Try
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Chooses one of four connection strings from two switches, named instance or not and Windows
    ''' or SQL authentication. Example: server SRV1, instance INST, Windows auth gives
    ''' "server=SRV1\INST;Trusted_Connection=true;Initial Catalog=&lt;db&gt;;".
    ''' </summary>
    Private Sub SqlConTest()
        Try
            If rdoDbSql.Checked = True Then
                G_strDbServer = "SQL"
            End If
            If rdoAuthSql.Checked = True Then
                G_strAuthMode = "SQLSERVER"
            Else
                G_strAuthMode = "WINDOWS"
            End If
            ' "NO" clears the instance; any other choice takes the text box, which may itself be
            ' empty and then falls into the no-instance branch below.
            If cboInstance.Text = "NO" Then
                G_strInstanceNm = ""
            Else
                G_strInstanceNm = txtInstanceNm.Text.Trim
            End If
            L_strServerNm = txtServerNm.Text.Trim
            L_strDbUserNm = txtUserNm.Text.Trim
            L_strDbPassword = txtPassword.Text.Trim
            G_strDatabaseNm = txt_DbName.Text.Trim
            ' G_strDbServer is set to "SQL" only when rdoDbSql is checked; otherwise G_ConMigrate
            ' keeps whatever value it held before.
            If UCase(G_strDbServer) = "SQL" Then
                If G_strInstanceNm <> "" AndAlso G_strInstanceNm.ToUpper <> "NO" Then
                    If G_strAuthMode.ToUpper = "WINDOWS" Then
                        G_ConMigrate = "server=" & L_strServerNm.ToString & "\" & G_strInstanceNm.ToString & ";Trusted_Connection=true;Initial Catalog=" & G_strDatabaseNm & ";"
                    Else
                        G_ConMigrate = "server=" & L_strServerNm & "\" & G_strInstanceNm.ToString.ToString & ";Initial Catalog=" & G_strDatabaseNm & ";User ID=" & L_strDbUserNm & ";Password=" & L_strDbPassword & ";Integrated Security=false;"
                    End If
                Else
                    If G_strAuthMode.ToUpper = "WINDOWS" Then
                        G_ConMigrate = "server=" & L_strServerNm & ";Trusted_Connection=true;Initial Catalog=" & G_strDatabaseNm & ";"
                    Else
                        G_ConMigrate = "server=" & L_strServerNm & ";Initial Catalog=" & G_strDatabaseNm & ";User ID=" & L_strDbUserNm & ";Password=" & L_strDbPassword & ";Integrated Security=false;"
                    End If
                End If
            End If
            testConnection = New SqlConnection(G_ConMigrate)
            ' A newly constructed SqlConnection starts Closed, so this takes the open-and-close
            ' path; a failed Open throws into the Catch rather than reaching the Else.
            If testConnection.State = ConnectionState.Closed Then
                strDBType = "SQL"
                testConnection.Open()
                ' Closed straight away: the open only proves that the server is reachable and the
                ' credentials are accepted.
                testConnection.Close()
                MessageBox.Show("Successfully Connected", "Verified", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnApply.Enabled = True
            Else
                MessageBox.Show("Sorry...! Could not connect to server", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnApply.Enabled = False
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Asks BCLCommonMaster, opened on the migration connection with tag "MaxRelease", for the
    ''' highest master ID. If the call throws, the error is shown and the Integer default of 0 is
    ''' returned, which btnApply_Click treats as below its threshold.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Dim lngMaxID As Integer
        strTagType = "MaxRelease"
        Using oBj As New BCLWorkforce.BCLCommonMaster(G_ConMigrate, strTagType, strDBType, 1)
            Try
                lngMaxID = oBj.GetMaxMasterID(strDBType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
        Return lngMaxID
    End Function
    ''' <summary>
    ''' Builds an Oracle TCP descriptor from host, port and service name with the user fixed to
    ''' "system"; the port and service name go into shared globals, and strDBType is not updated
    ''' here.
    ''' </summary>
    Private Sub OracleConTest()
        Try
            L_strServerNm = txt_OraHostName.Text.Trim
            strOracle_Port = txt_OraPortNumber.Text.Trim
            L_strDbUserNm = "system"
            L_strDbPassword = txt_OraPassword.Text.Trim
            G_strInstanceNm = txt_OraServiceName.Text.Trim
            G_ConMigrate = "Data Source=(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" + L_strServerNm + ")(PORT=" + strOracle_Port + ")))(CONNECT_DATA=(SERVER=DEDICATED)(SERVICE_NAME=" + G_strInstanceNm + ")));User Id=" + L_strDbUserNm + ";Password=" + L_strDbPassword + ";"
            Using connection As New Oracle.DataAccess.Client.OracleConnection(G_ConMigrate)
                Try
                    connection.Open()
                    MessageBox.Show("Successfully Connected", "verified", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnApply.Enabled = True
                Catch ex As Exception
                    MessageBox.Show("Sorry...! Could not connect to server", "Try Again", MessageBoxButtons.OK)
                    btnApply.Enabled = False
                Finally
                End Try
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Index 0 (Access) requires a path. Index 1 (SQL Server) requires a server name and, under SQL
    ''' authentication, a user name and password, moving focus to the first missing field. Any other
    ''' index goes to the Oracle test without field checks.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Try
            If ddl_DatabaseType.SelectedIndex = 0 Then
                If txt_AccessDbPath.Text.Trim = String.Empty Then
                    MessageBox.Show("Please Enter Database Path", "Required...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                AccessConTest()
            ElseIf ddl_DatabaseType.SelectedIndex = 1 Then
                If txtServerNm.Text.Trim = String.Empty Then
                    MessageBox.Show("Please Enter Server Name or Computer Name or IP Address", "Required...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtServerNm.Focus()
                    Exit Sub
                End If
                If rdoAuthSql.Checked = True And txtUserNm.Text.Trim = String.Empty Then
                    MessageBox.Show("Please Enter User Name", "Required...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtUserNm.Focus()
                    Exit Sub
                End If
                If rdoAuthSql.Checked = True And txtPassword.Text.Trim = String.Empty Then
                    MessageBox.Show("Please Enter Password", "Required...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtPassword.Focus()
                    Exit Sub
                End If
                SqlConTest()
            Else
                OracleConTest()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If MessageBox.Show("Are You Sure To Close....", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Me.Close()
            Me.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Warns and calls Close when the constructor's type is not "SQL"; the setup below still runs
    ''' in this handler.
    ''' </summary>
    Private Sub frmDdConfigMigrate_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            If (strDatabaseType <> "SQL") Then
                MessageBox.Show("Please configure Payroll with SQL Server for migration Access to SQL", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
            End If
            ' Only two entries are added, so index 0 is Access and index 1 is SQL Server. Moving
            ' from -1 to 0 raises SelectedIndexChanged, which leaves only the Access tab showing.
            ddl_DatabaseType.Items.Clear()
            ddl_DatabaseType.Items.Add("MS-ACCESS")
            ddl_DatabaseType.Items.Add("SQL SERVER")
            ' Stays disabled until a connection test succeeds.
            btnApply.Enabled = False
            ddl_DatabaseType.SelectedIndex = 0
            rdoDbSql.Checked = True
            rdoAuthSql.Checked = True
            cboInstance.Text = "NO"
            txtInstanceNm.Text = ""
            txtInstanceNm.Enabled = False
            txtServerNm.Text = String.Empty
            txtUserNm.Text = String.Empty
            txtPassword.Text = String.Empty
            ' Paint draws the border, and Resize forces a full repaint so the border follows the
            ' new size.
            AddHandler Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only after reaching the end of the Try. Early exits (client mode, cancelled
    ''' dialog, empty path, failed connection) and exceptions return the Boolean default False,
    ''' which makes btnApply_Click abort.
    ''' </summary>
    Public Function Backup_Database() As Boolean
        Try
            If (G_strAppMode.ToUpper = "CLIENT") Then
                MessageBox.Show("Please connect application mode in Server mode", "Payroll Database Backup", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function
            End If
            Dim dlgResult As DialogResult
            Dim dlgFolder As New FolderBrowserDialog
            dlgResult = dlgFolder.ShowDialog()
            ' A result other than OK or Cancel falls through and uses whatever strBackupPath
            ' already held.
            If dlgResult = Windows.Forms.DialogResult.OK Then
                strBackupPath = dlgFolder.SelectedPath
                If strBackupPath.Length = 0 Then
                    MessageBox.Show("Could not backup Database...!,Please select Path", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            ElseIf dlgResult = Windows.Forms.DialogResult.Cancel Then
                Exit Function
            End If
            Dim strFullPath As String
            Dim strDeleteCommand As String = ""
            Dim strDatabaseName As String
            strDatabaseName = strGlobalDbName
            ' The subfolder is named from today's date as dd-MMM-yyyy, giving paths like <chosen
            ' folder>\<day-month-year>\<database>.bak. The existing folder is deleted first, so a
            ' second backup on the same day replaces the first.
            strBackupFolder = Date.Today.ToString("dd-MMM-yyyy")
            StrFullBackupPath = strBackupPath & "\" & strBackupFolder
            ' Only a SQL Server target is backed up; any other type skips this block and still
            ' returns True.
            If strDatabaseType = "SQL" Then
                strFullPath = StrFullBackupPath & "\" & strDatabaseName & ".bak"
                If strBackupPath = String.Empty Then
                    MessageBox.Show("Please Select Folder to Save BackUp....!", "Backup Path not Specified.")
                    Exit Function
                End If
                Me.Cursor = Cursors.Hand
                If My.Computer.FileSystem.DirectoryExists(StrFullBackupPath) = True Then
                    My.Computer.FileSystem.DeleteDirectory(StrFullBackupPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
                If My.Computer.FileSystem.DirectoryExists(StrFullBackupPath) = False Then
                    My.Computer.FileSystem.CreateDirectory(StrFullBackupPath)
                End If
                ' Switches the global database name to master so the backup connection is not
                ' attached to the database being backed up; after the backup it is set to a fixed
                ' name and the connection is checked again.
                G_strDatabaseNm = "master"
                If CheckSqlDatabaseConnection() = True Then
                    ' Uses the application's global server settings, not the migration text boxes,
                    ' and always joins server and instance with a backslash.
                    If G_strAuthMode.ToUpper = "WINDOWS" Then
                        L_Strcon = "server=" & G_strServerNm.ToString & "\" & G_strInstanceNm.ToString & ";Trusted_Connection=true;Initial Catalog=" & G_strDatabaseNm & ";"
                    Else
                        L_Strcon = "server=" & G_strServerNm & "\" & G_strInstanceNm.ToString.ToString & ";Initial Catalog=" & G_strDatabaseNm & ";User ID=" & G_strDbUserNm & ";Password=" & G_strDbPassword & ";Integrated Security=false;"
                    End If
                    ' Escapes the name as a bracketed identifier by doubling "]" and escapes
                    ' literals by doubling "'", so a path containing a'b becomes 'a''b'. WITH
                    ' FORMAT overwrites any existing media in the file.
                    strDeleteCommand = "BACKUP DATABASE [" & Replace(strDatabaseName, "]", "]]") & "] TO DISK = '" & Replace(strFullPath, "'", "''") & "' WITH FORMAT," & "NAME = 'Full Backup of  " & Replace(strDatabaseName, "'", "''") & "'"
                    ExecuteSQL(strDeleteCommand, L_Strcon)
                    G_strDatabaseNm = "talleNex"
                    CheckSqlDatabaseConnection()
                    Me.Cursor = Cursors.Default
                Else
                    Me.Cursor = Cursors.Default
                    MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End If
            ' Assigning to the function name sets the return value before leaving.
            Backup_Database = True
            Exit Function
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message.ToString)
            MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' Runs the migration: release check, two confirmations, optional backup, clean, import, then
    ''' either the fix-up script or a restore. Every path that reaches the import ends with
    ''' Application.Exit.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Dim lngMaxID As Integer
        Dim blnBackup As Boolean
        Try
            lngMaxID = LoadMaxID()
            ' Release IDs below 13, including the 0 returned when LoadMaxID fails, stop the
            ' process before anything is changed.
            If lngMaxID < 13 Then
                MessageBox.Show("Please upgrate your Payroll Application to Migrate in ONtimePayroll", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If MessageBox.Show("Pls Note --> After migration existing SQL data will be replaced, Are you sure to proceed", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' A False from Backup_Database aborts the migration. blnBackup records that a
                ' backup exists so a failed import can restore it.
                If MessageBox.Show("Do you wish to take data backup", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Backup_Database() = False Then Exit Sub
                    blnBackup = True
                End If
                df = New MyProgress
                df.show_data("Please Wait ...Processing")

                ' VB treats Nothing and an empty string as equal, so an empty path sends the clean
                ' step down its SQL Server schema branch, and a non-empty one down the OleDb
                ' branch. A False return exits, and Finally disposes the progress dialog.
                If Sub_CleanDefaultDataOfSqlServer(txt_AccessDbPath.Text.Trim) = False Then Exit Sub
                If Sub_StartProcess(txt_AccessDbPath.Text.Trim, G_ConMigrate) = False Then
                    If blnBackup = True Then
                        ' Restores from the backup written just above, then exits so the
                        ' application restarts against the restored data.
                        Restore_SQL_Database()
                        df.Dispose()
                        MessageBox.Show("DataBase restored again due to migration failure...!", "Restart Application", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Application.Exit()
                    Else
                        df.Dispose()
                        MessageBox.Show("DataBase migration failed...!", "Restart Application", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Application.Exit()
                    End If
                Else
                    ' Runs only after a successful import, against the application's own
                    ' connection G_ConString.
                    sub_update(G_ConString)
                    df.Dispose()
                    MessageBox.Show("Data migrated successfully", "Migrated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Application.Exit()
                End If
            End If
            Exit Sub
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            df.Dispose()
            MessageBox.Show(ex.Message.ToString)
            MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            df.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the import through a BCLCommonMaster opened on the target G_ConString with type "SQL".
    ''' The G_ConMigrate parameter hides the global of the same name here; the caller passes the
    ''' global itself. An exception is shown and the function returns its default False.
    ''' </summary>
    Private Function Sub_StartProcess(ByVal Filename As String, ByVal G_ConMigrate As String) As Boolean
        Try
            Dim Myconnection As New SqlConnection
            Dim objBCLMaster As BCLWorkforce.BCLCommonMaster
            Dim s_FileName As String
            ' The path passed on is read from the text box again rather than taken from Filename.
            s_FileName = txt_AccessDbPath.Text.Trim
            objBCLMaster = New BCLWorkforce.BCLCommonMaster(G_ConString, "", "SQL", 1)
            If (objBCLMaster.sub_ImportAccessToSql(s_FileName, G_ConMigrate)) = False Then Return False
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Looks for the fixed file name ONtime_Att.bak inside the dated backup folder, while
    ''' Backup_Database names its file after strGlobalDbName. The file is found only when those two
    ''' names match.
    ''' </summary>
    Private Sub Restore_SQL_Database()
        Try
            Dim strFullPath As String
            strFullPath = StrFullBackupPath & "\" & "ONtime_Att.bak"
            G_strDatabaseNm = "master"
            If (System.IO.File.Exists(StrFullBackupPath & "\" & "ONtime_Att.bak") = False) Then
                MessageBox.Show("No database backup found for restore", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If CheckSqlDatabaseConnection() = True Then

                Me.Cursor = Cursors.Hand
                Dim ds As New DataSet
                Dim Sql As String
                ' Checks whether the Kill_ConDb procedure exists; a row count of zero (Count - 1 <
                ' 0) means it is created first.
                Sql = "SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[Kill_ConDb]') AND type in (N'P', N'PC')"
                ds = GetdataSet(Sql, G_ConString, "SQL")
                If ds.Tables(0).Rows.Count - 1 < 0 Then
                    ' The procedure kills the other sessions on the database, switches it to
                    ' single-user with rollback immediate, restores WITH REPLACE from @FilePath,
                    ' and returns it to multi-user. Other connections would otherwise block the
                    ' restore.
                    Sql = "Create procedure Kill_ConDb (@FilePath" & vbTab & "varchar(800)) as declare @execSql varchar(1000), @databaseName varchar(100) set @databaseName = 'ONtime_Att' set @execSql = '' select  @execSql = @execSql + 'kill ' + convert(char(10), spid) + ' ' from    master.dbo.sysprocesses where   db_name(dbid) = @databaseName  and  DBID <> 0 and spid <> @@spid exec(@execSql) alter database ONtime_Att set single_user with rollback immediate;" &
                   "restore database ONtime_Att FROM DISK = @FilePath with replace;alter database ONtime_Att set multi_user with rollback immediate;"
                    ExecuteSQL(Sql, G_ConString)
                End If
                Using objCommon As New BCLWorkforce.BCLDevice(G_ConString, 0, "SQL")
                    ' The backup path is quote-escaped and the exec text is run through
                    ' BCLDevice.DeleteBackup.
                    Dim strCmd As String = "exec Kill_ConDb '" & Replace(strFullPath, "'", "''") & "' "
                    objCommon.DeleteBackup(strCmd, "SQL")
                End Using
                G_strDatabaseNm = "ONtime_Att"
                Me.Cursor = Cursors.Default
                ' After the restore call, the dated backup folder and its contents are deleted.
                If IO.Directory.Exists(StrFullBackupPath) Then
                    IO.Directory.Delete(StrFullBackupPath, True)
                End If
            Else
                MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            df.Dispose()
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' One batch on G_ConString. It moves the allowance named 'Advance' to ID 1004 in both
    ''' allowance tables. It deletes formula rows for 'Percent' allowances that carry employee
    ''' amounts, then changes those allowances to 'Amount'. The delete must come before that update:
    ''' its join filters on calculation_style='Percent', which would match nothing once the style
    ''' had changed.
    ''' </summary>
    Public Function sub_update(ByVal S_string As String)
        Try
            Using S_Conn As New SqlConnection(G_ConString)
            S_Conn.Open()
            Dim S_Comm As New SqlCommand("update  emp_allowance_master  set alw_id=1004 where alw_name='Advance';update  emp_allowance_tra  set alw_id=1004 where alw_name='Advance';delete m from  emp_allowance_tra a inner join allowance_master b on a.alw_id=b.id inner join mstformula_tra m on a.alw_id=m.master_id and isnull(a.alw_amount,0)>0 and b.calculation_style='Percent';update allowance_master set calculation_style='Amount' from  emp_allowance_tra a inner join allowance_master b on a.alw_id=b.id and isnull(a.alw_amount,0)>0 and b.calculation_style='Percent'", S_Conn)
            S_Comm.ExecuteNonQuery()
            S_Conn.Close()
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Empties target tables whose names also appear in the source, inside one transaction with all
    ''' constraints disabled so delete order does not matter. Any failure rolls back the whole
    ''' transaction and returns False.
    ''' </summary>
    Public Function Sub_CleanDefaultDataOfSqlServer(Optional ByVal s_FileName As String = Nothing) As Boolean
        Dim cmd As New SqlCommand
        Dim s_Sqlconnection As New SqlClient.SqlConnection(G_ConString)
        Dim con As OleDb.OleDbConnection
        Dim strTableName As String = String.Empty
        Dim strStringTableName As String
        Dim i As Integer
        Dim j As Integer
        Dim dr As DataTable
        Dim SQLTran As SqlTransaction
        Dim blnFlag As Boolean = False
        Try
            ' Target table list, read through G_ConString.
            Dim dt_SqlConn As DataTable = sub_gettableschema(s_Sqlconnection)
            ' Without a file name the source table list comes from G_ConMigrate as a SQL Server
            ' connection; with one, G_ConMigrate is opened as an OleDb connection and its Tables
            ' schema is read.
            If s_FileName = Nothing Then
                Dim Myconnection As SqlConnection
                Myconnection = New SqlConnection(G_ConMigrate)
                dr = sub_gettableschema(Myconnection)
            Else
                Dim connectionstring As String = G_ConMigrate
                con = New OleDb.OleDbConnection(connectionstring)
                con.Open()
                dr = (con.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, Nothing}))
                con.Close()
            End If
            s_Sqlconnection.Open()
            SQLTran = s_Sqlconnection.BeginTransaction()
            cmd.Connection = s_Sqlconnection
            cmd.Transaction = SQLTran
            ' sp_msforeachtable runs the statement once per user table, replacing ? with each
            ' table name.
            cmd.CommandText = "EXEC sp_msforeachtable 'ALTER TABLE ? NOCHECK CONSTRAINT all'"
            cmd.ExecuteNonQuery()
            For i = 0 To dr.Rows.Count - 1
                If s_FileName = Nothing Then
                    ' Source rows come from sub_gettableschema in this branch; in the OleDb branch
                    ' only rows whose TABLE_TYPE is "TABLE" supply a name.
                    strTableName = dr.Rows(i).Item("TABLENAME").ToString
                ElseIf dr.Rows(i).Item("TABLE_TYPE").ToString = "TABLE" Then
                    strTableName = dr.Rows(i).Item("TABLE_NAME").ToString
                End If
                For j = 0 To dt_SqlConn.Rows.Count - 1
                    ' DataTable column lookup falls back to a case-insensitive match, so
                    ' "TABLENAME" finds the TableName alias from sub_gettableschema.
                    strStringTableName = dt_SqlConn.Rows(j).Item("TABLENAME").ToString
                    If strTableName = strStringTableName Then
                        ' These tables keep their rows. Continue For moves to the next target row,
                        ' so an excluded name is never deleted.
                        If strTableName.ToUpper = "TMPIMPORT" Or strTableName.ToUpper = "ALLOWANCE_MASTER" Or strTableName.ToUpper = "COMPANY_RULES" Or strTableName.ToUpper = "RELEASE_INFO" Or strTableName.ToUpper = "tmpTxtImport".ToUpper Or strTableName.ToUpper.Contains("EMP_SELECTED_RANDOM") Then Continue For
                        Try
                            cmd.CommandText = ("DELETE FROM [" & Replace(strTableName, "]", "]]") & "] ")
                            cmd.ExecuteNonQuery()
                            ' Leaves the inner loop once the matching target table has been
                            ' emptied.
                            Exit For
                        Catch ex As Exception
                            ' A failed delete rolls back every delete done so far and jumps to
                            ' ErrPart, returning False.
                            SQLTran.Rollback()
                            s_Sqlconnection.Close()
                            ShowErrorMessage(ex)
                            GoTo ErrPart
                        Finally
                        End Try
                    End If
                Next
            Next
            ' CHECK CONSTRAINT without WITH CHECK re-enables constraints without validating rows
            ' already present.
            cmd.CommandText = "EXEC sp_msforeachtable 'ALTER TABLE ? CHECK CONSTRAINT all'"
            cmd.ExecuteNonQuery()
            SQLTran.Commit()
            s_Sqlconnection.Close()
            blnFlag = True

        Catch ex As Exception
            ' SQLTran is still Nothing if the failure came before BeginTransaction, such as while
            ' reading the schemas.
            If SQLTran IsNot Nothing Then SQLTran.Rollback()
            If con IsNot Nothing AndAlso con.State = ConnectionState.Open Then con.Close()
            If s_Sqlconnection.State = ConnectionState.Open Then s_Sqlconnection.Close()
            MessageBox.Show("Data migration failed, during cleaning data", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo ErrPart
        Finally
        End Try

' blnFlag is True only when the commit was reached.
ErrPart:
        Return blnFlag
    End Function

    ''' <summary>
    ''' Opens the given connection, reads every user table (type 'U') with its schema and name into
    ''' a DataTable, and closes it again. On error it closes, shows the message and returns Nothing.
    ''' Callers compare only TableName, so equally named tables in different schemas match.
    ''' </summary>
    Public Function sub_gettableschema(ByVal sqlConn As SqlConnection) As DataTable
        Try
            sqlConn.Open()
            Dim cmdTable As New SqlCommand("SELECT SCHEMA_NAME(schema_id) As SchemaName ,name As TableName FROM sys.objects WHERE type = 'U'", sqlConn)
            Dim dtSchema As New DataTable()
            Dim readTables As SqlDataReader = cmdTable.ExecuteReader()
            dtSchema.Load(readTables)
            sqlConn.Close()
            Return dtSchema
        Catch ex As Exception
            sqlConn.Close()
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' The instance name can be typed only when "YES" is chosen.
    ''' </summary>
    Private Sub cboInstance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInstance.SelectedIndexChanged
        If cboInstance.Text = "YES" Then
            txtInstanceNm.Enabled = True
        Else
            txtInstanceNm.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enables the credential boxes whenever this radio's state changes; rdoAuthWin's handler
    ''' disables them.
    ''' </summary>
    Private Sub rdoAuthSql_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAuthSql.CheckedChanged
        txtUserNm.Enabled = True
        txtPassword.Enabled = True
    End Sub
    Private Sub rdoAuthWin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAuthWin.CheckedChanged
        txtUserNm.Enabled = False
        txtPassword.Enabled = False
    End Sub
    ''' <summary>
    ''' Sets the three global source-type flags and rebuilds the tab control so that only the
    ''' matching page is shown.
    ''' </summary>
    Private Sub ddl_DatabaseType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_DatabaseType.SelectedIndexChanged
        If ddl_DatabaseType.SelectedIndex = 0 Then
            blnAccess = True
            blnSqlServer = False
            blnOracle = False
        ElseIf ddl_DatabaseType.SelectedIndex = 1 Then
            blnSqlServer = True
            blnOracle = False
            blnAccess = False
        Else
            blnSqlServer = False
            blnOracle = True
            blnAccess = False
        End If
        tabDatabase.TabPages.Clear()
        If ddl_DatabaseType.SelectedIndex = 0 Then
            tabDatabase.TabPages.Add(TabPageAccess)
        ElseIf ddl_DatabaseType.SelectedIndex = 1 Then
            tabDatabase.TabPages.Add(TabPageSqlServer)
        Else
            tabDatabase.TabPages.Add(TabPageOracle)
        End If

    End Sub

    ''' <summary>
    ''' Only a folder is chosen; AccessConTest appends the database file name itself.
    ''' </summary>
    Private Sub btn_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Browse.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txt_AccessDbPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Both values are stored before InitializeComponent. The "SQL" default lets the Load check
    ''' pass when no type is given.
    ''' </summary>
    Public Sub New(Optional ByVal blnMenuCall As Boolean = False, Optional ByVal strDbType As String = "SQL")
        blnDirectCall = blnMenuCall
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

#Region ""

    ''' <summary>
    ''' Draws a one-pixel blue frame on the form. Width - 1 and Height - 1 keep the right and bottom
    ''' edges inside the client area: on a 400-pixel-wide form the frame spans x 0 to 399.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctrl = DirectCast(sender, Control)
        ' Draws only when the paint event comes from the form itself.
        If ctrl.Name = Me.Name Then
            With e.Graphics
                Using borderPen As New Pen(Color.Blue)
                    .DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                End Using
            End With
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Overloads Invalidate with an event-handler signature so it can be attached to Resize; it
    ''' repaints the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
#End Region
    ' You can use this function to let you move your form by dragging with mouse
    Public Const WM_NCLBUTTONDOWN As Integer = 161
    Public Const HT_CAPTION As Integer = 2

    ''' <summary>
    ''' Win32 SendMessage from user32.dll, used to post the non-client mouse-down message to this
    ''' window.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' Win32 ReleaseCapture; frees the mouse capture the panel takes when its button is pressed.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Ignored while blnWizardOn is set. Otherwise capture is released, then a non-client
    ''' left-button-down on the caption is sent, so Windows runs its own drag-move loop for the
    ''' borderless form. Without the release, the panel would keep the mouse and the move would not
    ''' start.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn = True Then
            Exit Sub
        End If
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
