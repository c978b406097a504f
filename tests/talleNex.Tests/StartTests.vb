Imports System.Windows.Forms
Imports talleNex

''' <summary>
''' The first start behind the licence check: frmDdConfig makes the Access database and
''' start_up.ini through its own buttons, then frmLogin logs the Admin in and fills the main window.
''' </summary>
Public Class StartTests

    ' The Oracle database settings (frmOracleConfig): Apply saves them, and the next opening shows
    ' them again, a password with a "^" in it too.
    <Fact>
    Public Sub OracleSettingsWithACaretInThePasswordComeBackAsSaved()
        G_AplPath = Path.Combine(Path.GetTempPath(), "talleNex_oracle_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(G_AplPath)
        Dim fields As String() = {"txt_OraHostName", "txt_OraUserName", "txt_OraPassword", "txt_OraPortNumber", "txt_OraServiceName", "txt_OracleTableName"}
        Dim typed As String() = {"dbhost", "hr", "pa^ss", "1521", "ORCL", "ATTEND"}
        Dim shown As New List(Of String)
        Using config As New frmOracleConfig()
            config.Show()
            For i As Integer = 0 To fields.Length - 1
                Find(Of TextBox)(config, fields(i)).Text = typed(i)
            Next
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf Find(Of Button)(config, "btnApply").PerformClick)
        End Using
        Assert.Equal({"Database Settings Save Successfully...!"}, shown)
        Using config As New frmOracleConfig()
            config.Show()
            Assert.Equal(typed, fields.Select(Function(f) Find(Of TextBox)(config, f).Text).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub FirstStart_CreatesTheDatabase_ThenAdminLogsIntoTheMainWindow()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "talleNex_start_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        G_AplPath = folder
        ' The program's message boxes are answered as a user would: Yes to the confirmation, OK
        ' to the rest. Their texts are kept.
        Dim shown As New List(Of String)
        Using watch As New Timer With {.Interval = 200}
            AddHandler watch.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If box.GetType().Name = "MessageBoxForm" Then
                            Dim text As String = Convert.ToString(box.GetType().GetField("msgbox_text", Hidden).GetValue(box))
                            shown.Add(text)
                            box.DialogResult = If(text.StartsWith("Do you wish"), DialogResult.Yes, DialogResult.OK)
                        End If
                    Next
                End Sub
            watch.Start()

            ' frmDdConfig: Attendance first (it resets the database type), MS-ACCESS, the folder,
            ' Test Connection, Apply.
            Dim config As New frmDdConfig(False)
            config.Show()
            config.chkAttendance.Checked = True
            config.ddl_DatabaseType.SelectedIndex = 0
            config.txt_AccessDbPath.Text = folder
            config.btnTest.PerformClick()
            config.btnApply.PerformClick()
            Assert.Equal({"Successfully Connected", "Do you wish to apply Ms-Access setting", "Database Settings Save Successfully...!"}, shown)
            Assert.True(File.Exists(Path.Combine(folder, "talleNex.mdb")))
            Assert.Equal("ACCESS^" & folder & "^Server^True^False^False", ReadDecriptFile(G_AplPath & "\start_up.ini"))
            Assert.True(TableExist("Login_info", G_ConString, "ACCESS"))
            Assert.True(TableExist("company_rules", G_ConString, "ACCESS"))

            ' frmLogin on the main window: a wrong password is refused, the one that Add_User
            ' stored is taken. The master-data wizard that a new database opens after the login is
            ' a job of its own (it needs the theme that TimeMain1 loads).
            shown.Clear()
            blnWizardOn = False
            myStartupForm = New TimeMain1()
            intGlobalUserID = 0
            Dim login As New frmLogin()
            login.Show()
            login.txtUserName.Text = "Admin"
            login.txtPassword.Text = "admin"
            login.btnOk.PerformClick()
            Assert.Equal({"Invalid User or password!"}, shown)
            Assert.True(intGlobalUserID <= 0)
            login.txtPassword.Text = "calvitra"
            login.btnOk.PerformClick()
            Assert.Equal(1, intGlobalUserID)
            Assert.Equal("Admin", strLoginUser_Name)
            Assert.IsType(Of MyMenu)(myStartupForm.pnlMenu.Controls(0))
            Assert.IsType(Of ucHomeAttendance)(myStartupForm.pnlMain.Controls(0))
            Assert.Single(shown)
            myStartupForm.Dispose()
        End Using
    End Sub

End Class
