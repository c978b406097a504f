''' <summary>
''' Shows an about dialog that, on load, applies the shared theme colours and fills labels with the
''' days left until the validity date and the serial and version strings held in shared variables.
''' Pressing the mouse on the header label or panel lets the user drag the window, and the close
''' button returns to the startup form's home screen.
''' </summary>
Public Class frmAbout
    'To move this form
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = 161
    Public Const HT_CAPTION As Integer = 2

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            ' Counts calendar days from today's date to the validity date, so a date ten days
            ' ahead gives 10 and a date already past gives a negative number.
            intDaysLeft = DateDiff(DateInterval.Day, Now.Date, dtValidity.Date)
            lblDaysLeft.Text = intDaysLeft.ToString + " Days Remaining"
            lbl_SerialNo.Text = strProdSerial
            lbl_SerialNo.Refresh()
            lbl_Version.Text = strVersion
            lbl_Version.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim link As String = "http://www.tallenex.example"
        Process.Start(link)
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        ' This form is closed before control returns to the home screen.
        Me.Close()
        myStartupForm.MYHome()
    End Sub

    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub


    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()


    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ' The label or panel holds the mouse capture after MouseDown, so it is released first to
        ' let Windows run its own caption-drag loop.
        Call ReleaseCapture()
        ' Sending a non-client left-button-down with the caption hit code makes Windows move the
        ' form as if its title bar were dragged.
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
