' Lets the user enter an FTP server address, user name, password and email, loads them from
' FTPstart_up.ini through ReadDecriptFile and writes them back through SaveEncriptFile as one
' caret-separated record. Load fills the text boxes and hooks Paint and Resize so a blue border is
' drawn around the form, and the header panel lets the user drag it. Saving runs CheckControl
' first, so nothing reaches disk unless every check passes. Upload sends a file over FTP using the
' server, user and password fields held by the form.
Imports System.Net
Imports System.IO

Public Class frmFtpSetting

    ''' <summary>
    ''' Server, user and password values that Upload reads to build the request address and
    ''' credentials.
    ''' </summary>
    Dim strServerIP As String
    Dim strUserID As String
    Dim strPassword As String
    Dim strEmail As String
    Dim strFTP_ServerInfo As String
    Dim df As New MyProgress

    Dim strSplitData() As String
    ''' <summary>
    ''' A mouse-press message for the non-client area; sent with HT_CAPTION, it makes Windows treat
    ''' a click as a press on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    'Drag Form
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Draws only when the form itself raised Paint, which is checked by comparing the sender's
    ''' name with the form's. Width and height minus one keep the outline inside the client area: a
    ''' 300 by 200 form gets a rectangle at 0,0 spanning 299 by 199, so its right and bottom edges
    ''' fall on the last pixel column and row.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control
        c = CType(sender, Control)
        If c.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Repaints the whole form on resize so the border is redrawn at the new edges instead of
    ''' staying at the old size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        'To Drag Form with Small Header 
        ReleaseCapture()
        ' ReleaseCapture first drops the mouse capture that the panel took on the press. The
        ' message then starts the system window move, so the form follows the mouse until the
        ' button is released.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Color.Empty, gGridRowColor, gGridRowAltColor)
            If System.IO.File.Exists(G_AplPath & "\FTPstart_up.ini") = True Then
                'Read FTP Server Details from file
                strSplitData = ReadDecriptFile(G_AplPath & "\FTPstart_up.ini").ToString().Split("^"c)
                txtServerIP.Text = strSplitData(0).ToString()
                txtUsername.Text = strSplitData(1).ToString()
                txtPassword.Text = strSplitData(2).ToString()
                txtEmail_ID.Text = strSplitData(3).ToString()
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Streams the file to the server root under its own name, in binary mode, with the content
    ''' length set to the file size and the connection closed after the request.
    ''' </summary>
    Private Sub Upload(ByVal filename As String)
        'Path of the file to be sent
        Dim fileInfo As FileInfo = New FileInfo(filename)
        Dim url As String = "ftp://" & Me.strServerIP & "/" & fileInfo.Name

        'Creating FTP Request
        Dim reqFtp As FtpWebRequest = CType(WebRequest.Create(New Uri("ftp://" & Me.strServerIP & "/" & fileInfo.Name)), FtpWebRequest)
        'Add the user credentials(username and password)
        reqFtp.Credentials = New NetworkCredential(Me.strUserID, Me.strPassword)

        'Close the connection after the request
        reqFtp.KeepAlive = False

        'Selecting the command for upload 
        reqFtp.Method = WebRequestMethods.Ftp.UploadFile

        'Choose transfer type
        reqFtp.UseBinary = True

        'Mention the file's size
        reqFtp.ContentLength = fileInfo.Length

        Dim buffLength As Integer = 2048

        Dim buff(buffLength - 1) As Byte

        Dim fs As FileStream = fileInfo.OpenRead()
        Dim strm As Stream = Nothing
        Try
            strm = reqFtp.GetRequestStream()

            ' Read returns the number of bytes actually copied, so a 5000-byte file goes out as
            ' 2048, 2048 and 904 bytes, and the loop ends when Read returns 0.
            Dim contentLen As Integer = fs.Read(buff, 0, buffLength)

            'Reading file and copying into networkstream
            While (contentLen <> 0)
                strm.Write(buff, 0, contentLen)
                contentLen = fs.Read(buff, 0, buffLength)
            End While
        Catch ex As Exception
            ' Errors are shown in a message box and not rethrown, and the Finally still closes
            ' both streams.
            MessageBox.Show(ex.Message, "Upload Error")
        Finally
            'Closing the network stream
            If strm IsNot Nothing Then strm.Close()
            fs.Close()
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        'Add Server Info.
        Try
            If CheckControl() = False Then Exit Sub 'check Controls validation
            strFTP_ServerInfo = String.Empty
            ' Each field is followed by a caret, including the last one, which is the layout that
            ' Form4_Load splits. The user name is kept untrimmed, while the other three fields are
            ' trimmed.
            strFTP_ServerInfo = strFTP_ServerInfo & txtServerIP.Text.Trim() & "^"
            strFTP_ServerInfo = strFTP_ServerInfo & txtUsername.Text & "^"
            strFTP_ServerInfo = strFTP_ServerInfo & txtPassword.Text.Trim() & "^"
            strFTP_ServerInfo = strFTP_ServerInfo & txtEmail_ID.Text.Trim() & "^"
            ' The new settings are written to a temporary file first, and the old file is replaced
            ' only after that write succeeds.
            Dim strTmpPath As String = G_AplPath & "\FTPstart_up.ini.tmp"
            ' A leftover temporary file is removed because File.Move throws when its destination
            ' exists, which is also why the old ini is deleted before the move.
            If System.IO.File.Exists(strTmpPath) = True Then
                System.IO.File.Delete(strTmpPath)
            End If

            If SaveEncriptFile(strTmpPath, strFTP_ServerInfo) = True Then
                If System.IO.File.Exists(G_AplPath & "\FTPstart_up.ini") = True Then
                    System.IO.File.Delete(G_AplPath & "\FTPstart_up.ini")
                End If
                System.IO.File.Move(strTmpPath, G_AplPath & "\FTPstart_up.ini")
                MessageBox.Show("FTP Settings Save Successfully...!", "Record saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Else
                ' On failure the existing ini is left untouched and the form stays open for
                ' another try.
                MessageBox.Show("Sorry...! FTP Settings not applied...!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes, and each Exit Function leaves with the default
    ''' False. The checks run in field order and stop at the first failure, so ep marks one field at
    ''' a time.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If IsInvalidField(txtServerIP, ep, "FTP Server IP is Required", "Require!") = False Then
            Exit Function
        End If
        If IsInvalidField(txtUsername, ep, "User Name is Required !", "Require!") = False Then
            Exit Function
        End If

        If IsInvalidField(txtPassword, ep, "Password is Required!", "Require!") = False Then
            Exit Function
        End If
        If IsInvalidField(txtEmail_ID, ep, "A Valid Email ID is Required !", "Require!") = False Then
            Exit Function
        End If

        If txtEmail_ID.Text.Trim().Length > 0 Then
            If ValidateEmail(txtEmail_ID, "Please enter a valid email id") = False Then
                Exit Function
            End If
        End If

        Return True
    End Function

End Class
