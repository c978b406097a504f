''' <summary>
''' A form that lists one monthly attendance summary row per employee for a period, lets the user
''' tick rows and edit the day counts, and sends the ticked rows to the database either to save them
''' or to delete them. Load fills the grid from the EMP_MONTHLY_ATT procedure into Dt_Attendance,
''' and the grid is bound to that table. While blnload is True, the grid event handlers return at
''' once. Edits are checked against the number of days in the period, and paid days are worked out
''' again after each edit. Save and Delete both copy the ticked rows into a staging table,
''' tmpEmpMonthPunch, recreated for each call, before calling their own stored procedure.
''' </summary>
Public Class frm_EmpMonthlyAttendance
    ''' <summary>
    ''' The DataTable fields below are shared across handlers: Dt_Attendance is the grid's data
    ''' source, and the ticked rows are read back from it on save or delete.
    ''' </summary>
    Dim Dt_EmpPunch As New DataTable
    Dim Dt_EmpPunchAll As New DataTable
    Dim Dt_Temp1 As New DataTable
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    Dim blnView As Boolean
    Dim blnload As Boolean
    Dim strCallType As String
    Dim strFormType As String
    Dim strEmp_Id As String
    Dim strDatabaseType As String
    Dim dt_Startval, dt_Select As Date
    Dim DTPBox As DateTimePicker
    ''' <summary>
    ''' blnValChange, blnAdd and blnChk are only declared in the code shown; blnload is set True in
    ''' the constructor and stays True until Load has filled the grid.
    ''' </summary>
    Dim blnValChange, blnAdd, blnChk As Boolean
    Dim intRow, intCol, intIndex As Integer
    Dim Dt_Attendance As New DataTable
    Dim df As New MyProgress
    Dim HeaderCheckBox As CheckBox = Nothing
    Dim IsHeaderCheckBoxClicked As Boolean = False
    ''' <summary>
    ''' Counters for the header check box: TotalCheckBoxes is the row count taken after loading, and
    ''' TotalCheckedCheckBoxes is kept in step by the row and header click handlers.
    ''' </summary>
    Dim TotalCheckBoxes As Integer = 0
    Dim TotalCheckedCheckBoxes As Integer = 0
    Dim TxtBox As TextBox

    Dim intTotalAlwd As Integer

    Private dbl_TotPresent_Old, dbl_TotAbsent_Old, dbl_TotLeave_Old, dbl_TotHoliday_Old As Decimal
    Private dbl_WO_Old, dbl_OD_Old As Decimal

    ''' <summary>
    ''' Value of the current cell when it was entered, put back by CellEndEdit when an edit would
    ''' push the row total past the days in the period.
    ''' </summary>
    Private dec_ValueOld As Decimal

    ''' <summary>
    ''' The header check box is a plain CheckBox placed on top of the grid rather than a grid cell,
    ''' so CellPainting has to move it back over column 0's header each time that header is drawn.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()

        'Add To DataGridView
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_Attendance.Controls.Add(HeaderCheckBox)
    End Sub
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellValueChanged
        ' While HeaderCheckBoxClick is setting every row, each write also fires this event; the
        ' flag skips the per-row counting so the counter is not changed once per row.
        If IsHeaderCheckBoxClicked = False And e.ColumnIndex = 0 Then
            RowCheckBoxClick(dgv_Attendance(e.ColumnIndex, e.RowIndex))
        End If
    End Sub
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Attendance.CurrentCellDirtyStateChanged
        If TypeOf dgv_Attendance.CurrentCell Is DataGridViewCheckBoxCell Then
            ' A check box cell's value stays pending until the edit is committed; committing here
            ' makes CellValueChanged fire on the click itself and not only when the cell loses
            ' focus.
            dgv_Attendance.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub
    ''' <summary>
    ''' Space toggles a focused CheckBox, so the rows are updated from the keyboard as well as from
    ''' a mouse click.
    ''' </summary>
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub
    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_Attendance.CellPainting
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        'Get the column header cell bounds
        Dim oRectangle As Rectangle = Me.dgv_Attendance.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        Dim oPoint As New Point()

        ' Centres the box in the header cell using integer division and shifts it by one pixel,
        ' e.g. a 30-pixel-wide header and a 15-pixel box give (30 - 15) \ 2 + 1 = 8 pixels from
        ' the cell's left edge.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        'Change the location of the CheckBox to make it stay on the header
        HeaderCheckBox.Location = oPoint
    End Sub
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In Me.dgv_Attendance.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        Me.dgv_Attendance.RefreshEdit()

        ' After a header click, either every row is ticked or none is, so the counter is set to
        ' the full row count or to zero rather than being counted row by row.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0)

        IsHeaderCheckBoxClicked = False
    End Sub
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        Try
            If RCheckBox IsNot Nothing Then

                'Modify The Progress Counter 
                Dim CheckBoxValue As Integer = IIf(IsDBNull(RCheckBox.Value) = True, 0, RCheckBox.Value)

                ' The bounds checks keep the counter within 0 to TotalCheckBoxes, even if a value
                ' is written twice or before the totals are set.
                If CheckBoxValue AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                    TotalCheckedCheckBoxes += 1
                ElseIf CheckBoxValue = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                    TotalCheckedCheckBoxes -= 1
                End If


                ' The header box is ticked only when every row is ticked; for example, with 10
                ' rows and 9 ticked it shows unticked.
                If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                    HeaderCheckBox.Checked = False
                ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                    HeaderCheckBox.Checked = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
            'Show Error
        End Try
    End Sub

    Private Sub frm_EmpMonthlyAttendance_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Color.Empty, gGridRowColor, gGridRowAltColor)
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            Dim TmpDate As DateTime
            blnload = True
            ' The label shows the month of dt_Startval, the end of the period passed to the
            ' constructor, while dt_Select below moves to the first of that month; for example, an
            ' end value of 25 Feb gives dt_Select = 1 Feb.
            lbl_SelectedDate.Text = "Selected Month : " & dt_Startval.ToString("MMM/yyyy")

            TmpDate = New Date(dt_Startval.Year, dt_Startval.Month, 1)
            dt_Select = TmpDate

            ' View mode fills the same grid but makes it read-only and disables saving; any other
            ' call type is treated as an edit.
            If UCase(strCallType) = "VIEW" Then
                blnView = True
                Fill_Punch_Grid()
                dgv_Attendance.ReadOnly = True
                btn_Save.Enabled = False
                chk_All.Visible = False
            Else
                blnEdit = True
                Fill_Punch_Grid()
            End If

            blnload = False
            ' Counted only after the grid is filled, because the header counters rely on this
            ' total.
            TotalCheckBoxes = dgv_Attendance.RowCount
            TotalCheckedCheckBoxes = 0
            ' Setting Checked raises CheckedChanged only if the value changes, so the handler is
            ' also called directly to make sure every row starts ticked; blnload is already False
            ' here, so the handler does not return early.
            chk_All.Checked = True
            chk_All_CheckedChanged(sender, e)
            ' The form draws its own border; because it resizes, a Resize must trigger a full
            ' repaint so the border is drawn again at the new edges.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_Punch_Grid()
        Try
            Dim dt_Result As New DataTable
            ' The procedure receives the employee id string and the first day of the selected
            ' month, and the grid rows come from its "Attendance_info" table.
            Using objCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_MONTHLY_ATT", strDatabaseType, 1)
                dt_Result = objCommon.Execute_StoredProcedure(strEmp_Id, dt_Select, Nothing, 0, strDatabaseType, 0, "").Tables("Attendance_info")
            End Using
            ' The grid binds to a copy taken through DefaultView, so later filtering of
            ' Dt_Attendance.DefaultView in Save and Delete works on this table.
            Dt_Attendance = dt_Result.DefaultView.ToTable
            ' Clearing the data source before setting it again makes the grid rebuild its columns
            ' for the new table before the column setup calls below.
            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_Attendance
            dgv_Attendance.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Attendance.CreateTextBox("month_date", "Date", 0, True, False)
            dgv_Attendance.CreateTextBox("employee_id", "", 0, True, False)
            dgv_Attendance.CreateTextBox("employee_code", "Emp Code", 80, True, True)
            dgv_Attendance.CreateTextBox("card_no", "Card No", 60, True, True)
            dgv_Attendance.CreateTextBox("emp_name", "Emp Name", 100, True, True)
            dgv_Attendance.CreateTextBox("tot_absent", "Absent", 50, False, True)
            dgv_Attendance.CreateTextBox("tot_present", "Present", 50, False, True)
            dgv_Attendance.CreateTextBox("tot_leave", "Leave", 50, True, True)
            dgv_Attendance.CreateTextBox("tot_holiday", "Holiday", 50, False, True)
            dgv_Attendance.CreateTextBox("tot_weeklyoff", "Week Off", 70, False, True)
            dgv_Attendance.CreateTextBox("total_od", "Tot OD", 55, True, True)
            dgv_Attendance.CreateTextBox("extra_days", "Extra Days", 70, False, True)
            dgv_Attendance.CreateTextBox("encash_days", "Encash Days", 80, True, True)
            dgv_Attendance.CreateTextBox("tot_att_days", "Paid Days", 65, True, True)
            dgv_Attendance.CreateTextBox("tot_minute", "Tot Min", 70, False, True)
            dgv_Attendance.CreateTextBox("tot_ot", "OT", 60, False, True)
            dgv_Attendance.CreateTextBox("leave_group_id", "", 0, True, False)

            dgv_Attendance.MultiSelect = False
            dgv_Attendance.AllowUserToResizeRows = False
            dgv_Attendance.AllowUserToResizeColumns = True

            ' The name column takes the space left over, and the identifying columns frozen below
            ' stay visible when the day-count columns are scrolled sideways.
            dgv_Attendance.Columns("emp_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            For Each c As DataGridViewColumn In dgv_Attendance.Columns
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next


            dgv_Attendance.Columns("employee_id").Frozen = True
            dgv_Attendance.Columns("employee_code").Frozen = True
            dgv_Attendance.Columns("card_no").Frozen = True
            dgv_Attendance.Columns("emp_name").Frozen = True

            ' Marks the loaded rows as unchanged, and Dt_Temp1 keeps a copy of the values as they
            ' were loaded.
            Dt_Attendance.AcceptChanges()
            Dt_Temp1 = Dt_Attendance.Copy
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            Dim strSQLQuery As String
            Dim dt_Temp As New DataTable
            If dgv_Attendance.RowCount = 0 Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Only the ticked rows are sent; the columns removed next are display-only, which
                ' leaves the employee id, the month and the day counts that tmpEmpMonthPunch
                ' holds.
                Dt_Attendance.DefaultView.RowFilter = "chk = 1"
                dt_Temp = Dt_Attendance.DefaultView.ToTable
                dt_Temp.Columns.Remove("chk")
                dt_Temp.Columns.Remove("employee_code")
                dt_Temp.Columns.Remove("card_no")
                dt_Temp.Columns.Remove("emp_name")
                dt_Temp.Columns.Remove("leave_group_id")
                dt_Temp.AcceptChanges()
                Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                    ' The batch drops tmpEmpMonthPunch if it exists and creates it again, so each
                    ' save starts with an empty staging table that matches the columns
                    ' bulk-inserted next.
                    strSQLQuery = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpEmpMonthPunch') drop table tmpEmpMonthPunch;CREATE TABLE [dbo].[tmpEmpMonthPunch]([month_date] [datetime] NULL,[employee_id] [int] NULL,[tot_absent] [decimal](10, 2) NULL," & _
                    "[tot_present] [decimal](10, 2) NULL,[tot_leave] [decimal](10, 2) NULL,[tot_holiday] [decimal](10, 2) NULL,[tot_att_days] [decimal](10, 2) NULL,[tot_weeklyoff] [decimal](10, 2) NULL,[tot_ot] [decimal](10, 2) NULL,[tot_minute] [decimal](10, 2) NULL," & _
                    "[total_od] [decimal](10, 2) NULL,[extra_days] [decimal](10, 2) NULL,[encash_days] [decimal](10, 2) NULL,[calc_mode] [nvarchar](20) NULL ) "

                    ' The order matters: the table must be recreated before the bulk insert, and
                    ' the insert must finish before the procedure call below, because no employee
                    ' rows are passed to that procedure as parameters.
                    objDevice.DeleteBackup(strSQLQuery, strDatabaseType)
                    objDevice.BulkRecordInsert(dt_Temp, "tmpEmpMonthPunch", strDatabaseType)
                End Using
                Using objCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_MONTHLY_ATT_ADD", strDatabaseType, 1)
                    Dt_Attendance = objCommon.Execute_StoredProcedure("S", dt_Startval, Nothing, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using
                MessageBox.Show("Punch Updated For Selected Employee...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Close()
            End If
            ' Also reached when the user answers No, which puts the exit button back into its Exit
            ' state.
            btn_Exit.Text = "E&xit"
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Attendance_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Attendance.CellEnter
        Try
            If blnload = True Then Exit Sub
            ' Only cells from the Absent column onward are tracked; this relies on the column
            ' order set in Fill_Punch_Grid, where the editable day counts come after the
            ' identifying columns.
            If e.ColumnIndex >= Me.dgv_Attendance.Columns("tot_absent").Index Then

                dbl_TotPresent_Old = 0
                dbl_TotAbsent_Old = 0
                dbl_TotLeave_Old = 0
                dbl_TotHoliday_Old = 0
                dbl_WO_Old = 0
                dbl_OD_Old = 0

                dec_ValueOld = 0
                ' A DBNull cell is stored as 0, so rejecting an edit on an empty cell puts 0 back
                ' into it.
                dec_ValueOld = IIf(IsDBNull(Me.dgv_Attendance.CurrentCell.Value), 0, Me.dgv_Attendance.CurrentCell.Value)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Attendance_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Attendance.CellEndEdit
        Try
            Dim dbl_PresentDays As Decimal
            Dim dbl_AbsentDays As Decimal
            Dim dbl_LeaveDays As Decimal
            Dim dbl_HolidayDays As Decimal
            Dim dbl_TotDays As Decimal = 0

            Dim dbl_WeekoffDays As Decimal
            Dim dbl_ODDays As Decimal

            ' The handler reads only the current row, not its event arguments, which is why
            ' AssignOnDuty can call it with Nothing.
            If blnload = True Then Exit Sub

            intRow = Me.dgv_Attendance.CurrentRow.Index
            dbl_PresentDays = IIf(IsDBNull(dgv_Attendance("tot_present", intRow).Value), 0, dgv_Attendance("tot_present", intRow).Value)
            dbl_AbsentDays = IIf(IsDBNull(dgv_Attendance("tot_absent", intRow).Value), 0, dgv_Attendance("tot_absent", intRow).Value)
            dbl_LeaveDays = IIf(IsDBNull(dgv_Attendance("tot_leave", intRow).Value), 0, dgv_Attendance("tot_leave", intRow).Value)
            dbl_HolidayDays = IIf(IsDBNull(dgv_Attendance("tot_holiday", intRow).Value), 0, dgv_Attendance("tot_holiday", intRow).Value)
            dbl_WeekoffDays = IIf(IsDBNull(dgv_Attendance("tot_weeklyoff", intRow).Value), 0, dgv_Attendance("tot_weeklyoff", intRow).Value)
            dbl_ODDays = IIf(IsDBNull(dgv_Attendance("total_od", intRow).Value), 0, dgv_Attendance("total_od", intRow).Value)

            ' Example: present 20, absent 2, leave 3, holiday 1, week off 4 and OD 0 add up to 30;
            ' in a 31-day period this passes, and paid days become 30 - 2 = 28.
            dbl_TotDays = dbl_PresentDays + dbl_AbsentDays + dbl_LeaveDays + dbl_HolidayDays + dbl_WeekoffDays + dbl_ODDays

            ' The limit is the number of days of the attendance month that ends on dt_Startval
            ' (the caller's To date, a month after its From less a day): 31 for 1 to 31 Jan or
            ' 26 Jan to 25 Feb, 28 for 1 to 28 Feb.
            If dbl_TotDays > DateDiff(DateInterval.Day, dt_Startval.AddDays(1).AddMonths(-1), dt_Startval) + 1 Then
                MessageBox.Show("Total can't be greater than month days", "Requiire", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The rejected value is replaced with the one saved on CellEnter, and paid days
                ' are left as they were.
                Me.dgv_Attendance.CurrentCell.Value = dec_ValueOld
                Exit Sub
            Else
                ' Paid days are every counted category except absent days.
                Me.dgv_Attendance("tot_att_days", intRow).Value = dbl_PresentDays + dbl_LeaveDays + dbl_HolidayDays + dbl_WeekoffDays + dbl_ODDays
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Allows digits, control keys such as Backspace, and a single decimal point; for example,
    ''' after "12.5" a second "." is blocked, while a first "." is let through.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim txt As String = Me.TxtBox.Text
        If e.KeyChar = "." And Not txt.Contains(".") = True Then
            e.Handled = False
        Else
            If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        End If
    End Sub

    Private Sub dgv_Attendance_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgv_Attendance.EditingControlShowing
        Try
            If blnload = True Then Exit Sub

            ' The grid can reuse one editing TextBox for several cells, so the handler is removed
            ' before it is added, to stop it from being attached more than once.
            Me.TxtBox = e.Control
            ' With MaxLength 5, the longest value typed is five characters, such as "30.25".
            Me.TxtBox.MaxLength = 5
            RemoveHandler Me.TxtBox.KeyPress, AddressOf TextBox_KeyPress
            AddHandler Me.TxtBox.KeyPress, AddressOf TextBox_KeyPress

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Attendance_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Attendance.CellMouseUp
        Try
            If blnload = True Then Exit Sub
            ' A right-click opens the menu only on the Leave or OD column, and the column decides
            ' whether the menu shows leave items or on-duty items.
            If e.Button = MouseButtons.Right And (dgv_Attendance.Columns(e.ColumnIndex).Name = "tot_leave" Or dgv_Attendance.Columns(e.ColumnIndex).Name = "total_od") Then
                dgv_Attendance.SelectionMode = DataGridViewSelectionMode.CellSelect

                If dgv_Attendance.Columns(e.ColumnIndex).Name = "tot_leave" Then
                    AssignLeaveToolStripMenuItem.Visible = True
                    AssignOnDutyToolStripMenuItem.Visible = False
                    DeleteLeaveToolStripMenuItem.Visible = True
                    DeleteODToolStripMenuItem.Visible = False
                Else
                    AssignLeaveToolStripMenuItem.Visible = False
                    AssignOnDutyToolStripMenuItem.Visible = True
                    DeleteLeaveToolStripMenuItem.Visible = False
                    DeleteODToolStripMenuItem.Visible = True
                End If

                intIndex = e.RowIndex
                ' The menu handlers read CurrentRow, so the clicked cell is made current first so
                ' they act on the row that was right-clicked.
                dgv_Attendance.CurrentCell = dgv_Attendance.Rows(e.RowIndex).Cells(e.ColumnIndex)
                ContextMenuStripLeave.Show(dgv_Attendance, e.Location)
                ContextMenuStripLeave.Show(Cursor.Position)
                Exit Sub
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub AssignLeaveToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles AssignLeaveToolStripMenuItem.Click
        Try
            Dim empName As String = ""
            Dim Emp_id, Group_id As Integer
            ' Employee id, leave group and name come from the current row; a DBNull in these cells
            ' raises an error, which the Catch reports.
            Emp_id = dgv_Attendance.Item("employee_id", dgv_Attendance.CurrentRow.Index).Value
            Group_id = dgv_Attendance.Item("leave_group_id", dgv_Attendance.CurrentRow.Index).Value
            empName = dgv_Attendance.Item("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString
            ' The entry form is opened modally with the period end given as both its from and to
            ' date.
            Dim frm As New frmLevEntry("NEW", "Employee Leave Entry", Emp_id.ToString, Nothing, "LEAVEFROM_EMP", dt_Startval, dt_Startval, empName, Group_id, strDatabaseType)
            frm.ShowInTaskbar = False
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            ' Any failure in this handler, whatever its cause, is reported with the same
            ' invalid-date message.
            MsgBox("Invalid Date Selection", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub AssignOnDutyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AssignOnDutyToolStripMenuItem.Click
        Try
            Dim empName As String = ""
            Dim Emp_id, Group_id As Integer
            Emp_id = dgv_Attendance.Item("employee_id", dgv_Attendance.CurrentRow.Index).Value
            Group_id = dgv_Attendance.Item("leave_group_id", dgv_Attendance.CurrentRow.Index).Value
            empName = dgv_Attendance.Item("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString
            Dim frm As New frmLevEntry("NEW", "Employee On Duty Entry", Emp_id.ToString, Nothing, "ONDUTYFROM_EMP", dt_Startval, dt_Startval, empName, Group_id, strDatabaseType)
            frm.ShowInTaskbar = False
            frm.ShowDialog()
            frm.Dispose()
            ' After the on-duty entry form closes, paid days for the current row are worked out
            ' again from the values in the grid.
            dgv_Attendance_CellEndEdit(dgv_Attendance.CurrentCell, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DeleteLeaveToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles DeleteLeaveToolStripMenuItem.Click
        Try
            Dim empName As String = ""
            Dim Emp_id, Group_id As Integer
            Emp_id = dgv_Attendance.Item("employee_id", dgv_Attendance.CurrentRow.Index).Value
            Group_id = dgv_Attendance.Item("leave_group_id", dgv_Attendance.CurrentRow.Index).Value
            empName = dgv_Attendance.Item("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString
            ' Delete mode passes no dates and opens the entry form in MODIFY mode for this
            ' employee and leave group.
            Dim frm As New frmLevEntry("MODIFY", "Employee On Duty Entry", Emp_id.ToString, Nothing, "LEAVE_DELETE", Nothing, Nothing, empName, Group_id, strDatabaseType)
            frm.ShowInTaskbar = False
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DeleteODToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteODToolStripMenuItem.Click
        Try
            Dim empName As String = ""
            Dim Emp_id, Group_id As Integer
            Emp_id = dgv_Attendance.Item("employee_id", dgv_Attendance.CurrentRow.Index).Value
            Group_id = dgv_Attendance.Item("leave_group_id", dgv_Attendance.CurrentRow.Index).Value
            empName = dgv_Attendance.Item("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString
            Dim frm As New frmLevEntry("MODIFY", "Employee On Duty Entry", Emp_id.ToString, Nothing, "OD_DELETE", Nothing, Nothing, empName, Group_id, strDatabaseType)
            frm.ShowInTaskbar = False
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub New(ByVal strCallMode As String, ByVal dt_start As Date, ByVal strBuild_Emp_id As System.Text.StringBuilder, _
                   Optional ByVal intPunch_Status As Integer = 0, Optional ByVal StrFrmType As String = "PUNCH_CORRECTION", _
                    Optional ByVal strDbType As String = "SQL")
        MyBase.New()
        ' Set before InitializeComponent so that events raised while the controls are being
        ' created, and later during Load, return early.
        blnload = True
        strCallType = strCallMode
        dt_Startval = dt_start
        ' strEmp_Id is taken from strstaticTable and then passed to the load procedure as its
        ' employee argument.
        strEmp_Id = strstaticTable
        strFormType = StrFrmType
        strDatabaseType = strDbType

        InitializeComponent()
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' The button's caption decides what it does: "&Cancel" asks for confirmation and goes
            ' back to Exit, while "E&xit" closes the form.
            If btn_Exit.Text = "&Cancel" Then
                If MessageBox.Show("Are you sure to Cancel ?", "Please Confirm to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    btn_Exit.Text = "E&xit"
                    Exit Sub
                End If
            ElseIf btn_Exit.Text = "E&xit" Then
                Me.Close()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctl As Control
        Try
            ctl = DirectCast(sender, Control)
            ' Only the form's own Paint draws the one-pixel blue border, inset by one pixel so the
            ' right and bottom lines stay inside the client area.
            If ctl.Name = Me.Name Then
                e.Graphics.DrawRectangle(System.Drawing.Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End If
            System.GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the standard event-handler arguments so it can be attached to Resize, and repaints the
    ''' whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' Lets the user drag the form by its header: after mouse capture is released, the message
    ''' makes Windows treat the press as a press on a title bar and start moving the window.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub chk_All_CheckedChanged(sender As Object, e As EventArgs) Handles chk_All.CheckedChanged
        Try
            ' Writing each chk cell fires CellValueChanged, which updates the header check box
            ' counters one row at a time.
            If blnload = True Then Exit Sub
            Dim intRow As Integer
            If chk_All.Checked = True Then
                For intRow = 0 To dgv_Attendance.Rows.Count - 1
                    dgv_Attendance("chk", intRow).Value = 1
                Next
            Else
                For intRow = 0 To dgv_Attendance.Rows.Count - 1
                    dgv_Attendance("chk", intRow).Value = 0
                Next
            End If
            dgv_Attendance.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Export_Click(sender As Object, e As EventArgs) Handles btn_Export.Click
        Try
            ' Exports the grid as it is shown, updating the given progress label, bar and panel
            ' while it runs.
            ExportData_FromGrid(dgv_Attendance, "Employee Monthly Attendance Summary", lbl_proPer, pro_Export, pnlExport, "")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        Try
            ' Changes made in the grid are accepted first; otherwise the steps follow Save's:
            ' ticked rows, the same column removal and the recreated staging table.
            Dt_Attendance.AcceptChanges()
            Dim strSQLQuery As String
            Dim dt_Temp As New DataTable
            If dgv_Attendance.RowCount = 0 Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Delete), GetCaption(m_Variable.Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dt_Attendance.DefaultView.RowFilter = "chk=1"
                dt_Temp = Dt_Attendance.DefaultView.ToTable
                dt_Temp.Columns.Remove("chk")
                dt_Temp.Columns.Remove("employee_code")
                dt_Temp.Columns.Remove("card_no")
                dt_Temp.Columns.Remove("emp_name")
                dt_Temp.Columns.Remove("leave_group_id")
                dt_Temp.AcceptChanges()
                Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                    strSQLQuery = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpEmpMonthPunch') drop table tmpEmpMonthPunch;CREATE TABLE [dbo].[tmpEmpMonthPunch]([month_date] [datetime] NULL,[employee_id] [int] NULL,[tot_absent] [decimal](10, 2) NULL," & _
                    "[tot_present] [decimal](10, 2) NULL,[tot_leave] [decimal](10, 2) NULL,[tot_holiday] [decimal](10, 2) NULL,[tot_att_days] [decimal](10, 2) NULL,[tot_weeklyoff] [decimal](10, 2) NULL,[tot_ot] [decimal](10, 2) NULL,[tot_minute] [decimal](10, 2) NULL," & _
                    "[total_od] [decimal](10, 2) NULL,[extra_days] [decimal](10, 2) NULL,[encash_days] [decimal](10, 2) NULL,[calc_mode] [nvarchar](20) NULL ) "

                    objDevice.DeleteBackup(strSQLQuery, strDatabaseType)
                    objDevice.BulkRecordInsert(dt_Temp, "tmpEmpMonthPunch", strDatabaseType)
                End Using
                Using objCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_MONTHLY_ATT_DEL", strDatabaseType, 1)
                    ' The delete procedure receives "S", the period end and 1 in the position
                    ' where Save passes 0, and any table it returns replaces Dt_Attendance before
                    ' the form closes.
                    Dt_Attendance = objCommon.Execute_StoredProcedure("S", dt_Startval, Nothing, 1, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using
                MessageBox.Show("Punch Deleted For Selected Employee...!", "Record Deleted", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Close()
            End If
            btn_Exit.Text = "E&xit"
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
