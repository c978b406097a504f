' Edits one scheduler: a name, a short name, a type (Report, SMS & Email or ERP) and a list of
' times of day. These are held as rows of one table, where every row repeats the scheduler's id,
' names and type. The constructor stores the call type, id, selected record and database type, and
' the Load handler uses them to build the form in NEW, MODIFY or VIEW mode. Times are added,
' changed or removed in the in-memory table DtSlabMasterTemp through the time picker and buttons.
' Save then validates the input and either inserts all rows or replaces the stored rows for the id
' and type.
Imports System.Data.OleDb
Imports CustomGridView.CustomGridView
Imports System.Data.SqlClient
Imports BCLWorkforce

Public Class frmSchdeuler
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Compared case-insensitively with "NEW", "MODIFY" and "VIEW" in the Load handler; each value
    ''' picks a different fill order and sets different mode flags.
    ''' </summary>
    Dim strCallType As String
    Dim strFormHeader As String
    Dim strNewText As String
    ''' <summary>
    ''' Type key used to load stored rows: the display text "SMS &amp; Email" becomes "SMSEMAIL",
    ''' and any other type is the trimmed combo text.
    ''' </summary>
    Dim _strTag As String
    ''' <summary>
    ''' Defaults to "SQL" through the constructor. "ACCESS" selects the time column named "time_"
    ''' and the unqualified table name, and "ORACLE" makes updates renumber sno; every comparison
    ''' uses ToUpper.
    ''' </summary>
    Dim strDatabaseType As String

    Dim objDataSet As DataSet
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    ''' <summary>
    ''' True while the form fills its own controls, so cboHeads_SelectedIndexChanged ignores index
    ''' changes raised by Fill_Combo and does not rebuild the grid a second time.
    ''' </summary>
    Dim blnDataLoad As Boolean
    ''' <summary>
    ''' Set by a grid row click and cleared when btnAdd returns to add mode; btnModify refuses to
    ''' change a time until it is set.
    ''' </summary>
    Dim blnModify As Boolean
    ''' <summary>
    ''' In NEW mode this is replaced by LoadMaxID after loading and again by AddAllowanceGroup just
    ''' before insert; otherwise it is the id passed to the constructor.
    ''' </summary>
    Dim intSchedulerID As Integer
    Dim i As Integer
    Dim intSno As Integer
    Dim Dt_SelectedMaster As New DataTable
    Dim DtAllowance As New DataTable
    Dim DtDeduction As New DataTable
    Dim DtHeads As New DataTable
    Dim DtAllowanceGroup As New DataTable
    ''' <summary>
    ''' Bound to dgvSchedulerDetail; one row per time instance, each carrying sno, id, short_name,
    ''' name, type and the time column.
    ''' </summary>
    Dim DtSlabMasterTemp As New DataTable

    Dim strQuery As String
    Dim Arr As New ArrayList
    Dim TxtBox As TextBox
    ''' <summary>
    ''' Window message and hit-test value sent by lbl_Header_MouseDown to drag the form by its
    ''' header.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN = &HA1
    Public Const HT_CAPTION = &H2
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" _
    (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, _
    ByVal lParam As Integer) As Integer

    Public Declare Function ReleaseCapture Lib "user32.dll" Alias _
    "ReleaseCapture" () As Boolean

    Private Sub frm_LeaveGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = strFormHeader
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            blnDataLoad = True
            ' In NEW mode blnNew is set before Fill_DataGrid because that flag makes Fill_DataGrid
            ' build an empty table instead of querying stored rows.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Fill_Combo()
                Fill_DataGrid()
                ShowMe()
                ' The id is read after the grid is built; it is read again at save time, so rows
                ' are stamped with the value current when they are written.
                intSchedulerID = LoadMaxID()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                Fill_Combo()
                ' Fill_Data must run after Fill_Combo, which would otherwise reset the type, and
                ' before Fill_DataGrid, which reads the combo text to choose the type key. VIEW
                ' leaves blnNew False, so it also loads stored rows.
                Fill_Data()
                blnNew = False
                blnEdit = True
                Fill_DataGrid()
                ShowMe()
            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_Combo()
                Fill_Data()
                Fill_DataGrid()
                Enable_False()
                HideMe()
                btn_Save.Enabled = False
            End If
            blnDataLoad = False
            ' Handlers are attached only after loading; Resize goes to the local Invalidate so the
            ' blue border is redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Enable_False()
        cboSchedulerType.Enabled = False
        dgvSchedulerDetail.Enabled = False
        Panel1.Enabled = False
        txtSchedulerName.Enabled = False
        txtSchedulerShorName.Enabled = False
        btn_Save.Enabled = False
    End Sub
    ''' <summary>
    ''' Only the first row of the selected record is used; it must have name, short_name and type
    ''' columns.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If (Dt_SelectedMaster).Rows.Count > 0 Then
                txtSchedulerName.Text = Dt_SelectedMaster.Rows(0)("name")
                txtSchedulerShorName.Text = Dt_SelectedMaster.Rows(0)("short_name")
                cboSchedulerType.Text = Dt_SelectedMaster.Rows(0)("type")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Asks BCLCommonMaster under the "SCHEDULER" key for the next id; on an exception the message
    ''' is shown and the function returns the Integer default, 0.
    ''' </summary>
    Function LoadMaxID() As Integer
        Using objCommon As New BCLCommonMaster(m_Variable.G_ConString, "SCHEDULER", strDatabaseType, 1)
            Try
                Return objCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Rebuilds the grid. In new mode it creates an empty table with the same columns the stored
    ''' rows have; otherwise it loads the stored rows for the current type key and intSchedulerID
    ''' from the "Master_info" table. It then binds the table and sets up the columns, where only
    ''' the time column gets a width (130).
    ''' </summary>
    Private Sub Fill_DataGrid()
        Try
            blnDataLoad = True
            DtAllowanceGroup.Clear()
            If blnNew = True Then
                ' These column names must match those written by Button1_Click, AddAllowanceGroup
                ' and the bulk insert into scheduler_master.
                DtSlabMasterTemp = New DataTable
                With DtSlabMasterTemp
                    .Columns.Add("sno", GetType(System.Int32))
                    .Columns.Add("id", GetType(System.Int32))
                    .Columns.Add("short_name", GetType(System.String))
                    .Columns.Add("name", GetType(System.String))
                    .Columns.Add("type", GetType(System.String))
                    If strDatabaseType.ToUpper = "ACCESS" Then
                        .Columns.Add("time_", GetType(System.DateTime))
                    Else
                        .Columns.Add("time", GetType(System.DateTime))
                    End If
                End With
            Else
                Using objCommon As New BCLCommonMaster(m_Variable.G_ConString, "SCHEDULER", strDatabaseType, 1)
                    ' The same display-to-key mapping is repeated in AddAllowanceGroup and
                    ' UpdateAllowanceGroup; the three must stay in step.
                    If cboSchedulerType.Text = "SMS & Email" Then
                        _strTag = "SMSEMAIL"
                    Else
                        _strTag = cboSchedulerType.Text.Trim
                    End If
                    DtSlabMasterTemp = objCommon.GetMasterByName(_strTag, intSchedulerID, 0, strDatabaseType).Tables("Master_info")
                End Using

            End If

            ' The old binding is dropped before the new table is bound, so the columns are rebuilt
            ' from the new table.
            dgvSchedulerDetail.DataSource = Nothing
            dgvSchedulerDetail.DataSource = DtSlabMasterTemp

            dgvSchedulerDetail.CreateTextBox("sno", "sno", 0, False, False)
            dgvSchedulerDetail.CreateTextBox("id", "id", 0, False, False)
            dgvSchedulerDetail.CreateTextBox("short_name", "short_name", 0, False, False)
            dgvSchedulerDetail.CreateTextBox("name", "name", 0, False, False)
            dgvSchedulerDetail.CreateTextBox("type", "type", 0, False, False)
            If strDatabaseType.ToUpper = "ACCESS" Then
                dgvSchedulerDetail.CreateTextBox("time_", "Time", 130, False, True)
                ' "HH:mm" shows only the 24-hour hour and minute; the date part stays in the
                ' stored value.
                dgvSchedulerDetail.Columns("time_").DefaultCellStyle.Format = "HH:mm"
            Else
                dgvSchedulerDetail.CreateTextBox("time", "Time", 130, False, True)
                dgvSchedulerDetail.Columns("time").DefaultCellStyle.Format = "HH:mm"
            End If


            ' No blank new row and every column read-only: times change only through dtTime and
            ' the Add, Modify and Delete buttons.
            dgvSchedulerDetail.AllowUserToAddRows = False
            For i = 0 To dgvSchedulerDetail.Columns.Count - 1
                dgvSchedulerDetail.Columns(i).ReadOnly = True
            Next
            dgvSchedulerDetail.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            blnDataLoad = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the three fixed types and selects the first. Setting SelectedIndex can raise
    ''' SelectedIndexChanged, so callers set blnDataLoad first to keep the handler from reloading
    ''' the grid.
    ''' </summary>
    Private Sub Fill_Combo()
        Try
            Dim Dt As New DataTable
            With Dt

                .Columns.Add("type", GetType(System.String))
                .Rows.Add("Report")
                .Rows.Add("SMS & Email")
                .Rows.Add("ERP")

            End With
            cboSchedulerType.Items.Clear()
            cboSchedulerType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            cboSchedulerType.SourceDataString = New String() {"type"}
            cboSchedulerType.SourceDataTable = Dt
            If cboSchedulerType.Items.Count > 0 Then
                cboSchedulerType.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ShowMe()
        Panel1.Visible = True
    End Sub
    Private Sub HideMe()
        Panel1.Visible = False
    End Sub
    Private Sub Clear()

    End Sub
    ''' <summary>
    ''' used to check control
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function CheckControl() As Boolean
        ' Checks run in order and stop at the first failure, which shows a message and focuses the
        ' control when it has one. The grid must hold at least one time row.
        Try
            If txtSchedulerName.Text.Trim = String.Empty Then
                MessageBox.Show("Scheduler name can not be blank", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtSchedulerName.Focus()
                Return False
            ElseIf txtSchedulerShorName.Text.Trim = String.Empty Then
                MessageBox.Show("Short name can not be blank", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtSchedulerShorName.Focus()
                Return False
            ElseIf cboSchedulerType.Text.Length = 0 Then
                MessageBox.Show("Please select scheduler type", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboSchedulerType.Focus()
                Return False

            ElseIf dgvSchedulerDetail.Rows.Count = 0 Then
                MessageBox.Show("Please create one instance of time", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If


            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Returns True when a duplicate is found and reported. The trimmed short name is checked first
    ''' under the "SCHEDULERCHECKCODE" key, and the full name is checked under "SCHEDULERCHECKNAME"
    ''' only if the short name is free. Both checks receive ID.
    ''' </summary>
    Function IsAlreadyExistCommonMaster(ByVal ID As Integer) As Boolean
        Try

            Using objCommon As New BCLCommonMaster(m_Variable.G_ConString, "SCHEDULERCHECKCODE", strDatabaseType, 1)
                If objCommon.IsAlreadyMasterName(txtSchedulerShorName.Text.Trim, ID, 0, strDatabaseType, Date.MinValue) = False Then
                    Using objCommonName As New BCLCommonMaster(m_Variable.G_ConString, "SCHEDULERCHECKNAME", strDatabaseType, 1)
                        If objCommonName.IsAlreadyMasterName(txtSchedulerName.Text, ID, 0, strDatabaseType, Date.MinValue) = False Then
                            Return False
                        Else
                            MessageBox.Show("Scheduler name already exists !", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            txtSchedulerName.Focus()
                            Return True
                        End If

                    End Using
                Else
                    MessageBox.Show("Scheduler code already exists !", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtSchedulerShorName.Focus()
                    Return True
                End If
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Validates input and then asks for confirmation. New mode checks for duplicates and inserts;
    ''' edit mode replaces the stored rows. VIEW sets neither flag, and its Save button is disabled
    ''' anyway.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then Exit Sub
            If blnNew = True Then
                If (MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                    If IsAlreadyExistCommonMaster(intSchedulerID) Then Exit Sub

                    Dim blnadded As Boolean = AddAllowanceGroup()
                    If blnadded = True Then
                        MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
            ElseIf blnEdit = True Then
                If (MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                    Dim blnUpdated As Boolean = UpdateAllowanceGroup()
                    If blnUpdated = True Then
                        MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
 
    ''' <summary>
    ''' Stamps every row with a fresh id, the trimmed names and the type key, then writes all rows
    ''' in one bulk insert. SQL targets dbo.scheduler_master and Access targets scheduler_master.
    ''' Any other database first numbers sno from the "SCHEDULER_SNO" maximum: if that returns 10,
    ''' count_ starts at 9 and three rows get 10, 11 and 12, replacing the -999 marker set by
    ''' Button1_Click.
    ''' </summary>
    Public Function AddAllowanceGroup() As Boolean
        Try
            Using objDevice As New BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                ' Compared numerically with 0 below, so a positive result from BulkRecordInsert
                ' counts as success.
                Dim blnFlag As Object
                Using objCommon As New BCLCommonMaster(m_Variable.G_ConString, "SCHEDULER", strDatabaseType, 1)
                    intSchedulerID = objCommon.GetMaxMasterID(strDatabaseType)
                End Using
                For i As Integer = 0 To DtSlabMasterTemp.Rows.Count - 1
                    DtSlabMasterTemp.Rows(i)("id") = intSchedulerID
                    DtSlabMasterTemp.Rows(i)("short_name") = txtSchedulerShorName.Text.Trim
                    DtSlabMasterTemp.Rows(i)("name") = txtSchedulerName.Text.Trim
                    If cboSchedulerType.Text = "SMS & Email" Then
                        DtSlabMasterTemp.Rows(i)("type") = "SMSEMAIL"
                    Else
                        DtSlabMasterTemp.Rows(i)("type") = cboSchedulerType.Text.Trim
                    End If

                Next

                If strDatabaseType.ToUpper = "SQL" Then
                    blnFlag = objDevice.BulkRecordInsert(DtSlabMasterTemp, "dbo.scheduler_master", strDatabaseType)
                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                    blnFlag = objDevice.BulkRecordInsert(DtSlabMasterTemp, "scheduler_master", strDatabaseType)
                Else
                    Dim count_ As Long
                    Using objCommon As New BCLCommonMaster(m_Variable.G_ConString, "SCHEDULER_SNO", strDatabaseType, 1)
                        count_ = objCommon.GetMaxMasterID(strDatabaseType) - 1
                        For i As Integer = 0 To DtSlabMasterTemp.Rows.Count - 1
                            count_ = count_ + 1
                            DtSlabMasterTemp.Rows(i)("sno") = count_
                        Next
                        DtSlabMasterTemp.AcceptChanges()
                    End Using

                    blnFlag = objDevice.BulkRecordInsert(DtSlabMasterTemp, "scheduler_master", strDatabaseType)
                End If
                If blnFlag > 0 Then
                    MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Close()
                Else
                    MessageBox.Show("Insert Scheduler Master  Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Takes the table bound to the grid and stamps every row with the id, names and type key. For
    ''' Oracle it renumbers sno as AddAllowanceGroup does. It then hands the rows and a delete
    ''' statement for the same id and type to BulkInsert_tran, so the stored rows are replaced by
    ''' the edited set. Any exception returns False without a message, and btn_Save_Click reports
    ''' the generic error.
    ''' </summary>
    Private Function UpdateAllowanceGroup() As Boolean
        Dim SchedulerType As String = Nothing
        Try
            Dim DT As New DataTable

            DT = CType(dgvSchedulerDetail.DataSource, System.Data.DataTable)
            For i As Integer = 0 To DT.Rows.Count - 1
                DT.Rows(i)("id") = intSchedulerID
                DT.Rows(i)("short_name") = txtSchedulerShorName.Text
                DT.Rows(i)("name") = txtSchedulerName.Text
                If cboSchedulerType.Text = "SMS & Email" Then
                    SchedulerType = "SMSEMAIL"
                Else
                    SchedulerType = cboSchedulerType.Text
                End If
                DtSlabMasterTemp.Rows(i)("type") = SchedulerType
            Next

            ' Example: if the "SCHEDULER_SNO" maximum is 20 and there are two rows, they get sno
            ' 20 and 21.
            If strDatabaseType.ToUpper = "ORACLE" Then
                Dim count_ As Long
                Using objCommon As New BCLCommonMaster(m_Variable.G_ConString, "SCHEDULER_SNO", strDatabaseType, 1)
                    count_ = objCommon.GetMaxMasterID(strDatabaseType) - 1
                    For i As Integer = 0 To DtSlabMasterTemp.Rows.Count - 1
                        count_ = count_ + 1
                        DtSlabMasterTemp.Rows(i)("sno") = count_
                    Next
                    DtSlabMasterTemp.AcceptChanges()
                End Using

            End If

            Using objDevice As New BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                ' CheckControl already requires at least one row, so SchedulerType is set by the
                ' loop above. Quotes in the type are doubled for the SQL literal; for id 5 and
                ' type Report the text is: delete from scheduler_master where id = 5 and
                ' type='Report'.
                Dim strdltquery As String = "delete from scheduler_master where id = " & intSchedulerID.ToString & " and type='" + SchedulerType.Trim.Replace("'", "''") + "'"
                If objDevice.BulkInsert_tran(DT, "scheduler_master", strdltquery, strDatabaseType) = True Then
                    Return True
                Else
                    Return False
                End If
            End Using
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Parameterless constructor; it sets no call type, database type or id.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores the values that the Load handler and the fill methods read later; strAddText also
    ''' seeds _strTag, and strDbtype defaults to "SQL".
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")

        strCallType = CallType
        strNewText = strAddText
        intSchedulerID = intMst_Id
        strDatabaseType = strDbtype
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        _strTag = strAddText
        InitializeComponent()

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue frame only when the form itself raised Paint. Width - 1 and Height -
    ''' 1 keep the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctrl As Control
        ctrl = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' This private Sub hides the inherited Invalidate name. It is used as the Resize handler and
    ''' repaints the whole form through MyBase.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown

        ' Releasing mouse capture and sending a non-client button-down with the caption hit-test
        ' makes Windows move the window as if its title bar were dragged.
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Ignored while blnDataLoad is set. Otherwise the grid is rebuilt for the new type; in new
    ''' mode that creates a fresh empty table, so times already added are dropped.
    ''' </summary>
    Private Sub cboHeads_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSchedulerType.SelectedIndexChanged
        Try
            If blnDataLoad = True Then Exit Sub
 
            Fill_DataGrid()
            ShowMe()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' btnAdd has two states. The text "New", set by a grid click, resets it to "add" and ends
    ''' modify mode; any other text adds the picked time as a new row after the duplicate check.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            If btnAdd.Text.ToUpper.Equals("NEW") = True Then
                Clear()
                btnAdd.Text = "add"
                If dgvSchedulerDetail.Rows.Count > 0 Then
                    ' The picker is reset to the current time only when the grid already has rows.
                    dtTime.Value = Date.Now
                End If
                blnModify = False
                Exit Sub
            End If


            If ValidateTimeSlab(dtTime.Value) = False Then Exit Sub
            Dim Dr As DataRow
            Dr = DtSlabMasterTemp.NewRow
            If strDatabaseType.ToUpper = "ACCESS" Then
                Dr("time_") = dtTime.Value
            Else
                Dr("time") = dtTime.Value
            End If
            ' -999 marks a row that is not yet stored. btnDelete_Click then removes it only in
            ' memory, and the insert paths overwrite it with a real sno.
            Dr("sno") = -999
            DtSlabMasterTemp.Rows.Add(Dr)
            ' AcceptChanges marks the row unchanged; rows reach the database only through the bulk
            ' calls at save time.
            DtSlabMasterTemp.AcceptChanges()
            Clear()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Header clicks (RowIndex -1) are ignored. A row click copies its time into dtTime, switches
    ''' btnAdd to "New" and enables btnModify.
    ''' </summary>
    Private Sub dgvSlab_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSchedulerDetail.CellClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            btnAdd.Text = "New"
            If strDatabaseType.ToUpper = "ACCESS" Then
                dtTime.Value = (dgvSchedulerDetail.Item("time_", e.RowIndex).Value)
            Else
                dtTime.Value = (dgvSchedulerDetail.Item("time", e.RowIndex).Value)
            End If

            blnModify = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the picker value into the current row's time cell; because the grid is bound, the
    ''' change lands in DtSlabMasterTemp and is saved with the other rows.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Try

            If dgvSchedulerDetail.RowCount = 0 Then Exit Sub
            If blnModify = False Then
                MessageBox.Show("Please click on time which you want to modify", ModGeneral.GetCaption(m_Variable.Caption.Require))
                Exit Sub
            End If
            If strDatabaseType.ToUpper = "ACCESS" Then
                dgvSchedulerDetail.Item("time_", dgvSchedulerDetail.CurrentRow.Index).Value = dtTime.Value
            Else
                dgvSchedulerDetail.Item("time", dgvSchedulerDetail.CurrentRow.Index).Value = dtTime.Value
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' In new mode the current row is removed only in memory. Otherwise a row with a real sno is
    ''' first deleted in the database under the "SCHEDULERTIME" key and removed from the table only
    ''' if that succeeds. A null sno or -999 means the row is not stored, so it is just removed.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Dim intTmeSno As Integer
            If dgvSchedulerDetail.RowCount = 0 Then Exit Sub
            If dgvSchedulerDetail.CurrentRow Is Nothing Then
                MessageBox.Show("Please select row to delete", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If (MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Delete), ModGeneral.GetCaption(m_Variable.Caption.Delete), MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK) Then
                If blnNew = True Then
                    DtSlabMasterTemp.Rows.RemoveAt(dgvSchedulerDetail.CurrentRow.Index)

                Else
                    Using objCommon As New BCLCommonMaster(m_Variable.G_ConString, "SCHEDULERTIME", strDatabaseType, 1)
                        ' A null sno is treated like the -999 not-stored marker; any other value
                        ' is converted with Val.
                        intTmeSno = IIf(IsDBNull(dgvSchedulerDetail.Item("sno", dgvSchedulerDetail.CurrentRow.Index).Value), -999, Val(dgvSchedulerDetail.Item("sno", dgvSchedulerDetail.CurrentRow.Index).Value))
                        If intTmeSno <> -999 Then
                            If objCommon.DeleteMaster(intTmeSno, Now.Date, 0, strDatabaseType) = True Then
                                MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Delete), ModGeneral.GetCaption(m_Variable.Caption.Delete), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                DtSlabMasterTemp.Rows.RemoveAt(dgvSchedulerDetail.CurrentRow.Index)
                                DtSlabMasterTemp.AcceptChanges()
                                dtTime.Value = DateTime.Now
                            End If
                        Else
                            DtSlabMasterTemp.Rows.RemoveAt(dgvSchedulerDetail.CurrentRow.Index)

                        End If
                    End Using
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The context-menu Delete reuses the button handler, with the same confirmation and rules.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        btnDelete_Click(Me, e)
    End Sub
    ''' <summary>
    ''' Rejects a time whose hour and minute match any grid row, ignoring date and seconds: 09:30
    ''' today clashes with a stored 09:30 on any date. Each cell value is read through Date.Parse; a
    ''' parse error shows its message and returns False.
    ''' </summary>
    Private Function ValidateTimeSlab(ByVal Time As Date)
        Try

            Dim dtCurTime As Date
            For i As Integer = 0 To dgvSchedulerDetail.RowCount - 1
                If strDatabaseType.ToUpper = "ACCESS" Then
                    dtCurTime = Date.Parse(dgvSchedulerDetail.Item("time_", i).Value)
                Else
                    dtCurTime = Date.Parse(dgvSchedulerDetail.Item("time", i).Value)
                End If
                If (dtCurTime.Hour = Time.Hour) And (dtCurTime.Minute = Time.Minute) Then
                    MessageBox.Show("This Time Instance already exists in scheduler", ModGeneral.GetCaption(m_Variable.Caption.Require))
                    Return False
                End If
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
  
End Class
