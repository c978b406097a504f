' Shows the outcome of a special holiday entry run as two grids, one for employees that succeeded
' and one for those that failed. The caller passes both tables to the constructor, which stores
' them before the designer builds the controls. On Load the theme is applied, and Fill_grid binds
' each table to its grid with a fixed set of columns and writes the row totals into the header
' labels. Export buttons pass either grid to the shared export routine. Dragging the header panel
' moves the window through Win32 messages.
Imports System.Data.OleDb
Imports BL = BuisnessLayer.BL_SpecialHolidayEntry
Public Class frm_SpecialHolidayEntry
    Dim strCallType, strFormHeader, strNewText, strFormTag, strEmpName, strEmpNm, strTagType, strDatabaseType As String
    Dim blnLoad, blnNew, blnEdit, blnVisible, blnSizeChange As Boolean
    Dim objDataset As DataSet
    ''' <summary>
    ''' Replaced by the constructor with the caller's table, so the empty New DataTable here is only
    ''' kept when the form is built some other way.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_SelectedMaster1 As New DataTable
    Dim Dt_User As New DataTable
    Dim Dt_Rules As New DataTable
    Dim dt_filter As New DataTable
    Dim OpenFileDialog1 As New OpenFileDialog
    Dim intEmpId, intMaster_id, intAdvanceId As Integer
    Dim intSnoId As Integer
    Dim Dt_receive, Dt_agnst, dt_filter_Reciept As DataTable
    Dim IsHeaderCheckBoxClicked As Boolean = False

#Region "Form Events"
    Private Sub frm_SpecialHolidayEntry_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, , gGridRowColor, gGridRowAltColor)
            Fill_grid()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_grid()

        Try

            ' Clearing the source before reassigning it makes the grid rebind even when the same
            ' table instance is set again.
            DgvSuccess.DataSource = Nothing
            DgvSuccess.DataSource = Dt_SelectedMaster
            DgvSuccess.GridDateFormat = "dd/MM/yyyy"
            ' Columns come from the Create calls below rather than from the table schema, so a
            ' table column with no matching Create call is not shown.
            DgvSuccess.AutoGenerateColumns = False
            ' Width 0 columns carry the id values with the rows without taking visible space,
            ' unlike the visible columns, which have width 100 or more and both flags True.
            DgvSuccess.CreateTextBox("employee_id", "emp_id", 0, False, False)
            DgvSuccess.CreateTextBox("holiday_id", "emp_id", 0, False, False)
            DgvSuccess.CreateTextBox("employee_code", "Emp Code", 100, True, True)
            DgvSuccess.CreateTextBox("card_no", "Card No", 100, True, True)
            DgvSuccess.CreateTextBox("emp_name", "Employee Name", 150, True, True)
            DgvSuccess.CreateTextBox("depart", "Departemnt", 100, True, True)
            DgvSuccess.CreateTextBox("design", "Designation", 100, True, True)
            DgvSuccess.CreateTextBox("branch", "Branch", 120, True, True)
            DgvSuccess.CreateTextBox("category", "Emp Group", 100, True, True)
            DgvSuccess.CreateDatePicker("join_date", "HolidayDate", 80, True, True, "dd/MM/yyyy")
            DgvSuccess.CreateTextBox("status", "Status", 150, True, True)
            DgvSuccess.CreateTextBox("row_num", "row_num", 0, False, False)
            DgvSuccess.MultiSelect = False
            DgvSuccess.DefaultCellStyle.BackColor = Color.White
            DgvSuccess.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque


            DgvNotSuccess.DataSource = Nothing
            DgvNotSuccess.DataSource = Dt_SelectedMaster1
            DgvNotSuccess.GridDateFormat = "dd/MM/yyyy"
            DgvNotSuccess.AutoGenerateColumns = False
            ' Unlike the success grid, the failed grid has no holiday_id column and carries only
            ' emp_id as its key.
            DgvNotSuccess.CreateTextBox("emp_id", "emp_id", 0, False, False)
            DgvNotSuccess.CreateTextBox("employee_code", "Emp Code", 100, True, True)
            DgvNotSuccess.CreateTextBox("card_no", "Card No", 100, True, True)
            DgvNotSuccess.CreateTextBox("emp_name", "Employee Name", 180, True, True)
            DgvNotSuccess.CreateTextBox("depart", "Departemnt", 100, True, True)
            DgvNotSuccess.CreateTextBox("design", "Designation", 100, True, True)
            DgvNotSuccess.CreateTextBox("branch", "Branch", 120, True, True)
            DgvNotSuccess.CreateTextBox("category", "Emp Group", 100, True, True)
            DgvNotSuccess.CreateDatePicker("join_date", "HolidayDate", 80, True, True, "dd/MM/yyyy")
            DgvNotSuccess.CreateTextBox("status", "Status", 180, True, True)
            DgvNotSuccess.CreateTextBox("row_num", "row_num", 0, False, False)

            DgvNotSuccess.MultiSelect = False
            DgvNotSuccess.DefaultCellStyle.BackColor = Color.White
            DgvNotSuccess.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque


            ' Totals are read after binding, so they follow the rows of the tables passed in; a
            ' table with 12 rows gives "Total = 12" when the grid adds no extra row.
            lbl_Header.Text = "Success Employee List ::     Total = " & DgvSuccess.RowCount.ToString & " "
            lbl_NotSuccess.Text = "Failed Employee List ::     Total = " & DgvNotSuccess.RowCount.ToString & " "


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the call type, the two tables, the header text and the database type are kept;
    ''' strDbType falls back to "SQL" when omitted. The fields are set before InitializeComponent,
    ''' so Load can bind them.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal EmpName As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal Dt_NotSuccess As DataTable = Nothing, Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        Dt_SelectedMaster = Dt_Selected_Record
        Dt_SelectedMaster1 = Dt_NotSuccess
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType
        ' This call is required by the Windows Form Designer. 
        InitializeComponent()
    End Sub
#End Region

#Region "Form Controls"
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click

        ' The tables passed to the constructor are not disposed
        ' here.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame only when the sender is the form itself. Width - 1 and Height -
    ''' 1 keep the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctlControl As Control = CType(sender, Control)
        If ctlControl.Name = Me.Name Then
            Dim redBrush As Drawing.Graphics = e.Graphics
            Dim redPen As New Drawing.Pen(Color.Blue)
            Dim usable As New Drawing.Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            redBrush.DrawRectangle(redPen, usable)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Repaints the whole form, which redraws the frame drawn in BorderPaint.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

#End Region

#Region "Form Move"
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION tells Windows that the left button went down on the caption
    ''' bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' ReleaseCapture frees the mouse capture held by the panel, and the faked caption press then
    ''' lets Windows run its normal window drag. No drag happens while blnWizardOn is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then Return
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region


    Private Sub btn_ExportSuccess_Click(sender As Object, e As EventArgs) Handles btn_ExportSuccess.Click
        Try
            ' Uses the same export call as the failed list, with the same progress controls; only
            ' the grid and the title differ.
            ExportData_FromGrid(DgvSuccess, "Special Holiday Entry Success Employee List", lbl_proPer, pro_Export, pnlExport, "")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ExportNotSuccess_Click(sender As Object, e As EventArgs) Handles btn_ExportNotSuccess.Click
        Try
            ' Exports the rows of the failed grid under its own title; any exception is reported
            ' through ShowErrorMessage instead of closing the form.
            ExportData_FromGrid(DgvNotSuccess, "Special Holiday Entry Failed Employee List", lbl_proPer, pro_Export, pnlExport, "")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
