''' <summary>
''' A borderless password prompt that passes the typed text to listeners through the getPassword
''' event, or "CANCEL" when dismissed. The tag given to the constructor selects the mode. With
''' "RENEW_TRIAL", loading shows the day-count fields, and the login button compares the password
''' case-insensitively with strQueryAnalyzerPassword before GetTrialLicense saves a trial license.
''' In any other mode the login button closes the form after raising the event. A gray one-pixel
''' border is painted on each repaint.
''' </summary>
Public Class frmQueryLogin

    ''' <summary>
    ''' Only the exact value "RENEW_TRIAL" changes behaviour; the empty default and any other value
    ''' give plain login mode.
    ''' </summary>
    Private strTag As String
    Public Sub New(Optional ByVal strTag_ As String = "")
        strTag = strTag_
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

#Region "For Moving Form"
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
#End Region

#Region "Delegate Defination"
    Public Event getPassword(ByVal str As String)
#End Region

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        ' The event fires before the mode check, so listeners get the text even when a wrong trial
        ' password keeps the form open.
        RaiseEvent getPassword(txtPassword.Text)
        If strTag = "RENEW_TRIAL" Then
            If txtPassword.Text.ToUpper = strQueryAnalyzerPassword.ToUpper Then
                GetTrialLicense()
            Else
                MessageBox.Show("Please Enter Correct Password", GetCaption(Caption.Require), MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                txtPassword.Focus()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent getPassword("CANCEL")
        Me.Close()
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        Try
            ' Key value 13 is Enter; this path raises the event and closes in every mode, without
            ' the trial-mode password comparison.
            If e.KeyValue = 13 Then
                RaiseEvent getPassword(txtPassword.Text)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmQueryLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, gTimeMainText, Nothing, Nothing)
        If strTag = "RENEW_TRIAL" Then
            lblTrialDays.Visible = True
            txtDays.Visible = True
        End If
        AddHandler Me.Paint, AddressOf BorderPaint
        ' Invalidating on resize makes BorderPaint redraw the border at the new size.
        AddHandler Me.Resize, AddressOf Invalidate
    End Sub
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim formRef As Control
        formRef = sender
        If formRef.Name = Me.Name Then
            Using borderPen As New Pen(Color.Gray)
                ' The last pixel is at width minus one, so a 300 by 200 form gets a rectangle from
                ' 0,0 to 299,199 that stays inside the client area.
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Runs on every mouse move; while the left button is held, releasing capture and sending a caption hit lets the system drag
    ''' the borderless form.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, Label2.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub

    Private Sub GetTrialLicense()
        Try
            If MessageBox.Show("Are you sure to make this license as Trial", "Trial Version", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

            Dim Days_ As Integer = 0
            If txtDays.Text.Trim.Length = 0 Then
                Days_ = 0
            Else
                ' Non-numeric text makes CInt throw, so nothing is saved and the catch reports the
                ' error; an empty box passes 0.
                Days_ = CInt(txtDays.Text.Trim)
            End If

            Save_DemoLic(Days_)
            MessageBox.Show("License updated in Trial mode... Please Restart the Application", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The application exits right after saving because the message tells the user to
            ' restart.
            Application.Exit()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
