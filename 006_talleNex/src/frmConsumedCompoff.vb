' Shows one employee's consumed comp-off records in a read-only grid, limited to a date range. On
' load, the form looks up the employee's comp-off dates and sets the From and To pickers to their
' earliest and latest values. Each picker change refetches every consumed record through
' Fill_grid, then binds the grid to a filtered copy. The constructor must supply the employee id
' and database type before Load runs, because both queries and the choice of date column depend on
' them. Dragging the header panel or label moves the borderless form.
Imports CustomGridView
Imports BCLWorkforce
Imports CustomCombobox
Public Class frmConsumedCompoff
    Inherits System.Windows.Forms.Form

    Private ObjDataSet As DataSet
#Region "Form Variable"
    Private blnNew As Boolean
    Private blnEdit As Boolean
    Private blnDataLoad As Boolean


    Private strCallType As String
    Private strFormHeader As String
    Private strEmpName As String
    Private strFormEntry As String
    Private _strDbType As String
    Private strAutoProcess As String
    Private strNewText As String
    Private strFormName As String

    Private strEmpNm As String
    Private strTagType As String
    Private strNm As String
    Private strFile As String
#End Region
#Region "Function"
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

#End Region

#Region "Form Variable"
    Private Dt_SelectedMaster As New DataTable
    Private blnLoad As Boolean
    Private blnSizeChange As Boolean
    Private blnadd As Boolean
    Private strDatabaseType As String
#End Region

    Private intEmpId As Integer
    Private dt_CompOffConsumed As New DataTable

    Private Sub frmConsumedCompoff_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Dim dt As New DataTable
            ' Only the Min and Max of the date column are used from this result. The form reads no
            ' other values from it.
            Using ObjCommonMst As New BCLCommonMaster(G_ConString, "LEAVE_COMPOF_DATE", strDatabaseType, 1)
                dt = ObjCommonMst.GetMaster(intEmpId, strDatabaseType).Tables("Master_info")
            End Using
            Dim column_name = ""
            ' Access results name the date column Date_, while other databases name it Date. The
            ' expression passed to Compute must match whichever name is present.
            If strDatabaseType = "ACCESS" Then
                column_name = "Date_"
            Else
                column_name = "Date"
            End If
            ' Setting the picker values below raises ValueChanged, which is what first fills the
            ' grid. If no dates come back, the pickers stay unchanged and nothing here fills the
            ' grid.
            If dt.Rows.Count > 0 Then
                Dim dtReqFrom As New Date
                Dim dtReqTo As New Date

                dtReqFrom = CDate(dt.Compute(" Min(" & column_name & ")", ""))
                dtp_FromConsumed.Value = dtReqFrom

                dtReqTo = CDate(dt.Compute("Max(" & column_name & ")", ""))
                dtp_ToConsumed.Value = dtReqTo


            End If
            Dgv_Consumed.ReadOnly = True

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub Fill_grid()
        Try
            ' The data is refetched on every filter change. dt_CompOffConsumed always holds the
            ' unfiltered rows, and the filter is applied to that table afterwards.
            Using objcommonmast As New BCLWorkforce.BCLCommonMaster(G_ConString, "CONSUMEDCOMPOFF", strDatabaseType, 1)
                dt_CompOffConsumed = objcommonmast.GetMaster(intEmpId, strDatabaseType).Tables("Master_info")
            End Using
            ' The source is cleared first so that the rebinding below takes effect even when it is
            ' the same table again.
            Dgv_Consumed.DataSource = Nothing
            Dgv_Consumed.DataSource = dt_CompOffConsumed

            Dgv_Consumed.CreateTextBox("Att_month", "Compoff Date", 150, True, True)
            Dgv_Consumed.CreateTextBox("Taken_date", "Consumed Date", 150, True, True)
            Dgv_Consumed.CreateTextBox("name", "Description", 235, True, True)
            Dgv_Consumed.CreateTextBox("is_approved", "Status", 180, True, True)
            ' is_used gets width 0, so it stays in the grid but is not visible.
            Dgv_Consumed.CreateTextBox("is_used", "Status", 0, True, False)
            ' Fill lets the Status column take whatever width is left after the fixed-width
            ' columns.
            Dgv_Consumed.Columns("is_approved").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dgv_Consumed.AllowUserToAddRows = False

            Dgv_Consumed.SelectionMode = DataGridViewSelectionMode.CellSelect
            Dgv_Consumed.MultiSelect = False
            Dgv_Consumed.AllowUserToResizeRows = False
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' intMst_Id is the employee id passed to both master queries. strDbtype selects the date
    ''' column name, and when omitted it is SQL, which selects Date.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal intLeaveGrp_Id As Integer = Nothing, Optional ByVal strDbtype As String = "SQL")
        MyBase.New()
        strCallType = CallType
        strNewText = strAddText
        intEmpId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The blue one-pixel border is drawn only when the sender is the form itself. Width-1 and
    ''' Height-1 keep the right and bottom edges inside the client area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrlThis As Control = sender
        If ctrlThis.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Releasing capture and then sending a non-client button-down with the caption hit-test makes
    ''' Windows treat the press as a title-bar drag. This is how the borderless form can be moved.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub dtp_FromConsumed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_FromConsumed.ValueChanged, dtp_ToConsumed.ValueChanged
        Try
            Dim dt_result As New DataTable
            Fill_grid()
            Dim dtpFrom As Date
            ' The lower bound is the first day of the From month, so day 17 of a month filters
            ' from day 1 of that month. The upper bound includes the whole To day. Att_month comes as
            ' dd-mm-yyyy text, so both bounds compare it as a date, not as text.
            dtpFrom = New Date(dtp_FromConsumed.Value.Year, dtp_FromConsumed.Value.Month, 1)
            ' For example, a To value of the 10th at 15:30 gives midnight of the 11th. Rows are
            ' then kept while strictly less than that bound.
            Dim dtpToNext As Date = dtp_ToConsumed.Value.Date.AddDays(1)
            dt_CompOffConsumed.DefaultView.RowFilter = "Convert(Att_month, 'System.DateTime') > = '" & dtpFrom.ToString("dd-MM-yyyy") & "' AND Convert(Att_month, 'System.DateTime') < '" & dtpToNext.ToString("dd-MM-yyyy") & "' "

            ' ToTable copies only the rows that pass the filter. The grid shows this copy, while
            ' dt_CompOffConsumed keeps all rows for the next filter change.
            dt_result = dt_CompOffConsumed.DefaultView.ToTable()
            Dgv_Consumed.DataSource = dt_result
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
End Class
