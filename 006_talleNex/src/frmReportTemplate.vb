Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports BCLWorkforce
''' <summary>
''' Form for building a report template. The user picks one of six report types, names the template,
''' edits display names for that type's source fields and builds an ordered column list in dgvReport
''' from those fields. Saving writes one master row and one transaction row per column. The mode
''' passed in as NEW, MODIFY or VIEW decides whether the form inserts, updates or only shows the
''' template.
''' </summary>
Public Class frmReportTemplate
    Inherits System.Windows.Forms.Form
    
    'Drag the form using the lable mouse down event
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' Used together with ReleaseCapture in lbl_Header_MouseDown, so the borderless form can be
    ''' moved by dragging its header.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Windows message for a left-button press in the non-client area; sending it with HT_CAPTION
    ''' makes Windows act as if the title bar was pressed and start moving the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = 161
    Public Const HT_CAPTION As Integer = 2

    ''' <summary>
    ''' blnNew and blnEdit come from the mode in the Load handler and choose insert or update on
    ''' save. blnLoad is True while the code fills controls itself, so the combo and grid event
    ''' handlers ignore those changes.
    ''' </summary>
    Dim blnNew, blnEdit, blnLoad As Boolean
    ''' <summary>
    ''' True while the field list is rebuilt, so dgv_Fields_CellEnter does not capture a value
    ''' during the rebind.
    ''' </summary>
    Dim blnsort As Boolean
    Dim objDevice As BCLDevice
    Dim strMode As String
    Dim strleaveID As String
    ''' <summary>
    ''' strEmpID holds the name of the temporary employee table that ExecuteEmployee creates and
    ''' drops. strDisp holds the header text being matched in AddTemplateTrans.
    ''' </summary>
    Dim _strType, str_template, str_Fields, strEmpID, strCurrentDate, StrEndate, strDisp As String
    Dim strDatabaseType As String
    Dim objDataSet As DataSet
    Dim DtSelectedRecord, DtResult As DataTable
    ''' <summary>
    ''' DtColoumnName pairs each current display name (FieldName) with its source column name
    ''' (OrignalName). Dt_Template_Column holds the saved column rows of the template being edited.
    ''' </summary>
    Dim Dt_GridData, Dt_TempType, Dt_Sample, Dt_Process, Dt_tag, Dt_fields, Dt_Employee, Dt_Template_Column, Dt_SelectedEmp, Dt_reportData, Dt_GetTemplateTran, DtColoumnName As DataTable
    ''' <summary>
    ''' Dt_ChangesinGrid is the editable copy of DtColoumnName bound to dgv_Fields. The user's
    ''' renames stay there until btn_Rename_Click copies them into DtColoumnName and the report
    ''' headers.
    ''' </summary>
    Dim Dt_ChangesinGrid, Dt_Leave As DataTable
    Dim _frmHeadder As String
    Dim StrFieldName, strOrignal As String
    Dim intAllowanceGroupId As Integer
    Dim intRowCheck As Integer
    Dim intTemplateID, intallowanceGP As Integer
    Dim i As Integer
    Dim intTemplateIDTran, intEditintTemplateIDTran As Integer
    Dim Dtcol As DataTable = New DataTable()
    ''' <summary>
    ''' Display name captured when a dgv_Fields cell is entered. CellEndEdit puts it back if the
    ''' edited name is blank or a duplicate.
    ''' </summary>
    Dim strBeforChangeField As String
    Dim colmn() As String
    ''' <summary>
    ''' Table bound to dgvReport. Its columns, in their order, are the template layout. It carries
    ''' one blank row so the grid shows headers and a selectable row 0.
    ''' </summary>
    Dim DtBind As New DataTable
    ''' <summary>
    ''' Snapshot of DtBind taken before the first column removal. The Cancel button restores it.
    ''' </summary>
    Dim DtBindBackup As DataTable
    Private ttButtons As New ToolTip()
    ''' <summary>
    ''' Column index last entered in dgvReport, used by the forward and backward buttons. Fill_Data
    ''' and dgv_Fields_CellClick also use this field as a loop counter, so after those loops it
    ''' holds DtBind's column count.
    ''' </summary>
    Dim intColindex As Integer
    ''' <summary>
    ''' Template whose saved columns are read back. It is set by the constructor or by Fill_Data,
    ''' and is kept apart from intTemplateID, which is the id written on save.
    ''' </summary>
    Dim intTemplate_Id As Integer
    ''' <summary>
    ''' blnApply and blnRename become True once renames are applied. blnRename goes back to False on
    ''' any name edit, so Save knows to apply the renames again.
    ''' </summary>
    Dim blnApply, blnRestore, blnRename As Boolean
 
    
    ''' <summary>
    ''' Leaves the mode and all ids at their defaults.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores the template id before the designer code runs, so ExecuteEmployee can read that
    ''' template's saved display names.
    ''' </summary>
    Public Sub New(ByVal TemplateId As Integer)
        
        ' This call is required by the Windows Form Designer.
        intTemplate_Id = TemplateId
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' CallType is compared case-insensitively in Load against NEW, MODIFY and VIEW. intMst_Id
    ''' becomes the id used for updates. Dt_Selected_Record supplies the master row for Fill_Data.
    ''' strDbtype selects the SQL dialect: "SQL", "ACCESS" or another value such as "ORACLE".
    ''' strType and frmHeaderName are stored; strAddText is not kept.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal strType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        
        ' This call is required by the Windows Form Designer.
        strMode = CallType
        _strType = strType
        _frmHeadder = frmHeaderName
        strDatabaseType = strDbtype
        DtSelectedRecord = Dt_Selected_Record
        intTemplateID = intMst_Id
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    
    ''' <summary>
    ''' This button doubles as Cancel. After a column is removed its caption is "&amp;Cancel", and a
    ''' click restores the layout instead of closing the form. The check depends on that exact
    ''' caption, ampersand included.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            If btn_Exit.Text = "&Cancel" Then
                ' If no snapshot exists, the current DtBind is simply bound again. Clearing
                ' DataSource first makes the grid regenerate its columns from the table.
                If DtBindBackup IsNot Nothing Then DtBind = DtBindBackup
                dgvReport.DataSource = Nothing
                dgvReport.DataSource = DtBind
                btn_Exit.Text = "E&xit"
                Exit Sub
            End If
            
            ' Any exception while closing is swallowed.
            Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the theme and fills the report-type combo, then prepares controls for the mode. The
    ''' border painting and resize handlers are added last.
    ''' </summary>
    Private Sub frm_TemplateMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, , gGridRowColor, gGridRowAltColor)
            ' FillCombo sets SelectedIndex to 0, which raises SelectedIndexChanged. blnLoad is
            ' True here, so that handler exits without loading fields.
            FillCombo()
            blnLoad = False
            lbl_Header.Text = _frmHeadder

            If strMode.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                ' Because the combo event was suppressed, the handler is called directly to load
                ' the field list for the first report type.
                cbo_field_SelectedIndexChanged(sender, e)
            ElseIf strMode.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                ' Fill_Data runs first so that cbo_field.Text and intTemplate_Id already hold the
                ' saved report type and id when ExecuteEmployee loads fields and saved display
                ' names. The type is then locked, because the saved columns belong to it.
                Fill_Data()
                ExecuteEmployee()
                cbo_field.Enabled = False
            ElseIf strMode.ToUpper = "VIEW" Then
                blnNew = False
                blnEdit = True
                ' Loads the template like MODIFY, then disables every editing control and layout
                ' button so the template can only be viewed.
                Fill_Data()
                ExecuteEmployee()
                EnableControl()
                btn_Forward.Enabled = False
                btn_Backward.Enabled = False
                btn_Rename.Enabled = False
                btn_restoredefault.Enabled = False
                btn_Remove.Enabled = False
            End If
            ' Resize is routed to the private Invalidate so the whole form repaints and the border
            ' is redrawn at the new size.
            AddHandler Paint, AddressOf BorderPaint
            AddHandler Resize, AddressOf Invalidate
            blnLoad = False
            cbo_field.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the six fixed report types. These strings must match exactly the branches in
    ''' ExecuteEmployee, and the chosen one is saved as Report_type and restored by Fill_Data.
    ''' </summary>
    Private Sub FillCombo()
        Try
            Dt_Process = New DataTable()
            Dt_Process.Columns.Add("name")
            Dt_Process.Rows.Add("Employee Master")
            Dt_Process.Rows.Add("Attendance")
            Dt_Process.Rows.Add("Leave Details")
            Dt_Process.Rows.Add("Leave Summary")
            Dt_Process.Rows.Add("Punch")
            Dt_Process.Rows.Add("Shift")
            ' Binds the custom combo to the "name" column of Dt_Process.
            cbo_field.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
            cbo_field.SourceDataString = New String(0) {"name"}
            cbo_field.SourceDataTable = Dt_Process
            If cbo_field.Items.Count > 0 Then cbo_field.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Used only in VIEW mode. After the shared ModGeneral helper runs, each editing control, both
    ''' grids and Save are also disabled one by one.
    ''' </summary>
    Private Sub EnableControl()
        Try
            ModGeneral.Enable_False(Me)
            txt_name.Enabled = False
            txtSubHeader.Enabled = False
            txt_sname.Enabled = False
            txt_remarks.Enabled = False
            txtHeader.Enabled = False
            dgv_Fields.Enabled = False
            dgvReport.Enabled = False
            cbo_field.Enabled = False
            btn_Save.Enabled = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Applies pending renames, validates, then writes the master row and rewrites the column rows.
    ''' A new template gets an insert; an existing one gets an update. Both ask for confirmation
    ''' first.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ' If names were edited since the last Rename, they are applied now. The saved
            ' display_name comes from the dgvReport header text, so unapplied edits would
            ' otherwise be lost.
            If blnRename = False Then
                btn_Rename_Click(sender, e)
            End If
            ' btn_Rename_Click sets blnApply unless it fails early. When it is still False, the
            ' editable copy is reset to the current names.
            If blnApply = False Then
                Dt_ChangesinGrid = DtColoumnName.Copy
            End If
            ' Besides validation, CheckControl loads the next template id into intTemplateID for
            ' new templates.
            If CheckControl() = False Then Exit Sub

            If blnNew Then
                If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The master row goes in first, because the column rows carry its template_id.
                    ' If the column rows fail, the master row just inserted is deleted through the
                    ' "DELETREPORT" master, so no template is left without columns.
                    If AddTemplate() Then
                        If AddTemplateTrans() Then
                            MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Close()
                        Else
                            Using objMas As New BCLCommonMaster(G_ConString, "DELETREPORT", strDatabaseType)
                                objMas.DeleteMaster(intTemplateID.ToString(), Now.Date, 0, strDatabaseType)
                            End Using
                        End If
                    Else
                        MessageBox.Show("Error Saving !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            ElseIf blnEdit Then
                If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' In edit mode a failed column write only shows a message; the master update
                    ' already done is kept.
                    If updateTemplate() Then
                        If AddTemplateTrans() Then
                            MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Close()
                        Else
                            MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
   
    ''' <summary>
    ''' Fills one row in the "Master_info" table of the empty dataset that BCLCommonMaster provides,
    ''' then passes it to AddMaster. Returns True only when AddMaster succeeds. On any exception it
    ''' shows the message and returns the Boolean default, False.
    ''' </summary>
    Function AddTemplate() As Boolean
        Try
            Using ObjMas As New BCLCommonMaster(G_ConString, "REPORTTEMPLATE", strDatabaseType)
                objDataSet = ObjMas.GetNewMasterDS
                Dim drNew As DataRow = objDataSet.Tables("Master_info").NewRow
                ' The id is fetched again right before the insert and kept in intTemplateID, which
                ' AddTemplateTrans then writes into every column row.
                intTemplateID = LoadMaxemplateID()
                drNew.Item("template_id") = intTemplateID
                drNew.Item("Name") = txt_name.Text.Trim
                drNew.Item("SortName") = txt_sname.Text.Trim
                ' The combo text is stored verbatim. Fill_Data later puts it back into
                ' cbo_field.Text, which selects the data branch in ExecuteEmployee.
                drNew.Item("Report_type") = cbo_field.Text
                drNew.Item("Remarks") = txt_remarks.Text.Trim
                drNew.Item("Header") = txtHeader.Text.Trim
                drNew.Item("Subheader") = txtSubHeader.Text.Trim
                objDataSet.Tables("Master_info").Rows.Add(drNew)
                If ObjMas.AddMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Report Template Master Failed")
                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds one row per dgvReport column, in column-index order. display_name is the header text,
    ''' and FieldName is the source column found by matching that header against
    ''' DtColoumnName.FieldName, ignoring case and surrounding spaces. For example, a header "Card
    ''' No", after renaming "Card Number", maps to source column "card_number". Returns the bulk
    ''' insert result, or False on an exception.
    ''' </summary>
    Function AddTemplateTrans() As Boolean
        Try
            Dim dtReportTrans As DataTable
            dtReportTrans = New DataTable
            Dim restrans As Boolean
            dtReportTrans.Columns.Add("sno")
            dtReportTrans.Columns.Add("template_id")
            dtReportTrans.Columns.Add("FieldName")
            dtReportTrans.Columns.Add("display_name")
            dgvReport.Refresh()
            For i As Integer = 0 To dgvReport.ColumnCount - 1
                Dim drTrans As DataRow = dtReportTrans.NewRow()
                drTrans("template_id") = intTemplateID
                drTrans("display_name") = dgvReport.Columns(i).HeaderText
                strDisp = dgvReport.Columns(i).HeaderText
                ' If no display name matches, FieldName stays DBNull. If several match, the last
                ' one wins.
                For k As Integer = 0 To DtColoumnName.Rows.Count - 1
                    If DtColoumnName.Rows(k)("FieldName").ToString.Trim.ToUpper = strDisp.Trim.ToUpper Then
                        drTrans("FieldName") = DtColoumnName.Rows(k)("OrignalName")
                    End If
                Next
                dtReportTrans.Rows.Add(drTrans)
            Next
            ' Only for ORACLE is sno filled here, starting from the max id of the "TEMPLATE_SNO"
            ' master. For other database types sno is left unset.
            If strDatabaseType = "ORACLE" Then
                Using ObjMas As New BCLCommonMaster(G_ConString, "TEMPLATE_SNO", strDatabaseType)
                    Dim intMaxId As Long = ObjMas.GetMaxMasterID(strDatabaseType)
                    For j As Integer = 0 To dtReportTrans.Rows.Count - 1
                        ' j is added to the running value, so a start of 10 gives the rows 10, 11,
                        ' 13 and 16.
                        intMaxId = intMaxId + j
                        dtReportTrans.Rows(j).Item("sno") = intMaxId
                    Next
                End Using
            End If
            dtReportTrans.AcceptChanges()

            Using objDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
                ' This delete is passed to BulkInsert_tran along with the rows, so the template's
                ' earlier column rows are replaced rather than added to. The same path serves both
                ' new and edited templates.
                Dim strSql As String = "delete from tbl_ReportTemplateTransaction where template_id=" & intTemplateID 
                restrans = objDevice.BulkInsert_tran(dtReportTrans, "tbl_ReportTemplateTransaction",strSql,  strDatabaseType)
            End Using
            If restrans Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Same row layout as AddTemplate, but it keeps the existing intTemplateID and calls
    ''' UpdateMaster. Returns True on success; on an exception it shows the error and returns False.
    ''' </summary>
    Function updateTemplate() As Boolean
        Try
            Using ObjMas As New BCLCommonMaster(G_ConString, "REPORTTEMPLATE", strDatabaseType)
                objDataSet = ObjMas.GetNewMasterDS
                Dim drNew As DataRow = objDataSet.Tables("Master_info").NewRow
                drNew.Item("template_id") = intTemplateID
                drNew.Item("Name") = txt_name.Text
                drNew.Item("SortName") = txt_sname.Text.Trim
                drNew.Item("Report_type") = cbo_field.Text
                drNew.Item("Remarks") = txt_remarks.Text.Trim
                drNew.Item("Header") = txtHeader.Text.Trim
                drNew.Item("Subheader") = txtSubHeader.Text.Trim
                objDataSet.Tables("Master_info").Rows.Add(drNew)
                If ObjMas.UpdateMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Report Template Master Failed")
                Return True
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Returns GetMaxMasterID for the "REPORTTEMPLATE" master. On failure it shows the message and
    ''' rethrows, so the caller's Catch decides the outcome.
    ''' </summary>
    Public Function LoadMaxemplateID() As Integer
        Using ObjMas As New BCLCommonMaster(G_ConString, "REPORTTEMPLATE", strDatabaseType)
            Try
                Return ObjMas.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
                Throw
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Same lookup for the "REPORTTEMPLATETRANSCTION" master without a database type argument. If
    ''' it fails, it shows the message and returns 0.
    ''' </summary>
    Public Function LoadMaxemplateTransactionID() As Integer
        Using ObjMas As New BCLCommonMaster(G_ConString, "REPORTTEMPLATETRANSCTION")
            Try
                Return ObjMas.GetMaxMasterID()
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' The result comes from txt_name.Text (trimmed) and intTemplateID, not from the two
    ''' parameters.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using ObjMas As New BCLCommonMaster(G_ConString, "REPORTTEMPLATENAME", strDatabaseType)
            Return ObjMas.IsAlreadyMasterName(txt_name.Text.Trim, intTemplateID, , strDatabaseType)
        End Using
    End Function
    ''' <summary>
    ''' Reads txt_sname.Text untrimmed and intTemplateID, not the parameters.
    ''' </summary>
    Public Function IsAlreadyExistShortName(ByVal ShortName As String, ByVal TemplateId As String) As Boolean
        Using ObjMas As New BCLCommonMaster(G_ConString, "REPORTTEMPLATESHORT", strDatabaseType)
            Return ObjMas.IsAlreadyMasterName(txt_sname.Text, intTemplateID, , strDatabaseType)
        End Using
    End Function
    ''' <summary>
    ''' Checks, in order, report type, name, short name and at least one report column. The first
    ''' failure focuses that control and returns False. After that, new templates get their
    ''' candidate id and both names are checked for duplicates. Any exception also returns False.
    ''' </summary>
    Function CheckControl() As Boolean
        Try
            If cbo_field.Text.Trim = String.Empty Then
                MessageBox.Show("Please Select Report Type", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cbo_field.Focus()
                Return False
            ElseIf txt_name.Text.Trim = String.Empty Then
                MessageBox.Show("Please Enter Report Template Name", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txt_name.Focus()
                Return False
            ElseIf txt_sname.Text.Trim = String.Empty Then
                MessageBox.Show("Please Enter Report Template Short Name", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txt_sname.Focus()
                Return False
            ElseIf dgvReport.ColumnCount = 0 Then
                MessageBox.Show("Please select Fileld", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                dgvReport.Focus()
                Return False
            Else
                If blnNew = True Then
                    ' Lets the duplicate checks receive the id that the insert will use.
                    ' AddTemplate fetches the id again itself.
                    intTemplateID = LoadMaxemplateID()
                End If
                If IsAlreadyExistCommonMaster(txt_name.Text.Trim(), intTemplateID.ToString) = True Then
                    MessageBox.Show("Report Template Name Already Exists, Already Exist !", "Duplicate Template Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_name.Focus()
                    ' Exit Function returns the Boolean default, False, so Save stops without
                    ' writing.
                    Exit Function
                End If
                If IsAlreadyExistShortName(txt_sname.Text, intTemplateID) = True Then
                    MessageBox.Show("Short Name Already Exists, Already Exist !", "Duplicate Template Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_sname.Focus()
                    Exit Function
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Copies row 0 of DtSelectedRecord into the text boxes and combo and takes the template id
    ''' from it. It then loads that template's saved columns and rebuilds DtBind with one column per
    ''' display_name, in stored order, plus one blank row. If DtSelectedRecord is empty, nothing
    ''' changes. Duplicate saved display names make Columns.Add throw, and that ends here with a
    ''' message.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If DtSelectedRecord.Rows.Count > 0 Then
                intTemplate_Id = CInt(DtSelectedRecord.Rows(0)("template_id"))
                txt_name.Text = Trim(DtSelectedRecord.Rows(0)("Name"))
                txt_sname.Text = Trim(DtSelectedRecord.Rows(0)("SortName"))
                ' Setting the text can raise SelectedIndexChanged while blnLoad is False, which
                ' rebuilds the field list. DtBind is recreated below anyway.
                cbo_field.Text = Trim(DtSelectedRecord.Rows(0)("Report_type"))
                txt_remarks.Text = Trim(DtSelectedRecord.Rows(0)("Remarks"))
                txtHeader.Text = Trim(DtSelectedRecord.Rows(0)("Header"))
                txtSubHeader.Text = Trim(DtSelectedRecord.Rows(0)("Subheader"))
                Using ObjMas As New BCLCommonMaster(G_ConString, "REPORT_TEMPLATE_TRA", strDatabaseType)
                    Dt_GetTemplateTran = ObjMas.GetMasterById(intTemplate_Id, Now, strDatabaseType).Tables("Master_info")
                End Using
                DtBind = New DataTable
                If Dt_GetTemplateTran.Rows.Count > 0 Then


                    For k As Integer = 0 To Dt_GetTemplateTran.Rows.Count - 1
                        DtBind.Columns.Add(Dt_GetTemplateTran.Rows(k)("display_name"))
                    Next
                    DtBind.AcceptChanges()
                    ' The blank row lets the grid show its headers. SetForwrd selects a cell in
                    ' Rows(0), so it needs this row.
                    Dim dr As DataRow = DtBind.NewRow
                    ' The loop uses the intColindex field, so afterwards that field equals the
                    ' column count.
                    For intColindex = 0 To DtBind.Columns.Count - 1
                        dr(intColindex) = ""
                    Next
                    DtBind.Rows.Add(dr)
                    dgvReport.DataSource = Nothing
                    dgvReport.DataSource = DtBind
                    dgvReport.Refresh()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a blue rectangle one pixel inside the form's edges, only when the paint comes from
    ''' this form.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim thisForm As System.Windows.Forms.Control
        thisForm = CType(sender, Control)
        If thisForm.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Resize handler that repaints the whole form through the base Invalidate.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Handles both the header label and its panel. ReleaseCapture frees the mouse from the clicked
    ''' control. Sending WM_NCLBUTTONDOWN with HT_CAPTION then starts Windows' own window-move loop,
    ''' so the form follows the mouse until the button is released.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' Ignored while the code is filling controls itself. Otherwise it discards the current layout
    ''' and unbinds dgvReport, because columns from one report type have no meaning for another,
    ''' then reloads the fields for the new type.
    ''' </summary>
    Private Sub cbo_field_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_field.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            DtBind = New DataTable
            dgvReport.DataSource = Nothing
            blnsort = True
            ExecuteEmployee()
            blnsort = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Creates an empty temporary employee table and fetches current-month data for the selected
    ''' report type. It keeps two copies of that data: Dt_reportData with source column names and
    ''' DtReportData1 with readable names. Columns are paired by index into DtColoumnName, saved
    ''' display names for intTemplate_Id are laid over an editable copy, and that copy is bound to
    ''' dgv_Fields. The temporary table is always dropped at the end.
    ''' </summary>
    Private Sub ExecuteEmployee()
        Try
            Dim drFilter() As DataRow
            Dim dtfrom As Date
            Dim dtToDate As Date
            Dim dtDatecheck As Date
            Dim strDispName, strOrgName As String
            Dim dtColumns As DataTable
            blnLoad = True
            Dt_reportData = New DataTable()
            Dim DtReportData1 As New DataTable()
            ' A random name plus "_Emp" keeps the temporary table separate per call. SQL Server
            ' and Access use this name; other database types use a fixed one.
            strEmpID = Create_RandomTableName() & "_Emp"
            Dim strSQL1 As String
            strSQL1 = String.Empty
            Using objDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
                If strDatabaseType.ToUpper = "SQL" Then
                    ' SQL Server form: drop the table if it exists, then create it with a single
                    ' int column emp_id.
                    strSQL1 = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = '" & strEmpID & "')" & _
                              " drop table " & strEmpID & " ;CREATE TABLE " & strEmpID & "(emp_id  int )"
                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                    ' Access has no conditional drop in SQL, so existence is checked through
                    ' ModMain before the CREATE.
                    If ModMain.TableExist(strEmpID,G_ConString) Then ModMain.Drop_Table(strEmpID, strDatabaseType)
                    strSQL1 = "CREATE TABLE " & strEmpID & "(emp_id  number )"
                Else
                    ' For other database types, a fixed table name is used and a stored procedure
                    ' name is passed instead of DDL.
                    strEmpID = "tmpRepTemplate"
                    strSQL1 = "SP_Create_tmpRepTemplate"
                End If
                ' The statement or procedure name built above is run through DeleteBackup. The
                ' table name is then passed to every report call below.
                objDevice.DeleteBackup(strSQL1, strDatabaseType)
            End Using

            ' dtfrom is day 1 of the current month. dtToDate comes from ModGeneral.Custom_Date,
            ' applied to that day with "M" and "F".
            dtDatecheck = New Date(Date.Now.Year, Date.Now.Month, 1)
            dtfrom = dtDatecheck

            dtToDate = ModGeneral.Custom_Date(dtfrom, "M", "F")

            ' Matches the exact combo text from FillCombo. Text that matches no branch leaves
            ' Dt_reportData empty, so no fields are listed.
            If cbo_field.Text = "Attendance" Then

                Dt_reportData = New DataTable()
                Using ObjMas As New BCLDevice(G_ConString, 3, strDatabaseType)
                    Dt_reportData = ObjMas.GetReport_DataSet(3, strEmpID, dtfrom, dtToDate, 0, "", "", "", "", strDatabaseType).Tables("Daily_Attendance")
                    DtReportData1 = Dt_reportData.Copy
                    ' Only the copy is renamed. Column positions do not change, so index i still
                    ' refers to the same source column in both tables.
                    DtReportData1.Columns("att_month").ColumnName = "Att Month"
                    DtReportData1.Columns("card_number").ColumnName = "Card Number"
                    DtReportData1.Columns("in_time").ColumnName = "In Time"
                    DtReportData1.Columns("out_time").ColumnName = "Out Time"
                    DtReportData1.Columns("punch_from").ColumnName = "Punch From"
                    DtReportData1.Columns("tot_min").ColumnName = "Total Minute"
                    DtReportData1.Columns("ot_minute").ColumnName = "Over Time Minute"
                    DtReportData1.Columns("tot_hrs").ColumnName = "Total Hours"
                    DtReportData1.Columns("shift_late_minute").ColumnName = "Shift Late Minute"
                    DtReportData1.Columns("early_dep_minute").ColumnName = "Early Departure Minute"
                    DtReportData1.Columns("day_status").ColumnName = "Day Status"
                    DtReportData1.Columns("shift").ColumnName = "Shift Name"
                    DtReportData1.Columns("shift_Start").ColumnName = "Shift Start Time "
                    DtReportData1.Columns("shift_end").ColumnName = "Shift End Time "
                    DtReportData1.Columns("work_status").ColumnName = "Work Status"
                    DtReportData1.Columns("att_Date").ColumnName = "Attendance Date"

                    ' In this branch the same eight internal columns are removed from both tables,
                    ' which keeps the two aligned for the index pairing below.
                    DtReportData1.Columns.Remove("shift_id")
                    DtReportData1.Columns.Remove("emp_id")
                    DtReportData1.Columns.Remove("aprved_tag")
                    DtReportData1.Columns.Remove("dev_id")
                    DtReportData1.Columns.Remove("shiftgroup_id")

                    DtReportData1.Columns.Remove("work_id")
                    DtReportData1.Columns.Remove("Shift_Group")
                    DtReportData1.Columns.Remove("row_num")
                    Dt_reportData.Columns.Remove("shift_id")
                    Dt_reportData.Columns.Remove("emp_id")
                    Dt_reportData.Columns.Remove("aprved_tag")
                    Dt_reportData.Columns.Remove("dev_id")
                    Dt_reportData.Columns.Remove("shiftgroup_id")

                    Dt_reportData.Columns.Remove("work_id")
                    Dt_reportData.Columns.Remove("Shift_Group")
                    Dt_reportData.Columns.Remove("row_num")


                    DtReportData1.AcceptChanges()
                    Dt_reportData.AcceptChanges()
                End Using
            ElseIf cbo_field.Text = "Punch" Then
                Dt_reportData = New DataTable()
                Using ObjMas As New BCLDevice(G_ConString, 2, strDatabaseType)
                    ' Report code 2 with "DETAIL" returns the "Present_Absent" table. dev_id is
                    ' removed only when the database type is SQL.
                    Dt_reportData = ObjMas.GetReport_DataSet(2, strEmpID, dtfrom, dtToDate, 0, "DETAIL", "", "", "", strDatabaseType).Tables("Present_Absent")
                    DtReportData1 = Dt_reportData.Copy

                    DtReportData1.Columns("in_time").ColumnName = "Shift In Time"
                    DtReportData1.Columns("out_time").ColumnName = "Shift Out Time"
                    DtReportData1.Columns("punch_from").ColumnName = "Punch From"
                    DtReportData1.Columns("shift").ColumnName = "Shift Name"
                    DtReportData1.Columns("att_punchrecdate").ColumnName = "Punch Time"
                    DtReportData1.Columns("Punch_Date").ColumnName = "Punch Date "

                    DtReportData1.Columns.Remove("employee_id")
                    DtReportData1.Columns.Remove("punch_tag")
                    DtReportData1.Columns.Remove("aprved_tag")
                    If strDatabaseType.ToUpper = "SQL" Then
                        DtReportData1.Columns.Remove("dev_id")
                    End If
                    DtReportData1.Columns.Remove("Machine No")


                    Dt_reportData.Columns.Remove("employee_id")
                    Dt_reportData.Columns.Remove("punch_tag")
                    Dt_reportData.Columns.Remove("aprved_tag")
                    If strDatabaseType.ToUpper = "SQL" Then
                        Dt_reportData.Columns.Remove("dev_id")
                    End If
                    Dt_reportData.Columns.Remove("Machine No")
                    Dt_reportData.Columns.Remove("row_num")


                    Dt_reportData.AcceptChanges()

                End Using

            ElseIf cbo_field.Text = "Shift" Then
                Dt_reportData = New DataTable()
                Using ObjMas As New BCLDevice(G_ConString, 10, strDatabaseType)
                    ' Report code 10 returns the "Shift_Schedule" table.
                    Dt_reportData = ObjMas.GetReport_DataSet(10, strEmpID, dtfrom, dtToDate, 0, "", "", "", "", strDatabaseType).Tables("Shift_Schedule")
                    DtReportData1 = Dt_reportData.Copy
                    DtReportData1.Columns("month_name").ColumnName = "Month Name"
                    DtReportData1.Columns("month_day").ColumnName = "Month Day"
                    DtReportData1.Columns("week_name").ColumnName = "Week Name"
                    DtReportData1.Columns("Curr_Shift").ColumnName = "Current Shift"
                    DtReportData1.Columns("shift_Start").ColumnName = "Shift Start Time"
                    DtReportData1.Columns("shift_end").ColumnName = "Shift End Time"
                    DtReportData1.Columns.Remove("employee_id")
                    DtReportData1.Columns.Remove("Machine No")
                    DtReportData1.Columns.Remove("shift_id")

                    Dt_reportData.Columns.Remove("employee_id")
                    Dt_reportData.Columns.Remove("Machine No")
                    Dt_reportData.Columns.Remove("shift_id")

                    DtReportData1.AcceptChanges()
                    Dt_reportData.AcceptChanges()
                End Using
            ElseIf cbo_field.Text = "Leave Details" Then
                Dt_reportData = New DataTable()
                ' Reads the leave master for the current user and joins column 1 of each row into
                ' a comma list. Values 4, 7 and 9 give "4,7,9" once the trailing comma is cut by
                ' Strings.Left. With no rows, the list stays Nothing.
                Using objMas As New BCLCommonMaster(G_ConString, "LEAVEREP", strDatabaseType, intGlobalUserID)
                    Dt_Leave = objMas.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                strleaveID = Nothing
                If Dt_Leave.Rows.Count > 0 Then
                    For inti As Integer = 0 To Dt_Leave.Rows.Count - 1
                        strleaveID = strleaveID & Dt_Leave.Rows(inti).Item(1).ToString & ","
                    Next
                    strleaveID = Strings.Left(strleaveID, strleaveID.Length - 1)
                End If
                Using objDevice As New BCLDevice(G_ConString, 8, strDatabaseType)
                    ' Report code 8 in "DETAIL" mode, limited to the leave list built above.
                    Dt_reportData = objDevice.GetReport_DataSet(8, strEmpID, dtfrom, dtToDate, "DETAIL", strleaveID, "", "", "", strDatabaseType).Tables("Emp_Leave")
                End Using
                DtReportData1 = Dt_reportData.Copy
                DtReportData1.Columns("disp_name").ColumnName = "Leave Name"
                DtReportData1.Columns("reason").ColumnName = "Reason"
                DtReportData1.Columns("Leave_Status").ColumnName = "Leave Status"
                DtReportData1.Columns("Taken").ColumnName = "Taken"
                DtReportData1.Columns("FromDate").ColumnName = "From Date"
                DtReportData1.Columns("ToDate").ColumnName = "To Date"
                DtReportData1.Columns.Remove("employee_id")
                DtReportData1.Columns.Remove("Machine No")
                DtReportData1.Columns.Remove("Leave_id")
                Dt_reportData.Columns.Remove("employee_id")
                Dt_reportData.Columns.Remove("Machine No")
                Dt_reportData.Columns.Remove("Leave_id")
                DtReportData1.AcceptChanges()
                Dt_reportData.AcceptChanges()

            ElseIf cbo_field.Text = "Leave Summary" Then
                Dt_reportData = New DataTable()
                Using objMas As New BCLCommonMaster(G_ConString, "LEAVEREP", strDatabaseType, intGlobalUserID)
                    Dt_Leave = objMas.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                strleaveID = Nothing
                If Dt_Leave.Rows.Count > 0 Then
                    For inti As Integer = 0 To Dt_Leave.Rows.Count - 1
                        strleaveID = strleaveID & Dt_Leave.Rows(inti).Item(1).ToString & ","
                    Next
                    strleaveID = Strings.Left(strleaveID, strleaveID.Length - 1)
                End If
                Using objDevice As New BCLDevice(G_ConString, 8, strDatabaseType)
                    ' Same report code 8, but in "PREVIOUSTAKEN" mode, which returns the summary
                    ' columns renamed below.
                    Dt_reportData = objDevice.GetReport_DataSet(8, strEmpID, dtfrom, dtToDate, "PREVIOUSTAKEN", strleaveID, "", "", "", strDatabaseType).Tables("Emp_Leave")
                End Using
                DtReportData1 = Dt_reportData.Copy
                DtReportData1.Columns("disp_name").ColumnName = "Leave Name"
                DtReportData1.Columns("Taken").ColumnName = "Taken"
                DtReportData1.Columns("Leave EnCash").ColumnName = "LeaveEnCash"
                DtReportData1.Columns("opening").ColumnName = "Opening"
                DtReportData1.Columns("previous taken").ColumnName = "Previous Taken"
                DtReportData1.Columns("balance").ColumnName = "Balance"
                DtReportData1.Columns.Remove("employee_id")
                DtReportData1.Columns.Remove("Machine No")
                DtReportData1.Columns.Remove("Leave_id")
                DtReportData1.Columns.Remove("rn")
                Dt_reportData.Columns.Remove("employee_id")
                Dt_reportData.Columns.Remove("Machine No")
                Dt_reportData.Columns.Remove("rn")
                Dt_reportData.Columns.Remove("Leave_id")
                DtReportData1.AcceptChanges()
                Dt_reportData.AcceptChanges()
            ElseIf cbo_field.Text = "Employee Master" Then
                Dt_reportData = New DataTable()
                Using objMas As New BCLCommonMaster(G_ConString, "EMP_INFO", strDatabaseType)
                    ' No readable names are applied for this type, so each display name starts
                    ' equal to its source column name.
                    Dt_reportData = objMas.Execute_StoredProcedure(strEmpID, dtfrom, dtToDate, , strDatabaseType).Tables("Attendance_info")
                End Using
                Dt_reportData.Columns.Remove("row_num")
                DtReportData1 = Dt_reportData.Copy
            End If

            dtColumns = New DataTable
            dtColumns = Dt_reportData.Copy

            ' Each row pairs a display name with its source name. In the Attendance branch, index
            ' i might give FieldName "Card Number" and OrignalName "card_number".
            DtColoumnName = New DataTable()
            DtColoumnName.Columns.Add("FieldName")
            DtColoumnName.Columns.Add("OrignalName")
            Dim dr As DataRow

            For i = 0 To dtColumns.Columns.Count - 1

                dr = DtColoumnName.NewRow
                dr("OrignalName") = dtColumns.Columns(i).ColumnName
                ' Relies on DtReportData1 having at least as many columns as dtColumns. With
                ' fewer, the index access throws and the error is shown.
                dr("FieldName") = DtReportData1.Columns(i).ColumnName
                DtColoumnName.Rows.Add(dr)
            Next
            DtColoumnName.AcceptChanges()
            ' dgv_Fields edits this copy, so DtColoumnName keeps the names the report headers
            ' currently use until Rename runs.
            Dt_ChangesinGrid = DtColoumnName.Copy()

            Dt_Template_Column = New DataTable

            Using ObjMas As New BCLCommonMaster(G_ConString, "REPORT_TEMPLATE_TRA", strDatabaseType)
                ' For each saved column of intTemplate_Id, the display name in the editable copy
                ' is replaced by the saved one. A saved row with Fieldname "card_number" and
                ' display_name "Card No" makes that row show "Card No".
                Dt_Template_Column = ObjMas.GetMasterById(intTemplate_Id, CDate("01/01/1900"), strDatabaseType).Tables("Master_info")
            End Using
            For intRowCheck = 0 To Dt_Template_Column.Rows.Count - 1
                strOrgName = CStr(Dt_Template_Column.Rows(intRowCheck)("Fieldname"))
                strDispName = CStr(Dt_Template_Column.Rows(intRowCheck)("display_name"))
                ' DataTable.Select resolves the lower-case column name "orignalname" to
                ' OrignalName without regard to case.
                drFilter = Dt_ChangesinGrid.Select("orignalname ='" & strOrgName & "'")
                If drFilter.Length > 0 Then
                    drFilter(0)("fieldname") = strDispName
                End If
             Next
            ' Clearing the columns before rebinding keeps the custom columns added below from
            ' being duplicated on each rebuild.
            dgv_Fields.DataSource = Nothing
            dgv_Fields.Columns.Clear()
            dgv_Fields.DataSource = Dt_ChangesinGrid
            ' The "<<" button column is the add-to-report control that dgv_Fields_CellClick looks
            ' for at column index 0.
            dgv_Fields.CreateButton("<<", 40, False, True)
            dgv_Fields.CreateTextBox("FieldName", "Field Name", 110, True, True)
            dgv_Fields.CreateTextBox("OrignalName", "OrignalName", 110, False, False)
            dgv_Fields.AutoGenerateColumns = True
            dgv_Fields.Columns("FieldName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Fields.MultiSelect = False
            dgv_Fields.ReadOnly = False
            ' Keeps the display-name column editable, so the user can rename fields here before
            ' applying them with Rename.
            dgv_Fields.Columns(1).ReadOnly = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
          
            ' Runs even after an error, so the temporary table never outlives the call and the
            ' event handlers are re-enabled.
            ModMain.Drop_Table(strEmpID, strDatabaseType)
            blnLoad = False
        End Try
    End Sub
    ''' <summary>
    ''' Remembers the display name before editing starts, so CellEndEdit can restore it. Skipped
    ''' during rebuilds and loading.
    ''' </summary>
    Private Sub dgv_Fields_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Fields.CellEnter
        If blnsort Then Exit Sub
        If blnLoad = True Then Exit Sub
        strBeforChangeField = CStr(dgv_Fields.Item("FieldName", e.RowIndex).Value)
    End Sub
    ''' <summary>
    ''' Removes the current cell's column from DtBind; the bound grid drops it too. The snapshot is
    ''' taken only while the caption is not yet "&amp;Cancel", so one Cancel undoes every removal
    ''' since the first. DataPropertyName is used because the header text may have been renamed
    ''' while the table column name stays the same.
    ''' </summary>
    Private Sub RemoveColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveColumnToolStripMenuItem.Click
        Try
            If dgvReport.CurrentCell Is Nothing Then
                MessageBox.Show("Please select column for remove..", "Column Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim intSelIndex As Integer = dgvReport.CurrentCell.ColumnIndex
            Dim strColName As String = dgvReport.Columns(intSelIndex).DataPropertyName
            If btn_Exit.Text <> "&Cancel" Then DtBindBackup = DtBind.Copy()
            DtBind.Columns.Remove(strColName)
            btn_Exit.Text = "&Cancel"
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' A click on the button column adds the row's current display name as a new string column in
    ''' DtBind. Nothing is added if dgvReport already has a column with that name, so each field
    ''' appears at most once.
    ''' </summary>
    Private Sub dgv_Fields_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Fields.CellClick
        Try
            Dim dtTable As DataTable = New DataTable
            Dim strOrignalName As String
            Dim newcolumn As DataColumn
            Dim drow As DataRow


            If (e.ColumnIndex = -1) Then Exit Sub
            If e.ColumnIndex = 0 Then

                StrFieldName = (CStr(dgv_Fields.Item("FieldName", e.RowIndex).Value))
                strOrignalName = (CStr(dgv_Fields.Item("OrignalName", e.RowIndex).Value))

                If dgvReport.Columns.Contains(StrFieldName) Then
                    Exit Sub
                End If
                newcolumn = New DataColumn(StrFieldName, Type.GetType("System.String"))
                newcolumn.AllowDBNull = True
                DtBind.Columns.Add(newcolumn)
                ' In edit mode the new column is moved to the position just after the column index
                ' held in intColindex.
                If DtBind.Columns.Count > 1 And blnEdit = True Then
                    DtBind.Columns(StrFieldName).SetOrdinal(intColindex + 1)
                End If
                dgv_Fields.Item("FieldName", e.RowIndex).ReadOnly = False
                ' For a new template, the first added column also creates the single blank row
                ' that the other methods rely on.
                If blnNew = True And DtBind.Rows.Count = 0 Then
                    Dim dr As DataRow = DtBind.NewRow
                    For intColindex = 0 To DtBind.Columns.Count - 1
                        dr(intColindex) = ""
                    Next
                    DtBind.Rows.Add(dr)
                End If
                ' Rebinding makes the grid regenerate its columns to match DtBind.
                dgvReport.DataSource = Nothing
                dgvReport.DataSource = DtBind

                dgvReport.Focus()

                ' dgvReport only previews the layout; the blank row is never edited.
                dgvReport.ReadOnly = True

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the source fields with their saved display names (CellEnter is muted by blnsort),
    ''' then Fill_Data rebuilds the saved column layout. Applied renames are marked as not applied.
    ''' </summary>
    Private Sub btn_restoredefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_restoredefault.Click
        If MessageBox.Show("Are you sure to restore default setting ?", "Restore Default Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            blnsort = True
            blnRestore = True
            ExecuteEmployee()
            blnsort = False
            Fill_Data()
            blnRestore = False
            dgv_Fields.ReadOnly = False
            blnApply = False
        End If
        
    End Sub
    ''' <summary>
    ''' Compares the edited name, trimmed and ignoring case, with every other row. A duplicate shows
    ''' a message and brings back the earlier name; a blank name is restored silently. For example,
    ''' editing a row to "in time " while another row holds "In Time" counts as a duplicate. The
    ''' blank check sits inside the loop, so it needs at least one other row.
    ''' </summary>
    Private Sub dgv_Fields_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Fields.CellEndEdit
        Dim strvalue, strCurrvalue As String
        Try
            strCurrvalue = CStr(IIf(IsDBNull(dgv_Fields.Item("FieldName", e.RowIndex).Value), "", dgv_Fields.Item("FieldName", e.RowIndex).Value))
            For i As Integer = 0 To dgv_Fields.Rows.Count - 1
                If i <> e.RowIndex Then
                    strvalue = dgv_Fields.Rows(i).Cells("FieldName").Value
                    If strCurrvalue.Trim.ToUpper = strvalue.Trim.ToUpper Then
                        MessageBox.Show("Field Already Exist", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        dgv_Fields.Rows(e.RowIndex).Cells("FieldName").Value = strBeforChangeField
                        Exit Sub
                    ElseIf strCurrvalue.Trim = "" Then
                        dgv_Fields.Rows(e.RowIndex).Cells("FieldName").Value = strBeforChangeField
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the display names from Dt_ChangesinGrid onto the dgvReport headers and into
    ''' DtColoumnName. Row j of the two tables refers to the same source column because one is a
    ''' copy of the other. Only header text changes; DtBind column names stay, and AddTemplateTrans
    ''' later matches headers against the updated DtColoumnName.
    ''' </summary>
    Private Sub btn_Rename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Rename.Click
        Try
            Dim drFilter() As DataRow
            Dim strColName As String
            Dim strOrignalNAme As String
            Dim j, intIndex, indexOrigin As Integer
            If blnEdit Then
                For j = 0 To DtColoumnName.Rows.Count - 1
                    strOrignalNAme = CStr(DtColoumnName.Rows(j)("orignalname"))
                    Dim result As String
                    ' In edit mode the grid column is found by the display name under which it was
                    ' saved for this source column.
                    drFilter = Dt_Template_Column.Select("fieldname='" + strOrignalNAme + "'")
                    If drFilter.Length > 0 Then
                        result = Convert.ToString(drFilter(0)("display_name"))
                        If dgvReport.Columns.Contains(result) Then
                            intIndex = dgvReport.Columns(result).Index
                            dgvReport.Columns(intIndex).HeaderText = Dt_ChangesinGrid.Rows(j)("FieldName").ToString
                            DtColoumnName.Rows(j)("FieldName") = Dt_ChangesinGrid.Rows(j)("FieldName")
                        End If
                    End If

                Next
            Else
                ' For new templates, only rows whose name differs are touched, and the grid column
                ' is found by its current display name.
                For j = 0 To DtColoumnName.Rows.Count - 1
                    If DtColoumnName.Rows(j)("FieldName").ToString <> Dt_ChangesinGrid.Rows(j)("FieldName").ToString Then
                        If dgvReport.Columns.Contains(DtColoumnName.Rows(j)("FieldName").ToString) Then
                            indexOrigin = dgvReport.Columns(DtColoumnName.Rows(j)("FieldName").ToString).Index
                            dgvReport.Columns(indexOrigin).HeaderText = Dt_ChangesinGrid.Rows(j)("FieldName").ToString
                            DtColoumnName.Rows(j)("FieldName") = Dt_ChangesinGrid.Rows(j)("FieldName")
                        End If
                    End If
                Next

            End If
            blnApply = True
            blnRename = True
            dgvReport.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the DtBind column at the given index one place right for "F", or one place left for
    ''' anything else, then rebinds and selects the moved column in row 0. With columns A, B and C,
    ''' forward from index 1 gives A, C, B. Forward on the last column or backward on the first does
    ''' nothing.
    ''' </summary>
    Private Sub SetForwrd(ByVal intCurrColumnIndex As Integer, ByVal strSet As String)
        Try


            If strSet.ToUpper = "F" Then
                If dgvReport.ColumnCount > 1 And intCurrColumnIndex < dgvReport.ColumnCount - 1 Then
                    DtBind.Columns(intCurrColumnIndex).SetOrdinal(intCurrColumnIndex + 1)
                    DtBind.AcceptChanges()
                    dgvReport.DataSource = Nothing
                    dgvReport.DataSource = DtBind
                    dgvReport.Rows(0).Cells(intCurrColumnIndex + 1).Selected = True
                    dgvReport.Focus()
                    blnLoad = False
                End If
            Else
                If dgvReport.ColumnCount > 1 And intCurrColumnIndex > 0 Then
                    DtBind.Columns(intCurrColumnIndex).SetOrdinal(intCurrColumnIndex - 1)
                    DtBind.AcceptChanges()
                    dgvReport.DataSource = Nothing
                    dgvReport.DataSource = DtBind
                    dgvReport.Rows(0).Cells(intCurrColumnIndex - 1).Selected = True
                    dgvReport.Focus()
                    blnLoad = False
                End If

            End If
            dgvReport.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    
    ''' <summary>
    ''' Uses the column index that dgvReport_CellEnter last recorded.
    ''' </summary>
    Private Sub btn_Forward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Forward.Click
        SetForwrd(intColindex, "F")
    End Sub
    ''' <summary>
    ''' Records the entered column for the forward, backward and ordering logic, except while the
    ''' code is filling the grid itself.
    ''' </summary>
    Private Sub dgvReport_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReport.CellEnter
        If blnLoad Then Exit Sub
        intColindex = dgvReport.CurrentCell.ColumnIndex
    End Sub
    Private Sub btn_Backward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Backward.Click
        SetForwrd(intColindex, "B")
    End Sub

    ''' <summary>
    ''' Same action as the grid's context menu entry.
    ''' </summary>
    Private Sub btn_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Remove.Click
        RemoveColumnToolStripMenuItem_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Shares one ToolTip with the other buttons. Delays are in milliseconds: shown after 1000,
    ''' kept for 5000, shown again after 500.
    ''' </summary>
    Private Sub btn_Forward_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Forward.MouseEnter
        Dim toolTip1 As ToolTip = ttButtons
        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip1.ShowAlways = True
        toolTip1.SetToolTip(btn_Forward, "Move Selected Column To Next")
    End Sub
    Private Sub btn_Backward_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Backward.MouseEnter
        Dim toolTip1 As ToolTip = ttButtons
        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip1.ShowAlways = True
        toolTip1.SetToolTip(btn_Backward, "Move Selected Column To Previous")
    End Sub
    Private Sub btn_Remove_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Remove.MouseEnter
        Dim toolTip1 As ToolTip = ttButtons
        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip1.ShowAlways = True
        toolTip1.SetToolTip(btn_Remove, "Remove Selected Column")
    End Sub
    ''' <summary>
    ''' Any user edit to a field name marks the renames as not applied, so Save applies them before
    ''' writing.
    ''' </summary>
    Private Sub dgv_Fields_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Fields.CellValueChanged
        If blnLoad Then Exit Sub
        blnRename = False
    End Sub
    ''' <summary>
    ''' Disposes the shared ToolTip created with the form.
    ''' </summary>
    Private Sub frmReportTemplate_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ttButtons.Dispose()
    End Sub
End Class
