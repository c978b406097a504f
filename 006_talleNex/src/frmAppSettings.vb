' Loads the application rules from the APP_RULES master into a grid, lets the user pick Yes or No
' for each rule, and writes every row back on save. Load fills the Yes/No choices before it builds
' the grid, so the value combo column has its items. Every read and write opens a new
' BCLCommonMaster with the database type that the constructor stored. On exit the rules are read
' again, and the first row's value sets strAutoReportStat and the "YES" or "NO" argument of
' MyEvent. Then the form closes and returns home.
Imports BCLWorkforce
Imports System.Windows.Forms.ComboBox

Public Class frmAppSettings
    Dim objDataSet As DataSet
    Dim intMaxCompId As Integer
    ''' <summary>
    ''' Holds the table from the latest APP_RULES read. Both FillData_Grid and btnExit_Click replace
    ''' it.
    ''' </summary>
    Dim Dt_Rules As New DataTable
    ''' <summary>
    ''' Items for the value combo column. They must be added before FillData_Grid creates that
    ''' column.
    ''' </summary>
    Dim Arr As New ArrayList
    Dim strDatabaseType As String

    ''' <summary>
    ''' Raised only from btnExit_Click, with "YES" or "NO".
    ''' </summary>
    Public Event MyEvent(ByVal strValue As Object)

    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' These constants are used with ReleaseCapture and SendMessage in pnl_Header_MouseDown.
    ''' Together they make a press on the header act like a press on the title bar, so the user can
    ''' drag the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Private Sub FillData_Grid()
        Try
            Using ObjBcl As New BCLCommonMaster(G_ConString, "APP_RULES", strDatabaseType, 1)
                Dt_Rules = ObjBcl.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' Clearing DataSource before assigning the new table makes the grid rebind from
            ' scratch.
            dgv_AppRules.DataSource = Nothing
            dgv_AppRules.DataSource = Dt_Rules
            dgv_AppRules.CreateTextBox("disp_pos", "Sr.No.", 60, True, True)
            dgv_AppRules.CreateCheckBox("chk", "Select", 50, False, False, False, False)
            ' Width 0 keeps "id" out of sight, but the column stays in the grid because
            ' btnSave_Click reads it.
            dgv_AppRules.CreateTextBox("id", "id", 0, True, False)
            dgv_AppRules.CreateTextBox("name", "Rule Name", 200, True, True)
            dgv_AppRules.CreateCombo("value", "Value", Arr, 80, False, True)
            dgv_AppRules.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_AppRules.AllowUserToAddRows = False
            dgv_AppRules.MultiSelect = False
            dgv_AppRules.RowsDefaultCellStyle.BackColor = Color.White
            dgv_AppRules.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(255, 255, 128)
            dgv_AppRules.EnableHeadersVisualStyles = False
            With dgv_AppRules.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = gHeadColor
                .ForeColor = Color.White
                .Font = New Font(.Font.FontFamily, 9, (.Font.Style Or FontStyle.Bold), GraphicsUnit.Point)
            End With
            ' The header height is set to 25 while resizing is enabled, and then resizing is
            ' disabled so the height stays fixed.
            dgv_AppRules.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgv_AppRules.ColumnHeadersHeight = 25
            dgv_AppRules.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_ArrayList()
        Try
            ' Clearing first keeps the list at exactly two items if this runs more than once.
            Arr.Clear()
            Arr.Add("Yes")
            Arr.Add("No")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim strFlag As Boolean
                Dim inti As Integer
                Dim Value As String
                Dim applied As Integer
                ' Each grid row is saved in its own BCLCommonMaster round trip. If UpdateMaster
                ' fails on a row, the exception ends the loop and no success message appears. Rows
                ' before it have already been passed to UpdateMaster.
                For inti = 0 To dgv_AppRules.Rows.Count - 1
                    ' A DBNull value becomes "0", which gives applied 0. A cell holding "yes "
                    ' trims and upper-cases to "YES", which gives applied 1.
                    Value = IIf(IsDBNull(dgv_AppRules.Item("value", inti).Value), "0", dgv_AppRules.Item("value", inti).Value.ToString.Trim)
                    If Value.ToUpper = "YES" Then
                        applied = 1
                    Else
                        applied = 0
                    End If
                    Using ObjBCL As New BCLCommonMaster(G_ConString, "APP_RULES", strDatabaseType, 1)
                        ' Each row gets a fresh empty dataset, so each UpdateMaster call carries
                        ' exactly one new row.
                        objDataSet = ObjBCL.GetNewMasterDS()
                        Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow
                        dr("id") = IIf(IsDBNull(dgv_AppRules.Item("id", inti).Value), "0", dgv_AppRules.Item("id", inti).Value.ToString.Trim)
                        dr("disp_pos") = IIf(IsDBNull(dgv_AppRules.Item("disp_pos", inti).Value), "0", dgv_AppRules.Item("disp_pos", inti).Value.ToString.Trim)
                        dr("applied") = applied
                        dr("name") = IIf(IsDBNull(dgv_AppRules.Item("name", inti).Value), "NA", dgv_AppRules.Item("name", inti).Value.ToString.Trim)
                        ' A DBNull value is stored as "No", which matches the applied 0 set above.
                        dr("value") = IIf(IsDBNull(dgv_AppRules.Item("value", inti).Value), "No", dgv_AppRules.Item("value", inti).Value.ToString.Trim)

                        objDataSet.Tables("Master_info").Rows.Add(dr)

                        If Not ObjBCL.UpdateMaster(objDataSet, strDatabaseType) Then
                            Throw New Exception("Error during Save Process !")
                        Else
                            strFlag = True

                        End If
                    End Using
                Next
                ' strFlag is set only after a successful update. With zero grid rows it stays
                ' False and no message is shown.
                If strFlag Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub frmAppSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, , gGridRowColor, gGridRowAltColor)
            Fill_ArrayList()
            FillData_Grid()
            AddHandler Me.Paint, New PaintEventHandler(AddressOf BorderPaint)
            ' Repainting on every resize redraws the border at the new size.
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click

        Try
        Using ObjBcl As New BCLCommonMaster(G_ConString, "APP_RULES", strDatabaseType, 1)
            Dt_Rules = ObjBcl.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        ' If the table is empty, the else branch sets strAutoReportStat to "No" and raises "NO".
        If Not Dt_Rules.Rows.Count <= 0 Then
            ' Only the first rule row decides the auto-report status.
            strAutoReportStat = Dt_Rules.Rows(0).Item("value").ToString
            If strAutoReportStat.ToUpper = "YES" Then
                RaiseEvent MyEvent("YES")
            Else
                RaiseEvent MyEvent("NO")
            End If
        Else
            strAutoReportStat = "No"
            RaiseEvent MyEvent("NO")
        End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        ' Close and MYHome sit outside the Try, so they run even after an error is shown.
        Close()
        myStartupForm.MYHome()

    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrlSender As Control = sender
        ' The border is drawn only when the form itself sends the Paint event. It covers the full
        ' client rectangle minus one pixel.
        If ctrlSender.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' This handler exists so that Resize can call the base Invalidate, because its signature
    ''' matches the event.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub pnl_Header_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so CStr turns it into a string, and it defaults to "SQL". It is
    ''' stored before InitializeComponent, so Load can use it.
    ''' </summary>
    Public Sub New(Optional ByVal _strDatabaseType = "SQL")
        strDatabaseType = CStr(_strDatabaseType)
        InitializeComponent()
    End Sub

End Class
