' Sets up a monthly caller report form. On load it themes the window, limits both date pickers to
' whole months read from the database, fills the grids and combos, and places a select-all check
' box over the employee grid's first header cell. The header box and the row check boxes stay in
' step through shared fields: TotalCheckBoxes holds the row count, TotalCheckedCheckBoxes holds
' the ticked rows, and IsHeaderCheckBoxClicked stops row events from recounting while the header
' writes every row. Dragging the header panel moves the form, and a blue border is drawn on paint
' and redrawn on resize.
Imports BCLWorkforce
Partial Public Class frm_ReportCallerMonthly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the select-all box as a child of the grid so it draws over the header; the starting
    ''' point is only temporary until CellPainting centers it.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True
    End Sub
    ''' <summary>
    ''' Skipped while HeaderCheckBoxClick is writing rows, so those bulk writes don't each change
    ''' the counter.
    ''' </summary>
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(dgv_EmpList(e.ColumnIndex, e.RowIndex))
        End If
    End Sub
    ''' <summary>
    ''' Commits a check box edit at once, so CellValueChanged fires on each click instead of when
    ''' the cell loses focus.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(sender)
    End Sub
    ''' <summary>
    ''' Space toggles a focused check box, so this gives keyboard users the same path as the mouse.
    ''' </summary>
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then HeaderCheckBoxClick(sender)
    End Sub
    ''' <summary>
    ''' Row -1, column 0 is the header cell of the first column; the box is centered again on each
    ''' paint so it follows column resizing and scrolling.
    ''' </summary>
    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
    End Sub
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point
        ' Centers the box in the cell with integer division plus a 1-pixel nudge; for example, a
        ' 60x22 cell at 0,0 with a 15x15 box gives X = 45\2 + 1 = 23 and Y = 7\2 + 1 = 4.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint
    End Sub
    ''' <summary>
    ''' Sets the flag first so the value changes raised by each row write don't reach
    ''' RowCheckBoxClick; afterwards the count is set directly to all or none.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' Pushes the new value into any cell still in edit mode, which would otherwise show its
        ' old value.
        dgv_EmpList.RefreshEdit()
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            ' A DBNull cell counts as unchecked, and a True value becomes a nonzero integer.
            Dim ichk As Integer = IIf(IsDBNull(RCheckBox.Value) = True, 0, RCheckBox.Value)
            ' The bounds keep the count between 0 and TotalCheckBoxes; for example, with 5 rows
            ' and 4 checked, ticking one more gives 5 and the header box becomes checked.
            If ichk <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf ichk = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If
        End If
    End Sub
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctr As Control = CType(sender, Control)
        ' The border is drawn only when the control being painted is this form.
        If ctr.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    Private Overloads Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        Invalidate()
    End Sub
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing the mouse capture and sending a non-client button-down with hit-test 2, the
        ' caption, lets Windows drag the form as if by its title bar.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub
    Private Sub frm_ReportCallerMonthly_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            Me.RectangleShape1.BackColor = gBodyColorRepCaller
            Me.RectangleShape2.BackColor = gBodyColorRepCaller
            Me.RectangleShape3.BackColor = gBodyColorRepCaller
            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black
            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Using mDB As New BCLDevice(G_ConString, 0, strDbType)
                Min_Date = mDB.GetMax_MinDate(0, "MIN", strDbType)
                Max_Date = mDB.GetMax_MinDate(0, "MAX", strDbType)
                ' Both bounds are snapped to day 1 of their months before Custom_Date adjusts the
                ' upper one.
                Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = Custom_Date(Max_Date, "M", "F")
                ' The pickers are limited only when the earliest date is later than this literal;
                ' otherwise their default ranges stay.
                If Min_Date.Date > "01/01/1900" Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date
                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If
            End Using
            Fill_AllGrid()
            Fill_AllCombo()
            Fill_GridEmployee()
            ' For a monthly call, the filter offers three modes and starts on the second one,
            ' Period Wise.
            If Me.strCallType.ToUpper = "MONTHLY" Then
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 1
                ddl_FilterBy.Enabled = True
                Lbl_FromDate.Text = "From Date"
                Lbl_FilterBy.Visible = True
                Lbl_FilterBy.Text = "Filter By"
            End If
            ' The monthly-format option is shown only on a SQL database and for the two listed
            ' serials.
            If Me.strDbType = "SQL" And (m_Variable.strProdSerial.ToUpper = "S21454406" Or m_Variable.strProdSerial.ToUpper = "S81352247") Then
                rbtn_monthlyformat.Visible = True
            Else
                rbtn_monthlyformat.Visible = False
            End If

            AddHandler Paint, AddressOf BorderPaint
            AddHandler Resize, AddressOf Invalidate
            ' The header box is made after the grids are filled, and its handlers are attached
            ' here in code.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, New KeyEventHandler(AddressOf HeaderCheckBox_KeyUp)
            AddHandler HeaderCheckBox.MouseClick, New MouseEventHandler(AddressOf HeaderCheckBox_MouseClick)

            ' chk_AllEmp is toggled off and then on only after blnLoad is cleared, so any change
            ' handling on it runs with loading finished; the row total is taken from the filled
            ' grid, and the checked count is zeroed between the two toggles.
            blnLoad = False
            chk_AllEmp.Checked = False
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
