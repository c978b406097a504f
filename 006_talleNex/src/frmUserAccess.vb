' Edits one user's access rights in a grid of modules and their menu options, with Full, New,
' Modify, View, Delete and Export checkboxes. On load, a module filter combo is filled first.
' Fill_Grid then reads the user's rights, Load_Grid turns them into Dt_View_Clone with a header
' row before each module's options, and Fill_Color and Disable_Cell_ModuleWise set the expand
' buttons, colours and locked cells. Each checkbox change is committed at once and cascades
' through Select_Full_Control, Check_All_Control and Check_Parent_Form, which keep Full, the
' header rows and row 0 in step with the cells below them, treating LightGray cells as locked.
' Save copies Dt_View_Clone into a work table, calls the INSERTRIGHT routine for the user and
' drops the table.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BCLWorkforce
Imports System.Runtime.InteropServices
Public Class frmUserAccess
    ''' <summary>
    ''' blnDataLoad is True only while Load runs. The combo, click and checkbox handlers return at
    ''' once while it is set, so the SelectedIndex set in Fill_Combo does not refilter a grid that
    ''' is not built yet.
    ''' </summary>
    Private blnNew, blnEdit, blnDataLoad As Boolean
    Private strCallType As String
    Private strFormHeader As String
    ''' <summary>
    ''' Dt_View holds the rows returned for the user, one per menu option in query order, plus the
    ''' Full column added in Fill_Grid. Load_Grid reads it to build Dt_View_Clone.
    ''' </summary>
    Private Dt_View As New Data.DataTable
    ''' <summary>
    ''' Dt_FilterModule is the filter combo's source: the module list plus an "All" row with
    ''' module_id 0. The filter handler looks up the chosen text here to get its module_id.
    ''' </summary>
    Private Dt_FilterModule As New Data.DataTable
    ''' <summary>
    ''' Fill_Grid passes intUserid to the query, and Save passes it with strLoginName to
    ''' INSERTRIGHT. This class never assigns either, so they must be set before the form loads.
    ''' </summary>
    Public intUserid As Integer
    ''' <summary>
    ''' intModuleId and intRow are also reused as loop variables by Disable_Cell_ModuleWise,
    ''' Load_Grid and the filter handler, so after loading they hold whatever those loops left.
    ''' </summary>
    Public intModuleId As Integer
    Public intRow As Integer
    Public strLoginName As String
    Public strDatabaseType As String
    ''' <summary>
    ''' Space carries the form_name indent prefix between Load_Grid iterations: nine spaces for a
    ''' module header and eighteen for its options. It starts empty, which matters only for rows
    ''' read before the first module change.
    ''' </summary>
    Dim Space As String = String.Empty
    ''' <summary>
    ''' Dt_View_Clone is the table bound to the grid and the one Save writes. It has Dt_View's
    ''' columns without sno and holds module header rows (form_id 0), each followed by its option
    ''' rows.
    ''' </summary>
    Private Dt_View_Clone As New Data.DataTable
    ''' <summary>
    ''' These are shared scratch positions and values for the grid methods; each method assigns them
    ''' before reading them.
    ''' </summary>
    Private intCurrRow, intCurrCol, intRowPos, intRowFrom, intColPos, intRecPos, intModuleType, intFormId As Integer
    Private strTableName As String
    ''' <summary> Dragging
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION tells Windows the left button went down on the title bar,
    ''' which starts the system's own window move.
    ''' </summary>
    Public Const HT_CAPTION As Integer = &H2
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
#Region "PROCEDURE DEFINITION FOR FORM CONTROLS VISUAL STYLE"
    ''' <summary>
    ''' Paint handler added in Load. It draws a one-pixel blue frame at the form's edge, using
    ''' Width-1 and Height-1 to keep the right and bottom lines inside the painted area. The name
    ''' check limits drawing to the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control
        c = CType(sender, Control)
        If c.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Resize handler added in Load. It repaints the whole form so BorderPaint draws the frame at
    ''' the new size instead of leaving the old edge lines. The (sender, e) signature makes this an
    ''' overload beside the control's own Invalidate, and MyBase selects the inherited one.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>PROCEDURE FOR DRAGGING BUTTON DEFINITION 
    ''' For Dragging the Form only from small blue patch 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' While the wizard flag in m_Variable is set, the form cannot be dragged.
        If m_Variable.blnWizardOn = True Then
            Exit Sub
        End If
        ' ReleaseCapture drops the mouse capture the panel took on mouse-down, so Windows can take
        ' over the press that SendMessage reports as a caption click. The form then follows the
        ' mouse until the button is released.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region
#Region "FORM PROCEDURES"
    Private Sub frmUserAccess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ModTheme.Apply_theme(Me)  'Applying visual settings to the control and form respectively
            ' Set before Fill_Combo so that changing the combo's SelectedIndex there does not run
            ' the filter handler.
            blnDataLoad = True
            Fill_Combo()
            lbl_SelecteRole.Text = strFormHeader
            ' The call type sets the mode: NEW and MODIFY load an editable grid, and VIEW loads it
            ' read-only with Save disabled. Any other value leaves the grid unfilled. ToUpper
            ' makes the match ignore case.
            Select Case strCallType.ToUpper
                Case "NEW"
                    blnNew = True
                    blnEdit = False
                    Fill_Grid()
                Case "MODIFY"
                    blnNew = False
                    blnEdit = True
                    Fill_Grid()
                Case "VIEW"
                    Fill_Grid()
                    Me.dgv_disp.ReadOnly = True
                    Me.btn_Save.Enabled = False
            End Select
            ddl_FilterModule.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' The border handlers are attached after the grid is built, and blnDataLoad is cleared
            ' last so user actions from here on run the handlers.
            AddHandler Me.Paint, New PaintEventHandler(AddressOf BorderPaint)
            AddHandler Me.Resize, New EventHandler(AddressOf Invalidate)
            blnDataLoad = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the module filter from the MODULELIST query and appends an "All" entry with module_id
    ''' 0, which the filter handler treats as no filter.
    ''' </summary>
    Private Sub Fill_Combo()
        Try
            Dt_FilterModule.Clear()
            Using OBJBLLUser As New BCLUser(m_Variable.G_ConString, Me.strDatabaseType)
                ' The query's User_info table replaces Dt_FilterModule; the Clear above only
                ' empties the previous table object.
                Dt_FilterModule = OBJBLLUser.Execute_SP_User("MODULELIST", Me.strDatabaseType, 0, 0, Me.strDatabaseType).Tables("User_info")
            End Using
            Dim Row As DataRow = Dt_FilterModule.NewRow
            Row("module_id") = 0
            Row("ModuleType") = "All"
            Dt_FilterModule.Rows.Add(Row)
            Call SortTable(Dt_FilterModule, "module_id")
            ddl_FilterModule.SelectedIndex = -1
            ddl_FilterModule.Items.Clear()
            ddl_FilterModule.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ' The combo shows ModuleType and carries module_id, the same pair the filter handler
            ' later looks up by text.
            ddl_FilterModule.SourceDataString = New String(1) {"ModuleType", "module_id"}
            ddl_FilterModule.SourceDataTable = Dt_FilterModule
            ' The first entry is selected while blnDataLoad is still True, so it does not trigger
            ' refiltering.
            If Dt_FilterModule.Rows.Count > 0 Then
                ddl_FilterModule.SelectedIndex = 0

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the user's rights with the USERBYID query, builds Dt_View_Clone through Load_Grid,
    ''' binds it and lays out the columns, then applies Fill_Color and Disable_Cell_ModuleWise. Row
    ''' 0 is coloured and frozen here, and later methods use it for select-all, so the grid needs at
    ''' least one row.
    ''' </summary>
    Private Sub Fill_Grid()
        Try
            Dt_View.Clear()
            Using OBJBLLUser As New BCLWorkforce.BCLUser(m_Variable.G_ConString, Me.strDatabaseType)
                Dt_View = OBJBLLUser.Execute_SP_User("USERBYID", Me.strDatabaseType, 0, intUserid, Me.strDatabaseType).Tables("User_info")
                ' With no rights rows, the user is told and the form is asked to close.
                If Dt_View.Rows.Count = 0 Then
                    MsgBox("There is no user access found  for user " & strLoginName, vbExclamation)
                    Me.Close()
                End If
            End Using
            Dim dc_Full As Object
            ' The Full column starts at 0 for every source row. Load_Grid reads it as "full";
            ' DataTable column lookups ignore case, so both names reach this column.
            dc_Full = New DataColumn("Full", GetType(System.Int32))
            Dt_View.Columns.Add(dc_Full)
            For i As Integer = 0 To Dt_View.Rows.Count - 1
                Dt_View.Rows(i).Item("Full") = 0
            Next
            ' Clone copies the columns but no rows. sno is removed, so neither the grid's table
            ' nor the rows Save inserts carry it. Clear ensures the table is empty before
            ' Load_Grid adds rows.
            Dt_View_Clone = Dt_View.Clone
            Dt_View_Clone.Columns.Remove("sno")
            Dt_View_Clone.Clear()
            Call Load_Grid()
            Me.dgv_disp.DataSource = Dt_View_Clone
            ' The button column carries "+" text. Later code reads and replaces cells in column 0
            ' as the expand and collapse buttons.
            Dim obj As New DataGridViewButtonColumn
            obj.Text = "+"
            obj.UseColumnTextForButtonValue = True
            obj.Resizable = DataGridViewTriState.False
            obj.Width = 25
            obj.SortMode = DataGridViewColumnSortMode.NotSortable
            Me.dgv_disp.Columns.Add(obj)
            ' CreateTextBox and CreateCheckBox are dgv_disp's own methods, called with each
            ' column's name, header text and width. Other methods address cells by index: column 0
            ' as the button, 6 as Full, and 7 onward as the separate rights.
            Me.dgv_disp.CreateTextBox("sno", "sno", 0, True, False)
            Me.dgv_disp.CreateTextBox("form_id", "form_id", 0, True, False)
            Me.dgv_disp.CreateTextBox("module_id", "module_id", 0, True, False)
            Me.dgv_disp.CreateTextBox("ModuleType", "Module Type", 200, True, False)
            Me.dgv_disp.CreateTextBox("form_name", "Menu Option", 250, True, True)
            Me.dgv_disp.CreateCheckBox("full", "Full", 70, False, True, False, False)
            Me.dgv_disp.CreateCheckBox("new", "New", 70, False, True, False, False)
            Me.dgv_disp.CreateCheckBox("modify", "Modify", 70, False, True, False, False)
            Me.dgv_disp.CreateCheckBox("view", "View", 70, False, True, False, False)
            Me.dgv_disp.CreateCheckBox("delete", "Delete", 70, False, True, False, False)
            Me.dgv_disp.CreateCheckBox("export", "Export", 70, False, True, False, False)
            Me.dgv_disp.Columns("form_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_disp.AllowUserToAddRows = False
            Me.dgv_disp.AllowUserToResizeColumns = False
            Me.dgv_disp.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.dgv_disp.MultiSelect = False
            Me.dgv_disp.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            Me.dgv_disp.ColumnHeadersHeight = 25
            Me.dgv_disp.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            Me.dgv_disp.ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            Me.dgv_disp.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            ' Row 0 is set apart by colour and frozen at the top. Fill_Color sets the expand state
            ' next, and Disable_Cell_ModuleWise runs last so its cleared values and gray colour
            ' are not overwritten.
            Me.dgv_disp.Rows(0).DefaultCellStyle.BackColor = Color.Silver
            Call Fill_Color()
            Call Disable_Cell_ModuleWise()
            ' Columns are made unsortable because sorting would move rows away from their module
            ' header and off row 0, and every cascade depends on that row order.
            For Each col As DataGridViewColumn In dgv_disp.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            Me.dgv_disp.Rows(0).Frozen = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
#Region "PROCEDURE TO FILL USER ACCESS RIGHT TO GRID"
    ''' <summary>
    ''' For rows with module_id 13, 14 or 15, every right except View is set to 0, made read-only
    ''' and coloured LightGray. That colour is the marker other methods test: Select_Full_Control
    ''' skips those cells when ticking all, and Check_All_Control counts them as satisfied.
    ''' </summary>
    Private Sub Disable_Cell_ModuleWise()
        Try
            For intRow = 0 To dgv_disp.Rows.Count - 1
                intModuleId = dgv_disp.Item("module_id", intRow).Value.ToString
                If intModuleId = 13 Or intModuleId = 14 Or intModuleId = 15 Then
                    Me.dgv_disp.Item("full", intRow).Value = 0
                    Me.dgv_disp.Item("full", intRow).ReadOnly = True
                    Me.dgv_disp.Item("full", intRow).Style.BackColor = Color.LightGray
                    Me.dgv_disp.Item("new", intRow).ReadOnly = True
                    Me.dgv_disp.Item("new", intRow).Value = 0
                    Me.dgv_disp.Item("new", intRow).Style.BackColor = Color.LightGray
                    Me.dgv_disp.Item("modify", intRow).ReadOnly = True
                    Me.dgv_disp.Item("modify", intRow).Value = 0
                    Me.dgv_disp.Item("modify", intRow).Style.BackColor = Color.LightGray
                    Me.dgv_disp.Item("delete", intRow).ReadOnly = True
                    Me.dgv_disp.Item("delete", intRow).Value = 0
                    Me.dgv_disp.Item("delete", intRow).Style.BackColor = Color.LightGray
                    Me.dgv_disp.Item("export", intRow).ReadOnly = True
                    Me.dgv_disp.Item("export", intRow).Value = 0
                    Me.dgv_disp.Item("export", intRow).Style.BackColor = Color.LightGray
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Walks Dt_View in order and writes rows into Dt_View_Clone. Each time module_id differs from
    ''' the previous row, it emits a header row (form_id 0, nine-space indent plus the module name)
    ''' that copies the rights of that first row, then an option row with an eighteen-space indent.
    ''' Example: source module_ids 3, 3, 5 give header 3, option, option, header 5, option. Rows
    ''' must arrive grouped by module; a module that reappears later gets a second header.
    ''' </summary>
    Private Sub Load_Grid()
        Try
            Dim Dt_Temp As New Data.DataTable
            Dt_Temp.Clear()
            Dt_Temp = Dt_View.Copy
            Dim intPrevID As Integer
            Dim oRow As DataRow
            Dim intCurrID As Integer
            Dim blnFirstRecord As Boolean
            For intRow = 0 To Dt_Temp.Rows.Count - 1
                blnFirstRecord = True
                ' intPrevID starts at 0, so a leading run of rows with module_id 0 gets no header
                ' row and takes the prefix Space already holds.
                intCurrID = Dt_Temp.Rows(intRow).Item("module_id").ToString
                If intCurrID <> intPrevID Then
                    intPrevID = intCurrID
                    Space = "         "
                    oRow = Dt_View_Clone.NewRow
                    Dt_View_Clone.Rows.Add(oRow)
                    oRow("module_id") = Dt_Temp.Rows(intRow).Item("module_id").ToString
                    oRow("ModuleType") = Dt_Temp.Rows(intRow).Item("ModuleType").ToString
                    oRow("form_id") = 0
                    oRow("form_name") = Space & Dt_Temp.Rows(intRow).Item("ModuleType").ToString
                    ' DBNull rights become 0, so every checkbox cell and saved value is a plain
                    ' number.
                    oRow("new") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("new")), 0, Dt_Temp.Rows(intRow).Item("new"))
                    oRow("modify") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("modify")), 0, Dt_Temp.Rows(intRow).Item("modify"))
                    oRow("view") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("view")), 0, Dt_Temp.Rows(intRow).Item("view"))
                    oRow("delete") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("delete")), 0, Dt_Temp.Rows(intRow).Item("delete"))
                    oRow("export") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("export")), 0, Dt_Temp.Rows(intRow).Item("export"))
                    oRow("full") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("full")), 0, Dt_Temp.Rows(intRow).Item("full"))
                    Dt_View_Clone.AcceptChanges()
                    Space = Space & "         "
                End If
                oRow = Dt_View_Clone.NewRow
                Dt_View_Clone.Rows.Add(oRow)
                oRow("module_id") = Dt_Temp.Rows(intRow).Item("module_id").ToString
                oRow("ModuleType") = Dt_Temp.Rows(intRow).Item("ModuleType").ToString
                oRow("form_id") = Dt_Temp.Rows(intRow).Item("form_id").ToString
                oRow("form_name") = Space & Dt_Temp.Rows(intRow).Item("form_name").ToString
                oRow("new") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("new")), 0, Dt_Temp.Rows(intRow).Item("new"))
                oRow("modify") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("modify")), 0, Dt_Temp.Rows(intRow).Item("modify"))
                oRow("view") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("view")), 0, Dt_Temp.Rows(intRow).Item("view"))
                oRow("delete") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("delete")), 0, Dt_Temp.Rows(intRow).Item("delete"))
                oRow("export") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("export")), 0, Dt_Temp.Rows(intRow).Item("export"))
                oRow("full") = IIf(IsDBNull(Dt_Temp.Rows(intRow).Item("full")), 0, Dt_Temp.Rows(intRow).Item("full"))
                Dt_View_Clone.AcceptChanges()
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Rebinds the grid to one module or to the whole table when the filter changes. Both bindings
    ''' use Dt_View_Clone, so edits made under a filter are kept.
    ''' </summary>
    Private Sub ddl_FilterModule_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterModule.SelectedIndexChanged
        Try
            If blnDataLoad = True Then Exit Sub
            If ddl_FilterModule.Text.Length > 0 Then

                ' The chosen text is matched against ModuleType to find module_id. No match, or
                ' the "All" entry, gives 0, which shows the whole table.
                Dim RowS As DataRow() = Dt_FilterModule.Select("ModuleType='" & ddl_FilterModule.Text.Trim & "'")
                If RowS.Length > 0 Then
                    intModuleId = CInt(Val(RowS(0).Item("module_id")))
                Else
                    intModuleId = 0
                End If
                ' Unbinding first lets the new binding start fresh; the column setup below repeats
                ' Fill_Grid's.
                Me.dgv_disp.DataSource = Nothing
                If intModuleId > 0 Then
                    ' Both branches bind Dt_View_Clone itself, a module through its filtered
                    ' default view, so ticks made under a filter stay in it and Save writes every
                    ' module.
                    Dt_View_Clone.DefaultView.RowFilter = String.Concat("module_id=", intModuleId.ToString(), "")
                    Me.dgv_disp.DataSource = Dt_View_Clone.DefaultView
                Else
                    Dt_View_Clone.DefaultView.RowFilter = ""
                    Me.dgv_disp.DataSource = Dt_View_Clone
                End If
                Me.dgv_disp.CreateTextBox("sno", "sno", 0, True, False)
                Me.dgv_disp.CreateTextBox("form_id", "form_id", 0, True, False)
                Me.dgv_disp.CreateTextBox("module_id", "module_id", 0, True, False)
                Me.dgv_disp.CreateTextBox("ModuleType", "Module Type", 200, True, False)
                Me.dgv_disp.CreateTextBox("form_name", "Menu Option", 250, True, True)
                Me.dgv_disp.CreateCheckBox("full", "Full", 70, False, True, False, False)
                Me.dgv_disp.CreateCheckBox("new", "New", 70, False, True, False, False)
                Me.dgv_disp.CreateCheckBox("modify", "Modify", 70, False, True, False, False)
                Me.dgv_disp.CreateCheckBox("view", "View", 70, False, True, False, False)
                Me.dgv_disp.CreateCheckBox("delete", "Delete", 70, False, True, False, False)
                Me.dgv_disp.CreateCheckBox("export", "Export", 70, False, True, False, False)
                Me.dgv_disp.Columns("form_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Me.dgv_disp.AllowUserToAddRows = False
                Me.dgv_disp.AllowUserToResizeColumns = False
                Me.dgv_disp.SelectionMode = DataGridViewSelectionMode.CellSelect
                Me.dgv_disp.MultiSelect = False
                Me.dgv_disp.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                Me.dgv_disp.ColumnHeadersHeight = 25
                Me.dgv_disp.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                Me.dgv_disp.ColumnHeadersDefaultCellStyle.BackColor = Color.Black
                Me.dgv_disp.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                ' While filtered, row 0 is the chosen module's header rather than the summary row.
                ' Select_Full_Control's row-0 branch and Check_All_Control's row-0 totals then act
                ' on that header and the rows shown.
                Me.dgv_disp.Rows(0).DefaultCellStyle.BackColor = Color.LightSteelBlue
                ' With one module shown, every row from 1 gets a blank button cell, so CellClick
                ' ignores it. Expand All is disabled because Fill_Color indexes grid rows by the
                ' full table's row count.
                If intModuleId > 0 Then
                    chk_ExpandAll.Enabled = False
                    For intRecPos = 1 To Me.dgv_disp.Rows.Count - 1
                        Dim ocell As New DataGridViewButtonCell
                        ocell.Value = " "
                        Me.dgv_disp.Rows(intRecPos).Cells(0) = ocell
                    Next
                    Call Disable_Cell_ModuleWise()
                Else

                    ' Back on All, Fill_Color restores visibility, buttons and header colours
                    ' before the locked cells are reapplied.
                    chk_ExpandAll.Enabled = True
                    Call Fill_Color()
                    Call Disable_Cell_ModuleWise()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#Region "DATA GRID VIEW EVENTS"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Takes the call type and database type, which defaults to SQL. The header label text comes
    ''' from the "name" column of Dt_Selected_Record's first row, so a table with at least one row
    ''' must be passed. Fields are set before InitializeComponent, and Load reads them later.
    ''' </summary>
    Public Sub New(CallType As String, frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional Dt_Selected_Record As Data.DataTable = Nothing, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strFormHeader = Dt_Selected_Record.Rows(0).Item("name").ToString
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Expands and collapses the module tree from the button column, changing row visibility and
    ''' the "+"/"-" button cells.
    ''' </summary>
    Private Sub dgv_disp_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_disp.CellClick
        Dim objButtonCell As DataGridViewButtonCell
        Dim intModuleId As Integer
        Try
            If blnDataLoad = True Then Exit Sub
            ' Only column 0 is handled. A blank " " button marks an option row, or a filtered
            ' view, that has no expand action.
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Or e.ColumnIndex > 0 Then Exit Sub
            If dgv_disp.Rows(e.RowIndex).Cells(0).Value.ToString = " " Then
                Exit Sub
            End If
            With Me.dgv_disp
                If .CurrentCell.ColumnIndex = 0 Then
                    If .Rows(e.RowIndex).Cells(0).Value.ToString = "+" Then
                        intRowPos = 1
                        ' The local intModuleId hides the field of the same name, so clicks do not
                        ' change the filter's stored module.
                        intModuleId = .Rows(e.RowIndex).Cells.Item("module_id").Value
                        ' module_id 0 is the summary row. Expanding it shows only the header rows
                        ' (form_id "0"), leaving their options hidden until each header is
                        ' expanded.
                        If intModuleId = 0 Then
                            .Rows(0).Cells(0).Value = "-"
                            For intRowPos = 1 To .Rows.Count - 1
                                If .Rows(intRowPos).Cells.Item("form_id").Value.ToString = intModuleId.ToString Then
                                    ' CurrentCell is cleared before any row's visibility changes,
                                    ' because a bound DataGridView cannot hide the row holding the
                                    ' current position.
                                    Me.dgv_disp.CurrentCell = Nothing
                                    Me.dgv_disp.Rows(intRowPos).Visible = True
                                End If
                            Next
                        Else
                            ' Expanding a header shows every row with its module_id, including
                            ' itself, and blanks their buttons. The header's own cell is then
                            ' replaced by a fresh "-" button below.
                            For intRowPos = 1 To .Rows.Count - 1
                                If .Rows(intRowPos).Cells.Item("module_id").Value.ToString = intModuleId.ToString Then
                                    Me.dgv_disp.CurrentCell = Nothing
                                    Me.dgv_disp.Rows(intRowPos).Visible = True
                                    .Rows(intRowPos).Cells(0).Value = " "
                                End If
                            Next
                        End If
                        objButtonCell = New DataGridViewButtonCell
                        objButtonCell.Value = "-"
                        .Rows(e.RowIndex).Cells(0) = objButtonCell
                    ' Collapsing the summary row hides every row from 1 and resets header buttons
                    ' to "+", so the whole tree closes in one click. Collapsing a header hides
                    ' only the later rows of its module.
                    ElseIf .Rows(e.RowIndex).Cells(0).Value.ToString = "-" Then
                        intRowPos = 1
                        intRowFrom = e.RowIndex
                        intModuleId = .Rows(e.RowIndex).Cells.Item("module_id").Value
                        If intModuleId = 0 Then
                            For intRowPos = 1 To .Rows.Count - 1
                                If .Rows(intRowPos).Cells.Item("form_id").Value.ToString = intModuleId.ToString Then
                                    .Rows(intRowPos).Cells(0).Value = "+"
                                End If
                                .Rows(intRowPos).Visible = False
                            Next
                            .Rows(0).Cells(0).Value = "+"
                        Else
                            ' The scan starts after the header, so the header stays visible while
                            ' its options are hidden.
                            For intRowPos = intRowFrom + 1 To .Rows.Count - 1
                                If .Rows(intRowPos).Cells.Item("module_id").Value.ToString = intModuleId.ToString Then
                                    Me.dgv_disp.CurrentCell = Nothing
                                    Me.dgv_disp.Rows(intRowPos).Visible = False
                                End If
                            Next
                            Dim ocell As New DataGridViewButtonCell
                            ocell.Value = "+"
                            .Rows(e.RowIndex).Cells(0) = ocell
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the tree's state from the Expand All box. When checked, every row is shown with a "-"
    ''' button, option rows included. When unchecked, only row 0 stays visible and every row shows
    ''' "+". Rows whose form_id is "0" are coloured LightSteelBlue in both cases.
    ''' </summary>
    Private Sub Fill_Color()
        Dim i As Integer
        Dim Cell As DataGridViewButtonCell
        Try
            Me.dgv_disp.Refresh()
            If chk_ExpandAll.Checked = True Then
                ' Row counts come from Dt_View_Clone, so this assumes the grid shows all of its
                ' rows. The filter handler only calls it when the grid shows the whole table.
                For i = 0 To Dt_View_Clone.Rows.Count - 1
                    Me.dgv_disp.Rows(i).Visible = True
                    Cell = New DataGridViewButtonCell
                    Cell.Value = "-"
                    Me.dgv_disp.Rows(i).Cells(0) = Cell
                    If Me.dgv_disp.Rows(i).Cells("form_id").Value.ToString = "0" Then
                        Me.dgv_disp.Rows(i).DefaultCellStyle.BackColor = Color.LightSteelBlue
                    End If
                Next
            End If
            If chk_ExpandAll.Checked = False Then
                ' Row 0's existing cell only gets a new value. Rows from 1 get fresh button cells,
                ' replacing any blank ones left by a filtered view.
                Me.dgv_disp.Rows(0).Cells(0).Value = "+"
                For i = 1 To Dt_View_Clone.Rows.Count - 1
                    Me.dgv_disp.Rows(i).Visible = False
                    Cell = New DataGridViewButtonCell
                    Cell.Value = "+"
                    Me.dgv_disp.Rows(i).Cells(0) = Cell
                    If Me.dgv_disp.Rows(i).Cells("form_id").Value.ToString = "0" Then
                        Me.dgv_disp.Rows(i).DefaultCellStyle.BackColor = Color.LightSteelBlue
                    End If
                Next
            End If
            Me.dgv_disp.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The current cell moves to row 0 first, so it is not on a row Fill_Color is about to hide;
    ''' row 0 is never hidden there.
    ''' </summary>
    Private Sub chk_ExpandAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ExpandAll.CheckedChanged
        Try
            Me.dgv_disp.CurrentCell = Me.dgv_disp.Item("form_name", 0)
            Me.dgv_disp.Rows(0).Selected = True
            Me.dgv_disp.Focus()
            Call Fill_Color()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Cascades one checkbox change. Row 0 spreads to every row, a header's Full or single right
    ''' spreads to its module's following rows, and an option's Full fills its own row. Each cascade
    ''' copies the clicked cell's new value, 1 or 0. It then calls Check_All_Control to recompute
    ''' every Full cell and row 0.
    ''' </summary>
    Private Sub Select_Full_Control(ByVal intRow As Integer, ByVal intCol As Integer)
        Dim intCheckModuleType As Integer
        Try
            ' A DBNull form_id becomes 99999, so such a row falls into the option-row branches
            ' below.
            intFormId = IIf(IsDBNull(Me.dgv_disp.Item("form_id", intRow).Value), 99999, Me.dgv_disp.Item("form_id", intRow).Value).ToString
            If intRow = 0 Then
                ' Ticking Full on row 0 sets every unlocked cell from column 6 rightward in every
                ' row, row 0 included. Unticking clears them all; locked cells are already 0.
                If intCol = 6 Then 'Select All Control For All
                    intRecPos = IIf(IsDBNull(Me.dgv_disp.Item("Full", 0).Value), 0, Me.dgv_disp.Item("Full", 0).Value).ToString
                    If intRecPos = 1 Then
                        For intRowPos = 0 To dgv_disp.Rows.Count - 1
                            For intColPos = intCol To dgv_disp.Columns.Count - 1
                                If dgv_disp.Item(intColPos, intRowPos).Style.BackColor <> Color.LightGray Then
                                    Me.dgv_disp.Item(intColPos, intRowPos).Value = 1
                                End If
                            Next
                        Next
                    ElseIf intRecPos = 0 Then
                        For intRowPos = 0 To dgv_disp.Rows.Count - 1
                            For intColPos = intCol To dgv_disp.Columns.Count - 1
                                Me.dgv_disp.Item(intColPos, intRowPos).Value = 0
                            Next
                        Next
                    End If
                Else  'Select Control for All
                    ' A single right on row 0 copies its value down the column, and locked cells
                    ' are forced to 0.
                    intRecPos = IIf(IsDBNull(Me.dgv_disp.Item(intCol, 0).Value), 0, Me.dgv_disp.Item(intCol, 0).Value).ToString
                    If intRecPos = 1 Then
                        For intRowPos = 1 To dgv_disp.Rows.Count - 1
                            If dgv_disp.Item(intCol, intRowPos).Style.BackColor = Color.LightGray Then
                                Me.dgv_disp.Item(intCol, intRowPos).Value = 0
                            Else
                                Me.dgv_disp.Item(intCol, intRowPos).Value = 1
                            End If
                        Next
                    ElseIf intRecPos = 0 Then
                        For intRowPos = 1 To dgv_disp.Rows.Count - 1
                            Me.dgv_disp.Item(intCol, intRowPos).Value = 0
                        Next
                    End If
                End If
            ElseIf intRow > 0 Then
                intModuleType = IIf(IsDBNull(Me.dgv_disp.Item("module_id", intRow).Value), 0, Me.dgv_disp.Item("module_id", intRow).Value).ToString
                ' Ticking a header's Full applies to the header and to the following rows until
                ' module_id changes. Example: header at row 4 of module 7, options at rows 5 and
                ' 6, row 7 in module 8. Ticking Full at row 4 sets columns 6 onward in rows 4 to 6
                ' and stops at row 7.
                If intCol = 6 And intFormId = 0 Then 'Select Full Control Parent-all child
                    intRecPos = IIf(IsDBNull(Me.dgv_disp.Item("Full", intRow).Value), 0, Me.dgv_disp.Item("Full", intRow).Value).ToString
                    If intRecPos = 1 Then
                        For intRowPos = intRow To dgv_disp.Rows.Count - 1
                            intCheckModuleType = IIf(IsDBNull(Me.dgv_disp.Item("module_id", intRowPos).Value), 0, Me.dgv_disp.Item("module_id", intRowPos).Value).ToString
                            If intModuleType <> intCheckModuleType Then Exit For
                            For intColPos = intCol To dgv_disp.Columns.Count - 1
                                Me.dgv_disp.Item(intColPos, intRowPos).Value = 1
                            Next
                        Next
                    ElseIf intRecPos = 0 Then
                        For intRowPos = intRow To dgv_disp.Rows.Count - 1
                            intCheckModuleType = IIf(IsDBNull(Me.dgv_disp.Item("module_id", intRowPos).Value), 0, Me.dgv_disp.Item("module_id", intRowPos).Value).ToString
                            If intModuleType <> intCheckModuleType Then Exit For
                            For intColPos = intCol To dgv_disp.Columns.Count - 1
                                Me.dgv_disp.Item(intColPos, intRowPos).Value = 0
                            Next
                        Next
                    End If
                ElseIf intCol = 6 And intFormId > 0 Then 'Select Full Control Child
                    intRecPos = IIf(IsDBNull(Me.dgv_disp.Item(intCol, intRow).Value), 0, Me.dgv_disp.Item(intCol, intRow).Value).ToString
                    If intRecPos = 1 Then
                        For intColPos = intCol To dgv_disp.Columns.Count - 1
                            Me.dgv_disp.Item(intColPos, intRow).Value = 1
                        Next
                    ElseIf intRecPos = 0 Then
                        For intColPos = intCol To dgv_disp.Columns.Count - 1
                            Me.dgv_disp.Item(intColPos, intRow).Value = 0
                        Next
                    End If
                ElseIf intCol > 6 And intFormId = 0 Then 'Select Control for Parent and all child
                    intRecPos = IIf(IsDBNull(Me.dgv_disp.Item(intCol, intRow).Value), 0, Me.dgv_disp.Item(intCol, intRow).Value).ToString
                    If intRecPos = 1 Then
                        For intRowPos = intRow + 1 To dgv_disp.Rows.Count - 1
                            intCheckModuleType = IIf(IsDBNull(Me.dgv_disp.Item("module_id", intRowPos).Value), 0, Me.dgv_disp.Item("module_id", intRowPos).Value).ToString
                            If intModuleType <> intCheckModuleType Then Exit For
                            Me.dgv_disp.Item(intCol, intRowPos).Value = 1
                        Next
                    ElseIf intRecPos = 0 Then
                        For intRowPos = intRow + 1 To dgv_disp.Rows.Count - 1
                            intCheckModuleType = IIf(IsDBNull(Me.dgv_disp.Item("module_id", intRowPos).Value), 0, Me.dgv_disp.Item("module_id", intRowPos).Value).ToString
                            If intModuleType <> intCheckModuleType Then Exit For
                            Me.dgv_disp.Item(intCol, intRowPos).Value = 0
                        Next
                    End If
                End If


            End If

            ' After the cascade, every row's Full and row 0's totals are recomputed from the cells
            ' now in place.
            Call Check_All_Control()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes derived ticks. First, each row's Full (column 6) becomes 1 exactly when every
    ''' column from 7 is 1 or LightGray. Then each row-0 cell from column 6 becomes 1 exactly when
    ''' every row from 1 is 1 or LightGray in that column. The row pass runs first so the column
    ''' pass reads current Full values. Example: an unlocked row with Delete 0 gets Full 0, while a
    ''' module 13 row with View 1 gets Full 1 because its other rights are locked.
    ''' </summary>
    Private Sub Check_All_Control()
        ' The local intRecPos hides the field for this method's scratch use.
        Dim intRecPos As Integer
        Try
            Me.dgv_disp.CommitEdit(CType(-1, DataGridViewDataErrorContexts))
            'Column Wise
            For intRowPos = 0 To dgv_disp.Rows.Count - 1
                For intColPos = 7 To dgv_disp.Columns.Count - 1
                    intRecPos = IIf(IsDBNull(Me.dgv_disp.Item(intColPos, intRowPos).Value), 0, Me.dgv_disp.Item(intColPos, intRowPos).Value).ToString
                    If intRecPos = 0 Then
                        If dgv_disp.Item(intColPos, intRowPos).Style.BackColor <> Color.LightGray Then
                            intRecPos = 0
                        Else
                            intRecPos = 1
                        End If

                    End If
                    ' The scan leaves the inner loop at the first unsatisfied cell, so intRecPos
                    ' ends at 0 exactly when one was found.
                    If intRecPos = 0 Then Exit For
                Next
                If intRecPos = 0 Then
                    Me.dgv_disp.Item(6, intRowPos).Value = 0
                Else
                    Me.dgv_disp.Item(6, intRowPos).Value = 1
                End If
            Next
            For intColPos = 6 To dgv_disp.Columns.Count - 1
                For intRowPos = 1 To dgv_disp.Rows.Count - 1
                    intRecPos = IIf(IsDBNull(Me.dgv_disp.Item(intColPos, intRowPos).Value), 0, Me.dgv_disp.Item(intColPos, intRowPos).Value).ToString
                    If intRecPos = 0 Then
                        If dgv_disp.Item(intColPos, intRowPos).Style.BackColor <> Color.LightGray Then
                            intRecPos = 0
                        Else
                            intRecPos = 1
                        End If
                    End If
                    If intRecPos = 0 Then Exit For
                Next
                If intRecPos = 0 Then
                    Me.dgv_disp.Item(intColPos, 0).Value = 0
                Else
                    Me.dgv_disp.Item(intColPos, 0).Value = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps module headers consistent with their options in the clicked column. In the first pass,
    ''' each unlocked 0 below row 0 clears the header of its module, meaning the first row with that
    ''' module_id and form_id 0. Example: header row 4 has New 1 and options 5 and 6 have New 1 and
    ''' 0. The first pass clears row 4; the second pass scans row 5, stops at row 6, and leaves the
    ''' header at 0. Row 0 and Full keep what Check_All_Control set just before.
    ''' </summary>
    Private Sub Check_Parent_Form(ByVal intRow As Integer, ByVal intCol As Integer)
        Dim intRecPos, intRowChildno, intCheckFormid, intformChildid, intCheckModuleType As Integer
        Try
            Me.dgv_disp.CommitEdit(CType(-1, DataGridViewDataErrorContexts))
            ' intColPos is the class field, fixed to the clicked column for both passes.
            intColPos = intCol
            For intRowPos = 1 To dgv_disp.Rows.Count - 1
                intRecPos = IIf(IsDBNull(Me.dgv_disp.Item(intColPos, intRowPos).Value), 0, Me.dgv_disp.Item(intColPos, intRowPos).Value).ToString
                intModuleType = IIf(IsDBNull(Me.dgv_disp.Item("module_id", intRowPos).Value), 0, Me.dgv_disp.Item("module_id", intRowPos).Value).ToString
                If intRecPos = 0 And dgv_disp.Item(intColPos, intRowPos).Style.BackColor <> Color.LightGray Then
                    For intRowChildno = 1 To dgv_disp.Rows.Count - 1
                        intFormId = IIf(IsDBNull(Me.dgv_disp.Item("form_id", intRowChildno).Value), 0, Me.dgv_disp.Item("form_id", intRowChildno).Value).ToString
                        intCheckFormid = IIf(IsDBNull(Me.dgv_disp.Item("module_id", intRowChildno).Value), 0, Me.dgv_disp.Item("module_id", intRowChildno).Value).ToString
                        If intModuleType = intCheckFormid And intFormId = 0 Then
                            Me.dgv_disp.Item(intColPos, intRowChildno).Value = 0
                            Exit For
                        End If
                    Next
                End If
            Next

            ' Second pass: a header row at 0 is ticked again when every following row of its
            ' module is 1 in this column. The scan stops at the first 0 or the first row of
            ' another module, and the pass goes on from the row where it stopped.
            For intRowPos = 1 To dgv_disp.Rows.Count - 1
                intRecPos = IIf(IsDBNull(Me.dgv_disp.Item(intColPos, intRowPos).Value), 0, Me.dgv_disp.Item(intColPos, intRowPos).Value).ToString
                intModuleType = IIf(IsDBNull(Me.dgv_disp.Item("module_id", intRowPos).Value), 0, Me.dgv_disp.Item("module_id", intRowPos).Value).ToString
                intFormId = IIf(IsDBNull(Me.dgv_disp.Item("form_id", intRowPos).Value), 0, Me.dgv_disp.Item("form_id", intRowPos).Value).ToString
                If intRecPos = 0 And intFormId = 0 Then
                    intformChildid = intRowPos
                    For intRowChildno = intRowPos + 1 To dgv_disp.Rows.Count - 1
                        intCheckModuleType = IIf(IsDBNull(Me.dgv_disp.Item("module_id", intRowChildno).Value), 0, Me.dgv_disp.Item("module_id", intRowChildno).Value).ToString
                        If intModuleType = intCheckModuleType Then
                            intRecPos = IIf(IsDBNull(Me.dgv_disp.Item(intColPos, intRowChildno).Value), 0, Me.dgv_disp.Item(intColPos, intRowChildno).Value).ToString
                            If intRecPos = 0 Then
                                Exit For
                            End If
                        End If
                        If intModuleType <> intCheckModuleType Then
                            Exit For
                        End If
                    Next
                    If intFormId = 0 And intRecPos = 1 Then
                        Me.dgv_disp.Item(intColPos, intformChildid).Value = 1
                    End If
                    intRowPos = intRowChildno - 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the cascades for checkbox edits. Committing at once applies the tick now rather than
    ''' when the cell loses focus, so the cascades read the new value. Select_Full_Control, which
    ''' ends in Check_All_Control, runs before Check_Parent_Form.
    ''' </summary>
    Private Sub dgv_disp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_disp.CurrentCellDirtyStateChanged
        Try
            If blnDataLoad = True Then Exit Sub
            intCurrRow = Me.dgv_disp.CurrentCell.RowIndex
            intCurrCol = Me.dgv_disp.CurrentCell.ColumnIndex
            If Not TypeOf Me.dgv_disp.CurrentCell Is DataGridViewCheckBoxCell Then Exit Sub
            Me.dgv_disp.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Call Select_Full_Control(intCurrRow, intCurrCol)
            Call Check_Parent_Form(intCurrRow, intCurrCol)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
#Region "SAVE BUTTON DEFINITION"
    ''' <summary>
    ''' Writes the grid's rights for the user. It prepares a work table for the database type,
    ''' bulk-inserts Dt_View_Clone into it, calls INSERTRIGHT with the user id, login name and table
    ''' name, then drops the table. Finally closes the form whether or not the save succeeded.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            Dim StrSql As String = ""
            ' For SQL Server, a fixed table name is dropped if present and recreated. view, delete
            ' and full are bracketed because they are reserved words in T-SQL.
            If Me.strDatabaseType.ToUpper = "SQL" Then
                strTableName = "temp_user_access"
                StrSql = "if exists (select * from sysobjects where name='" & strTableName & "') begin  drop table " & strTableName & "  end create table " & strTableName & " (form_id int null,module_id int null,moduletype varchar(100) null,form_name varchar(100) null,new bit null,modify bit null,[view] bit null,[delete] bit null,export bit null,[full] bit null)"
                Using QryObj As New BCLCreateDatabase(m_Variable.G_ConString, Me.strDatabaseType)
                    Try
                        QryObj.ExecuteQry(StrSql, strDatabaseType)
                    Catch ex As Exception
                        ' A failure creating the work table is shown, and the save still goes on
                        ' to the insert.
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            ElseIf Me.strDatabaseType.ToUpper = "ACCESS" Then
                ' For Access, the name is built by Create_RandomTableName plus a fixed suffix, and
                ' any table by that name is dropped first. The rights columns are number columns
                ' with a trailing underscore.
                strTableName = Create_RandomTableName() & "_temp_user_access"
                Drop_Table(strTableName, Me.strDatabaseType)
                StrSql = "create table " & strTableName & " (form_id number null,module_id number null,ModuleType char(100) ,Form_Name char(100) ,[New_] number null,[Modify_] number null,[View_] number null,[Delete_] number null,[Export_] number null,[Full_] number null)"
                Using QryObj As New BCLCreateDatabase(m_Variable.G_ConString, Me.strDatabaseType)
                    Try
                        QryObj.ExecuteQry(StrSql, strDatabaseType)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            Else
                ' Any other database type prepares temp_user_access through BCLCommonMaster's
                ' DML_Punch.
                strTableName = "temp_user_access"
                Using OBJBll As New BCLCommonMaster(m_Variable.G_ConString, "TEMP_USER_ACCESS", Me.strDatabaseType, 1)
                    OBJBll.DML_Punch(strTableName, "01/01/1900", "01/01/1900", strDatabaseType, 0)
                End Using
            End If

            '' Bulkinsert commad used instead of for loop inserting Record one by one into Database        
            Dim Dt_save As New Data.DataTable
            ' Every module's rows are saved, whichever module the filter shows. Header rows and
            ' row 0 are included.
            Dt_save = Dt_View_Clone
            Using ObjBLLcomman As New BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                ' The bulk insert receives the rows together with a delete statement for the same
                ' work table.
                ObjBLLcomman.BulkInsert_tran(Dt_save, strTableName, "delete from " & strTableName & "", strDatabaseType)
            End Using
            Dim blnResult As Boolean
            Using objBLLUser As New BCLUser(m_Variable.G_ConString, Me.strDatabaseType)
                ' INSERTRIGHT is given the work table's name, and its Boolean result chooses which
                ' message is shown.
                blnResult = objBLLUser.DML_Function("INSERTRIGHT", intUserid, strLoginName, strDatabaseType, strTableName)
                If blnResult Then
                    MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Record Not Saved", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
            Using QryObj As New BCLCreateDatabase(m_Variable.G_ConString, Me.strDatabaseType)
                Try
                    ' The work table is dropped whatever INSERTRIGHT returned; a failed drop is
                    ' only reported.
                    QryObj.ExecuteQry("drop table " & strTableName & "", strDatabaseType)
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Close()
        End Try
    End Sub
#End Region
End Class
