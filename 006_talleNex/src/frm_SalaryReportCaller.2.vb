' Sets up a form for choosing salary reports: an employee grid with a check-box column, a "select
' all" check box laid over the grid's first column header, date pickers limited to the range of
' the data, and report options shown or hidden by call type, payroll flag, database type and
' product serial. The header box and the row boxes stay in step through the counters
' TotalCheckBoxes and TotalCheckedCheckBoxes. The flag IsHeaderCheckBoxClicked stops row change
' events from adjusting the counter while the header box is setting every row. Load fills the
' grid, creates the header box, wires its handlers and then seeds the counters from the grid's row
' count.
Imports System.Data.OleDb
Partial Public Class frm_SalaryReportCaller
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The header box is a child control of the grid, not a cell, so it has to be moved whenever
    ''' the header is painted. It starts checked.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        If Not IsHeaderCheckBoxClicked Then
            ' This only runs for single-row edits. While HeaderCheckBoxClick writes every row the
            ' flag is set, and the counter is set once at the end instead.
            RowCheckBoxClick(DirectCast((DirectCast(sender, DataGridView))(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            ' Check-box cells raise CellValueChanged only after the edit is committed. Committing
            ' as soon as the cell turns dirty makes each click update the counter at once, instead
            ' of when focus leaves the cell.
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Space toggles a focused CheckBox but raises no MouseClick, so the key is handled here to
        ' run the same select-all logic.
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub

    Private Sub dgvSelectAll_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' Row -1 is the column header row. The box is moved only while column 0's header paints,
        ' and only after AddHeaderCheckBox has created it.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        'Get the column header cell bounds
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()
        ' Centres the box with integer division plus a 1-pixel nudge. For example, a 40x22 cell at
        ' 0,0 with a 15x15 box gives X = 25\2 + 1 = 13 and Y = 7\2 + 1 = 4.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        'Change the location of the CheckBox to make it stay on the header
        HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        ' Set so the CellValueChanged events raised by the loop below skip RowCheckBoxClick.
        IsHeaderCheckBoxClicked = True
        For Each oRow As DataGridViewRow In dgv_EmpList.Rows
            CType(oRow.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' Redisplays the cell currently being edited so it shows the value just written.
        dgv_EmpList.RefreshEdit()
        ' The counter is set directly to all rows or none, since per-row counting was suppressed.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            'Modify counter;
            Dim blnList As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)
            ' Keeps the counter within 0..TotalCheckBoxes. With 5 rows and 4 checked, ticking a
            ' row gives 5 and checks the header; unticking one instead gives 3 and clears it.
            If blnList AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf blnList = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If
            'Change state of the header CheckBox.
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                ' Setting Checked in code raises no MouseClick, so this does not loop back into
                ' HeaderCheckBoxClick.
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If
        End If
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim cntrl As Control = CType(sender, Control)
        ' Draws a one-pixel blue frame just inside the form's edges, only when the form itself is
        ' painted.
        If cntrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Attached to Resize so the whole form repaints and the frame follows the new size.
        MyBase.Invalidate()
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing capture and sending a non-client button-down with hit-test 2, the caption
        ' area, lets the user drag the form by its header panel.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

    Private Sub frm_SalaryReportCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            Lbl_Header.Text = strHeaderName
            Rectangle_1.BackColor = gBodyColorRepCaller

            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black

            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            Using BCLDeviceObj As New BCLWorkforce.BCLDevice(G_ConString, Caller, strDbType)
                Min_Date = BCLDeviceObj.GetMax_MinDate(Caller, "MIN", strDbType)
                Max_Date = BCLDeviceObj.GetMax_MinDate(Caller, "MAX", strDbType)

                ' Both bounds are moved to the first day of their month before the pickers are
                ' limited.
                Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = Custom_Date(Max_Date, "M", "F")

                ' The pickers are limited only when the earliest date is after 1 Jan 1900;
                ' otherwise they keep their default range.
                If Min_Date.Date > CDate("01/01/1900") Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date
                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If
            End Using
            Fill_AllGrid()
            Fill_AllCombo()
            ' The employee grid must be filled before TotalCheckBoxes is taken from its row count
            ' below.
            Fill_GridEmployee()


            If strCallType.ToUpper = "SALARY" Then
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 0

                rbtn_PaySlip.Checked = True
                ' Without payroll, the payroll report options are hidden and the default template
                ' box is ticked.
                If blnIsPayroll = False Then
                    rbtn_ArrearDetail.Visible = False
                    rbtn_Banksal.Visible = False
                    rbtn_BranchSumry.Visible = False
                    rbtn_ClaimReimbursement.Visible = False
                    rbtn_CompanySumry.Visible = False
                    rbtn_DeptSumry.Visible = False
                    rbtn_empmonthly.Visible = False
                    rbtn_ExGratiaPaid.Visible = False
                    rbtn_Gratuity.Visible = False
                    rbtn_LeaveEncash.Visible = False
                    rbtn_PaidDtl.Visible = False
                    rbtn_PaidReimbursement.Visible = False
                    rbtn_SalVariance.Visible = False
                    rbtnSalaryRegister.Visible = False
                    rbtn_EmpSalary.Visible = False
                    chk_defaultTemp.Checked = True
                End If
                ' Access databases get the fixed "Template1" payslip template, and the template
                ' controls are locked.
                If strDbType = "ACCESS" Then
                    ddl_tempPayslip.Enabled = False
                    ddl_tempPayslip.Text = "Template1"
                    chk_defaultTemp.Enabled = False
                End If
                ' Shows the matrix-detail option only for an SQL database with one of the listed
                ' serials, hiding it in every other case.
                If strDbType = "SQL" And (strProdSerial.ToUpper = "S91458134" Or strProdSerial.ToUpper = "S01443524" Or strProdSerial.ToUpper = "S81352245") Then
                    rbtn_PaidDtl.Visible = True
                    rbtn_PaidDtl.Text = "Paid as Matrix Detail"
                Else
                    rbtn_PaidDtl.Visible = False
                End If
                If strProdSerial.ToUpper = "P011753186" Or strProdSerial.ToUpper = "P071652168" Or strProdSerial.ToUpper = "P071652169" Then
                    rbtnSalaryRegister.Visible = True
                Else
                    rbtnSalaryRegister.Visible = False
                End If

                Rectangle_1.Visible = True
                Lbl_Rect1.Visible = True
                Lbl_Rect1.Text = "General Report"
                Line_Rect1.Visible = True
            End If


            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            ' The header box is created at run time, so its handlers are attached here rather than
            ' with Handles.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            blnLoad = False

            ' Unchecking and then re-checking forces a change event even if the box was already
            ' checked. The counters are reset in between, to zero checked out of RowCount rows.
            chk_AllEmp.Checked = False
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False
        Catch ex As Exception
            ' Any failure is passed to ShowErrorMessage, and the remaining setup steps are
            ' skipped.
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
