' Creates, edits or shows one bonus setting record. The constructor stores the mode text, header,
' record id, selected DataTable and database type. Load uses the mode to pick a path: NEW fetches
' the next id and sets defaults, MODIFY fills the controls from row 0 of the DataTable, and VIEW
' fills them and locks them. Save runs CheckControl and then AddBONConfig or UpdateBONconfig, each
' of which builds one row in the "Master_info" table of a BCLCommonMaster dataset and hands it
' back. When blnWizardOn is set, the buttons, the border painting and the confirmation prompts are
' all dropped.
Imports System.Runtime.InteropServices
Imports BCLWorkforce
Imports System.Text.RegularExpressions
Public Class frm_bonusSetting

    ''' <summary>
    ''' Holds "NEW", "MODIFY" or "VIEW". Load and CheckControl compare it after ToUpper, so any
    ''' letter case works.
    ''' </summary>
    Private strCallType As String
    Private strFormHeader As String
    Private strNewText As String
    Private strShowMessage As String
    Private intMaxCompId As Integer
    Private intUserID As Integer
    Private intApplied As Integer
    ''' <summary>
    ''' Record id. For NEW, Load fills it from LoadMaxAllowId and AddBONConfig fetches it again just
    ''' before insert. For MODIFY it comes from the constructor and is written as bon_id. Both modes
    ''' pass it to the duplicate-name check.
    ''' </summary>
    Private intBONId As Integer
    Private i As Integer
    ''' <summary>
    ''' Replaced by the constructor argument, so it can be Nothing. Only the MODIFY and VIEW paths
    ''' read it, and they read just row 0.
    ''' </summary>
    Private Dt_SelectedMaster As DataTable = New DataTable
    ''' <summary>
    ''' Passed to every BCLCommonMaster call. The constructor defaults it to "SQL".
    ''' </summary>
    Private strDatabaseType As String
    Private blnLoad As Boolean

    ''' <summary>
    ''' Load sets blnNew and blnEdit, and they pick the save path. In VIEW both stay False, so
    ''' btn_Save_Click would do nothing.
    ''' </summary>
    Private blnNew As Boolean
    Private blnEdit As Boolean
    Private blnVisible As Boolean
    Private objDataset As DataSet


    ''' <summary>
    ''' Accepts at most two integer digits, optionally followed by a dot and one or two decimals.
    ''' For example "99.99", "9" and ".09" match and "100" does not. The empty string also matches
    ''' because both groups are optional.
    ''' </summary>
    Private regExp As String = "^((\d{1,2})?([.][\d]{1,2})?){1}$"

    ''' <summary>
    ''' Sending a non-client left-button-down with the caption hit-test code makes Windows treat a
    ''' press as a click on the title bar, so the borderless form can be dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = 161
    Public Const HT_CAPTION As Integer = 2

    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function


    ''' <summary>
    ''' Initialises only the designer components. None of the mode fields are set here.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Fields are stored before InitializeComponent, so they are ready by the time Load reads them.
    ''' intMst_Id is the id used when updating, and Dt_Selected_Record supplies the values shown for
    ''' MODIFY and VIEW.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")

        strCallType = CallType
        strNewText = strAddText
        intBONId = intMst_Id

        Dt_SelectedMaster = Dt_Selected_Record

        strFormHeader = frmHeaderName
        strDatabaseType = strDbType
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Draws a one-pixel blue frame, but only when the sender is this form. Width-1 and Height-1
    ''' keep the right and bottom lines inside the drawable area. Load attaches it only outside
    ''' wizard mode.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = CType(sender, Control)
        If ctl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub


    ''' <summary>
    ''' Attached to Resize so the whole form repaints. Without it the border would stay at its old
    ''' size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub


    ''' <summary>
    ''' Wired to pnl_Header, despite its name. Releasing capture first lets the caption message
    ''' start a normal window drag. Skipped entirely in wizard mode.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown

        If blnWizardOn = True Then Exit Sub

        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)

    End Sub


    Private Sub frm_bonusSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call Apply_theme(Me)

            Me.lbl_Header.Text = strFormHeader

            ' The applicable date is picked and shown as month and year only.
            dpl_ApplDate.Format = DateTimePickerFormat.Custom
            dpl_ApplDate.CustomFormat = "MMM/yyyy"

            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False

                ' This id is only provisional. AddBONConfig reads it again at save time.
                intBONId = Me.LoadMaxAllowId()
                Call fill_combo()
                txt_min.Focus()
                Call checkBox_state()
                ' The bonus period ends one year minus one month after it starts. For example, a
                ' start in month 4 of year Y gives an end in month 3 of year Y+1.
                dtp_BonusTo.Text = dtp_BonusFrom.Value.Date.AddYears(1).AddMonths(-1)
            End If

            ' fill_combo runs before Fill_Data so ddl_boncalc already holds the items when the
            ' stored mode text is assigned.
            If strCallType.ToUpper = "MODIFY" Then
                Call fill_combo()
                blnNew = False
                blnEdit = True
                Call Fill_Data()
            Else

                If strCallType.ToUpper = "VIEW" Then
                    Call fill_combo()
                    Call Fill_Data()
                    ' Save and the three check boxes are disabled here directly.
                    Enable_False(Me)
                    btn_Save.Enabled = False
                    chk_arrear.Enabled = False
                    chk_crsarrear.Enabled = False
                    chk_isactive.Enabled = False
                End If
            End If
            ' In wizard mode, hosting code takes over saving, so the own buttons are hidden and no
            ' border is drawn.
            If m_Variable.blnWizardOn = False Then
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


    ''' <summary>
    ''' Returns whatever GetMaxMasterID reports. If it throws, the message is shown and the function
    ''' returns 0, the default value of its return variable.
    ''' </summary>
    Public Function LoadMaxAllowId() As Integer
        Using BCLCommonMaster As New BCLCommonMaster(m_Variable.G_ConString, "BONUS", strDatabaseType, 1)
            Try
                LoadMaxAllowId = BCLCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function


    ''' <summary>
    ''' New records start as active.
    ''' </summary>
    Sub checkBox_state()
        If blnNew = True Then
            chk_isactive.Checked = True
        End If

    End Sub


    ''' <summary>
    ''' The calculation modes are fixed to three texts, with "Fixed" preselected as index 0. Other
    ''' handlers compare SelectedValue with "Percent", so these texts must stay in step with them.
    ''' </summary>
    Sub fill_combo()

        Dim itms(2) As MTGCComboBoxItem
        itms(0) = New MTGCComboBoxItem("Fixed", "", "", "")
        itms(1) = New MTGCComboBoxItem("Paid Days", "", "", "")
        itms(2) = New MTGCComboBoxItem("Percent", "", "", "")
        ddl_boncalc.Items.Clear()
        ddl_boncalc.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        ddl_boncalc.Items.AddRange(itms)
        ddl_boncalc.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Reads only the first row, and each DBNull becomes an empty string. Errors are shown and the
    ''' form stays open with whatever fields were already filled.
    ''' </summary>
    Sub Fill_Data()

        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then

                txt_bonname.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("bon_name")), "", Dt_SelectedMaster.Rows(0).Item("bon_name").ToString.Trim)

                txt_min.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("min_workdays")), "", Dt_SelectedMaster.Rows(0).Item("min_workdays").ToString.Trim)
                ' The mode is set before the value fields, so any clearing done by
                ' ddl_boncalc_SelectedIndexChanged happens before the stored values are written.
                ddl_boncalc.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("bon_calcmode")), "", Dt_SelectedMaster.Rows(0).Item("bon_calcmode").ToString.Trim)

                txt_enterval.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("if_perc")), "", Dt_SelectedMaster.Rows(0).Item("if_perc").ToString.Trim)
                txt_wages.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("wages_bon")), "", Dt_SelectedMaster.Rows(0).Item("wages_bon").ToString.Trim)
                txt_bonamnt.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("max_bon_amnt")), "", Dt_SelectedMaster.Rows(0).Item("max_bon_amnt").ToString.Trim)

                ' The boolean columns rely on VB converting their text form, such as "True", to
                ' Boolean.
                chk_arrear.Checked = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("bon_arrrear")), "", Dt_SelectedMaster.Rows(0).Item("bon_arrrear").ToString.Trim)
                chk_crsarrear.Checked = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("cross_arrear")), "", Dt_SelectedMaster.Rows(0).Item("cross_arrear").ToString.Trim)

                dpl_ApplDate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("app_date")), "", Dt_SelectedMaster.Rows(0).Item("app_date").ToString.Trim)
                chk_isactive.Checked = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("is_active")), "", Dt_SelectedMaster.Rows(0).Item("is_active").ToString.Trim)
                txt_remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("remarks")), "", Dt_SelectedMaster.Rows(0).Item("remarks").ToString.Trim)
                dtp_PayMonth.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pay_month")), "", Dt_SelectedMaster.Rows(0).Item("pay_month").ToString.Trim)

                ' Setting the start month raises dtp_BonusFrom_ValueChanged, which recomputes
                ' dtp_BonusTo. The end month is therefore never read from the row.
                dtp_BonusFrom.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("start_month")), "", Dt_SelectedMaster.Rows(0).Item("start_month").ToString.Trim)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Validation always runs first. A failed add leaves the form open, and AddBONConfig has
    ''' already shown the error. In wizard mode an edit skips both the confirmation and the success
    ''' message but still closes the form.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        If CheckControl() = False Then Exit Sub

        If blnNew = True Then
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If AddBONConfig() = True Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
        ElseIf blnEdit = True Then
            If blnWizardOn Then

            ElseIf MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            If UpdateBONconfig() = True Then
                If blnWizardOn = False Then

                    MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Me.Close()
            Else
                ' Shown in addition to the exception message that UpdateBONconfig already
                ' displayed.
                MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Returns True only after AddMaster reports success. Any exception, including the one thrown
    ''' on a False result, is shown and leaves the default False. Empty numeric fields are stored as
    ''' 0; otherwise the trimmed text is stored and converted by the column type.
    ''' </summary>
    Public Function AddBONConfig() As Boolean

        Dim objnewdr As DataRow
        Try
            Using BCLCommonMaster As New BCLCommonMaster(G_ConString, "BONUS", strDatabaseType, 1)

                objDataset = BCLCommonMaster.GetNewMasterDS
                objnewdr = objDataset.Tables("Master_info").NewRow

                ' The id is fetched at insert time, so a record added by someone else since Load
                ' does not cause a clash with the provisional id.
                intBONId = BCLCommonMaster.GetMaxMasterID(strDatabaseType)
                objnewdr("bon_id") = intBONId
                objnewdr("bon_name") = txt_bonname.Text.Trim
                objnewdr("min_workdays") = IIf(String.IsNullOrEmpty(txt_min.Text), 0, txt_min.Text.Trim)
                objnewdr("bon_calcmode") = ddl_boncalc.Text.Trim
                objnewdr("if_perc") = IIf(String.IsNullOrEmpty(txt_enterval.Text), 0, txt_enterval.Text.Trim)
                objnewdr("wages_bon") = IIf(String.IsNullOrEmpty(txt_wages.Text), 0, txt_wages.Text.Trim)
                objnewdr("max_bon_amnt") = IIf(String.IsNullOrEmpty(txt_bonamnt.Text), 0, txt_bonamnt.Text.Trim)
                objnewdr("bon_arrrear") = IIf(chk_arrear.Checked = True, True, False)
                objnewdr("cross_arrear") = IIf(chk_crsarrear.Checked = True, True, False)
                ' Parsed from the displayed month/year text using the current culture.
                objnewdr("app_date") = Convert.ToDateTime(dpl_ApplDate.Text.Trim)
                ' Stores the CheckState enum value (Unchecked 0, Checked 1, Indeterminate 2), not
                ' a Boolean.
                objnewdr("is_active") = chk_isactive.CheckState
                objnewdr("cdate") = Date.Now
                ' A new record has no modifier yet, so the modify columns are null.
                objnewdr("mdate") = DBNull.Value
                objnewdr("cuser") = m_Variable.intGlobalUserID
                objnewdr("muser") = DBNull.Value
                objnewdr("remarks") = txt_remarks.Text.Trim
                objnewdr("pay_month") = dtp_PayMonth.Value.Date
                objnewdr("start_month") = dtp_BonusFrom.Value.Date

                objDataset.Tables("Master_info").Rows.Add(objnewdr)

                If BCLCommonMaster.AddMaster(objDataset, strDatabaseType) = False Then Throw New Exception("Insert BONUS Setting Failed")
                AddBONConfig = True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function


    ''' <summary>
    ''' Builds the same row layout as AddBONConfig, but uses the existing intBONId and fills the
    ''' modify columns instead of cdate and cuser. Success and failure are reported the same way as
    ''' for adding.
    ''' </summary>
    Public Function UpdateBONconfig() As Boolean
        Dim objnewdr As DataRow
        Try
            Using BCLCommonMaster As New BCLCommonMaster(G_ConString, "BONUS", strDatabaseType, 1)

                objDataset = BCLCommonMaster.GetNewMasterDS
                objnewdr = objDataset.Tables("Master_info").NewRow

                objnewdr("bon_id") = intBONId
                objnewdr("bon_name") = txt_bonname.Text.Trim
                objnewdr("min_workdays") = IIf(String.IsNullOrEmpty(txt_min.Text), 0, txt_min.Text.Trim)
                objnewdr("bon_calcmode") = ddl_boncalc.Text.Trim
                objnewdr("if_perc") = IIf(String.IsNullOrEmpty(txt_enterval.Text), 0, txt_enterval.Text.Trim)
                objnewdr("wages_bon") = IIf(String.IsNullOrEmpty(txt_wages.Text), 0, txt_wages.Text.Trim)
                objnewdr("max_bon_amnt") = IIf(String.IsNullOrEmpty(txt_bonamnt.Text), 0, txt_bonamnt.Text.Trim)
                objnewdr("bon_arrrear") = IIf(chk_arrear.Checked = True, True, False)
                objnewdr("cross_arrear") = IIf(chk_crsarrear.Checked = True, True, False)
                objnewdr("app_date") = Convert.ToDateTime(dpl_ApplDate.Text.Trim)
                objnewdr("is_active") = chk_isactive.CheckState
                objnewdr("mdate") = DateTime.Now
                objnewdr("muser") = m_Variable.intGlobalUserID
                objnewdr("remarks") = txt_remarks.Text.Trim
                objnewdr("pay_month") = dtp_PayMonth.Value.Date
                objnewdr("start_month") = dtp_BonusFrom.Value.Date

                objDataset.Tables("Master_info").Rows.Add(objnewdr)

                If BCLCommonMaster.UpdateMaster(objDataset, strDatabaseType) = False Then Throw New Exception("Update BONUS Setting Failed")
                UpdateBONconfig = True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function


    ''' <summary>
    ''' Returns False, the default, at the first failed check. The order is: name, mode, minimum
    ''' days, value, wages (Percent only), maximum bonus, duplicate name, then the applicable date
    ''' for MODIFY. A field passes when IsInvalidField returns True.
    ''' </summary>
    Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsInvalidField(txt_bonname, ep, "Please Enter Setup Name !", "Setup Name Can't be Blank") Then
            Exit Function
        ElseIf Not IsInvalidField(ddl_boncalc, ep, "Please select Calculation Mode !", "Can't be Blank") Then

            Exit Function
        ElseIf Not IsInvalidField(txt_min, ep, "Enter Min. Working Days For Bonus !", "Can't be Blank") Then

            Exit Function
        ElseIf Not IsInvalidField(txt_enterval, ep, "Enter value !", "Can't be Blank") Then

            Exit Function
        End If

        ' Wages are needed only for percentage bonuses, because other modes disable that box.
        If ddl_boncalc.SelectedValue = "Percent" Then
            If Not IsInvalidField(txt_wages, ep, "Enter Wages For Bonus !", "Can't be Blank") Then
                Exit Function

            End If

        End If

        If Not IsInvalidField(txt_bonamnt, ep, "Enter Max. Bonus !", "Can't be Blank") Then

            Exit Function

        End If
        ' Passing the current id lets an edited record keep its own name.
        If IsAlreadyExistEmpCode(txt_bonname.Text.Trim, intBONId.ToString) = True Then
            MessageBox.Show("Please Check Setup Name....", "Duplicate Setup Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_bonname.Focus()
            Exit Function
        End If

        'Check applicability
        If strCallType.ToUpper = "MODIFY" Then
            ' The applicable date is checked only when its month or year differs from the stored
            ' row. Validate_AppDate returns a non-empty message when the change is refused.
            If CDate(Dt_SelectedMaster.Rows(0).Item("app_date")).Month <> dpl_ApplDate.Value.Month Or CDate(Dt_SelectedMaster.Rows(0).Item("app_date")).Year <> dpl_ApplDate.Value.Year Then
                strShowMessage = Validate_AppDate(CInt(Val(Dt_SelectedMaster.Rows(0).Item("bon_id").ToString)), 0, Dt_SelectedMaster.Rows(0).Item("bon_name").ToString(), "BONUS", strDatabaseType)
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
        End If

        CheckControl = True

    End Function


    ''' <summary>
    ''' Uses txt_bonname and intBONId taken from the form, not its two arguments.
    ''' </summary>
    Function IsAlreadyExistEmpCode(ByVal bonNm As String, ByVal strBONCcode As String) As Boolean
        Using BCLCommonMaster As New BCLCommonMaster(G_ConString, "BONUS", strDatabaseType, 1)
            IsAlreadyExistEmpCode = BCLCommonMaster.IsAlreadyMasterName(txt_bonname.Text.Trim, CInt(intBONId.ToString), 0, strDatabaseType, Date.MinValue)
        End Using
    End Function


    ''' <summary>
    ''' Returns whether the control text matches expr. On failure it shows the percent-range hint
    ''' and focuses the control so the user can correct it.
    ''' </summary>
    Function ShowMatch(ByVal ctl As Control, ByVal expr As String) As Boolean
        Dim m As Match
        m = Regex.Match(ctl.Text, expr)


        If m.Success Then
            Return True
        Else
            MessageBox.Show("Allowed between  00.00% and 99.99%  e.g.  99.99 | 9 | .09", "Payroll Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)


            ctl.Focus()
            Return False

        End If
    End Function


    ''' <summary>
    ''' Both branches clear the entered value, so a number typed under one mode is not carried into
    ''' another. Only Percent enables wages, shows the percent label and switches the value box to
    ''' percentage input.
    ''' </summary>
    Private Sub ddl_boncalc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_boncalc.SelectedIndexChanged
        If ddl_boncalc.SelectedValue = "Percent" Then
            txt_enterval.Text = ""
            txt_wages.Enabled = True
            txt_wages.Text = ""
            txt_wages.BackColor = Color.White
            txt_wages.ForeColor = Color.Black
            lbl_percentage.Visible = True
            txt_enterval.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NON_ZERO_PERCENTAGE
        Else
            txt_enterval.Text = ""
            txt_wages.Text = ""
            txt_wages.Enabled = False
            lbl_percentage.Visible = False
            txt_enterval.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NUMERIC_STRING
        End If

    End Sub


    ''' <summary>
    ''' In Percent mode, keys are limited to two integer digits and two decimals. Traces: "12" + "3"
    ''' is rejected by the length-2 branch; "1." + "5" is allowed; "1.2" + "5" gives "1.25"; "1.25"
    ''' + "6" is rejected because ".25" already has length 3. With a selection, a digit is allowed
    ''' again once the text is longer than two characters.
    ''' </summary>
    Private Sub txt_enterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_enterval.KeyPress
        If ddl_boncalc.SelectedValue = "Percent" Then
            e.Handled = False
            Dim txt As TextBox
            Dim strchar As Char
            Dim decimalplace As Integer
            txt = CType(sender, TextBox)
            strchar = e.KeyChar
            decimalplace = 0

            If IsNumeric(e.KeyChar) And Not e.KeyChar = "-" Then
                e.Handled = Not IsNumeric(txt.Text & e.KeyChar)
            ElseIf e.KeyChar = "." Then
                ' A dot is accepted when it replaces a selected dot or when the result is still
                ' numeric, so a second dot as in "1.2." is refused.
                If txt.SelectedText = "." Or IsNumeric(txt.Text & e.KeyChar) Then
                Else
                    e.Handled = True
                    Exit Sub
                End If
            Else
                If Not Char.IsControl(e.KeyChar) Then
                    e.Handled = True
                End If
            End If

            decimalplace = txt_enterval.Text.IndexOf(".")
            If decimalplace > 0 Then
                If txt_enterval.Text.Substring(decimalplace).Length > 2 And Not Char.IsControl(e.KeyChar) Then
                    e.Handled = True
                End If
            End If

            If txt_enterval.Text.Length = 2 Then

                If decimalplace = 1 Then
                    e.Handled = Not IsNumeric(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)
                Else

                    If IsNumeric(e.KeyChar) Then
                        e.Handled = True
                    End If
                End If
            ElseIf txt_enterval.Text.Length > 2 Then

                If IsNumeric(e.KeyChar) AndAlso txt_enterval.SelectionLength > 0 Then
                    e.Handled = False
                End If
            End If

        Else
            ' Other modes accept only digits and control keys such as backspace.
            If Not IsNumeric(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Keeps the end month at start plus one year minus one month whenever the start changes,
    ''' including when Fill_Data sets it.
    ''' </summary>
    Private Sub dtp_BonusFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_BonusFrom.ValueChanged
        Try
            dtp_BonusTo.Text = dtp_BonusFrom.Value.Date.AddYears(1).AddMonths(-1)
            Dim str As String = dtp_BonusTo.Value.Date
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
