' Lets a user enter a due amount for each allowance of one employee for one month, checks those
' amounts against the employee's deduction and earning totals, and writes them back. On load the
' grid is filled through BCLCommonMaster using the employee id and start date. A balance label
' shows the total of due amounts minus the current row's deduction-minus-earning gap. Each
' finished cell edit rechecks the edited row and refreshes that label through adjustment(). Saving
' runs adjustment() and Findom() to fill the shared totals int_TotalDueAmt and int_TotalComAmt,
' checks every row, then hands the rows to InsertAdjust.
Imports BCLWorkforce
Imports System.Data
Public Class frm_Adjustment
    Dim strCallType As String
    Dim strFormHeader As String
    Dim strNewText As String
    Dim strFormTag As String
    Dim strempnm As String 'Active Employee name
    Dim intMasterId As Int32
    Dim intUserID As Int32
    Dim AdjustAmt As Int32
    ''' <summary>
    ''' The constructor replaces this with Dt_Selected_Record. Load filters it by employee_id to
    ''' read the name, so it must contain a row for intMasterId.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_Salary As DataTable 'Salary Details of slected Employee
    Dim Dt_AdjustMent As DataTable  ' Adjustment details table
    Dim Salary_neg As DataTable
    Dim dt_grid As DataTable
    Dim strDatabaseType As String
    ''' <summary>
    ''' Parsed with CDate in fill_AdjGrid, so it must hold a date string that the current culture
    ''' can read.
    ''' </summary>
    Dim dt_FromDate As String
    Dim dt_Startval As String
    Dim TotalEarning As Int32
    Dim TotalDeduction As Int32
    Dim intCurRow As Integer
    Dim inttotalDedAmount As Integer
    Dim intearnAmount As Integer
    Dim lblduebalances As Int32
    ''' <summary>
    ''' True while load binds and reads the grid, so CellEndEdit and EditingControlShowing return at
    ''' once during that time.
    ''' </summary>
    Dim blnLoad As Boolean
    Dim blnChane As Boolean
    Dim df As New MyProgress
    Dim TxtBox As TextBox
    ''' <summary>
    ''' Both are sent together by pnl_Header_MouseDown so that dragging the header panel moves the
    ''' form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Dim DueAmounts As Int32

    ''' <summary>
    ''' Sum of the DueAmount column, refreshed by adjustment(). It is compared against
    ''' int_TotalComAmt, the limit that Findom() sets.
    ''' </summary>
    Dim int_TotalDueAmt As Int32
    Dim int_TotalComAmt As Int32

    Private Sub frm_Adjustment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.blnLoad = True
            ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Dim dt_Master As DataTable = Dt_SelectedMaster
            Me.Dt_AdjustMent = m_Variable.Ds_salary.Tables(1)

            ' ToTable returns a filtered copy. Rows(0) throws if the employee is absent, and the
            ' Catch below reports that error.
            dt_Master.DefaultView.RowFilter = "employee_id='" & Me.intMasterId & "'"
            dt_Master = dt_Master.DefaultView.ToTable
            lbl_EmpName.Text = dt_Master.Rows(0).Item("employee_name").ToString
            Call fill_AdjGrid()
            int_TotalDueAmt = 0
            DueAmounts = 0
            Dim Dedamt, Earamt, lblduebalancegrid As Int32


            ' Needs a current row. If the grid is empty, CurrentRow is Nothing and the resulting
            ' exception goes to the Catch. Deduction and earning are read from this row only, not
            ' summed.
            Dedamt = IIf(IsDBNull(dgv_Adjust.Item("total_deduction", dgv_Adjust.CurrentRow.Index).Value), 0, dgv_Adjust.Item("total_deduction", dgv_Adjust.CurrentRow.Index).Value)
            inttotalDedAmount = Dedamt
            Earamt = IIf(IsDBNull(dgv_Adjust.Item("total_Earning", dgv_Adjust.CurrentRow.Index).Value), 0, dgv_Adjust.Item("total_Earning", dgv_Adjust.CurrentRow.Index).Value)

            ' Worked example: deduction 5000 and earning 3000 give a gap of 2000. Due amounts of
            ' 1500 and 800 sum to 2300, so the label shows 300.
            lblduebalancegrid = Dedamt - Earamt

            For i As Integer = 0 To dgv_Adjust.Rows.Count - 1
                DueAmounts = IIf(IsDBNull(dgv_Adjust.Item("DueAmount", dgv_Adjust.Rows(i).Index).Value), 0, dgv_Adjust.Item("DueAmount", dgv_Adjust.Rows(i).Index).Value)
                int_TotalDueAmt = DueAmounts + int_TotalDueAmt
            Next
            Dim intDueBalance As Int32 = int_TotalDueAmt - lblduebalancegrid
            lblduebalance.Text = intDueBalance.ToString

            Me.blnLoad = False
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub fill_AdjGrid()
        Dim EmpName As String
        Try

            Using ObjMaster As New BCLCommonMaster(G_ConString, "EMP_AdjustMent_PROCESS", "SQL", 1)
                ' Only the first table of the returned set is bound. It also stays in dt_grid,
                ' which InsertAdjust copies later.
                dt_grid = ObjMaster.GetMasterById(intMasterId, CDate(dt_FromDate), strDatabaseType, 0).Tables(0)

            End Using
            ' Clearing DataSource before assigning the new table drops the grid's earlier binding.
            dgv_Adjust.DataSource = Nothing
            dgv_Adjust.DataSource = dt_grid
            With Me.dgv_Adjust
                .CreateTextBox("emp_id", "sno", 0, True, False)
                .CreateDatePicker("month", "Month", 100, True, True, "MMM/yyyy")
                .CreateTextBox("name", "Allowance Name", 130, True, True)
                .CreateTextBox("alw_amt", "Allowance Amount", 140, True, True)
                .CreateTextBox("total_Earning", "Total Earning", 120, True, True)
                .CreateTextBox("total_deduction", "Total Deduction", 120, True, True)
                .CreateTextBox("DueAmount", "Adjust Amount", 80, False, True)
                ' Grid row i is matched to dt_grid row i by position. The alw_id text is compared
                ' with numbers through VB implicit conversion. Rows with the listed ids get a
                ' locked, gray DueAmount cell, and all other rows stay editable.
                For i As Integer = 0 To dgv_Adjust.Rows.Count - 1

                    EmpName = dt_grid.Rows(i)("alw_id").ToString
                    If EmpName = 1001 Or EmpName = 1002 Or EmpName = 1003 Or EmpName = 1008 Or EmpName = 1004 Or EmpName = 1005 Then
                        dgv_Adjust.Rows(i).Cells("DueAmount").ReadOnly = True
                        dgv_Adjust.Rows(i).DefaultCellStyle.BackColor = Color.LightGray

                    Else
                        dgv_Adjust.Rows(i).Cells("DueAmount").ReadOnly = False

                    End If
                Next
                .CreateTextBox("Adjustmentdate", "Adjustmentdate", 0, False, False)
                .CreateTextBox("alw_id", "alw_id", 0, False, False)
                .Columns("DueAmount").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .AllowUserToAddRows = False
                .MultiSelect = False
                .DefaultCellStyle.BackColor = Color.White
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                .Font = New Font("Tahoma", 9.0!, FontStyle.Regular)
                .AllowUserToResizeRows = False
            End With

            ' Turns off header-click sorting on every column, including the columns created above.
            For Each OCol As DataGridViewColumn In dgv_Adjust.Columns
                OCol.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Save_Click(sender As System.Object, e As System.EventArgs) Handles btn_Save.Click
        Try
            Dim due_unsigned, individual_id As Int32
            ' The label must hold an integer string. Convert.ToInt32 throws otherwise, and the
            ' Catch below reports it.
            due_unsigned = Convert.ToInt32(Me.lblduebalance.Text)
            ' Order matters: adjustment() sets int_TotalDueAmt and Findom() sets int_TotalComAmt
            ' before the comparison below. For example, a limit of 3000 with dues totalling 3200
            ' is rejected.
            Call adjustment()
            Call Findom()
            Dim individual_amt As Integer
            Dim strName As String
            If int_TotalDueAmt <= int_TotalComAmt Then

                ' The label is total due minus the deduction-earning gap, so this requires the
                ' dues to cover at least that gap.
                If due_unsigned >= 0 Then


                    For row As Integer = 0 To Me.dgv_Adjust.Rows.Count - 1

                        DueAmounts = IIf(IsDBNull(dgv_Adjust.Item("DueAmount", dgv_Adjust.Rows(row).Index).Value), 0, dgv_Adjust.Item("DueAmount", dgv_Adjust.Rows(row).Index).Value)
                        individual_id = IIf(IsDBNull(dgv_Adjust.Item("alw_id", dgv_Adjust.Rows(row).Index).Value), 0, dgv_Adjust.Item("alw_id", dgv_Adjust.Rows(row).Index).Value)
                        individual_amt = IIf(IsDBNull(dgv_Adjust.Item("alw_amt", dgv_Adjust.Rows(row).Index).Value), 0, dgv_Adjust.Item("alw_amt", dgv_Adjust.Rows(row).Index).Value)
                        strName = IIf(IsDBNull(dgv_Adjust.Item("name", dgv_Adjust.Rows(row).Index).Value), 0, dgv_Adjust.Item("name", dgv_Adjust.Rows(row).Index).Value)
                        ' A row below 1000 that has a nonzero allowance amount must have a nonzero
                        ' due amount. The first such row stops the save.
                        If individual_id < 1000 And DueAmounts = 0 And individual_amt <> 0 Then
                            MessageBox.Show("'" + strName + "' amount can not  be 0.", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                        ' This fires only when the allowance amount is 0 and the due amount is
                        ' positive. It resets that cell to 0 and stops the save.
                        If individual_amt < DueAmounts And individual_amt = 0 Then
                            MessageBox.Show("Deduction amount should not be 0. ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            dgv_Adjust.Item("DueAmount", dgv_Adjust.Rows(row).Index).Value = 0
                            Exit Sub
                        End If


                    Next

                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                        If InsertAdjust() Then
                            MessageBox.Show("Record Saved", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' The form is closed only after a successful save. On failure it
                            ' stays open with the entries intact.
                            Me.Close()
                        End If
                    End If


                Else
                    MessageBox.Show("Balance amount can not be less than 0", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                MessageBox.Show("Total Adjustment amount can not be greater than Total Deduction amount '" + CStr(int_TotalComAmt) + "' ", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Function InsertAdjust() As Boolean
        Try
            Dim dt_grids As DataTable
            ' Working on a copy keeps the row filter and the column removal off the bound dt_grid.
            dt_grids = dt_grid.Copy
            ' Only rows with alw_id below 1000 are written. Rows at 1000 or above, including the
            ' locked rows, are left out.
            dt_grids.DefaultView.RowFilter = "alw_id < 1000"
            Dim dt_grid1 As DataTable = dt_grids.DefaultView.ToTable()

            Dim adjmonth As Date
            ' The month comes from the first row of the unfiltered copy, so every row is taken to
            ' share that month. An empty table throws here.
            adjmonth = dt_grids.Rows(0).Item("month")
            ' The name column is dropped so that it is not among the columns passed to
            ' BulkInsert_tran.
            dt_grid1.Columns.Remove("name")
            dt_grid1.AcceptChanges()
            ' The delete is scoped to this employee and month. The date is formatted with the
            ' invariant culture, so the text does not change with regional settings.
            Dim strcondition As String = "delete from emp_alw_due where emp_id=" + CStr(intMasterId) + " and Att_Month='" + (adjmonth).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) + "' "
            Using ObjMaster As New BCLDevice(G_ConString, 0, strDatabaseType)
                If ObjMaster.BulkInsert_tran(dt_grid1, "emp_alw_due", strcondition, strDatabaseType) = False Then Throw New Exception("Insert  Master Failed")
            End Using
            ' If an exception occurs, the error is shown and the function ends without a Return.
            ' VB then returns False, and btn_Save_Click keeps the form open.
            Return True
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' The arguments are stored before InitializeComponent runs. dt_Startval becomes dt_FromDate,
    ''' and strDbType is passed on to both data calls.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Int32 = 0, Optional ByVal dt_Startval As String = Nothing, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strTagType As String = "", Optional ByVal strDbType As String = "SQL")
        Me.strCallType = CallType
        Me.strFormTag = strTagType
        Me.intMasterId = intMst_Id
        dt_FromDate = dt_Startval
        Me.Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        Me.strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    Private Sub btn_Exit_Click(sender As System.Object, e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue border only when the sender is the form itself. Using Width-1 and
    ''' Height-1 keeps the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(sender As Object, e As System.Windows.Forms.PaintEventArgs)
        Dim ctr As Control

        ctr = CType(sender, Control)
        If ctr.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Releasing mouse capture and then sending a caption click makes Windows treat the drag as a
    ''' title-bar drag.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        Call ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' Sums DueAmount over all rows, counting nulls as 0. With no rows the loop never runs, so
    ''' int_TotalDueAmt keeps its previous value. DueAmounts is left holding the last row's value.
    ''' </summary>
    Private Sub adjustment()
        Dim TotalDue As Integer = 0
        For i As Integer = 0 To Me.dgv_Adjust.Rows.Count - 1
            DueAmounts = IIf(IsDBNull(dgv_Adjust.Item("DueAmount", dgv_Adjust.Rows(i).Index).Value), 0, dgv_Adjust.Item("DueAmount", dgv_Adjust.Rows(i).Index).Value)
            TotalDue = DueAmounts + TotalDue
            int_TotalDueAmt = TotalDue
        Next
    End Sub

    Private Sub Findom()
        Dim individual_id, individual_amt As Int32
        Dim TotalDueAmt As Int32 = 0
        ' inttotalDedAmount is set on load and again in dgv_Adjust_CellEndEdit, so this limit
        ' starts at the loaded deduction. Rows with alw_id above 1000 reduce the limit: a deduction of 5000 with such
        ' rows of 1200 and 800 leaves 3000.
        int_TotalComAmt = inttotalDedAmount
        For i As Integer = 0 To Me.dgv_Adjust.Rows.Count - 1
            individual_id = IIf(IsDBNull(Me.dgv_Adjust.Item("alw_id", dgv_Adjust.Rows(i).Index).Value), 0, Me.dgv_Adjust.Item("alw_id", dgv_Adjust.Rows(i).Index).Value)
            individual_amt = IIf(IsDBNull(dgv_Adjust.Item("alw_amt", dgv_Adjust.Rows(i).Index).Value), 0, dgv_Adjust.Item("alw_amt", dgv_Adjust.Rows(i).Index).Value)
            ' The test is strictly greater, so a row with alw_id exactly 1000 neither lowers this
            ' limit nor passes InsertAdjust's below-1000 filter.
            If individual_id > 1000 Then
                int_TotalComAmt = int_TotalComAmt - individual_amt
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets digits and control keys such as Backspace through, and drops every other key. This
    ''' means a minus sign cannot be typed.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If (Char.IsNumber(e.KeyChar) Or (Char.IsControl(e.KeyChar))) Then
            'We'll allow Numbers and Control Characters
            e.Handled = False
        Else
            'Everything else will be ignored
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs after each cell edit. It recomputes the balance label, then checks the edited row's due
    ''' amount against its allowance amount and the row's earning.
    ''' </summary>
    Private Sub dgv_Adjust_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Adjust.CellEndEdit
        Try
            If Me.blnLoad Then Exit Sub
            int_TotalDueAmt = 0
            DueAmounts = 0

            Dim individual_id As Int32
            Dim individual_amt As Int32
            Dim currentrow, Col As Integer

            currentrow = Me.dgv_Adjust.CurrentRow.Index '  first index for a row
            Col = Me.dgv_Adjust.CurrentCell.ColumnIndex '   index starts from 0

            ' Refreshes inttotalDedAmount from the row just edited. Findom() later starts its
            ' limit from this value.
            inttotalDedAmount = IIf(IsDBNull(dgv_Adjust.Item("total_deduction", dgv_Adjust.CurrentRow.Index).Value), 0, dgv_Adjust.Item("total_deduction", dgv_Adjust.CurrentRow.Index).Value)
            intearnAmount = IIf(IsDBNull(dgv_Adjust.Item("total_Earning", dgv_Adjust.CurrentRow.Index).Value), 0, dgv_Adjust.Item("total_Earning", dgv_Adjust.CurrentRow.Index).Value)
            lblduebalances = inttotalDedAmount - intearnAmount
            Dim balanceamt As Integer
            balanceamt = lblduebalances
            Call adjustment()
            AdjustAmt = int_TotalDueAmt - balanceamt
            lblduebalance.Text = AdjustAmt.ToString
            Dim strchk1 As String
            Dim un_Strname As String = IIf(IsDBNull(dgv_Adjust.Item("name", dgv_Adjust.CurrentRow.Index).Value), 0, dgv_Adjust.Item("name", dgv_Adjust.CurrentRow.Index).Value)
            ' A null due cell becomes the marker "nothing", which skips all row checks below.
            strchk1 = (IIf(IsDBNull(dgv_Adjust.Item("DueAmount", dgv_Adjust.CurrentRow.Index).Value), "nothing", dgv_Adjust.Item("DueAmount", dgv_Adjust.CurrentRow.Index).Value))


            If strchk1 <> "nothing" Then

                Dim DueAmount As Integer = (IIf(IsDBNull(dgv_Adjust.Item("DueAmount", dgv_Adjust.CurrentRow.Index).Value), -1, dgv_Adjust.Item("DueAmount", dgv_Adjust.CurrentRow.Index).Value))
                Dim individual_Amts As Integer = (IIf(IsDBNull(dgv_Adjust.Item("alw_amt", dgv_Adjust.CurrentRow.Index).Value), 0, dgv_Adjust.Item("alw_amt", dgv_Adjust.CurrentRow.Index).Value))
                ' This is the allowance amount left over after the absolute due amount is taken
                ' from it.
                Dim balancess As Integer = individual_Amts - System.Math.Abs(DueAmount)

                If individual_Amts > 0 Then

                    ' Example: allowance 3000, earning 1000 and due 500 leave 2500, which exceeds
                    ' 1000, so the cell is rejected and the minimum shown is 3000-1000=2000. A due
                    ' of 2000 leaves 1000 and passes.
                    If intearnAmount < balancess Then
                        Dim individual_Amtl As Integer = individual_Amts - intearnAmount

                        MessageBox.Show("Due Amount of '" + un_Strname + "' not less than '" + CStr(individual_Amtl) + "'. Enter Due Amount('" & dgv_Adjust.Item("DueAmount", dgv_Adjust.CurrentRow.Index).Value & "')", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        dgv_Adjust.Item("DueAmount", dgv_Adjust.CurrentRow.Index).Value = 0

                        Call adjustment()
                        AdjustAmt = int_TotalDueAmt - balanceamt
                        lblduebalance.Text = AdjustAmt.ToString
                    ElseIf DueAmount = 0 Or DueAmount < 0 Then
                        MessageBox.Show("Due Amount of '" + un_Strname + "' can not be 0 or less than 0 . Enter Due Amount('" & dgv_Adjust.Item("DueAmount", dgv_Adjust.CurrentRow.Index).Value & "')", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        dgv_Adjust.Item("DueAmount", dgv_Adjust.CurrentRow.Index).Value = 0

                    End If

                    ' Recomputed after either branch, because either one may have reset the cell.
                    Call adjustment()
                    AdjustAmt = int_TotalDueAmt - balanceamt
                    lblduebalance.Text = AdjustAmt.ToString
                Else

                    ' When the allowance amount is zero or negative, any entered due amount is
                    ' forced back to 0.
                    dgv_Adjust.Item("DueAmount", dgv_Adjust.CurrentRow.Index).Value = 0
                    Call adjustment()
                    AdjustAmt = int_TotalDueAmt - balanceamt
                    lblduebalance.Text = AdjustAmt.ToString
                End If
            End If

        Catch ex As Exception

            Call ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_Adjust_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Adjust.EditingControlShowing
        Dim Txb As TextBox
        Try
            If Me.blnLoad Then Exit Sub
            Dim StrVal As String = Nothing
            ' The cast expects a TextBox editing control. Any other control type throws, and the
            ' Catch reports it.
            TxtBox = CType(e.Control, TextBox)
            ' The grid reuses the same editing TextBox across cells, so removing the handler
            ' before adding it keeps exactly one KeyPress handler attached.
            RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
            AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
            ' Together with the digit-only key filter, this caps entries at six digits, which is
            ' at most 999999.
            TxtBox.MaxLength = 6

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
End Class
