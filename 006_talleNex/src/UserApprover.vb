' A picker form that lists users from the approver master, lets the operator search by the column
' they are in, and returns the chosen row to the caller. FillGrid binds the master table to
' DgvMain and keeps a separate copy in Dt_Record. CellEnter records the current row's id and
' column name, which Filter_Record and the search handlers then use. Double-clicking a cell or
' pressing btnSave narrows Dt_Record to that id, raises _GetSelectedUser with the result and
' closes the form. The window can be dragged by its header panel, and a blue border is painted on
' each repaint.
Imports CustomGridView.CustomGridView
Imports CustomTextBox.CustomTextBox
Imports CustomCombobox.CustomCombobox
Imports System.Runtime.InteropServices
Public Class UserApprover

    Dim objMasterDataSet As DataSet
    Dim strFrmHdr As String
    Dim strFrmTag As String
    Dim strHeaderNm As String
    Dim strFormName As String
    Dim strLabelName As String
    Dim strTagType As String
    Dim blnFillGrid As Boolean
    Dim blnSort As Boolean
    Dim intMaster_Id As Integer
    Dim intMaster_Filter1_Id As Integer
    Dim intMaster_Filter2_Id As Integer
    Dim vCurCelId As Integer
    Dim intCompany_Id As Integer
    Dim intEmp_category_Id As Integer
    Dim strFieldNm As String
    Dim strEmpName As String
    Dim strTag As String
    Dim strCallType As String
    Dim Tag As String
    Dim strDatabaseType As String
    Dim Dt_Filter_Record As New DataTable
    Dim Dt_Record As New DataTable
    Dim Dt_Master_1 As New DataTable
    Dim Dt_Master_2 As New DataTable
    Dim Dt_Comapny As New DataTable
    Dim Dt_EmpGroup As New DataTable

    ''' <summary>
    ''' Sent together, these two constants make Windows treat a click on the header panel as a click
    ''' on the title bar, so the system moves the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1

    Public Const HT_CAPTION As Integer = &H2

    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' The theme is applied before the grid is filled. The Paint and Resize handlers are attached
    ''' last, so a resize invalidates the form and the border is redrawn at the new size.
    ''' </summary>
    Private Sub UserApprover_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Col As Color
        Try
            Call ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Col, gGridRowColor, gGridRowAltColor)
            Call FillGrid()
            AddHandler Me.Paint, AddressOf Me.BorderPaint
            AddHandler Me.Resize, AddressOf Me.Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The border is drawn only when the sender is the form itself. Using Width-1 and Height-1
    ''' keeps the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(sender As Object, e As PaintEventArgs)
        Dim gp As Control = sender
        If gp.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(sender As Object, e As EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub lbl_Header_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        'This is for moving the form when mouse down on the header panel
        If blnWizardOn = True Then Exit Sub
        ' Releasing the panel's mouse capture lets the simulated caption click start the system's
        ' move loop.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' Handlers receive the filtered table, normally holding one row, so callers must subscribe
    ''' before the form is shown.
    ''' </summary>
    Public Event _GetSelectedUser(dtTable As DataTable)
    Sub New(ByVal CallType As String, Optional strDbType As String = "SQL")
        strCallType = CallType
        ' The database type, "SQL" unless given, is passed to both the BCLCommonMaster constructor
        ' and GetMaster.
        strDatabaseType = strDbType
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private Sub FillGrid()
        ' Declare variables
        Using ObjMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "USERAPPROVER", strDatabaseType, 1)
            Try
                ' While this flag is set, CellEnter ignores the events raised by rebinding and
                ' building columns. It is cleared on both the success path and the error path.
                blnFillGrid = True
                objMasterDataSet = ObjMaster.GetMaster(0, strDatabaseType)
                DgvMain.DataSource = Nothing
                DgvMain.DataSource = objMasterDataSet.Tables("Master_info")
                DgvMain.GridDateFormat = "dd/MM/yyyy"
                DgvMain.AutoGenerateColumns = False

                ' The id column has width 0. It stays in the grid because CellEnter reads the row
                ' key from it by name.
                DgvMain.CreateTextBox("id", "id", 0, True, False)
                DgvMain.CreateTextBox("login_name", "User Name", 180, True, True)
                DgvMain.CreateTextBox("Employee_Name", "Employee Name", 200, True, True)
                DgvMain.CreateTextBox("employee_code", "Employee Code", 120, True, True)
                DgvMain.CreateTextBox("card_no", "Card No", 120, True, True)
                ' The copy is not bound to the grid. Filter_Record and the search use it as their
                ' working table.
                Dt_Record = objMasterDataSet.Tables("Master_info").Copy
                blnFillGrid = False
                DgvMain.MultiSelect = False
                DgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                DgvMain.Focus()
            Catch ex As Exception
                blnFillGrid = False
                ShowErrorMessage(ex)
            End Try
        End Using
    End Sub

    Private Sub Filter_Record()
        Try
            ' If the current row's id is 42, the filter becomes "id=42". If no cell has been
            ' entered yet, intMaster_Id is 0.
            Dt_Record.DefaultView.RowFilter = "id=" + intMaster_Id.ToString + ""
            If Not objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Rows.Count <= 0 Then
                ' If the filter matches nothing, Dt_Filter_Record becomes an empty table and the
                ' caller shows the "Please select User" message. If the master table is empty, the
                ' previous contents are kept.
                Dt_Filter_Record = Dt_Record.DefaultView.ToTable
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub DgvMain_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMain.CellEnter
        Try
            If blnFillGrid = True Then Exit Sub
            ' A non-numeric or null id makes CInt throw, and the error is reported by the Catch
            ' block.
            intMaster_Id = CInt(DgvMain.Item("id", e.RowIndex).Value)
            ' strFieldNm decides which column txt_Search filters on.
            strFieldNm = DgvMain.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & DgvMain.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub DgvMain_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvMain.CellDoubleClick
        ' With no rows there is nothing to select, so the handler stops without a message.
        If DgvMain.RowCount = 0 Then Exit Sub
        Call Filter_Record()
        If Dt_Filter_Record.Rows.Count > 0 Then
            ' The event is raised before Close so handlers receive the one-row table while the
            ' form is still open.
            RaiseEvent _GetSelectedUser(Dt_Filter_Record)
            Close()
        Else
            MessageBox.Show("Please select User !", "User not select  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If DgvMain.RowCount = 0 Then Exit Sub
        Call Filter_Record()
        If Dt_Filter_Record.Rows.Count > 0 Then
            RaiseEvent _GetSelectedUser(Dt_Filter_Record)
            Close()
        Else
            MessageBox.Show("Please select User !", "User not select  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub btn_Clear_Click(sender As Object, e As EventArgs) Handles btn_Clear.Click
        ' Clearing the text raises TextChanged, which reruns the search with an empty string.
        txt_Search.Text = String.Empty
    End Sub

    Private Sub txt_Search_TextChanged(sender As Object, e As EventArgs) Handles txt_Search.TextChanged
        Try
            If Me.DgvMain.RowCount > 0 Then
                ' Typing while the zero-width id column is current does not trigger a search.
                If DgvMain.CurrentCell.ColumnIndex = 0 Then Exit Sub

            End If
            Call Search_Master_TextChanged(Dt_Record, DgvMain, strFieldNm, txt_Search, Dt_Record)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_Search_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            ' Only arrow keys are forwarded to GridCol_TextSerch. Every other key is simply typed
            ' into the search box.
            If Not (e.KeyCode = Keys.Right) And Not (e.KeyCode = Keys.Left) And Not (e.KeyCode = Keys.Up) And Not (e.KeyCode = Keys.Down) Then Exit Sub
            Call GridCol_TextSerch(sender, DgvMain, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub DgvMain_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DgvMain.KeyPress
        Try
            If Me.DgvMain.RowCount > 0 Then
                If DgvMain.CurrentCell.ColumnIndex = 0 Then Exit Sub
            End If
            ' A leading space is ignored while the search box is empty.
            If txt_Search.Text.Length = 0 And e.KeyChar = " "c Then Exit Sub
            ' Keys typed while the grid has focus are forwarded into the search box, so the user
            ' can start searching without clicking it first.
            Call Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
