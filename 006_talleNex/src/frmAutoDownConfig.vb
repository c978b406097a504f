''' <summary>
''' Lets the user switch the automatic device-data downloader on or off, stored as rule 14 of the
''' APP_RULES master table. On load and after each save, Fill_Status reads the rules and sets the
''' check box, status label and signal colour. Saving writes a new rule-14 row from the check box
''' state, then calls Fill_Status again so the screen shows what was stored. The form draws its own
''' blue border and can be dragged by its header while no wizard is running.
''' </summary>
Public Class frmAutoDownConfig
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Holds the whole APP_RULES table from the last read; its DefaultView filter is then narrowed
    ''' to rule 14.
    ''' </summary>
    Private Dt_Rules As New DataTable
    Private strStatus As String
    Private strDatabaseType As String
    Private objDataSet As DataSet

#Region " Procedure & Functions "
    ''' <summary>
    ''' If no row has id 14, the controls keep their designer defaults; errors are shown in a
    ''' message box, not rethrown.
    ''' </summary>
    Private Sub Fill_Status()
        Try
            Using MasterLocation As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "APP_RULES", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_Rules = MasterLocation.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            Dt_Rules.DefaultView.RowFilter = "id=14"
            If Dt_Rules.DefaultView.ToTable.Rows.Count > 0 Then
                strStatus = Dt_Rules.DefaultView.ToTable.Rows(0)("value")
                ' The match ignores case, so the "Yes" written by btnSave_Click reads back as on;
                ' any other value, including an empty one, shows as off.
                If strStatus.ToUpper = "YES" Then
                    cbxAutoDown.Checked = True
                    lblStatus.ForeColor = Color.DarkGreen
                    lblStatus.Refresh()
                    lblStatus.Text = "Auto. Downloader is On"
                    lbl_Signal.BackColor = Color.DarkGreen
                Else
                    cbxAutoDown.Checked = False
                    lblStatus.ForeColor = Color.DarkRed
                    lblStatus.Refresh()
                    lblStatus.Text = "Auto. Downloader is Off"
                    lblStatus.Refresh()
                    lbl_Signal.BackColor = Color.DarkRed
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub frmAutoDownConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            Call Fill_Status()

            ' Added after Fill_Status succeeds; repainting on every resize keeps the border on the
            ' new edges.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Nothing is written unless the user confirms with Yes.
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim _intStatus As Integer
                Dim _strStatus As String
                If cbxAutoDown.Checked Then
                    _intStatus = 1
                    _strStatus = "Yes"
                Else
                    _intStatus = 0
                    _strStatus = "No"
                End If

                ' The row goes into an empty dataset from GetNewMasterDS, and the flag is saved
                ' twice: applied as 1 or 0, and value as "Yes" or "No".
                Using objMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "APP_RULES", strDatabaseType, m_Variable.intGlobalUserID)
                    objDataSet = objMaster.GetNewMasterDS()
                    Dim objRow As DataRow = objDataSet.Tables("Master_info").NewRow
                    objRow("id") = 14
                    objRow("disp_pos") = 14
                    objRow("applied") = _intStatus
                    objRow("name") = "Automatic Download Device Data"
                    objRow("value") = _strStatus

                    objDataSet.Tables("Master_info").Rows.Add(objRow)

                    ' A False result becomes an exception, so the message in the Catch block
                    ' replaces the success message.
                    If objMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then
                        Throw New Exception("Error during Save Process !")
                    Else
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End Using
                ' Reloads from the database rather than trusting the check box, so the labels
                ' reflect the stored rule.
                Call Fill_Status()
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' strDatabaseType is set from strDbType at the end: the ACCESS and ORACLE flags replace the
    ''' argument, while with blnSqlServer set the argument is used as passed.
    ''' </summary>
    Public Sub New(Optional ByVal strDbType As String = "SQL")
        If blnSqlServer = True Then
            strDatabaseType = "SQL"
        ElseIf blnAccess = True Then
            strDbType = "ACCESS"
        Else
            strDbType = "ORACLE"
        End If

        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim owner As Control = DirectCast(sender, Control)
        Dim rect As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        ' Paint events from other controls, which carry a different Name, draw nothing.
        If owner.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, rect)
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ' Releasing capture and then posting WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat
        ' the press as a title-bar click, which starts a window drag.
        If m_Variable.blnWizardOn = True Then Exit Sub
        Call ReleaseCapture()
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

End Class
