''' <summary>
''' A small window that Popup raises from the bottom right corner of the screen: a header band,
''' an image, a title and a text, in the given colours, fonts and paddings. It rises over
''' AnimationDuration ms (when Scroll is set; else it just appears), stays Delay ms, then goes down
''' again. A click on it raises Click; its close button closes it at once.
''' </summary>
Public Class PopupNotifier
    Inherits Component

    ''' <summary>
    ''' Raised only from OnWindowClick, that is, on a left click anywhere in the window outside the
    ''' close box.
    ''' </summary>
    Public Event Click As EventHandler

    Public Property TitleText As String
    Public Property ContentText As String
    Public Property TitleFont As Font = SystemFonts.CaptionFont
    Public Property ContentFont As Font = SystemFonts.MessageBoxFont
    Public Property TitleColor As Color = Color.Black
    Public Property ContentColor As Color = Color.Black
    Public Property HeaderColor As Color = SystemColors.ActiveCaption
    Public Property BodyColor As Color = SystemColors.Control
    ''' <summary>
    ''' This height in pixels sets the header band. The close box, the image and the title are all
    ''' placed below it.
    ''' </summary>
    Public Property HeaderHeight As Integer = 9
    Public Property Image As Image
    Public Property ImageSize As Size = New Size(32, 32)
    Public Property TitlePadding As Padding
    Public Property ContentPadding As Padding
    Public Property ImagePadding As Padding
    ''' <summary>
    ''' The window takes this size when Popup creates it. The slide in Timer_Tick reads Size.Height
    ''' again on every tick.
    ''' </summary>
    Public Property Size As Size = New Size(400, 100)
    Public Property ShowCloseButton As Boolean = True
    ''' <summary>The menu the window shows on a right click.</summary>
    Public Property OptionsMenu As ContextMenuStrip
    ''' <summary>
    ''' The Delay is counted from the end of the rise, not from Popup. With 3000 and 1000, the
    ''' window closes about 5000 ms after Popup.
    ''' </summary>
    Public Property Delay As Integer = 3000
    Public Property AnimationInterval As Integer = 10
    Public Property AnimationDuration As Integer = 1000
    Public Property Scroll As Boolean = True

    ''' <summary>
    ''' Holds at most one window. Popup closes the previous one before making the next.
    ''' </summary>
    Private _window As NotifierWindow
    Private WithEvents _timer As New Timer
    Private _rising As Boolean
    ''' <summary>
    ''' Wall-clock start of the current phase. It is reset when the rise ends, so the fall is timed
    ''' from that moment.
    ''' </summary>
    Private _phaseStart As Date

    ''' <summary>Shows the window, starting its rise.</summary>
    Public Sub Popup()
        ' Calling Popup again closes the window on screen and restarts the whole sequence with a
        ' new window.
        If _window IsNot Nothing Then _window.Close()
        _window = New NotifierWindow(Me)
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' With Scroll, the window starts just below the working area, out of sight. Otherwise it
        ' appears fully shown, 1 px from the right and bottom edges. For example, with a 1920x1040
        ' area and a size of 400x100, x is 1519 and y is 1040 (scrolling) or 939.
        _window.Location = New Point(area.Right - Size.Width - 1, If(Scroll, area.Bottom, area.Bottom - Size.Height - 1))
        _window.Show()
        _rising = True
        _phaseStart = Date.Now
        ' A WinForms Timer rejects an Interval below 1, so zero or negative values are raised to
        ' 1.
        _timer.Interval = Math.Max(1, AnimationInterval)
        _timer.Start()
    End Sub

    ''' <summary>Moves the window along: up, a pause of Delay ms, then down and closed.</summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        ' The window may already be gone, for example after its close button. The timer then
        ' simply stops.
        If _window Is Nothing OrElse _window.IsDisposed Then
            _timer.Stop()
            Return
        End If
        Dim elapsed As Double = (Date.Now - _phaseStart).TotalMilliseconds
        Dim duration As Integer = If(_rising, AnimationDuration, Delay + AnimationDuration)
        ' During the fall, shown stays above 1 (clamped to 1) for Delay ms, then drops to 0. For
        ' example, with Delay 3000, AnimationDuration 1000 and elapsed 3500, shown is 0.5 and Top
        ' is Bottom minus CInt(50.5), which is 50.
        Dim shown As Double = If(_rising, elapsed / Math.Max(1, AnimationDuration), 1 - (elapsed - Delay) / Math.Max(1, AnimationDuration))
        ' Without Scroll the window never moves, but the same phases still run, so it stays until
        ' the fall would end.
        If Scroll Then
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            _window.Top = area.Bottom - CInt(Math.Max(0, Math.Min(1, shown)) * (Size.Height + 1))
        End If
        ' Elapsed time comes from the clock, not from counting ticks, so a slow timer shortens the
        ' steps but not the phases.
        If elapsed < duration Then Return
        If _rising Then
            _rising = False
            _phaseStart = Date.Now
        Else
            _timer.Stop()
            _window.Close()
        End If
    End Sub

    Private Sub OnWindowClick()
        RaiseEvent Click(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            _timer.Dispose()
            If _window IsNot Nothing Then _window.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Class NotifierWindow
        Inherits Form

        Private ReadOnly _owner As PopupNotifier
        Private ReadOnly _closeBox As Rectangle

        Public Sub New(ByVal owner As PopupNotifier)
            _owner = owner
            FormBorderStyle = FormBorderStyle.None
            StartPosition = FormStartPosition.Manual
            ShowInTaskbar = False
            TopMost = True
            DoubleBuffered = True
            Size = owner.Size
            ContextMenuStrip = owner.OptionsMenu
            ' The 14x14 box ends 4 px from the right edge and 2 px under the header. It is
            ' computed once, from the window's starting width.
            _closeBox = New Rectangle(Width - 18, owner.HeaderHeight + 2, 14, 14)
        End Sub

        ''' <summary>
        ''' The window shows without taking focus from the active application.
        ''' </summary>
        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim o As PopupNotifier = _owner
            Dim g As Graphics = e.Graphics
            g.Clear(o.BodyColor)
            Using b As New SolidBrush(o.HeaderColor)
                g.FillRectangle(b, 0, 0, Width, o.HeaderHeight)
            End Using
            ' x becomes the left edge of the text column. It is ImagePadding.Left with no image,
            ' or past the image and its right padding with one.
            Dim x As Integer = o.ImagePadding.Left
            If o.Image IsNot Nothing Then
                g.DrawImage(o.Image, New Rectangle(x, o.HeaderHeight + o.ImagePadding.Top, o.ImageSize.Width, o.ImageSize.Height))
                x += o.ImageSize.Width + o.ImagePadding.Right
            End If
            ' Text stops 2 px before the close box, or 2 px before the right edge when the box is
            ' hidden.
            Dim right As Integer = If(o.ShowCloseButton, _closeBox.Left, Width) - 2
            Dim flags As TextFormatFlags = TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix
            Dim title As New Rectangle(x + o.TitlePadding.Left, o.HeaderHeight + o.TitlePadding.Top, right - x - o.TitlePadding.Horizontal, Height)
            ' The title's wrapped height is measured so the content can start under it. A null
            ' title is measured as empty text.
            title.Height = TextRenderer.MeasureText(g, If(o.TitleText, ""), o.TitleFont, title.Size, flags).Height
            TextRenderer.DrawText(g, o.TitleText, o.TitleFont, title, o.TitleColor, flags)
            ' For example, HeaderHeight 9, a one-line title 15 px high and zero paddings put the
            ' content at y = 24.
            Dim top As Integer = title.Bottom + o.TitlePadding.Bottom + o.ContentPadding.Top
            Dim content As New Rectangle(x + o.ContentPadding.Left, top, right - x - o.ContentPadding.Horizontal, Height - top - o.ContentPadding.Bottom)
            TextRenderer.DrawText(g, o.ContentText, o.ContentFont, content, o.ContentColor, flags)
            If o.ShowCloseButton Then
                Using pen As New Pen(Color.Gray, 2)
                    g.DrawLine(pen, _closeBox.Left + 3, _closeBox.Top + 3, _closeBox.Right - 3, _closeBox.Bottom - 3)
                    g.DrawLine(pen, _closeBox.Right - 3, _closeBox.Top + 3, _closeBox.Left + 3, _closeBox.Bottom - 3)
                End Using
            End If
            Using pen As New Pen(Color.Gray)
                g.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then
                ' A left click in the box closes the form, and the next tick then stops the timer.
                ' Anywhere else, the click raises Click. Right clicks are left to OptionsMenu.
                If _owner.ShowCloseButton AndAlso _closeBox.Contains(e.Location) Then Close() Else _owner.OnWindowClick()
            End If
            ' Calling the base keeps MouseClick handlers on the form working.
            MyBase.OnMouseClick(e)
        End Sub
    End Class
End Class
