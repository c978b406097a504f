' Lets the user choose a database backend, test a connection to it, and save the choice as a
' "^"-separated record in an encrypted start_up.ini under G_AplPath. Load reads that record back
' into the controls. Test builds a connection string into the shared global G_ConString and
' enables Apply only when the connection opens. Apply reuses that same G_ConString to create the
' database, tables and an administrator user when they are missing, then writes the file. Changing
' the database type disables Apply again, so Test must pass before each Apply. The provider flags
' blnAccess, blnSqlServer and blnOracle are shared globals that this form sets and that Add_User
' and the exit path read.
Imports System.IO
Imports System.Data.SqlClient
Imports BCLWorkforce
Imports System.Runtime.InteropServices

Public Class frmDdConfig

    ''' <summary>
    ''' Holds the new-user DataSet that Add_User builds; it is kept at form level but only read
    ''' inside that method.
    ''' </summary>
    Private objDataSet As DataSet
    ''' <summary>
    ''' Built by SqlConTest only to check that the server accepts G_ConString; it is disposed right
    ''' after it opens.
    ''' </summary>
    Private testConnection As SqlConnection
    Private fsInput As FileStream
    Private fsOutput As FileStream

    Private strTestConStr, strFileToEncrypt, strFileToDecrypt, strOutputEncrypt, strOutputDecrypt, strDestinationDecrypt As String
    ''' <summary>
    ''' The record written to start_up.ini, with its fields joined by "^" and laid out differently
    ''' for each database type (see Load and the exit handler for the field positions).
    ''' </summary>
    Private strServerInfo As String
    ''' <summary>
    ''' Fields of the decrypted start_up.ini after splitting on "^", filled by both Load and the
    ''' exit handler.
    ''' </summary>
    Private strSplitData() As String
    ''' <summary>
    ''' Progress window shown while Apply works; each branch replaces it with a new instance and
    ''' disposes it before any message box, the Catch blocks included.
    ''' </summary>
    Private df As New MyProgress
    ''' <summary>
    ''' Set from the constructor; when True and the saved backend is Access, Load relabels the
    ''' browse button "Change".
    ''' </summary>
    Private blnDirectCall As Boolean
    ''' <summary>
    ''' Win32 SendMessage, used with ReleaseCapture in the header MouseDown handler to start a
    ''' window drag.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' Non-client left-button-down message; with HT_CAPTION as wParam, Windows treats the click as
    ''' a press on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = 2

    ''' <summary>
    ''' Tests the Access folder in txt_AccessDbPath. It creates the .mdb when missing, opens it with
    ''' the Jet 4.0 OLE DB provider, and enables Apply only if the open succeeds. The fixed user
    ''' name and password go into the globals first, because CreateDatabase reads G_strDbPassword
    ''' when it builds the new file.
    ''' </summary>
    Private Sub AccessConTest()
        Try
            G_strDbUserNm = "admin"
            G_strDbPath = txt_AccessDbPath.Text.Trim
            G_strDbPassword = "admin"
            ' The only caller, btnTest_Click, rejects an empty path before calling, so creation is
            ' attempted for any folder the user typed or browsed to.
            If (txt_AccessDbPath.Text.Trim = String.Empty) Then
            Else


                ' The file name is the folder, a backslash, strGlobalDbName and ".mdb"; for
                ' example, folder C:\Data and name X give C:\Data\X.mdb.
                If Not System.IO.File.Exists(G_strDbPath & "\" & strGlobalDbName & ".mdb") Then
                    CreateDatabase("ACCESS")
                End If

            End If
            ' Engine Type=5 selects the Jet 4.0 file format. This is the same string
            ' CreateDatabase uses, so a file it just created opens here with the same password.
            G_ConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & txt_AccessDbPath.Text.Trim & "\" & strGlobalDbName & ".mdb;Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=" & G_strDbPassword & ";"
            Using conn = New OleDb.OleDbConnection(G_ConString)
                Try
                    conn.Open()
                    MessageBox.Show("Successfully Connected", "verified", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnApply.Enabled = True
                Catch ex As Data.OleDb.OleDbException
                    MessageBox.Show("Sorry...! Could not connect to Database path", "Try Again", MessageBoxButtons.OK)
                    btnApply.Enabled = False
                Finally
                End Try
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Copies the SQL Server tab into the globals and builds G_ConString against the master
    ''' database. The test can therefore pass before the application database exists; Apply later
    ''' creates that database over this same connection string.
    ''' </summary>
    Private Sub SqlConTest()
        Try

            If (rdoDbSql.Checked) Then
                G_strDbServer = "SQL"
            End If
            If (rdoAuthSql.Checked) Then
                G_strAuthMode = "SQLSERVER"
            Else
                G_strAuthMode = "WINDOWS"
            End If
            ' "NO" in the instance combo means the default instance. G_strInstanceNm then becomes
            ' empty, which selects the plain server-name branch below.
            If (cboInstance.Text = "NO") Then
                G_strInstanceNm = ""
            Else
                G_strInstanceNm = txtInstanceNm.Text
            End If
            G_strServerNm = txtServerNm.Text
            G_strDbUserNm = txtUserNm.Text
            G_strDbPassword = txtPassword.Text
            G_strDatabaseNm = "master"

            If (UCase(G_strDbServer) = "SQL") Then

                ' Example: server SRV and instance SQLEXPRESS with Windows authentication give
                ' "server=SRV\SQLEXPRESS;Trusted_Connection=true;Initial Catalog=master;". With
                ' SQL authentication the user and password are added instead and Integrated
                ' Security is set to false.
                If (G_strInstanceNm <> "" And G_strInstanceNm.ToUpper <> "NO") Then
                    If (G_strAuthMode.ToUpper = "WINDOWS") Then
                        G_ConString = "server=" & G_strServerNm.ToString() & "\" & G_strInstanceNm.ToString() & ";Trusted_Connection=true;Initial Catalog=master;"
                    Else
                        G_ConString = "server=" & G_strServerNm & "\" & G_strInstanceNm.ToString().ToString() & ";Initial Catalog=" & G_strDatabaseNm & ";User ID=" & G_strDbUserNm & ";Password=" & G_strDbPassword & ";Integrated Security=false;"
                    End If
                Else
                    If (G_strAuthMode.ToUpper = "WINDOWS") Then
                        G_ConString = "server=" & G_strServerNm & ";Trusted_Connection=true;Initial Catalog=" & G_strDatabaseNm & ";"
                    Else
                        G_ConString = "server=" & G_strServerNm & ";Initial Catalog=" & G_strDatabaseNm & ";User ID=" & G_strDbUserNm & ";Password=" & G_strDbPassword & ";Integrated Security=false;"
                    End If

                End If

            End If

            ' A failed Open throws and is caught below, which shows the exception text and leaves
            ' btnApply as it was. Only a successful open enables Apply.
            testConnection = New SqlConnection(G_ConString)

            If (testConnection.State = ConnectionState.Closed) Then
                testConnection.Open()
                testConnection.Dispose()
                MessageBox.Show("Successfully Connected", "Verified", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnApply.Enabled = True
            Else
                MessageBox.Show("Sorry...! Could not connect to server", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnApply.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a full TNS descriptor (host, port and service name) in G_ConString with the fixed
    ''' user "system" and the password from the Oracle tab, then enables Apply if Oracle.DataAccess
    ''' can open it. txt_OraUserName is not used here; Apply passes it to GetDatabaseName and
    ''' CreateOracle_Script.
    ''' </summary>
    Private Sub OracleConTest()
        Try

            G_strServerNm = txt_OraHostName.Text.Trim
            strOracle_Port = txt_OraPortNumber.Text.Trim
            G_strDbUserNm = "system"
            G_strDbPassword = txt_OraPassword.Text.Trim
            G_strInstanceNm = txt_OraServiceName.Text.Trim
            ' Example: host H, port 1521 and service S give
            ' "...(HOST=H)(PORT=1521)))(CONNECT_DATA=(SERVER=DEDICATED)(SERVICE_NAME=S)));User
            ' Id=system;Password=...;".
            G_ConString = "Data Source=(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" + G_strServerNm + ")(PORT=" + strOracle_Port + ")))(CONNECT_DATA=(SERVER=DEDICATED)(SERVICE_NAME=" + G_strInstanceNm + ")));User Id=" + G_strDbUserNm + ";Password=" + G_strDbPassword + ";"
            Using conn = New Oracle.DataAccess.Client.OracleConnection(G_ConString)
                Try
                    conn.Open()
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
        End Try
    End Sub

    ''' <summary>
    ''' Checks the fields the chosen backend needs, then runs its connection test. Index 0 is Access
    ''' and index 1 is SQL Server; any other index goes to Oracle without field checks. The user
    ''' name and password are required only with SQL authentication, because the Windows
    ''' authentication string built in SqlConTest does not use them.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click

        Try

            If (ddl_DatabaseType.SelectedIndex = 0) Then
                If (txt_AccessDbPath.Text.Trim = String.Empty) Then
                    MessageBox.Show("Please Enter Database Path", "Required...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    AccessConTest()
                End If
            ElseIf (ddl_DatabaseType.SelectedIndex = 1) Then
                If (txtServerNm.Text.Trim = String.Empty) Then
                    MessageBox.Show("Please Enter Server Name or Computer Name or IP Address", "Required...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtServerNm.Focus()
                    Exit Sub
                ElseIf (rdoAuthSql.Checked And txtUserNm.Text.Trim = String.Empty) Then
                    MessageBox.Show("Please Enter User Name", "Required...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtUserNm.Focus()
                    Exit Sub
                ElseIf (rdoAuthSql.Checked And txtPassword.Text.Trim = String.Empty) Then
                    MessageBox.Show("Please Enter Password", "Required...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtPassword.Focus()
                    Exit Sub
                Else
                    SqlConTest()
                End If
            Else
                OracleConTest()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation the form closes. When start_up.ini exists, the saved record is reloaded
    ''' into the globals and the home screen is opened; with no file the whole application exits.
    ''' The field positions read here match what btnApply_Click writes for each backend.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If (MessageBox.Show("Are You Sure To Close....", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
            Close()
            If Not (System.IO.File.Exists(G_AplPath + "\start_up.ini")) Then
                Application.Exit()
            Else
                Me.strSplitData = (IOFunction.ReadDecriptFile(G_AplPath + "\start_up.ini")).ToString.Split(CChar("^"))
                If strSplitData.Length = 0 Then Exit Sub
                ' Access record layout: ACCESS^folder^mode^attendance^payroll^access control. Only
                ' the folder and the provider flags are restored. When the Access path box is
                ' empty, nothing is restored and the home screen is not opened.
                If strSplitData(0).ToString.ToUpper = "ACCESS" Then
                    If (txt_AccessDbPath.Text.Trim = String.Empty) Then
                        Exit Sub
                    Else
                        G_strDbServer = "ACCESS"
                        G_strDbPath = strSplitData(1)
                        blnAccess = True
                        blnSqlServer = False
                        blnOracle = False
                    End If

                Else

                    ' SQL record layout: SQL^auth^instance or
                    ' NO^server^user^password^mode^type^three flags. A record of only six fields
                    ' falls back to "Server" mode. For example, "SQL^WINDOWS^NO^SRV^^^Client^SQL
                    ' SERVER^True^False^False" splits into 11 fields and gives mode "Client".
                    If strSplitData(0).ToString.ToUpper = "SQL" Then
                        G_strDbServer = strSplitData(0).ToString
                        G_strAuthMode = strSplitData(1).ToString
                        G_strInstanceNm = strSplitData(2).ToString
                        G_strServerNm = strSplitData(3).ToString
                        G_strDbUserNm = strSplitData(4).ToString
                        G_strDbPassword = strSplitData(5).ToString
                        If (strSplitData.Length > 6) Then
                            G_strAppMode = strSplitData(6).ToString
                        Else
                            G_strAppMode = "Server"
                        End If
                        G_strDatabaseNm = strGlobalDbName
                        blnSqlServer = True
                        blnOracle = False
                        blnAccess = False
                    Else
                        ' Any other first field is read with the Oracle layout:
                        ' host^user^password^port^service^type^mode. G_ConString is rebuilt in the
                        ' same form OracleConTest uses.
                        If strSplitData.Length > 0 Then
                            G_strServerNm = strSplitData(0).ToString
                            G_strDbUserNm = strSplitData(1).ToString
                            G_strDbPassword = strSplitData(2).ToString
                            strOracle_Port = strSplitData(3).ToString
                            G_strInstanceNm = strSplitData(4).ToString
                            G_strDbServer = strSplitData(5).ToString
                            G_strAppMode = strSplitData(6).ToString
                            G_strDatabaseNm = strGlobalDbName
                            G_ConString = "Data Source=(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" + G_strServerNm + ")(PORT=" + strOracle_Port + ")))(CONNECT_DATA=(SERVER=DEDICATED)(SERVICE_NAME=" + G_strInstanceNm + ")));User Id=" + G_strDbUserNm + ";Password=" + G_strDbPassword + ";"
                        End If

                        blnOracle = True
                        blnSqlServer = False
                        blnAccess = False
                    End If
                End If
            End If
            ' Reached for every reloaded record except an Access record when the path box is
            ' empty.
            myStartupForm.MYHome()
        End If
    End Sub

    ''' <summary>
    ''' Lists only MS-ACCESS and SQL SERVER, defaults to SQL Server, applies the shared theme, and
    ''' disables Apply until a test passes. It then fills the controls from the decrypted
    ''' start_up.ini. The layout is chosen by field 0 ("ACCESS") or field 5 ("ORACLE"); any other
    ''' record is treated as SQL Server.
    ''' </summary>
    Private Sub frmDdConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ddl_DatabaseType.Items.Clear()
            ddl_DatabaseType.Items.Add("MS-ACCESS")
            ddl_DatabaseType.Items.Add("SQL SERVER")
            ddl_DatabaseType.SelectedIndex = 1
            Dim fcolor As Color
            Call Apply_theme(Me, gHeadColor, gBodyColorRepCaller, gGridColor, gTimeMainText, fcolor, fcolor)
            btnApply.Enabled = False

            If (System.IO.File.Exists(G_AplPath + "\start_up.ini")) Then

                Me.strSplitData = (IOFunction.ReadDecriptFile(G_AplPath + "\start_up.ini")).ToString.Split(CChar("^"))

                ' Access record: field 1 is the folder, field 2 the mode (absent means Server),
                ' and fields 3 to 5 the attendance, payroll and access-control flags, written as
                ' True/False and read back with CBool.
                If Me.strSplitData(0) = "ACCESS" Then
                    If (blnDirectCall) Then
                        btn_Browse.Text = "Change"
                    End If
                    blnAccess = True
                    blnSqlServer = False
                    blnOracle = False
                    txt_AccessDbPath.Text = strSplitData(1)
                    G_strDbServer = "ACCESS"
                    G_strDbPath = strSplitData(1)
                    If (strSplitData.Length > 2) Then
                        G_strAppMode = strSplitData(2).ToString
                    Else
                        G_strAppMode = "Server"
                    End If
                    If (G_strAppMode = "Server") Then
                        rbtServer.Checked = True
                        rbtClient.Checked = False
                    Else
                        rbtServer.Checked = False
                        rbtClient.Checked = True
                    End If
                    If (strSplitData.Length > 3) Then
                        ' Each assignment that changes a box raises chkAppTypes_CheckedChanged,
                        ' which rebuilds the type list and reselects SQL SERVER.
                        ' ddl_DatabaseType.Text is set afterwards, so MS-ACCESS is still the type
                        ' shown when this branch ends.
                        chkAttendance.Checked = CBool(strSplitData(3).ToString)
                        chkPayroll.Checked = CBool(strSplitData(4).ToString)
                        chkAccessCtrl.Checked = CBool(strSplitData(5).ToString)
                    End If
                    ddl_DatabaseType.Text = "MS-ACCESS"
                Else
                    If strSplitData.Length > 0 Then

                        ' In an Oracle record, field 5 holds the database type text; in a SQL
                        ' record the same position holds the password.
                        If strSplitData(5).ToString = "ORACLE" Then

                            txt_OraHostName.Text = strSplitData(0).ToString
                            txt_OraUserName.Text = strSplitData(1).ToString
                            txt_OraPassword.Text = strSplitData(2).ToString
                            txt_OraPortNumber.Text = strSplitData(3).ToString
                            txt_OraServiceName.Text = strSplitData(4).ToString
                            ddl_DatabaseType.Text = strSplitData(5).ToString
                            If (strSplitData.Length > 5) Then
                                G_strAppMode = strSplitData(6).ToString
                            Else
                                G_strAppMode = "Server"
                            End If
                        Else
                            rdoDbSql.Checked = True
                            If strSplitData(1).ToString = "SQLSERVER" Then
                                rdoAuthSql.Checked = True
                            Else
                                rdoAuthWin.Checked = True
                            End If
                            ' "NO" means the default instance, so the name box is cleared and
                            ' locked; any other value is the instance name itself.
                            If strSplitData(2).ToString = "NO" Then
                                cboInstance.Text = "NO"
                                txtInstanceNm.Text = ""
                                txtInstanceNm.Enabled = False
                            Else
                                cboInstance.Text = "YES"
                                txtInstanceNm.Text = strSplitData(2).ToString
                                txtInstanceNm.Enabled = True
                            End If
                            txtServerNm.Text = strSplitData(3).ToString
                            txtUserNm.Text = strSplitData(4).ToString
                            txtPassword.Text = strSplitData(5).ToString
                            If (strSplitData.Length > 6) Then
                                G_strAppMode = strSplitData(6).ToString
                            Else
                                G_strAppMode = "Server"
                            End If
                            ' Field 7 is the database type text that Apply writes; records shorter
                            ' than eight fields fall back to "Sql Server".
                            If (strSplitData.Length > 7) Then
                                ddl_DatabaseType.Text = strSplitData(7).ToString
                            Else
                                ddl_DatabaseType.Text = "Sql Server"
                            End If
                            If (G_strAppMode = "Server") Then
                                rbtServer.Checked = True
                                rbtClient.Checked = False
                            Else
                                rbtServer.Checked = False
                                rbtClient.Checked = True
                            End If
                            ' Fields 8 to 10 hold the attendance, payroll and access-control
                            ' flags; they are read only when the record has more than eight
                            ' fields.
                            If (strSplitData.Length > 8) Then
                                chkAttendance.Checked = CBool(strSplitData(8).ToString)
                                chkPayroll.Checked = CBool(strSplitData(9).ToString)
                                chkAccessCtrl.Checked = CBool(strSplitData(10).ToString)
                            End If
                        End If

                    End If

                End If
            Else
                ' With no saved file, the form defaults to SQL Server with SQL authentication and
                ' the default instance, and every connection field is left empty.
                Me.ddl_DatabaseType.SelectedIndex = 1
                rdoDbSql.Checked = True
                rdoAuthSql.Checked = True
                cboInstance.Text = "NO"
                txtInstanceNm.Text = ""
                txtInstanceNm.Enabled = False
                txtServerNm.Text = String.Empty
                txtUserNm.Text = String.Empty
                txtPassword.Text = String.Empty
                Dim folderPath As String = System.Windows.Forms.Application.StartupPath & "\ACCESSDB\"
                If ddl_DatabaseType.SelectedIndex = 0 Then
                    If Not System.IO.Directory.Exists(folderPath) Then
                        System.IO.Directory.CreateDirectory(folderPath)
                        txt_AccessDbPath.Text = folderPath
                    End If
                End If

            End If
            ' Paint draws the gray border. Resize invalidates the whole form, so the border is
            ' redrawn at the new size instead of leaving the old edge on screen.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Creates the application database named strGlobalDbName. For "SQL" it runs an if-not-exists
    ''' CREATE DATABASE over G_ConString, which points at master; for "ACCESS" it has ADOX create a
    ''' new password-protected .mdb in the chosen folder. blnWizardOn is set True on success and
    ''' False on any failure, and the error is shown rather than rethrown, so callers carry on
    ''' either way.
    ''' </summary>
    Private Sub CreateDatabase(Optional ByVal strDbType As String = "SQL")
        Try
            If strDbType.ToUpper = "SQL" Then
                Using objDb As New BCLWorkforce.BCLCreateDatabase(G_ConString, "SQL")
                    ' The existence check makes a repeat call a no-op when the database is already
                    ' there.
                    Dim strQry As String = "if not exists(select * from sys.databases where name = '" & strGlobalDbName & "') create database " & strGlobalDbName & " "
                    Try
                        objDb.ExecuteQry(strQry, "SQL")
                        blnWizardOn = True
                    Catch ex As Exception
                        blnWizardOn = False
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            ElseIf strDbType.ToUpper = "ACCESS" Then

                ' ADOX Catalog.Create makes a new file and fails if one already exists;
                ' AccessConTest calls this only after finding the file absent.
                Dim cat As New ADOX.Catalog
                Dim strConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & txt_AccessDbPath.Text.Trim & "\" & strGlobalDbName & ".mdb;Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=" & G_strDbPassword & ";"
                cat.Create(strConString)

                blnWizardOn = True
            End If

        Catch ex As Exception
            blnWizardOn = False
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Requires payroll or attendance and syncs the provider flags to the selected type. After a
    ''' confirmation, it prepares the database for that type and writes the "^" record to
    ''' start_up.ini. The connection used is G_ConString as left by the last successful test, which
    ''' is why Apply stays disabled until Test passes.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try

            ' Access control alone is not enough; at least one of the two main application types
            ' must be chosen.
            If (Not chkPayroll.Checked And Not chkAttendance.Checked) Then
                MessageBox.Show("Please select application type !", "Please Confirm", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If Me.ddl_DatabaseType.SelectedIndex = 0 Then
                blnAccess = True
                blnSqlServer = False
                blnOracle = False
            ElseIf Me.ddl_DatabaseType.SelectedIndex = 1 Then
                blnSqlServer = True
                blnOracle = False
                blnAccess = False
            Else
                blnSqlServer = False
                blnOracle = True
                blnAccess = False
            End If

            Dim objDSTables As New DataSet
            blnHome = True

            If (Me.ddl_DatabaseType.SelectedIndex = 0) Then
                If (MessageBox.Show("Do you wish to apply Ms-Access setting", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                    df = New MyProgress
                    df.show_data("Please Wait ...")
                    ' Tables are created only when Login_info is missing. The admin user is seeded
                    ' below only when Login_info has no rows, so re-applying to an existing
                    ' database keeps its users.
                    If (TableExist("Login_info", G_ConString, "ACCESS") = False) Then
                        CreatetableAccess()
                    End If
                    strServerInfo = String.Empty
                    G_strDbServer = "ACCESS"
                    ' Example record for attendance only in server mode:
                    ' ACCESS^C:\Data^Server^True^False^False.
                    strServerInfo = "ACCESS" & "^"
                    strServerInfo += txt_AccessDbPath.Text.Trim & "^"
                    If rbtServer.Checked Then
                        G_strAppMode = "Server"
                    ElseIf rbtClient.Checked Then
                        G_strAppMode = "Client"
                    Else
                        G_strAppMode = "Server"
                    End If
                    strServerInfo += G_strAppMode
                    blnIsAttendance = Convert.ToBoolean(chkAttendance.Checked.ToString)
                    blnIsPayroll = Convert.ToBoolean(chkPayroll.Checked.ToString)
                    blnIsAccessCtrl = Convert.ToBoolean(chkAccessCtrl.Checked.ToString)
                    ' A Boolean joined to a string becomes "True" or "False", which Load reads
                    ' back with CBool.
                    strServerInfo += "^" & blnIsAttendance
                    strServerInfo += "^" & blnIsPayroll
                    strServerInfo += "^" & blnIsAccessCtrl

                    ' The save replaces the old file. If it fails, the old start-up file stays.
                    ' The progress window is closed before any message box, so it does not stay
                    ' over the dialogs.
                    df.Dispose()
                    If (IOFunction.SaveEncriptFile(G_AplPath + "\start_up.ini", strServerInfo)) Then
                        If (TableExist("Login_info", G_ConString, "ACCESS")) Then
                            If (RecordExist("Login_info", G_ConString, "ACCESS", "")) = False Then
                                If (Add_User(G_ConString) = False) Then
                                    MessageBox.Show("Sorry Administrator user not added...!", "Please Contact Support team", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            End If
                        End If
                        MessageBox.Show("Database Settings Save Successfully...!", "Record saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Close()
                    Else
                        MessageBox.Show("Sorry...! Database Settings not applied...!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Exit Sub
                End If
            ElseIf (Me.ddl_DatabaseType.SelectedIndex = 1) Then
                Dim strARR() As String
                Dim strVerNo As String
                Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, "SQL")
                    strVerNo = objDevice.GetSingle_Value("SELECT SERVERPROPERTY('productversion')")
                End Using
                ' Only the major number is compared. For example, "10.50.1600.1" gives 10 and
                ' passes, while "9.00.5000.00" gives 9 and is rejected before the confirmation
                ' question and before anything is created.
                strARR = strVerNo.Split(CChar("."))
                If (Convert.ToInt32(strARR(0)) < 10) Then
                    MessageBox.Show("SQL version must be 2008 or higher version", "Current sql version not supported", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                Else
                    If (MessageBox.Show("Do you wish to apply sql server setting", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                        ' Kept at master here because the application database may not exist yet;
                        ' it switches to strGlobalDbName once the record is built.
                        G_strDatabaseNm = "master"
                        df = New MyProgress
                        df.show_data("Please Wait ...")
                        Using objDb As New BCLWorkforce.BCLCreateDatabase(G_ConString, "SQL")
                            Try
                                objDSTables = objDb.GetDatabaseName("SQL", strGlobalDbName)
                                ' An empty result means the application database is absent, so it
                                ' is created and filled with tables. Rows.Count - 1 < 0 is the
                                ' same test as Count = 0.
                                If objDSTables.Tables(0).Rows.Count - 1 < 0 Then
                                    CreateDatabase("SQL")
                                    Createtable()
                                End If
                            Catch ex As Exception
                                df.Dispose()
                                MessageBox.Show(ex.Message.ToString)
                                Exit Sub
                            End Try
                        End Using

                        strServerInfo = String.Empty
                        ' Builds the SQL layout that Load and the exit handler read, for example
                        ' "SQL^SQLSERVER^NO^SRV^user^pw^Server^SQL SERVER^True^True^False".
                        If (rdoDbSql.Checked) Then
                            G_strDbServer = "SQL"
                            strServerInfo = "SQL" & "^"
                        End If
                        If (rdoAuthSql.Checked) Then
                            G_strAuthMode = "SQLSERVER"
                            strServerInfo += "SQLSERVER" & "^"
                        Else
                            G_strAuthMode = "WINDOWS"
                            strServerInfo += "WINDOWS" & "^"
                        End If
                        If (cboInstance.Text = "NO") Then
                            G_strInstanceNm = ""
                            strServerInfo += "NO" & "^"
                        Else
                            G_strInstanceNm = txtInstanceNm.Text
                            strServerInfo += txtInstanceNm.Text & "^"
                        End If
                        G_strServerNm = txtServerNm.Text
                        strServerInfo += txtServerNm.Text & "^"
                        G_strDbUserNm = txtUserNm.Text
                        strServerInfo += txtUserNm.Text & "^"
                        G_strDbPassword = txtPassword.Text
                        strServerInfo += txtPassword.Text
                        G_strDatabaseNm = strGlobalDbName
                        strServerInfo += "^"
                        If rbtServer.Checked Then
                            G_strAppMode = "Server"
                        ElseIf rbtClient.Checked Then
                            G_strAppMode = "Client"
                        Else
                            G_strAppMode = "Server"
                        End If
                        strServerInfo += G_strAppMode & "^"
                        strServerInfo += ddl_DatabaseType.Text.Trim
                        blnIsAttendance = Convert.ToBoolean(chkAttendance.Checked.ToString)
                        blnIsPayroll = Convert.ToBoolean(chkPayroll.Checked.ToString)
                        blnIsAccessCtrl = Convert.ToBoolean(chkAccessCtrl.Checked.ToString)
                        strServerInfo += "^" & blnIsAttendance
                        strServerInfo += "^" & blnIsPayroll
                        strServerInfo += "^" & blnIsAccessCtrl

                        df.Dispose()
                        If (IOFunction.SaveEncriptFile(G_AplPath + "\start_up.ini", strServerInfo)) Then
                            ' Same empty-result test as above, so the admin user is added only to
                            ' a database this call just created. G_ConString still names master,
                            ' so the builder swaps InitialCatalog to strGlobalDbName and keeps the
                            ' rest of the string.
                            If (objDSTables.Tables(0).Rows.Count - 1 < 0) Then
                                Dim csbApp As New SqlConnectionStringBuilder(G_ConString)
                                csbApp.InitialCatalog = strGlobalDbName
                                If (Add_User(csbApp.ConnectionString) = False) Then
                                    MessageBox.Show("Sorry Administrator user not add...!", "Please Contact Support team", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            End If
                            ' The file is already saved at this point even if this final check
                            ' fails. The form closes either way, and only a passing check sets
                            ' blnDbAppled.
                            If (CheckSqlDatabaseConnection() = False) Then
                                MessageBox.Show("Sorry...! Database Settings not applied...!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                MessageBox.Show("Database Settings Save Successfully...!", "Record saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                blnDbAppled = True

                            End If
                            Close()
                        Else
                            MessageBox.Show("Sorry...! Database Settings not applied...!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Exit Sub
                    End If
                End If
            Else
                ' Oracle branch: looks up the Oracle user named in txt_OraUserName and runs the
                ' creation script for it when GetDatabaseName returns no rows.
                If (MessageBox.Show("Do you wish to apply oracle user setting", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                    df = New MyProgress
                    df.show_data("Please Wait ...")
                    Using objDb As New BCLWorkforce.BCLCreateDatabase(G_ConString, "ORACLE")
                        Try
                            objDSTables = objDb.GetDatabaseName("ORACLE", txt_OraUserName.Text.Trim)
                            If objDSTables.Tables(0).Rows.Count = 0 Then
                                CreateOracle_Script(txt_OraUserName.Text.Trim, txt_OraPassword.Text.Trim)
                            End If
                        Catch ex As Exception
                            df.Dispose()
                            MessageBox.Show(ex.Message.ToString)
                            Exit Sub
                        End Try
                    End Using

                    ' Oracle record: host^user^password^port^service^type^mode, with no
                    ' application-type flags; this is the layout the exit handler reads.
                    strServerInfo = String.Empty
                    G_strServerNm = txt_OraHostName.Text.Trim
                    strServerInfo += txt_OraHostName.Text.Trim & "^"
                    G_strDbUserNm = txt_OraUserName.Text.Trim
                    strServerInfo += txt_OraUserName.Text & "^"
                    G_strDbPassword = txt_OraPassword.Text.Trim
                    strServerInfo += txt_OraPassword.Text.Trim & "^"
                    strOracle_Port = txt_OraPortNumber.Text.Trim
                    strServerInfo += txt_OraPortNumber.Text.Trim & "^"
                    G_strInstanceNm = txt_OraServiceName.Text.Trim
                    strServerInfo += txt_OraServiceName.Text.Trim & "^"
                    strServerInfo += ddl_DatabaseType.Text.Trim & "^"
                    G_strDbServer = "ORACLE"
                    If rbtServer.Checked Then
                        G_strAppMode = "Server"
                    ElseIf rbtClient.Checked Then
                        G_strAppMode = "Client"
                    Else
                        G_strAppMode = "Server"
                    End If
                    strServerInfo += G_strAppMode


                    df.Dispose()
                    If (IOFunction.SaveEncriptFile(G_AplPath + "\start_up.ini", strServerInfo)) Then
                        ' The admin user is added only when the lookup above found no rows, i.e.
                        ' when the script has just run.
                        If (objDSTables.Tables(0).Rows.Count - 1 < 0) Then
                            If (Add_User(G_ConString) = False) Then
                                MessageBox.Show("Sorry Administrator user not add...!", "Please Contact Support team", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If
                        If (CheckSqlDatabaseConnection() = False) Then
                            MessageBox.Show("Sorry...! Database Settings not applied...!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("Database Settings Save Successfully...!", "Record saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            blnDbAppled = True
                        End If
                        Close()
                    Else
                        MessageBox.Show("Sorry...! Database Settings not applied...!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If


        Catch ex As Exception
            ' df is created with the form, so it is never Nothing here, even when the failure came
            ' before a branch replaced it.
            df.Dispose()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the single administrator row (id 1, login and type "Admin", permission 0, password
    ''' encrypted with EncDec) through BCLUser into the database named by strConString. The provider
    ''' string is chosen from the shared flags. Returns True only when AddUser succeeds; otherwise
    ''' the error is shown and the function returns its default False.
    ''' </summary>
    Public Function Add_User(ByVal strConString As String) As Boolean
        Try

            Dim strProvider As String
            If (blnSqlServer) Then
                strProvider = "SQL"
            ElseIf (blnAccess) Then
                strProvider = "ACCESS"
            Else
                strProvider = "ORACLE"
            End If
            Using bclLog As New BCLUser(strConString, strProvider)
                objDataSet = bclLog.GetNewUserDS()


                ' The row is built from the "User" table schema that GetNewUserDS returns, so the
                ' column names here must match that schema.
                Dim objDrLogin As DataRow = objDataSet.Tables("User").NewRow
                objDrLogin("id") = 1
                objDrLogin("login_name") = "Admin"
                objDrLogin("user_password") = EncDec.EncryptData(Trim("calvitra"))
                objDrLogin("login_type") = "Admin"
                objDrLogin("permission_id") = 0
                objDataSet.Tables("User").Rows.Add(objDrLogin)
                If bclLog.AddUser(objDataSet, strProvider) = False Then Throw New Exception("Insert User Failed")
                Add_User = True
            End Using


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The instance name box is editable only when "YES" is selected; SqlConTest and Apply treat
    ''' "NO" as the default instance.
    ''' </summary>
    Private Sub cboInstance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInstance.SelectedIndexChanged
        If (cboInstance.Text = "YES") Then
            txtInstanceNm.Enabled = True
        Else
            txtInstanceNm.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' SQL authentication sends the user and password in the connection string, so both boxes are
    ''' unlocked.
    ''' </summary>
    Private Sub rdoAuthSql_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAuthSql.CheckedChanged
        txtUserNm.Enabled = True
        txtPassword.Enabled = True
    End Sub

    ''' <summary>
    ''' The Windows authentication strings built in SqlConTest use Trusted_Connection and ignore
    ''' these boxes, so they are locked.
    ''' </summary>
    Private Sub rdoAuthWin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAuthWin.CheckedChanged
        txtUserNm.Enabled = False
        txtPassword.Enabled = False
    End Sub

    ''' <summary>
    ''' Keeps the provider flags in step with the selection, disables Apply so the new backend must
    ''' be tested first, and shows only the matching tab page. Any index other than 0 or 1 maps to
    ''' Oracle.
    ''' </summary>
    Private Sub ddl_DatabaseType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_DatabaseType.SelectedIndexChanged
        If Me.ddl_DatabaseType.SelectedIndex = 0 Then
            blnAccess = True
            blnSqlServer = False
            blnOracle = False
        ElseIf Me.ddl_DatabaseType.SelectedIndex = 1 Then
            blnSqlServer = True
            blnOracle = False
            blnAccess = False
        Else
            blnSqlServer = False
            blnOracle = True
            blnAccess = False
        End If
        btnApply.Enabled = False
        Me.tabDatabase.TabPages.Clear()
        If Me.ddl_DatabaseType.SelectedIndex = 0 Then
            Me.tabDatabase.TabPages.Add(Me.TabPageAccess)
        ElseIf Me.ddl_DatabaseType.SelectedIndex = 1 Then
            Me.tabDatabase.TabPages.Add(Me.TabPageSqlServer)
        Else
            Me.tabDatabase.TabPages.Add(Me.TabPageOracle)
        End If
    End Sub

    ''' <summary>
    ''' The chosen folder is where AccessConTest looks for, or creates, the .mdb.
    ''' </summary>
    Private Sub btn_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Browse.Click
        If Me.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_AccessDbPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' blnMenuCall is kept for Load, which uses it to relabel the browse button.
    ''' </summary>
    Public Sub New(Optional ByVal blnMenuCall As Boolean = False)
        blnDirectCall = blnMenuCall
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Draws a one-pixel gray frame around the form. The rectangle is one pixel smaller than the
    ''' form because DrawRectangle's outline covers width + 1 by height + 1 pixels. The Name check
    ''' limits drawing to the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        With CType(sender, Control)
            If .Name = Me.Name Then
                Using borderPen As New Pen(Color.Gray)
                    e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                End Using
            End If
        End With
        System.GC.Collect()
    End Sub
    ''' <summary>
    ''' Has the EventHandler shape so it can be attached to Resize; it repaints the whole form
    ''' through the base Invalidate.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing the mouse capture and then sending a caption press lets the user drag the window
    ''' by the header panel and both picture boxes, as if by a title bar.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, PictureBox2.MouseDown, PictureBox1.MouseDown
        Call ReleaseCapture()
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Shared by all three checkboxes. Any change rebuilds the type list and selects SQL SERVER,
    ''' which raises ddl_DatabaseType_SelectedIndexChanged and so disables Apply. Checking payroll
    ''' locks the type to SQL Server and forces attendance on. Setting attendance re-enters this
    ''' handler once; because payroll is still checked, it only repeats the same steps and raises
    ''' nothing further.
    ''' </summary>
    Private Sub chkAppTypes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPayroll.CheckedChanged, chkAttendance.CheckedChanged, chkAccessCtrl.CheckedChanged
        Try
            If chkPayroll.Checked Then
                ddl_DatabaseType.Items.Clear()
                ddl_DatabaseType.Items.Add("MS-ACCESS")
                ddl_DatabaseType.Items.Add("SQL SERVER")
                ddl_DatabaseType.SelectedIndex = 1
                ddl_DatabaseType.Enabled = False
                chkAttendance.Checked = True
                chkAttendance.Enabled = False
            Else
                ddl_DatabaseType.Items.Clear()
                ddl_DatabaseType.Items.Add("MS-ACCESS")
                ddl_DatabaseType.Items.Add("SQL SERVER")
                ddl_DatabaseType.SelectedIndex = 1
                ddl_DatabaseType.Enabled = True
                chkAttendance.Enabled = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
