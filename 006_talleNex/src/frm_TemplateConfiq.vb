''' <summary>
''' Edits one message template, an Email or SMS body with &lt;&lt;field&gt;&gt; placeholders tied to
''' a process, in NEW, MODIFY or VIEW mode as given to the constructor. Load fills the process and
''' tag lists, and for MODIFY or VIEW it copies the chosen record into the controls. After that,
''' changing the process or tag reloads the field grid through FieldSelection. Dragging a grid cell
''' into the rich text box inserts its value wrapped in &lt;&lt; &gt;&gt;, and a click on a grid
''' cell removes that field's placeholder again. Save runs checkcontrol and then writes one row
''' through AddtTemplate or UpdateTemplate, while the preview button swaps each placeholder for
''' values from a sample row.
''' </summary>
Public Class frm_TemplateConfiq

    ''' <summary>
    ''' blnNew and blnEdit are set from the mode in Load; blnEdit is True for both MODIFY and VIEW,
    ''' and the process handler uses it to react even during loading.
    ''' </summary>
    Private blnNew, blnEdit, blnLoad As Boolean
    Private objDevice As BCLWorkforce.BCLDevice, strMode, _strType, str_template, str_Fields, strDatabaseType As String
    Dim objDataSet As DataSet
    ''' <summary>
    ''' DtSelectedRecord is the record passed in for MODIFY or VIEW; only its first row is read.
    ''' Dt_Process and Dt_tag back the fixed combo lists, and Dt_TempType is rebuilt on each process
    ''' change.
    ''' </summary>
    Dim DtSelectedRecord, Dt_TempType, Dt_Process, Dt_tag, Dt_Mformat, Dt_sample As DataTable, _frmHeadder As String
    ''' <summary>
    ''' RowIndex, ColIndex and RowStartIndex hold the caret position captured when the template box
    ''' loses focus.
    ''' </summary>
    Dim intTemplateID, ColIndex, RowIndex, RowStartIndex, intSmtpPort As Integer

    ''' <summary>
    ''' Used both to start a caption drag of the form and to ask the rich text box for the start of
    ''' the caret's line.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' EM_LINEINDEX returns the character index where a line begins; WM_NCLBUTTONDOWN with
    ''' HT_CAPTION makes Windows treat a press as one on the title bar.
    ''' </summary>
    Public Const EM_LINEINDEX As Integer = &HBB
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2


    ''' <summary>
    ''' Parameterless constructor: the mode fields stay Nothing, so Load's strMode.ToUpper would
    ''' throw and be reported by its Catch.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the mode and record before InitializeComponent, so they are ready when Load runs;
    ''' intMst_Id stays 0 for NEW until btn_Save_Click fetches an id.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal strType As String, ByVal frmHeaderName As String, _
                    Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, _
                    Optional ByVal strAddText As String = "", Optional ByVal strdbtype As String = "SQL")
        strMode = CallType
        _strType = strType
        _frmHeadder = frmHeaderName
        strDatabaseType = strdbtype
        DtSelectedRecord = Dt_Selected_Record
        intTemplateID = intMst_Id
        InitializeComponent()
    End Sub

    Private Sub frm_TemplateConfiq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Stays True until the mode branch ends. While it is set, the combo
            ' SelectedIndexChanged handlers do nothing (but for the process's, which lists the
            ' types of a stored template's process, so that Fill_Data can choose its type), and
            ' FieldSelection keeps the template text. This lets Fill_Data set the stored text
            ' first and then call FieldSelection without losing it.
            blnLoad = True
            ' Theme and lists are set first, so Fill_Data can choose from lists that already hold
            ' their items.
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            FillCombo()
            lbl_Header.Text = _frmHeadder
            ' The mode is compared case-insensitively here, so "Modify" and "MODIFY" behave the
            ' same.
            If strMode.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
            ElseIf strMode.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                Fill_Data()
                ' Runs after Fill_Data because the process handler sets ReadOnly True for Punch
                ' and Attendance Details while the record is loaded; this line has the final say
                ' for MODIFY.
                If cbo_ProcessName.Text.ToUpper = "REAL TIME PUNCH" Or cbo_ProcessName.Text.ToUpper = "Attendance Details".ToUpper Then
                    rtxtTemplate.ReadOnly = False
                Else
                    rtxtTemplate.ReadOnly = True
                End If
            ElseIf strMode.ToUpper = "VIEW" Then
                blnNew = False
                blnEdit = True
                Fill_Data()
                ' VIEW also blocks the field grid, so no drag can start and no click can strip a
                ' placeholder.
                Enable_control()
                dgv_Fields.Enabled = False
            End If
            blnLoad = False
            ' Handlers are added after the mode branch, so the loading steps above cannot start a
            ' drop into the template.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            AddHandler Me.rtxtTemplate.DragEnter, New DragEventHandler(AddressOf Me.RtbDragEnter)
            AddHandler Me.rtxtTemplate.DragDrop, New DragEventHandler(AddressOf Me.RtbDragDrop)
            ' AllowDrop must be True, or the DragEnter and DragDrop handlers never run.
            rtxtTemplate.AllowDrop = True

            cbo_ProcessName.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropdownList
            cbo_tempType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropdownList
            cbo_ProcessTag.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropdownList

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FillCombo()
        Try

            ' process 
            Dt_Process = New DataTable
            Dt_Process.Columns.Add("name")
            Dt_Process.Rows.Add("Punch")
            Dt_Process.Rows.Add("Attendance Details")
            Dt_Process.Rows.Add("Real Time Punch")
            ' tag 
            Dt_tag = New DataTable
            Dt_tag.Columns.Add("name")
            Dt_tag.Rows.Add("Email")
            Dt_tag.Rows.Add("SMS")
            cbo_ProcessName.LoadingType = CustomComboBox.CaricamentoCombo.DaDatabase
            cbo_ProcessName.SourceDataString = New String(0) {"name"}
            cbo_ProcessName.SourceDataTable = Dt_Process

            cbo_ProcessTag.LoadingType = CustomComboBox.CaricamentoCombo.DaDatabase
            cbo_ProcessTag.SourceDataString = New String(0) {"name"}
            cbo_ProcessTag.SourceDataTable = Dt_tag
            ' Email is the default tag; blnLoad is still True here, so the tag handler does not
            ' reload the field grid.
            cbo_ProcessTag.SelectedValue = "Email"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_Data()
        Try
            ' An empty table leaves every control blank, and the combos stay enabled.
            If DtSelectedRecord.Rows.Count > 0 Then
                txt_name.Text = Trim(DtSelectedRecord.Rows(0)("name"))
                txt_Sname.Text = Trim(DtSelectedRecord.Rows(0)("short_name"))
                ' The process is set before the template type, because the process handler clears
                ' and refills the type list; setting the type first would lose it.
                cbo_ProcessName.Text = Trim(DtSelectedRecord.Rows(0)("Process_name"))
                cbo_tempType.Text = Trim(DtSelectedRecord.Rows(0)("Template_Tag"))
                cbo_ProcessTag.Text = Trim(DtSelectedRecord.Rows(0)("Process_tag"))
                ' The stored body is set before FieldSelection, which keeps it only because
                ' blnLoad is still True.
                rtxtTemplate.Text = Trim(DtSelectedRecord.Rows(0)("mailheader"))

                ' Only remarks goes through ToString, so a DBNull there becomes an empty string
                ' instead of failing the string conversion that the other columns rely on.
                txt_remark.Text = Trim(DtSelectedRecord.Rows(0)("remarks").ToString)

                ' Process, type and tag are fixed once a record exists; only the names, body and
                ' remarks can change.
                cbo_ProcessName.Enabled = False
                cbo_tempType.Enabled = False
                cbo_ProcessTag.Enabled = False
                FieldSelection()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Enable_control()
        Try
            ' The two combos and Save are disabled here as well as by Enable_False.
            Enable_False(Me)
            cbo_ProcessName.Enabled = False
            cbo_tempType.Enabled = False
            btn_Save.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For NEW, the id is fetched before validation so the duplicate checks receive the id that
    ''' will be saved. If LoadMaxTemplateID fails, the save stops.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ' This compares exactly "NEW", unlike Load, which upper-cases the mode first.
            If strMode = "NEW" Then
                intTemplateID = LoadMaxTemplateID()
            End If


            ' Any failed check has already shown its message and moved focus, so the click simply
            ' ends.
            If checkcontrol() = False Then
                Exit Sub
            End If

            ' Any mode other than "NEW" takes the update path.
            If strMode = "NEW" Then
                If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    If AddtTemplate() = True Then
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The form closes only after a successful save.
                        Me.Close()
                    Else
                        MessageBox.Show("Error Saving !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Else
                If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If UpdateTemplate() = True Then
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Like the NEW path, the form closes only when the update succeeds.
                        Me.Close()
                    Else
                        MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in the order of the form's fields, and the first failure shows one message,
    ''' focuses its control and returns False. An exception shows its message and then falls out
    ''' with the Boolean default, False.
    ''' </summary>
    Public Function checkcontrol() As Boolean
        Try
            If cbo_ProcessName.Text.Trim = String.Empty Then
                MessageBox.Show("Process Name Can Not Be Blank", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cbo_ProcessName.Focus()
                Return False
            End If
            If cbo_tempType.Text.Trim = String.Empty Then
                MessageBox.Show("Template Type Can Not Be Blank", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cbo_tempType.Focus()
                Return False
            End If
            If cbo_ProcessTag.Text.Trim = String.Empty Then
                MessageBox.Show("Process Tag Can Not Be Blank", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cbo_ProcessTag.Focus()
                Return False
            End If
            If txt_name.Text.Trim = String.Empty Then
                MessageBox.Show("Template Name Can Not Be Blank", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txt_name.Focus()
                Return False
            End If
            If txt_Sname.Text.Trim = String.Empty Then
                MessageBox.Show("Short Name Can Not Be Blank", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txt_Sname.Focus()
                Return False
            End If
            If rtxtTemplate.Text.Trim = String.Empty Then
                MessageBox.Show("Please Enter Template Body", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                rtxtTemplate.Focus()
                Return False
            End If

            ' Tag 0 for SMS and 1 otherwise is passed to both duplicate checks, so a name is
            ' tested only against templates with the same tag value; for example, an SMS and an
            ' Email template may share a name.
            Dim Tag As Integer
            If cbo_ProcessTag.Text.Trim.ToUpper = "SMS" Then
                Tag = 0
            Else
                Tag = 1
            End If
            ' intTemplateID is passed so the duplicate check can tell the record being saved apart
            ' from others; in NEW it is the id fetched at the start of btn_Save_Click.
            If IsAlreadyName(txt_name.Text, intTemplateID, Tag) Then
                MessageBox.Show("Template Name Already Exists, Already Exist !", "Duplicate Template Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_name.Focus()
                Return False
            End If

            If IsAlreadySName(txt_Sname.Text, intTemplateID, Tag) Then
                MessageBox.Show("Short Name Already Exists, Already Exist !", "Duplicate Template Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Sname.Focus()
                Return False
            End If

            ' Limits apply to trimmed text: 1000 characters for EMAIL and 160 for SMS. For
            ' example, a 161-character SMS body is rejected, while the same body passes as EMAIL.
            If cbo_ProcessTag.Text.ToUpper = "EMAIL" Then
                If rtxtTemplate.Text.Trim.Length > 1000 Then
                    MessageBox.Show("SMS template can't exceed 1000 character", "Exceed text length   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    rtxtTemplate.Focus()
                    Return False
                End If
            ElseIf cbo_ProcessTag.Text.ToUpper = "SMS" Then
                If rtxtTemplate.Text.Trim.Length > 160 Then
                    MessageBox.Show("SMS template can't exceed 160 character", "Exceed text length   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    rtxtTemplate.Focus()
                    Return False
                End If
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Both duplicate checks call IsAlreadyMasterName; they differ only in the master key,
    ''' "TEMPLATE" here and "TEMPLATESNAME" for the short name.
    ''' </summary>
    Public Function IsAlreadyName(ByVal name As String, ByVal id As Integer, ByVal intTag As Integer) As Boolean
        Using ObjMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "TEMPLATE", strDatabaseType, 1)
            Return ObjMaster.IsAlreadyMasterName(name, id, intTag, strDatabaseType)
        End Using
    End Function
    Public Function IsAlreadySName(ByVal name As String, ByVal id As Integer, ByVal intTag As Integer) As Boolean
        Using ObjMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "TEMPLATESNAME", strDatabaseType, 1)
            Return ObjMaster.IsAlreadyMasterName(name, id, intTag, strDatabaseType)
        End Using
    End Function

    ''' <summary>
    ''' Builds one new row in the dataset's master_info table and hands the dataset to AddMaster. A
    ''' False result is turned into an exception, so every failure ends in the Catch, which logs it
    ''' and returns the Boolean default, False.
    ''' </summary>
    Public Function AddtTemplate() As Boolean

        Try
            Using ObjMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "TEMPLATE", strDatabaseType)
                objDataSet = ObjMaster.GetNewMasterDS()
                Dim ObjRow As DataRow
                ' DataSet table lookup falls back to a case-insensitive match, so "master_info"
                ' and "Master_info" name the same table.
                ObjRow = objDataSet.Tables("master_info").NewRow

                ' The id is the one LoadMaxTemplateID returned in btn_Save_Click.
                ObjRow("id") = intTemplateID
                ObjRow("name") = txt_name.Text.Trim
                ObjRow("short_name") = txt_Sname.Text.Trim
                ObjRow("Process_name") = cbo_ProcessName.Text
                ObjRow("Template_tag") = cbo_tempType.Text
                ObjRow("Process_tag") = cbo_ProcessTag.Text.Trim

                ObjRow("mailheader") = rtxtTemplate.Text.Trim

                ObjRow("remarks") = txt_remark.Text.Trim

                objDataSet.Tables("Master_info").Rows.Add(ObjRow)
                If ObjMaster.AddMaster(objDataSet, strDatabaseType) = True Then
                    Return True
                Else
                    Throw New Exception("Insert Template Master Failed")
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Logs the row that was being saved, or Nothing when the dataset was never created.
            Transaction_log(intTemplateID, strMode, m_Variable.strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), Nothing, Nothing, strDatabaseType)
        End Try
    End Function
    ''' <summary>
    ''' Same row layout as AddtTemplate, but it keeps the id of the loaded record and calls
    ''' UpdateMaster. On failure it also logs the original record next to the new row.
    ''' </summary>
    Public Function UpdateTemplate() As Boolean
        Try
            Using ObjMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "TEMPLATE", strDatabaseType)
                objDataSet = ObjMaster.GetNewMasterDS()
                Dim ObjRow As DataRow
                ObjRow = objDataSet.Tables("master_info").NewRow

                ObjRow("id") = intTemplateID
                ObjRow("name") = txt_name.Text.Trim
                ObjRow("short_name") = txt_Sname.Text.Trim
                ObjRow("Process_name") = cbo_ProcessName.Text.Trim
                ObjRow("Template_tag") = cbo_tempType.Text.Trim
                ObjRow("Process_tag") = cbo_ProcessTag.Text.Trim


                ObjRow("mailheader") = rtxtTemplate.Text.Trim

                ObjRow("remarks") = txt_remark.Text.Trim

                objDataSet.Tables("Master_info").Rows.Add(ObjRow)
                If ObjMaster.UpdateMaster(objDataSet, strDatabaseType) = True Then
                    Return True
                Else
                    Throw New Exception("Updated Template Master Failed")
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Transaction_log(intTemplateID, strMode, m_Variable.strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), DtSelectedRecord, Nothing, strDatabaseType)
        End Try
    End Function

    ''' <summary>
    ''' The returned value is used as the new template's id as is. Exceptions are rethrown with
    ''' their stack, so btn_Save_Click's Catch reports them.
    ''' </summary>
    Public Function LoadMaxTemplateID() As Integer
        Using ObjMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "TEMPLATE", strDatabaseType)
            Try
                Return ObjMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function
    Private Sub RtbDragEnter(ByVal sender As Object, ByVal args As System.Windows.Forms.DragEventArgs)
        ' Turning off ReadOnly lets a field be dropped even into a template that Load or the
        ' process handler locked; it stays editable afterwards.
        rtxtTemplate.ReadOnly = False
        ' Only string data is accepted, which is what dgv_Fields_MouseDown sends.
        If args.Data.GetDataPresent(GetType(System.String)) Then
            args.Effect = DragDropEffects.Move
        Else
            args.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub RtbDragDrop(ByVal sender As Object, ByVal args As System.Windows.Forms.DragEventArgs)
        Try
            ' Splits the text at the caret and rebuilds it around the wrapped value. For example,
            ' "Hi ," with the caret at 3 and "Name" dropped becomes "Hi <<Name>>,".
            If args.Data.GetDataPresent(GetType(System.String)) Then
                Dim start As Integer = rtxtTemplate.SelectionStart
                Dim rightPortion As String = rtxtTemplate.Text.Substring(start)
                ' Setting Text replaces the whole content, so the right part is saved first and
                ' appended last.
                rtxtTemplate.Text = rtxtTemplate.Text.Substring(0, start)
                rtxtTemplate.Text = rtxtTemplate.Text + "<<" + args.Data.GetData(DataFormats.Text).ToString() + ">>"
                rtxtTemplate.Text = rtxtTemplate.Text + rightPortion
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim c As Control = DirectCast(sender, Control)
        ' Only the form's own Paint draws the border.
        If c.Name = Me.Name Then
            ' Width - 1 and Height - 1 keep the right and bottom edges of the one-pixel rectangle
            ' inside the form.
            e.Graphics.DrawRectangle(Pens.Blue, _
             New Rectangle(0, 0, Width - 1, Height - 1))
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        ' Resizing repaints the whole form, so the border is redrawn at the new size and not only
        ' in newly exposed areas.
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ' Releasing the mouse capture and then sending a caption click lets the user move the form
        ' by dragging its header label or panel.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub rtbApprove_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rtxtTemplate.LostFocus
        ' Both values are 1-based. For example, with "ab" and "cd" on two lines and the caret
        ' before 'd' (index 4), RowIndex is 2, RowStartIndex is 3 and ColIndex is 4 - 3 + 1 = 2.
        RowIndex = rtxtTemplate.GetLineFromCharIndex(rtxtTemplate.SelectionStart) + 1
        Dim pos As Integer = rtxtTemplate.GetCharIndexFromPosition(rtxtTemplate.GetPositionFromCharIndex(rtxtTemplate.SelectionStart))
        ' A wParam of -1 asks for the start of the line that holds the caret.
        RowStartIndex = SendMessage(rtxtTemplate.Handle, EM_LINEINDEX, -1, 0)
        ColIndex = rtxtTemplate.SelectionStart - RowStartIndex + 1

    End Sub

    Private Sub dgv_Fields_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgv_Fields.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                Dim hit As DataGridView.HitTestInfo = dgv_Fields.HitTest(e.X, e.Y)
                ' Column index 0 is the "Remove >>" button column made by FieldSelection, so only
                ' the Field Name column can start a drag.
                If hit.RowIndex >= 0 AndAlso hit.RowIndex >= 0 AndAlso hit.ColumnIndex > 0 Then
                    Dim value As String = DirectCast(dgv_Fields.Rows(hit.RowIndex).Cells(hit.ColumnIndex).Value, String)
                    If value IsNot Nothing Then
                        dgv_Fields.DoDragDrop(value, DragDropEffects.Move)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cbo_ProcessName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ProcessName.SelectedIndexChanged
        Try
            ' Runs on every change after loading, and during loading only in MODIFY or VIEW. This
            ' lets Fill_Data's process choice fill the type list before the stored type is set.
            If Not blnLoad OrElse blnEdit Then
                Dt_TempType = New DataTable
                Dt_TempType.Columns.Add("Template")
                ' Real Time Punch adds no rows, so its type list is empty and the template keeps
                ' its current ReadOnly setting.
                If cbo_ProcessName.Text.ToUpper = "PUNCH" Then
                    Dt_TempType.Rows.Add("Punch")
                    rtxtTemplate.ReadOnly = True
                ElseIf cbo_ProcessName.Text.ToUpper = "ATTENDANCE DETAILS" Then
                    Dt_TempType.Rows.Add("Present")
                    Dt_TempType.Rows.Add("Absent")
                    Dt_TempType.Rows.Add("OnDuty")
                    Dt_TempType.Rows.Add("Early Departure")
                    Dt_TempType.Rows.Add("Late Arrival")
                    Dt_TempType.Rows.Add("Leave")
                    rtxtTemplate.ReadOnly = True
                End If
                ' The old type is cleared before the new list is bound, so a type from another
                ' process cannot stay selected.
                cbo_tempType.Text = ""
                cbo_tempType.Items.Clear()
                cbo_tempType.SelectedIndex = -1
                cbo_tempType.LoadingType = CustomComboBox.CaricamentoCombo.DaDatabase
                cbo_tempType.SourceDataString = New String(0) {"Template"}
                cbo_tempType.SourceDataTable = Dt_TempType
                ' Outside loading this also empties the template body, because the available
                ' fields change with the process.
                FieldSelection()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btn_tmView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tmView.Click
        Try
            Using ObjMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "FIELDSAMPLE", strDatabaseType)
                Dt_sample = ObjMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ' Access renames the "Card No" column so that the <<Card No.>> placeholder finds a
            ' column.
            If strDatabaseType.ToUpper = "ACCESS" Then
                Dt_sample.Columns("Card No").ColumnName = "Card No."
            End If

            ' Only the first sample row is used; with no rows the preview is left unchanged.
            If Dt_sample.Rows.Count > 0 Then
                str_template = rtxtTemplate.Text.ToString
                For i = 0 To Dt_sample.Columns.Count - 1
                    ' Each column name is matched as <<name>> and replaced by its value with a
                    ' space on each side. For example, "Dear <<Name>>" with Name = "A" becomes
                    ' "Dear  A ".
                    str_template = str_template.Replace("<<" + Dt_sample.Columns(i).ColumnName + ">>", " " + Dt_sample.Rows(0)(i).ToString + " ")
                Next
                rtxtTemplateView.Text = str_template
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Fields_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Fields.CellClick
        Try
            str_template = rtxtTemplate.Text.ToString
            ' Removes every copy of the clicked row's placeholder from the template, whichever
            ' cell of the row is clicked.
            str_template = str_template.Replace("<<" + dgv_Fields.Rows(e.RowIndex).Cells("Field Name").Value.ToString + ">>", "")
            rtxtTemplate.Text = str_template
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cbo_ProcessTag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ProcessTag.SelectedIndexChanged
        Try
            ' During loading the tag is set in code, so the grid is built once by FieldSelection
            ' from Fill_Data or by later user changes.
            If Not blnLoad Then
                FieldSelection()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Chooses a field-list key from the tag and process, fetches the fields for that key and
    ''' rebuilds the grid as a button column at index 0 followed by a "Field Name" text column.
    ''' </summary>
    Private Sub FieldSelection()
        Try
            ' Outside loading a tag or process change starts the body afresh; during loading the
            ' stored body is kept.
            If blnLoad = False Then
                rtxtTemplate.Text = ""
            End If
            Dim Process As String = ""
            If cbo_ProcessTag.Text.ToUpper = "SMS" Then
                lblNote.Text = "SMS Template (160 Character)"
                ' For SMS only Real Time Punch has its own key; every other process asks for the
                ' field list with an empty key.
                If cbo_ProcessName.Text.ToUpper = "Real Time Punch".ToUpper Then
                    Process = "REAL_TIME"
                Else
                    Process = ""
                End If
                Using ObjMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "FIELDTYPE", strDatabaseType)
                    objDataSet = ObjMaster.GetMasterByName(Process, 0, 0, strDatabaseType)
                End Using
                dgv_Fields.DataSource = objDataSet.Tables("Master_info")
                dgv_Fields.AutoGenerateColumns = False
                dgv_Fields.Columns.Clear()
                dgv_Fields.CreateButton("Remove >>", 90, False)
                dgv_Fields.CreateTextBox("Field Name", "Field Name", 100)
                dgv_Fields.Columns("Field Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                lblNote.Text = "Mail Template (1000 Character)"
                ' For Email each of the three processes maps to its own key; with no process
                ' chosen the key stays empty.
                If cbo_ProcessName.Text.ToUpper = "PUNCH" Then
                    Process = "PUNCH"
                ElseIf cbo_ProcessName.Text.ToUpper = "ATTENDANCE DETAILS" Then
                    Process = "ATT_DTL"
                ElseIf cbo_ProcessName.Text.ToUpper = "Real Time Punch".ToUpper Then
                    Process = "REAL_TIME"
                End If
                Using ObjMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "FIELDTYPE", strDatabaseType)
                    objDataSet = ObjMaster.GetMasterByName(Process, 0, 0, strDatabaseType)
                End Using
                dgv_Fields.DataSource = objDataSet.Tables("Master_info")
                ' Columns are cleared and rebuilt after binding, so the grid shows only the two
                ' columns made here.
                dgv_Fields.AutoGenerateColumns = False
                dgv_Fields.Columns.Clear()
                dgv_Fields.CreateButton("Remove >>", 90, False)
                dgv_Fields.CreateTextBox("Field Name", "Field Name", 100)
                ' Index 1 is the "Field Name" column added just above, the same column the SMS
                ' branch names directly.
                dgv_Fields.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
