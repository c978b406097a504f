' Shows an employee's perquisite entries in an editable grid on a borderless form and saves them
' back in bulk. The constructor stores the employee, call type and database type, and FillGrid
' loads that employee's rows for dt_date through BCLCommonMaster and lays out the grid columns.
' While a cell is edited, the two amount columns (grid indexes 6 and 7) accept only digits, and
' clicking any cell totals those same columns into two text boxes. Save asks for confirmation,
' runs BulkInsertPerquisitesData and then closes the form.
Imports System
Imports System.Data
Imports System.Math
Imports BCLWorkforce

Public Class frm_PerquisitesDetails
    Dim objDataSet As DataSet
    Dim blnLoad As Boolean = True
    Dim blnSizeChange As Boolean
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    Dim blnInsert As Boolean
    Dim strCalltype As String
    Dim strHeaderName As String
    Dim strDbtype As String
    Dim strNewText As String
    Dim strtPerqdetails As String
    Dim strFormName As String
    Dim strDatabaseType As String
    Dim strPerqusitNm As String
    Dim strdate As String
    Dim strTagType As String
    Dim strempName As String
    Dim employee_id As String
    Dim intMaxMstId As Integer
    Dim Dt_SelectedMaster As DataTable
    Dim dt_Fillgrid As DataTable
    Dim dt_date As DateTime
    Dim TxtBox As TextBox
    ''' <summary>
    ''' The strDbtype parameter shadows the field of the same name, so the database type is kept
    ''' only in strDatabaseType. The Load handler is attached in code after InitializeComponent.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal strEmpId As String, ByVal strSelecteEmp As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal strDbtype As String = "SQL")
        MyBase.New()
        strCalltype = CallType
        intMaxMstId = intMst_Id
        strDatabaseType = strDbtype
        strtPerqdetails = strPerqusitNm
        strempName = strSelecteEmp
        employee_id = strEmpId
        InitializeComponent()
        AddHandler Load, AddressOf frm_PerquisitesDetails_Load
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue frame only when the sender is the form itself. Width - 1 and Height -
    ''' 1 keep the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim frmC As Control = CType(sender, Control)
        If frmC.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Skips the repaint while blnSizeChange is set.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub
        MyBase.Invalidate()
    End Sub
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' Dragging the header panel moves the form. Releasing mouse capture and sending
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the press as one on a title bar.
    ''' Nothing happens while blnWizardOn is True.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Public Sub FillGrid()
        Try
            blnLoad = True
            Using objMaster = New BCLCommonMaster(G_ConString, "PERQUSITIS_DETAILS", strDatabaseType, 1)
                dt_Fillgrid = New DataTable
                dt_Fillgrid = objMaster.GetMasterById(CInt(employee_id), dt_date, strDatabaseType, 0).Tables(0)
                ' Clearing DataSource first makes the grid drop the old binding before the new
                ' table is attached.
                dgv_Perqusitis.DataSource = Nothing
                dgv_Perqusitis.DataSource = dt_Fillgrid
                ' The editing and total handlers find the amount columns by index. They line up
                ' with PerkAmt (6) and EmpContr (7) only while the columns keep this order.
                dgv_Perqusitis.CreateTextBox("Sno", "SL No.", 50, False, False)
                dgv_Perqusitis.CreateTextBox("disp_pos", "SL No.", 50, True, True)
                dgv_Perqusitis.CreateTextBox("Month", "Month", 0, True, False)
                dgv_Perqusitis.CreateTextBox("EmpId", "emp id", 0, False, False)
                dgv_Perqusitis.CreateTextBox("Perk_id", "Perk id", 0, True, False)
                dgv_Perqusitis.CreateTextBox("PerkName", "PerkName", 60, True, True)
                dgv_Perqusitis.CreateTextBox("PerkAmt", "Perk Amt", 100, False, True)
                dgv_Perqusitis.CreateTextBox("EmpContr", "Empcontr", 100, False, True)
                dgv_Perqusitis.Columns("PerkName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Perqusitis.DefaultCellStyle.BackColor = Color.White
                dgv_Perqusitis.BackgroundColor = Color.SeaShell
                dgv_Perqusitis.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            End Using
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ' On No the form stays open. On Yes it closes whether or not the insert succeeds, and
            ' the success message appears only when BulkInsertPerquisitesData returns True.
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If BulkInsertPerquisitesData() = True Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Me.Close()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Perqusitis_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Perqusitis.EditingControlShowing
        Try
            ' The grid reuses its editing TextBox, so the KeyPress handler is removed before it is
            ' added again. Otherwise it would be attached once more on every edit. A non-TextBox
            ' editor makes CType throw, and the error is shown to the user.
            If dgv_Perqusitis.CurrentCell.ColumnIndex = 6 Then
                TxtBox = CType(e.Control, TextBox)
                TxtBox.MaxLength = 8
                TxtBox.CharacterCasing = CharacterCasing.Normal
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
            End If
            If dgv_Perqusitis.CurrentCell.ColumnIndex = 7 Then
                TxtBox = CType(e.Control, TextBox)
                TxtBox.CharacterCasing = CharacterCasing.Normal
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                TxtBox.MaxLength = 8
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Allows digits and control keys such as Backspace and rejects everything else, so a
        ' decimal point or minus sign cannot be typed.
        If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else : e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Totals are recomputed only on a cell click, not when a value changes. The running sums are
    ''' held in strings and rely on late-bound addition. For example, amounts 100 and 250 give 350.
    ''' Any exception, for instance from an empty cell, is swallowed and leaves both boxes as they
    ''' were.
    ''' </summary>
    Private Sub dgv_Perqusitis_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Perqusitis.CellClick
        Dim Empamt As String
        Try
            Dim j As Integer
            Dim dblAmt As String
            dblAmt = 0
            For j = 0 To dgv_Perqusitis.Rows.Count - 1
                dblAmt = dblAmt + dgv_Perqusitis.Rows(j).Cells(6).Value
            Next
            Txt_totalamt.Text = dblAmt

            Empamt = 0
            For j = 0 To dgv_Perqusitis.Rows.Count - 1
                Empamt = Empamt + dgv_Perqusitis.Rows(j).Cells(7).Value
            Next
            txt_Empcontr.Text = Empamt
        Catch ex As Exception
        End Try
    End Sub

  
End Class
