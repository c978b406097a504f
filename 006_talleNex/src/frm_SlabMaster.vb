''' <summary>
''' Edits one slab master record: a named rule with a calculation mode, an allowance type and a
''' deduction type, a formula picked from allowances, and a list of salary ranges that each carry an
''' allowance and a deduction value. The parameterized constructor supplies the mode (NEW, MODIFY or
''' VIEW), the record id and the selected master row. Load then fills the combos, the range grid and
''' the allowance grid for that id. Ranges are appended in ascending, contiguous order, and only the
''' last one can be deleted. Saving passes CheckControl first, then writes the master row, the
''' formula rows and the range rows in that order through the BCLWorkforce classes.
''' </summary>
Public Class frm_SlabMaster
    Inherits System.Windows.Forms.Form

#Region "Class level variables declaration"

#Region "String variables"
    ''' <summary>
    ''' strCallType holds the mode string, compared upper-cased against NEW, MODIFY and VIEW.
    ''' strFormula_ID holds the comma-joined allowance ids, built by btn_Ok_Click or read from the
    ''' stored record.
    ''' </summary>
    Dim strCallType, strFormName, strNewText, strDatabaseType, strFormula_ID As String
    Dim strShowMessage As String
#End Region

#Region "Integer variables"
    ''' <summary>
    ''' intSlabId keys every load and every save on this form, and AddSlabMaster replaces it with a
    ''' fresh id before an insert. intIndex is the grid row chosen by right-click, and the delete
    ''' menu removes that row.
    ''' </summary>
    Dim intSlabId, intIndex As Integer
    Dim int_cuser, int_muser As Integer
#End Region

#Region "Boolean variables"
    ''' <summary>
    ''' blnNew and blnEdit are set from the mode in Load, and they pick the insert path or the
    ''' update path in btn_Save_Click.
    ''' </summary>
    Dim blnNew, blnEdit, blnLoad As Boolean
    Dim blnSizeChange As Boolean
#End Region

#Region " DataTable"
    ''' <summary>
    ''' Only row 0 of Dt_SelectedMaster is ever read. It supplies the stored values, including cdate
    ''' and cuser, which UpdateSlabMaster carries over. Dt_Allowance backs the allowance checkbox
    ''' grid, and its AcceptChanges and RejectChanges calls mark the last applied checkbox state.
    ''' </summary>
    Private Dt_SelectedMaster As New DataTable
    Private Dt_Allowance As New DataTable
#End Region

#Region " DataSet"
    Private objDataSet As DataSet
#End Region

#Region "DataTable"
    ''' <summary>
    ''' Dt_SalRange is the range table bound to dgvSalRange; Fill_Sal_Range appends to it and
    ''' AddSlabMaster_tra copies it. Dt_Allowance_Temp is a snapshot of Dt_Allowance taken on load
    ''' and on each Ok, and AddFormulaMaster saves from this snapshot, so checkbox edits not applied
    ''' with Ok are not saved.
    ''' </summary>
    Dim Dt_SalRange, Dt_Allowance_Temp As DataTable
#End Region

#Region "DataRow"
    Dim dr_SalRange As DataRow
#End Region

#Region "Date Variables"
    Dim date_cdate, date_mdate As Date
#End Region

    ''' <summary>
    ''' Set only while the allowance panel is open and the checkbox column has been edited; it makes
    ''' the next toggle of the panel ask whether to apply.
    ''' </summary>
    Dim blnApplyChange As Boolean = False
#End Region

#Region "Bordersession-Resizesession"
    ''' <summary>
    ''' Win32 imports for dragging by the header: releasing mouse capture and then sending a
    ''' non-client left-button-down on the caption makes Windows move the window as though its title
    ''' bar were being dragged.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias _
"SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Int32, _
ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias _
"ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
#End Region

#Region "User defined procedure"

    ''' <summary>
    ''' Prepares the form for the mode chosen in the constructor, then loads the allowance list and
    ''' the border handling; any exception is shown in a message box and the form stays open.
    ''' </summary>
    Private Sub frm_SlabMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            blnLoad = True

            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Dt_SalRange = New DataTable
            ' The calculation-mode combo and both type combos are filled by hand. Each type combo
            ' has Percent at index 0 and Amount at index 1, and Fill_Sal_Range and the
            ' SelectedIndexChanged handlers depend on that order.
            Dim dd(1) As MTGCComboBoxItem
            dd(0) = New MTGCComboBoxItem("Pay Rate", "", "", "")
            dd(1) = New MTGCComboBoxItem("Salary Paid", "", "", "")
            ddl_CalMode.Items.Clear()
            ddl_CalMode.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_CalMode.Items.AddRange(dd)
            ddl_CalMode.SelectedIndex = 0
            Dim e1(1) As MTGCComboBoxItem
            e1(0) = New MTGCComboBoxItem("Percent", "", "", "")
            e1(1) = New MTGCComboBoxItem("Amount", "", "", "")
            ddl_CalType.Items.Clear()
            ddl_CalType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_CalType.Items.AddRange(e1)
            ddl_CalType.SelectedIndex = 0
            Dim e2(1) As MTGCComboBoxItem
            e2(0) = New MTGCComboBoxItem("Percent", "", "", "")
            e2(1) = New MTGCComboBoxItem("Amount", "", "", "")
            ddl_DedType.Items.Clear()
            ddl_DedType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_DedType.Items.AddRange(e1)
            ddl_DedType.SelectedIndex = 0
            ' strCallType must have been set by the parameterized constructor; with the
            ' parameterless one it is Nothing, so ToUpper throws and the Catch shows the message.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Clear_Control(Me)

                ' This id is used here only to load an empty range set; AddSlabMaster fetches the
                ' id again just before the insert.
                intSlabId = LoadMaxSlabID()
                txt_SlabName.Text = strNewText
                txt_SlabName.Focus()
                txt_MinSalary.Text = "1"
                ' Loads whatever ranges are stored for the new id, which binds the grid and gives
                ' Dt_SalRange the columns that Fill_Sal_Range writes to.
                Fill_Grid_SalRange()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnLoad = False
                Fill_Data()
                blnNew = False
                pnl_Formula.Visible = False
                blnEdit = True
                txt_SlabName.Focus()
                ' The next range starts one above the last stored maximum, so a last maximum of
                ' 5000 gives a minimum of 5001. If no range is stored, Rows(-1) throws and the
                ' Catch reports it.
                txt_MinSalary.Text = Convert.ToInt32(Dt_SalRange.Rows(Dt_SalRange.Rows.Count - 1)("max_salary") + 1).ToString
                ' The same rule as btn_Add_Click and the delete handler: the type combos stay
                ' locked while any range exists.
                ddl_CalType.Enabled = False
                ddl_DedType.Enabled = False
            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_Data()
                Enable_False(Me)
                btn_Add.Visible = False
                btn_Save.Enabled = False
                dgvSalRange.Enabled = False
                pnl_Formula.Visible = False
                btn_SelectAllowance.Visible = False
                ddl_CalType.Enabled = False
                ddl_DedType.Enabled = False
                chk_IsActive.Enabled = False
            End If
            ' Runs in every mode, after intSlabId has its final value, because the allowance list
            ' is loaded for that id.
            CheckBox_AutoFill()
            blnLoad = False
            ' Outside the wizard, the form draws its own border and repaints on resize. Inside the
            ' wizard, save and exit are hidden, and btn_Save_Click skips its prompts.
            If Not m_Variable.blnWizardOn Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If
            ddl_CalMode.DropDownStyle = CustomComboBox.CustomDropDownStyle.Text
            ddl_CalType.DropDownStyle = CustomComboBox.CustomDropDownStyle.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the amounts against each other and then lets Fill_Sal_Range validate the range and
    ''' append it.
    ''' </summary>
    Private Sub btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add.Click
        Try
            If ddl_CalType.SelectedValue = "Amount" Then
                ' Val turns blank or non-numeric text into 0, so an empty maximum amount counts as
                ' 0. For example, allowance 500, deduction 100 and maximum 300 give 400 > 300, so
                ' the range is rejected.
                If Val(txt_Per_Amount.Text) - Val(txt_Ded_Amount.Text) > Val(txt_MaxAmount.Text) Then
                    MessageBox.Show("Allocation Amount cannot be greater than Maximum Amount ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_Per_Amount.Focus()
                    Exit Sub
                End If
            End If
            ' Applies in both modes. For example, allowance 10 with deduction 15 is rejected.
            If Val(txt_Per_Amount.Text) < Val(txt_Ded_Amount.Text) Then
                MessageBox.Show("Deduction cannot be greater than Allocation", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Ded_Amount.Focus()
                Exit Sub
            End If
            Fill_Sal_Range()
            dgvSalRange.DataSource = Dt_SalRange
            ' Once any range exists, both type combos are locked, so every range in the grid
            ' shares one percent/amount choice. They unlock only when the grid is empty again.
            If dgvSalRange.Rows.Count > 0 Then
                ddl_CalType.Enabled = False
            Else
                ddl_CalType.Enabled = True
            End If
            If dgvSalRange.Rows.Count > 0 Then
                ddl_DedType.Enabled = False
            Else
                ddl_DedType.Enabled = True
            End If
            txt_MaxSalary.Text = ""
            txt_Per_Amount.Text = ""
            txt_Ded_Amount.Text = ""
            txt_MaxSalary.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Appends one range row from the text boxes and moves the minimum forward. On any failed check
    ''' it returns without adding a row. Convert.ToInt32 on non-numeric text throws into the Catch.
    ''' </summary>
    Private Sub Fill_Sal_Range()
        Try
            If txt_MaxSalary.Text = "" Then
                MessageBox.Show("Please enter max", "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The maximum must be at least one above the minimum, so min 5001 with max 5001 is
            ' rejected.
            If Convert.ToInt32(txt_MaxSalary.Text) <= Convert.ToInt32(txt_MinSalary.Text) Then
                MessageBox.Show("Max must be greater than min", "Require !!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If txt_Per_Amount.Text <> "" Then
                ' Index 0 is Percent, so the cap of 100 applies only in percent mode; amount
                ' values are limited only by the text box length.
                If ddl_CalType.SelectedIndex = 0 Then
                    If Convert.ToInt32(txt_Per_Amount.Text) > 100 Then
                        MessageBox.Show("Percent value must be equal and less than 100", "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            If txt_Ded_Amount.Text <> "" Then
                If ddl_DedType.SelectedIndex = 0 Then
                    If Convert.ToInt32(txt_Ded_Amount.Text) > 100 Then
                        MessageBox.Show("Deduction % value must be equal and less than 100", "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            dr_SalRange = Dt_SalRange.NewRow
            dr_SalRange("min_salary") = txt_MinSalary.Text
            dr_SalRange("max_salary") = txt_MaxSalary.Text
            ' A blank allowance or deduction is stored as "0".
            dr_SalRange("per_amt") = IIf(String.IsNullOrEmpty(txt_Per_Amount.Text), "0", txt_Per_Amount.Text)
            dr_SalRange("ded_amt") = IIf(String.IsNullOrEmpty(txt_Ded_Amount.Text), "0", txt_Ded_Amount.Text)
            Dt_SalRange.Rows.Add(dr_SalRange)
            ' Adding 1–5000 sets the next minimum to 5001, which keeps the ranges contiguous and
            ' ascending.
            txt_MinSalary.Text = Convert.ToInt32(Dt_SalRange.Rows(Dt_SalRange.Rows.Count - 1)("max_salary") + 1).ToString

            txt_MaxSalary.Text = ""
            txt_Per_Amount.Text = ""
            txt_Ded_Amount.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the checks in a fixed order and returns False at the first failure, so the user sees
    ''' one problem at a time. Passing every check returns True.
    ''' </summary>
    Function CheckControl() As Boolean

        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        ' A False result from IsInvalidField counts as a failed field.
        If IsInvalidField(txt_SlabName, ep, "Slab Name is Required !", "Require!") = False Then
            Return False
        Else
            txt_SlabName.Focus()
        End If
        If IsInvalidField(txt_SlabFormula, ep, "Slab Formula is Required !", "Require!") = False Then
            Return False
        Else
            txt_SlabFormula.Focus()
        End If
        If IsInvalidField(ddl_CalMode, ep, "Please Select Calculation Mode !", "Calculation Mode Can't be blank") = False Then
            Return False
        Else
            ddl_CalMode.Focus()
        End If
        If IsInvalidField(ddl_CalType, ep, "Please Select Calculation Type !", "Calculation Type Can't be blank") = False Then
            Return False
        Else
            ddl_CalType.Focus()
        End If
        If IsInvalidField(ddl_DedType, ep, "Please Select Deduction Type !", "Deduction Type Can't be blank") = False Then
            Return False
        Else
            ddl_CalType.Focus()
        End If
        ' A True result from the name lookup blocks the save.
        If IsAlreadyExistCommonMaster(txt_SlabName.Text.Trim(), intSlabId.ToString()) = True Then
            MessageBox.Show("Please Check, Slab Name Already Exists...", "Duplicate Slab Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_SlabName.Focus()
            Return False
        End If
        ' At least one salary range is required before saving.
        If dgvSalRange.Rows.Count = 0 Then
            MessageBox.Show("Please make minimum 1 slab range", "Require !", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txt_MaxSalary.Focus()
            txt_MaxSalary.BackColor = Color.Yellow
            Return False
        End If
        ' When editing, a new applicable date in a different month or year must pass
        ' Validate_AppDate, which returns an error text; any non-empty text blocks the save. A
        ' change of day within the same month and year skips this check.
        If strCallType.ToUpper = "MODIFY" Then
            Dim dt_AppDate As Date = Dt_SelectedMaster.Rows(0)("date_apply")
            If (dt_AppDate.Month <> dtp_ApplicableDate.Value.Month) Or (dt_AppDate.Year <> dtp_ApplicableDate.Value.Year) Then
                strShowMessage = Validate_AppDate(CInt(Val(Dt_SelectedMaster.Rows(0)("id").ToString)), 0, Dt_SelectedMaster.Rows(0)("name").ToString, "SLAB", strDatabaseType)
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Asks BCLCommonMaster, for SLABMST, whether the trimmed text of txt_SlabName is already in
    ''' use, passing intSlabId as the id, and returns that answer as is.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(slabNm As String, strcompcode As String) As Boolean
        Using CommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SLABMST", strDatabaseType, 1)
            Return CommonMaster.IsAlreadyMasterName(txt_SlabName.Text.Trim(), intSlabId.ToString, 0, strDatabaseType, Nothing)
        End Using
    End Function

    ''' <summary>
    ''' Splits the formula text on '+' and builds one row per part, each tagged SLAB with the
    ''' current id; for example "3+7" gives two rows with alw_id 3 and 7. It does nothing when no
    ''' master row was passed or the formula is empty.
    ''' </summary>
    Private Sub fill_mstformula_tra()
        Dim dr As DataRow
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                Dim dtt As New DataTable
                dtt.Columns.Add("master_id", GetType(Integer))
                dtt.Columns.Add("alw_id", GetType(Integer))
                dtt.Columns.Add("master_tag", GetType(String))
                If String.IsNullOrEmpty(txt_SlabFormula.Text) Then
                    Return

                End If
                Dim strName = txt_SlabFormula.Text
                Dim datasplit() As String = strName.Split("+"c)

                For intRow = 0 To datasplit.Length - 1
                    dr = dtt.NewRow
                    dr("master_id") = intSlabId
                    dr("alw_id") = datasplit(intRow)
                    dr("master_tag") = "SLAB"
                    dtt.Rows.Add(dr)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Validates, asks for confirmation, then runs the three saves. The form closes only when all
    ''' three succeed; otherwise an error is shown and the form stays open.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then

                Exit Sub
            End If

            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' AndAlso stops at the first save that returns False, so later saves do not
                    ' run, and the result is False if any fails. AddSlabMaster must stay first
                    ' because it sets intSlabId, which the formula and range saves use.
                    If AddSlabMaster() = True AndAlso AddFormulaMaster() = True AndAlso AddSlabMaster_tra() = True Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Insert Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
                Exit Sub
            ElseIf blnEdit Then
                ' In wizard mode the update runs with no confirmation prompt and no success
                ' message.
                If m_Variable.blnWizardOn Then
                ElseIf MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                ' Uses the same short-circuit order as the insert path: the master row is updated
                ' before the formula rows and range rows are rewritten.
                If UpdateSlabMaster() = True AndAlso AddFormulaMaster() = True AndAlso AddSlabMaster_tra() = True Then
                    If Not m_Variable.blnWizardOn Then MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Error during Update Process !", "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the stored master values into the controls and loads the ranges for intSlabId. It
    ''' then queries usage to decide whether the applicable date may still change.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_SlabName.Text = Dt_SelectedMaster.Rows(0)("name")
                txt_MaxAmount.Text = IIf(String.IsNullOrEmpty(Dt_SelectedMaster.Rows(0)("max_amt").ToString()), "", Dt_SelectedMaster.Rows(0)("max_amt").ToString)
                ddl_CalMode.Text = Dt_SelectedMaster.Rows(0)("calc_mode").ToString
                ddl_CalType.Text = Dt_SelectedMaster.Rows(0)("calc_type").ToString
                txt_SlabFormula.Text = Dt_SelectedMaster.Rows(0)("formula_txt").ToString
                strFormula_ID = Dt_SelectedMaster.Rows(0)("formula_id").ToString
                txt_Remarks.Text = Dt_SelectedMaster.Rows(0)("remarks").ToString
                ' The stored is_active value is compared to True, and the result drives the
                ' checkbox.
                chk_IsActive.Checked = IIf(Dt_SelectedMaster.Rows(0)("is_active") = True, True, False)
                ' The date picker takes the stored date through its string form.
                dtp_ApplicableDate.Value = Dt_SelectedMaster.Rows(0)("date_apply").ToString
                Fill_Grid_SalRange()
            End If
            ' Disables the date picker when the SLABMST_USED query returns a Cnt above 0; the
            ' string is compared numerically. An empty result makes Rows(0) throw into the Catch.
            Dim Dt_Slab_Used As New DataTable
            Using SlabUsed As New BCLWorkforce.BCLCommonMaster(G_ConString, "SLABMST_USED", strDatabaseType, 1)
                Dt_Slab_Used = SlabUsed.GetMaster(intSlabId, strDatabaseType).Tables("Master_info")
                If Dt_Slab_Used.Rows(0)("Cnt").ToString > 0 Then
                    dtp_ApplicableDate.Enabled = False
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the ranges stored for intSlabId, rebinds the grid and defines its columns. The key
    ''' columns get a zero width argument and no header, and the four value columns get headers.
    ''' </summary>
    Private Sub Fill_Grid_SalRange()
        Try
            Using SalRange As New BCLWorkforce.BCLCommonMaster(G_ConString, "SLABMST_SLAB_RANGE", strDatabaseType, 1)
                Dt_SalRange = New DataTable
                Dt_SalRange = SalRange.GetMaster(intSlabId, strDatabaseType).Tables("Master_info")
                dgvSalRange.DataSource = Nothing
                dgvSalRange.DataSource = Dt_SalRange
                dgvSalRange.AutoGenerateColumns = False
                dgvSalRange.CreateTextBox("sno", "sno", 0, True, False)
                dgvSalRange.CreateTextBox("master_id", "", 0, True, False)
                dgvSalRange.CreateTextBox("date_apply", "", 0, True, False)
                dgvSalRange.CreateTextBox("master_tag", "", 0, True, False)
                dgvSalRange.CreateTextBox("min_salary", "Min. Salary", 100, False, True)
                dgvSalRange.CreateTextBox("max_salary", "Max. Salary", 100, False, True)
                dgvSalRange.CreateTextBox("per_amt", "Alw(Amt/%)", 100, False, True)
                dgvSalRange.CreateTextBox("ded_amt", "Ded(Amt/%)", 100, False, True)
                ' Sorting is turned off so grid row order stays the table's row order.
                ' AddSlabMaster_tra reads the grid by table index, and the delete rule assumes the
                ' last grid row is the highest range.
                dgvSalRange.Columns("min_salary").SortMode = DataGridViewColumnSortMode.NotSortable
                dgvSalRange.Columns("max_salary").SortMode = DataGridViewColumnSortMode.NotSortable
                dgvSalRange.Columns("per_amt").SortMode = DataGridViewColumnSortMode.NotSortable
                dgvSalRange.Columns("ded_amt").SortMode = DataGridViewColumnSortMode.NotSortable
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the allowance list for intSlabId into the checkbox grid, with status as the checkbox
    ''' column. It positions the hidden formula panel and takes the first snapshot for
    ''' AddFormulaMaster.
    ''' </summary>
    Sub CheckBox_AutoFill()
        Try
            Dt_Allowance = New DataTable
            Using Allowance As New BCLWorkforce.BCLCommonMaster(G_ConString, "SLABMST_FILL_ALLOWANCE", strDatabaseType, 1)
                Dt_Allowance = Allowance.GetMaster(intSlabId, strDatabaseType).Tables("Master_info")
            End Using
            dgv_Allowance.DataSource = Nothing
            dgv_Allowance.DataSource = Dt_Allowance
            dgv_Allowance.CreateCheckBox("status", "", 40, False, True, False, False)
            dgv_Allowance.CreateTextBox("sno", "", 0, True, False)
            dgv_Allowance.CreateTextBox("master_id", "Slab Id", 0, True, False)
            dgv_Allowance.CreateTextBox("alw_id", " Allowance Id", 0, True, False)
            dgv_Allowance.CreateTextBox("master_tag", "Tag", 0, True, False)
            dgv_Allowance.CreateTextBox("alw_name", "Allowance Name", 180, True, True)
            dgv_Allowance.Columns("alw_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Allowance.Columns("alw_name").SortMode = DataGridViewColumnSortMode.NotSortable
            ' The panel gets a fixed position and size and is brought to the front, so it overlays
            ' the form when shown.
            pnl_Formula.Location = New System.Drawing.Point(319, 190)
            pnl_Formula.Size = New System.Drawing.Size(230, 235)
            pnl_Formula.BringToFront()
            dgv_Allowance.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_Allowance.MultiSelect = False
            ' Without this snapshot, AddFormulaMaster would have no table to copy if the user
            ' saves without ever pressing Ok.
            Dt_Allowance_Temp = New DataTable
            Dt_Allowance_Temp = Dt_Allowance.Copy
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the allowance panel, using the button text "+" or "-" as the open/closed state.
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
            ' Pending checkbox edits are settled on the toggle. Yes applies them through
            ' btn_Ok_Click. No hides the panel, and RejectChanges restores the checkboxes to their
            ' state at the last AcceptChanges.
            If blnApplyChange = True Then
                If MessageBox.Show("Do you want to apply changes ?", "Confirmation !", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    btn_Ok_Click(sender, e)
                Else
                    pnl_Formula.Visible = False
                    Dt_Allowance.RejectChanges()
                End If
            End If
            ' Cleared in every case, so the next toggle does not ask again.
            blnApplyChange = False

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Marks pending changes only while the panel is open ("-") and only for column 0, the status
    ''' checkbox.
    ''' </summary>
    Private Sub dgv_Allowance_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Allowance.CellEndEdit
        Try
            If btn_SelectAllowance.Text.Trim = "+" Then
                Exit Sub
            End If
            ' Column 0 is the status checkbox column created first in CheckBox_AutoFill.
            If dgv_Allowance.CurrentCell.ColumnIndex = 0 Then
                blnApplyChange = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the checked allowances. It accepts the checkbox edits, refreshes the snapshot, and
    ''' rebuilds the formula text from the checked names and strFormula_ID from their ids.
    ''' </summary>
    Private Sub btn_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Ok.Click
        Try
            Dim Dt_Allow As New DataTable
            Dim strFinal As String = String.Empty
            Dim strFinal1 As String = String.Empty
            Dim int_Chk As Integer = 0
            strFinal1 = Nothing
            ' Cleared first, so with nothing checked the formula stays empty, while strFormula_ID
            ' keeps its old value.
            txt_SlabFormula.Text = Nothing
            Dt_Allowance.AcceptChanges()
            Dt_Allowance_Temp = New DataTable
            Dt_Allowance_Temp = Dt_Allowance.Copy
            Dt_Allowance_Temp.DefaultView.RowFilter = "status=1"
            Dt_Allow = Dt_Allowance_Temp.DefaultView.ToTable
            ' Names are joined with '+' and ids with ','. The trailing separator is cut after each
            ' row, so checking A (id 3) and B (id 7) leaves "A+B" and "3,7".
            For intRow As Integer = 0 To Dt_Allow.Rows.Count - 1
                int_Chk = IIf(IsDBNull(Dt_Allow.Rows(intRow)("status")), 0, Dt_Allow.Rows(intRow)("status")).ToString
                If int_Chk = 1 Or int_Chk = -1 Then
                    strFinal = strFinal & Dt_Allow.Rows(intRow)("alw_name").ToString & "+"
                    strFinal1 = strFinal1 & Dt_Allow.Rows(intRow)("alw_id").ToString & ","

                    Dim result As String = strFinal.Substring(0, strFinal.Length - 1)
                    txt_SlabFormula.Text = result
                    Dim result1 As String = strFinal1.Substring(0, strFinal1.Length - 1)
                    strFormula_ID = result1
                End If
            Next
            pnl_Formula.Visible = False
            btn_SelectAllowance.Text = "+"
            blnApplyChange = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the id of the row in Dt_SelectedMaster whose name equals the trimmed slab name, and
    ''' sets intSlabId to it, or to 0 when no row matches.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            ' Single quotes are doubled so a name containing an apostrophe does not break the
            ' Select filter expression.
            Dim dr() As DataRow = Dt_SelectedMaster.Select("name='" & txt_SlabName.Text.Trim().Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intSlabId = Convert.ToInt32(dr(0)("id").ToString())
            Else
                intSlabId = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the master row under a freshly fetched id. It returns True on success; on any error
    ''' it shows the message and returns the Boolean default, False.
    ''' </summary>
    Function AddSlabMaster() As Boolean
        Try
            ' Stored in intSlabId so that AddFormulaMaster and AddSlabMaster_tra, which run next,
            ' write their rows under the same id.
            intSlabId = LoadMaxSlabID()


            Using Device As New BCLWorkforce.BCLCommonMaster(G_ConString, "SLABMST", strDatabaseType, 1)
                objDataSet = Device.GetNewMasterDS
                Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow
                dr("id") = intSlabId
                dr("name") = Trim(txt_SlabName.Text.Trim())
                ' A blank maximum amount is saved as 0.
                dr("max_amt") = IIf(String.IsNullOrEmpty(txt_MaxAmount.Text), 0, txt_MaxAmount.Text.Trim())
                dr("calc_mode") = ddl_CalMode.Text
                dr("calc_type") = ddl_CalType.Text
                dr("ded_type") = ddl_DedType.Text
                dr("formula_txt") = Trim(txt_SlabFormula.Text.Trim())
                dr("formula_id") = strFormula_ID
                dr("remarks") = Trim(txt_Remarks.Text.Trim())
                dr("is_active") = IIf(chk_IsActive.Checked = True, 1, 0)
                ' A new record has a creation date and user; its modification fields are left
                ' null.
                dr("cdate") = System.DateTime.Now
                dr("mdate") = DBNull.Value
                dr("cuser") = intGlobalUserID
                dr("muser") = DBNull.Value
                objDataSet.Tables("Master_info").Rows.Add(dr)
                ' A False result is turned into an exception, so the Catch shows the message and
                ' the function returns False.
                If Device.AddMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Slab Master Failed")

            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes the edited values over the record with id intSlabId. It keeps the original creation
    ''' date and user from Dt_SelectedMaster row 0, and records the current time and user as the
    ''' modifier. On error it returns False.
    ''' </summary>
    Function UpdateSlabMaster() As Boolean
        Try
            date_cdate = Dt_SelectedMaster.Rows(0)("cdate")
            int_cuser = Dt_SelectedMaster.Rows(0)("cuser")

            Using Device As New BCLWorkforce.BCLCommonMaster(G_ConString, "SLABMST", strDatabaseType, 1)
                objDataSet = Device.GetNewMasterDS
                Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow
                dr("id") = intSlabId
                dr("name") = Trim(txt_SlabName.Text.Trim())
                dr("max_amt") = IIf(String.IsNullOrEmpty(txt_MaxAmount.Text), 0, txt_MaxAmount.Text.Trim())
                dr("calc_mode") = ddl_CalMode.Text.Trim()
                dr("calc_type") = ddl_CalType.Text.Trim()
                dr("ded_type") = ddl_DedType.Text.Trim()
                dr("formula_txt") = Trim(txt_SlabFormula.Text.Trim())
                dr("formula_id") = strFormula_ID
                dr("remarks") = Trim(txt_Remarks.Text.Trim())
                dr("is_active") = IIf(chk_IsActive.Checked = True, 1, 0)
                dr("cdate") = date_cdate
                dr("mdate") = Date.Now
                dr("cuser") = int_cuser
                dr("muser") = intGlobalUserID
                objDataSet.Tables("Master_info").Rows.Add(dr)
                If Device.UpdateMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Update Slab Master Failed")

            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Saves the checked allowances from the Dt_Allowance_Temp snapshot as formula rows for
    ''' intSlabId. It returns False on any error.
    ''' </summary>
    Function AddFormulaMaster() As Boolean
        Try
            Dim dtt As New DataTable
            Dim dtt1 As New DataTable
            dtt = Dt_Allowance_Temp.Copy
            ' Only rows with status 1 are kept, and the two display columns, status and alw_name,
            ' are dropped before the bulk insert.
            dtt.DefaultView.RowFilter = "status=1"
            dtt1 = dtt.DefaultView.ToTable()
            dtt1.Columns.Remove("status")
            dtt1.Columns.Remove("alw_name")
            dtt1.AcceptChanges()
            ' The delete text targets this slab's existing SLAB-tagged formula rows and is passed
            ' to BulkInsert_tran together with the new rows. The id is joined in as a number.
            Dim strDelFormula As String = "Delete from mstformula_tra where master_id=" & intSlabId & " and master_tag='SLAB' "
            If strDatabaseType.ToUpper = "ORACLE" Then
                ' For Oracle, sno values are numbered onward from the fetched value: a lookup of
                ' 40 with three rows gives 40, 41 and 42. For other database types the copied sno
                ' values stay as they are.
                Dim dr_Max_Sno As Long = LoadMaxSlabFormula_Sno() - 1
                For intRow_Nos = 0 To dtt1.Rows.Count - 1
                    dr_Max_Sno = dr_Max_Sno + 1
                    dtt1.Rows(intRow_Nos)("sno") = dr_Max_Sno
                Next
                dtt1.AcceptChanges()
            End If

            Using Device As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                If Not Device.BulkInsert_tran(dtt1, "mstformula_tra", strDelFormula, strDatabaseType) Then Throw New Exception("Update Slab Master Failed")
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the range rows for intSlabId from a copy of Dt_SalRange, filling each row from the
    ''' grid. It returns False on any error.
    ''' </summary>
    Function AddSlabMaster_tra() As Boolean
        Try
            Dim dtt As New DataTable
            dtt = Dt_SalRange.Copy
            Dim strDelSlab_tra As String = "Delete from slab_master_tra where master_id=" & intSlabId & " and master_tag='SLAB'  "

            Dim dr_Max_Sno As Long = 0
            If strDatabaseType.ToUpper = "ORACLE" Then dr_Max_Sno = LoadMaxSlabMasterTra_Sno() - 1
            For intRow = 0 To dtt.Rows.Count - 1
                If strDatabaseType.ToUpper = "ORACLE" Then
                    ' For Oracle the sno is fetched once, so the first row gets the returned
                    ' value and each later row adds one.
                    dr_Max_Sno = dr_Max_Sno + 1
                    dtt.Rows(intRow)("sno") = dr_Max_Sno
                End If
                ' Every copied row gets the current id, the date picker's text and the SLAB tag.
                ' The amounts are read from the grid row with the same index, which relies on the
                ' grid and the table being in the same order.
                dtt.Rows(intRow)("master_id") = intSlabId
                dtt.Rows(intRow)("date_apply") = dtp_ApplicableDate.Text.Trim()
                dtt.Rows(intRow)("master_tag") = "SLAB"
                ' Empty grid cells are written as 0.
                dtt.Rows(intRow)("min_salary") = IIf(String.IsNullOrEmpty(dgvSalRange.Rows(intRow).Cells("min_salary").Value.ToString), 0, dgvSalRange.Rows(intRow).Cells("min_salary").Value.ToString())
                dtt.Rows(intRow)("max_salary") = IIf(String.IsNullOrEmpty(dgvSalRange.Rows(intRow).Cells("max_salary").Value.ToString), 0, dgvSalRange.Rows(intRow).Cells("max_salary").Value.ToString())
                dtt.Rows(intRow)("per_amt") = IIf(String.IsNullOrEmpty(dgvSalRange.Rows(intRow).Cells("per_amt").Value.ToString), 0, dgvSalRange.Rows(intRow).Cells("per_amt").Value.ToString())
                dtt.Rows(intRow)("ded_amt") = IIf(String.IsNullOrEmpty(dgvSalRange.Rows(intRow).Cells("ded_amt").Value.ToString), 0, dgvSalRange.Rows(intRow).Cells("ded_amt").Value.ToString())
            Next
            dtt.AcceptChanges()
            Using Device As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                If Not Device.BulkInsert_tran(dtt, "slab_master_tra", strDelSlab_tra, strDatabaseType) Then Throw New Exception("Update Slab Master Failed")
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' A failed lookup throws to the caller, so a save stops.
    ''' </summary>
    Public Function LoadMaxSlabID() As Integer
        Using oCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SLABMST", strDatabaseType, 1)
            Try
                Return oCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function
    ''' <summary>
    ''' If the lookup fails, the message is shown and the function returns the Integer default, 0,
    ''' so AddFormulaMaster then numbers its Oracle rows from 0.
    ''' </summary>
    Public Function LoadMaxSlabFormula_Sno() As Integer
        Using oCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SLAB_FORMULA_MAX_SNO", strDatabaseType, 1)
            Try
                Return oCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Works like LoadMaxSlabFormula_Sno: on failure it returns 0, and AddSlabMaster_tra then
    ''' starts its Oracle numbering at 0.
    ''' </summary>
    Public Function LoadMaxSlabMasterTra_Sno() As Integer
        Using oCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SLAB_MASTER_TRA_MAX_SNO", strDatabaseType, 1)
            Try
                Return oCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

#End Region

#Region "User defined function"


#End Region

#Region "User defined Constructor"
    ''' <summary>
    ''' Leaves strCallType, the id and the selected master row unset, so Load cannot pick a mode.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the mode, the record id, the selected master row, the text for a new name and the
    ''' database type before the controls are built. The type defaults to "SQL", and only "ORACLE"
    ''' changes how sno values are assigned.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        MyBase.New()
        strCallType = CallType
        strNewText = strAddText
        intSlabId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
#End Region

#Region "Bender"
    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue frame when the form itself is painted, then forces a garbage
    ''' collection.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control
        ctrl = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            ' Width - 1 and Height - 1 keep the right and bottom edges of the rectangle inside the
            ' drawable area.
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        System.GC.Collect()
    End Sub
    ''' <summary>
    ''' Repaints the whole form on resize so the border from BorderPaint follows the new size. This
    ''' overload takes event arguments and calls the base Invalidate.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange = True Then Exit Sub
        MyBase.Invalidate()
    End Sub
#End Region

    ''' <summary>
    ''' In wizard mode this does nothing; otherwise the header panel acts as a title bar for
    ''' dragging the form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub


    ''' <summary>
    ''' A right-click on the last row selects it, stores its index in intIndex and opens the delete
    ''' menu. Clicks on other rows are refused, so the remaining ranges stay contiguous from the
    ''' first minimum.
    ''' </summary>
    Private Sub dgvSalRange_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvSalRange.CellMouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If dgvSalRange.Rows.Count = 0 Or e.RowIndex < 0 Then Exit Sub
            If e.RowIndex <> dgvSalRange.Rows.Count - 1 Then
                MessageBox.Show("Select only last row to delete", "Alert !", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            dgvSalRange.Rows(e.RowIndex).Selected = True
            intIndex = e.RowIndex
            dgvSalRange.CurrentCell = dgvSalRange.Rows(e.RowIndex).Cells(e.ColumnIndex)
            CMS_SlabMaster.Show(dgvSalRange, e.Location)
            CMS_SlabMaster.Show(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Changing the type clears the allowance value and sets its length: 3 characters for percent
    ''' (the cap of 100 is checked in Fill_Sal_Range) and 8 for amount.
    ''' </summary>
    Private Sub ddl_CalType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_CalType.SelectedIndexChanged
        If ddl_CalType.SelectedIndex = 0 Then
            lbl_PerAmt.Text = "Percent"
            txt_Per_Amount.Text = ""
            txt_Per_Amount.MaxLength = 3
        ElseIf ddl_CalType.SelectedIndex = 1 Then
            lbl_PerAmt.Text = "Amount"
            txt_Per_Amount.Text = ""
            txt_Per_Amount.MaxLength = 8
        End If
    End Sub


    ''' <summary>
    ''' Works like the allowance handler, but keeps the current deduction text.
    ''' </summary>
    Private Sub ddl_DedType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_DedType.SelectedIndexChanged
        If ddl_DedType.SelectedIndex = 0 Then
            lbl_Deduction.Text = "Ded. Percent"
            txt_Ded_Amount.MaxLength = 3
        ElseIf ddl_DedType.SelectedIndex = 1 Then
            lbl_Deduction.Text = "Ded. Amount"
            txt_Ded_Amount.MaxLength = 8
        End If
    End Sub


    ''' <summary>
    ''' Removes the range picked by right-click, recomputes the next minimum and unlocks the type
    ''' combos once the grid is empty.
    ''' </summary>
    Private Sub DeleteAltDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAltDToolStripMenuItem.Click
        Try
            If dgvSalRange.Rows(intIndex).IsNewRow = False Then
                dgvSalRange.Rows.RemoveAt(intIndex)
                ' Removing a bound grid row only marks its table row as deleted; AcceptChanges
                ' drops it, so the lookup below reads only the rows that remain. With 1–5000 and
                ' 5001–10000, deleting the last row sets the minimum back to 5001, and deleting
                ' the only row resets it to 1.
                Dt_SalRange.AcceptChanges()
                If dgvSalRange.Rows.Count = 0 Then
                    txt_MinSalary.Text = "1"
                Else
                    txt_MinSalary.Text = Convert.ToInt32(Dt_SalRange.Rows(Dt_SalRange.Rows.Count - 1)("max_salary") + 1).ToString
                End If

            End If
            If dgvSalRange.Rows.Count > 0 Then
                ddl_CalType.Enabled = False
            Else
                ddl_CalType.Enabled = True
            End If
            If dgvSalRange.Rows.Count > 0 Then
                ddl_DedType.Enabled = False
            Else
                ddl_DedType.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
