' Adds, edits or shows one record of a shared master list, where the tag type string picks which
' list, and reads and writes it through BCLCommonMaster. The constructor stores the mode,
' captions, tag type, record id, selected record and database type. Load then lays out the form
' for the tag type and either clears the fields and fetches the next id, or fills them from the
' selected record. Saving runs CheckControl, then AddCommonMaster or UpdateCommonMaster, each
' sending a one-row Master_info data set built from the text boxes. LEAVETYPE and LOANTYPE add a
' display name field, and LEAVETYPE also adds a leave tag choice.
Imports BCLWorkforce

Public Class frm_CommonMaster


    ''' <summary>
    ''' Mode chosen by the caller: "NEW", "MODIFY" or "VIEW", compared in upper case in Load.
    ''' </summary>
    Dim strCallType As String
    Dim strFormName As String
    Dim strLabelName As String
    ''' <summary>
    ''' Names the master list and is passed to every BCLCommonMaster; "LEAVETYPE" and "LOANTYPE"
    ''' switch on the extra fields.
    ''' </summary>
    Dim strTagType As String
    Dim strNewText As String

    ''' <summary>
    ''' Record id: the id passed in for modify, the fetched max id for new, and the value written as
    ''' "id" on save and sent to both duplicate checks.
    ''' </summary>
    Dim intMaxMstId As Integer
    ''' <summary>
    ''' Id of the chosen leave tag, set by Get_Master_LeavetagID just before a LEAVETYPE save; -1
    ''' when the combo text matches no row.
    ''' </summary>
    Dim intLeavetag As Integer
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    ''' <summary>
    ''' Caller's table for the record being modified or viewed; Fill_Data reads only its first row.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' Leave tag rows loaded by fill_Leavecombo, kept so Get_Master_LeavetagID can turn the combo
    ''' text back into an id.
    ''' </summary>
    Dim Dt_LeaveTag As New DataTable

    Dim objDataSet As DataSet
    Dim strDatabaseType As String
    Private Sub frm_CommonMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Text = strFormName

            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            lbl_Header.Text = strFormName
            Lbl_Name.Text = strLabelName

            ' Display name fields show only for the two typed lists; for other lists the remarks
            ' row moves up to the freed spot at y 80 and the form shrinks.
            If strTagType.ToUpper = "LEAVETYPE" Or strTagType.ToUpper = "LOANTYPE" Then
                lbl_DispName.Visible = True
                txt_DispName.Visible = True
                Label1.Visible = True
                If strTagType.ToUpper = "LEAVETYPE" Then
                    ddl_LeaveTag.Visible = True
                    lbl_leavetag.Visible = True
                    fill_Leavecombo()

                ElseIf strTagType.ToUpper = "LOANTYPE" Then
                    ' For LOANTYPE the leave tag row stays hidden, so remarks moves up to y 108 to
                    ' fill the gap.
                    txt_Remarks.Location = New Point(125, 108)
                    Lbl_Remarks.Location = New Point(25, 111)

                End If
            Else
                lbl_DispName.Visible = False
                Label1.Visible = False
                txt_DispName.Visible = False
                txt_Remarks.Location = New Point(125, 80)
                Lbl_Remarks.Location = New Point(25, 83)
                Me.Size = New Size(440, 186)
            End If

            ' Layout must run first, because fill_Leavecombo has to load the combo before
            ' Fill_Data sets its text in modify or view mode.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Clear_Control(Me)
                ' Fetches an id for display and checks only; AddCommonMaster fetches it again at
                ' save time and writes that one.
                intMaxMstId = LoadMaxID()
                txt_Name.Text = strNewText
                txt_Name.Focus()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                Fill_Data()
                blnNew = False
                blnEdit = True
                txt_Name.Focus()
            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_Data()
                Enable_False(Me)
                txt_Remarks.Enabled = False
                btn_Save.Enabled = False
                ddl_LeaveTag.Enabled = False
            End If


            ' In wizard mode the host supplies its own buttons, and no border paint or drag is
            ' wired up.
            If m_Variable.blnWizardOn Then
                btn_Save.Visible = False
                btn_Exit.Visible = False
            Else
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            End If
            Me.ddl_LeaveTag.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDownList
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub fill_Leavecombo()
        Try
            ' Loads the LEAVETYPETAG master list, using 0 as the GetMaster argument, and keeps its
            ' Master_info table for the id lookup later.
            Using objleave As New BCLCommonMaster(G_ConString, "LEAVETYPETAG", strDatabaseType, 1)
                Dt_LeaveTag = objleave.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ddl_LeaveTag.Items.Clear()
            Me.ddl_LeaveTag.LoadingType = CustomComboBox.CaricamentoCombo.DataSource
            With ddl_LeaveTag
                ' Columns the combo reads from the table; leave_type is the text that
                ' Get_Master_LeavetagID later searches by.
                .SourceDataString = New String() {"leave_type", "disp_name", "pay_status", "id"}
                .SourceDataTable = Dt_LeaveTag
                If .Items.Count > 0 Then
                    Me.ddl_LeaveTag.SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Finds the chosen leave tag's id by matching the combo text against leave_type in
    ''' Dt_LeaveTag.
    ''' </summary>
    Private Sub Get_Master_LeavetagID()
        Try
            ' Single quotes are doubled for the Select filter, so "Sick's" becomes
            ' leave_type='Sick''s' and stays one string literal.
            Dim DrDept As DataRow() = Dt_LeaveTag.Select("leave_type='" & ddl_LeaveTag.Text.Trim.Replace("'", "''") & "'")
            If DrDept.Length > 0 Then
                intLeavetag = DrDept(0)("id")
            Else
                intLeavetag = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_Name.Text = Dt_SelectedMaster.Rows(0).Item("name").ToString.Trim()
                ' A DBNull remarks value becomes an empty string; the same is done for disp_name
                ' below.
                txt_Remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("remarks")), "", Dt_SelectedMaster.Rows(0).Item("remarks").ToString.Trim())
                If strTagType.ToUpper = "LEAVETYPE" Or strTagType.ToUpper = "LOANTYPE" Then
                    txt_DispName.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("disp_name")), "", Dt_SelectedMaster.Rows(0).Item("disp_name").ToString.Trim())
                End If
                If strTagType.ToUpper = "LEAVETYPE" Then
                    ' Selects the leave tag by setting its text, which relies on the combo having
                    ' been filled in Load.
                    ddl_LeaveTag.Text = Dt_SelectedMaster.Rows(0).Item("leave_type").ToString.Trim
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On an exception it shows the message and falls out of the function, so the caller gets 0.
    ''' </summary>
    Function LoadMaxID() As Integer
        Using ObjCommon As New BCLCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
            Try
                Return ObjCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores everything Load needs before InitializeComponent; strDbType defaults to "SQL" and the
    ''' id to 0.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmName As String, ByVal strLblName As String, ByVal TagType As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        intMaxMstId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmName
        strLabelName = strLblName
        strTagType = TagType
        strNewText = strAddText
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' Close ends the form. Both Exit and a successful save end
        ' this way.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes; each Exit Function path returns False, so Save
    ''' stops there.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        ' The checks go on only when IsInvalidField returns True for the name.
        If IsInvalidField(txt_Name, ep, "Please Enter Name !", "Name is Required") Then
            If strTagType.ToUpper = "LEAVETYPE" Or strTagType.ToUpper = "LOANTYPE" Then


                If IsInvalidField(txt_DispName, ep, "Please Enter Display Name", "Display Name is Required") Then
                    ' Display name uniqueness is checked before name uniqueness, so only the first
                    ' clash found is reported.
                    If IsAlreadyExistCommonDispName(txt_DispName.Text.Trim, intMaxMstId.ToString) Then
                        MessageBox.Show("Please Check Display Name !", "Display Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txt_DispName.Focus()
                        Exit Function
                    End If
                Else
                    Exit Function
                End If
            End If
            If IsAlreadyExistCommonMaster(txt_Name.Text.Trim, intMaxMstId.ToString) Then
                MessageBox.Show("Please Check Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Name.Focus()
                Exit Function
            Else
                If strTagType.ToUpper = "LEAVETYPE" Then
                    ' An empty leave tag text would make Get_Master_LeavetagID store -1, so it is
                    ' refused here.
                    If ddl_LeaveTag.Text = "" Then
                        MessageBox.Show("Please Select Leave Tag !", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txt_Name.Focus()
                        Exit Function
                    End If
                End If

            End If
        Else
            Exit Function
        End If
        Return True
    End Function
    ''' <summary>
    ''' Both parameters are ignored; the check reads txt_Name and intMaxMstId directly and passes 0
    ''' as the third argument, where the display name check passes 1.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using ObjComm As New BCLCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
            Return ObjComm.IsAlreadyMasterName(CStr(txt_Name.Text.Trim), CInt(intMaxMstId.ToString), 0, strDatabaseType, Date.MinValue)
        End Using
    End Function
    Public Function IsAlreadyExistCommonDispName(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using ObjComm As New BCLCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
            Return ObjComm.IsAlreadyMasterName(CStr(txt_DispName.Text.Trim), CInt(intMaxMstId.ToString), 1, strDatabaseType, Date.MinValue)
        End Using
    End Function
    ''' <summary>
    ''' Returns True after AddMaster succeeds; a failed insert is raised as an exception, shown, and
    ''' the function returns False.
    ''' </summary>
    Public Function AddCommonMaster() As Boolean
        Try
            If strTagType.ToUpper = "LEAVETYPE" Then
                Get_Master_LeavetagID()
            End If
            Using ObjComm As New BCLCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
                Dim drMaster As DataRow
                objDataSet = ObjComm.GetNewMasterDS

                drMaster = objDataSet.Tables("Master_info").NewRow
                ' The id is fetched again just before the insert, replacing the one from Load, and
                ' it stays in intMaxMstId after the save.
                intMaxMstId = ObjComm.GetMaxMasterID(strDatabaseType)
                drMaster.Item("id") = intMaxMstId
                drMaster.Item("name") = Trim(txt_Name.Text.Trim)
                drMaster.Item("tag_type") = strTagType
                drMaster.Item("remarks") = Trim(txt_Remarks.Text.Trim)
                If strTagType = "LEAVETYPE" Or strTagType = "LOANTYPE" Then
                    drMaster.Item("disp_name") = Trim(txt_DispName.Text.Trim)
                Else
                    drMaster.Item("disp_name") = ""
                End If
                If strTagType.ToUpper = "LEAVETYPE" Then
                    ' Non-leave lists store 0 here, while an unmatched leave tag stores -1.
                    drMaster.Item("leave_tag_id") = intLeavetag
                Else
                    drMaster.Item("leave_tag_id") = 0
                End If
                objDataSet.Tables("Master_info").Rows.Add(drMaster)
                If ObjComm.AddMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert " & strTagType & " Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds the same one-row data set as AddCommonMaster, but it keeps the existing intMaxMstId
    ''' and calls UpdateMaster.
    ''' </summary>
    Public Function UpdateCommonMaster() As Boolean

        Try


            If strTagType.ToUpper = "LEAVETYPE" Then
                Get_Master_LeavetagID()
            End If

            Using ObjComm As New BCLCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
                Dim drMaster As DataRow
                objDataSet = ObjComm.GetNewMasterDS

                drMaster = objDataSet.Tables("Master_info").NewRow
                drMaster.Item("id") = intMaxMstId
                drMaster.Item("name") = Trim(txt_Name.Text.Trim)
                drMaster.Item("tag_type") = strTagType
                drMaster.Item("remarks") = Trim(txt_Remarks.Text.Trim)
                If strTagType = "LEAVETYPE" Or strTagType = "LOANTYPE" Then
                    drMaster.Item("disp_name") = Trim(txt_DispName.Text.Trim)
                Else
                    drMaster.Item("disp_name") = ""
                End If
                If strTagType.ToUpper = "LEAVETYPE" Then
                    drMaster.Item("leave_tag_id") = intLeavetag
                Else
                    drMaster.Item("leave_tag_id") = 0
                End If
                objDataSet.Tables("Master_info").Rows.Add(drMaster)
                If ObjComm.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update " & strTagType & " Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            'add new
            If CheckControl() = False Then Exit Sub
            ' The mode flags are set only for new and modify, so in view mode nothing is saved
            ' even if Save is reached.
            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If AddCommonMaster() Then
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
                'Edit old
            ElseIf blnEdit Then
                ' In wizard mode the update runs with no confirmation or result message.
                If m_Variable.blnWizardOn = False Then
                    If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        If UpdateCommonMaster() Then
                            If m_Variable.blnWizardOn = False Then
                                MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            Me.Close()
                        End If
                    End If
                Else
                    If UpdateCommonMaster() Then
                        Me.Close()
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame inset by one pixel, so the right and bottom edges fall inside
    ''' the form.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim ctrl As Control = sender
        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Hooked to Resize, so the whole form repaints and the border is redrawn at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown

        'dragging the form by control area
        If m_Variable.blnWizardOn Then
            Exit Sub
        Else
            ' These hold the same values as the class constants WM_NCLBUTTONDOWN and HT_CAPTION.
            Dim Msg As Integer = 161, HT_CAPTION As Integer = 2&
            ' Releasing the mouse capture and sending a caption-area button press makes Windows
            ' drag the borderless form as if by its title bar.
            ReleaseCapture()
            SendMessage(Me.Handle, Msg, HT_CAPTION, 0)
        End If
    End Sub

    'SET MOVEMENT OF FORM REQUIRED FOR DRAG METHOD
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' The ANSI SendMessage entry point; only the drag handler calls it.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
End Class
