' Edits one overtime configuration record in a form that opens in NEW, MODIFY or VIEW mode, chosen
' by the call type given to the constructor. Load fills the calculation-mode and round-off combos.
' When modifying or viewing, it also copies the stored record from the caller's table, and it
' binds the allowance checklist for the current OT id. In Formula mode, fill_chkBox joins the
' ticked allowances into the formula text and a comma-separated id list. Saving validates the
' fields, writes the master row through BCLCommonMaster, then replaces the formula detail rows for
' the same OT id through BCLDevice.
Imports BCLWorkforce
Public Class frmOtConfig
    ''' <summary>
    ''' Call type and header come from the parameterized constructor and are read in Load;
    ''' strCallType selects NEW, MODIFY or VIEW handling and also gates the applicability-date check
    ''' in CheckControl.
    ''' </summary>
    Dim strCallType, strFormHeader, strNewText, strShowMessage As String
    ''' <summary>
    ''' intOTId is the id of the record being edited, or the value from LoadMaxOTId for a new
    ''' record; it keys the allowance load, the saved row and the formula detail delete.
    ''' </summary>
    Dim intMaxCompId, intUserID, intApplied, intOTId, i As Integer
    ''' <summary>
    ''' Row 0 of this caller-supplied table is the stored record read by Fill_Data and by the MODIFY
    ''' date check in CheckControl.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' Allowance checklist bound to dgv_Allowance; its status column drives both the formula text
    ''' and the rows sent by AddFormulaMaster.
    ''' </summary>
    Dim Dt_Allowance As New DataTable
    Dim Dt_Filter As New DataTable
    ''' <summary>
    ''' strFormulaId2 holds the ticked allowance ids joined by commas without the trailing comma,
    ''' and is saved as formula_id in Formula mode.
    ''' </summary>
    Dim strDatabaseType, strformulaID, strallowformula, strFormulaId2, strAllDed, strQuery As String
    ''' <summary>
    ''' blnNew and blnEdit pick the save path; blnOk makes fill_chkBox close the allowance panel;
    ''' blnApplyChange marks grid edits not yet applied.
    ''' </summary>
    Dim blnLoad, blnNew, blnEdit, blnVisible, blnToggle, blnOk, blnApplyChange As Boolean
    Dim objDataset As DataSet

    ''' <summary>
    ''' fill_combo runs before Fill_Data so the stored calc mode and round-off texts are set on
    ''' loaded lists. In NEW mode the id is fetched before CheckBox_AutoFill, because that load is
    ''' keyed by intOTId.
    ''' </summary>
    Private Sub frmOtConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ''Application Theme
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

            lbl_Header.Text = strFormHeader
            dpl_ApplDate.Text = Now
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False

                intOTId = LoadMaxOTId()
                Call fill_combo()
                txt_otname.Focus()
                Call CheckBox_AutoFill()
                btn_Apply.Enabled = False
            End If
            If strCallType.ToUpper = "MODIFY" Then
                Call fill_combo()
                blnNew = False
                blnEdit = True
                Call Fill_Data()
                Call CheckBox_AutoFill()
                btn_Apply.Enabled = False
            ElseIf strCallType.ToUpper = "VIEW" Then
                Call fill_combo()
                Call Fill_Data()
                ' VIEW fills the same data as MODIFY, then turns off saving, allowance selection
                ' and the three checkboxes.
                Call Enable_False(Me)
                btn_Save.Enabled = False
                btn_SelectAllowance.Enabled = False
                chk_calcOnEsic.Enabled = False
                chk_isactive.Enabled = False
                chk_OtinPslip.Enabled = False
            End If
            ' Outside the wizard the form paints its own border, and Resize forces a repaint so
            ' the border follows the new size; inside the wizard Save and Exit are hidden.
            If Not blnWizardOn Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If
            ' The formula hint starts hidden; ddl_Calc_Mode_SelectedIndexChanged shows it only in
            ' Formula mode.
            Lbl_FormulaValidation.Visible = False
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
    ''' Values are stored before InitializeComponent and consumed in Load. MODIFY and VIEW expect
    ''' Dt_Selected_Record to hold the record in its first row; strDbType defaults to "SQL" and is
    ''' passed to every data call.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intOTId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType
        InitializeComponent()


    End Sub


    ''' <summary>
    ''' Returns what GetMaxMasterID reports for the OTMST master, used directly as the new record's
    ''' ot_id. On an exception the message is shown and the function returns 0, the Integer default.
    ''' </summary>
    Public Function LoadMaxOTId() As Integer
        Using clsCmast As New BCLCommonMaster(G_ConString, "OTMST", strDatabaseType, 1)
            Try
                LoadMaxOTId = clsCmast.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using

    End Function
#Region "Based On Theme id Control will Reshap Automatically"

    ''' <summary>
    ''' Draws a one-pixel blue frame. Width and height are reduced by one because DrawRectangle
    ''' covers width+1 by height+1 pixels, so the full size would put the right and bottom edges
    ''' outside the form.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctl As Control = CType(sender, Control)
        If ctl.Name = Me.Name Then
            Using bluePen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(bluePen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        System.GC.Collect()

    End Sub
    ''' <summary>
    ''' Resize handler that repaints the whole form, so BorderPaint draws the frame at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

#End Region

#Region "Header Panel"

    ''' <summary>
    ''' Lets the header panel drag the form. Mouse capture is released, then Windows is told a
    ''' left-button press hit the caption (WM_NCLBUTTONDOWN with HT_CAPTION), so it starts its own
    ''' window move.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Public Const WM_NCLBUTTONDOWN As Integer = 161
    Public Const HT_CAPTION As Integer = 2

    ''' <summary>
    ''' user32 imports used by the header drag; the empty bodies are bound to the native functions
    ''' at run time.
    ''' </summary>
    <Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    End Function


    <Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean

    End Function
#End Region
    ''' <summary>
    ''' Loads fixed item lists into both combos and selects the first item, making Basic and Normal
    ''' the defaults. The texts "Formula" and "Per Hour" are compared literally in the mode handler,
    ''' fill_chkBox, AddFormulaMaster, CheckControl and the save routines, so renaming an item
    ''' changes their behaviour.
    ''' </summary>
    Sub fill_combo()
        Try
            Dim ArColumnNames(2) As MTGCComboBoxItem
            ArColumnNames(0) = New MTGCComboBoxItem("Basic", "", "", "")
            ArColumnNames(1) = New MTGCComboBoxItem("Formula", "", "", "")
            ArColumnNames(2) = New MTGCComboBoxItem("Per Hour", "", "", "")


            ddl_Calc_Mode.SelectedIndex = -1
            ddl_Calc_Mode.Items.Clear()
            ddl_Calc_Mode.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_Calc_Mode.Items.AddRange(ArColumnNames)
            ddl_Calc_Mode.SelectedIndex = 0

            Dim ArColumnNames2(2) As MTGCComboBoxItem
            ArColumnNames2(0) = New MTGCComboBoxItem("Normal", "", "", "")
            ArColumnNames2(1) = New MTGCComboBoxItem("Upper", "", "", "")
            ArColumnNames2(2) = New MTGCComboBoxItem("Lower", "", "", "")

            ddl_roundoff_type.SelectedIndex = -1
            ddl_roundoff_type.Items.Clear()
            ddl_roundoff_type.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_roundoff_type.Items.AddRange(ArColumnNames2)
            ddl_roundoff_type.SelectedIndex = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Validation runs first, and a False from CheckControl ends the save without a prompt. Both
    ''' paths join the master write and the formula rows with And, which evaluates both calls, so
    ''' AddFormulaMaster runs even when the master write returned False. The form closes only when
    ''' both return True.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            If blnNew = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddOTConfig() And AddFormulaMaster() Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Close()
                    End If

                End If
            ElseIf blnEdit = True Then
                ' In wizard mode the update is applied without the confirmation prompt and without
                ' the success message.
                If blnWizardOn Then

                ElseIf MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                If UpdateOTconfig() And AddFormulaMaster() Then
                    If Not blnWizardOn Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    Close()
                Else
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one new row in the Master_info table of the dataset from GetNewMasterDS and passes it
    ''' to AddMaster. fill_chkBox is called first so txt_formula and strFormulaId2 reflect the
    ''' current ticks. A False from AddMaster becomes an exception, which is caught here and shown,
    ''' and the function returns False.
    ''' </summary>
    Public Function AddOTConfig() As Boolean
        Try
            Using objCmast As New BCLCommonMaster(G_ConString, "OTMST", strDatabaseType, 1)
                objDataset = objCmast.GetNewMasterDS()
                Dim objRow As DataRow
                objRow = objDataset.Tables("Master_info").NewRow()
                Call fill_chkBox()
                objRow.Item("ot_id") = intOTId
                objRow.Item("ot_name") = Trim(txt_otname.Text.Trim())
                objRow.Item("app_date") = Trim(dpl_ApplDate.Text.Trim())
                objRow.Item("calc_mode") = Trim(ddl_Calc_Mode.Text.Trim())
                ' Blank numeric fields are stored as 0; non-blank ones are passed as text for the
                ' column to convert.
                objRow.Item("pay_rate") = IIf(String.IsNullOrEmpty(txt_Payrate.Text.Trim()), 0, txt_Payrate.Text.Trim())
                objRow.Item("max_ot_alwd") = IIf(String.IsNullOrEmpty(txt_maxot.Text.Trim()), 0, txt_maxot.Text.Trim())
                objRow.Item("round_off") = IIf(String.IsNullOrEmpty(txt_roundoff.Text.Trim()), 0, txt_roundoff.Text.Trim())
                objRow.Item("round_type") = Trim(ddl_roundoff_type.Text.Trim())
                ' CheckState is stored as its enum value: 0 unchecked, 1 checked, 2 indeterminate.
                objRow.Item("is_show") = chk_OtinPslip.CheckState
                objRow.Item("is_esic") = chk_calcOnEsic.CheckState
                objRow.Item("formula") = Trim(txt_formula.Text.Trim())
                ' formula_id is only kept in Formula mode; the other modes save an empty string.
                objRow.Item("formula_id") = IIf(ddl_Calc_Mode.Text = "Formula", strFormulaId2, "")
                objRow.Item("is_active") = chk_isactive.CheckState
                objRow.Item("cdate") = Now
                objRow.Item("mdate") = DBNull.Value
                objRow.Item("cuser") = intGlobalUserID
                objRow.Item("muser") = DBNull.Value
                objRow.Item("remarks") = txt_remarks.Text.Trim()
                objRow.Item("ot_wages") = IIf(String.IsNullOrEmpty(txt_maxwages.Text.Trim()), 0, txt_maxwages.Text.Trim())
                ' lbl_Hours holds text such as "1.5 (Hours)". Val reads the leading number and
                ' stops at the space, giving 1.5; an empty label gives 0.
                objRow.Item("ot_as_shift_hrs") = Val(lbl_Hours.Text)
                objDataset.Tables("Master_info").Rows.Add(objRow)
                If Not objCmast.AddMaster(objDataset, strDatabaseType) Then
                    Throw New Exception("Insert Over Time Failed")
                Else
                    Return True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Mirrors AddOTConfig but sends the row to UpdateMaster with the same intOTId, and fills mdate
    ''' and muser instead of cdate and cuser.
    ''' </summary>
    Public Function UpdateOTconfig() As Boolean
        Try
            Using objCmast As New BCLCommonMaster(G_ConString, "OTMST", strDatabaseType, 1)
                objDataset = objCmast.GetNewMasterDS()
                Dim objRow As DataRow
                objRow = objDataset.Tables("Master_info").NewRow()
                Call fill_chkBox()
                objRow.Item("ot_id") = intOTId
                objRow.Item("ot_name") = Trim(txt_otname.Text.Trim())
                objRow.Item("app_date") = Trim(dpl_ApplDate.Text.Trim())
                objRow.Item("calc_mode") = Trim(ddl_Calc_Mode.Text.Trim())
                objRow.Item("pay_rate") = IIf(String.IsNullOrEmpty(txt_Payrate.Text.Trim()), 0, txt_Payrate.Text.Trim())
                objRow.Item("max_ot_alwd") = IIf(String.IsNullOrEmpty(txt_maxot.Text.Trim()), 0, txt_maxot.Text.Trim())
                objRow.Item("round_off") = IIf(String.IsNullOrEmpty(txt_roundoff.Text.Trim()), 0, txt_roundoff.Text.Trim())
                objRow.Item("round_type") = Trim(ddl_roundoff_type.Text.Trim())
                objRow.Item("is_show") = chk_OtinPslip.CheckState
                objRow.Item("is_esic") = chk_calcOnEsic.CheckState
                objRow.Item("formula") = Trim(txt_formula.Text.Trim())
                objRow.Item("formula_id") = IIf(ddl_Calc_Mode.Text = "Formula", strFormulaId2, "")
                objRow.Item("is_active") = chk_isactive.CheckState
                objRow.Item("mdate") = Now
                objRow.Item("muser") = intGlobalUserID
                objRow.Item("remarks") = txt_remarks.Text.Trim()
                objRow.Item("ot_wages") = txt_maxwages.Text.Trim()
                ' Shift hours come from the minutes box and are stored in hours to two decimals:
                ' 90 becomes 1.5 and 100 becomes 1.67. Zero or blank stores NULL.
                objRow.Item("ot_as_shift_hrs") = IIf(Val(txt_ot_as_shift_hrs.Text) > 0, Math.Round(Val(txt_ot_as_shift_hrs.Text) / 60, 2), DBNull.Value)
                objDataset.Tables("Master_info").Rows.Add(objRow)
                If Not objCmast.UpdateMaster(objDataset, strDatabaseType) Then
                    Throw New Exception("Update Over Time Failed")
                Else
                    Return True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Replaces the formula detail rows for this OT. The allowance table is filtered by status and
    ''' the status and alw_name columns are dropped. The remaining rows go to BulkInsert_tran
    ''' together with a delete statement for master_id = intOTId and master_tag 'OTMST'. A False
    ''' from the insert is raised, shown by ShowErrorMessage, and the function returns False.
    ''' </summary>
    Public Function AddFormulaMaster() As Boolean
        Try
            If ddl_Calc_Mode.Text = "Formula" Then
                ' Formula mode sends the ticked rows (status=1); any other mode filters on
                ' status=2.
                Dt_Allowance.DefaultView.RowFilter = "status=1"
            Else
                Dt_Allowance.DefaultView.RowFilter = "status=2"
            End If
            ' ToTable copies only the rows that pass the filter, so removing columns from
            ' Dt_Filter leaves Dt_Allowance and the bound grid untouched.
            Dt_Filter = Dt_Allowance.DefaultView.ToTable
            Dt_Filter.Columns.Remove("status")
            Dt_Filter.Columns.Remove("alw_name")
            Dt_Filter.AcceptChanges()
            strQuery = "Delete from mstformula_tra where master_id=" & intOTId & " and master_tag='OTMST' "
            Using objOT As New BCLDevice(G_ConString, 0, strDatabaseType)
                If Not objOT.BulkInsert_tran(Dt_Filter, "mstformula_tra", (strQuery), strDatabaseType) Then
                    Throw New Exception("Update Master Failed")
                Else
                    Return True
                End If
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Function
    ''' <summary>
    ''' Dispose closes and releases the form in one step.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Call Dispose()
    End Sub

    ''' <summary>
    ''' Copies row 0 of Dt_SelectedMaster into the controls, turning DBNull into empty text; an
    ''' empty table leaves the controls as they are.
    ''' </summary>
    Public Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_otname.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("ot_name")), "", Dt_SelectedMaster.Rows(0)("ot_name").ToString.Trim())
                dpl_ApplDate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("app_date")), "", Dt_SelectedMaster.Rows(0)("app_date").ToString.Trim())
                ' Calc mode is assigned before the pay rate, so if this raises the mode-change
                ' handler, which clears txt_Payrate, the clearing happens before the stored rate
                ' is written.
                ddl_Calc_Mode.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("calc_mode")), "", Dt_SelectedMaster.Rows(0)("calc_mode").ToString.Trim())
                txt_Payrate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("pay_rate")), "", Dt_SelectedMaster.Rows(0)("pay_rate").ToString.Trim())
                txt_maxot.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("max_ot_alwd")), "", Dt_SelectedMaster.Rows(0)("max_ot_alwd").ToString.Trim())
                txt_roundoff.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("round_off")), "", Dt_SelectedMaster.Rows(0)("round_off").ToString.Trim())
                ddl_roundoff_type.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("round_type")), "", Dt_SelectedMaster.Rows(0)("round_type").ToString.Trim())
                chk_OtinPslip.Checked = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("is_show")), "", Dt_SelectedMaster.Rows(0)("is_show").ToString.Trim())
                chk_calcOnEsic.Checked = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("is_esic")), "", Dt_SelectedMaster.Rows(0)("is_esic").ToString.Trim())
                txt_formula.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("formula")), "", Dt_SelectedMaster.Rows(0)("formula").ToString.Trim())
                chk_isactive.Checked = Dt_SelectedMaster.Rows(0)("is_active")
                txt_remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")), "", Dt_SelectedMaster.Rows(0)("remarks").ToString.Trim())
                txt_maxwages.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("ot_wages")), "", Dt_SelectedMaster.Rows(0)("ot_wages").ToString.Trim())
                lbl_Hours.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("ot_as_shift_hrs")), "", Dt_SelectedMaster.Rows(0)("ot_as_shift_hrs").ToString.Trim())
                ' ot_as_shift_hrs is stored in hours and shown in minutes, so 1.5 gives "90".
                ' Setting this text raises TextChanged, which rewrites lbl_Hours as "1.5 (Hours)",
                ' the form AddOTConfig reads back with Val.
                txt_ot_as_shift_hrs.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("ot_as_shift_hrs")), "", CDbl(Dt_SelectedMaster.Rows(0)("ot_as_shift_hrs").ToString.Trim()) * 60)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks fields in a fixed order and stops at the first failure with a message; every early
    ''' Exit Function returns False. CDbl throws on non-numeric pay rate or max OT text, and that
    ''' exception reaches the Catch in btn_Save_Click.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsInvalidField(txt_otname, ep, "Please Enter OT Name !", "Over Time Can't be Blank") Then Exit Function
        If Not IsInvalidField(txt_Payrate, ep, "Please Enter Pay Rate!", "Pay Rate Can't be Blank") Then Exit Function
        If CDbl(txt_Payrate.Text) = 0 Then
            MessageBox.Show("Pay Rate Can't be Zero", "Please Check Pay Rate....", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If
        If Not IsInvalidField(txt_maxot, ep, "Please Enter Max OT Hours/Day!", "Max OT Hours/Day Can't be Blank") Then Exit Function
        ' Max OT per day must lie above 0 and at most 23: 23 passes, 23.5 and 24 are rejected
        ' here, and 0 is rejected just below.
        If CDbl(txt_maxot.Text) > 23 Then
            MessageBox.Show("Max OT Hours/Day can't be greater than 23 Hrs", "Please Check Max OT Hours/Day....", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If
        If CDbl(txt_maxot.Text) = 0 Then
            MessageBox.Show("Max OT Hours/Day Can't be Zero", "Please Check Max OT Hours/Day....", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If
        If ddl_Calc_Mode.Text = "Formula" Then
            If txt_formula.Text = "" Then
                MessageBox.Show("Please Select Formula....", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
        End If
        ' A True from the name lookup blocks the save with a duplicate-name message.
        If IsAlreadyExistEmpCode(txt_otname.Text.Trim, intOTId.ToString) Then
            MessageBox.Show("Please Check OT Name....", "Duplicate Over Time Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_Payrate.Focus()
            Return False
        End If
        ' When modifying, moving the applicability date to another month or year re-runs
        ' Validate_AppDate with the stored id and name; moving it within the same month and year
        ' skips the check. A non-empty message blocks the save.
        If strCallType.ToUpper() = "MODIFY" Then
            Dim dtmSelectedRowDate As Date = Dt_SelectedMaster.Rows(0)("app_date")
            If dtmSelectedRowDate.Month <> dpl_ApplDate.Value.Month Or dtmSelectedRowDate.Year <> dpl_ApplDate.Value.Year Then
                strShowMessage = Validate_AppDate(CInt(Val(Dt_SelectedMaster.Rows(0)("ot_id").ToString)), 0, Dt_SelectedMaster.Rows(0)("ot_name").ToString, "OT", strDatabaseType)
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Asks BCLCommonMaster.IsAlreadyMasterName about the trimmed text of txt_otname for the OTMST
    ''' master, passing intOTId and Date.MinValue.
    ''' </summary>
    Function IsAlreadyExistEmpCode(ByVal OTNm As String, ByVal strOTcode As String) As Boolean
        Using objCmast As New BCLCommonMaster(G_ConString, "OTMST", strDatabaseType, 1)
            IsAlreadyExistEmpCode = objCmast.IsAlreadyMasterName(txt_otname.Text.Trim(), CInt(intOTId.ToString), 0, strDatabaseType, Date.MinValue)
        End Using

    End Function
    ''' <summary>
    ''' Each mode change clears the pay rate, and its unit label switches between "(times)" and
    ''' "(per hrs)". Formula enables allowance selection and shows the hint. Basic and Per Hour
    ''' clear the formula text, and Per Hour also forces max wages to 0 and disables it.
    ''' </summary>
    Private Sub ddl_Calc_Mode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Calc_Mode.SelectedIndexChanged
        Try
            txt_Payrate.Text = ""
            If ddl_Calc_Mode.Text = "Formula" Then
                btn_SelectAllowance.Enabled = True
                LblRate.Text = "(times)"
                Lbl_FormulaValidation.Visible = True
                txt_maxwages.Enabled = True
            ElseIf ddl_Calc_Mode.Text = "Per Hour" Then
                Lbl_FormulaValidation.Visible = False
                LblRate.Text = "(per hrs)"
                btn_SelectAllowance.Enabled = False
                txt_formula.Text = String.Empty
                txt_maxwages.Text = 0
                txt_maxwages.Enabled = False
            Else
                Lbl_FormulaValidation.Visible = False
                LblRate.Text = "(times)"
                btn_SelectAllowance.Enabled = False
                txt_formula.Text = String.Empty
                txt_maxwages.Enabled = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the allowance panel and the button's +/- caption. If grid edits are pending, Yes
    ''' applies them through btn_ok_Click. No hides the panel and RejectChanges drops edits made
    ''' since the last AcceptChanges. The pending flag is cleared either way.
    ''' </summary>
    Private Sub btn_SelectAllowance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SelectAllowance.Click
        Try
            If btn_SelectAllowance.Text = "+" Then
                pnl_Formula.Visible = True
                btn_SelectAllowance.Text = "-"
            Else
                pnl_Formula.Visible = False
                btn_SelectAllowance.Text = "+"
            End If
            If blnApplyChange Then
                If MessageBox.Show("Do you want to apply changes ?", "Confirmation !", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    btn_ok_Click(sender, e)
                Else
                    pnl_Formula.Visible = False
                    Dt_Allowance.RejectChanges()
                End If
            End If
            blnApplyChange = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' blnOk is set before fill_chkBox so that call also closes the panel. The flag is not reset,
    ''' so later fill_chkBox calls, including those made while saving, close the panel too.
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        blnOk = True
        Call fill_chkBox()
    End Sub

    ''' <summary>
    ''' Only edits in column index 1 made while the panel is open (button showing "-") count as
    ''' pending for the prompt in btn_SelectAllowance_Click.
    ''' </summary>
    Private Sub dgv_Allowance_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Allowance.CellEndEdit
        Try

            If btn_SelectAllowance.Text.Trim = "+" Then Exit Sub
            If dgv_Allowance.CurrentCell.ColumnIndex = 1 Then
                blnApplyChange = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In Formula mode, rebuilds txt_formula and strFormulaId2 from rows whose status is 1 or -1.
    ''' AcceptChanges first commits the current grid values, so a later RejectChanges cannot undo
    ''' them.
    ''' </summary>
    Public Sub fill_chkBox()
        Try
            If ddl_Calc_Mode.Text = "Formula" Then
                Dim intCount, strstatus As Integer
                strformulaID = String.Empty
                strallowformula = String.Empty
                txt_formula.Text = ""
                intCount = 0
                Dt_Allowance.AcceptChanges()
                For k As Integer = 0 To Dt_Allowance.Rows.Count - 1
                    strstatus = CInt(IIf(IsDBNull(Dt_Allowance.Rows(k).Item("status")), 0, (Dt_Allowance.Rows(k).Item("status"))).ToString)
                    ' Example: ticked rows Basic (id 10) and HRA (id 20) give txt_formula
                    ' "Basic+HRA" and strFormulaId2 "10,20"; the trailing separator is cut off
                    ' after each appended row.
                    If strstatus = 1 Or strstatus = -1 Then
                        intCount = intCount + 1

                        If intCount > 0 Then
                            strallowformula = strallowformula + Dt_Allowance.Rows(k).Item("alw_name").ToString & "+"
                            strformulaID = strformulaID + Dt_Allowance.Rows(k).Item("alw_id").ToString & ","
                            strFormulaId2 = strformulaID.Substring(0, strformulaID.Length - 1)
                            txt_formula.Text = strallowformula.Substring(0, strallowformula.Length - 1)
                        Else
                            Exit Sub
                        End If
                    End If
                Next
            End If
            If blnOk = True Then
                pnl_Formula.Visible = False
                blnApplyChange = False
                btn_SelectAllowance.Text = "+"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the allowance list for intOTId through the FILL_OT master, drops rows with alw_id 1006
    ''' or 1007, and binds the result to the grid. ToTable materialises the filtered copy so
    ''' Dt_Allowance holds only the kept rows. AcceptChanges makes the loaded state the baseline
    ''' that RejectChanges returns to.
    ''' </summary>
    Public Sub CheckBox_AutoFill()
        Try
            Using clsCmast As New BCLCommonMaster(G_ConString, "FILL_OT", strDatabaseType, 1)
                Dt_Allowance = clsCmast.GetMaster(intOTId, strDatabaseType).Tables("Master_info")
                Dim Dt_AllowanceFilter, Dt_AllowanceDeduction As DataTable
                Dt_AllowanceFilter = Dt_Allowance.Copy()

                Dt_AllowanceFilter.DefaultView.RowFilter = "alw_id <> 1006 and alw_id <> 1007"

                Dt_AllowanceDeduction = Dt_AllowanceFilter.DefaultView.ToTable
                Dt_Allowance = Dt_AllowanceDeduction.Copy()
                Dt_Allowance.AcceptChanges()
                dgv_Allowance.DataSource = Nothing
                dgv_Allowance.DataSource = Dt_Allowance
                ' The status checkbox and allowance name carry what the user edits and reads; the
                ' id and tag columns stay in the table because AddFormulaMaster sends them to
                ' mstformula_tra.
                dgv_Allowance.CreateCheckBox("status", "", 40, False, True, False, False)
                dgv_Allowance.CreateTextBox("sno", "", 0, True, False)
                dgv_Allowance.CreateTextBox("master_id", "Slab Id", 0, True, False)
                dgv_Allowance.CreateTextBox("alw_id", " Allowance Id", 0, True, False)
                dgv_Allowance.CreateTextBox("master_tag", "Tag", 0, True, False)
                dgv_Allowance.CreateTextBox("id", "ID", 0, True, False)
                dgv_Allowance.CreateTextBox("alw_name", "Allowance Name", 180, True, True)
                dgv_Allowance.Columns("alw_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Allowance.Columns("alw_name").SortMode = DataGridViewColumnSortMode.NotSortable

                ' The panel is placed at a fixed spot and brought to the front so it overlays the
                ' other controls when shown.
                pnl_Formula.Location = New Point(437, 90)
                pnl_Formula.Size = New Size(262, 150)
                pnl_Formula.BringToFront()
                dgv_Allowance.SelectionMode = DataGridViewSelectionMode.CellSelect
                dgv_Allowance.MultiSelect = False
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restricts pay-rate typing except in Per Hour mode, where every key is accepted. A digit or
    ''' dot is allowed only if the text stays numeric, at most two decimals are kept, and a
    ''' two-character value takes another digit only when it looks like "5.". Traces: "12"+"3" is
    ''' blocked, "5."+"2" gives "5.2", "12.5"+"0" gives "12.50", and "12.50"+"1" is blocked.
    ''' </summary>
    Private Sub txt_enterval_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Payrate.KeyPress
        If ddl_Calc_Mode.Text = "Per Hour" Then
            Exit Sub
        End If

        e.Handled = False
        Dim t As TextBox = CType(sender, TextBox)
        Dim KeyPress As Char = e.KeyChar
        Dim dotIndex As Integer = 0
        Dim DcIndex As Integer = 0

        If IsNumeric(e.KeyChar) And Not e.KeyChar = "-" Then
            e.Handled = Not IsNumeric(t.Text + e.KeyChar)
        ElseIf e.KeyChar = "." Then
            If Not (t.SelectedText = "." Or IsNumeric(t.Text + e.KeyChar)) Then
                e.Handled = True
                Exit Sub
            End If
        Else
            If Not Char.IsControl(e.KeyChar) Then e.Handled = True
        End If

        dotIndex = t.Text.IndexOf(".")
        If dotIndex > 0 AndAlso t.Text.Substring(dotIndex).Length > 2 And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True

        End If
        If t.Text.Length = 2 Then
            If dotIndex = 1 AndAlso IsNumeric(e.KeyChar) Then
                e.Handled = False
            ElseIf IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        ElseIf (t.Text.Length >= 3) Then
            ' With three or more characters, a digit typed over a selection is let through even if
            ' a rule above rejected it.
            If IsNumeric(e.KeyChar) AndAlso t.SelectionLength > 0 Then
                e.Handled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens frmLeaveProcess as a modal dialog for the OTGROUP process with this OT's name, running
    ''' from the applicability date to today, and disposes it after closing. Load disables this
    ''' button in NEW and MODIFY mode.
    ''' </summary>
    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        Try
            Dim strCode As String = txt_otname.Text.Trim
            Dim frmLeaveProcess As New frmLeaveProcess("OTGROUP", "All", "All", "All", "All", strCode, dpl_ApplDate.Value.Date, Now.Date, strDatabaseType)
            frmLeaveProcess.ShowDialog()
            frmLeaveProcess.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the minutes entry as hours rounded to two decimals, so 45 gives "0.75 (Hours)". Zero,
    ''' negative or non-numeric input clears the label, which AddOTConfig then reads as 0.
    ''' </summary>
    Private Sub txt_ot_as_shift_hrs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ot_as_shift_hrs.TextChanged
        Try
            If Val(txt_ot_as_shift_hrs.Text) > 0 Then
                lbl_Hours.Text = Math.Round(Val(txt_ot_as_shift_hrs.Text / 60), 2) & " (Hours)"
            Else
                lbl_Hours.Text = ""
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
