' Windows Forms dialog that records advance payments or loans for one employee and builds their
' monthly repayment schedule. The constructor stores the call type (NEW, MODIFY or VIEW), the tag
' type and the employee id. Load themes the form, fills the loan-type and approver lists, binds
' the employee's existing records to the grid, and enables or hides controls by call type and tag.
' Entering a grid row copies its values into the editors and, when editing, locks fields if
' payments were already received. Leaving the amount, installment-count or rate boxes recomputes
' the installment, interest and receivable through Calculate_Amount. CheckControl validates input,
' AddAdvancePayment or UpdateAdvancePayment writes the master row, AddAdvanceSchedule writes the
' schedule for intAdvanceId, and the right-click menu deletes a record.
Option Explicit On
Imports System.Windows
Imports CustomTextBox
Imports CustomGridView
Imports BCLWorkforce
Public Class frm_LoanAdvancePayment

   Private objDataSet As DataSet                      '' DataSet to  hold records
   Private strCallType As String                      '' To store call type 
   Private strFormHeader As String                     '' To store Form Text 
   Private strNewText As String                          ''To store Add Text 
   Private strFormName As String                          ''To store the Form name
   Private strEmpNm As String                                '' To store employee name
   ''' <summary>
   ''' Holds "ADVANCEPAYMENT" or "LOANPAYMENT" (compared upper-cased); it picks the master tables,
   ''' the grid columns, the interest controls and the tag written to every row.
   ''' </summary>
   Private strTagType As String
   Private Dt_SelectedMaster As New DataTable           ''  To store Datatable 
   ''' <summary>
   ''' blnLoad is raised while the grid is rebound so that dgvadvance_CellEnter ignores the cell
   ''' events that binding fires; blnEdit also decides whether a row with received payments gets
   ''' locked.
   ''' </summary>
   Private blnLoad, blnNew, blnEdit As Boolean         ''  To Manage Cancel & UpdateButton Click
   Private blnSizeChange As Boolean
   ''' <summary>
   ''' Set by IsPaymentReceived instead of being returned, and read right afterwards in
   ''' dgvadvance_CellEnter.
   ''' </summary>
   Private blnUsed As Boolean    '''  To Manage Used
   ''' <summary>
   ''' Passed unchanged to every data-layer call; it defaults to "SQL" through the constructor.
   ''' </summary>
   Dim strDatabaseType As String

   ''' <summary>
   ''' Identifies the current record: set from the grid row on cell entry, or by LoadMaxAdvanceID on
   ''' insert, and used as against_tran for schedule rows and as the key for updates and deletes.
   ''' </summary>
   Private intAdvanceId As Integer
   Private intEmpID As Integer
   ''' <summary>
   ''' Row index of the last right-clicked grid row, used by the delete menu item.
   ''' </summary>
   Private intIndex As Integer
   Private intsnoId As Integer
   Private intLoanTypeId As Integer  
   Private intApprovalID As Integer
   Private i As Integer
   Private Dt_advance As DataTable
   Private Dt_Loan As DataTable
   Private Dt_LeaveApprover As DataTable
   Private dr_adv As DataRow
   ''' <summary>
   ''' Written to ded_start on the master row and to the first ded_month of the schedule.
   ''' </summary>
   Private dtp_ded As Date

   ''' <summary>
   ''' Number of installments, held as Decimal so it can serve as the power in the amortization
   ''' formula.
   ''' </summary>
   Private intInst As Decimal
   Private decAmount, decRecvable, decInterest, decIntRate As Double


   'Mouse move code
   Public Const WM_NCLBUTTONDOWN As Integer = &HA1
   Public Const HT_CAPTION As Integer = &H2

   ''' <summary>
   ''' Win32 imports used by the header drag: ReleaseCapture followed by SendMessage with
   ''' WM_NCLBUTTONDOWN and HT_CAPTION makes Windows treat the press as a click on a title bar.
   ''' </summary>
   <System.Runtime.InteropServices.DllImport("user32.dll")> _
   Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

   End Function

   <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
   Public Shared Function ReleaseCapture() As Boolean

   End Function

#Region "FormEvents"

#Region "Form_Load"
   Private Sub frm_LoanAdvancePayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Try
         ' Fillpayment_grid raises and clears blnLoad again around its own binding, so the flag is
         ' already False once that call returns.
         blnLoad = True
         Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
         lbl_EmpName.Text = strEmpNm
         Get_LoanType()
         Get_LeaveAprover()
         Fillpayment_grid()
         dtp_Date.Value = Date.Now
         dtp_dedMonth.Value = Date.Now
         ' Any call type other than these three skips all three branches and only gets the shared
         ' setup below.
         If strCallType.ToUpper = "NEW" Then
            blnNew = True
            blnEdit = False
            Call Enable_true(Me)
            Call Clear_Control(Me)
            ' In NEW mode the grid is disabled so that entering a row cannot overwrite the cleared
            ' editors.
            dgvadvance.Enabled = False
         ElseIf strCallType.ToUpper = "MODIFY" Then
            blnNew = False
            blnEdit = True
            dgvadvance.Focus()
            ' MODIFY and VIEW need at least one existing record to show; with none, the form
            ' closes at once.
            If Dt_advance.Rows.Count = 0 Then
               MessageBox.Show("No record found", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
               Me.Close()
               Exit Sub
            End If
         ElseIf strCallType.ToUpper = "VIEW" Then
            btn_Save.Enabled = False
            dtp_Date.Enabled = False
            dtp_dedMonth.Enabled = False
            txt_amt.Enabled = False
            txt_totalInst.Enabled = False
            ddl_Approver.Enabled = False
            txt_remarks.Enabled = False
            CMS_AdvancePayment.Enabled = False
            dgvadvance.Focus()
            If strTagType.ToUpper = "LOANPAYMENT" Then
               txt_InterestRate.Enabled = False
               ddl_loan.Enabled = False
            End If
            If Dt_advance.Rows.Count = 0 Then
               MessageBox.Show("No record found", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
               Me.Close()
               Exit Sub
            End If
         End If
         ' Installment and receivable are computed by Calculate_Amount, so they stay read-only in
         ' every mode.
         txt_InstmentAmt.Enabled = False
         txt_ReceivableAmt.Enabled = False
         ' Advances carry no interest, so the loan and interest controls are hidden; loans keep
         ' them, but the interest amount is read-only because it is computed.
         If strTagType.ToUpper = "ADVANCEPAYMENT" Then
            lbI_interest.Visible = False
            lbl_interest_amt.Visible = False
            lbi_Loan.Visible = False
            ddl_loan.Visible = False
            txt_InterestRate.Visible = False
            txt_interest_amt.Visible = False
            lbl_Header.Text = "Advance Payment"
         Else
            txt_interest_amt.Enabled = False
            lbl_Header.Text = "Loan Payment"
         End If
         blnLoad = False
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region

#Region "Control_validation"
   ''' <summary>
   ''' Returns True only when every check passes; each early Exit Function leaves the default False.
   ''' </summary>
   Function CheckControl() As Boolean
      ep.BlinkStyle = Windows.Forms.ErrorBlinkStyle.AlwaysBlink

      If txt_amt.Text = "" Then
         If Not IsInvalidField(Me.txt_amt, Me.ep, "Please enter amount", "Require!") Then
            Exit Function
         End If
         Me.txt_amt.Focus()
      End If
      ' The trimmed text is converted to a number for this comparison, so "0" and "0.00" are both
      ' rejected.
      If Trim(txt_amt.Text) = 0 Then
         MessageBox.Show("Amount could not be zero...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         txt_amt.Focus()
         Exit Function
      End If
      If txt_totalInst.Text = "" Then
         If Not IsInvalidField(Me.txt_totalInst, Me.ep, "Installment amount can't be blank", "Require!") Then
            Exit Function
         End If
         Me.txt_totalInst.Focus()
         Exit Function
      End If
      If CDbl(txt_totalInst.Text) = 0 Then
         MessageBox.Show("Total installment amount must be greater than zero", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         txt_totalInst.Focus()
         Exit Function
      End If
      Dim dtd_frT As Date
      ' The payment date is reduced to the first of its month. With a payment date of 15 March, a
      ' deduction month of 1 March or later passes, while February is rejected.
      dtd_frT = New Date(dtp_Date.Value.Year, dtp_Date.Value.Month, 1)
      If dtd_frT > CDate(dtp_dedMonth.Value.Date) Then
         MessageBox.Show("Please select valid deduction Date", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         dtp_dedMonth.Focus()
         Exit Function
      End If
      ' Val turns empty text into 0. Receivable 1000 with installment 334 passes; installment 1200
      ' against receivable 1000 fails.
      If Val(txt_ReceivableAmt.Text) < Val(txt_InstmentAmt.Text) Then
         MessageBox.Show("Installment amount can't be greater than amount", "Installment amount not valid", MessageBoxButtons.OK, MessageBoxIcon.Error)
         txt_amt.Focus()
         Exit Function
      End If
      If Not IsInvalidField(Me.ddl_Approver, Me.ep, "Approver is reqiured", "Require!") Then
         Exit Function
      End If
      If strTagType.ToUpper = "LOANPAYMENT" Then
         If Not IsInvalidField(Me.ddl_loan, Me.ep, "Loan type is required...", "Require!") Then
            Exit Function
         End If
         Me.ddl_loan.Focus()
      End If

      ' The duplicate check is made per employee on the payment date and also passes the current
      ' intAdvanceId to the data layer.
      If IsAlreadyExistCommonMaster(Convert.ToDateTime(dtp_Date.Value.Date), intEmpID) Then
         MessageBox.Show("Date already exists...", "Duplicate date", MessageBoxButtons.OK, MessageBoxIcon.Error)
         Me.dtp_Date.Focus()
         Exit Function
      End If
      CheckControl = True
   End Function
#End Region

   ''' <summary>
   ''' Chooses the LOANPAYMENT or ADVANCEPAYMENT master by tag. The date travels as a string and is
   ''' converted back with CDate before the lookup.
   ''' </summary>
   Function IsAlreadyExistCommonMaster(ByVal Date_App As String, ByVal empid As String) As Boolean
      If strTagType.ToUpper = "LOANPAYMENT" Then
         Using oAdv As New BCLCommonMaster(G_ConString, "LOANPAYMENT", strDatabaseType, 1)
            IsAlreadyExistCommonMaster = oAdv.IsAlreadyMasterName("", empid, intAdvanceId, strDatabaseType, CDate(Date_App))
         End Using
      Else
         Using oAdv As New BCLCommonMaster(G_ConString, "ADVANCEPAYMENT", strDatabaseType, 1)
            IsAlreadyExistCommonMaster = oAdv.IsAlreadyMasterName("", empid, intAdvanceId, strDatabaseType, CDate(Date_App))
         End Using
      End If

   End Function
#Region "Is Payment Received"
   Function IsPaymentReceived(ByVal Date_App As String, ByVal intAdvanceId As String) As Boolean
      Using oAdv As New BCLCommonMaster(G_ConString, "PAYMENT_RECEIVED", strDatabaseType, 1)
         ' Queries the PAYMENT_RECEIVED master for this employee and transaction with
         ' Date.MinValue as the date, and stores the answer in blnUsed.
         blnUsed = oAdv.IsAlreadyMasterName("", intEmpID, intAdvanceId, strDatabaseType, Date.MinValue)
      End Using
   End Function
#End Region

#Region "Form_PaymentLoad"
   Private Sub Fillpayment_grid()
      Try
         blnLoad = True
         ' Only the two known tags load data; any other tag leaves Dt_advance unchanged.
         If strTagType.ToUpper = "ADVANCEPAYMENT" Then
            Using oadv As New BCLCommonMaster(G_ConString, "ADVANCEPAYMENT_GRID", strDatabaseType, 1)
               Dt_advance = oadv.GetMaster(intEmpID, strDatabaseType).Tables("Master_info")
            End Using
         ElseIf strTagType.ToUpper = "LOANPAYMENT" Then
            Using oadv As New BCLCommonMaster(G_ConString, "LOANPAYMENT_GRID", strDatabaseType, 1)
               Dt_advance = oadv.GetMaster(intEmpID, strDatabaseType).Tables("Master_info")
            End Using
         End If

         ' Clearing the DataSource first forces a full rebind, so the columns are rebuilt against
         ' the new table.
         dgvadvance.DataSource = Nothing
         dgvadvance.DataSource = Dt_advance

         dgvadvance.CreateTextBox("sno", "sno", 0, True, False)
         dgvadvance.CreateTextBox("tran_id", "tran_id", 0, True, False)
         dgvadvance.CreateTextBox("emp_id", "emp_id", 0, True, False)
         dgvadvance.CreateDatePicker("tran_date", "Payment Date", 100, True, True, "dd/MM/yyyy")
         ' For loans the interest and receivable columns get non-zero widths; for advances those
         ' columns are created with width 0, and the amount, installment, received and pending
         ' columns are wider.
         If strTagType.ToUpper = "LOANPAYMENT" Then
            dgvadvance.CreateTextBox("amount", "Amount", 110, True, True)
            dgvadvance.CreateTextBox("interest_rate", "Int. Rate", 0, True, False)
            dgvadvance.CreateTextBox("interest_amt", "Interest", 80, True, True)
            dgvadvance.CreateTextBox("amt_receivable", "Receivable", 120, True, True)
            dgvadvance.CreateTextBox("installment", "Installment", 80, True, True)
            dgvadvance.CreateTextBox("receipt_amt", "Received", 120, True, True)
            dgvadvance.CreateTextBox("pending_amt", "Pending", 100, True, True)
         Else
            dgvadvance.CreateTextBox("amount", "Amount", 150, True, True)
            dgvadvance.CreateTextBox("interest_rate", "Interest Rate", 0, True, False)
            dgvadvance.CreateTextBox("interest_amt", "Interest Amt", 0, True, False)
            dgvadvance.CreateTextBox("amt_receivable", "Receivable Amt", 0, True, False)
            dgvadvance.CreateTextBox("installment", "Installment", 150, True, True)
            dgvadvance.CreateTextBox("receipt_amt", "Received", 150, True, True)
            dgvadvance.CreateTextBox("pending_amt", "Pending", 150, True, True)
         End If
         dgvadvance.CreateTextBox("tot_installment", "tot_installment", 0, True, False)
         dgvadvance.CreateDatePicker("ded_start", "Ded Month", 0, True, False, "MMM/yyyy")

         dgvadvance.CreateTextBox("tag_type", "tag_type", 0, True, False)
         dgvadvance.CreateTextBox("loan_type_id", "Loan Type", 100, True, False)
         dgvadvance.CreateTextBox("approval_id", "Approval By", 100, True, False)
         dgvadvance.CreateDatePicker("cdate", "cdate", 0, True, False, "d")
         dgvadvance.CreateDatePicker("mdate", "mdate", 0, True, False, "d")
         dgvadvance.CreateTextBox("cuser", "cuser", 0, True, False)
         dgvadvance.CreateTextBox("muser", "muser", 0, True, False)
         dgvadvance.CreateTextBox("remarks", "Remarks", 100, True, False)
         ' The payment-date column takes up whatever width the fixed-width columns leave.
         dgvadvance.Columns("tran_date").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
         blnLoad = False
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region

#Region "dgv_CellEnter"
   Private Sub dgvadvance_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvadvance.CellEnter
      Try
         ' Skips the events raised while rows are being bound.
         If blnLoad Then Exit Sub
         ' Copies every field of the entered row into the editors, so a later save writes that
         ' record back under its sno and tran_id.
         intsnoId = dgvadvance.Item("sno", e.RowIndex).Value
         intAdvanceId = dgvadvance.Item("tran_id", e.RowIndex).Value
         dtp_Date.Value = dgvadvance.Item("tran_date", e.RowIndex).Value
         txt_amt.Text = dgvadvance.Item("amount", e.RowIndex).Value
         txt_InstmentAmt.Text = dgvadvance.Item("installment", e.RowIndex).Value
         txt_totalInst.Text = dgvadvance.Item("tot_installment", e.RowIndex).Value
         dtp_dedMonth.Value = dgvadvance.Item("ded_start", e.RowIndex).Value
         ddl_Approver.Text = dgvadvance.Item("approval_id", e.RowIndex).Value
         ddl_loan.Text = dgvadvance.Item("loan_type_id", e.RowIndex).Value
         txt_InterestRate.Text = dgvadvance.Item("interest_rate", e.RowIndex).Value
         txt_interest_amt.Text = dgvadvance.Item("interest_amt", e.RowIndex).Value
         txt_ReceivableAmt.Text = dgvadvance.Item("amt_receivable", e.RowIndex).Value
         txt_remarks.Text = dgvadvance.Item("Remarks", e.RowIndex).Value
         ' Sets blnUsed for the row just entered. The argument converts the Integer id to the
         ' String parameter.
         IsPaymentReceived("", intAdvanceId)
         ' In edit mode, a record that already has receipts cannot have its amount, dates,
         ' installments, approver or loan terms changed, and it cannot be deleted; any other case
         ' re-enables those controls.
         If blnUsed = True And blnEdit = True Then
            txt_amt.Enabled = False
            dtp_Date.Enabled = False
            txt_totalInst.Enabled = False
            ddl_Approver.Enabled = False
            dtp_dedMonth.Enabled = False
            DeleteAltDToolStripMenuItem.Enabled = False
            If strTagType.ToUpper = "LOANPAYMENT" Then
               txt_InterestRate.Enabled = False
               ddl_loan.Enabled = False
            End If
         Else
            dtp_Date.Enabled = True
            txt_amt.Enabled = True
            txt_totalInst.Enabled = True
            ddl_Approver.Enabled = True
            dtp_dedMonth.Enabled = True
            DeleteAltDToolStripMenuItem.Enabled = True
            If strTagType.ToUpper = "LOANPAYMENT" Then
               txt_InterestRate.Enabled = True
               ddl_loan.Enabled = True
            End If
         End If
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region

#Region "AddAdvancePayment"
   ''' <summary>
   ''' Inserts a new master row. It resolves the loan and approver ids from the combo text, takes a
   ''' new id from LoadMaxAdvanceID into intAdvanceId, and returns True only if AddMaster succeeds.
   ''' AddAdvanceSchedule reads intAdvanceId, so it links to whichever id this method last stored.
   ''' </summary>
   Function AddAdvancePayment() As Boolean
      Dim drNew As DataRow
      Try
         Get_Master_Id()
         Get_Master_apprID()
         Using obalMst As New BCLCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
            objDataSet = obalMst.GetNewMasterDS()
            drNew = objDataSet.Tables("Master_info").NewRow
            intAdvanceId = LoadMaxAdvanceID()
            drNew("sno") = intsnoId
            drNew("tran_id") = intAdvanceId
            drNew("emp_id") = intEmpID
            drNew("tran_date") = dtp_Date.Value.Date
            ' Empty text falls back to 0; otherwise the trimmed text is stored and converted by
            ' the column.
            drNew("amount") = IIf(String.IsNullOrEmpty(txt_amt.Text), 0, txt_amt.Text.Trim)
            drNew("receipt_amt") = 0
            ' Nothing has been received yet, so the pending amount starts at the full receivable.
            drNew("pending_amt") = txt_ReceivableAmt.Text.Trim
            drNew("ded_start") = dtp_ded
            If strTagType.ToUpper = "ADVANCEPAYMENT" Then
               drNew("tag_type") = "ADVANCEPAYMENT"
               drNew("interest_rate") = 0
               drNew("interest_amt") = 0
               ' An advance has no interest, so its receivable equals the amount.
               drNew("amt_receivable") = IIf(String.IsNullOrEmpty(txt_amt.Text), 0, txt_amt.Text.Trim)
            Else
               drNew("tag_type") = "LOANPAYMENT"
               drNew("loan_type_id") = intLoanTypeId
               drNew("interest_rate") = IIf(String.IsNullOrEmpty(txt_InterestRate.Text), 0, txt_InterestRate.Text.Trim)
               drNew("interest_amt") = IIf(String.IsNullOrEmpty(txt_interest_amt.Text), 0, txt_interest_amt.Text.Trim)
               drNew("amt_receivable") = IIf(String.IsNullOrEmpty(txt_ReceivableAmt.Text), 0, txt_ReceivableAmt.Text.Trim)
            End If
            ' Convert.ToDecimal throws on empty or non-numeric text; the Catch reports it and the
            ' function returns False.
            drNew("installment") = Convert.ToDecimal(txt_InstmentAmt.Text.Trim)
            drNew("tot_installment") = IIf(String.IsNullOrEmpty(txt_totalInst.Text), 0, txt_totalInst.Text.Trim)
            drNew("approval_id") = intApprovalID
            drNew("cdate") = Date.Now
            ' Modification fields start as DBNull because the record has not been edited yet.
            drNew("mdate") = DBNull.Value
            drNew("cuser") = intGlobalUserID
            drNew("muser") = DBNull.Value
            drNew("remarks") = Trim(txt_remarks.Text.Trim)
            objDataSet.Tables("Master_info").Rows.Add(drNew)
            If Not obalMst.AddMaster(objDataSet, strDatabaseType) Then
               Throw New Exception("Insert Advance Master Failed")
            End If
            AddAdvancePayment = True
         End Using
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Function
#End Region

#Region "Addadvance_sch"
   ''' <summary>
   ''' Splits the receivable into monthly schedule rows of the installment size, with the last row
   ''' taking the remainder. The rows are tied to the employee and intAdvanceId and saved in one
   ''' bulk call.
   ''' </summary>
   Function AddAdvanceSchedule() As Boolean
      Try
         Dim dr_RecSchNew As DataRow
         ' Despite their names these are Decimals: intGridTotalInst is the receivable to cover,
         ' intGridNewAmt the per-month installment and intGridNewInst the installment count.
         Dim intGridTotalInst As Decimal = 0
         Dim intGridNewInst As Decimal = 0
         Dim intGridNewAmt As Decimal = 0
         intGridNewInst = CDec(txt_totalInst.Text)
         intGridNewAmt = CDec(txt_InstmentAmt.Text)
         intGridTotalInst = CDec(txt_ReceivableAmt.Text)
         Dim intSumDedAmt As Decimal = 0
         If strTagType.ToUpper = "ADVANCEPAYMENT" Then
            Using obalMst As New BCLCommonMaster(G_ConString, "ADVANCESCHEDULE", strDatabaseType, 1)
               objDataSet = obalMst.GetNewMasterDS()
               ' Loops until the scheduled amounts reach the receivable. With receivable 1000 and
               ' installment 334 it creates rows of 334, 334 and 332, because the third row is
               ' capped at the 332 still remaining.
               While intSumDedAmt < intGridTotalInst
                  dr_RecSchNew = objDataSet.Tables("Master_info").NewRow()
                  Dim decRemainingAmt As Decimal = 0
                  decRemainingAmt = intGridTotalInst - intSumDedAmt
                  dr_RecSchNew("emp_id") = intEmpID
                  ' The first row starts at the deduction month; each later row is one month after
                  ' the previous row, so a March start gives March, April and May.
                  If intSumDedAmt = 0 Then
                     dr_RecSchNew("ded_month") = dtp_ded
                  Else
                     dr_RecSchNew("ded_month") = DateAdd(DateInterval.Month, 1, CDate(objDataSet.Tables("Master_info").Rows(objDataSet.Tables("Master_info").Rows.Count - 1)("ded_month"))).ToString
                  End If
                  dr_RecSchNew("against_tran") = intAdvanceId
                  dr_RecSchNew("receivable_amt") = IIf(Convert.ToDecimal(txt_InstmentAmt.Text) < decRemainingAmt, Convert.ToDecimal(txt_InstmentAmt.Text), decRemainingAmt)
                  dr_RecSchNew("received_amt") = 0
                  dr_RecSchNew("tag_type") = "ADVANCEPAYMENT"
                  dr_RecSchNew("cdate") = Date.Now
                  dr_RecSchNew("mdate") = DBNull.Value
                  dr_RecSchNew("cuser") = intGlobalUserID
                  dr_RecSchNew("muser") = DBNull.Value
                  dr_RecSchNew("is_hold") = 0
                  dr_RecSchNew("calc_mode") = "A"
                  objDataSet.Tables("Master_info").Rows.Add(dr_RecSchNew)
                  ' Adds the amount actually scheduled, which is the capped value, so the sum
                  ' lands exactly on the receivable.
                  intSumDedAmt += objDataSet.Tables("Master_info").Rows(objDataSet.Tables("Master_info").Rows.Count - 1)("receivable_amt")
               End While
               ' AcceptChanges marks the built rows as Unchanged before the table is handed to the
               ' bulk insert.
               objDataSet.Tables("Master_info").AcceptChanges()
            End Using
         ElseIf strTagType.ToUpper = "LOANPAYMENT" Then
            Using obalMst As New BCLCommonMaster(G_ConString, "ADVANCESCHEDULE", strDatabaseType, 1)
               objDataSet = obalMst.GetNewMasterDS()
               While intSumDedAmt < intGridTotalInst
                  dr_RecSchNew = objDataSet.Tables("Master_info").NewRow()
                  Dim decRemainingAmt As Decimal = 0
                  decRemainingAmt = intGridTotalInst - intSumDedAmt
                  dr_RecSchNew("emp_id") = intEmpID
                  If intSumDedAmt = 0 Then
                     dr_RecSchNew("ded_month") = dtp_ded
                  Else
                     dr_RecSchNew("ded_month") = DateAdd(DateInterval.Month, 1, CDate(objDataSet.Tables("Master_info").Rows(objDataSet.Tables("Master_info").Rows.Count - 1)("ded_month"))).ToString
                  End If
                  dr_RecSchNew("against_tran") = intAdvanceId
                  dr_RecSchNew("receivable_amt") = IIf(Convert.ToDecimal(txt_InstmentAmt.Text) < decRemainingAmt, Convert.ToDecimal(txt_InstmentAmt.Text), decRemainingAmt)
                  dr_RecSchNew("received_amt") = 0
                  dr_RecSchNew("tag_type") = "LOANPAYMENT"
                  dr_RecSchNew("cdate") = Date.Now
                  dr_RecSchNew("mdate") = DBNull.Value
                  dr_RecSchNew("cuser") = intGlobalUserID
                  dr_RecSchNew("muser") = DBNull.Value
                  dr_RecSchNew("is_hold") = 0
                  dr_RecSchNew("calc_mode") = "A"
                  objDataSet.Tables("Master_info").Rows.Add(dr_RecSchNew)
                  intSumDedAmt += objDataSet.Tables("Master_info").Rows(objDataSet.Tables("Master_info").Rows.Count - 1)("receivable_amt")
               End While
               objDataSet.Tables("Master_info").AcceptChanges()
            End Using
         End If
         Dim dt_sys As New DataTable
         dt_sys = objDataSet.Tables("Master_info").Copy
         Dim strQuery As String
         ' The statement passed with the rows deletes this employee's existing schedule rows for
         ' the same transaction.
         strQuery = "delete from loan_advance_schedule where emp_id=" & intEmpID & " and against_tran=" & intAdvanceId & " "
         Using oBCLDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
            If Not oBCLDevice.BulkInsert_tran(objDataSet.Tables("Master_info"), "loan_advance_schedule", strQuery, strDatabaseType) Then
               Throw New Exception("Update  Master Failed")
            End If
            AddAdvanceSchedule = True
         End Using
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Function
#End Region

#Region "UpdateAdvancePayment"
   ''' <summary>
   ''' Builds a fresh row carrying the current sno and tran_id, as set from the grid or by an
   ''' insert, and saves it through UpdateMaster. Received amount is reset to 0 and pending to the
   ''' full receivable.
   ''' </summary>
   Function UpdateAdvancePayment() As Boolean
      Try
         Dim dr_Advance As DataRow
         Dim [Cdate] As Date
         Dim Cuser As Integer
         Get_Master_Id()
         Get_Master_apprID()
         Using oBalMst As New BCLCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
            ' GetNewMasterDS supplies an empty table with the master's columns; the single row
            ' added to it stands for the record being updated.
            objDataSet = oBalMst.GetNewMasterDS()
            dr_Advance = objDataSet.Tables("Master_info").NewRow
            dr_Advance("sno") = intsnoId
            dr_Advance("tran_id") = intAdvanceId
            dr_Advance("emp_id") = intEmpID
            dr_Advance("tran_date") = dtp_Date.Value.Date
            dr_Advance("amount") = Convert.ToDecimal(txt_amt.Text.Trim)
            dr_Advance("receipt_amt") = 0
            dr_Advance("pending_amt") = txt_ReceivableAmt.Text.Trim
            dr_Advance("ded_start") = dtp_ded
            If strTagType.ToUpper = "ADVANCEPAYMENT" Then
               dr_Advance("tag_type") = "ADVANCEPAYMENT"
               dr_Advance("interest_rate") = 0
               dr_Advance("interest_amt") = 0
               dr_Advance("amt_receivable") = Convert.ToDecimal(txt_amt.Text.Trim)
            Else
               dr_Advance("tag_type") = "LOANPAYMENT"
               dr_Advance("loan_type_id") = intLoanTypeId
               dr_Advance("interest_rate") = IIf(String.IsNullOrEmpty(txt_InterestRate.Text), 0, txt_InterestRate.Text.Trim)
               dr_Advance("interest_amt") = IIf(String.IsNullOrEmpty(txt_interest_amt.Text), 0, txt_interest_amt.Text.Trim)
               dr_Advance("amt_receivable") = IIf(String.IsNullOrEmpty(txt_ReceivableAmt.Text), 0, txt_ReceivableAmt.Text.Trim)
            End If
            dr_Advance("installment") = Convert.ToDecimal(txt_InstmentAmt.Text.Trim)
            dr_Advance("tot_installment") = IIf(String.IsNullOrEmpty(txt_totalInst.Text), 0, txt_totalInst.Text.Trim)
            dr_Advance("approval_id") = intApprovalID
            dr_Advance("cdate") = [Cdate]
            dr_Advance("mdate") = Date.Now
            dr_Advance("cuser") = Cuser
            dr_Advance("muser") = intGlobalUserID
            dr_Advance("remarks") = Trim(txt_remarks.Text.Trim)
            objDataSet.Tables("Master_info").Rows.Add(dr_Advance)
            If Not oBalMst.UpdateMaster(objDataSet, strDatabaseType) Then
               Throw New Exception("Update Advance Master Failed")
            End If
            UpdateAdvancePayment = True
         End Using
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Function
#End Region

#End Region

#Region "Constructor"

   ''' <summary>
   ''' strTagType1 selects advance or loan handling, and intMst_Id is the employee id, not a record
   ''' id. The save button is wired here by AddHandler rather than by Handles.
   ''' </summary>
   Public Sub New(ByVal CallType As String, ByVal strEmpName As String, ByVal frmHeaderName As String, ByVal strTagType1 As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
      strCallType = CallType
      strNewText = strAddText
      intEmpID = intMst_Id
      Dt_SelectedMaster = Dt_Selected_Record
      strEmpNm = strEmpName
      strFormName = frmHeaderName
      strDatabaseType = strDbtype
      strTagType = strTagType1
      InitializeComponent()
      AddHandler btn_Save.Click, AddressOf btn_Save_Click
   End Sub

#End Region

#Region "Load Max Payment ID()"
   ''' <summary>
   ''' A failed lookup throws to the save, which then stops.
   ''' </summary>
   Function LoadMaxAdvanceID() As Integer
      Using oMasMst As New BCLCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
         Try
            ' The returned value becomes tran_id of the new master row and, through intAdvanceId,
            ' against_tran of its schedule rows.
            Return oMasMst.GetMaxMasterID(strDatabaseType)
         Catch ex As Exception
            Throw
         End Try
      End Using
   End Function
#End Region

#Region "Button Click Events"
#Region "btn_Exit_Click"
   Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
      Me.Close()
   End Sub
#End Region

#End Region


#Region "txt_totalInst_Leave"
   ''' <summary>
   ''' Each of these three Leave handlers recomputes the derived amounts, so the read-only boxes
   ''' follow every edit of their inputs.
   ''' </summary>
   Private Sub txt_totalInst_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_totalInst.Leave
      Call Calculate_Amount()
   End Sub
#End Region

#Region "txt_interestrate_leave"
   Private Sub txt_InterestRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_InterestRate.Leave
      Call Calculate_Amount()
   End Sub
#End Region

#Region "txt_amount_leave"
   Private Sub txt_amt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_amt.Leave
      Call Calculate_Amount()
   End Sub
#End Region

#Region "Calculate Amt"
   ''' <summary>
   ''' Fills the installment, receivable and interest boxes from the amount, installment count and
   ''' annual rate. Calculation errors are shown in a message box and do not propagate.
   ''' </summary>
   Private Sub Calculate_Amount()
      Try
         ' Val returns 0 for empty or non-numeric text, and a count of 0 clears the outputs, which
         ' also avoids dividing by zero.
         intInst = CDec(Val(txt_totalInst.Text.Trim))
         If intInst = 0 Then
            Me.txt_InstmentAmt.Text = ""
            Me.txt_ReceivableAmt.Text = ""
            Exit Sub
         End If
         decAmount = Val(txt_amt.Text.Trim)
         decIntRate = CDec(Val(txt_InterestRate.Text.Trim))
         ' The annual rate is entered as a percentage; 12 becomes 0.12.
         decIntRate = decIntRate / 100
         Dim no_of_month = CDec(12)
         Dim decMonthRate = CDec(decIntRate / no_of_month)
         Dim decIntAmt, decInstallment, decReceivable As Decimal
         If decIntRate <> 0 Then
            ' Standard amortized payment: monthly rate times principal over 1 minus (1 + monthly
            ' rate) to the power of minus n. For 12000 at 12% over 12 months the monthly rate is
            ' 0.01, the installment is 1066.18, the receivable is 12794.16 and the interest is
            ' 794.16.
            decInstallment = CDec(Math.Round(decIntRate / 12 * decAmount / (1 - (1 + decIntRate / 12) ^ (-intInst)), 2))
            decReceivable = decInstallment * intInst
            decIntAmt = decReceivable - decAmount
         Else
            ' Without interest the amount is split evenly: 1000 over 3 gives 333.33... per month.
            decInstallment = decAmount / intInst
            decIntAmt = 0
            decReceivable = decAmount
         End If
         Me.txt_interest_amt.Text = decIntAmt
         ' Receivable and installment are rounded up to whole units for display, so 12794.16 shows
         ' as 12795 and 1066.18 as 1067, while the interest box keeps the unrounded difference.
         Me.txt_ReceivableAmt.Text = Math.Ceiling(decReceivable)
         Me.txt_InstmentAmt.Text = Math.Ceiling(decInstallment)
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region

#Region "Right Click Delete"
   Private Sub dgvadvance_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvadvance.CellMouseUp
      If e.Button = MouseButtons.Right Then
         ' Ignores right-clicks on an empty grid or on the header row (RowIndex -1).
         If dgvadvance.Rows.Count = 0 Or e.RowIndex < 0 Then Exit Sub
         dgvadvance.Rows(e.RowIndex).Selected = True
         ' Remembered for DeleteAltDToolStripMenuItem_Click, which removes this row.
         intIndex = e.RowIndex
         dgvadvance.CurrentCell = dgvadvance.Rows(e.RowIndex).Cells(e.ColumnIndex)
         CMS_AdvancePayment.Show(dgvadvance, e.Location)
         ' The second Show call reopens the menu at the screen cursor position, which is where it
         ' finally appears.
         CMS_AdvancePayment.Show(Cursor.Position)
      End If
   End Sub
#End Region

#Region "Get_LoanType"
   Private Sub Get_LoanType()
      Try
         Dt_Loan = New DataTable
         Using oBcl As New BCLCommonMaster(G_ConString, "FILL_LOAN", strDatabaseType, 1)
            ' Loan types are fetched through the FILL_LOAN master with the employee id;
            ' Get_Master_Id later matches names against this table.
            Dt_Loan = oBcl.GetMaster(intEmpID, strDatabaseType).Tables("Master_info")
         End Using
         Fill_LoanComboBox_DataTable()
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region

#Region "Get_LeaveApprover"
   Private Sub Get_LeaveAprover()
      Try
         Dt_LeaveApprover = New DataTable
         Using oBcl As New BCLCommonMaster(G_ConString, "LEAVE_APPROVAL", strDatabaseType, 1)
            Dt_LeaveApprover = oBcl.GetMaster(intEmpID, strDatabaseType).Tables("Master_info")
         End Using
         ddl_Approver.Items.Clear()
         ' The approver list is bound to the "name" column of Dt_LeaveApprover. Get_Master_apprID
         ' maps the chosen name back to its id.
         ddl_Approver.LoadingType = CustomComboBox.CaricamentoCombo.DataSource
         ddl_Approver.SourceDataString() = New String() {"name"}
         ddl_Approver.SourceDataTable = Dt_LeaveApprover
         ' Starts with no approver selected.
         ddl_Approver.SelectedIndex = -1
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region


#Region "Fill_ComboBoxes"
   Private Sub Fill_LoanComboBox_DataTable()
      Try
         ddl_loan.Items.Clear()
         ddl_loan.LoadingType = CustomComboBox.CaricamentoCombo.DataSource
         ddl_loan.SourceDataString() = New String() {"name"}
         ddl_loan.SourceDataTable = Dt_Loan
         ddl_loan.SelectedIndex = -1
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region

#Region "Get_Master_Id"
   Private Sub Get_Master_Id()
      Try
         ' Looks up the loan type by its displayed name. Single quotes are doubled for the
         ' DataTable.Select filter, so O'Brien becomes 'O''Brien'.
         Dim dr_LType() As DataRow = Dt_Loan.Select("name='" & ddl_loan.Text.Trim.Replace("'", "''") & "'")
         If dr_LType.Length > 0 Then
            ' The id is read as text and converted implicitly to Integer. When no name matches, -1
            ' is stored.
            intLoanTypeId = dr_LType(0).Item("id").ToString
         Else
            intLoanTypeId = -1
         End If
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region

#Region "Get_Master_AppID"
   Private Sub Get_Master_apprID()
      Try
         Dim dr_LType() As DataRow = Dt_LeaveApprover.Select("name='" & ddl_Approver.Text.Trim.Replace("'", "''") & "'")
         If dr_LType.Length > 0 Then
            ' Same lookup as Get_Master_Id, but against the approver table; -1 is stored when no
            ' name matches.
            intApprovalID = dr_LType(0).Item("id").ToString
         Else
            intApprovalID = -1
         End If
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region

#Region "txt_interestRate_key_press"
   Private Sub txt_interest_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_InterestRate.KeyPress
      Try
         ' Filters keystrokes in the interest-rate box: setting e.Handled to True discards the
         ' character.
         e.Handled = False
         Dim objText As TextBox = sender
         Dim chr As Char = e.KeyChar
         Dim intPointIndex As Integer = 0

         ' A digit is accepted only if appending it still gives a number.
         If IsNumeric(e.KeyChar) And (e.KeyChar <> "-") Then
            e.Handled = Not CBool(IsNumeric(objText.Text & e.KeyChar))
         ElseIf CStr(e.KeyChar) = "." Then
            If Not (objText.SelectedText = "." Or IsNumeric(objText.Text & e.KeyChar)) Then
               e.Handled = True
               Exit Try
            End If
         ElseIf Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
         End If
         intPointIndex = txt_InterestRate.Text.IndexOf(".")

         ' The substring from the point includes the point itself, so a length over 2 means two
         ' decimals are already present, and more printable characters are blocked.
         If intPointIndex > 0 Then
            If txt_InterestRate.Text.Substring(intPointIndex).Length > 2 And Not Char.IsControl(e.KeyChar) Then
               e.Handled = True
            End If
         End If

         ' With exactly two characters: after a point at index 1 (as in "5.") only digits and
         ' control keys pass, and in any other two-character text (such as "12") digits are
         ' blocked, which limits the integer part to two digits.
         If txt_InterestRate.Text.Length = 2 Then
            If intPointIndex = 1 Then
               e.Handled = Not IsNumeric(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)
            Else
               If IsNumeric(e.KeyChar) Then
                  e.Handled = True
               End If
            End If
         ElseIf txt_InterestRate.Text.Length >= 3 Then
            ' With three or more characters, a digit that replaces a selection is allowed again,
            ' overriding the earlier blocks.
            If IsNumeric(e.KeyChar) AndAlso txt_InterestRate.SelectionLength > 0 Then
               e.Handled = False
            End If
         Else
            ' With fewer than two characters only digits and control keys pass.
            If Not IsNumeric(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
               e.Handled = True
            End If
         End If
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region

#Region "DataError"
   Private Sub dgvadvance_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvadvance.DataError
      ' Handling this event keeps the grid from showing its default error dialog when a cell value
      ' cannot be shown or converted.
      e.Cancel = True
   End Sub
#End Region

#Region "Border Paint"
   Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
      Dim ctl As Windows.Forms.Control = sender
      ' Draws the blue border only when the sender is the form itself. Width - 1 and Height - 1
      ' keep the right and bottom lines inside the client area.
      If ctl.Name = Me.Name Then
         e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
      End If
      GC.Collect()
   End Sub
#End Region
   Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
      ' Repainting is skipped while blnSizeChange is set.
      If (blnSizeChange) Then Exit Sub
      MyBase.Invalidate()
   End Sub
#Region "Mouse_move"

   Private Sub lbl_Header_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown

      ' When blnWizardOn is set, dragging the header does not move the form.
      If blnWizardOn Then
         Exit Sub
      End If
      ' Releasing the mouse capture and then sending a caption click lets Windows run its normal
      ' window drag from the header panel.
      Call ReleaseCapture()
      Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
   End Sub
#End Region

#Region "Delete_ToolStripItem"
   Private Sub DeleteAltDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAltDToolStripMenuItem.Click
      Try
         CMS_AdvancePayment.Hide()
         ' Deletion happens only after a Yes; the record is identified by employee, the current
         ' date and intAdvanceId, which the right-click had set through dgvadvance_CellEnter.
         If MessageBox.Show("Are you sure to delete selected record", "Delete Selected Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Using oMst As New BCLCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
               oMst.DeleteMaster(intEmpID, Date.Now, intAdvanceId, strDatabaseType)
            End Using

            ' The grid's placeholder new row has no record behind it, so only real rows are
            ' removed. AcceptChanges then commits the removal in Dt_advance.
            If Not dgvadvance.Rows(intIndex).IsNewRow Then
               dgvadvance.Rows.RemoveAt(intIndex)
               Dt_advance.AcceptChanges()
            Else
               Exit Sub
            End If
         End If
         ' When the last record is gone the editors and both combos are cleared, so no stale
         ' values stay on screen.
         If Dt_advance.Rows.Count = 0 Then
            Clear_Control(Me)
            ddl_Approver.Text = Nothing
            ddl_loan.Text = Nothing
         End If
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
#End Region

   Private Sub GroupBox1_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox1.Enter

   End Sub
   End Class
