' Collects Oracle connection settings in a dialog, checks them by opening a real connection, and
' stores them in Oraclestart_up.ini under G_AplPath. On load, any saved file is read back through
' ReadDecriptFile and split into the text boxes. Test builds a connection string from the boxes
' and turns Apply on or off by the result. Apply joins the six fields with "^", writes them
' through SaveEncriptFile and copies them into the G_ globals. Both Test and Apply run
' CheckControl first, so neither step runs while a field is blank.
Imports Oracle.DataAccess.Client

Public Class frmOracleConfig

    Public Ora_ConString As String
    Public Ora_strAuthMode As String
    Public Ora_strInstanceNm As String
    Public Ora_strServerNm As String
    Public Ora_strDbUserNm As String
    Public Ora_strDbPassword As String
    Public Ora_strDatabaseNm As String
    Public strOracle_Port As String
    Public Ora_strDbPath As String
    Public Ora_strServerInfo As String
    ''' <summary>
    ''' Replaced by a new instance on each Apply and disposed whether saving succeeds or throws.
    ''' </summary>
    Private df As MyProgress = New MyProgress()
    ''' <summary>
    ''' Holds the parts of the saved file after splitting on "^"; filled only in Load.
    ''' </summary>
    Private strSplitData() As String
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the click as a press on the
    ''' title bar, which lets the header drag the form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, _
    ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Try
            OracleConTest()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OracleConTest()
        Try
            ' CheckControl marks the first blank field with the error provider, so nothing is
            ' built or opened in that case.
            If CheckControl() = False Then Exit Sub

            Ora_strServerNm = txt_OraHostName.Text.Trim
            strOracle_Port = txt_OraPortNumber.Text.Trim
            Ora_strDbUserNm = txt_OraUserName.Text.Trim
            Ora_strDbPassword = txt_OraPassword.Text.Trim
            Ora_strInstanceNm = txt_OraServiceName.Text.Trim
            ' For host db1, port 1521 and service orcl this yields (HOST=db1)(PORT=1521) inside
            ' ADDRESS and (SERVICE_NAME=orcl) inside CONNECT_DATA, followed by the user and
            ' password pairs.
            Ora_ConString = "Data Source=(DESCRIPTION=" & _
               "(ADDRESS_LIST=" & _
               "(ADDRESS=(PROTOCOL=TCP)(HOST=" & Ora_strServerNm & ")(PORT=" & strOracle_Port & ")))" & _
               "(CONNECT_DATA=(SERVER=DEDICATED)(SERVICE_NAME=" & Ora_strInstanceNm & ")));" & _
               "User Id=" & Ora_strDbUserNm & ";Password=" & Ora_strDbPassword & ";"

            ' Using closes the connection once the test ends, so no session stays open; only the
            ' enabled state of Apply carries the result forward.
            Using Conn As New OracleConnection(Ora_ConString)
                Try
                    Conn.Open()
                    MessageBox.Show("Successfully Connected", "verified",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnApply.Enabled = True

                Catch ex As Exception
                    ' Any failure to open ends up here with one generic message, and Apply is
                    ' turned off until a later test succeeds.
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
    ''' Exit Function returns the default False. The first box for which IsInvalidField returns
    ''' False therefore stops the checks, and later boxes are not marked. The table name is required
    ''' here even though the test connection does not use it.
    ''' </summary>
    Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsInvalidField(txt_OraHostName, ep, "Server Name is Required", "Require!") Then Exit Function
        If Not IsInvalidField(txt_OraUserName, ep, "User Name is Required !", "Require!") Then Exit Function
        If Not IsInvalidField(txt_OraPassword, ep, "Password is Required!", "Require!") Then Exit Function
        If Not IsInvalidField(txt_OraPortNumber, ep, "Port number is Required !", "Require!") Then Exit Function
        If Not IsInvalidField(txt_OraServiceName, ep, "Oracle Service Name is Required!", "Require!") Then Exit Function
        If Not IsInvalidField(txt_OracleTableName, ep, "Oracle Table Name is Required !", "Require!") Then Exit Function

        Return True
    End Function

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try

            If CheckControl() = False Then Exit Sub
            df = New MyProgress
            df.show_data("Please Wait ...")

            ' Reset first so repeated Apply clicks do not append to earlier text. The order must
            ' match the indexes Load reads back: host, user, password, port, service, table.
            Ora_strServerInfo = String.Empty

            G_strServerNm = txt_OraHostName.Text.Trim
            Ora_strServerInfo += txt_OraHostName.Text.Trim & "^"
            G_strDbUserNm = txt_OraUserName.Text.Trim
            Ora_strServerInfo += txt_OraUserName.Text & "^"
            G_strDbPassword = txt_OraPassword.Text.Trim
            Ora_strServerInfo += txt_OraPassword.Text.Trim & "^"
            strOracle_Port = txt_OraPortNumber.Text.Trim
            Ora_strServerInfo += txt_OraPortNumber.Text.Trim & "^"
            G_strInstanceNm = txt_OraServiceName.Text.Trim
            Ora_strServerInfo += txt_OraServiceName.Text.Trim & "^"
            Ora_strServerInfo += txt_OracleTableName.Text.Trim


            ' Writing to a temporary file first leaves the existing ini untouched if saving fails.
            ' Any temp file left from an earlier run is removed before the save.
            Dim strTmpFile As String = G_AplPath + "\Oraclestart_up.ini.tmp"
            If IO.File.Exists(strTmpFile) Then
                IO.File.Delete(strTmpFile)
            End If

            df.Dispose()
            If SaveEncriptFile(strTmpFile, Ora_strServerInfo) = True Then
                ' File.Move throws when the target already exists, so the old file is deleted just
                ' before the move.
                If IO.File.Exists(G_AplPath + "\Oraclestart_up.ini") Then
                    IO.File.Delete(G_AplPath + "\Oraclestart_up.ini")
                End If
                IO.File.Move(strTmpFile, G_AplPath + "\Oraclestart_up.ini")
                MessageBox.Show("Database Settings Save Successfully...!", "Record saved",
                  MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()

            Else
                MessageBox.Show("Sorry...! Database Settings not applied...!", "Try again",
                  MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            ' The progress form is disposed here too, so it does not stay on screen after an
            ' error.
            df.Dispose()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = DirectCast(sender, Control)
        ' The border is drawn only when the sender is the form itself, along its outer edge at the
        ' current size.
        If ctrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.SkyBlue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Hooked to Resize so the whole form repaints and the border follows the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ' Dragging the form by its header is blocked while blnWizardOn is True.
        If blnWizardOn = True Then
            Exit Sub
        End If

        ' The mouse capture is released first; otherwise the window keeps the mouse and the
        ' synthetic caption press does not start a move.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub frmOracleConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

        If IO.File.Exists(G_AplPath & "\Oraclestart_up.ini") Then
            ' The file holds six fields split on "^", in the order Apply writes them. Fewer than
            ' six parts makes the indexing below throw. Only the password may hold a "^" (host,
            ' user, port, service and table names can't), so the two parts before it and the
            ' three after it are the other fields, and the parts between make the password.
            strSplitData = ReadDecriptFile(G_AplPath & "\Oraclestart_up.ini").ToString.Split("^"c)
            txt_OraHostName.Text = strSplitData(0).ToString()
            txt_OraUserName.Text = strSplitData(1).ToString()
            txt_OraPassword.Text = String.Join("^", strSplitData, 2, strSplitData.Length - 5)
            txt_OraPortNumber.Text = strSplitData(strSplitData.Length - 3).ToString()
            txt_OraServiceName.Text = strSplitData(strSplitData.Length - 2).ToString()
            txt_OracleTableName.Text = strSplitData(strSplitData.Length - 1).ToString()
        End If
        ' Handlers are attached after the fields are filled, once each time the form loads.
        AddHandler Me.Paint, AddressOf Me.BorderPaint
        AddHandler Me.Resize, AddressOf Me.Invalidate
    End Sub
End Class
