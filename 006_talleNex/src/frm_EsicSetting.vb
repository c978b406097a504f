' Provides a borderless dialog to add, edit or view one ESIC setting: a name, an application date,
' a wage limit, employee and employer contribution percentages with a round-off mode for each, an
' active flag and remarks. The constructor stores the call type, the record id and the selected
' row, and the Load handler uses these to pick the new, modify or view path. Save runs
' CheckControl first, which checks required fields, the percentage format, duplicate names and
' dates, and a changed application month. Only then does it insert or update through
' BCLCommonMaster. A KeyPress filter and a regular expression together keep the percentages within
' two digits on each side of the point.
Imports System.Text.RegularExpressions
Imports BCLWorkforce
Public Class frm_EsicSetting
    Dim strCallType As String
    Dim strFormHeader As String
    Dim strNewText, strShowMessage As String
    Dim intMaxCompId As Integer
    Dim intUserID, intApplied As Integer
    ''' <summary>
    ''' Record key. For MODIFY and VIEW it comes from the constructor. For NEW, AddESICConfig
    ''' replaces it with a freshly fetched max id. Updates and both duplicate checks read it.
    ''' </summary>
    Dim intESICId As Integer
    Dim i As Integer
    ''' <summary>
    ''' Holds the selected record for MODIFY and VIEW. Only row 0 is read, by Fill_Data and by the
    ''' application-month check in CheckControl.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim strDatabaseType As String

    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Draws a one-pixel blue frame at the form's inner edge. It draws only when the sender is the
    ''' form itself, so a child control routed to this handler gets no frame.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim aControl As Control = CType(sender, Control)
        If aControl.Name = Me.Name Then
            Dim g As Graphics = e.Graphics
            Dim myPen As Pen = Pens.Blue 'border color
            Dim r As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            g.DrawRectangle(myPen, r)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Hooked to Resize in the Load handler, so the frame is redrawn at the new size instead of
    ''' leaving stale edges.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Releasing the mouse capture and then sending a caption hit to the form lets Windows drag the
    ''' borderless form by its header panel, as if that panel were a title bar.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' blnNew and blnEdit pick the Save path. When both are False, as in VIEW, Save does nothing.
    ''' </summary>
    Dim blnLoad, blnNew, blnEdit, blnVisible As Boolean
    Dim objDataset As DataSet
    Private Sub frm_EsicSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            lbl_Header.Text = strFormHeader
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            ' In NEW, the id preloaded here is only provisional, because AddESICConfig fetches the
            ' max id again at insert time.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True : blnEdit = False
                intESICId = LoadMaxAllowId()
                fill_combo()
                txt_esicname.Focus()
                checkBox_state()
            End If
            ' fill_combo must run before Fill_Data, because it clears the round-off combos and
            ' resets them to "Normal". Run in the other order, it would wipe the stored round-off
            ' values.
            If strCallType.ToUpper = "MODIFY" Then
                fill_combo()
                blnNew = False : blnEdit = True
                Fill_Data()
            ElseIf strCallType.ToUpper = "VIEW" Then
                ' Save stays off because blnNew and blnEdit are both False.
                fill_combo()
                Fill_Data()
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
                chk_isactive.Enabled = False
            End If
            ' In wizard mode the Save and Exit buttons are hidden and no border is painted, so the
            ' surrounding wizard drives saving and closing.
            If blnWizardOn = False Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' CallType is compared case-insensitively with NEW, MODIFY and VIEW. MODIFY and VIEW expect
    ''' Dt_Selected_Record to hold the record in its first row, and intMst_Id to be that record's
    ''' key.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, _
                   Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", _
                   Optional ByVal strDbType As String = "SQL")

        strCallType = CallType : strNewText = strAddText
        intESICId = intMst_Id : Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName : strDatabaseType = strDbType
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Only a new record defaults to active. Modify and view take the flag from the stored row
    ''' instead.
    ''' </summary>
    Sub checkBox_state()
        If blnNew = True Then
            chk_isactive.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Each text field falls back to "" when its column is DBNull. The round-off combos are set by
    ''' text, so a stored value of "Lower" selects that item. Errors are shown in a message box
    ''' instead of propagating.
    ''' </summary>
    Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_esicname.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("esic_name")) = True, "", Dt_SelectedMaster.Rows(0)("esic_name").ToString.Trim)
                dpl_ApplDate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("app_date")) = True, "", Dt_SelectedMaster.Rows(0)("app_date").ToString.Trim)
                txt_esicwages.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("esic_wageslimit")) = True, "", Dt_SelectedMaster.Rows(0)("esic_wageslimit").ToString.Trim)
                txt_empcontr.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("employee_contr")) = True, "", Dt_SelectedMaster.Rows(0)("employee_contr").ToString.Trim)
                ddl_roffemp.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("roundoff_ee")) = True, "", Dt_SelectedMaster.Rows(0)("roundoff_ee").ToString.Trim)
                txt_emplrcontr.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("employer_contr")) = True, "", Dt_SelectedMaster.Rows(0)("employer_contr").ToString.Trim)
                ddl_roffempr.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("roundoff_er")) = True, "", Dt_SelectedMaster.Rows(0)("roundoff_er").ToString.Trim)
                chk_isactive.Checked = CType(Dt_SelectedMaster.Rows(0)("is_active"), Boolean)
                txt_remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")) = True, "", Dt_SelectedMaster.Rows(0)("remarks").ToString.Trim)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Both round-off combos get the same three modes and start on index 0, "Normal". The index is
    ''' set to -1 before Clear so that no stale selection survives the reload.
    ''' </summary>
    Sub fill_combo()
        Dim objArr As New List(Of MTGCComboBoxItem)
        objArr.Add(New MTGCComboBoxItem("Normal", "", "", ""))
        objArr.Add(New MTGCComboBoxItem("Lower", "", "", ""))
        objArr.Add(New MTGCComboBoxItem("Upper", "", "", ""))
        ddl_roffemp.SelectedIndex = -1
        ddl_roffemp.Items.Clear()
        ddl_roffemp.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        ddl_roffemp.Items.AddRange(objArr.ToArray())
        ddl_roffemp.SelectedIndex = 0

        ddl_roffempr.SelectedIndex = -1
        ddl_roffempr.Items.Clear()
        ddl_roffempr.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        ddl_roffempr.Items.AddRange(objArr.ToArray())
        ddl_roffempr.SelectedIndex = 0
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CheckControl gates both paths. In edit mode inside the wizard, the confirm prompt and the
    ''' success message are skipped, but the form still closes after a successful update.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        If CheckControl() = False Then Exit Sub
        If blnNew Then
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' When AddESICConfig fails it has already shown its own error and returns False,
                ' so the form stays open with its input intact.
                If AddESICConfig() Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
        ElseIf blnEdit Then
            If blnWizardOn = True Then
            Else
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
            End If

            If UpdateESICconfig() Then
                If blnWizardOn = False Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Me.Close()
            Else
                MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes an empty dataset from BCLCommonMaster, fills one new "Master_info" row from the
    ''' controls and submits it. Blank numeric fields are stored as 0. is_active receives the
    ''' CheckState value, which is 1 when checked and 0 when unchecked. A False result from
    ''' AddMaster, or any exception such as an unparsable date, ends in a message box, and the
    ''' function returns its default False.
    ''' </summary>
    Public Function AddESICConfig() As Boolean
        Try
            Using AddESIC As New BCLCommonMaster(G_ConString, "ESIC", strDatabaseType, 1)
                objDataset = AddESIC.GetNewMasterDS
                Dim dr As DataRow = objDataset.Tables("Master_info").NewRow
                ' The id is taken at insert time rather than from the value preloaded by the Load
                ' handler.
                intESICId = AddESIC.GetMaxMasterID(strDatabaseType)
                dr("esic_id") = intESICId
                dr("esic_name") = Trim(txt_esicname.Text.Trim)
                dr("app_date") = Convert.ToDateTime(dpl_ApplDate.Text.Trim)
                dr("esic_wageslimit") = IIf(String.IsNullOrEmpty(txt_esicwages.Text) = True, 0, txt_esicwages.Text)
                dr("employee_contr") = IIf(String.IsNullOrEmpty(txt_empcontr.Text) = True, 0, txt_empcontr.Text.Trim)
                dr("roundoff_ee") = Trim(ddl_roffemp.Text.Trim)
                dr("employer_contr") = IIf(String.IsNullOrEmpty(txt_emplrcontr.Text) = True, 0, txt_emplrcontr.Text.Trim)
                dr("roundoff_er") = ddl_roffempr.Text.Trim
                dr("is_active") = chk_isactive.CheckState
                dr("cdate") = DateTime.Now
                dr("mdate") = DBNull.Value
                dr("cuser") = intGlobalUserID
                dr("muser") = DBNull.Value
                dr("remarks") = txt_remarks.Text.Trim
                objDataset.Tables("Master_info").Rows.Add(dr)
                If AddESIC.AddMaster(objDataset, Me.strDatabaseType) = False Then
                    Throw New Exception("Insert ESIC Setting Failed")
                End If
                AddESICConfig = True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds the row the same way as AddESICConfig but keys it with the id given to the
    ''' constructor. It stamps mdate and muser with the current time and user, and leaves cdate and
    ''' cuser unset in the row. Any failure returns False, and btn_Save_Click then also shows its
    ''' own update error.
    ''' </summary>
    Public Function UpdateESICconfig() As Boolean
        Try
            Using updatecon As New BCLCommonMaster(G_ConString, "ESIC", strDatabaseType, 1)
                objDataset = updatecon.GetNewMasterDS
                Dim dr As DataRow = objDataset.Tables("Master_info").NewRow
                dr("esic_id") = intESICId
                dr("esic_name") = Trim(txt_esicname.Text.Trim)
                dr("esic_name") = Trim(txt_esicname.Text.Trim)
                dr("app_date") = Convert.ToDateTime(dpl_ApplDate.Text.Trim)
                dr("esic_wageslimit") = IIf(String.IsNullOrEmpty(txt_esicwages.Text) = True, 0, txt_esicwages.Text)
                dr("employee_contr") = IIf(String.IsNullOrEmpty(txt_empcontr.Text) = True, 0, txt_empcontr.Text.Trim)
                dr("roundoff_ee") = Trim(ddl_roffemp.Text.Trim)
                dr("employer_contr") = IIf(String.IsNullOrEmpty(txt_emplrcontr.Text) = True, 0, txt_emplrcontr.Text.Trim)
                dr("roundoff_er") = Trim(ddl_roffempr.Text.Trim)
                dr("is_active") = chk_isactive.CheckState
                dr("mdate") = DateTime.Now
                dr("muser") = intGlobalUserID
                dr("remarks") = txt_remarks.Text.Trim
                objDataset.Tables("Master_info").Rows.Add(dr)
                If updatecon.UpdateMaster(objDataset, Me.strDatabaseType) = False Then
                    Throw New Exception("Update ESIC Setting Failed")
                End If
                UpdateESICconfig = True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' If the lookup throws, the message is shown and the function returns its default of 0.
    ''' </summary>
    Public Function LoadMaxAllowId() As Integer
        Using times As New BCLCommonMaster(G_ConString, "ESIC", strDatabaseType, 1)
            Try
                LoadMaxAllowId = times.GetMaxMasterID(Me.strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Checks run in order and stop at the first failure, and every early exit returns False. Blank
    ''' name or round-off fields come first, then the percentage format, then a duplicate name, then
    ''' a duplicate date. In MODIFY, moving the date within the same month skips the
    ''' Validate_AppDate check. For example, a stored 15 March moved to 2 March skips it, while a
    ''' move to 1 April runs it, and any non-empty message it returns blocks the save.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsInvalidField(txt_esicname, ep, "Please Enter ESIC Name !", "ESIC Name Can't be Blank") Then Exit Function
        If Not IsInvalidField(ddl_roffemp, ep, "Please select round off type !", "Can't be Blank") Then Exit Function
        If Not IsInvalidField(ddl_roffempr, ep, "Please select round off type !", "Can't be Blank") Then Exit Function
        If Not ShowMatch(txt_empcontr.Text, regExp) Then Exit Function
        If Not ShowMatch(txt_emplrcontr.Text, regExp) Then Exit Function
        If IsAlreadyExistEmpCode(txt_esicname.Text.Trim, intESICId.ToString) = True Then
            MessageBox.Show("Please Check ESIC Name....", "Duplicate ESIC Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_esicname.Focus()
            Exit Function
        End If
        If IsAlreadyExistAppldate(dpl_ApplDate.Value, intESICId) = True Then
            MessageBox.Show("Please Check Date....", "Duplicate Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dpl_ApplDate.Focus()
            Exit Function
        End If

        If strCallType.ToUpper = "MODIFY" Then
            Dim strPrevMonth As Date = Dt_SelectedMaster.Rows(0)("app_date")
            If ((strPrevMonth.Month <> dpl_ApplDate.Value.Month) Or (strPrevMonth.Year <> dpl_ApplDate.Value.Year)) Then
                strShowMessage = Validate_AppDate(1002, 0, "ESIC", "D", strDatabaseType)
                If strShowMessage.Length > 0 Then MessageBox.Show(strShowMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) : Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Both duplicate checks read the name from txt_esicname, the id from intESICId and the date
    ''' from the date picker. The only difference between them is the third argument to
    ''' IsAlreadyMasterName: 0 here and 1 in the date check.
    ''' </summary>
    Public Function IsAlreadyExistEmpCode(ByVal esicNm As String, ByVal strESICcode As String) As Boolean
        Using objCheck As New BCLCommonMaster(G_ConString, "ESIC", strDatabaseType, 1)
            Return objCheck.IsAlreadyMasterName(txt_esicname.Text.Trim, intESICId, 0, Me.strDatabaseType, dpl_ApplDate.Value)
        End Using
    End Function
    Public Function IsAlreadyExistAppldate(ByVal EsicDt As DateTime, ByVal strESICcode As String) As Boolean
        Using objCheck As New BCLCommonMaster(G_ConString, "ESIC", strDatabaseType, 1)
            Return objCheck.IsAlreadyMasterName(txt_esicname.Text.Trim, intESICId, 1, Me.strDatabaseType, dpl_ApplDate.Value)
        End Using
    End Function
    ''' <summary>
    ''' Accepts up to two integer digits, optionally followed by a point and one or two decimals.
    ''' "99.99", "9" and ".09" pass, while "100" and "1.234" fail. An empty string also passes, and
    ''' the save then stores it as 0.
    ''' </summary>
    Dim regExp As String = "^((\d{1,2})?([.][\d]{1,2})?){1}$"

    ''' <summary>
    ''' Shows the range message and returns False when the text does not match. Either way the
    ''' caller decides whether to stop.
    ''' </summary>
    Public Function ShowMatch(ByVal text As String, ByVal expr As String) As Boolean
        Dim mc As Match = Regex.Match(text, expr)
        If mc.Success Then
            Return True
        Else
            MessageBox.Show("Between  00.00% and 99.99%  e.g.  99.99 | 9 | .09", "Payroll Validation", MessageBoxButtons.OK, MessageBoxIcon.Error) : txt_empcontr.Focus()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Filters keystrokes for both contribution boxes. A digit is allowed only if the existing text
    ''' plus that digit is still numeric. A point is allowed if it replaces a selected point or
    ''' still leaves a number. Any other printable key is blocked, while control keys such as
    ''' Backspace pass through.
    ''' </summary>
    Private Sub txt_enterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_emplrcontr.KeyPress, txt_empcontr.KeyPress
        e.Handled = False
        Dim stxt As Char
        stxt = e.KeyChar
        Dim intNegSignPos, relen As Integer : Dim tbiCurblnk As TextBox = sender : intNegSignPos = 0 : relen = 0
        If IsNumeric(e.KeyChar) = True And e.KeyChar <> "-" Then
            e.Handled = Not IsNumeric(tbiCurblnk.Text & e.KeyChar)
        ElseIf e.KeyChar = "." Then
            If tbiCurblnk.SelectedText = "." Or IsNumeric(tbiCurblnk.Text & e.KeyChar) Then
            Else
                e.Handled = True : Exit Sub
            End If
        ElseIf Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
        intNegSignPos = tbiCurblnk.Text.IndexOf(".")
        ' Once the point sits after the first character and already has two decimals after it,
        ' further printable keys are blocked. For example, "12.34" gives IndexOf 2 and ".34" of
        ' length 3, so the key is refused.
        If intNegSignPos > 0 AndAlso tbiCurblnk.Text.Substring(intNegSignPos).Length > 2 And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If

        ' With two characters typed, the text "5." accepts only digits or control keys. Otherwise,
        ' as in "12", a third digit is refused, which caps the integer part at two digits.
        If tbiCurblnk.Text.Length = 2 Then
            If intNegSignPos = 1 Then
                e.Handled = Not IsNumeric(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)
            ElseIf IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        ElseIf tbiCurblnk.Text.Length >= 3 AndAlso IsNumeric(e.KeyChar) AndAlso tbiCurblnk.SelectionLength > 0 Then
            e.Handled = False
        End If

    End Sub
End Class
