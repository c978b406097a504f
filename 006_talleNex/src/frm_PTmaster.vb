' Lets the user create, modify or view a PT master record: header fields, a grid of contiguous
' salary slabs, and an optional formula built from checked allowances. The constructor stores the
' call type, tag, selected record and database type, and Load builds the slab table and fills the
' controls for the chosen mode. Save runs CheckControl, writes the header through AddPTMaster or
' UpdatePTMaster, then replaces the slab rows through AddPTMaster_tra and the formula rows through
' AddFormulaMaster. The field intPtId ties these together: it is the master id written into slab
' and formula rows and used in their delete statements, so it must be set before any of those
' saves run.
Imports System.Data
Imports System.Data.Common
Imports System.Runtime.InteropServices
Imports BCLWorkforce

Public Class frm_PTmaster
    ''' <summary>
    ''' Holds "NEW", "MODIFY" or "VIEW", compared upper-cased in Load and CheckControl; any other
    ''' value gets only the setup shared by all modes.
    ''' </summary>
    Private strCallType As String
    Private strFormHeader As String
    Private strNewText As String
    ''' <summary>
    ''' Tag passed to BCLCommonMaster for the insert, the update and the duplicate-name check, and
    ''' shown in their failure messages.
    ''' </summary>
    Private strFormTag As String
    ''' <summary>
    ''' Text returned by Validate_AppDate; a non-empty value stops CheckControl.
    ''' </summary>
    Private strShowMessage As String

    Private intMasterId As Integer
    Private intUserID As Integer
    Private intApplied As Integer
    ''' <summary>
    ''' Master id. In modify and view it comes from the selected row; in new mode AddPTMaster sets
    ''' it from GetMaxMasterID. Slab and formula rows are stamped with it, and the loads and deletes
    ''' filter on it.
    ''' </summary>
    Private intPtId As Integer

    Private i As Integer
    ''' <summary>
    ''' Row picked by a right-click in the slab grid; the delete handler checks that it is still the
    ''' last row.
    ''' </summary>
    Private intIndex As Integer
    ''' <summary>
    ''' Loop counter used by AddPTMaster_tra.
    ''' </summary>
    Private j As Integer
    ''' <summary>
    ''' The record being modified or viewed; only row 0 is read. The constructor replaces it with
    ''' its argument, which may be Nothing in new mode.
    ''' </summary>
    Private Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' Slab rows bound to dgv_SalRange. slab() builds it empty; Fill_Range_Grid replaces it with
    ''' saved rows in modify and view.
    ''' </summary>
    Private Dt_SalRange As New DataTable
    ''' <summary>
    ''' Allowance list with a "status" check column, loaded by CheckBox_AutoFill; checked rows form
    ''' the formula.
    ''' </summary>
    Private Dt_Allowance As New DataTable
    ''' <summary>
    ''' State list behind ddl_state, used to map a state name to its id and back.
    ''' </summary>
    Private Dt_ptState As New DataTable
    Private strDatabaseType As String
    Private blnLoad As Boolean
    Private blnNew As Boolean
    Private blnEdit As Boolean
    Private blnVisible As Boolean
    Private blnAdd As Boolean
    ''' <summary>
    ''' Set when an allowance check cell is edited while the panel is open. Closing the panel then
    ''' asks whether to apply the change.
    ''' </summary>
    Private blnApplyChange As Boolean
    ''' <summary>
    ''' Set by the OK button; once it is true, fill_chkBox also closes the formula panel.
    ''' </summary>
    Private blnOk As Boolean
    Private objDataset As DataSet
    Private objAllowDataset As DataSet
    Private intFormulaSlabId As Integer
    Private intStateID As Integer
    Private strSlabName As String
    Private strQuery As String
    Private Dt_Record As New DataTable
    Private Dt_Filter As New DataTable
    ''' <summary>
    ''' Built by fill_chkBox: allowance names joined with "+", and ids joined with ",". The trailing
    ''' separator is cut off before use.
    ''' </summary>
    Private strallowformula As String = String.Empty
    Private strformulaID As String = String.Empty
    Private formulaID As String
    ''' <summary>
    ''' Comma-separated allowance ids saved as formula_id. It is set from the loaded record or by
    ''' fill_chkBox.
    ''' </summary>
    Private strFormulaId2 As String
    Private strQuery2 As String
    Private strAllDed As String

    ''' <summary>
    ''' slab() runs first so that an empty, typed Dt_SalRange exists before a range can be added in
    ''' new mode. Modify and view then replace that table through Fill_Range_Grid. Those two modes
    ''' need row 0 of Dt_SelectedMaster with an "id" column.
    ''' </summary>
    Private Sub frm_PTmaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            slab()
            lbl_Header.Text = strFormHeader
            ' In new mode intPtId is still 0, so CheckBox_AutoFill loads the allowance list for id
            ' 0 and the first slab starts at 1.
            If strCallType.ToUpper = "NEW" Then

                blnNew = True
                blnEdit = False
                txt_ptname.Focus()
                fill_combo()
                txt_minsal.Text = 1
                fill_State()
                CheckBox_AutoFill()

            ElseIf strCallType.ToUpper = "MODIFY" Then

                fill_combo()
                ' Must be set before Fill_Data, Fill_Range_Grid and CheckBox_AutoFill, because
                ' each of them loads by intPtId.
                intPtId = Dt_SelectedMaster.Rows(0).Item("id")
                blnNew = False
                blnEdit = True
                Fill_Data()
                Fill_Range_Grid()
                txt_ptname.Focus()
                ' Locks the two deduction-type combos when the loaded record already has slabs.
                ddl_Disable()
                CheckBox_AutoFill()

            ElseIf strCallType.ToUpper = "VIEW" Then

                fill_combo()
                intPtId = Dt_SelectedMaster.Rows(0).Item("id")
                Fill_Data()
                Fill_Range_Grid()
                ' Enable_False is followed by explicit disables of the grid and buttons, and the
                ' next-min box is cleared because no range can be added.
                Enable_False(Me)
                dgv_SalRange.Enabled = False
                btn_Save.Enabled = False
                btn_SelectAllowance.Enabled = False
                chk_isactive.Enabled = False
                btn_addrange.Enabled = False
                txt_minsal.Text = ""
            End If
            ' Disabled in every mode; fill_combo gives it the single item "Monthly Income".
            ddl_saltaxslab.Enabled = False
            'If form is called from wizard, then do not draw the border and make save control invisible
            If m_Variable.blnWizardOn = False Then
                ' Paint draws the border. Resize invalidates the form so the border is redrawn at
                ' the new size.
                AddHandler Me.Paint, New System.Windows.Forms.PaintEventHandler(AddressOf BorderPaint)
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
    ''' Asks BCLCommonMaster, with tag "PTMST", for the next master id. If the call throws, a
    ''' message is shown and the function returns 0, the Integer default.
    ''' </summary>
    Public Function LoadMaxPTId() As Integer
        Using BSLCommonMaster As New BCLCommonMaster(m_Variable.G_ConString, "PTMST", strDatabaseType, 1)
            Try
                LoadMaxPTId = BSLCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString())
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Loads fixed item lists. Each combo is cleared before items are added, so repeated calls do
    ''' not duplicate entries. The labels here ("Formula Based", "Amount", "Percent") are the
    ''' strings other handlers compare SelectedValue against.
    ''' </summary>
    Public Sub fill_combo()

        Try

            Dim MTGCListTextValue(1) As MTGCComboBoxItem
            MTGCListTextValue(0) = New MTGCComboBoxItem("No", "", "", "")
            MTGCListTextValue(1) = New MTGCComboBoxItem("Yes", "", "", "")
            ddl_xmpt.SelectedIndex = -1
            ddl_xmpt.Items.Clear()
            ddl_xmpt.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
            ddl_xmpt.Items.AddRange(MTGCListTextValue)
            ' The disabled-exemption combo defaults to its second item; the other combos default
            ' to their first item.
            ddl_xmpt.SelectedIndex = 1

            Dim MTGCListTextValue2(1) As MTGCComboBoxItem
            MTGCListTextValue2(0) = New MTGCComboBoxItem("Basic", "", "", "")
            MTGCListTextValue2(1) = New MTGCComboBoxItem("Formula Based", "", "", "")
            ddl_dedpton.Items.Clear()
            ddl_dedpton.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
            ddl_dedpton.Items.AddRange(MTGCListTextValue2)
            ddl_dedpton.SelectedIndex = 0


            Dim MTGCListTextValue4(0) As MTGCComboBoxItem
            MTGCListTextValue4(0) = New MTGCComboBoxItem("Monthly Income", "", "", "")
            ddl_saltaxslab.Items.Clear()
            ddl_saltaxslab.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
            ddl_saltaxslab.Items.AddRange(MTGCListTextValue4)
            ddl_saltaxslab.SelectedIndex = 0

            Dim MTGCListTextValue3(1) As MTGCComboBoxItem

            MTGCListTextValue3(0) = New MTGCComboBoxItem("Amount", "", "", "")
            MTGCListTextValue3(1) = New MTGCComboBoxItem("Percent", "", "", "")
            ddl_Ded_Type.SelectedIndex = -1
            ddl_Ded_Type.Items.Clear()
            ddl_Ded_Type.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
            ddl_Ded_Type.Items.AddRange(MTGCListTextValue3)
            ddl_Ded_Type.SelectedIndex = 0


            ' Reuses the same Amount/Percent item array as ddl_Ded_Type.
            ddl_AddDedType.SelectedIndex = -1
            ddl_AddDedType.Items.Clear()
            ddl_AddDedType.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
            ddl_AddDedType.Items.AddRange(MTGCListTextValue3)
            ddl_AddDedType.SelectedIndex = 0


            Dim MTGCListValue12(1) As MTGCComboBoxItem
            MTGCListValue12(0) = New MTGCComboBoxItem("Payable Rate", "", "", "")
            MTGCListValue12(1) = New MTGCComboBoxItem("Paid Salary", "", "", "")
            ddl_Calc_Mode.SelectedIndex = -1
            ddl_Calc_Mode.Items.Clear()
            ddl_Calc_Mode.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
            ddl_Calc_Mode.Items.AddRange(MTGCListValue12)
            ddl_Calc_Mode.SelectedIndex = 0


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A range is added only when max salary is filled and both boxes parse as integers with max
    ''' &gt; min. For example, min 1 and max 10000 adds the row 1–10000, and slab_txtbox then sets
    ''' the next min to 10001. Input such as "10000.5" fails TryParse and shows the warning.
    ''' </summary>
    Private Sub btn_addrange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_addrange.Click


        'mandatory validation
        If IsInvalidField(txt_maxsal, ep, "Please Enter Max. salary !", "Name Can't be Blank") = False Then Exit Sub

        blnAdd = True
        Dim intMax As Integer
        Dim intMin As Integer
        If Integer.TryParse(txt_maxsal.Text.Trim, intMax) AndAlso Integer.TryParse(txt_minsal.Text.Trim, intMin) AndAlso intMax > intMin Then
            fill_range()
            slab_txtbox()
            txt_maxsal.Focus()
        Else
            MessageBox.Show("Max. salary should be more than min. salary", "Payroll validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ' Runs even when validation failed; the type combos stay locked as long as the grid has
        ' rows.
        ddl_Disable()
    End Sub

    ''' <summary>
    ''' With any slab present, the deduction type and additional-deduction type cannot change under
    ''' existing rates. Deleting the last slab unlocks them again.
    ''' </summary>
    Public Sub ddl_Disable()
        If dgv_SalRange.Rows.Count > 0 Then
            ddl_Ded_Type.Enabled = False
            ddl_AddDedType.Enabled = False
        Else
            ddl_Ded_Type.Enabled = True
            ddl_AddDedType.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only the last slab may be removed, so min/max ranges stay contiguous. A right-click on any
    ''' other row only shows a notice.
    ''' </summary>
    Private Sub dgv_SalRange_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_SalRange.CellMouseUp
        If e.Button = MouseButtons.Right Then
            If dgv_SalRange.Rows.Count = 0 Or e.RowIndex < 0 Then Exit Sub
            If e.RowIndex <> dgv_SalRange.Rows.Count - 1 Then
                MessageBox.Show("Select only last row to delete", "Alert !", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                dgv_SalRange.Rows(e.RowIndex).Selected = True
                intIndex = e.RowIndex
                dgv_SalRange.CurrentCell = dgv_SalRange.Rows(e.RowIndex).Cells(e.ColumnIndex)
                cms_deleterow.Show(dgv_SalRange, e.Location)
                cms_deleterow.Show(Cursor.Position)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks intIndex again because rows may change between the right-click and the menu click.
    ''' </summary>
    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        Try
            cms_deleterow.Hide()
            Dim res As DialogResult
            If intIndex = (dgv_SalRange.Rows.Count - 1) Then
                res = MessageBox.Show("Do you want delete selected row ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

                If res = Windows.Forms.DialogResult.Yes Then
                    ' Removing a bound grid row deletes its DataRow. AcceptChanges then drops that
                    ' row from Dt_SalRange.Rows, so the count and the "last row" lookup below no
                    ' longer see it. For example, with slabs 1–10000 and 10001–20000, deleting the
                    ' second slab sets the next min back to 10001.
                    dgv_SalRange.Rows.RemoveAt(dgv_SalRange.Rows.Count - 1)
                    Dt_SalRange.AcceptChanges()
                    If dgv_SalRange.Rows.Count = 0 Then
                        txt_minsal.Text = 1
                    Else
                        txt_minsal.Text = Dt_SalRange.Rows(Dt_SalRange.Rows.Count - 1)("max_salary") + 1
                    End If
                    ddl_Disable()
                End If
            Else
                MessageBox.Show("Delete last row...", "Alert !", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces all of this master's slabs. A delete of its existing PTSLAB rows is passed,
    ''' together with the table, to BulkInsert_tran. A failure is reported in a message box, and the
    ''' function then returns False.
    ''' </summary>
    Public Function AddPTMaster_tra() As Boolean
        Dim strSlabQuery As String
        Dim Bsldev As BCLDevice
        Try
            strSlabQuery = "Delete from pt_master_tra where master_id=" & intPtId & " and master_tag='PTSLAB'  "

            ' Restamps master_id on every row. In new mode the rows were added while intPtId was
            ' still 0, before AddPTMaster assigned the real id.
            For j = 0 To Dt_SalRange.Rows.Count - 1
                Dt_SalRange.Rows(j)("master_id") = intPtId
            Next

            Bsldev = New BCLDevice(m_Variable.G_ConString, Nothing, strDatabaseType)
            Try
                If Bsldev.BulkInsert_tran(Dt_SalRange, "pt_master_tra", strSlabQuery, strDatabaseType) = False Then
                    Throw New Exception("Update PT Slab  Failed")
                Else
                    Return True
                End If
            Finally
                If Bsldev IsNot Nothing Then
                    DirectCast(Bsldev, IDisposable).Dispose()
                End If
            End Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds the empty slab table with the same columns that AddPTMaster_tra writes to
    ''' pt_master_tra, master_id being non-null. It then binds the grid and adds its columns.
    ''' Sorting is turned off so row order stays the slab order that the last-row rules depend on.
    ''' </summary>
    Private Sub slab()
        Try
            blnLoad = True
            Dt_SalRange = New DataTable
            Dim clm As DataColumn
            clm = New DataColumn("sno", Type.GetType("System.Int32"))
            clm.AllowDBNull = True
            Dt_SalRange.Columns.Add(clm)

            clm = New DataColumn("min_salary", Type.GetType("System.Int32"))
            clm.AllowDBNull = True
            Dt_SalRange.Columns.Add(clm)

            clm = New DataColumn("max_salary", Type.GetType("System.Int32"))
            clm.AllowDBNull = True
            Dt_SalRange.Columns.Add(clm)

            clm = New DataColumn("ded_rate", Type.GetType("System.Decimal"))
            clm.AllowDBNull = True
            Dt_SalRange.Columns.Add(clm)

            clm = New DataColumn("max_year_ded", Type.GetType("System.Int32"))
            clm.AllowDBNull = True
            Dt_SalRange.Columns.Add(clm)

            clm = New DataColumn("additional_ded", Type.GetType("System.Decimal"))
            clm.AllowDBNull = True
            Dt_SalRange.Columns.Add(clm)

            clm = New DataColumn("master_id", Type.GetType("System.Int32"))
            clm.AllowDBNull = False
            Dt_SalRange.Columns.Add(clm)

            clm = New DataColumn("master_tag", Type.GetType("System.String"))
            clm.AllowDBNull = True
            clm.MaxLength = 10
            Dt_SalRange.Columns.Add(clm)

            dgv_SalRange.DataSource = Nothing
            dgv_SalRange.DataSource = Dt_SalRange
            dgv_SalRange.AutoGenerateColumns = False
            dgv_SalRange.CreateTextBox("sno", "", 0, True, False)
            dgv_SalRange.CreateTextBox("min_salary", "Min. Salary", 150, True, True)
            dgv_SalRange.CreateTextBox("max_salary", "Max. Salary", 150, True, True)
            dgv_SalRange.CreateTextBox("ded_rate", "Ded. Rate", 150, True, True)
            dgv_SalRange.CreateTextBox("max_year_ded", "Max. Year for Ded.", 0, True, False)
            dgv_SalRange.CreateTextBox("additional_ded", "Additional Deduction", 150, True, True)
            dgv_SalRange.CreateTextBox("master_id", "Master id", 0, True, False)
            dgv_SalRange.CreateTextBox("master_tag", "Master Tag", 0, True, False)
            dgv_SalRange.Columns("min_salary").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_SalRange.Columns("max_salary").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_SalRange.Columns("ded_rate").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_SalRange.Columns("max_year_ded").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_SalRange.Columns("additional_ded").SortMode = DataGridViewColumnSortMode.NotSortable



        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads states with tag "PTSTATE" and shows the "name" column. Any error is swallowed, which
    ''' leaves the list empty.
    ''' </summary>
    Public Sub fill_State()
        Try
            Dt_ptState = New DataTable
            Using BSLCommonMaster As New BCLCommonMaster(m_Variable.G_ConString, "PTSTATE", strDatabaseType, 1)
                Dt_ptState = BSLCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                ddl_state.LoadingType = CustomComboBox.CaricamentoCombo.TDS_Combo
                ddl_state.SourceDataString = New String() {"name"}
                ddl_state.SourceDataTable = Dt_ptState
                ddl_state.SelectedIndex = 0
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Finds the id of the typed state. Single quotes in the name are doubled so the Select filter
    ''' stays valid. When nothing matches, intStateID keeps its earlier value, which is 0 at first.
    ''' </summary>
    Public Sub Get_State_Id()
        Try
            Dim rowarr() As DataRow
            rowarr = Dt_ptState.Select("name='" & ddl_state.Text.Trim.Replace("'", "''") & "'")
            If rowarr.Length > 0 Then
                intStateID = rowarr(0)("id").ToString
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the state list, then selects the name whose id equals the record's state_id. If
    ''' nothing matches, ddl_state keeps whatever fill_State selected.
    ''' </summary>
    Public Sub Get_StateName()
        fill_State()
        Dim rowarr() As DataRow
        rowarr = Dt_ptState.Select("id='" & Dt_SelectedMaster.Rows(0)("state_id").ToString.Trim & "'")
        If rowarr.Length > 0 Then
            ddl_state.Text = rowarr(0)("name")
        End If
    End Sub


    ''' <summary>
    ''' Loads the saved slabs for intPtId with tag "PTMST_RANGE" and rebinds the grid to them. The
    ''' columns and non-sortable settings match those made in slab().
    ''' </summary>
    Public Sub Fill_Range_Grid()
        Try
            Using BSLCommonMaster As New BCLCommonMaster(m_Variable.G_ConString, "PTMST_RANGE", strDatabaseType, 1)
                Dt_SalRange = BSLCommonMaster.GetMaster(intPtId, strDatabaseType).Tables("Master_info")
                dgv_SalRange.DataSource = Dt_SalRange
                dgv_SalRange.AutoGenerateColumns = False
                dgv_SalRange.CreateTextBox("sno", "", 0, True, False)
                dgv_SalRange.CreateTextBox("min_salary", "Min. Salary", 150, True, True)
                dgv_SalRange.CreateTextBox("max_salary", "Max. Salary", 150, True, True)
                dgv_SalRange.CreateTextBox("ded_rate", "Ded. Rate", 150, True, True)
                dgv_SalRange.CreateTextBox("max_year_ded", "Max. Year for Ded.", 0, True, False)
                dgv_SalRange.CreateTextBox("additional_ded", "Additional Deduction", 150, True, True)
                dgv_SalRange.CreateTextBox("master_id", "Master id", 0, True, False)
                dgv_SalRange.CreateTextBox("master_tag", "Master Tag", 0, True, False)
                ' The next min follows the last saved slab. With no saved rows the first slab
                ' starts at 1.
                If Dt_SalRange.Rows.Count = 0 Then
                    txt_minsal.Text = 1
                Else
                    txt_minsal.Text = Dt_SalRange.Rows(Dt_SalRange.Rows.Count - 1)("max_salary") + 1
                End If

                dgv_SalRange.RowHeadersVisible = False
                dgv_SalRange.Columns("min_salary").SortMode = DataGridViewColumnSortMode.NotSortable
                dgv_SalRange.Columns("max_salary").SortMode = DataGridViewColumnSortMode.NotSortable
                dgv_SalRange.Columns("ded_rate").SortMode = DataGridViewColumnSortMode.NotSortable
                dgv_SalRange.Columns("max_year_ded").SortMode = DataGridViewColumnSortMode.NotSortable
                dgv_SalRange.Columns("additional_ded").SortMode = DataGridViewColumnSortMode.NotSortable
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one slab row from the text boxes, with blank boxes stored as 0. The text is converted
    ''' to the Int32/Decimal column types on assignment. The tag "PTSLAB" matches the filter that
    ''' AddPTMaster_tra deletes by, and max_year_ded is always 0.
    ''' </summary>
    Public Sub fill_range()
        Dim Dr As DataRow

        Dr = Dt_SalRange.NewRow
        Dr("min_salary") = IIf(String.IsNullOrEmpty(txt_minsal.Text.Trim), 0, txt_minsal.Text.Trim)
        Dr("max_salary") = IIf(String.IsNullOrEmpty(txt_maxsal.Text.Trim), 0, txt_maxsal.Text.Trim)
        Dr("ded_rate") = IIf(String.IsNullOrEmpty(txt_dedrate.Text.Trim), 0, txt_dedrate.Text.Trim)
        Dr("max_year_ded") = 0
        Dr("additional_ded") = IIf(String.IsNullOrEmpty(txt_addded.Text.Trim), 0, txt_addded.Text.Trim)
        Dr("master_id") = intPtId
        Dr("master_tag") = "PTSLAB"
        Dt_SalRange.Rows.Add(Dr)
    End Sub

    ''' <summary>
    ''' Clears the inputs and sets the next min to the last max + 1. It needs at least one row,
    ''' which fill_range has just added.
    ''' </summary>
    Public Sub slab_txtbox()
        txt_maxsal.Text = ""
        txt_minsal.Text = ""
        txt_dedrate.Text = ""
        txt_addded.Text = ""
        txt_minsal.Text = Dt_SalRange.Rows(Dt_SalRange.Rows.Count - 1)("max_salary") + 1
    End Sub
    ''' <summary>
    ''' Copies row 0 of the selected record into the controls, with DBNull shown as empty text.
    ''' Restoring strFormulaId2 lets a re-save keep the formula ids without reopening the allowance
    ''' panel.
    ''' </summary>
    Public Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                ' Get_StateName fills the state list itself. CheckBox_AutoFill reloads the
                ' allowance checks for intPtId.
                Get_StateName()
                CheckBox_AutoFill()
                txt_ptname.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("name")), "", Dt_SelectedMaster.Rows(0).Item("name").ToString.Trim)
                txt_regno.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pt_reg_no")), "", Dt_SelectedMaster.Rows(0).Item("pt_reg_no").ToString.Trim)
                dpl_ApplDate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("app_date")), "", Dt_SelectedMaster.Rows(0).Item("app_date").ToString.Trim)
                ddl_dedpton.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("ded_on")), "", Dt_SelectedMaster.Rows(0).Item("ded_on").ToString.Trim)
                ddl_Calc_Mode.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("calc_mode")), "", Dt_SelectedMaster.Rows(0).Item("calc_mode").ToString.Trim)
                ddl_Ded_Type.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("ded_type")), "", Dt_SelectedMaster.Rows(0).Item("ded_type").ToString.Trim)
                ddl_AddDedType.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("add_ded_type")), "", Dt_SelectedMaster.Rows(0).Item("add_ded_type").ToString.Trim)
                ddl_saltaxslab.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("calc_base")), "", Dt_SelectedMaster.Rows(0).Item("calc_base").ToString.Trim)
                ddl_xmpt.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("xmpt_4_handicap")), "", Dt_SelectedMaster.Rows(0).Item("xmpt_4_handicap").ToString.Trim)
                txt_formula.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("formula_txt")), "", Dt_SelectedMaster.Rows(0).Item("formula_txt").ToString.Trim)
                strFormulaId2 = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("formula_id")), "", Dt_SelectedMaster.Rows(0).Item("formula_id").ToString.Trim)
                dtp_AddDedMonth.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("add_month")), "", Dt_SelectedMaster.Rows(0).Item("add_month").ToString.Trim)
                chk_isactive.Checked = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("is_active")), False, True)
                txt_MaxPTAmt.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("max_yr_ded")), "", Dt_SelectedMaster.Rows(0).Item("max_yr_ded").ToString.Trim)
                txt_remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("remarks")), "", Dt_SelectedMaster.Rows(0).Item("remarks").ToString.Trim)
                chk_isactive.Checked = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("is_active")), "", Dt_SelectedMaster.Rows(0).Item("is_active"))
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CheckControl must pass first. New mode asks for confirmation and then inserts the master,
    ''' slabs and formula in that order.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        If CheckControl() = False Then Exit Sub

        If blnNew Then

            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            If AddPTMaster() Then
                ' The master is saved: a failed slab or formula save leaves the form open in
                ' edit mode, so Save again updates it.
                If AddPTMaster_tra() = False Then
                    blnNew = False
                    blnEdit = True
                    Exit Sub
                End If

                ' In new mode formula rows are written only for "Formula Based". Edit mode calls
                ' AddFormulaMaster every time, and that method clears the formula rows when the
                ' basis is not a formula.
                If ddl_dedpton.SelectedValue = "Formula Based" Then
                    If AddFormulaMaster() = False Then
                        blnNew = False
                        blnEdit = True
                        Exit Sub
                    End If
                End If
                MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
        ElseIf blnEdit Then

            ' Inside the wizard, the update runs with no confirmation and shows no success
            ' message.
            If m_Variable.blnWizardOn Then
                ' Do nothing for Update..
            Else
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            End If

            ' With And, not AndAlso, all three saves run even when an earlier one returns False.
            ' The form closes only when all three succeed.
            If UpdatePTMaster() And AddPTMaster_tra() And AddFormulaMaster() Then
                If m_Variable.blnWizardOn = False Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                Me.Close()
            Else
                MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The button text ("+" or "-") holds the panel state. While the panel is open, the
    ''' deduction-basis combo is locked. Pending check edits are applied with btn_ok_Click. If
    ''' declined, RejectChanges reverts them back to the last AcceptChanges, which fill_chkBox
    ''' performs.
    ''' </summary>
    Private Sub btn_SelectAllowance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SelectAllowance.Click
        Try

            If btn_SelectAllowance.Text = "+" Then
                pnl_Formula.Visible = True
                btn_SelectAllowance.Text = "-"
                ddl_dedpton.Enabled = False
            Else
                pnl_Formula.Visible = False
                btn_SelectAllowance.Text = "+"
                ddl_dedpton.Enabled = True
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
    ''' Loads the allowance rows for intPtId with tag "FILL_PT" and binds them with a "status" check
    ''' column. The formula panel gets a fixed position and size and is brought to the front so it
    ''' shows over the other controls.
    ''' </summary>
    Public Sub CheckBox_AutoFill()
        Try
            Using BSLCommonMaster As New BCLCommonMaster(m_Variable.G_ConString, "FILL_PT", strDatabaseType, 1)
                Dt_Allowance = BSLCommonMaster.GetMaster(intPtId, strDatabaseType).Tables("Master_info")
                dgv_Allowance.DataSource = Nothing
                dgv_Allowance.DataSource = Dt_Allowance
                dgv_Allowance.CreateCheckBox("status", "", 40, False, True, False, False)
                dgv_Allowance.CreateTextBox("sno", "", 0, True, False)
                dgv_Allowance.CreateTextBox("master_id", "Slab Id", 0, True, False)
                dgv_Allowance.CreateTextBox("alw_id", " Allowance Id", 0, True, False)
                dgv_Allowance.CreateTextBox("master_tag", "Tag", 0, True, False)
                dgv_Allowance.CreateTextBox("id", "ID", 0, True, False)
                dgv_Allowance.CreateTextBox("alw_name", "Allowance Name", 180, True, True)
                dgv_Allowance.Columns("alw_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Allowance.Columns("alw_name").SortMode = DataGridViewColumnSortMode.NotSortable
                pnl_Formula.Location = New Point(440, 88)
                pnl_Formula.Size = New Size(300, 130)
                pnl_Formula.BringToFront()

                dgv_Allowance.SelectionMode = DataGridViewSelectionMode.CellSelect
                dgv_Allowance.MultiSelect = False
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Setting blnOk makes fill_chkBox close the panel after the formula is rebuilt.
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Try


            blnOk = True
            fill_chkBox()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the formula from scratch from the checked rows. A status of 1 or -1 counts as
    ''' checked, -1 being VB's Integer value of True. For example, if allowances A (id 3) and B (id
    ''' 7) are checked, the formula is "A+B" and strFormulaId2 is "3,7".
    ''' </summary>
    Public Sub fill_chkBox()

        Try
            Dim id As Integer = 0
            Dim status As Integer
            strformulaID = String.Empty
            strallowformula = String.Empty
            txt_formula.Text = ""

            status = 0


            ' Commits the current checks, so a later RejectChanges only reverts edits made after
            ' this point.
            Dt_Allowance.AcceptChanges()
            For i As Integer = 0 To Dt_Allowance.Rows.Count - 1

                status = IIf(IsDBNull(Dt_Allowance.Rows(i)("status")), 0, Dt_Allowance.Rows(i)("status")).ToString

                If status = 1 Or status = -1 Then
                    id = id + 1
                    If id > 0 Then
                        strallowformula = strallowformula & Dt_Allowance.Rows(i)("alw_name").ToString() & "+"
                        strformulaID = strformulaID & Dt_Allowance.Rows(i)("alw_id").ToString() & ","
                        strFormulaId2 = strformulaID.Substring(0, strformulaID.Length - 1)
                        txt_formula.Text = strallowformula.Substring(0, Len(strallowformula) - 1)
                    Else
                        Exit Sub
                    End If
                End If

            Next i


            If blnOk = True Then
                pnl_Formula.Visible = False
                blnApplyChange = False
                btn_SelectAllowance.Text = "+"
                ddl_dedpton.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Edits in column 1 flag pending changes only while the panel is open, which is when the
    ''' button shows "-".
    ''' </summary>
    Private Sub dgv_Allowance_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Allowance.CellEndEdit
        Try
            If btn_SelectAllowance.Text.Trim = "+" Then Exit Sub
            If dgv_Allowance.CurrentCell.ColumnIndex.Equals(1) Then blnApplyChange = True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces this master's formula rows in mstformula_tra. For "Formula Based", rows with
    ''' status=1 are copied, stamped with intPtId and "PTSLAB", stripped of the status and alw_name
    ''' columns, and bulk-inserted together with the delete. Otherwise only the delete runs, which
    ''' removes any earlier formula rows. A failure shows a message and returns False.
    ''' </summary>
    Public Function AddFormulaMaster() As Boolean
        Dim formulaslabid As Integer
        Dim num As Integer

        Try


            strQuery = "Delete from mstformula_tra where master_id=" & intPtId & " and master_tag='PTSLAB' "

            If ddl_dedpton.SelectedValue = "Formula Based" Then


                num = 0
                ' The filter is cleared right after the copy, so the shared default view of
                ' Dt_Allowance shows all rows again.
                Dt_Allowance.DefaultView.RowFilter = ("status=1")
                Dt_Filter = Dt_Allowance.DefaultView.ToTable
                Dt_Allowance.DefaultView.RowFilter = ""

                For i As Integer = 0 To Dt_Filter.Rows.Count - 1
                    num = IIf(IsDBNull(Dt_Filter.Rows(i)("status")), 0, Dt_Filter.Rows(i)("status")).ToString
                    Dt_Filter.Rows(i)("master_tag") = "PTSLAB"
                    Dt_Filter.Rows(i)("master_id") = intPtId

                Next i
                Dt_Filter.Columns.Remove("status")
                Dt_Filter.Columns.Remove("alw_name")
                Dt_Filter.AcceptChanges()

                Dim BSLDEV As New BCLDevice(m_Variable.G_ConString, Nothing, strDatabaseType)
                Try
                    If BSLDEV.BulkInsert_tran(Dt_Filter, "mstformula_tra", strQuery, strDatabaseType) = False Then
                        Throw New Exception("Update Master Failed")
                    Else
                        Return True
                    End If
                Finally
                    If BSLDEV IsNot Nothing Then
                        DirectCast(BSLDEV, IDisposable).Dispose()
                    End If
                End Try


            Else

                Dim BSLDEV As New BCLDevice(m_Variable.G_ConString, Nothing, strDatabaseType)
                Try
                    BSLDEV.DeleteBackup(strQuery, strDatabaseType)

                    Return True
                Finally
                    If BSLDEV IsNot Nothing Then
                        DirectCast(BSLDEV, IDisposable).Dispose()
                    End If
                End Try

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Same pattern as LoadMaxPTId, with tag "ALLOW_FORMULA_MAX_SNO"; it returns 0 on error.
    ''' </summary>
    Public Function LoadMaxPTFormula_Sno() As Integer
        Using BSLCommonMaster As New BCLCommonMaster(m_Variable.G_ConString, "ALLOW_FORMULA_MAX_SNO", strDatabaseType, 1)
            Try
                LoadMaxPTFormula_Sno = BSLCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString())
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Fills one row of the empty schema from GetNewMasterDS and saves it with AddMaster. Creation
    ''' user and time are set; the modification fields stay null. A failure shows a message and
    ''' returns False, and the caller then skips the slab and formula saves.
    ''' </summary>
    Public Function AddPTMaster() As Boolean
        Try
            Using BSLCommonMaster As New BCLCommonMaster(m_Variable.G_ConString, strFormTag, strDatabaseType, 1)

                objDataset = BSLCommonMaster.GetNewMasterDS

                Dim drMaster As DataRow = objDataset.Tables("Master_info").NewRow

                ' The new record's id comes from GetMaxMasterID. It is stored in intPtId so that
                ' the slab and formula saves use it. A failed lookup stops the save.
                intPtId = BSLCommonMaster.GetMaxMasterID(strDatabaseType)
                Get_State_Id()
                drMaster("id") = intPtId
                drMaster("name") = txt_ptname.Text.Trim
                drMaster("pt_reg_no") = txt_regno.Text.Trim
                drMaster("app_date") = dpl_ApplDate.Text.Trim
                drMaster("state_id") = intStateID
                drMaster("ded_on") = ddl_dedpton.SelectedValue.Trim
                drMaster("calc_mode") = ddl_Calc_Mode.SelectedValue.Trim
                drMaster("ded_type") = ddl_Ded_Type.SelectedValue.Trim

                drMaster("add_ded_type") = ddl_AddDedType.SelectedValue.Trim
                drMaster("calc_base") = ddl_saltaxslab.SelectedValue.Trim
                drMaster("xmpt_4_handicap") = ddl_xmpt.SelectedValue.Trim
                drMaster("formula_txt") = txt_formula.Text.Trim
                ' formula_id is stored only when the basis is "Formula Based", and is empty
                ' otherwise.
                drMaster("formula_id") = IIf(ddl_dedpton.Text.Trim = "Formula Based", strFormulaId2, "")
                drMaster("add_month") = dtp_AddDedMonth.Value.Date
                drMaster("max_yr_ded") = txt_MaxPTAmt.Text.Trim

                drMaster("is_active") = chk_isactive.CheckState
                drMaster("cdate") = DateTime.Now
                drMaster("mdate") = DBNull.Value
                drMaster("cuser") = m_Variable.intGlobalUserID
                drMaster("muser") = DBNull.Value
                drMaster("remarks") = txt_remarks.Text.Trim
                objDataset.Tables("Master_info").Rows.Add(drMaster)
                If BSLCommonMaster.AddMaster(objDataset, strDatabaseType) = False Then
                    Throw New Exception("Insert " & strFormTag & " Master Failed")
                Else
                    Return True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds a full row with the loaded intPtId and sends it through UpdateMaster. Modification
    ''' user and time are set here; creation fields are not filled.
    ''' </summary>
    Public Function UpdatePTMaster() As Boolean
        Try
            Using BSLCommonMaster As New BCLCommonMaster(m_Variable.G_ConString, strFormTag, strDatabaseType, 1)

                objDataset = BSLCommonMaster.GetNewMasterDS

                Dim drMaster As DataRow = objDataset.Tables("Master_info").NewRow
                Get_State_Id()
                drMaster("id") = intPtId
                drMaster("name") = txt_ptname.Text.Trim
                drMaster("pt_reg_no") = txt_regno.Text.Trim
                drMaster("app_date") = dpl_ApplDate.Text.Trim
                drMaster("state_id") = intStateID
                drMaster("ded_on") = ddl_dedpton.Text.Trim
                drMaster("calc_mode") = ddl_Calc_Mode.Text.Trim
                drMaster("ded_type") = ddl_Ded_Type.Text.Trim
                drMaster("add_ded_type") = ddl_AddDedType.SelectedValue.Trim
                drMaster("calc_base") = ddl_saltaxslab.Text.Trim
                drMaster("xmpt_4_handicap") = ddl_xmpt.Text.Trim
                drMaster("formula_txt") = txt_formula.Text.Trim
                drMaster("formula_id") = IIf(ddl_dedpton.Text.Trim = "Formula Based", strFormulaId2, "")
                drMaster("add_month") = dtp_AddDedMonth.Value.Date
                drMaster("max_yr_ded") = txt_MaxPTAmt.Text.Trim

                drMaster("is_active") = chk_isactive.CheckState

                drMaster("mdate") = DateTime.Now
                drMaster("muser") = m_Variable.intGlobalUserID
                drMaster("remarks") = txt_remarks.Text.Trim
                objDataset.Tables("Master_info").Rows.Add(drMaster)
                If BSLCommonMaster.UpdateMaster(objDataset, strDatabaseType) = False Then
                    Throw New Exception("Update " & strFormTag & " Master Failed")
                Else
                    Return True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Each ElseIf is one check. The first that fails shows its error and falls through to the end,
    ''' so the function returns False, the Boolean default. Only the final Else returns True. The
    ''' formula is required only for "Formula Based", and at least one slab must exist.
    ''' </summary>
    Public Function CheckControl() As Boolean

        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

        'mandatory validation
        If IsInvalidField(txt_ptname, ep, "Please Enter Name !", "Name Can't be Blank") = False Then

        ElseIf IsAlreadyExistEmpCode(txt_ptname.Text.Trim, intPtId.ToString) Then
            MessageBox.Show("Please Check Name....", "Duplicate Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_ptname.Focus()
        ElseIf IsInvalidField(txt_regno, ep, "Please Enter Reg No. !", "Reg No. Can't be Blank") = False Then
        ElseIf IsInvalidField(ddl_Calc_Mode, ep, "Calculation Mode Can't be Blank!", "Can't be Blank") = False Then
        ElseIf IsInvalidField(ddl_Ded_Type, ep, "Calculation Type Can't be Blank!", "Can't be Blank") = False Then
        ElseIf IsInvalidField(ddl_AddDedType, ep, "Ded Calculation Type Can't be Blank!", "Can't be Blank") = False Then
        ElseIf IsInvalidField(ddl_dedpton, ep, "Ded PT On Can't be Blank!", "Can't be Blank") = False Then
        ElseIf IsInvalidField(ddl_saltaxslab, ep, "Salary Tax Slab Can't be Blank!", "Can't be Blank") = False Then
        ElseIf IsInvalidField(ddl_xmpt, ep, "Exempt for Disabled, Can't be Blank!", "Can't be Blank") = False Then
        ElseIf IsInvalidField(ddl_state, ep, "State Can't be Blank!", "Can't be Blank") = False Then
        ElseIf IsInvalidField(txt_MaxPTAmt, ep, "Please enter max yearly deduction amount", "Can't be Blank") = False Then
        ElseIf ddl_dedpton.SelectedValue = "Formula Based" AndAlso IsInvalidField(txt_formula, ep, "Please Enter Formula !", "Name Can't be Blank") = False Then
        ElseIf Dt_SalRange.Rows.Count = 0 Then
            MessageBox.Show("Please make minimum 1 slab range", "Require !", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txt_maxsal.Focus()
        Else
            ' In modify mode, changing the month or year of the application date triggers
            ' Validate_AppDate. A non-empty reply blocks the save.
            If strCallType.ToUpper = "MODIFY" Then
                Dim appDate As Date = Dt_SelectedMaster.Rows(0).Item("app_date")
                If appDate.Month <> dpl_ApplDate.Value.Month Or appDate.Year <> dpl_ApplDate.Value.Year Then
                    strShowMessage = Validate_AppDate(1001, 0, "EPF", "", strDatabaseType)
                    If strShowMessage.Length > 0 Then
                        MessageBox.Show(strShowMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                End If
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Checks the name through IsAlreadyMasterName, using txt_ptname and intPtId rather than its
    ''' own arguments.
    ''' </summary>
    Public Function IsAlreadyExistEmpCode(ByVal AlLowNm As String, ByVal strallowcode As String) As Boolean
        Using BSLCommonMaster As New BCLCommonMaster(m_Variable.G_ConString, strFormTag, strDatabaseType, 1)
            Return BSLCommonMaster.IsAlreadyMasterName(txt_ptname.Text.Trim, CInt(intPtId.ToString), 0, strDatabaseType, DateTime.MinValue)
        End Using
    End Function

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' "Formula Based" enables the formula box and allowance button. Any other basis clears the
    ''' formula text and disables both.
    ''' </summary>
    Private Sub ddl_dedpton_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_dedpton.SelectedIndexChanged
        If ddl_dedpton.SelectedValue = "Formula Based" Then
            txt_formula.Enabled = True
            btn_SelectAllowance.Enabled = True
        Else
            txt_formula.Clear()
            txt_formula.Enabled = False
            btn_SelectAllowance.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Amount entry uses the digits-only filter, and Percent entry uses the two-decimal filter.
    ''' Removing a handler before adding it keeps one selection from attaching the same handler
    ''' twice.
    ''' </summary>
    Private Sub ddl_Calc_Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Ded_Type.SelectedIndexChanged
        If ddl_Ded_Type.SelectedValue = "Amount" Then
            lbl_dedrate.Text = "Ded Amt"
            RemoveHandler txt_dedrate.KeyPress, AddressOf TextBox_KeyPress
            AddHandler txt_dedrate.KeyPress, AddressOf TextBox_KeyPress


        ElseIf ddl_Ded_Type.SelectedValue = "Percent" Then
            lbl_dedrate.Text = "Ded %"
            RemoveHandler txt_dedrate.KeyPress, AddressOf txt_enterval_KeyPress
            AddHandler txt_dedrate.KeyPress, AddressOf txt_enterval_KeyPress


        End If
    End Sub

    Private Sub ddl_dedcalctype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_AddDedType.SelectedIndexChanged
        If ddl_AddDedType.SelectedValue = "Amount" Then
            lbl_add_ded.Text = "Add Ded Amt"
            RemoveHandler txt_addded.KeyPress, AddressOf TextBox_KeyPress
            AddHandler txt_addded.KeyPress, AddressOf TextBox_KeyPress

        ElseIf ddl_AddDedType.SelectedValue = "Percent" Then
            lbl_add_ded.Text = "Add Ded %"
            RemoveHandler txt_addded.KeyPress, AddressOf txt_enterval_KeyPress
            AddHandler txt_addded.KeyPress, AddressOf txt_enterval_KeyPress

        End If
    End Sub
    ''' <summary>
    ''' Filters percent input when either type combo is "Percent". A digit or "." is kept only if
    ''' the resulting text is numeric. Other non-control keys are dropped.
    ''' </summary>
    Private Sub txt_enterval_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)


        e.Handled = False
        If ddl_Ded_Type.SelectedValue = "Percent" Or ddl_AddDedType.SelectedValue = "Percent" Then

            Dim txtentervalue As TextBox = sender
            Dim entervalue As Char
            entervalue = e.KeyChar
            Dim intDec As Integer = 0
            Dim intDecPosition As Integer = 0



            'VALIDATION LOGIC: If new char is numeric, OR (decimal AND Not already decimal) then allow else discard
            If IsNumeric(e.KeyChar) And e.KeyChar <> "-" Then
                e.Handled = Not IsNumeric(txtentervalue.Text & e.KeyChar)
            ElseIf e.KeyChar = "." Then
                'Decimal Handle
                If txtentervalue.SelectedText = "." Or IsNumeric(txtentervalue.Text & e.KeyChar) = True Then
                    'Continue to validation - pass
                Else
                    e.Handled = True
                    Exit Sub
                End If
            Else
                'Control char (except for decimal) - AllowMe
                If Not Char.IsControl(e.KeyChar) Then
                    e.Handled = True
                End If
            End If

            'Number Format: Restricts two decimal places after point
            intDec = txtentervalue.Text.IndexOf(".")
            ' Substring(intDec) includes the point, so a length over 2 means two decimals are
            ' already present. For example, "12.50" gives ".50" (length 3), which blocks further
            ' keys except control keys.
            If intDec > 0 Then
                If txtentervalue.Text.Substring(intDec).Length > 2 And Char.IsControl(e.KeyChar) = False Then
                    e.Handled = True
                End If
            End If


            ' At two characters, "5." still accepts a digit, while "12" refuses a third digit.
            ' This keeps the whole part to two digits; a "." typed after "12" is still allowed.
            If txtentervalue.Text.Length = 2 Then
                If intDec = 1 Then
                    e.Handled = Not IsNumeric(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)
                ElseIf IsNumeric(e.KeyChar) = True Then
                    e.Handled = True
                End If
            ElseIf txtentervalue.Text.Length >= 3 Then
                ' With three or more characters, a digit that replaces selected text is accepted
                ' even if the decimal limit above blocked it.
                If IsNumeric(e.KeyChar) = True AndAlso txtentervalue.SelectionLength > 0 Then
                    e.Handled = False
                End If
            End If



        End If

    End Sub
    ''' <summary>
    ''' Accepts only digits and control keys such as Backspace, so amounts are whole numbers.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_dedrate.KeyPress, txt_dedrate.KeyPress
        e.Handled = False

        If Not (Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True

        Else
            e.Handled = False

        End If
    End Sub

#Region "Form Border"

    ''' <summary>
    ''' Draws a one-pixel blue rectangle just inside the edges, and only when the form itself is
    ''' being painted.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = DirectCast(sender, Control)
        If c.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

#End Region

#Region "Form Drag and Full Resize"

    Private toggle As Boolean = False
    ''' <summary>
    ''' Win32 non-client left-button-down message and caption hit-test code.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' Releasing capture and then sending a caption button-down makes Windows treat a drag on the
    ''' header panel as a title-bar drag, so the form moves.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

#End Region
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Stores the arguments before InitializeComponent. strDbType, "SQL" by default, is passed to
    ''' every BCL call, and an omitted intMst_Id becomes 0.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = Nothing, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strTagType As String = "", Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        strFormTag = strTagType
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType

        ' This call is required by the designer.
        InitializeComponent()
    End Sub


End Class
