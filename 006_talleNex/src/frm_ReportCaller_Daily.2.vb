' Sets up the daily report caller form: it themes the form, limits both date pickers to the months
' that have data, fills the grids and combos, and draws a blue border on the borderless form. It
' also puts a select-all check box over the first header cell of the employee grid. The grid's own
' events and the row counters TotalCheckBoxes and TotalCheckedCheckBoxes keep that header box and
' the row check boxes in step. IsHeaderCheckBoxClicked stops per-row counting while the header box
' is changing every row at once. Load must fill the employee grid before it counts the rows.
Imports BCLWorkforce

Partial Public Class frm_ReportCaller_Daily
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shape fields whose colour and visibility are set in Load: the three rectangles take the body
    ''' colour and both lines are made visible.
    ''' </summary>
    Private WithEvents Line_Rect2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents Line_Rect1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents Rectangle_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents Rectangle_2 As Microsoft.VisualBasic.PowerPacks.RectangleShape

    Private Sub AddHeaderCheckBox()
        '---Defining The "HeaderCheckBox" Location & Adding It To "DataGridView"----------
        Me.HeaderCheckBox = New CheckBox()
        ' The box is 15 by 15. ResetHeaderCheckBoxLocation centres it by this size, so changing it
        ' moves the centred position.
        Me.HeaderCheckBox.Size = New Size(15, 15)
        Me.dgv_EmpList.Controls.Add(Me.HeaderCheckBox)
        ' This is only a starting point. The first paint of the header cell moves the box to the
        ' centre of column 0.
        Me.HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
      Handles dgv_EmpList.CellValueChanged
        '---------As The Checkbox Value Of The Current Row Is Changed----------------------
        ' So Calling The "RowCheckBoxClick" Sub Routine-------------------
        If Me.IsHeaderCheckBoxClicked = False Then
            ' Runs only for changes made one row at a time. While HeaderCheckBoxClick is setting
            ' every row, the flag is set and this call is skipped, so the counter is not changed
            ' once per row.
            RowCheckBoxClick(CType((Me.dgv_EmpList(e.ColumnIndex, e.RowIndex)), _
              DataGridViewCheckBoxCell))
        End If
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, _
      ByVal e As System.EventArgs) Handles _
      dgv_EmpList.CurrentCellDirtyStateChanged
        '---------When Any Of The Checkbox Is Checked Then This Event Is Fires-----------------
        If TypeOf Me.dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            ' Commits the check box edit at once, so CellValueChanged fires on the click itself
            ' rather than when the cell loses focus.
            Me.dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.MouseEventArgs)
        '-------When Header CheckBox Is Clicked Then This Event Is Fires----------
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.KeyEventArgs)
        '-------When Header CheckBox Is Selected & Space Key Pressed Then "HeaderCheckBoxClick" Routine Is Called-------
        If e.KeyCode = Keys.Space Then HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) _
      Handles dgv_EmpList.CellPainting
        ' Row index -1 is the header row. Moving the box on each repaint of the column-0 header
        ' keeps it over that cell after scrolling or resizing.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso Me.HeaderCheckBox IsNot Nothing Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        '-------Calculating The Current Cell Location--------------
        Dim oRectangle As Rectangle = Me.dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        '-----------Setting The Location Of The HeaderCheckBox-----------
        Dim oPoint As New Point
        ' Integer division centres the box, then adds one pixel. Example: cell X = 0 and width 50
        ' give 0 + (50 - 15) \ 2 + 1 = 18.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - Me.HeaderCheckBox.Width) \ 2 + 1
        ' Example: cell Y = 0 and height 24 give 0 + (24 - 15) \ 2 + 1 = 5.
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - Me.HeaderCheckBox.Height) \ 2 + 1
        Me.HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        ' Raised while the loop below runs, so that CellValueChanged does not count each row
        ' again.
        Me.IsHeaderCheckBoxClicked = True
        Dim oDataGridViewRow As DataGridViewRow

        For Each oDataGridViewRow In Me.dgv_EmpList.Rows
            ' Every row's "chk" cell gets the header box's state. Each row must therefore have a
            ' check box column with that name.
            CType(oDataGridViewRow.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        ' Redraws the cell being edited so it shows the value just assigned.
        Me.dgv_EmpList.RefreshEdit()
        ' The counter is set as a whole instead of being counted up: it becomes all rows when the
        ' header box is checked and 0 when it is not.
        Me.TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, Me.TotalCheckBoxes, 0)
        Me.IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            '----------Modifying The "HeaderCheckBox" Status As Per CheckBoxes Current State---------
            Dim IsChecked As Integer = CInt(IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value))
            ' The counter stays between 0 and TotalCheckBoxes, so a repeated event cannot push it
            ' past either end.
            If IsChecked <> 0 AndAlso Me.TotalCheckedCheckBoxes < Me.TotalCheckBoxes Then
                Me.TotalCheckedCheckBoxes += 1
            ElseIf IsChecked = 0 AndAlso Me.TotalCheckedCheckBoxes > 0 Then
                Me.TotalCheckedCheckBoxes -= 1
            End If

            '---------Change State Of The "HeaderCheckBox"-----------
            If Me.TotalCheckedCheckBoxes < Me.TotalCheckBoxes Then
                ' Any unchecked row clears the header box. Example: total 5, checked 4 gives
                ' False; checking one more row makes 5 and the next branch sets it True.
                Me.HeaderCheckBox.Checked = False
            ElseIf Me.TotalCheckedCheckBoxes = Me.TotalCheckBoxes Then
                Me.HeaderCheckBox.Checked = True
            End If
        End If
    End Sub

#Region "Borders"

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctrl As Control
        ctrl = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            ' One is taken off the width and height so the one-pixel rectangle fits inside the
            ' form. It is drawn only when the painted control is the form itself.
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Attached to Resize so the whole form repaints and the border is drawn again at the new
        ' edges.
        MyBase.Invalidate()
    End Sub

#End Region

    Private Sub pnl_Header_MouseDown(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.MouseEventArgs) _
                                    Handles pnl_Header.MouseDown
        ReleaseCapture()
        ' Releases mouse capture first, then sends the header press to the form's own handle as a
        ' non-client left-button-down message.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, Nothing)
    End Sub

    Private Sub frm_ReportCaller_Load(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Marks the form as loading until the setup below has finished.
            blnLoad = True

            RectangleShape1.BackColor = gBodyColorRepCaller
            Rectangle_1.BackColor = gBodyColorRepCaller
            Rectangle_2.BackColor = gBodyColorRepCaller

            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black

            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_MachineNo.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            Using DateFinder As New BCLDevice(G_ConString, Caller, strDbType)

                ' The earliest and latest dates are rounded down to the first of their month. The
                ' latest date is then adjusted further by Custom_Date.
                Min_Date = DateFinder.GetMax_MinDate(Caller, "MIN", strDbType)
                Max_Date = DateFinder.GetMax_MinDate(Caller, "MAX", strDbType)

                Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)

                Max_Date = Custom_Date(Max_Date, "M", "F")

                ' The pickers are limited only when the earliest date is after 1 January 1900;
                ' otherwise they keep their current limits.
                If Min_Date.Date > CDate("01/01/1900") Then

                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date

                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date

                End If

            End Using

            ' The grids and combos are filled before the row count is read further down, so that
            ' count includes the loaded employees.
            Call Fill_AllGrid()

            Fill_AllCombo()

            Fill_GridEmployee()

            'Fill Filterby list
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ' The first entry, "Date Wise", is selected by default.
            ddl_FilterBy.SelectedIndex = 0

            ddl_FilterBy.Enabled = True
            Me.rbtn_DlyAtt_Summary.Checked = True
            Me.rbtn_PunchWithDetails.Visible = True
            Me.Lbl_Rect1.Visible = True
            Me.Lbl_Rect1.Text = "Daily Attendance"
            Me.Lbl_Rect2.Visible = True
            Me.Lbl_Rect2.Text = "Punch Report"
            Me.Line_Rect1.Visible = True
            Me.Line_Rect2.Visible = True


            ' The image in/out option is hidden only for an SQL database with this exact product
            ' serial.
            If strDbType = "SQL" And strProdSerial = "YOUR-PRODUCT-SERIAL" Then
                Me.rbtnInOutImageTemp.Visible = False
            Else
                Me.rbtnInOutImageTemp.Visible = True

            End If

            ' These handlers are attached in code, not with Handles. The header box is also built
            ' at run time, so its handlers can only be attached once it exists.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            Call AddHeaderCheckBox()
            AddHandler Me.HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler Me.HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnLoad = False
            ' Setting False and then True makes the final assignment a real change of state, so
            ' its CheckedChanged event is raised.
            chk_AllEmp.Checked = False
            ' The row total is taken after the grid is filled, and the checked count starts at
            ' zero.
            Me.TotalCheckBoxes = Me.dgv_EmpList.RowCount
            Me.TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False

            chk_AllTabs.Checked = False

        Catch ex As Exception
            ' Any failure is shown as a message. The steps after the failing line do not run, so
            ' blnLoad stays True.
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
