Imports System.Windows.Forms

Public Class MyProgress
    Private i As Short = 1

#Region " Variables "
    '<summary>
    ' Used for the SendMessage and ReleaseCapture functions.
    '</summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

    '<summary>
    ' Holds the Message Code for the Mouse Button Down.
    ' Note: Do not edit this variable.
    '</summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1

    '<summary>
    ' Holds the Caption Value.
    ' Note: Do not edit this variable.
    '</summary>
    Public Const HT_CAPTION As Integer = &H2

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent( ) call

    End Sub
    Public Sub New(ByVal val As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Label1.Text = val

        'Add any initialization after the InitializeComponent( ) call

    End Sub

    Private Sub progress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objColor As Color
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, objColor, gGridRowColor, gGridRowAltColor)
        Catch ex As Exception

        Finally
            MyPicture.Refresh()
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        End Try
    End Sub
    Public Sub show_data(ByVal val As String)

        Label1.Text = val
        Me.Show()
        ' Shown and gone with no idle between, so it is watched here as Main watches the open forms.
        WatchFormClosed(Me, EventArgs.Empty)
        Application.DoEvents()
    End Sub

    Public Sub FillText(ByVal val As String)
        Label1.Text = val
        Label1.Refresh()
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim objToolStip As Control = CType(sender, Control)
        If objToolStip.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Gray, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If

        System.GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

End Class
