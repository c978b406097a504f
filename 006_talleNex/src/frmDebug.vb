''' <summary>
''' Fills a rich text box with a diagnostic report when the form is created: product name and
''' version, loaded assemblies sorted by display name, OS name and version, free and total physical
''' and virtual memory, and an "Error Output:" heading that other text can follow. On load the form
''' applies the shared theme colors. It then grows to fit the report, capped by the screen's working
''' area, and recenters. The copy button and menu item both place the report on the clipboard as
''' plain text and as RTF.
''' </summary>
Public Class frmDebug

#Region "Sorter for loaded assemblies"

    Private Class AsmComparer
        Implements IComparer(Of System.Reflection.Assembly)

        Public Function Compare(ByVal x As System.Reflection.Assembly, ByVal y As System.Reflection.Assembly) As Integer Implements System.Collections.Generic.IComparer(Of System.Reflection.Assembly).Compare
            ' Orders by the full display string (name, version, culture, public key token), using
            ' the current culture's string comparison.
            Return String.Compare(x.ToString, y.ToString)
        End Function
    End Class

#End Region

    Public Sub New()
        ' Any statement that throws is skipped, so the rest of the report is still written.
        On Error Resume Next

        InitializeComponent()

        rtfError.AppendText("Product Name:      " & My.Application.Info.ProductName & vbNewLine)
        rtfError.AppendText("Product Version:   " & My.Application.Info.Version.ToString & vbNewLine)

        Dim arrAsm As New List(Of System.Reflection.Assembly), asmList As System.Reflection.Assembly
        For Each asmList In My.Application.Info.LoadedAssemblies
            arrAsm.Add(asmList)
        Next

        Dim Sorter As New AsmComparer
        arrAsm.Sort(Sorter)

        rtfError.AppendText(vbNewLine)

        For Each asm As System.Reflection.Assembly In arrAsm
            ' Case-insensitive path comparison leaves the running executable out of the list.
            If asm.Location.ToUpper = Application.ExecutablePath.ToUpper Then Continue For

            rtfError.AppendText("Loaded Assembly:   " & asm.ToString & vbNewLine)
        Next

        rtfError.AppendText(vbNewLine)

        rtfError.AppendText("OS Name:           " & My.Computer.Info.OSFullName & vbNewLine)
        rtfError.AppendText("OS Version:        " & My.Computer.Info.OSVersion & vbNewLine)

        rtfError.AppendText("Physical Memory:   " & FormatBytes(My.Computer.Info.AvailablePhysicalMemory) & " / " & FormatBytes(My.Computer.Info.TotalPhysicalMemory) & " (Free / Total)" & vbNewLine)
        rtfError.AppendText("Virtual Memory:    " & FormatBytes(My.Computer.Info.AvailableVirtualMemory) & " / " & FormatBytes(My.Computer.Info.TotalVirtualMemory) & " (Free / Total)" & vbNewLine)

        rtfError.AppendText(vbNewLine)

        rtfError.AppendText("Error Output:" & vbNewLine)
    End Sub

    ''' <summary>
    ''' Thresholds are powers of 1000 but divisors are powers of 1024. For example, 999,999 bytes
    ''' gives 976.56KB and 1,500,000 bytes gives 1.43MB.
    ''' </summary>
    Private Function FormatBytes(ByVal bytes As Long) As String
        If bytes < 1000 Then
            Return bytes & "B"
        ElseIf bytes < 1000000 Then
            Return FormatNumber(bytes / 1024, 2) & "KB"
        ElseIf bytes < 1000000000 Then
            Return FormatNumber(bytes / (1024 ^ 2), 2) & "MB"
        Else
            Return FormatNumber(bytes / (1024 ^ 3), 2) & "GB"
        End If
    End Function

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        btnCopy_Click(btnCopy, e)
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' Setting both Text and Rtf formats lets the paste target choose plain or formatted text.
        My.Computer.Clipboard.Clear()
        Dim data As New DataObject
        data.SetData(DataFormats.Text, rtfError.Text)
        data.SetData(DataFormats.Rtf, rtfError.Rtf)
        My.Computer.Clipboard.SetDataObject(data)
    End Sub

    Private Sub frmDebug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
        ' Set after the theme call, so a failure in Apply_theme is not suppressed here.
        On Error Resume Next

        Dim wLimit As String = ""
        ' Picks the longest line by character count, not by rendered width.
        For Each line As String In rtfError.Lines
            If line.Length > wLimit.Length Then
                wLimit = line
            End If
        Next

        Dim g As Graphics = rtfError.CreateGraphics
        Dim L As Integer = CInt(g.MeasureString(wLimit, rtfError.Font).Width) + 88
        Dim H As Integer = CInt(g.MeasureString(rtfError.Text, rtfError.Font).Height) + 200
        g.Dispose()
        Dim Scr As Screen = Screen.FromControl(Me)

        ' The form only grows; one already large enough keeps its size and position. On a
        ' 1920-pixel-wide working area, L = 2500 is capped to 1832 and Left becomes 960 - 916 =
        ' 44.
        If Me.Width < L Then
            If L < Scr.WorkingArea.Width - 88 Then
                Me.Width = L
            Else
                Me.Width = Scr.WorkingArea.Width - 88
            End If
            Me.Left = Scr.WorkingArea.Left + (((Scr.WorkingArea.Width / 2)) - ((Me.Width / 2)))
        End If

        If Me.Height < H Then
            If H < Scr.WorkingArea.Height - 88 Then
                Me.Height = H
            Else
                Me.Height = Scr.WorkingArea.Height - 88
            End If
            Me.Top = Scr.WorkingArea.Top + (((Scr.WorkingArea.Height / 2)) - ((Me.Height / 2)))
        End If
    End Sub

End Class
