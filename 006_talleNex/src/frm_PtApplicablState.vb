' Presents a borderless dialog where the user picks a country, ticks which of its states are
' marked pt_applicable, and saves that choice. Loading the form fills the country drop-down. Each
' country selection finds that country's id in Dt_Country, stores it in intContId and rebinds the
' state grid. Save runs CheckControl, which builds Dt_Filter from the ticked rows, and then
' AddPtStateList, which sends Dt_Filter together with a delete for intContId. Those steps share
' intContId, Dt_State and Dt_Filter, so CheckControl must run before AddPtStateList.
Imports System.Windows.Forms
Imports BCLWorkforce
Imports System.Runtime.InteropServices

Public Class frm_PtApplicablState
    Inherits System.Windows.Forms.Form

    Private strFrmHdr As String
    Private strFrmTag As String
    Private strHeaderNm As String
    Private strFormName As String
    Private strLabelName As String
    Private strTagType As String
    Private strShowMessage As String
    Private strDatabaseType As String
    Private objDataset As DataSet
    Private objAllowDataset As DataSet
    Private objDataTable As New DataTable
    Private Dt_Country As New DataTable
    Private Dt_State As New DataTable
    Private Dt_StateCopy As New DataTable
    Private Dt_Filter As New DataTable
    Dim ds As DataSet
    Private intContId As Integer

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a click as a press on the title
    ''' bar, which lets the borderless form be dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    End Function
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' The rectangle is Width-1 by Height-1 because DrawRectangle draws one pixel past its size, so
    ''' the full size would push the right and bottom edges off the form.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim MyControl As Control
        MyControl = CType(sender, Control)
        If MyControl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Matches the event signature so it can handle Resize, and repaints the whole form so the
    ''' border is redrawn at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Mouse capture is released first so the caption message can start a window drag from the
    ''' header panel.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub frm_PtApplicablState_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            lbl_Header.Text = strFrmHdr
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Call fill_Country()
            ' In wizard mode no border is painted and Save and Exit are hidden.
            If Not blnWizardOn Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' strDbType is passed to every data-access object the form creates.
    ''' </summary>
    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String, Optional ByVal strDbType As String = "SQL")
        strFrmTag = FormTag.ToUpper
        strFrmHdr = FormHeader
        strDatabaseType = strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim strMsg As String
        Dim msgResp As DialogResult
        ' CheckControl also fills Dt_Filter, which AddPtStateList saves.
        If Not CheckControl() Then Exit Sub
        strMsg = ConfirmationMessage(MessageBoxMessage.Save)
        msgResp = MessageBox.Show(strMsg, GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msgResp = Windows.Forms.DialogResult.Yes Then

            If AddPtStateList() Then
                MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The form is closed only after a successful save. On failure the user can
                ' retry.
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False, through the default value left by Exit Function, when no country is chosen or
    ''' no state is ticked.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsInvalidField(ddl_country, ep, "Country Can't be Blank!", "Require") Then
            Exit Function
        End If
        Dt_StateCopy = New DataTable
        Dt_Filter = New DataTable
        ' The copy leaves the bound Dt_State and the grid unchanged, and dropping "name" keeps
        ' that column out of the saved rows.
        Dt_StateCopy = Dt_State.Copy()
        Dt_StateCopy.Columns.Remove("name")
        Dt_StateCopy.AcceptChanges()
        ' Keeps only the ticked rows. For example, 10 states with 3 ticked give Dt_Filter 3 rows.
        Dt_StateCopy.DefaultView.RowFilter = "pt_applicable=True"
        Dt_Filter = Dt_StateCopy.DefaultView.ToTable
        If Dt_Filter.Rows.Count = 0 Then
            MessageBox.Show("No record found to save", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End If

        Return True

    End Function
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
        myStartupForm.MYHome()
    End Sub

    Public Function AddPtStateList() As Boolean
        Try
            ' The delete for this country is sent along with the new rows, so the earlier
            ' selection is replaced rather than added to.
            Dim strQry As String = "delete from pt_applicable_state where country_id=" & intContId & " "
            Using obj_clsDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
                If obj_clsDevice.BulkInsert_tran(Dt_Filter, "pt_applicable_state", strQry, strDatabaseType) Then
                    Return True
                Else
                    ' On failure the exception message is shown and the function returns its
                    ' default of False, so the form stays open.
                    Throw New Exception("Update Master Failed")
                End If
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Sub fill_grid()
        Using objMaster As New BCLCommonMaster(G_ConString, "PTCOUNTRY", strDatabaseType, 1)
            ' Passing intContId loads only the states of the selected country. fill_Country passes
            ' 0 to get the country list.
            Dt_State = objMaster.GetMaster(intContId, strDatabaseType).Tables("Master_info")
            dgv_ptstate.DataSource = Dt_State
            dgv_ptstate.AutoGenerateColumns = False
            dgv_ptstate.CreateTextBox("state_id", "State Id", 150, True, False)
            dgv_ptstate.CreateCheckBox("country_id", "Country id", 80, False, False, False, False)
            dgv_ptstate.CreateTextBox("name", "State Name", 394, True, True)
            dgv_ptstate.CreateCheckBox("pt_applicable", "Select", 60, False, True, False, False)
            dgv_ptstate.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_ptstate.RowHeadersVisible = False
            dgv_ptstate.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_ptstate.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            ' The height can only be set while resizing is enabled, so resizing is turned off
            ' afterwards to fix it at 25.
            dgv_ptstate.ColumnHeadersHeight = 25
            dgv_ptstate.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            dgv_ptstate.Columns("name").SortMode = DataGridViewColumnSortMode.NotSortable

        End Using
    End Sub

    Public Sub fill_Country()
        Try
            Dt_Country = New DataTable
            Using objMaster As New BCLCommonMaster(G_ConString, "PTCOUNTRY", strDatabaseType, 1)
                Dt_Country = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                ddl_country.LoadingType = 1
                ddl_country.SourceDataString = New String(0) {"name"}
                ddl_country.SourceDataTable = Dt_Country
                ddl_country.SelectedIndex = 0
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_country_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_country.SelectedIndexChanged
        Dim objRow() As DataRow
        ' Doubling apostrophes keeps a name such as O'Brien from breaking the Select expression,
        ' giving name='O''Brien'.
        objRow = Dt_Country.Select("name='" & Replace(ddl_country.SelectedValue, "'", "''") & "'")
        If objRow.Length > 0 Then
            ' If no row matches, intContId keeps its previous value, and the grid below is
            ' reloaded for that country.
            intContId = objRow(0).Item("id").ToString()
        End If
        Call fill_grid()
    End Sub
End Class
