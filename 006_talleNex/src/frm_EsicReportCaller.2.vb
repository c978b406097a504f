' Runs the employee-selection and payment inputs of the ESIC report caller form. The grid's "chk"
' column gets a select-all checkbox placed over the header of column 0, and two shared counters,
' TotalCheckBoxes and TotalCheckedCheckBoxes, track how many rows are ticked. Row edits and the
' header checkbox both update these counters, and IsHeaderCheckBoxClicked stops the row handler
' from counting while the header sets every row. Load applies the theme and limits the date
' pickers from the stored min and max dates. It then fills the grids and combos, creates the
' header checkbox and its handlers, and only then sets the row total from the filled grid.
Imports BCLWorkforce
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client.OracleBulkCopy
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Data.Odbc
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

    '=========== MIN N MAX DATE


    Private Sub AddHeaderCheckBox()
        ' The checkbox is a child control of the grid, not a cell, so this location is only
        ' provisional; CellPainting moves it each time the column 0 header is painted.
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True
    End Sub


    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        ' While HeaderCheckBoxClick sets every row, per-row counting is skipped, because that
        ' method sets the counter in one step instead.
        If Not IsHeaderCheckBoxClicked Then
            RowCheckBoxClick(CType(dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If

    End Sub


    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        ' A checkbox cell normally commits its value only when it loses focus. Committing on the
        ' dirty event makes CellValueChanged fire on each click, so the counter and header stay
        ' current.
        If (TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell) Then
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub


    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Space has already toggled the checkbox when KeyUp fires, so Checked holds the new state,
        ' just as it does for the mouse click.
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting

        ' RowIndex -1 is the column header row, and only column 0's header hosts the checkbox.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub


    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        'Get the column header cell bounds
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()
        ' Centres the box with integer division. For example, a 60x22 header at (0,0) and a 15x15
        ' box give X = 45\2 + 1 = 23 and Y = 7\2 + 1 = 4.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        'Change the location of the CheckBox to make it stay on the header 

        HeaderCheckBox.Location = oPoint
    End Sub


    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' Pushes the new values into any cell being edited, so the current cell does not keep
        ' showing its old state.
        dgv_EmpList.RefreshEdit()
        ' After a mass set, the count is either every row or none.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            'Modify counter; 
            Dim iChecked As Integer = IIf(IsDBNull(RCheckBox.Value) = True, 0, RCheckBox.Value)
            ' The bounds keep the counter between 0 and TotalCheckBoxes even if a change is
            ' reported more than once.
            If iChecked <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf iChecked = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If
            '  Change state of the header CheckBox. 
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If
        End If
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim oControl As Control = CType(sender, Control)
        ' Draws a one-pixel blue border only when the painted control is the form itself.
        If oControl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Attached to Resize so the whole form repaints and the border follows the new size.
        MyBase.Invalidate()
    End Sub
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' With the mouse capture released, WM_NCLBUTTONDOWN with hit-test 2 (caption) makes
        ' Windows treat the press as a title-bar drag. This lets the header panel move the form.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)

    End Sub

    Private Sub frm_EsicReportCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Marks initialisation as in progress. It is cleared once the grids, combos and header
            ' checkbox are set up.
            blnLoad = True

            ' set theme        

            RectangleShape1.BackColor = gBodyColorRepCaller
            RectangleShape2.BackColor = gBodyColorRepCaller
            RectangleShape3.BackColor = gBodyColorRepCaller
            RectangleShape4.BackColor = gBodyColorRepCaller
            RectangleShape5.BackColor = gBodyColorRepCaller
            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black

            Lbl_Header.Text = strHeaderName

            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            '==================================================
            ddl_Bank.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_BankHeader.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            '==================================================
            Using obj As New BCLDevice(G_ConString, Caller, Me.strDbType)
                '=== min Max Date ====================
                Min_Date = obj.GetMax_MinDate(Caller, "MIN", Me.strDbType)
                Max_Date = obj.GetMax_MinDate(Caller, "MAX", Me.strDbType)
                ' Both limits snap to the first day of their month. Max_Date then goes through
                ' Custom_Date before becoming the pickers' upper bound.
                Min_Date = New DateTime(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New DateTime(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = Custom_Date(Max_Date, "M", "F")
                ' The pickers are limited only when the stored minimum is after 1 Jan 1900;
                ' otherwise they keep their default ranges.
                If Min_Date.Date > "01/01/1900" Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date
                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If

            End Using
            '===================================
            Fill_AllGrid()
            Fill_GridEmployee()

            Fill_AllCombo()

            ddl_FilterBy.Enabled = False

            rbtn_EmpWise.Checked = True
            ' An upper bound of 1 gives a two-element array, Cash and Cheque.
            Dim PaymentMode(1) As MTGCComboBoxItem
            PaymentMode(0) = New MTGCComboBoxItem("Cash", "", "", "")
            PaymentMode(1) = New MTGCComboBoxItem("Cheque", "", "", "")
            ddl_PaymentType.Items.Clear()
            ddl_PaymentType.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_PaymentType.Items.AddRange(PaymentMode)
            ddl_PaymentType.SelectedIndex = 0
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            ''Add headers checkboxes.
            ''Add a CheckBox Control to the Header1 Column.
            AddHeaderCheckBox()
            ' These handlers are attached by hand because the checkbox is created at run time and
            ' cannot use Handles clauses.
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnLoad = False

            ' Setting False and then True makes Checked actually change even if it was already
            ' True.
            chk_AllEmp.Checked = False
            ' Taken after Fill_GridEmployee so the total matches the rows loaded. The checked
            ' count starts at 0 even though the header box starts ticked.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_PaymentType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_PaymentType.SelectedIndexChanged
        Try
            ' Cash clears and disables the bank, cheque number and cheque date, and Cheque enables
            ' them again. Any other trimmed text leaves these controls as they are.
            If (ddl_PaymentType.Text.Trim() = "Cash") Then
                ddl_Bank.Text = ""
                ddl_Bank.Enabled = False
                txt_ChequeNo.Text = ""
                txt_ChequeNo.Enabled = False
                dtp_ChequeDt.Enabled = False
            ElseIf (ddl_PaymentType.Text.Trim() = "Cheque") Then
                ddl_Bank.Enabled = True
                txt_ChequeNo.Enabled = True
                txt_ChequeNo.BackColor = Color.White
                txt_ChequeNo.ForeColor = Color.Black
                dtp_ChequeDt.Enabled = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
