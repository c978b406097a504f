' Provides a dialog for creating, editing or viewing an SMS API definition. The definition has a
' name, short name, API text, message body and remarks, plus a grid of field rows that each hold a
' tag, name, value and fixed flag. The constructor stores the mode, header text, database type,
' master id and selected record, and Load uses them to fill the text boxes and grid. Saving runs
' checkcontrol, writes the master row through AddApi or EditApi, and only then rewrites the field
' rows through AddTransaction. Dt_GridData is the one table shared by loading, grid editing, the
' API check and saving.
Imports BCLWorkforce
Imports BCLWorkforce.m_Variable
Imports BCLWorkforce.ModGeneral

Public Class frm_SmsApi

#Region "Variable Declaration"
    ''' <summary>
    ''' Set by Load from the mode and read by the Save handler to choose between inserting and
    ''' updating the master row.
    ''' </summary>
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    Dim objDevice As BCLCommonMaster
    Private strMode As String
    Private _strType As String
    Private str_Fields As String
    Private strDatabaseType As String
    Dim objDataSet As DataSet
    Dim DtSelectedRecord As DataTable
    Dim Dt_GridData As DataTable
    Private _frmHeadder As String
    ''' <summary>
    ''' Id of the master record. In New mode it comes from LoadMaxId; otherwise it comes from the
    ''' constructor. It is also written into each grid row's mst_id.
    ''' </summary>
    Private int_Masterid As Integer
    ''' <summary>
    ''' Class-level counter. The second loop in btn_CheckApi_Click uses it because that loop
    ''' declares no local of its own.
    ''' </summary>
    Dim i As Integer
    Private int_tranId As Integer
    Dim TxtBoxNormal As New TextBox
    Dim TxtBox As New TextBox
#End Region

#Region "Form Load"
    ''' <summary>
    ''' Mode strings are compared case-insensitively by upper-casing both sides. View takes the
    ''' Modify path but then disables the form, its save and check buttons, and the grid, and clears
    ''' Label3.
    ''' </summary>
    Private Sub frm_SmsApi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            lbl_Header.Text = _frmHeadder
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

            If strMode.ToUpper = "New".ToUpper Then
                blnNew = True
                blnEdit = False
                ' In New mode a fresh id is fetched before FillGrid, so the five seeded rows carry
                ' this id in mst_id.
                int_Masterid = LoadMaxId()
                Call FillGrid()
            ElseIf strMode.ToUpper = "Modify".ToUpper Then
                blnNew = False
                blnEdit = True
                ' FillData must run before FillGrid in Modify and View: FillGrid only builds a
                ' table in New mode, so it binds whatever Dt_GridData FillData loaded.
                Call FillData()
                Call FillGrid()
            ElseIf strMode.ToUpper = "View".ToUpper Then
                blnNew = False
                blnEdit = True
                Call FillData()
                Call FillGrid()
                Enable_False(Me)
                btn_Save.Enabled = False
                btn_CheckApi.Enabled = False
                dgvFields.Enabled = False
                Me.Label3.Text = ""
            End If

            ' The handlers are attached after the mode setup. Every repaint draws the blue border,
            ' and every resize invalidates the form so the border is redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Constructor"
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The settings are stored before InitializeComponent and used later by Load. The master id
    ''' defaults to 0 and the database type defaults to "SQL".
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal strtype As String, ByVal frmHeadername As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddtext As String = "", Optional ByVal strDbtype As String = "SQL")
        Try
            strMode = CallType
            _strType = strtype
            _frmHeadder = frmHeadername
            strDatabaseType = strDbtype
            int_Masterid = intMst_Id
            DtSelectedRecord = Dt_Selected_Record
            InitializeComponent()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Button Save"
    ''' <summary>
    ''' Nothing is written unless checkcontrol passes. The master row is saved first and the field
    ''' rows second, and the form closes only when both report success. If the field rows fail after
    ''' the master row succeeded, an error is shown and the form stays open.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If checkcontrol() = True Then
                If blnNew Then
                    If AddApi() Then
                        If AddTransaction() Then
                            MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                        Else
                            MessageBox.Show("Error Saving in Transaction !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If
                    Else
                        MessageBox.Show("Error Saving !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                ElseIf blnEdit Then
                    If EditApi() Then
                        If AddTransaction() Then
                            MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                        Else
                            MessageBox.Show("Error Updating in Transaction !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If
                    Else
                        MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "FillData"
    ''' <summary>
    ''' Copies row 0 of the record passed to the constructor into the text boxes, trimming each
    ''' value. It then loads the field rows for int_Masterid through the "APIGRID" master and binds
    ''' them when there are any. If the passed record has no rows, nothing is loaded.
    ''' </summary>
    Private Sub FillData()
        Try
            If DtSelectedRecord.Rows.Count > 0 Then
                txt_name.Text = Trim(DtSelectedRecord.Rows(0)("name").ToString())
                txt_sname.Text = Trim(DtSelectedRecord.Rows(0)("short_name").ToString())
                txt_remarks.Text = Trim(DtSelectedRecord.Rows(0)("remarks").ToString())
                rtxtAPI.Text = Trim(DtSelectedRecord.Rows(0)("api").ToString())
                rtxtMSG.Text = Trim(DtSelectedRecord.Rows(0)("message").ToString())

                Using objMaster = New BCLCommonMaster(m_Variable.G_ConString, "APIGRID", strDatabaseType, 1)
                    Dt_GridData = objMaster.GetMaster(int_Masterid, strDatabaseType).Tables("Master_Info")
                End Using

                If Dt_GridData.Rows.Count > 0 Then
                    dgvFields.DataSource = Dt_GridData
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Validates the form in a fixed order and stops at the first problem, focusing the offending
    ''' control. The order is the four required text boxes, then the grid, then name and short-name
    ''' uniqueness. If an exception is caught, the function falls through without a Return, so VB
    ''' yields the default value False.
    ''' </summary>
    Public Function checkcontrol() As Boolean
        Try
            If txt_name.Text.Trim = String.Empty Then
                MessageBox.Show("Api Name Can Not Be Blank", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txt_name.Focus()
                Return False
            End If

            If txt_sname.Text.Trim = String.Empty Then
                MessageBox.Show("Api Short Name Can Not Be Blank", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txt_sname.Focus()
                Return False
            End If

            If rtxtAPI.Text.Trim = String.Empty Then
                MessageBox.Show("Api Message Can Not Be Blank", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                rtxtAPI.Focus()
                Return False
            End If

            If rtxtMSG.Text.Trim = String.Empty Then
                MessageBox.Show("Message Body Can Not Be Blank", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                rtxtMSG.Focus()
                Return False
            End If

            ' At least five grid rows are required, matching the five rows FillGrid seeds in New
            ' mode. For each row, tag, field_name, field_value and Is_fixed are each tested twice:
            ' first for DBNull, then for empty after trimming. The failing cell is made current
            ' and put into edit mode.
            If dgvFields.Rows.Count >= 5 Then
                For i As Integer = 0 To dgvFields.Rows.Count - 1

                    If IsDBNull(dgvFields.Rows(i).Cells("tag").Value) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Item Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("tag")
                        dgvFields.BeginEdit(False)
                        Return False
                    End If

                    If String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("tag").Value)) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Item Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("tag")
                        dgvFields.BeginEdit(False)
                        Return False
                    End If

                    If IsDBNull(dgvFields.Rows(i).Cells("field_name").Value) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Name Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("field_name")
                        dgvFields.BeginEdit(False)
                        Return False
                    End If

                    If String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("field_name").Value)) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Name Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("field_name")
                        dgvFields.BeginEdit(False)
                        Return False
                    End If

                    If IsDBNull(dgvFields.Rows(i).Cells("field_value").Value) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Value Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("field_value")
                        dgvFields.BeginEdit(False)
                        Return False
                    End If

                    If String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("field_value").Value)) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Value Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("field_value")
                        dgvFields.BeginEdit(False)
                        Return False
                    End If

                    If IsDBNull(dgvFields.Rows(i).Cells("Is_fixed").Value) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Is_fixed Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("Is_fixed")
                        dgvFields.BeginEdit(False)
                        Return False
                    End If

                    If String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("Is_fixed").Value)) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Is_fixed Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("Is_fixed")
                        dgvFields.BeginEdit(False)
                        Return False
                    End If
                Next

            Else
                MessageBox.Show("Fill All the value Of Select Column Combo", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' For a new record, the id is fetched again immediately before the duplicate checks
            ' and the insert.
            If blnNew Then
                int_Masterid = LoadMaxId()
            End If

            ' Looks up the name under "SMSAPI" and the short name under "SMSAPISHORT". Each lookup
            ' passes the current id along with the text, and either hit blocks the save.
            Using objMaster = New BCLCommonMaster(m_Variable.G_ConString, "SMSAPI", strDatabaseType, 1)
                If objMaster.IsAlreadyMasterName(txt_name.Text, int_Masterid, 0, strDatabaseType, DateTime.MinValue) = True Then
                    MessageBox.Show("Api Name Already Exists, Already Exist !", "Duplicate Template Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_name.Focus()
                    Return False
                End If
            End Using

            Using objMaster = New BCLCommonMaster(m_Variable.G_ConString, "SMSAPISHORT", strDatabaseType, 1)
                If objMaster.IsAlreadyMasterName(txt_sname.Text, int_Masterid, 0, strDatabaseType, DateTime.MinValue) = True Then
                    MessageBox.Show("Short Name Already Exists, Already Exist !", "Duplicate Template Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_sname.Focus()
                    Return False
                End If
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#Region "AddApi"
    ''' <summary>
    ''' Builds one row in the empty schema DataSet from GetNewMasterDS and hands it to AddMaster.
    ''' The lookups "Master_info" and "master_info" reach the same table because DataSet table-name
    ''' lookup ignores case when there is no ambiguity. On an exception, the failure and the pending
    ''' table are logged, and the function returns the default False.
    ''' </summary>
    Public Function AddApi() As Boolean
        Try
            Using objMaster = New BCLCommonMaster(m_Variable.G_ConString, "SMSAPI", strDatabaseType, 1)
                objDataSet = objMaster.GetNewMasterDS()
                Dim dRow As DataRow = objDataSet.Tables("Master_info").NewRow
                dRow.Item("id") = int_Masterid
                dRow.Item("name") = Trim(txt_name.Text)
                dRow.Item("short_name") = Trim(txt_sname.Text)
                dRow.Item("api") = Trim(rtxtAPI.Text)
                dRow.Item("message") = Trim(rtxtMSG.Text)
                dRow.Item("remarks") = Trim(txt_remarks.Text)

                objDataSet.Tables("master_info").Rows.Add(dRow)
                If objMaster.AddMaster(objDataSet, strDatabaseType) = True Then
                    Return True
                Else
                    Return False
                End If
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
            Transaction_log(int_Masterid, strMode, strBtnName, Me.Name.ToString(), "Failed", ex.Message.ToString(), If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), Nothing, Nothing, strDatabaseType)
        End Try

    End Function
#End Region

#Region "AddTransation"
    ''' <summary>
    ''' Rewrites the field rows for the current master id. The same delete statement and grid table
    ''' go to BulkInsert_tran for both new and edited records, so the stored rows mirror whatever
    ''' the grid holds.
    ''' </summary>
    Public Function AddTransaction() As Boolean
        Dim tranSno As Long
        Dim delsp As String
        Try

            ' The "sno" column is added when missing and moved to position 0, then hidden in the
            ' grid so it does not appear as an editable field.
            If Not Dt_GridData.Columns.Contains("sno") Then Dt_GridData.Columns.Add("sno")
            Dt_GridData.Columns("sno").SetOrdinal(0)
            If dgvFields.Columns.Contains("sno") Then dgvFields.Columns("sno").Visible = False

            ' Only the ORACLE path fills "sno", seeding it from the "SMSAPI_SNO" id source; other
            ' database types leave the column empty. AcceptChanges then marks every row as
            ' unchanged.
            If strDatabaseType = "ORACLE" Then
                Using objSno = New BCLCommonMaster(m_Variable.G_ConString, "SMSAPI_SNO", strDatabaseType, 1)
                    tranSno = objSno.GetMaxMasterID(strDatabaseType)
                    For i As Integer = 0 To Dt_GridData.Rows.Count - 1

                        tranSno = tranSno + i
                        Dt_GridData.Rows(i).Item("sno") = tranSno

                    Next
                    Dt_GridData.AcceptChanges()
                End Using
            End If

            ' Built from the master id, so the existing field rows for this record are passed
            ' along with the new ones.
            delsp = "delete from tbl_smsapi_tran where mst_id=" & int_Masterid & ""

            Using objDevice = New BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)

                ' SQL gets the table name with the dbo schema prefix, while ACCESS and every other
                ' type use the bare name. On an exception, the function returns the default False.
                If strDatabaseType.ToUpper = "SQL" Then
                    Return objDevice.BulkInsert_tran(Dt_GridData, "dbo.tbl_smsapi_tran", delsp, strDatabaseType)
                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                    Return objDevice.BulkInsert_tran(Dt_GridData, "tbl_smsapi_tran", delsp, strDatabaseType)
                Else
                    Return objDevice.BulkInsert_tran(Dt_GridData, "tbl_smsapi_tran", delsp, strDatabaseType)
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

#Region "EditApi"
    ''' <summary>
    ''' Mirrors AddApi but calls UpdateMaster, and on failure logs the record originally passed in
    ''' alongside the new row.
    ''' </summary>
    Public Function EditApi() As Boolean
        Try
            Using objMaster = New BCLCommonMaster(m_Variable.G_ConString, "SMSAPI", strDatabaseType, 1)
                objDataSet = objMaster.GetNewMasterDS()
                Dim dRow As DataRow = objDataSet.Tables("Master_info").NewRow
                dRow.Item("id") = int_Masterid
                dRow.Item("name") = Trim(txt_name.Text)
                dRow.Item("short_name") = Trim(txt_sname.Text)
                dRow.Item("api") = Trim(rtxtAPI.Text)
                dRow.Item("message") = Trim(rtxtMSG.Text)
                dRow.Item("remarks") = Trim(txt_remarks.Text)

                objDataSet.Tables("master_info").Rows.Add(dRow)
                If objMaster.UpdateMaster(objDataSet, strDatabaseType) = True Then
                    Return True
                Else
                    Return False
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Transaction_log(int_Masterid, strMode, strBtnName, Me.Name.ToString(), "Failed", ex.Message.ToString(), If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), DtSelectedRecord, Nothing, strDatabaseType)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Returns the id reported by GetMaxMasterID for "SMSAPI". If an exception is caught, it
    ''' returns the default 0.
    ''' </summary>
    Public Function LoadMaxId() As Integer
        Try
            Using objMaster = New BCLCommonMaster(m_Variable.G_ConString, "SMSAPI", strDatabaseType, 1)
                Return objMaster.GetMaxMasterID(strDatabaseType)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Draws only when the sender is this form itself. The rectangle is one pixel smaller than the
    ''' form so the right and bottom edges fall inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim frm As Control = DirectCast(sender, Control)
        If frm.Name = Me.Name Then
            Dim rectToDraw As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            e.Graphics.DrawRectangle(Pens.Blue, rectToDraw)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Named after the base method and forwards to it, so a resize repaints the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' These are the Win32 message for a left-button press in the non-client area and the hit-test
    ''' code for the caption. Sending them makes Windows treat a drag on the header as a drag of the
    ''' window's title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN = &HA1
    Public Const HT_CAPTION = 2

    <Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer : End Function
    <Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean : End Function

    ''' <summary>
    ''' Mouse capture is released first so the synthetic caption press can start the system move
    ''' loop. This lets the header panel or label drag the form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture() : SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In New mode, replaces Dt_GridData with a five-row table whose tags are the first five
    ''' fieldsList entries, Username through Message. Each row gets empty name and value and
    ''' is_fixed set to "Yes". "Add" is offered in the combo but not seeded. In other modes, it
    ''' binds the table FillData loaded.
    ''' </summary>
    Private Sub FillGrid()
        Try

            Dim fieldsList As New ArrayList
            fieldsList.Add("Username")
            fieldsList.Add("Password")
            fieldsList.Add("Sender")
            fieldsList.Add("Recipient")
            fieldsList.Add("Message")
            fieldsList.Add("Add")

            Dim statusList As New ArrayList
            statusList.Add("Yes")
            statusList.Add("No")

            If strMode.ToUpper = "New".ToUpper Then

                Dt_GridData = New DataTable

                Dt_GridData.Columns.Add("mst_id")
                Dt_GridData.Columns.Add("field_name")
                Dt_GridData.Columns.Add("field_value")
                Dt_GridData.Columns.Add("is_fixed")
                Dt_GridData.Columns.Add("tag")

                Dim intLoop As Integer = 0
                For intLoop = 0 To 4
                    Dim dRow As DataRow = Dt_GridData.NewRow
                    dRow("mst_id") = int_Masterid
                    dRow("field_name") = ""
                    dRow("field_value") = ""
                    dRow("is_fixed") = "Yes"
                    dRow("tag") = fieldsList(intLoop).ToString
                    Dt_GridData.Rows.Add(dRow)
                Next
            End If

            ' Clearing DataSource before rebinding forces the grid to regenerate its columns for
            ' the new table.
            dgvFields.DataSource = Nothing
            dgvFields.DataSource = Dt_GridData

            ' The mst_id column is created non-editable. The tag and Is_fixed columns become
            ' combos limited to fieldsList and statusList.
            dgvFields.CreateTextBox("mst_id", "mst_id", 170, False, False)
            dgvFields.CreateCombo("tag", "Select", fieldsList, 140, False, True)
            dgvFields.CreateTextBox("field_name", "Name", 170, False, True)
            dgvFields.CreateTextBox("field_value", "Value", 180, False, True)

            dgvFields.CreateCombo("Is_fixed", "Is Fixed", statusList, 80, False, True)

            dgvFields.Columns("field_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgvFields.AllowUserToResizeRows = False

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same per-row checks as checkcontrol, then substitutes values into a copy of the API
    ''' text and shows the result in the message box.
    ''' </summary>
    Private Sub btn_CheckApi_Click(sender As Object, e As EventArgs) Handles btn_CheckApi.Click
        Try
            Dim smsapi As String = rtxtAPI.Text

            If dgvFields.Rows.Count >= 5 Then
                For i As Integer = 0 To dgvFields.Rows.Count - 1

                    If IsDBNull(dgvFields.Rows(i).Cells("tag").Value) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Item Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("tag")
                        dgvFields.BeginEdit(False)
                        Return
                    End If

                    If String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("tag").Value)) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Item Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("tag")
                        dgvFields.BeginEdit(False)
                        Return
                    End If

                    If IsDBNull(dgvFields.Rows(i).Cells("field_name").Value) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Name Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("field_name")
                        dgvFields.BeginEdit(False)
                        Return
                    End If

                    If String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("field_name").Value)) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Name Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("field_name")
                        dgvFields.BeginEdit(False)
                        Return
                    End If

                    If IsDBNull(dgvFields.Rows(i).Cells("field_value").Value) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Value Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("field_value")
                        dgvFields.BeginEdit(False)
                        Return
                    End If

                    If String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("field_value").Value)) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Value Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("field_value")
                        dgvFields.BeginEdit(False)
                        Return
                    End If

                    If IsDBNull(dgvFields.Rows(i).Cells("Is_fixed").Value) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Is_fixed Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("Is_fixed")
                        dgvFields.BeginEdit(False)
                        Return
                    End If

                    If String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("Is_fixed").Value)) Then
                        Dim dlgResult As DialogResult = MessageBox.Show("Is_fixed Should Not Be blank", "Message")
                        dgvFields.CurrentCell = dgvFields.Rows(i).Cells("Is_fixed")
                        dgvFields.BeginEdit(False)
                        Return
                    End If
                Next
            Else
                MessageBox.Show("Fill All the value Of Select Column Combo", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Error)
                dgvFields.BeginEdit(False)
                Return
            End If

            ' Replacements run in row order. For example, with the API text "user=UNAME&pwd=PASS"
            ' and the rows UNAME→demo and PASS→123, the result is "user=demo&pwd=123". A later row
            ' can also replace text inserted by an earlier value. The validation above guarantees
            ' non-empty names, which String.Replace requires.
            For i = 0 To dgvFields.Rows.Count - 1
                smsapi = smsapi.Replace(dgvFields.Rows(i).Cells("field_name").Value.ToString, dgvFields.Rows(i).Cells("field_value").Value.ToString)
            Next

            rtxtMSG.Text = smsapi

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reacts only to edits in the column at index 1. Every pair of rows is compared by tag, and
    ''' the first match removes the later row of the pair and returns, so at most one row goes per
    ''' edit. For example, with tags Username, Sender, Username, rows 0 and 2 match and row 2 is
    ''' removed.
    ''' </summary>
    Private Sub dgvFields_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFields.CellValueChanged
        If e.ColumnIndex = 1 Then
            For i As Integer = 0 To dgvFields.RowCount - 1
                For j As Integer = i + 1 To dgvFields.RowCount - 1
                    If dgvFields.Rows(i).Cells("tag").Value = dgvFields.Rows(j).Cells("tag").Value Then

                        MessageBox.Show(" You Can Not Select duplicate value -" & dgvFields.Rows(i).Cells("tag").Value, "Duplicte Value", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgvFields.Rows.RemoveAt(j)
                        Return
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' F9 appends a new row with tag "Add", empty name and value, and is_fixed "Yes", inserted
    ''' after the last row. It does so only when that last row has all four cells filled. F10
    ''' removes the row holding the current cell after a Yes confirmation.
    ''' </summary>
    Private Sub dgvFields_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvFields.KeyDown
        Try

            If e.KeyCode = Keys.F9 And dgvFields.Rows.Count > 0 Then

                Dim dRow As DataRow = Dt_GridData.NewRow
                Dim i As Integer = dgvFields.Rows.Count - 1

                If String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("tag").Value)) Or String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("field_name").Value)) Or String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("field_value").Value)) Or String.IsNullOrEmpty(Trim(dgvFields.Rows(i).Cells("is_fixed").Value)) Then
                    Return
                End If

                dRow("mst_id") = int_Masterid
                dRow("tag") = "Add"
                dRow("field_name") = ""
                dRow("field_value") = ""
                dRow("is_fixed") = "Yes"

                ' The insert goes into Dt_GridData rather than the grid, and the grid shows it
                ' through its binding.
                Dt_GridData.Rows.InsertAt(dRow, i + 1)
                dgvFields.Refresh()

            ElseIf e.KeyCode = Keys.F10 And dgvFields.Rows.Count > 0 Then
                If MessageBox.Show("Do You Want to Remove Selected Field", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    dgvFields.Rows.RemoveAt(dgvFields.CurrentCell.RowIndex())
                    dgvFields.Refresh()
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For the editing text boxes in columns 2 and 3, keeps typed case unchanged and limits input
    ''' to 50 characters. Other columns' editors are left as they are.
    ''' </summary>
    Private Sub dgvFields_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvFields.EditingControlShowing
        Try

            If (dgvFields.CurrentCell.ColumnIndex = 2) Then
                TxtBoxNormal = CType(e.Control, TextBox)
                TxtBoxNormal.CharacterCasing = CharacterCasing.Normal
                TxtBoxNormal.MaxLength = 50
                Exit Sub
            ElseIf (dgvFields.CurrentCell.ColumnIndex = 3) Then
                TxtBoxNormal = CType(e.Control, TextBox)
                TxtBoxNormal.CharacterCasing = CharacterCasing.Normal
                TxtBoxNormal.MaxLength = 50
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
