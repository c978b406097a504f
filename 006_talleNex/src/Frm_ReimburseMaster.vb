' Form for creating, editing or viewing one reimbursement master record: name, display name,
' maximum amount, applicable date, active flag and remarks. The constructor stores the call mode,
' tag type, record id, selected-record table and database type, and Load sets the form up from
' them. Save validates through CheckControl, asks for confirmation, then AddCommonMaster or
' UpdateCommonMaster builds a one-row "Master_info" dataset and passes it to BCLCommonMaster. In
' wizard mode the Save and Exit buttons are hidden, and border painting and header dragging are
' off.
Imports BCLWorkforce
Imports CustomTextBox
Public Class frm_ReimburseMaster
    ''' <summary>
    ''' Compared case-insensitively with NEW, MODIFY and VIEW. Any other value leaves blnNew and
    ''' blnEdit False, so Save returns after validation without writing anything.
    ''' </summary>
    Dim strCallType As String
    Dim strFormName As String, strLabelName As String, strTagType As String, strNewText As String
    ''' <summary>
    ''' Record id. In NEW mode LoadMaxID sets it, and it is read again just before the insert. In
    ''' MODIFY mode it comes from the constructor and names the row to update. The duplicate-name
    ''' check also receives it.
    ''' </summary>
    Dim intMaxMstId As Integer
    Dim blnNew As Boolean, blnEdit As Boolean
    ''' <summary>
    ''' The constructor replaces this with its argument, which defaults to Nothing. MODIFY and VIEW
    ''' therefore need a real table, or Fill_Data throws and shows the message.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim objDataSet As DataSet
    Dim strDatabaseType As String

    Private Sub frm_ReimMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = strFormName
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            lbl_Header.Text = strFormName
            Lbl_Name.Text = strLabelName

            ' With the parameterless constructor strCallType is Nothing, so ToUpper throws and the
            ' Catch shows the error.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                ModGeneral.Clear_Control(Me)
                ' This early id is used only by the duplicate check; AddCommonMaster fetches a
                ' fresh one for the actual row.
                intMaxMstId = LoadMaxID()
                txt_Name.Focus()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                Fill_Data()
                blnNew = False
                blnEdit = True
                txt_Name.Focus()
            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_Data()
                ' VIEW leaves blnNew and blnEdit False and disables every control, so nothing can
                ' be saved.
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
            End If

            ' Outside the wizard the form paints its own border and repaints it after every
            ' resize.
            If m_Variable.blnWizardOn = False Then
                AddHandler Paint, New PaintEventHandler(AddressOf BorderPaint)
                AddHandler Resize, New System.EventHandler(AddressOf Invalidate)
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fields are set before InitializeComponent because Load reads them later. strDbType defaults
    ''' to "SQL" and is forwarded to every BCLCommonMaster call.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmName As String, ByVal strLblName As String, ByVal TagType As String, Optional ByVal intMst_Id As Integer = 0, _
                   Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")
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


    ''' <summary>
    ''' If GetMaxMasterID throws, the message is shown and the function returns the default 0.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using objmster As New BCLCommonMaster(m_Variable.G_ConString, strTagType, strDatabaseType, 1)
            Try
                LoadMaxID = objmster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    Private Sub Fill_Data()
        Try
            ' Only the first row is read; an empty table leaves the controls as designed.
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_Name.Text = Dt_SelectedMaster.Rows(0).Item("name").ToString.Trim
                txt_printname.Text = Dt_SelectedMaster.Rows(0).Item("disp_name").ToString.Trim
                txt_amount.Text = Dt_SelectedMaster.Rows(0).Item("max_amount").ToString.Trim
                dpl_ApplDate.Text = Dt_SelectedMaster.Rows(0).Item("app_date").ToString.Trim
                ' The stored value is converted implicitly to Boolean; a DBNull here throws into
                ' the Catch below.
                chk_isactive.Checked = Dt_SelectedMaster.Rows(0).Item("is_active")
                ' IIf evaluates both branches, but DBNull.ToString gives an empty string, so the
                ' false branch does not throw.
                txt_Remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("remarks")) = True, "", Dt_SelectedMaster.Rows(0).Item("remarks").ToString.Trim)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the default False after showing the message on any failure, so btn_Save_Click keeps
    ''' the form open.
    ''' </summary>
    Function AddCommonMaster() As Boolean
        Try
            Using objmaster As New BCLCommonMaster(m_Variable.G_ConString, strTagType, strDatabaseType, 1)
                objDataSet = objmaster.GetNewMasterDS
                Dim objDr As DataRow = objDataSet.Tables("Master_info").NewRow
                ' The id is re-read right before the row is built, so the insert uses the latest
                ' value rather than the one fetched at Load.
                intMaxMstId = objmaster.GetMaxMasterID(strDatabaseType)
                objDr("id") = intMaxMstId
                objDr("name") = Trim(txt_Name.Text.Trim)
                objDr("disp_name") = Trim(txt_printname.Text.Trim)
                objDr("app_date") = dpl_ApplDate.Value.Date
                objDr("max_amount") = txt_amount.Text.Trim
                ' The CheckState enum is stored, not a Boolean, so an indeterminate box would give
                ' a third value.
                objDr("is_active") = chk_isactive.CheckState
                objDr("cdate") = Date.Now
                ' Modification fields start null on insert; UpdateCommonMaster fills them and
                ' leaves cdate and cuser unassigned in its row.
                objDr("mdate") = DBNull.Value
                objDr("cuser") = intGlobalUserID
                objDr("muser") = DBNull.Value
                objDr("remarks") = Trim(txt_Remarks.Text.Trim)
                objDataSet.Tables("Master_info").Rows.Add(objDr)
                ' A False result from AddMaster becomes an exception, so the user sees "Insert
                ' <tag> Failed" and the function returns False.
                If objmaster.AddMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert " & strTagType & " Failed")
                AddCommonMaster = True
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Builds a new detached-then-added row carrying only the id and edited fields; BCLCommonMaster
    ''' receives it exactly as built.
    ''' </summary>
    Function UpdateCommonMaster() As Boolean
        Try
            Using objmaster As New BCLCommonMaster(m_Variable.G_ConString, strTagType, strDatabaseType, 1)
                objDataSet = objmaster.GetNewMasterDS
                Dim objDr As DataRow = objDataSet.Tables("Master_info").NewRow
                objDr("id") = intMaxMstId
                objDr("name") = txt_Name.Text.Trim
                objDr("disp_name") = txt_printname.Text.Trim
                objDr("app_date") = dpl_ApplDate.Value.Date
                objDr("max_amount") = txt_amount.Text.Trim
                objDr("is_active") = chk_isactive.CheckState
                objDr("mdate") = Date.Now
                objDr("muser") = intGlobalUserID
                objDr("remarks") = txt_Remarks.Text.Trim
                objDataSet.Tables("Master_info").Rows.Add(objDr)
                If objmaster.UpdateMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Update " & strTagType & " Failed")
                UpdateCommonMaster = True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then Exit Sub
            If blnNew Then
                If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddCommonMaster() = True Then
                        MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
            ElseIf blnEdit Then
                ' In wizard mode the update runs without a confirmation or success message, and a
                ' failure keeps the form open.
                If m_Variable.blnWizardOn Then
                    If UpdateCommonMaster() = False Then Exit Sub
                    Me.Close()
                Else
                    If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        If UpdateCommonMaster() = True Then
                            If m_Variable.blnWizardOn = False Then
                                MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            Me.Close()
                        Else
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: name, amount, then name uniqueness. The first failure leaves through
    ''' Exit Function with the default False, so later checks are skipped.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not ModGeneral.IsInvalidField(txt_Name, ep, "Please Enter Name !", "Name is Required") Then Exit Function
        If Not ModGeneral.IsInvalidField(txt_amount, ep, "Please Enter Amount", "Amount is Required") Then Exit Function
        ' The field-level checks continue only while IsInvalidField returns True; this database
        ' lookup runs last.
        If IsAlreadyExistCommonMaster(txt_Name.Text.Trim, intMaxMstId.ToString) Then
            MessageBox.Show("Please Check Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_Name.Focus()
            Exit Function
        End If
        Return True
    End Function

    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using objcmm As New BCLCommonMaster(m_Variable.G_ConString, strTagType, strDatabaseType, 1)
            ' The compared text comes from txt_Name and the id from intMaxMstId. It differs from
            ' the display-name check only in the text and the 0 versus 1 argument.
            IsAlreadyExistCommonMaster = objcmm.IsAlreadyMasterName(txt_Name.Text.Trim, intMaxMstId.ToString, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

    Public Function IsAlreadyExistCommonDispName(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using objcmm As New BCLCommonMaster(m_Variable.G_ConString, strTagType, strDatabaseType, 1)
            ' Same lookup as the name check, applied to txt_printname with 1 as the third
            ' argument.
            IsAlreadyExistCommonDispName = objcmm.IsAlreadyMasterName(txt_printname.Text.Trim, intMaxMstId.ToString, 1, strDatabaseType, Date.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' Draws a one-pixel blue frame only when the sender is this form. Width-1 and Height-1 keep
    ''' the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim pn As Control
        pn = CType(sender, Control)
        If pn.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Hooked to Resize so the border drawn by BorderPaint is repainted at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and sending WM_NCLBUTTONDOWN with wParam 2, the HT_CAPTION value,
    ''' makes Windows treat the press as a title-bar drag. This lets the header panel move the form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

    ''' <summary>
    ''' Window message and hit-test codes used by the header drag above.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

End Class
