' Shows an employee's reimbursement transactions and lets the user add, edit, view or delete them.
' It depends on the call type given to the constructor. On load, the employee's transactions are
' read into one table. The year combo fills the month combo, and the month combo filters that
' table into the transaction grid. Entering a transaction row loads its reimbursement lines into
' the lower grid for that paid date, and fills the date, approver and remarks fields. Saving
' validates the form, then replaces every line stored under the transaction id with the checked
' grid rows. The mode flags, the loaded tables and the loop counters are form-level fields shared
' by these handlers.
Imports BCLWorkforce
Imports CustomGridView

Public Class frm_EmpReimbursement
    ''' <summary>
    ''' Declared without a type, so these hold Object values; strCallType must be "NEW", "MODIFY" or
    ''' "VIEW" (any case) for the load to set up the form.
    ''' </summary>
    Dim strCallType, strFormName, strEmployeeName, strDatabaseType
    ''' <summary>
    ''' intMaxTranId is the transaction id written on save: LoadMaxReimGrpID supplies it for a new
    ''' entry, and CheckControl replaces it with Get_CurrentTranId in edit mode.
    ''' </summary>
    Dim intMaxTranId As Integer, intEmpId As Integer
    ''' <summary>
    ''' i and j are form-level loop counters reused by several methods, so no method may rely on
    ''' their value after calling another.
    ''' </summary>
    Dim i As Integer, j As Integer, intSno As Integer
    Dim int_cuser, int_muser As Integer
    ''' <summary>
    ''' Mode flags: blnNew for "NEW", blnEdit for "MODIFY"; in "VIEW" neither is set, so both keep
    ''' their earlier values, False on first load.
    ''' </summary>
    Dim blnNew As Boolean, blnEdit As Boolean
    ''' <summary>
    ''' True while the form loads; FillGrid_Reimbursement also clears it, which re-enables
    ''' dgv_ReimGrp_CellValueChanged from that point on.
    ''' </summary>
    Dim blnLoad As Boolean
    Dim blnSizeChange As Boolean, blnChk As Boolean
    ''' <summary>
    ''' Dt_FillReimGrp holds the raw server rows for one paid date; Dt_EmpReim, bound to
    ''' dgv_ReimGrp, is what validation and saving read.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable, Dt_FillReimGrp As New DataTable
    ''' <summary>
    ''' Dt_Transaction_All holds every transaction of the employee; it is the base for the
    ''' year/month filter and the duplicate voucher check.
    ''' </summary>
    Dim Dt_EmpReim As New DataTable, Dt_ApprovalCombo As New DataTable, Dt_Transaction As New DataTable, Dt_Transaction_All As New DataTable
    Dim Dt_YearCombo As New DataTable, Dt_MonthCombo As New DataTable
    Dim objDataSet As DataSet
    Dim date_cdate As Date, date_mdate As Date, dt_apply_from As Date
    Dim TxtBox As TextBox
    Dim intRow As Integer, intCol As Integer, intYear As Integer, intStatus As Integer, intAlwdAmnt As Integer, intChk As Integer
    ''' <summary>
    ''' intIndex is the transaction row last right-clicked; intApproval_Id keeps the last approver
    ''' id found by name and is not reset when a lookup fails.
    ''' </summary>
    Dim intIndex As Integer, intApproval_Id As Integer
    ''' <summary>
    ''' bln_Tran suppresses dgv_Transaction_CellEnter while the transaction grid is rebound;
    ''' str_TranCodePrev is the voucher code of the loaded transaction.
    ''' </summary>
    Dim bln_Tran As Boolean, str_TranCodePrev As String = ""

    Private Sub frm_ReimburseGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Raised for the whole load; FillGrid_Reimbursement may clear it before the end.
            blnLoad = True
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)

            lbl_Header.Text = strFormName
            Lbl_EmpName.Text = strEmployeeName

            ' Must run before the combos, since the month filter and the empty-employee checks
            ' below read Dt_Transaction_All.
            GetData_Transation()

            If strCallType.ToUpper = "NEW" Then
                blnNew = True : blnEdit = False
                Fill_ComboApproval()
                ' Selecting the first year starts the chain year, then month, then transaction
                ' grid; in new mode dgv_Transaction_CellEnter returns at once, so no existing
                ' lines are loaded.
                Fill_ComboYear()
                Clear_Control(Me)
                grp_Transaction.Enabled = False
                ' A fixed early date is passed instead of a transaction's paid date, and whatever
                ' rows the server returns for it seed the new-entry grid.
                FillGrid_Reimbursement(CDate("1900-01-01"))
                intMaxTranId = LoadMaxReimGrpID()
                ' The fetched id doubles as the proposed voucher number, which the user may still
                ' overwrite.
                txt_VoucherNo.Text = intMaxTranId.ToString

            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False : blnEdit = True
                ' An employee with no stored transactions has nothing to modify, so the form
                ' closes before any combo is filled.
                If Dt_Transaction_All.Rows.Count = 0 And blnNew = False Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close() : Me.Dispose() : Exit Sub
                End If
                Fill_ComboApproval()
                ' The year selection fills the transaction grid, and its forced CellEnter loads
                ' the first transaction's lines and fields.
                Fill_ComboYear()

            ElseIf strCallType.ToUpper = "VIEW" Then
                If Dt_Transaction_All.Rows.Count = 0 And blnNew = False Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close() : Me.Dispose() : Exit Sub
                End If
                ' Controls are disabled first; the year and month combos are then re-enabled below
                ' so the user can still browse.
                Enable_False(Me)
                Fill_ComboApproval()
                Fill_ComboYear()

                btn_Save.Enabled = False
                dgv_ReimGrp.Enabled = False : ddl_Year.Enabled = True : ddl_month.Enabled = True
            End If
            blnLoad = False

            ' In wizard mode the save and exit buttons are hidden and the form is not given the
            ' border paint or resize handlers.
            If m_Variable.blnWizardOn = False Then
                ' A delete runs this load again, so the handlers are removed before they are added.
                RemoveHandler Me.Paint, AddressOf BorderPaint
                RemoveHandler Me.Resize, AddressOf Invalidate
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Transation"
    Sub GetData_Transation()
        Try
            Using objcommondetailsSet As New BCLCommonMaster(G_ConString, "FILL_REIMBURSE_TRAN", strDatabaseType, 1)
                ' Rows are keyed by the employee id only; the result includes the yr, mnth,
                ' paid_date and tran_code columns the grid and filters use.
                Dt_Transaction_All = objcommondetailsSet.GetMaster(intEmpId, strDatabaseType).Tables("Master_info")
            End Using
        Catch ex As Exception : ShowErrorMessage(ex) : End Try
    End Sub

    Sub Fill_ComboApproval()
        Try
            Dt_ApprovalCombo = New DataTable
            Using objcommondetailsSet As New BCLCommonMaster(G_ConString, "LEAVE_APPROVAL", strDatabaseType, 1)
                Dt_ApprovalCombo = objcommondetailsSet.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ' The selection and items are cleared before rebinding so a later call, such as the
            ' reload after a delete, does not keep stale entries.
            ddl_ApprovedBy.SelectedIndex = -1 : ddl_ApprovedBy.Items.Clear()
            ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            With ddl_ApprovedBy
                ' Displays the "name" column and carries "id"; Get_Approver_Id still resolves the
                ' id by matching the name text.
                .SourceDataString = New String(1) {"name", "id"}
                .SourceDataTable = Dt_ApprovalCombo
                ' Only a new entry preselects the first approver; in edit mode Fill_Data sets the
                ' text from the loaded transaction.
                If blnNew = True And ddl_ApprovedBy.Items.Count > 0 Then
                    ddl_ApprovedBy.SelectedIndex = 0
                End If
            End With
        Catch ex1 As Exception : ShowErrorMessage(ex1) : End Try
    End Sub

    Sub Fill_ComboYear()
        Try
            Dt_YearCombo = New DataTable
            Using objcommondetailsSet As New BCLCommonMaster(G_ConString, "FILL_REIMBURSE_YEAR", strDatabaseType, 1)
                ' Years are requested for this employee with today's date; each row supplies an
                ' LYear value.
                Dt_YearCombo = objcommondetailsSet.GetMasterById(intEmpId, Date.Now.Date, strDatabaseType, 0).Tables("Master_info")
            End Using

            ddl_Year.Items.Clear() : ddl_Year.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            With ddl_Year
                .SourceDataString = New String(0) {"LYear"}
                .SourceDataTable = Dt_YearCombo
                ' Setting the index raises ddl_Year_SelectedIndexChanged, which refills the
                ' months; an empty year list leaves the month combo and transaction grid
                ' untouched.
                If ddl_Year.Items.Count > 0 Then ddl_Year.SelectedIndex = 0
            End With
        Catch ex1 As Exception : ShowErrorMessage(ex1) : End Try
    End Sub

    Private Sub ddl_Year_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Year.SelectedIndexChanged
        Try
            ' Implicit conversion of the combo's selected value; a value that is not numeric
            ' throws and is reported by the catch.
            Dim int_Year As Integer = ddl_Year.SelectedValue
            Fill_ComboMonth(int_Year)

        Catch ex As Exception : ShowErrorMessage(ex) : End Try
    End Sub

    Sub Fill_ComboMonth(ByVal pYear As Integer)
        Try
            Dt_MonthCombo = New DataTable

            Using objcommondetailsSet As New BCLCommonMaster(G_ConString, "FILL_REIMBURSE_MONTH", strDatabaseType, 1)
                Dt_MonthCombo = objcommondetailsSet.GetMasterByName("", intEmpId, pYear, strDatabaseType).Tables("Master_info")
            End Using

            Dim dr As DataRow = Dt_MonthCombo.NewRow
            ' An "All" row with LMonth 0 is added so the month filter can cover the whole year;
            ' sorting on LMonth puts it first, so index 0 selects it.
            dr("LYear") = 0 : dr("LMonth") = 0 : dr("MName") = "All" : Dt_MonthCombo.Rows.Add(dr)
            SortTable(Dt_MonthCombo, "LMonth")

            ddl_month.Items.Clear() : ddl_month.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            With ddl_month
                .SourceDataString = New String(1) {"MName", "LMonth"}
                .SourceDataTable = Dt_MonthCombo
                If ddl_month.Items.Count > 0 Then ddl_month.SelectedIndex = 0
            End With
        Catch ex1 As Exception : ShowErrorMessage(ex1) : End Try
    End Sub

    Private Sub ddl_month_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_month.SelectedIndexChanged
        Try
            Dim dr() As DataRow, intMonth As Integer
            Dim int_Year As Integer = Convert.ToInt32(ddl_Year.SelectedValue)

            ' The "All" row has LYear 0, so for a real year it never matches here; intMonth then
            ' stays 0, and the next call filters by year only.
            dr = Dt_MonthCombo.Select("MName='" & ddl_month.SelectedValue.ToString.Trim & "' and LYear='" & int_Year.ToString & "' ")
            If dr.Length > 0 Then
                intMonth = Integer.Parse(dr(0)("LMonth"))
            End If

            FilterDtByYearMonth_Trans(int_Year, intMonth)
        Catch ex As Exception : ShowErrorMessage(ex) : End Try
    End Sub

    ''' <summary>
    ''' Example: pYear with pMonth 0 gives the filter "yr=&lt;year&gt;", and pMonth 3 gives
    ''' "yr=&lt;year&gt; and mnth=3"; rows from other periods drop out.
    ''' </summary>
    Sub FilterDtByYearMonth_Trans(ByVal pYear As Integer, ByVal pMonth As Integer)
        Try
            Dim dt As New DataTable, dt_Fill As New DataTable

            ' Filtering a copy leaves the default view of Dt_Transaction_All unfiltered for the
            ' duplicate voucher check in CheckControl.
            dt = Dt_Transaction_All.Copy()
            If pMonth = 0 Then
                dt.DefaultView.RowFilter = "yr=" & pYear & " "
            Else
                dt.DefaultView.RowFilter = "yr=" & pYear & " and mnth=" & pMonth & " "
            End If
            dt_Fill = dt.DefaultView.ToTable
            FillGrid_Transation(dt_Fill)

        Catch ex As Exception : ShowErrorMessage(ex) : End Try
    End Sub

    Sub FillGrid_Transation(ByVal dt_Fill As DataTable)
        Try
            ' Rebinding moves the current cell and raises CellEnter; the flag stops each of those
            ' calls from reloading the lower grid.
            bln_Tran = True
            dgv_Transaction.DataSource = Nothing
            dgv_Transaction.DataSource = dt_Fill
            ' The yr and mnth columns are given width 0 and no header; they are kept in the data
            ' only for filtering.
            dgv_Transaction.CreateTextBox("yr", "", 0, True, False)
            dgv_Transaction.CreateTextBox("mnth", "", 0, True, False)
            dgv_Transaction.CreateDatePicker("paid_date", "Tran. Date", 80, True, True, "dd-MM-yyyy")
            dgv_Transaction.CreateTextBox("tran_code", "Tran. Code", 80, True, True)
            dgv_Transaction.CreateTextBox("passed_by", "Approval", 90, True, True)

            dgv_Transaction.Columns("passed_by").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Transaction.AllowUserToAddRows = False : dgv_Transaction.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_Transaction.MultiSelect = False : dgv_Transaction.AllowUserToResizeRows = False : dgv_Transaction.AllowUserToResizeColumns = False

            For j = 0 To dgv_Transaction.Columns.Count - 1
                dgv_Transaction.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            Next j

            bln_Tran = False
            ' Called directly after binding so the first transaction's lines and fields load once;
            ' sender and e are not used by the handler.
            dgv_Transaction_CellEnter(Nothing, Nothing)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Transaction_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Transaction.CellEnter
        Try
            Dim dt As Date, RowIndex As Integer

            ' Skipped while the grid is rebinding and in new mode, where the lower grid must keep
            ' the new-entry rows.
            If bln_Tran = True Or blnNew = True Then Exit Sub
            If dgv_Transaction.Rows.Count > 0 Then
                RowIndex = dgv_Transaction.CurrentCell.RowIndex
                ' The row's paid date selects which reimbursement lines the server returns; an
                ' empty value makes the conversion throw, and the catch reports it.
                dt = Convert.ToDateTime(dgv_Transaction("paid_date", RowIndex).Value.ToString)
                FillGrid_Reimbursement(dt)
                Fill_Data()
                ' Remembered so CheckControl can skip the duplicate voucher check when the voucher
                ' number is left unchanged.
                str_TranCodePrev = dgv_Transaction("tran_code", RowIndex).Value.ToString
                txt_VoucherNo.Text = dgv_Transaction("tran_code", RowIndex).Value.ToString
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the claim date, approver and remarks from the first checked line of Dt_EmpReim into
    ''' the header controls; with no checked line they keep their earlier values.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            Dim dt As New DataTable, dt_Fill As New DataTable
            If blnNew = True Then Exit Sub
            dt = Dt_EmpReim.Copy()
            dt.DefaultView.RowFilter = "status=1"
            dt_Fill = dt.DefaultView.ToTable
            If dt_Fill.Rows.Count > 0 Then
                ' The string is converted implicitly to the picker's Date value; this date is also
                ' what the delete menu uses.
                dtp_AppDate.Value = dt_Fill.Rows(0)("claim_date").ToString
                ddl_ApprovedBy.Text = dt_Fill.Rows(0)("passed_by").ToString
                txt_remarks.Text = dt_Fill.Rows(0)("remarks").ToString
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Reimbursement"

    ''' <summary>
    ''' Loads the reimbursement lines of the employee for paid date dt and binds them to
    ''' dgv_ReimGrp, laying out and locking columns by mode.
    ''' </summary>
    Private Sub FillGrid_Reimbursement(ByVal dt As Date)
        Try
            Dim dt_Temp As New DataTable

            Using objcommondetailsSet As New BCLCommonMaster(G_ConString, "REIMBURSE_FILL_GRID", strDatabaseType, 1)
                ' The columns fetched here must include status, claim_amt, passed_amt, max_amount
                ' and the other columns named below, or the grid setup throws.
                Dt_FillReimGrp = objcommondetailsSet.GetMasterById(intEmpId, dt, strDatabaseType, 0).Tables("Master_info")
                dt_Temp = Dt_FillReimGrp.Copy()
            End Using

            If strCallType.ToUpper = "VIEW" Then
                ' View mode shows only the checked lines; new and edit modes show every
                ' reimbursement type so lines can be checked or unchecked.
                dt_Temp.DefaultView.RowFilter = "status=1"
                Dt_EmpReim = dt_Temp.DefaultView.ToTable
            Else
                Dt_EmpReim = dt_Temp.Copy()
            End If

            dgv_ReimGrp.DataSource = Nothing
            dgv_ReimGrp.DataSource = Dt_EmpReim

            If blnEdit = True Or blnNew = True Then
                ' The status checkbox is 30 pixels wide in new and edit modes and 0 wide in view
                ' mode, with different flags for each mode.
                dgv_ReimGrp.CreateCheckBox("status", "", 30, False, True, False, False)
            Else
                dgv_ReimGrp.CreateCheckBox("status", "", 0, True, False, False, False)
            End If

            dgv_ReimGrp.CreateTextBox("reimb_id", "", 0, True, False)
            dgv_ReimGrp.CreateTextBox("reim_name", "Reim. Name", 270, True, True)
            dgv_ReimGrp.CreateTextBox("max_amount", "Max. Alwd Amt", 100, True, True)
            dgv_ReimGrp.CreateTextBox("claim_amt", "Claim Amt", 80, False, True)
            dgv_ReimGrp.CreateTextBox("passed_amt", "Passed Amt", 80, False, True)
            dgv_ReimGrp.CreateTextBox("passed_by", "", 0, True, False)
            dgv_ReimGrp.CreateTextBox("paid_date", "", 0, True, False)
            dgv_ReimGrp.CreateTextBox("claim_date", "", 0, True, False)
            dgv_ReimGrp.CreateTextBox("tran_id", "", 0, True, False)
            dgv_ReimGrp.CreateTextBox("tran_code", "", 0, True, False)
            dgv_ReimGrp.CreateTextBox("emp_id", "", 0, True, False)
            dgv_ReimGrp.CreateTextBox("remarks", "", 0, True, False)

            dgv_ReimGrp.Columns("reim_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_ReimGrp.AllowUserToAddRows = False : dgv_ReimGrp.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_ReimGrp.MultiSelect = False : dgv_ReimGrp.AllowUserToResizeRows = False : dgv_ReimGrp.AllowUserToResizeColumns = False

            ' Amount cells start read-only on unchecked rows, matching the rule the checkbox
            ' handlers keep when the user toggles status.
            If blnNew = True Or blnEdit = True Then
                For intRow = 0 To dgv_ReimGrp.Rows.Count - 1
                    ' A DBNull status counts as 0, that is, unchecked.
                    intStatus = IIf(IsDBNull(dgv_ReimGrp("status", intRow).Value), 0, dgv_ReimGrp("status", intRow).Value)
                    If intStatus = 0 Then
                        dgv_ReimGrp("claim_amt", intRow).ReadOnly = True
                        dgv_ReimGrp("passed_amt", intRow).ReadOnly = True
                    Else
                        dgv_ReimGrp("claim_amt", intRow).ReadOnly = False
                        dgv_ReimGrp("passed_amt", intRow).ReadOnly = False
                    End If
                Next intRow
            End If

            For j = 0 To dgv_ReimGrp.Columns.Count - 1
                dgv_ReimGrp.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            Next j
            blnLoad = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox edit is normally committed only when the cell is left; committing on the dirty
    ''' event applies the new status at once and raises CellValueChanged.
    ''' </summary>
    Private Sub dgv_ReimGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ReimGrp.CurrentCellDirtyStateChanged
        Try
            Dim intCol As Integer = dgv_ReimGrp.CurrentCell.ColumnIndex
            Dim intStatus As Integer
            If (dgv_ReimGrp.Columns(intCol).Name = "passed_amt") Or (dgv_ReimGrp.Columns(intCol).Name = "claim_amt") Or (dgv_ReimGrp.Columns(intCol).Name = "status") Then
                If dgv_ReimGrp.IsCurrentCellDirty Then
                    dgv_ReimGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    intStatus = IIf(IsDBNull(dgv_ReimGrp("status", dgv_ReimGrp.CurrentRow.Index).Value), 0, dgv_ReimGrp("status", dgv_ReimGrp.CurrentRow.Index).Value)
                    ' Unchecking zeroes passed_amt and locks it; claim_amt is zeroed by
                    ' dgv_ReimGrp_CellValueChanged, which the commit above triggers.
                    If intStatus = 0 Then
                        dgv_ReimGrp("passed_amt", dgv_ReimGrp.CurrentRow.Index).ReadOnly = True
                        dgv_ReimGrp("passed_amt", dgv_ReimGrp.CurrentRow.Index).Value = 0

                    Else
                        dgv_ReimGrp("passed_amt", dgv_ReimGrp.CurrentRow.Index).ReadOnly = False
                    End If
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps amount cells in step with the row's status checkbox once loading has finished.
    ''' </summary>
    Public Sub dgv_ReimGrp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_ReimGrp.CellValueChanged

        Try
            Dim intStatus As Integer
            If blnLoad = True Then Exit Sub

            ' Only the status column is a checkbox, so amount edits end here.
            If Not TypeOf dgv_ReimGrp.CurrentCell Is DataGridViewCheckBoxCell Then Exit Sub
            dgv_ReimGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
            intStatus = IIf(IsDBNull(dgv_ReimGrp("status", dgv_ReimGrp.CurrentRow.Index).Value), 0, dgv_ReimGrp("status", dgv_ReimGrp.CurrentRow.Index).Value)

            ' Example: unchecking a row with claim 400 and passed 300 sets both to 0 and locks
            ' them; rechecking unlocks them at 0.
            If intStatus = 0 Then
                dgv_ReimGrp("claim_amt", dgv_ReimGrp.CurrentRow.Index).ReadOnly = True
                dgv_ReimGrp("passed_amt", dgv_ReimGrp.CurrentRow.Index).ReadOnly = True
                dgv_ReimGrp("claim_amt", dgv_ReimGrp.CurrentRow.Index).Value = 0
                dgv_ReimGrp("passed_amt", dgv_ReimGrp.CurrentRow.Index).Value = 0
            Else
                dgv_ReimGrp("claim_amt", dgv_ReimGrp.CurrentRow.Index).ReadOnly = False
                dgv_ReimGrp("passed_amt", dgv_ReimGrp.CurrentRow.Index).ReadOnly = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Attaches digit-only input to amount editors on checked rows.
    ''' </summary>
    Private Sub dgv_ReimGrp_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_ReimGrp.EditingControlShowing
        Try
            Dim intRow As Integer, intCol As Integer
            Dim intStatus As Integer
            intRow = dgv_ReimGrp.CurrentCell.RowIndex
            intCol = dgv_ReimGrp.CurrentCell.ColumnIndex
            intStatus = IIf(IsDBNull(dgv_ReimGrp("status", intRow).Value), 0, dgv_ReimGrp("status", intRow).Value)
            ' The Integer status is compared with False, that is, 0, so unchecked rows get no key
            ' filter.
            If intStatus = False Then Exit Sub
            If (dgv_ReimGrp.Columns(intCol).Name = "passed_amt") Or (dgv_ReimGrp.Columns(intCol).Name = "claim_amt") Then
                ' MaxLength 5 caps typed amounts at 99999.
                TxtBox = e.Control : TxtBox.MaxLength = 5
                ' The grid reuses its editing TextBox across cells, so the handler is removed
                ' before it is added again to keep it from running twice per key.
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Digits and control keys such as Backspace pass; everything else, including '.' and '-',
        ' is swallowed, so only whole non-negative amounts can be typed.
        If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub dgv_ReimGrp_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ReimGrp.CellEndEdit
        Try
            ' Runs after status or either amount is edited, and checks the row's amounts against
            ' its maximum and each other.
            If (dgv_ReimGrp.Columns(dgv_ReimGrp.CurrentCell.ColumnIndex).Name = "status") Or (dgv_ReimGrp.Columns(dgv_ReimGrp.CurrentCell.ColumnIndex).Name = "passed_amt") Or (dgv_ReimGrp.Columns(dgv_ReimGrp.CurrentCell.ColumnIndex).Name = "claim_amt") Then
                Dim intMaxAmt As Integer = IIf(IsDBNull(dgv_ReimGrp("max_amount", dgv_ReimGrp.CurrentRow.Index).Value), 0, dgv_ReimGrp("max_amount", dgv_ReimGrp.CurrentRow.Index).Value)
                Dim intclaimAmt As Integer = IIf(IsDBNull(dgv_ReimGrp("claim_amt", dgv_ReimGrp.CurrentRow.Index).Value), 0, dgv_ReimGrp("claim_amt", dgv_ReimGrp.CurrentRow.Index).Value)
                Dim intPassAmt As Integer = IIf(IsDBNull(dgv_ReimGrp("passed_amt", dgv_ReimGrp.CurrentRow.Index).Value), 0, dgv_ReimGrp("passed_amt", dgv_ReimGrp.CurrentRow.Index).Value)
                ' Example: max 500 with claim 600 fails the first test. Claim 400 with passed 450
                ' fails the second. In both cases the column being edited is reset to 0, even if
                ' the other column caused the failure.
                If intPassAmt > intMaxAmt Or intclaimAmt > intMaxAmt Then
                    Dim strCode As String = dgv_ReimGrp.Columns(dgv_ReimGrp.CurrentCell.ColumnIndex).HeaderText
                    MessageBox.Show(" " & strCode & " not more than max. allowed amount('" & dgv_ReimGrp("max_amount", dgv_ReimGrp.CurrentRow.Index).Value & "')", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dgv_ReimGrp(dgv_ReimGrp.CurrentCell.ColumnIndex, dgv_ReimGrp.CurrentRow.Index).Value = 0
                    Exit Sub
                ElseIf intPassAmt > intclaimAmt Then
                    Dim strCode As String = dgv_ReimGrp.Columns(dgv_ReimGrp.CurrentCell.ColumnIndex).HeaderText
                    MessageBox.Show(" " & strCode & " not more than claim amount('" & dgv_ReimGrp("claim_amt", dgv_ReimGrp.CurrentRow.Index).Value & "')", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dgv_ReimGrp(dgv_ReimGrp.CurrentCell.ColumnIndex, dgv_ReimGrp.CurrentRow.Index).Value = 0
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Save"

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            Dim blnReportAdded As Boolean, blnReportUpdated As Boolean
            ' The row check and CheckControl run before any confirmation is asked.
            If dgv_ReimGrp.RowCount < 1 Then Exit Sub
            If CheckControl() = False Then Exit Sub
            If blnNew = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), ModGeneral.GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    blnReportAdded = Add_Update_ReimbTra()
                    If blnReportAdded Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), ModGeneral.GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The form is closed right after a successful save.
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Insert Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
                Exit Sub
            ElseIf blnEdit = True Then
                ' In wizard mode the update runs without the confirmation prompt, and no success
                ' message is shown.
                If m_Variable.blnWizardOn Then

                ElseIf MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), ModGeneral.GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If

                blnReportUpdated = Add_Update_ReimbTra()

                If blnReportUpdated Then
                    If Not m_Variable.blnWizardOn Then MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The form is also closed after a successful update.
                    Me.Close()
                Else
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception : ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Function"

    ''' <summary>
    ''' Returns the id reported by GetMaxMasterID for new entries; after an error is shown it
    ''' returns 0, the function's default.
    ''' </summary>
    Public Function LoadMaxReimGrpID() As Integer
        Using objBCI As New BCLCommonMaster(G_ConString, "EMP_REIMBURSE", strDatabaseType, 1)
            Try
                LoadMaxReimGrpID = objBCI.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try
        End Using
    End Function

    Private Sub Get_Approver_Id()
        Try
            ' Quotes in the typed name are doubled so the name fits inside the quoted filter
            ' value.
            Dim dr() As DataRow = Dt_ApprovalCombo.Select("name='" & ddl_ApprovedBy.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intApproval_Id = Integer.Parse(dr(0)("id"))
            End If
        Catch ex As Exception : ShowErrorMessage(ex) : End Try
    End Sub

    ''' <summary>
    ''' Returns the tran_id of the first loaded line carrying a nonzero one, or 0 when Dt_EmpReim is
    ''' empty or no line has one.
    ''' </summary>
    Function Get_CurrentTranId() As Integer
        Try
            If Dt_EmpReim.Rows.Count > 0 Then
                Dim dr() As DataRow = Dt_EmpReim.Select("tran_id<>0 ")
                If dr.Length > 0 Then
                    Get_CurrentTranId = Val(dr(0)("tran_id").ToString)
                End If
                Exit Function
            End If
        Catch ex As Exception : ShowErrorMessage(ex) : End Try
    End Function

    ''' <summary>
    ''' Returns True only when every check passes; each Exit Function returns the default False,
    ''' which stops the save.
    ''' </summary>
    Function CheckControl() As Boolean
        Try
            ' The transaction id must be set first, because the date check below sends it to the
            ' server with the employee and the date.
            If blnEdit = True Then intMaxTranId = Get_CurrentTranId()

            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

            If IsAlreadyExist_Tran(dtp_AppDate.Value.Date) = True Then
                MessageBox.Show("Please Check, transaction already done on this date", "Duplicate Transaction Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtp_AppDate.Focus() : Exit Function
            End If

            If IsInvalidField(txt_VoucherNo, ep, "Voucher No is required !", "Require!") = False Then Exit Function
            ' An unchanged voucher in edit mode is skipped, since it would match its own row in
            ' Dt_Transaction_All; the lookup covers only this employee's transactions.
            If blnNew = True Or txt_VoucherNo.Text.Trim <> str_TranCodePrev Then
                Dim dr() As DataRow = Dt_Transaction_All.Select("tran_code='" & txt_VoucherNo.Text.Trim & "' ")
                If dr.Length > 0 Then
                    MessageBox.Show("Voucher no. can't be duplicate", "Duplicate Voucher Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_VoucherNo.Focus() : Exit Function
                End If
            End If

            If IsInvalidField(ddl_ApprovedBy, ep, "Approver is required !", "Require!") = False Then Exit Function

            ' Summing status over the grid's source counts the checked lines; for example, three
            ' checked rows give 3, and none gives 0.
            i = Dt_EmpReim.Compute("sum(status)", "")
            If i = 0 Then
                MessageBox.Show("Please select min. one reimbursement", "Require !", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function
            Else
                For i = 0 To dgv_ReimGrp.Rows.Count - 1
                    ' The values pass through strings and are converted implicitly to Integer,
                    ' with DBNull taken as 0.
                    intChk = IIf(IsDBNull(dgv_ReimGrp("status", i).Value), 0, dgv_ReimGrp("status", i).Value.ToString.Trim)
                    If intChk <> 0 Then
                        intAlwdAmnt = IIf(IsDBNull(dgv_ReimGrp("claim_amt", i).Value), 0, dgv_ReimGrp("claim_amt", i).Value.ToString.Trim)
                        If intChk = 1 And intAlwdAmnt = 0 Then
                            MessageBox.Show("Please check, claim amount can't be zero or blank for selected Reimbursement type", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Function
                        End If
                    End If
                Next
            End If

            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    Function IsAlreadyExist_Tran(ByVal dt_Paid As Date) As Boolean
        Using objBCI As New BCLCommonMaster(G_ConString, "EMP_REIMBURSE", strDatabaseType, 1)
            IsAlreadyExist_Tran = objBCI.IsAlreadyMasterName("", intEmpId, intMaxTranId, strDatabaseType, dt_Paid)
        End Using
    End Function

    ''' <summary>
    ''' Builds the rows to store from the checked lines and sends them in one bulk call; returns
    ''' False after showing any error.
    ''' </summary>
    Function Add_Update_ReimbTra() As Boolean
        Try
            Dim Dt_Temp As New DataTable, strSql As String, Dt_context As New DataTable

            Get_Approver_Id()

            Dt_Temp = New DataTable : Dt_context = New DataTable
            ' The copy is filtered so the bound Dt_EmpReim and the grid are left unchanged.
            Dt_context = Dt_EmpReim.Copy()
            Dt_context.DefaultView.RowFilter = "status=1"
            Dt_Temp = Dt_context.DefaultView.ToTable

            ' Every stored line gets the same transaction id, voucher, date, employee, approver id
            ' and remarks; the picker date fills both paid_date and claim_date.
            For i = 0 To Dt_Temp.Rows.Count - 1
                Dt_Temp.Rows(i)("tran_id") = intMaxTranId
                Dt_Temp.Rows(i)("tran_code") = txt_VoucherNo.Text.Trim
                Dt_Temp.Rows(i)("paid_date") = dtp_AppDate.Value.Date
                Dt_Temp.Rows(i)("claim_date") = dtp_AppDate.Value.Date
                Dt_Temp.Rows(i)("emp_id") = intEmpId
                Dt_Temp.Rows(i)("passed_by") = intApproval_Id
                Dt_Temp.Rows(i)("remarks") = Trim(txt_remarks.Text.Trim)
            Next i
            Dt_Temp.AcceptChanges()

            ' The status and display-only columns are dropped, so the remaining columns are what
            ' is sent to reimbursement_tra.
            Dt_Temp.Columns.Remove("status") : Dt_Temp.Columns.Remove("reim_name") : Dt_Temp.Columns.Remove("max_amount")
            Dt_Temp.AcceptChanges()

            ' The delete statement, passed with the rows, removes the lines already stored under
            ' this transaction id, so an edit replaces its lines instead of adding to them.
            strSql = "Delete from reimbursement_tra where tran_id=" & intMaxTranId & "  "
            Using objBCI As New BCLDevice(G_ConString, 0, strDatabaseType)
                ' A False result is turned into an exception, so the caller sees False after this
                ' method's error message.
                If objBCI.BulkInsert_tran(Dt_Temp, "reimbursement_tra", strSql, strDatabaseType) = False Then Throw New Exception("Update Employee Reimbursement Failed")
                Return True
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function


    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Close()
    End Sub


#End Region

#Region "Design"

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctr As Control = CType(sender, Control)
        If ctr.Name = Me.Name Then
            ' Width - 1 and Height - 1 keep the one-pixel rectangle inside the drawable area, so
            ' all four edges show.
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Forces a full repaint on resize so the border is redrawn at the new size; the name hides the
    ''' base method, so MyBase is called explicitly.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub
        MyBase.Invalidate()
    End Sub

#End Region

#Region "Form Move"

    ''' <summary>
    ''' A left-button press reported as a caption hit makes Windows drag the form as if its title
    ''' bar were held.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <Runtime.InteropServices.DllImportAttribute("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' The header panel acts as the drag handle; the mouse capture taken on mouse down is released
    ''' first so the sent message can start the move.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The fields are set before InitializeComponent, and the load handler reads them; intMst_Id is
    ''' the employee id used in every server call.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, _
                    Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, _
                   Optional ByVal strEmpName As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strEmployeeName = strEmpName
        intEmpId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub dgv_Transaction_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Transaction.CellMouseUp
        Try
            ' View mode never opens the delete menu.
            If strCallType.ToUpper = "VIEW" Then Exit Sub
            If e.Button = MouseButtons.Right Then
                If dgv_Transaction.Rows.Count = 0 Or e.RowIndex < 0 Then Exit Sub
                dgv_Transaction.Rows(e.RowIndex).Selected = True : intIndex = e.RowIndex
                ' Setting the current cell raises CellEnter, which loads that row's lines and date
                ' into the form, so the delete below acts on the right-clicked transaction's date.
                dgv_Transaction.CurrentCell = dgv_Transaction.Rows(e.RowIndex).Cells(e.ColumnIndex)
                CMS_SlabMaster.Show(dgv_Transaction, e.Location) : CMS_SlabMaster.Show(Cursor.Position)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the employee's reimbursement lines for one date; returns False after showing any
    ''' error.
    ''' </summary>
    Function DeleteTran(ByVal dt As Date) As Boolean
        Try
            Using objBCI As New BCLCommonMaster(G_ConString, "EMP_REIMBURSE", strDatabaseType, 1)
                DeleteTran = objBCI.DeleteMaster(intEmpId, dt, 0, strDatabaseType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    Private Sub DeleteAltDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAltDToolStripMenuItem.Click
        Try
            If dgv_Transaction.Rows(intIndex).IsNewRow = False Then
                If MessageBox.Show("Are you sure you want to delete record on date : " & dtp_AppDate.Value.Date.ToString("dd-MM-yyyy"), ModGeneral.GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' After deleting, the whole load runs again so every table, combo and grid is
                    ' refetched.
                    If DeleteTran(dtp_AppDate.Value.Date) = True Then
                        frm_ReimburseGroup_Load(Me, Nothing)
                    Else
                        Throw New Exception("Deleted Employee Reimbursement Failed")
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When the typed approver is not in the list, the user may create one, subject to access
    ''' rights, and the list is then reloaded.
    ''' </summary>
    Private Sub ddl_ApprovedBy_Leave(sender As Object, e As EventArgs) Handles ddl_ApprovedBy.Leave
        Try
            ' Single quotes are doubled so the typed name can sit inside the quoted filter value.
            Dim dr() As DataRow = Dt_ApprovalCombo.Select("name='" & ddl_ApprovedBy.Text.Trim.Replace("'", "''") & "'")

            ' An empty text is accepted here; CheckControl rejects it on save.
            If dr.Length = 0 And ddl_ApprovedBy.Text.Trim <> "" Then
                ' Local intSno hides the form field of the same name; the value 7 is passed to
                ' both access calls.
                Dim intSno As Integer = 7
                Dim LUserAccess As UserAccess = New UserAccess(intSno, m_Variable.intGlobalUserID, strDatabaseType)  ' User Access Rights
                ' Sets m_Variable.blnMasterCreationDisable, which is read on the next line.
                LUserAccess.Check_Master_Restriction(intSno, m_Variable.intGlobalUserID)   ' Assign Access Rights to Global Variables
                If m_Variable.blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Leave Approver Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_ApprovedBy.Text = "" : ddl_ApprovedBy.Focus() : Exit Sub
                End If

                If MessageBox.Show("Do You Wish To Create New Leave Approver ?", "Leave Approver Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The typed name is passed to the new master form, and ShowDialog blocks until
                    ' that form closes.
                    Dim frm As New talleNex.frm_CommonMaster("NEW", "Leave Approver Master (New)", _
                           "Name", "LEAVE_APPROVAL", 0, Nothing, ddl_ApprovedBy.Text, strDatabaseType)
                    frm.ShowInTaskbar = False : frm.ShowDialog()

                    Dt_ApprovalCombo = New DataTable
                    Using objcommondetailsSet As New BCLCommonMaster(G_ConString, "LEAVE_APPROVAL", strDatabaseType, 1)
                        Dt_ApprovalCombo = objcommondetailsSet.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ddl_ApprovedBy.SelectedIndex = -1 : ddl_ApprovedBy.Items.Clear()
                    ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    With ddl_ApprovedBy
                        ' Unlike Fill_ComboApproval, this rebinding lists only the name column;
                        ' the approver id is still found by name when saving.
                        .SourceDataString = New String(0) {"name"}
                        .SourceDataTable = Dt_ApprovalCombo : ddl_ApprovedBy.Focus()
                    End With
                Else
                    ddl_ApprovedBy.Text = ""
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
