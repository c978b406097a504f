' Creates, edits or shows one arrear master record and the set of allowances it is computed from.
' The constructor stores the call type, header, selected record and database type, and Load uses
' them to fill the combos, pick the arrear id and load the allowance grid for that id. The "+"/"-"
' button opens and closes the allowance panel, and fill_chkBox turns the checked grid rows into a
' display text such as "Basic+HRA" and a comma-separated id list. Save validates the fields,
' writes the master row as an insert or an update, and then replaces this arrear's formula rows.
' The steps share state through intArrearId, Dt_Allowance, strFormulaId2 and the blnNew/blnEdit
' flags.
Imports BCLWorkforce

Public Class frm_ArrearSetUp
    ''' <summary>
    ''' strCallType holds "NEW", "MODIFY" or "VIEW" in any letter case, because Load upper-cases it
    ''' before comparing.
    ''' </summary>
    Dim strCallType, strFormHeader, strNewText As String
    Dim intMasterId, intUserID, intApplied, intArrearId, i As Integer
    ''' <summary>
    ''' Replaced by the constructor argument. Load reads row 0 of it in MODIFY mode, and Fill_Data
    ''' reads row 0 in MODIFY and VIEW modes.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_Slab As New DataTable
    Dim Dt_SlabName As New DataTable
    ''' <summary>
    ''' Data source of the allowance grid. CheckBox_AutoFill reloads it, fill_chkBox reads it, and
    ''' AddFormulaMaster filters it. Its "status" column marks which allowances are selected.
    ''' </summary>
    Dim Dt_Allowance As New DataTable
    ''' <summary>
    ''' Copy of only the checked allowance rows, with the status and alw_name columns removed, that
    ''' is passed to the bulk insert.
    ''' </summary>
    Dim Dt_Filter As New DataTable
    Dim strDatabaseType As String
    Dim blnLoad As Boolean
    ''' <summary>
    ''' blnNew and blnEdit decide between the insert path and the update path in Save.
    ''' blnApplyChange records grid edits made while the panel is open. blnOk lets fill_chkBox close
    ''' the panel.
    ''' </summary>
    Dim blnNew, blnEdit, blnVisible, blnApplyChange, blnOk As Boolean
    Dim objDataset, objAllowDataset As DataSet
    Dim intFormulaSlabId As Integer
    Dim strSlabName As String
    Dim strQuery As String
    Dim Dt_Record As New DataTable
    Dim strallowformula As String = String.Empty
    Dim strformulaID As String = String.Empty
    Dim formulaID As String
    ''' <summary>
    ''' Comma-separated alw_id list that is written to the master's allow_id column. Fill_Data
    ''' restores it from the record, and fill_chkBox rebuilds it from the checked rows.
    ''' </summary>
    Dim strFormulaId2 As String
    Dim blnToggle As Boolean = False


    '============ MENU TITLE DRAG n DROP ======================================
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' WM_NCLBUTTONDOWN together with HT_CAPTION tells Windows that a mouse press landed on the
    ''' title bar, so the header panel can move the form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = 2
    '================ END ==============================================

    '============== PAINT the BORDER of Form ======================================
    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control
        ctrl = CType(sender, Control)
        ' Draws only when the sender is the form itself. The rectangle runs to Width-1 and
        ' Height-1 so that its right and bottom edges stay inside the form's drawable area.
        If ctrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, (Me.Width - 1), Me.Height - 1))
            End Using
        End If
        System.GC.Collect()
    End Sub
    ''' <summary>
    ''' Wired to Resize in Load. It redraws the whole form so the border is painted again at the new
    ''' size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releases the mouse capture the panel took on mouse-down, and then sends the
        ' caption-press message so Windows performs its own drag of the form.
        ReleaseCapture()
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    '============== END ===============================

    Private Sub frm_ArrearSetUp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rowforecolor As Color
        Try
            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, rowforecolor, gGridRowColor, gGridRowAltColor)
            lbl_Header.Text = strFormHeader
            pnl_Formula.Visible = False
            ' Order matters here. intArrearId must be set from LoadMaxAllowId before
            ' CheckBox_AutoFill, because the grid query uses that id. fill_combo runs after
            ' Clear_Control so each combo ends on its "Yes" default.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Call Clear_Control(Me)
                txt_Arrear_name.Focus()
                fill_combo()
                intArrearId = LoadMaxAllowId()
                Call checkBox_state()
                Call CheckBox_AutoFill()
            End If

            ' The id is taken from the selected record before Fill_Data, so the allowance grid
            ' that Fill_Data loads belongs to this arrear.
            If strCallType.ToUpper = "MODIFY" Then
                fill_combo()
                intArrearId = Dt_SelectedMaster.Rows(0)("id")
                blnNew = False
                blnEdit = True
                Call Fill_Data()
                txt_Arrear_name.Focus()
                Call CheckBox_AutoFill()
            ElseIf strCallType.ToUpper = "VIEW" Then
                Call Fill_Data()
                Enable_False(Me)
                btn_Save.Enabled = False
                btn_SelectAllowance.Enabled = False
                chk_isactive.Enabled = False
            End If

            ' In wizard mode no border is painted and Save and Exit are hidden. btn_Save_Click
            ' still handles that mode by skipping its confirmation.
            If blnWizardOn = False Then
                AddHandler Me.Paint, New PaintEventHandler(AddressOf BorderPaint)
                AddHandler Me.Resize, New System.EventHandler(AddressOf Invalidate)
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
 
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Stores the arguments before InitializeComponent, and Load reads them later. strDbType
    ''' defaults to "SQL" and is passed to every BCL object this form creates.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")
        ' This call is required by the Windows Form Designer.
        strCallType = CallType
        strNewText = strAddText
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Returns the value of GetMaxMasterID for the ARREARS tag. If that call throws, the error is
    ''' shown and the function ends without Return, so it gives 0.
    ''' </summary>
    Function LoadMaxAllowId() As Integer
        Using ObjBcl As New BCLCommonMaster(G_ConString, "ARREARS", strDatabaseType, 1)
            Try
                Return ObjBcl.GetMaxMasterID(strDatabaseType)

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)

            End Try
        End Using
    End Function
    ''' <summary>
    ''' New records start as active. In MODIFY mode the stored is_active value is kept instead.
    ''' </summary>
    Sub checkBox_state()
        If blnNew = True Then
            chk_isactive.Checked = True
        End If
    End Sub
  

    ''' <summary>
    ''' Fills each Yes/No combo from the same two-item array and selects index 1 ("Yes") as the
    ''' default. In MODIFY mode Fill_Data later sets the combo text from the record.
    ''' </summary>
    Sub fill_combo()
        Dim items(1) As MTGCComboBoxItem
        items(0) = New MTGCComboBoxItem("No", "", "", "")
        items(1) = New MTGCComboBoxItem("Yes", "", "", "")

        ' The index is cleared before the items are removed, and loading is set to manual before
        ' AddRange. Only then is the default selected.
        Me.ddl_PF.SelectedIndex = -1
        Me.ddl_PF.Items.Clear()
        Me.ddl_PF.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_PF.Items.AddRange(items)
        Me.ddl_PF.SelectedIndex = 1

        Me.ddl_ESI.SelectedIndex = -1
        Me.ddl_ESI.Items.Clear()
        Me.ddl_ESI.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_ESI.Items.AddRange(items)
        Me.ddl_ESI.SelectedIndex = 1

        Me.ddl_ESI.SelectedIndex = -1
        Me.ddl_ESI.Items.Clear()
        Me.ddl_ESI.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_ESI.Items.AddRange(items)
        Me.ddl_ESI.SelectedIndex = 1

        Me.ddl_Tax.SelectedIndex = -1
        Me.ddl_Tax.Items.Clear()
        Me.ddl_Tax.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Tax.Items.AddRange(items)
        Me.ddl_Tax.SelectedIndex = 1

        Me.ddl_Bonus.SelectedIndex = -1
        Me.ddl_Bonus.Items.Clear()
        Me.ddl_Bonus.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Bonus.Items.AddRange(items)
        Me.ddl_Bonus.SelectedIndex = 1

        Me.ddl_Grat.SelectedIndex = -1
        Me.ddl_Grat.Items.Clear()
        Me.ddl_Grat.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Grat.Items.AddRange(items)
        Me.ddl_Grat.SelectedIndex = 1

        Me.ddl_Round_Off.SelectedIndex = -1
        Me.ddl_Round_Off.Items.Clear()
        Me.ddl_Round_Off.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Round_Off.Items.AddRange(items)
        Me.ddl_Round_Off.SelectedIndex = 1
    End Sub

    Sub Fill_Data()
        Try
            ' An empty table leaves every control unchanged. For each column, a DBNull value
            ' becomes an empty string.
            If Dt_SelectedMaster.Rows.Count > 0 Then
                Call CheckBox_AutoFill()
                Me.txt_Arrear_name.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("name")), "", Dt_SelectedMaster.Rows(0)("name").ToString.Trim)
                Me.txt_allow_arrears.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("allow_name")), "", Dt_SelectedMaster.Rows(0)("allow_name").ToString.Trim)
                Me.dpl_ApplDate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("app_date")), "", Dt_SelectedMaster.Rows(0)("app_date").ToString.Trim)
                Me.ddl_PF.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("calc_pf")), "", Dt_SelectedMaster.Rows(0)("calc_pf").ToString.Trim)
                Me.ddl_ESI.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("calc_esi")), "", Dt_SelectedMaster.Rows(0)("calc_esi").ToString.Trim)
                Me.ddl_Tax.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("is_taxable")), "", Dt_SelectedMaster.Rows(0)("is_taxable").ToString.Trim)
                Me.ddl_Bonus.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("calc_bonus")), "", Dt_SelectedMaster.Rows(0)("calc_bonus").ToString.Trim)
                Me.ddl_Grat.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("calc_gratuity")), "", Dt_SelectedMaster.Rows(0)("calc_gratuity").ToString.Trim)
                Me.ddl_Round_Off.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("round_off")), "", Dt_SelectedMaster.Rows(0)("round_off").ToString.Trim)
                ' Restores the saved id list, so a save without reopening the allowance panel
                ' keeps the same allow_id.
                strFormulaId2 = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("allow_id")), "", Dt_SelectedMaster.Rows(0)("allow_id").ToString.Trim)
                Me.chk_isactive.Checked = IIf(Dt_SelectedMaster.Rows(0)("is_active") = True, True, False)
                Me.txt_remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")), "", Dt_SelectedMaster.Rows(0)("remarks").ToString.Trim)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes. Each Exit Function leaves the default False. The
    ''' fields are checked in order: name, allowance text, the six combos, and finally the
    ''' duplicate-name test.
    ''' </summary>
    Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If IsInvalidField(txt_Arrear_name, ep, "Please Enter Arrear Name!", "Arrear Name Can't be Blank") = False Then Exit Function
        If IsInvalidField(txt_allow_arrears, ep, "Please,Select Allowances for Arrear Calc!", "Can't be Blank") = False Then Exit Function
        If IsInvalidField(ddl_ESI, ep, "ESIC, Can't be Blank!", "Can't be Blank") = False Then Exit Function
        If IsInvalidField(ddl_Bonus, ep, "Bonus, Can't be Blank !", "Can't be Blank") = False Then Exit Function
        If IsInvalidField(ddl_Grat, ep, "Gratuity, Can't be Blank!", "Can't be Blank") = False Then Exit Function
        If IsInvalidField(ddl_PF, ep, "PF, Can't be Blank!", "Can't be Blank") = False Then Exit Function
        If IsInvalidField(ddl_Round_Off, ep, "Round Off, Can't be Blank!", "Can't be Blank") = False Then Exit Function
        If IsInvalidField(ddl_Tax, ep, "Tax, Can't be Blank!", "Can't be Blank") = False Then Exit Function
        ' Sends the current intArrearId along with the name. For a new record this is the id
        ' fetched in Load.
        If IsAlreadyExistEmpCode(txt_Arrear_name.Text.Trim, intArrearId.ToString()) = True Then
            MessageBox.Show("Please Check Arrear Name!", "Duplicate Arrear Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_Arrear_name.Focus()
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Asks BCLCommonMaster under the ARREARS tag whether the name is taken. It reads the text box
    ''' and intArrearId directly and passes 0 and Date.MinValue as the other arguments.
    ''' </summary>
    Function IsAlreadyExistEmpCode(ByVal AlLowNm As String, ByVal strallowcode As String) As Boolean
        Using ObjBcl As New BCLCommonMaster(G_ConString, "ARREARS", strDatabaseType, 1)
            Return ObjBcl.IsAlreadyMasterName(txt_Arrear_name.Text.Trim, intArrearId.ToString(), 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The button caption doubles as the panel state: "+" means closed and "-" means open. If grid
    ''' edits are pending, Yes applies them through btn_ok_Click. No hides the panel and uses
    ''' RejectChanges to undo the status edits made since the last AcceptChanges.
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
            If blnApplyChange = True Then
                If MessageBox.Show("Do you want to apply changes ?", "Confirmation !", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Call btn_ok_Click(sender, e)
                Else
                    pnl_Formula.Visible = False
                    Dt_Allowance.RejectChanges()

                End If
            End If
            ' Reset on every click, so a later toggle does not ask about edits that were already
            ' handled.
            blnApplyChange = False
         
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
 
    ''' <summary>
    ''' Loads the FILL_ARREARS data for intArrearId from the "Master_info" table. Setting DataSource
    ''' to Nothing before rebinding drops the old binding. Only status and alw_name are visible; the
    ''' id columns get width 0. The panel is then placed at a fixed spot over the form.
    ''' </summary>
    Sub CheckBox_AutoFill()
        Try
            Using ObjBCL As New BCLCommonMaster(G_ConString, "FILL_ARREARS", strDatabaseType, 1)
                Dt_Allowance = ObjBCL.GetMaster(intArrearId, strDatabaseType).Tables("Master_info")
                dgv_Allowance.DataSource = Nothing
                dgv_Allowance.DataSource = Dt_Allowance
                dgv_Allowance.CreateCheckBox("status", "Select", 60, False, True, False, False)
                dgv_Allowance.CreateTextBox("sno", "", 0, True, False)
                dgv_Allowance.CreateTextBox("master_id", "Slab Id", 0, True, False)
                dgv_Allowance.CreateTextBox("alw_id", " Allowance Id", 0, True, False)
                dgv_Allowance.CreateTextBox("master_tag", "Tag", 0, True, False)
                dgv_Allowance.CreateTextBox("id", "ID", 0, True, False)
                dgv_Allowance.CreateTextBox("alw_name", "Allowance Name", 180, True, True)
                dgv_Allowance.Columns("alw_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Allowance.Columns("alw_name").SortMode = DataGridViewColumnSortMode.NotSortable
                pnl_Formula.Location = New Point(283, 75)
                pnl_Formula.Size = New Size(352, 180)
                pnl_Formula.BringToFront()
                dgv_Allowance.SelectionMode = DataGridViewSelectionMode.CellSelect
                dgv_Allowance.MultiSelect = False

            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
  
    ''' <summary>
    ''' Sets blnOk before calling fill_chkBox, so fill_chkBox closes the panel and clears
    ''' blnApplyChange.
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Try
            blnOk = True
            Call fill_chkBox()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Allowance_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Allowance.CellEndEdit
        Try
            ' Edits made while the panel is closed are ignored.
            If btn_SelectAllowance.Text.Trim = "+" Then Exit Sub
            ' Only edits in column index 1 mark changes as pending. Those pending changes are what
            ' btn_SelectAllowance_Click asks about.
            If dgv_Allowance.CurrentCell.ColumnIndex = 1 Then
                blnApplyChange = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the allowance text and id list from scratch each time. AcceptChanges commits the
    ''' grid edits first, so a later RejectChanges cannot undo them.
    ''' </summary>
    Sub fill_chkBox()
        Try
            Dim intCount As Integer = 0
            strformulaID = String.Empty
            strallowformula = String.Empty
            Me.txt_allow_arrears.Text = ""
            Dim selectall As Integer = 0
            Dt_Allowance.AcceptChanges()
            For i As Integer = 0 To Dt_Allowance.Rows.Count - 1
                selectall = IIf(IsDBNull(Dt_Allowance.Rows(i)("status")), 0, Dt_Allowance.Rows(i)("status")).ToString
               
                ' A status of 1 or -1 counts as selected. Example: Basic (alw_id 3) and HRA
                ' (alw_id 7) are checked. The strings grow to "Basic+HRA+" and "3,7,", and
                ' dropping the last character gives "Basic+HRA" and "3,7". With no row selected,
                ' the text box is left empty.
                If selectall = 1 Or selectall = -1 Then
                    intCount = intCount + 1
                    If intCount > 0 Then
                        strallowformula += Dt_Allowance.Rows(i)("alw_name").ToString() + "+"
                        strformulaID = strformulaID + Dt_Allowance.Rows(i)("alw_id").ToString + ","
                        strFormulaId2 = strformulaID.Substring(0, strformulaID.Length - 1)
                        Me.txt_allow_arrears.Text = strallowformula.Substring(0, strallowformula.Length - 1)

                    Else
                        Exit Sub

                    End If
                End If
            Next
            If blnOk = True Then
                pnl_Formula.Visible = False
                blnApplyChange = False
                btn_SelectAllowance.Text = "+"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        
        ' A failed check stops the save before any database call.
        If CheckControl() = False Then Exit Sub
        If blnNew = True Then
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then   ' confirmation Message for Save
                ' AndAlso stops at the first False, so the formula rows are written only
                ' when the master insert succeeds.
                If AddArrearMaster() = True AndAlso AddFormulaMaster() = True Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
        ElseIf blnEdit = True Then
            ' In wizard mode GoTo jumps straight to the update at label 1, skipping the
            ' confirmation prompt.
            If blnWizardOn = True Then
                GoTo 1
            Else
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
1:                  If UpdateArrearMaster() = True AndAlso AddFormulaMaster() = True Then
                        ' The success message appears only outside wizard mode, but the form
                        ' closes after every successful update.
                        If blnWizardOn = False Then
                            MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Me.Close()

                    Else
                        ' Shown when either the master update or the formula write returns False.
                        ' Each of those has already shown its own error text.
                        MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds a single new row in the dataset returned by GetNewMasterDS and inserts it. It returns
    ''' True only after AddMaster succeeds; on an exception it shows the message and returns the
    ''' default False.
    ''' </summary>
    Function AddArrearMaster() As Boolean
        Try
            Using ObjMst As New BCLCommonMaster(G_ConString, "ARREARS", strDatabaseType, 1)
                objDataset = ObjMst.GetNewMasterDS()
                Dim dr As DataRow = objDataset.Tables("Master_info").NewRow()
                ' The id is fetched again at save time and overwrites the one from Load.
                ' AddFormulaMaster runs next and uses this same id, so the formula rows match the
                ' inserted master.
                intArrearId = ObjMst.GetMaxMasterID(strDatabaseType)
                dr("id") = intArrearId
                dr("name") = Trim(txt_Arrear_name.Text.Trim)
                dr("allow_name") = Trim(txt_allow_arrears.Text.Trim)
                dr("allow_id") = strFormulaId2
                dr("app_date") = dpl_ApplDate.Text.Trim
                dr("calc_pf") = Trim(ddl_PF.Text.Trim)
                dr("calc_esi") = Trim(ddl_ESI.Text.Trim)
                dr("is_taxable") = Trim(ddl_Tax.Text.Trim)
                dr("calc_bonus") = Trim(ddl_Bonus.Text.Trim)
                dr("calc_gratuity") = Trim(ddl_Grat.Text.Trim)
                dr("round_off") = Trim(ddl_Round_Off.Text.Trim)
                ' The creation date and user are set here; the modification fields are left as
                ' DBNull.
                dr("cdate") = Date.Now
                dr("mdate") = DBNull.Value
                dr("cuser") = m_Variable.intGlobalUserID
                dr("muser") = DBNull.Value
                dr("is_active") = chk_isactive.Checked
                dr("remarks") = txt_remarks.Text.Trim
                objDataset.Tables("Master_info").Rows.Add(dr)
                If ObjMst.AddMaster(objDataset, strDatabaseType) = False Then
                    Throw New Exception("Insert Arrear Master Failed")
                End If
                Return True
            End Using
            
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Sends a freshly built row keyed by intArrearId rather than editing the loaded row. Only the
    ''' modification date and user are set, and the creation fields are not assigned.
    ''' </summary>
    Function UpdateArrearMaster() As Boolean
        Try
            Using ObjMst As New BCLCommonMaster(G_ConString, "ARREARS", strDatabaseType, 1)
                objDataset = ObjMst.GetNewMasterDS()
                Dim dr As DataRow = objDataset.Tables("Master_info").NewRow()
                dr("id") = intArrearId
                dr("name") = Trim(txt_Arrear_name.Text.Trim)
                dr("allow_name") = Trim(txt_allow_arrears.Text.Trim)
                dr("allow_id") = strFormulaId2
                dr("app_date") = dpl_ApplDate.Text.Trim
                dr("calc_pf") = Trim(ddl_PF.Text.Trim)
                dr("calc_esi") = Trim(ddl_ESI.Text.Trim)
                dr("is_taxable") = Trim(ddl_Tax.Text.Trim)
                dr("calc_bonus") = Trim(ddl_Bonus.Text.Trim)
                dr("calc_gratuity") = Trim(ddl_Grat.Text.Trim)
                dr("round_off") = Trim(ddl_Round_Off.Text.Trim)
                dr("mdate") = Date.Now
                dr("muser") = m_Variable.intGlobalUserID
                dr("is_active") = chk_isactive.Checked
                dr("remarks") = txt_remarks.Text.Trim
                objDataset.Tables("Master_info").Rows.Add(dr)
                If ObjMst.UpdateMaster(objDataset, strDatabaseType) = False Then
                    Throw New Exception("Update Arrear Master Failed")
                End If
                Return True
            End Using
            
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Function AddFormulaMaster() As Boolean
        Try
            Dim selectedCount As Integer = 0
            ' The filter keeps only rows whose status equals 1. ToTable copies them out. Clearing
            ' the filter afterwards matters because the grid is bound to this same view.
            Dt_Allowance.DefaultView.RowFilter = "status=1"
            Dt_Filter = Dt_Allowance.DefaultView.ToTable()
            Dt_Allowance.DefaultView.RowFilter = String.Empty
            For i As Integer = 0 To Dt_Filter.Rows.Count - 1
                selectedCount = IIf(IsDBNull(Dt_Filter.Rows(i)("status")), 0, Dt_Filter.Rows(i)("status")).ToString
                Dt_Filter.Rows(i)("master_tag") = "ARREARS"
            Next
            ' Removes the selection and display columns, leaving only the columns that are passed
            ' to BulkInsert_tran.
            Dt_Filter.Columns.Remove("status")
            Dt_Filter.Columns.Remove("alw_name")
            Dt_Filter.AcceptChanges()
            ' Deletes this arrear's existing formula rows. For intArrearId 12 the query reads
            ' "Delete from mstformula_tra where master_id=12 and master_tag='ARREARS' ". The query
            ' is passed to BulkInsert_tran together with the new rows.
            strQuery = "Delete from mstformula_tra where master_id=" & intArrearId & " and master_tag='ARREARS' "
            Using ObjBCl As New BCLDevice(G_ConString, 0, strDatabaseType)
                If ObjBCl.BulkInsert_tran(Dt_Filter, "mstformula_tra", strQuery, strDatabaseType) = False Then
                    Throw New Exception("Update Master Failed")
                End If
                Return True
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Same pattern as LoadMaxAllowId, but under the ALLOW_FORMULA_MAX_SNO tag. It shows the error
    ''' and returns 0 if GetMaxMasterID throws.
    ''' </summary>
    Function LoadMaxSlabFormula_Sno() As Integer
        Using ObjBcl As New BCLCommonMaster(G_ConString, "ALLOW_FORMULA_MAX_SNO", strDatabaseType, 1)
            Try
                Return ObjBcl.GetMaxMasterID(strDatabaseType)

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)

            End Try
        End Using
    End Function

End Class
