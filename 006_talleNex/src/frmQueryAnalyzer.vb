' Runs ad hoc queries behind a password check in a borderless, draggable window. On load, a modal
' login dialog sends the typed text back through GetPassword. A case-insensitive match with
' m_Variable.strQueryAnalyzerPassword reveals the query controls, and "CANCEL" returns to the home
' screen. Execute, or F5 in the query box, sends the selected text or else the whole text through
' BCLCommonMaster and binds the returned table to the grid. blnWindowState is shared by the
' minimize button and the resize handler so that the border is not repainted while minimized.
Imports BCLWorkforce
Public Class frmQueryAnalyzer
    Dim strQuery As String = String.Empty
    Dim strError As String = String.Empty
    Dim DS As DataSet
    Dim DT As DataTable
    ''' <summary>
    ''' Set only by the constructor and defaulting to "SQL", this value is passed to
    ''' BCLCommonMaster, to ExecuteQuery and to the log report; "ACCESS" in any case disables the
    ''' log button.
    ''' </summary>
    Dim strDatabaseType As String
    ''' <summary>
    ''' Filled only by the GetPassword callback while the login dialog is open; if the dialog never
    ''' raises it, the value stays Nothing and the ToUpper call in Load throws, which the Load catch
    ''' reports.
    ''' </summary>
    Private strPassword As String
    ''' <summary>
    ''' Raised from FormClosed so the owner learns the window is gone, whichever path closed it.
    ''' </summary>
    Public Event MyClose()
    '---------------------For making form Movable
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, _
        ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    ''' <summary>
    ''' Sending a left-button press on HT_CAPTION makes Windows treat the click as a press on a
    ''' title bar and start its own window move.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = 2
    '-----------------------
    Private Sub frmQueryAnalyzer_InputLanguageChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.InputLanguageChangingEventArgs) Handles Me.InputLanguageChanging
    End Sub
    Private Sub frmQueryAnalyzer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            ' The query controls stay hidden until the password check below passes.
            HideAll()
            lblError.Text = ""
            Dim frmLogin As New frmQueryLogin("")
            ' The handler must be attached before ShowDialog, because the dialog raises
            ' GetPassword while it is still modal.
            AddHandler frmLogin.GetPassword, AddressOf GetPassword
            frmLogin.ShowDialog()
            If strPassword.ToUpper = m_Variable.strQueryAnalyzerPassword.ToUpper Then
                ShowAll()
                txtQuery.Focus()
            ElseIf strPassword.ToUpper = "CANCEL" Then
                Me.Close()
                myStartupForm.MYHome()
            Else
                If strPassword.ToUpper = "ACTIVATE" And strDatabaseType = "SQL" Then

                Else
                    MessageBox.Show("Please Enter Correct Password", GetCaption(Caption.Require), MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                    Me.Close()
                    myStartupForm.MYHome()
                End If
            End If
            ' Both handlers are attached after the password check, whichever branch ran.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub HideAll()
        btnExecute.Visible = False
        txtQuery.Visible = False
        dgvResult.Visible = False
        lblError.Visible = False
    End Sub
    Private Sub ShowAll()
        btnExecute.Visible = True
        txtQuery.Visible = True
        dgvResult.Visible = True
        lblError.Visible = True
    End Sub
    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        ' A blank or whitespace-only query does nothing.
        If txtQuery.Text.Trim = "" Then Exit Sub
        Dim objCommon As New BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
        ' The Using block disposes objCommon after each run, even when the query fails.
        Using objCommon
            Try
                DS = New DataSet
                DT = New DataTable
                dgvResult.DataSource = Nothing
                strError = ""
                lblError.Text = ""
                ' A selection takes precedence, but a selection of only spaces falls back to the
                ' whole text; selecting "SELECT 1" in a box holding two statements runs only that
                ' one.
                If txtQuery.SelectedText.Trim = String.Empty Or String.IsNullOrEmpty(txtQuery.SelectedText) Then
                    strQuery = txtQuery.Text
                Else
                    strQuery = txtQuery.SelectedText
                End If

                ' Any message shown by the catch below comes from whatever ExecuteQuery leaves in
                ' strError, because the exception text itself is not displayed.
                objCommon.ExecuteQuery(strQuery.Trim, strError, DT, strDatabaseType)
                DS.Tables.Add(DT)
                DT.Dispose()
                dgvResult.DataSource = DT
                dgvResult.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                dgvResult.ReadOnly = True
                dgvResult.AllowUserToResizeRows = False

                ' Counts appear only for non-empty results; 3 rows and 2 columns give "Total Row =
                ' 3  And Total Columns =  2", and an empty result leaves the label blank.
                If DT.Rows.Count > 0 Then
                    lblError.Text = "Total Row = " & DT.Rows.Count & "  And Total Columns =  " & DT.Columns.Count
                    lblError.ForeColor = Color.White
                End If
            Catch ex As Exception
                lblError.Text = strError
            End Try
        End Using
    End Sub
    Private Sub frmQueryAnalyzer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RaiseEvent MyClose()
    End Sub
    Private Sub GetPassword(ByVal str As String)
        strPassword = str
    End Sub
    Private Sub txtQuery_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtQuery.KeyDown
        Try
            If e.KeyValue = Windows.Forms.Keys.F5 Then
                ' F5 reuses the button's handler, so it follows the same selection and error
                ' rules.
                btnExecute_Click(Me, e)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub BorderPaint(sender As Object, e As System.Windows.Forms.PaintEventArgs)
        Dim thisControl As System.Windows.Forms.Control
        thisControl = CType(sender, System.Windows.Forms.Control)
        ' The border is drawn only when the form itself raised Paint.
        If thisControl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Gray)
                ' One is subtracted because DrawRectangle includes its right and bottom edge; on a
                ' 400-pixel-wide form the border spans x from 0 to 399.
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(sender As Object, e As System.EventArgs)
        ' Once btn_Minimize has set this flag, resizes no longer repaint the border while the
        ' form stays minimized. The first resize after a restore clears it again.
        If blnWindowState Then
            If Me.WindowState = FormWindowState.Minimized Then Exit Sub
            blnWindowState = False
        End If
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' The handler runs on mouse move, not mouse down, so a left-button drag over the header or the
    ''' form body releases the capture and hands the move to Windows.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Lbl_Header.MouseMove, MyBase.MouseMove
        If e.Button <> MouseButtons.Left Then Exit Sub
        Call ReleaseCapture()
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub btn_ViewLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ViewLog.Click
        ' The log report is not offered for an Access database; the comparison ignores case.
        If strDatabaseType.ToUpper = "ACCESS" Then
            Exit Sub
        End If
        Dim rpt As New frm_logReport("LOG REPORT", "Log Report (Master/Transaction)", 25, strDatabaseType)
        rpt.ShowInTaskbar = False
        rpt.ShowDialog()
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The database type is stored before InitializeComponent, so it is set before Load reads it.
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
    Private Sub btn_Trial_Click(sender As Object, e As EventArgs) Handles btn_Trial.Click
        Try
            Dim strAppliPath As String = String.Empty
            strAppliPath = G_AplPath
            ' The trial switch requires the GetTrial.txt marker in G_AplPath and an explicit Yes
            ' from the user.
            If System.IO.File.Exists(strAppliPath & "\GetTrial.txt") = True Then
                If MessageBox.Show("Are you sure to make this license as Trial", "Trial Version", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
                ' The marker file is deleted after saving, so repeating the switch needs the file
                ' to be placed there again.
                Call LicRegConfig.Save_DemoLic(7)
                IO.File.Delete(strAppliPath & "\GetTrial.txt")
                MessageBox.Show("License updated in Trial mode... Please Restart the Application", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Sorry... License not updated as trial mode", "File missing", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#Region "Minimize Control"
    ''' <summary>
    ''' The minimize button sets this flag and the resize handler clears it.
    ''' </summary>
    Private blnWindowState As Boolean
    Private Sub btn_Minimize_Click(sender As Object, e As EventArgs) Handles btn_Minimize.Click
        Try
            ' The flag is set before minimizing so that the Resize raised by the minimize skips
            ' the repaint.
            blnWindowState = True
            Me.WindowState = FormWindowState.Minimized
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' EXCEPTION IN GRID WHILE CLICKING ON THE COLUMNS HEAD
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvResult_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvResult.DataError

    End Sub
End Class
