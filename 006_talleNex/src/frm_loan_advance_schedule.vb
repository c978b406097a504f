' Shows an employee's loan or advance repayment schedule in a grid and lets the user rebuild it.
' Load fills Dt_receive with every schedule row of the employee, then loads the employee's
' transactions into ddl_against_tran, whose selection filters Dt_receive's DefaultView so the
' bound grid shows one transaction. CellEndEdit, disabld_value and check_cal validate edits and
' lock cells. Save runs updateschedule, which rewrites the selected transaction's schedule rows,
' and only if that succeeds runs UpdateAdvancePayment, which stores paid and pending totals on the
' payment master using the Tran_id and dbl_TotLoanAmt the first call set.
Imports talleNex.CustomTextBox
Imports System.Data
Imports System.Math
Imports BCLWorkforce

Public Class frm_loan_advance_schedule
    ''' <summary>
    ''' "MODIFY" or "VIEW", compared case-insensitively in Load; any other value leaves the form
    ''' editable with no mode flags set.
    ''' </summary>
    Private strCallType As String
    Private strFormHeader As String
    Private strNewText As String
    ''' <summary>
    ''' "ADVANCESCHEDULE" or "LOANSCHEDULE"; selects the data sources, the header text, the tag_type
    ''' of generated rows and the loan-only columns.
    ''' </summary>
    Private strFormTag As String
    Private strEmpName As String
    Private strEmpNm As String
    Private strTagType As String

    Private strDatabaseType As String

    Private blnLoad As Boolean
    Private blnNew As Boolean
    Private blnEdit As Boolean
    Private blnVisible As Boolean
    Private blnSizeChange As Boolean

    Private objDataset As DataSet
    Private Dt_SelectedMaster As New DataTable
    Private Dt_User As New DataTable
    Private Dt_Rules As New DataTable
    Private dt_filter As New DataTable
    Private OpenFileDialog1 As New OpenFileDialog

    ''' <summary>
    ''' Employee key taken from the constructor's intMst_Id; every GetMaster load and the schedule
    ''' delete are keyed on it.
    ''' </summary>
    Private intEmpId As Integer

    Private intMaster_id As Integer
    Private intAdvanceId As Integer
    Private intSnoId As Integer
    ''' <summary>
    ''' Every schedule row of the employee across all transactions, bound to dgv_schedule; its
    ''' DefaultView filter decides which transaction the grid shows, while Rows still holds all of
    ''' them.
    ''' </summary>
    Private Dt_receive As DataTable
    Private Dt_agnst As DataTable
    ''' <summary>
    ''' Snapshot of the selected transaction's rows, refreshed on each selection; updateschedule
    ''' takes the first deduction month from it when it rebuilds a schedule from nothing.
    ''' </summary>
    Dim dt_filter_Reciept As DataTable
    Dim dt_add As DateTime
    Private TxtBox As TextBox
    ''' <summary>
    ''' emp_id of the first loaded row; used for generated rows in the non-empty branch of
    ''' updateschedule and for the payment master lookup.
    ''' </summary>
    Private int_EmpId As Integer
    Private intTranId As Integer
    Private intagnstId As Integer
    ''' <summary>
    ''' Transaction id read from the combo's Col4 by updateschedule and CellEndEdit, and reused by
    ''' UpdateAdvancePayment, so it must be set before that call.
    ''' </summary>
    Private Tran_id As Integer
    Private int_hold As Integer
    Private intIndex As Integer
    Private intCol As Integer
    Private intRow As Integer

    ''' <summary>
    ''' Assigning Nothing to a Decimal gives 0; the value is replaced from the data in Load,
    ''' updateschedule and CellEndEdit.
    ''' </summary>
    Private dbl_TotLoanAmt As Decimal = Nothing
    Private dbl_MonthyInstalAmt As Decimal = Nothing
    Private dbl_TotPaidAmt As Decimal
    Private dbl_TotPendingAmt As Decimal

    Private dbl_TotPaidAmt_2 As Decimal
    Private dbl_TotPendingAmt_2 As Decimal

    ''' <summary>
    ''' Used by the header MouseDown handler to let the user drag the form.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Fill_Grid must run before Get_agnstpayment because selecting the first transaction filters
    ''' Dt_receive; check_cal runs last so its locks replace those set by readOnlyGrid.
    ''' </summary>
    Private Sub frm_loan_advance_schedule_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            lbl_EmpName.Text = strEmpNm
            Call Fill_Grid()
            If Dt_receive.Rows.Count = 0 Then
                MessageBox.Show("No record found", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Close does not end this method, so Exit Sub stops the code below from reading
                ' the empty table.
                Me.Close()
                Exit Sub
            End If
            Call Get_agnstpayment()
            Call readOnlyGrid()
            ' Rows(0) ignores the view filter, so these values come from the first loaded row, not
            ' necessarily from the selected transaction.
            int_EmpId = Dt_receive.Rows(0)("emp_id")
            intTranId = Dt_receive.Rows(0)("against_tran")
            dbl_TotLoanAmt = Dt_receive.Rows(0)("amount")
            dbl_MonthyInstalAmt = Dt_receive.Rows(0)("receivable_amt")
            If strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
            ElseIf strCallType.ToUpper = "VIEW" Then
                btn_Save.Enabled = False
                Enable_False(Me)
                ' In VIEW mode every control is disabled, then the transaction combo is re-enabled
                ' so the user can still switch the schedule shown.
                ddl_against_tran.Enabled = True
                dgv_schedule.Enabled = False
                dgv_schedule.Focus()
            End If
            If strFormTag.ToUpper = "ADVANCESCHEDULE" Then
                lbl_Header.Text = "Advance Re-scheduling"
            ElseIf strFormTag.ToUpper = "LOANSCHEDULE" Then
                lbl_Header.Text = "Loan Re-scheduling"
            End If
            check_cal()
            ddl_against_tran.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Save.Click
        Try
            If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Order matters: UpdateAdvancePayment reads Tran_id and dbl_TotLoanAmt set by
                ' updateschedule, and is skipped when updateschedule returns False, which has
                ' already reported its error.
                If updateschedule() = True Then
                    If UpdateAdvancePayment() = True Then
                        MessageBox.Show("Record Saved", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Record Not Saved", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Makes a row's received amount editable when the next row has received 0 or this row's
    ''' is_hold holds any value. For example, with rows received 1000, 1000, 0, rows 0 and 2 are
    ''' locked and row 1 is editable. The last row is editable.
    ''' </summary>
    Public Sub readOnlyGrid()
        Dim row As Integer
        row = dgv_schedule.Rows.Count - 1
        For i As Integer = 0 To row - 1
            If dgv_schedule.Rows(i + 1).Cells("received_amt").Value = 0 Or Not IsDBNull(dgv_schedule.Rows(i).Cells("is_hold").Value) = True Then
                dgv_schedule.Rows(i).Cells("received_amt").ReadOnly = False
            Else
                dgv_schedule.Rows(i).Cells("received_amt").ReadOnly = True
            End If
        Next
        dgv_schedule.Rows(row).Cells("received_amt").ReadOnly = False
    End Sub
    ''' <summary>
    ''' Rebuilds the selected transaction's schedule: it keeps paid or held rows, marks each as
    ''' manual ("M") or automatic ("A"), appends instalments until the kept and new amounts reach
    ''' the total, then replaces the stored rows. Returns False after showing an error, including
    ''' when an exception is caught.
    ''' </summary>
    Public Function updateschedule() As Boolean
        Try
            Dim intLoan_tran_id As Integer
            Dim dr_new_row As DataRow

            Dim int_total_used As Decimal = 0
            Dim int_total_not_used As Decimal = 0
            Dim total_receivable_amt As Decimal = 0
            Dim int_final_interestAmt As Decimal = 0
            Dim intCurrentRowIndex As Integer
            Dim intisHOld As Integer
            ' Accepting here makes the current edits the baseline, so a later Cancel with
            ' RejectChanges cannot undo them; the work below is done on a copy.
            Dt_receive.AcceptChanges()
            Dim Dt_Rec_Modified_Data As New DataTable
            Dt_Rec_Modified_Data = Dt_receive.Copy()
            Dim intAmount_received As Decimal
            Tran_id = ddl_against_tran.SelectedItem.Col4
            ' Null holds become 0 so the integer reads and the "is_hold=1" filter below treat them
            ' as not held.
            For i As Integer = 0 To Dt_Rec_Modified_Data.Rows.Count - 1
                Dim strIsHold As String = IsDBNull(Dt_Rec_Modified_Data.Rows(i)("is_hold"))
                If strIsHold Then
                    Dt_Rec_Modified_Data.Rows(i)("is_hold") = 0
                End If
            Next
            Dt_Rec_Modified_Data.DefaultView.RowFilter = "against_tran='" & Tran_id & "'"

            Dim Dt_tran_receive As New DataTable()
            Dt_tran_receive = Dt_Rec_Modified_Data.DefaultView.ToTable()
            Dim dt_tran_final As DataTable
            ' When the current cell is on a row after the first and that row is held, every row of
            ' the transaction is kept; otherwise only rows with a payment or a hold are kept, and
            ' unpaid instalments are regenerated below.
            intCurrentRowIndex = dgv_schedule.CurrentCell.RowIndex
            Dim intCheckedCurrentRow As Integer = IIf(IsDBNull(dgv_schedule("is_hold", intCurrentRowIndex).Value), 0, dgv_schedule("is_hold", intCurrentRowIndex).Value)
            If (intCurrentRowIndex > 0 And intCheckedCurrentRow = 1 Or (intLoan_tran_id.ToString = "" Or intLoan_tran_id > 0)) Then
                dt_tran_final = Dt_tran_receive.Copy()
            Else
                Dt_tran_receive.DefaultView.RowFilter = "received_amt <> 0 or is_hold=1"
                dt_tran_final = Dt_tran_receive.DefaultView.ToTable()
            End If
            ' Throws when the transaction has no rows; the catch then makes the function return
            ' False.
            dbl_TotLoanAmt = Dt_tran_receive.Rows(0)("amount")
            total_receivable_amt = Dt_tran_receive.Rows(0)("receivable_amt")

            ' With instalment 1000: received 700 gives "M", received 1000 or 0 gives "A", and a
            ' held row always gives "M".
            For i As Integer = 0 To dt_tran_final.Rows.Count - 1
                intAmount_received = 0
                intAmount_received = dt_tran_final.Rows(i)("received_amt")
                int_hold = dt_tran_final.Rows(i)("is_hold")
                If total_receivable_amt <> intAmount_received And intAmount_received > 0 Then
                    dt_tran_final.Rows(i)("calc_mode") = "M"
                Else
                    dt_tran_final.Rows(i)("calc_mode") = "A"
                End If
                If int_hold = 1 Then
                    dt_tran_final.Rows(i)("calc_mode") = "M"
                End If
            Next
            ' int_total_used is the amount the kept rows already cover. For example, with
            ' instalment 1000 and rows received 700, received 0, and held, the total is 700 + 1000
            ' + 0 = 1700.
            For l As Integer = 0 To dt_tran_final.Rows.Count - 1
                intisHOld = dt_tran_final.Rows(l)("is_hold")
                Dim intAmount_to_Add As Decimal
                Dim intreceivableAmt As Decimal
                If intisHOld = 1 Then
                    dt_tran_final.Rows(l)("received_amt") = 0
                Else
                    intreceivableAmt = dt_tran_final.Rows(l)("receivable_amt")
                    intAmount_to_Add = dt_tran_final.Rows(l)("received_amt")
                    If intAmount_to_Add = 0 Then
                        intAmount_to_Add = intreceivableAmt
                    End If
                    int_total_used += intAmount_to_Add
                End If

            Next
            ' With no kept rows the schedule is built from scratch; the outer loop fills
            ' everything on its first pass, so later passes add nothing.
            If (dt_tran_final.Rows.Count = 0) Then
                For l As Integer = 0 To Dt_Rec_Modified_Data.Rows.Count - 1
                    Do While int_total_used < dbl_TotLoanAmt

                        dr_new_row = dt_tran_final.NewRow()
                        int_final_interestAmt = dbl_TotLoanAmt - int_total_used
                        dr_new_row("emp_id") = intEmpId

                        If dt_tran_final.Rows.Count = 0 Then
                            ' The first row takes the transaction's first deduction month; each
                            ' further row takes the month after the last row added.
                            dr_new_row("ded_month") = dt_filter_Reciept.Rows(0)("ded_month")
                        Else
                            dr_new_row("ded_month") = DateAdd(DateInterval.Month, 1, CDate(dt_tran_final.Rows(dt_tran_final.Rows.Count - 1)("ded_month"))).ToString
                        End If
                        dr_new_row("against_tran") = Tran_id
                        dr_new_row("amount") = dbl_TotLoanAmt
                        ' Each instalment is the smaller of the instalment amount and what is
                        ' still uncovered: total 2500 with instalment 1000 gives 1000, 1000 and
                        ' 500.
                        dr_new_row("receivable_amt") = IIf(total_receivable_amt < int_final_interestAmt, total_receivable_amt, int_final_interestAmt)
                        dr_new_row("received_amt") = 0
                        If strFormTag.ToUpper() = "LOANSCHEDULE" Then
                            dr_new_row("tag_type") = "LOANPAYMENT"
                        Else
                            dr_new_row("tag_type") = "ADVANCEPAYMENT"
                        End If

                        dr_new_row("cdate") = Dt_Rec_Modified_Data.Rows(0)("cdate")
                        dr_new_row("mdate") = DateTime.Now
                        dr_new_row("cuser") = Dt_Rec_Modified_Data.Rows(0)("cuser")
                        dr_new_row("muser") = m_Variable.intGlobalUserID
                        dr_new_row("remarks") = ""
                        ' Copies the hold value of the first row of the copied table, which was
                        ' set to 0 above if it was null.
                        dr_new_row("is_hold") = Dt_Rec_Modified_Data.Rows(0)("is_hold")
                        dr_new_row("calc_mode") = "A"
                        dt_tran_final.Rows.Add(dr_new_row)
                        int_total_used += dt_tran_final.Rows(dt_tran_final.Rows.Count - 1)("receivable_amt")
                    Loop
                Next
                ' These columns are dropped before the table is written to loan_advance_schedule.
                dt_tran_final.Columns.Remove("amount")
                If strFormTag.ToUpper() = "LOANSCHEDULE" Then
                    dt_tran_final.Columns.Remove("loan_type")
                    dt_tran_final.Columns.Remove("interest_rate")
                End If
            Else
                ' With total 5000, instalment 1000 and kept rows covering 1700, rows of 1000,
                ' 1000, 1000 and 300 are added, each dated a month after the previous last row.
                If Not (int_total_used > dbl_TotLoanAmt) Then
                    Do While int_total_used < dbl_TotLoanAmt
                        int_total_not_used = dbl_TotLoanAmt - int_total_used
                        dr_new_row = dt_tran_final.NewRow()
                        dr_new_row("emp_id") = int_EmpId
                        ' The IsDBNull test is on the column object rather than a row value, so
                        ' the month after the last row is used.
                        dr_new_row("ded_month") = IIf(IsDBNull(Dt_Rec_Modified_Data.Columns("is_hold")) = True, True, DateAdd(DateInterval.Month, 1, CDate(dt_tran_final.Rows(dt_tran_final.Rows.Count - 1)("ded_month"))).ToString)
                        dr_new_row("against_tran") = Tran_id
                        dr_new_row("amount") = dbl_TotLoanAmt
                        dr_new_row("receivable_amt") = IIf(total_receivable_amt < int_total_not_used, total_receivable_amt, int_total_not_used)

                        dr_new_row("received_amt") = 0
                        If strFormTag.ToUpper() = "LOANSCHEDULE" Then
                            dr_new_row("tag_type") = "LOANPAYMENT"
                        Else
                            dr_new_row("tag_type") = "ADVANCEPAYMENT"
                        End If
                        dr_new_row("cdate") = Dt_Rec_Modified_Data.Rows(0)("cdate")
                        dr_new_row("mdate") = DateTime.Now
                        dr_new_row("cuser") = Dt_Rec_Modified_Data.Rows(0)("cuser")
                        dr_new_row("muser") = m_Variable.intGlobalUserID
                        dr_new_row("remarks") = ""
                        dr_new_row("is_hold") = 0
                        dr_new_row("calc_mode") = "A"
                        dt_tran_final.Rows.Add(dr_new_row)
                        int_total_used += dt_tran_final.Rows(dt_tran_final.Rows.Count - 1)("receivable_amt")
                    Loop

                    dt_tran_final.AcceptChanges()
                    dt_tran_final.Columns.Remove("amount")
                    If strFormTag.ToUpper() = "LOANSCHEDULE" Then
                        dt_tran_final.Columns.Remove("loan_type")
                        dt_tran_final.Columns.Remove("interest_rate")
                    End If

                Else
                    MessageBox.Show("Received amount can't be greater than Amount", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
            ' Deletes every stored schedule row of this employee and transaction; it is passed to
            ' BulkInsert_tran together with the rebuilt table.
            Dim strdelete As String = "delete from loan_advance_schedule where emp_id=" & intEmpId & " and against_tran=" & Tran_id & " "

            Using objBclCommon As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                If objBclCommon.BulkInsert_tran(dt_tran_final, "loan_advance_schedule", strdelete, strDatabaseType) <> True Then
                    Throw New Exception("Update  Master Failed")
                End If
            End Using

            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Recomputes the paid and pending totals of the selected transaction and writes them to the
    ''' payment master. Must run after updateschedule, which sets Tran_id and dbl_TotLoanAmt;
    ''' returns False when the update or any step fails.
    ''' </summary>
    Public Function UpdateAdvancePayment() As Boolean
        Try
            ' The master name passed to GetMasterByName follows strFormTag; any other tag leaves
            ' objDataset unset and the catch reports the failure.
            Using objBclCommon As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "LOANADVANCE_MODIFY", strDatabaseType, 1)
                If strFormTag.ToUpper = "ADVANCESCHEDULE" Then
                    objDataset = objBclCommon.GetMasterByName("ADVANCEPAYMENT", int_EmpId, Tran_id, strDatabaseType)
                ElseIf strFormTag.ToUpper = "LOANSCHEDULE" Then
                    objDataset = objBclCommon.GetMasterByName("LOANPAYMENT", int_EmpId, Tran_id, strDatabaseType)
                End If
                Dim paylater As Integer
                dbl_TotPaidAmt = 0
                ' Dt_receive.Rows ignores its DefaultView filter, so rows of other transactions
                ' are skipped here.
                For i As Integer = 0 To Dt_receive.Rows.Count - 1
                    If CInt(Dt_receive.Rows(i)("against_tran")) <> Tran_id Then Continue For
                    paylater = IIf(IsDBNull(Dt_receive.Rows(i)("is_hold")), 0, Dt_receive.Rows(i)("is_hold"))
                    If paylater = 1 Then
                        Continue For
                    Else
                        dbl_TotPaidAmt += IIf(IsDBNull(Dt_receive.Rows(i)("received_amt")) = True, 0, Dt_receive.Rows(i)("received_amt"))
                    End If
                Next
                ' Held rows count as unpaid: total 5000 with non-held payments of 1000 and 700
                ' stores receipt 1700 and pending 3300.
                objDataset.Tables("Master_info").Rows(0)("receipt_amt") = dbl_TotPaidAmt
                objDataset.Tables("Master_info").Rows(0)("pending_amt") = dbl_TotLoanAmt - dbl_TotPaidAmt
                objDataset.Tables("Master_info").AcceptChanges()
                If objBclCommon.UpdateMaster(objDataset, strDatabaseType) <> True Then
                    Throw New Exception("Update Advance Master Failed")
                Else
                    Return True
                End If
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Column 6 accepts only digits and control keys, up to five characters, so no decimal point or
    ''' sign; column 14 is limited to 100 characters.
    ''' </summary>
    Private Sub dgv_schedule_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_schedule.EditingControlShowing
        Try
            If dgv_schedule.CurrentCell.ColumnIndex = 6 Then 'Desired Column
                TxtBox = CType(e.Control, TextBox)
                ' The grid reuses its editing TextBox, so the handler is removed before being
                ' added to avoid attaching it twice.
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                TxtBox.MaxLength = 5
            ElseIf dgv_schedule.CurrentCell.ColumnIndex = 14 Then
                TxtBox = CType(e.Control, TextBox)
                TxtBox.MaxLength = 100
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Try
            ' The handler stays attached to the shared editing TextBox when other columns are
            ' edited, so the column is checked again here.
            If dgv_schedule.CurrentCell.ColumnIndex = 6 Then ''Desired Column
                If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only stores the arguments; data is loaded in the Load event. intMst_Id is the employee key
    ''' for all loads and the delete.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal EmpName As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strTagType As String = "", Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        strFormTag = strTagType
        intEmpId = intMst_Id
        strEmpNm = EmpName
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub
    Private Sub Fill_Grid()
        Try
            blnLoad = True
            If strFormTag.ToUpper = "ADVANCESCHEDULE" Then
                Using objBclCommon As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "ADVANCESCHEDULE_GRID", strDatabaseType, 1)
                    Dt_receive = objBclCommon.GetMaster(intEmpId, strDatabaseType).Tables("Master_info")
                End Using
            ElseIf strFormTag.ToUpper = "LOANSCHEDULE" Then
                Using objBclCommon As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "LOANSCHEDULE_GRID", strDatabaseType, 1)
                    Dt_receive = objBclCommon.GetMaster(intEmpId, strDatabaseType).Tables("Master_info")
                End Using
            End If

            ' Clearing DataSource first drops the previous binding and its columns before the
            ' table is rebound.
            dgv_schedule.DataSource = Nothing
            dgv_schedule.DataSource = Dt_receive

            dgv_schedule.CreateTextBox("sno", "sno", 0, True, False)
            dgv_schedule.CreateTextBox("emp_id", "emp_id", 0, True, False)
            dgv_schedule.CreateDatePicker("ded_month", "Deduction Month", 120, True, True, "MMM/yyyy")
            dgv_schedule.CreateTextBox("against_tran", "against_tran", 0, True, False)
            dgv_schedule.CreateTextBox("amount", "Amount", 100, True, True)
            dgv_schedule.CreateTextBox("receivable_amt", "Installment Amt", 110, True, True)
            dgv_schedule.CreateTextBox("received_amt", "Received Amt", 100, True, True)
            dgv_schedule.CreateTextBox("tag_type", "tag_type", 0, True, False)
            ' The loan and advance layouts differ only in the flags and widths used for loan_type
            ' and interest_rate.
            If strFormTag.ToUpper() = "LOANSCHEDULE" Then
                dgv_schedule.CreateTextBox("loan_type", "Loan Type", 100, True, True)
                dgv_schedule.CreateTextBox("interest_rate", "Interest Rate", 110, True, True)
            Else
                dgv_schedule.CreateTextBox("loan_type", "Loan Type", 100, True, False)
                dgv_schedule.CreateTextBox("interest_rate", "Interest Rate", 50, True, False)
            End If
            dgv_schedule.CreateTextBox("cdate", "", 0, True, False)
            dgv_schedule.CreateTextBox("mdate", "", 0, True, False)
            dgv_schedule.CreateTextBox("cuser", "", 0, True, False)
            dgv_schedule.CreateTextBox("muser", "", 0, True, False)
            dgv_schedule.CreateCheckBox("is_hold", "Is Hold", 60, False, True, False, False)
            dgv_schedule.CreateTextBox("remarks", "Remarks", 280, False, True)
            dgv_schedule.CreateTextBox("calc_mode", "", 0, False, False)
            dgv_schedule.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Sorting is disabled so rows stay in schedule order, which readOnlyGrid relies on
            ' when it compares each row with the next.
            For Each dgvColumn As DataGridViewColumn In dgv_schedule.Columns
                dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Exit.Click
        If btn_Exit.Text.Trim.ToUpper = "&CANCEL" Then
            If MessageBox.Show("Are you sure to Cancel ?", "Please Confirm to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' RejectChanges returns every row of Dt_receive to its last accepted state, not
                ' just the selected transaction.
                Dt_receive.RejectChanges()
                btn_Exit.Text = "E&xit"
            End If
        Else

            If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Close), GetCaption(m_Variable.Caption.Close), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        ' Only the form itself gets the blue border; other senders are ignored.
        If ctrl.Name = Me.Name Then
            Dim Graph As Graphics = e.Graphics
            Dim RectColor As Pen = Pens.Blue
            Dim Rectbounds As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            Graph.DrawRectangle(RectColor, Rectbounds)
        End If
        System.GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Repainting is skipped while blnSizeChange is set.
        If blnSizeChange = True Then Exit Sub

        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the
    ''' press as on the title bar, so the header panel drags the form; blocked while blnWizardOn is
    ''' set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn = True Then
            Exit Sub
        Else
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub

    ''' <summary>
    ''' After an edit, sums the non-zero received amounts of the selected transaction from a copy of
    ''' Dt_receive; if they exceed the total, all unaccepted edits are rejected, then the locks are
    ''' refreshed.
    ''' </summary>
    Private Sub dgv_schedule_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_schedule.CellEndEdit
        Try
            Dim int_total_paid As Decimal = 0
            Dim Dt_Rec_Modified_Data As DataTable
            Dt_Rec_Modified_Data = Dt_receive.Copy()
            Tran_id = ddl_against_tran.SelectedItem.Col4
            Dt_Rec_Modified_Data.DefaultView.RowFilter = "against_tran='" & Tran_id & "' and received_amt<>0"
            Dim Dt_tran_receive As DataTable
            Dt_tran_receive = Dt_Rec_Modified_Data.DefaultView.ToTable()
            If Dt_tran_receive.Rows.Count > 0 Then
                ' The total and instalment are refreshed only when the transaction has payments;
                ' otherwise the previous values stay.
                dbl_TotLoanAmt = Dt_tran_receive.Rows(0)("amount")
                dbl_MonthyInstalAmt = Dt_tran_receive.Rows(0)("receivable_amt")
            End If

            For i As Integer = 0 To Dt_tran_receive.Rows.Count - 1
                int_total_paid += Dt_tran_receive.Rows(i)("received_amt")
            Next
            ' With total 3000, received amounts 1000, 1000 and 1500 sum to 3500, so the edit is
            ' rejected.
            If int_total_paid > dbl_TotLoanAmt Then
                MessageBox.Show("Received amount can't be greater than  Amount", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Dt_receive.RejectChanges()
            End If
            Call disabld_value()
            Call check_cal()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Locks the received amount on held rows and unlocks it on all other rows; check_cal, which
    ''' runs next, applies the same rule and then the salary-month lock.
    ''' </summary>
    Private Sub disabld_value()
        Try
            Dim intcheck As Integer
            Dim int_rec As Integer

            For i As Integer = 0 To dgv_schedule.Rows.Count - 1
                intcheck = IIf(IsDBNull(dgv_schedule.Item("is_hold", dgv_schedule.Rows(i).Index).Value) = True, 0, dgv_schedule.Item("is_hold", dgv_schedule.Rows(i).Index).Value)
                int_rec = IIf(IsDBNull(dgv_schedule.Item("received_amt", dgv_schedule.Rows(i).Index).Value) = True, 0, dgv_schedule.Item("received_amt", dgv_schedule.Rows(i).Index).Value)
                If intcheck = 1 Then
                    dgv_schedule.Rows(i).Cells("received_amt").ReadOnly = True
                    int_rec = 0
                Else
                    dgv_schedule.Rows(i).Cells("received_amt").ReadOnly = False
                End If
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Locks cells by the employee's processed salary month: held rows lose received-amount
    ''' editing, and rows whose deduction month is earlier than month_date lose both received-amount
    ''' and hold editing. With no salary rows, nothing changes.
    ''' </summary>
    Private Sub check_cal()
        Try
            Dim sal As Date
            Dim ded_month As Date
            Dim intisHold As Integer
            Dim Dt_salary As New DataTable()
            Using objBclCommon As New BCLCommonMaster(m_Variable.G_ConString, "CHECK_SAL", strDatabaseType, 1)
                Dt_salary = objBclCommon.GetMaster(intEmpId, strDatabaseType).Tables("Master_info")
            End Using
            Dim Dt_isHolded As New DataTable
            If Dt_salary.Rows.Count > 0 Then
                For i As Integer = 0 To dgv_schedule.Rows.Count - 1
                    ded_month = CDate(dgv_schedule.Rows(i).Cells("ded_month").Value)
                    sal = CDate(Dt_salary.Rows(0)("month_date"))
                    intisHold = IIf(IsDBNull(dgv_schedule.Item("is_hold", dgv_schedule.Rows(i).Index).Value) = True, 0, dgv_schedule.Item("is_hold", dgv_schedule.Rows(i).Index).Value)
                    If intisHold = 1 Then
                        dgv_schedule.Rows(i).Cells("received_amt").ReadOnly = True
                    Else
                        dgv_schedule.Rows(i).Cells("received_amt").ReadOnly = False
                    End If
                    ' The test is strictly greater, so a row whose ded_month equals month_date
                    ' stays editable; hold editing locked here is not unlocked again by this
                    ' method.
                    If sal > ded_month Then
                        dgv_schedule.Rows(i).Cells("received_amt").ReadOnly = True
                        dgv_schedule.Rows(i).Cells("is_hold").ReadOnly = True
                    End If
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the transaction whose tran_id matches the combo text in Dt_agnst, which
    ''' Get_agnstpayment must have loaded; sets intagnstId to -1 when there is no match.
    ''' </summary>
    Private Sub Get_Master_agnstID()
        Dim Dt_Agnst_Master As DataTable

        Try
            Dt_Agnst_Master = Dt_agnst

            Dim foundRows() As DataRow

            ' Apostrophes are doubled so the text stays a single literal in the Select filter.
            foundRows = Dt_Agnst_Master.Select("tran_id='" & Me.ddl_against_tran.Text.Trim.Replace("'", "''") & "'")
            If foundRows.Length > 0 Then
                intagnstId = foundRows(0).Item("tran_id")
            Else
                intagnstId = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the employee's advance or loan transactions into the combo and selects the first one,
    ''' which lets SelectedIndexChanged filter the grid.
    ''' </summary>
    Private Sub Get_agnstpayment()
        Try
            Dt_agnst = New DataTable()
            If strFormTag.ToUpper() = "ADVANCESCHEDULE" Then
                Using objBclCommon As New BCLCommonMaster(m_Variable.G_ConString, "ADV", strDatabaseType, 1)
                    Dt_agnst = objBclCommon.GetMaster(intEmpId, strDatabaseType).Tables("Master_info")
                End Using
            ElseIf strFormTag.ToUpper() = "LOANSCHEDULE" Then
                Using objBclCommon As New BCLCommonMaster(m_Variable.G_ConString, "LDV", strDatabaseType, 1)
                    Dt_agnst = objBclCommon.GetMaster(intEmpId, strDatabaseType).Tables("Master_info")
                End Using
            End If

            Me.ddl_against_tran.Items.Clear()
            ddl_against_tran.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
            ' tran_id is listed fourth; the handlers read the transaction id from
            ' SelectedItem.Col4.
            ddl_against_tran.SourceDataString = New String(3) {"tran_date", "amount", "tot_installment", "tran_id"}
            ddl_against_tran.SourceDataTable = Dt_agnst
            If Me.ddl_against_tran.Items.Count > 0 Then
                Me.ddl_against_tran.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Narrows the grid to the chosen transaction, since the grid is bound to Dt_receive, keeps a
    ''' copy of those rows in dt_filter_Reciept, and reapplies the salary-month locks to the rows
    ''' now shown.
    ''' </summary>
    Private Sub ddl_against_tran_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_against_tran.SelectedIndexChanged
        Try
            dt_filter_Reciept = New DataTable()
            Dim intAgainstTran As Integer = ddl_against_tran.SelectedItem.Col4
            Dt_receive.DefaultView.RowFilter = "against_tran='" & intAgainstTran & "'"
            dt_filter_Reciept = Dt_receive.DefaultView.ToTable()
            check_cal()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
