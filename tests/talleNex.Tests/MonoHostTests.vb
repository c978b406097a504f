Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports talleNex

''' <summary>
''' Where Mono differs from .NET on Windows: the global error window, the forms' user32 calls, a
''' screen placed in the main panel, the database restore and the regional format that the Access
''' path needs.
''' </summary>
Public Class MonoHostTests
    ''' <summary>The colours that TimeMain1 sets at the start, which the forms' themes read.</summary>
    Private Shared Sub Theme()
        gBodyColor = Color.FromName("Control") : gHeadColor = Color.Green : gGridColor = Color.FromArgb(240, 240, 128)
        gTimeMainText = Color.Black
    End Sub

    ' ModMain's handler of unhandled errors shows frmDebug; under Mono a failed native call gives an
    ' exception without a Source.
    <Fact>
    Public Sub GlobalErrorWindowShowsAnErrorThatHasNoSource()
        Theme()
        Dim fault As Exception = Nothing
        Try
            Program.GlobalFree(IntPtr.Zero)
        Catch ex As Exception
            fault = ex
        End Try
        Assert.Null(fault.Source)
        Dim shown As String = Nothing
        Answering("frmDebug", Sub(f)
                                  shown = CType(f, frmDebug).rtfError.Text
                                  f.Close()
                              End Sub,
                  Sub() GetType(ModMain).GetMethod("AppDomain_UnhandledException", BindingFlags.NonPublic Or BindingFlags.Static).
                            Invoke(Nothing, {AppDomain.CurrentDomain, New UnhandledExceptionEventArgs(fault, False)}))
        Assert.Contains("Application Error Exception Message : " & fault.Message, shown)
    End Sub

    ' The user32 calls that the forms make: frmQueryLogin drags itself on a mouse move with the left
    ' button held, and frm_TemplateConfiq asks for the caret's line when its text loses the focus
    ' (on Save).
    <Fact>
    Public Sub FormsUser32CallsReturn()
        Theme()
        Using login As New frmQueryLogin(""), template As New frm_TemplateConfiq()
            login.Show()
            GetType(Control).GetMethod("OnMouseMove", Hidden).Invoke(login, {New MouseEventArgs(MouseButtons.Left, 0, 20, 20, 0)})
            template.rtxtTemplate.Text = "Dear <<Name>>," & vbLf & "Welcome"
            template.rtxtTemplate.SelectionStart = 15
            GetType(Control).GetMethod("OnLostFocus", Hidden).Invoke(template.rtxtTemplate, {EventArgs.Empty})
        End Using
    End Sub

    ' TimeMain1.frmShowDialog puts a screen in pnlMain, centred in it.
    <Fact>
    Public Sub ScreenShownInTheMainPanelIsCentredInIt()
        Theme()
        ' The main panel on screen, without the main window's start (licence) that its Load runs.
        Using main As New TimeMain1(), host As New Form With {.Size = New Size(1000, 700)}
            host.Controls.Add(main.pnlMain)
            host.Show()
            main.frmShowDialog("frmAbout")
            Dim about As Form = main.pnlMain.Controls.OfType(Of frmAbout)().Single()
            Assert.Equal(New Point(CInt((main.pnlMain.Width - about.Width) / 2), CInt((main.pnlMain.Height - about.Height) / 2)), about.Location)
        End Using
    End Sub

    ' Database Utility's Restore Database (Access): the backup chosen replaces the database file.
    <Fact>
    Public Sub RestoreDatabaseReplacesTheDatabaseFile()
        Dim cs As String = NewDatabase()
        Dim dbFolder As String = cs.Split(";"c)(1).Replace("Data Source=", "").Replace("\talleNex.mdb", "")
        Dim backup As String = dbFolder & "_backup"
        Directory.CreateDirectory(backup)
        File.Copy(Path.Combine(dbFolder, "talleNex.mdb"), Path.Combine(backup, "talleNex.mdb"))
        Execute(cs, "insert into emp_common_master (id,name,tag_type) values (90,'After backup','GRADE')")
        G_strDbPath = dbFolder : G_strAppMode = "Server" : strDbtype = "ACCESS"
        Using main As New TimeMain1()
            ' The folder is chosen in the dialog, then Yes to both questions, OK to the last box.
            Answering("DialogForm", Sub(f)
                                        CType(f.GetType().GetField("owner", Hidden).GetValue(f), FolderBrowserDialog).SelectedPath = backup
                                        f.DialogResult = DialogResult.OK
                                    End Sub,
                      Sub() Answering("MessageBoxForm", Sub(f) f.DialogResult = If(f.Text = "Do you?", DialogResult.Yes, DialogResult.OK),
                                      Sub() GetType(TimeMain1).GetMethod("RestoreDatabase", Hidden).Invoke(main, Nothing)))
            ' The restore ends with Application.Exit: its quit message, taken here, would end the next
            ' test's dialog.
            Application.DoEvents()
        End Using
        Assert.Equal(0, Query(cs, "select * from emp_common_master where id=90").Rows.Count)
    End Sub

    ' frmImportTxtNew refuses the punch import on Access unless dates are dd/MM/yyyy and times
    ' HH:mm:ss, the format that the program's commands (README) run it in.
    <Fact>
    Public Sub PunchImportFromFileAcceptsTheRegionalFormat()
        Theme()
        NewDatabase()
        Dim shown As New List(Of String)
        Using form As New frmImportTxtNew("ACCESS")
            Answering("MessageBoxForm", Sub(f)
                                            shown.Add(f.Text)
                                            f.DialogResult = DialogResult.OK
                                        End Sub, AddressOf form.Show)
        End Using
        Assert.Empty(shown)
    End Sub
End Class
