' Shows one employee's daily attendance rows for a date range in an editable grid, lets the user
' correct shift, in and out times and the day halves, and writes the checked rows back through
' stored procedures. GetPunch loads every row into Dt_EmpPunchAll. Fill_Punch_Grid then copies the
' current punch-type filter into Dt_EmpPunch, rebuilds the grid columns and keeps a snapshot in
' Dt_Temp1, which CellEnter and CellEndEdit read as the values before editing. CellEndEdit
' recalculates totals, late and early minutes, overtime and day status after each edit, and puts
' back the earlier values when a check fails. Save and Delete stage the checked rows in
' tmpEmpManualPunch and then call EMPWISE_ATT_PA_ADD with mode "S" or "D". The blnload flag
' silences grid and checkbox handlers from the constructor until the end of Load.
Imports BCLWorkforce

Public Class frm_EmpAttendance
    ''' <summary>
    ''' Rows currently bound to the grid, after the punch-type filter; its chk column decides which
    ''' rows Save and Delete send.
    ''' </summary>
    Dim Dt_EmpPunch As New DataTable
    ''' <summary>
    ''' Every row returned by EMPWISE_ATT_PA for the employee and date range; the punch-type filter
    ''' always starts from this table.
    ''' </summary>
    Dim Dt_EmpPunchAll As New DataTable
    Private Dt_Device As New DataTable
    ''' <summary>
    ''' Shift master rows; CellEndEdit filters them by id to read shift_status, shift_start and
    ''' shift_end for the row's chosen shift.
    ''' </summary>
    Dim Dt_Shift As New DataTable
    ''' <summary>
    ''' Copy of Dt_EmpPunch taken at each fill, so it keeps the values as loaded; CellEndEdit looks
    ''' it up by date and CellEnter by row position.
    ''' </summary>
    Dim Dt_Temp1 As New DataTable
    Private blnNew As Boolean
    Private blnEdit As Boolean
    Private blnView As Boolean
    ''' <summary>
    ''' True from the constructor until the end of Load. CellEndEdit, CellEnter, the punch-type
    ''' change and chk_All all exit while it is set, so events raised during grid construction are
    ''' ignored.
    ''' </summary>
    Private blnload As Boolean
    Dim intEmployee_id As Integer
    Dim intPunchType As Integer
    Dim intCompany_id As Integer
    Dim strSelectedEmployee As String
    Dim strCallType As String
    Dim strFormType As String
    Dim strcard_No As String
    Private strDatabaseType As String
    ''' <summary>
    ''' Date range passed to both the load and the save/delete stored procedures.
    ''' </summary>
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    ''' <summary>
    ''' Date-time picker used to edit an In or Out cell, captured so its ValueChanged handler can be
    ''' attached.
    ''' </summary>
    Dim DTPBox As DateTimePicker
    ''' <summary>
    ''' Restore points that CellEndEdit writes back when an In or Out edit fails a check.
    ''' DateTimePic_ValueChanged sets them, and so does a shift change back to the loaded shift
    ''' type.
    ''' </summary>
    Dim vLastInDt As Date
    Dim vLastOutDt As Date
    Dim vLastOut_Day As Date
    Dim blnValChange As Boolean
    Dim blnAdd As Boolean
    Dim blnChk As Boolean
    Dim ArrWorkDay As New ArrayList
    Dim Arr As New ArrayList
    Dim ArrDay_Status As New ArrayList
    Dim intRow As Integer
    Dim intCol As Integer
    Dim intIndex As Integer
    Dim df As New MyProgress
    ''' <summary>
    ''' Check box drawn over the header of column 0. TotalCheckBoxes holds the grid row count, which
    ''' is compared with the number of checked rows to decide the header state.
    ''' </summary>
    Private HeaderCheckBox As CheckBox = Nothing
    Private IsHeaderCheckBoxClicked As Boolean = False
    Private TotalCheckBoxes As Integer = 0
    Private TotalCheckedCheckBoxes As Integer = 0

    Dim LastIn_N As Date
    Dim LastOut_N As Date
    ''' <summary>
    ''' Half-day and work status values of the current row as loaded, captured in CellEnter so
    ''' CellEndEdit can refuse or undo changes to them.
    ''' </summary>
    Dim I_Half_Last As Integer
    Dim II_Half_Last As Integer
    Dim work_id_Last As Integer

    ''' <summary>
    ''' Win32 calls used by the header mouse-down handler so that dragging the header panel moves
    ''' the form.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

#Region "Header Check Box"

    ''' <summary>
    ''' Creates a 15x15 check box as a child control of the grid. ResetHeaderCheckBoxLocation
    ''' positions it, and Load attaches its click and key handlers.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        'Add the CheckBox into the DataGridView.
        Me.dgv_Attendance.Controls.Add(HeaderCheckBox)
    End Sub

    ''' <summary>
    ''' Re-syncs the header box when a row check box in column 0 changes. The
    ''' IsHeaderCheckBoxClicked guard skips this while HeaderCheckBoxClick is setting every row, so
    ''' the header is not recounted once per row.
    ''' </summary>
    Private Sub dgvSelectAll_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Attendance.CellValueChanged
        If IsHeaderCheckBoxClicked = False And e.ColumnIndex = 0 Then
            RowCheckBoxClick(CType(dgv_Attendance(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    ''' <summary>
    ''' A check box cell only raises CellValueChanged once its edit is committed. Committing as soon
    ''' as it becomes dirty makes a single click update the header box at once.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_Attendance.CurrentCellDirtyStateChanged
        If TypeOf dgv_Attendance.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_Attendance.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, e As MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    ''' <summary>
    ''' Space toggles a focused check box, so by key-up Checked already holds the new state that
    ''' HeaderCheckBoxClick copies to the rows.
    ''' </summary>
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub

    ''' <summary>
    ''' Row index -1 is the header row. Re-placing the box on each repaint of that cell keeps it
    ''' over the header after scrolling or resizing.
    ''' </summary>
    Private Sub dgvSelectAll_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgv_Attendance.CellPainting
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ColumnIndex As Integer, RowIndex As Integer)
        'Get the column header cell bounds
        Dim oRectangle As Rectangle = Me.dgv_Attendance.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        Dim oPoint As New Point

        ' Centers the box within the header cell, using integer division. For example, a 30x24
        ' cell and a 15x15 box give X = left + 8 and Y = top + 5.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        'Change the location of the CheckBox to make it stay on the header
        HeaderCheckBox.Location = oPoint
    End Sub

    ''' <summary>
    ''' Copies the header state to every row's chk cell. RefreshEdit makes a cell that is being
    ''' edited show the new value. The checked count then becomes either the total or 0.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In dgv_Attendance.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        Me.dgv_Attendance.RefreshEdit()

        TotalCheckedCheckBoxes = CInt(IIf(HCheckBox.Checked, TotalCheckBoxes, 0))
        IsHeaderCheckBoxClicked = False
    End Sub

    ''' <summary>
    ''' Counts the rows of Dt_EmpPunch whose chk is 1, treating DBNull as 0, for as many rows as the
    ''' grid shows. The header box is checked only when every row is checked. For example, 9 checked
    ''' rows out of 10 leave it unchecked.
    ''' </summary>
    Private Sub RowCheckBoxClick(RCheckBox As DataGridViewCheckBoxCell)

        Try
            Me.dgv_Attendance.Refresh()
            Dim strRes As Integer
            Dim strRes1 As Integer = 0
            If RCheckBox IsNot Nothing Then
                For intIndex As Integer = 0 To Me.dgv_Attendance.Rows.Count - 1
                    strRes = Convert.ToInt32(IIf(IsDBNull(Dt_EmpPunch.Rows(intIndex)("chk")), 0, Dt_EmpPunch.Rows(intIndex)("chk")))
                    If strRes = 1 Then
                        strRes1 = strRes1 + 1
                    End If
                Next

                If strRes1 < TotalCheckBoxes Then
                    HeaderCheckBox.Checked = False
                ElseIf strRes1 = TotalCheckBoxes Then
                    HeaderCheckBox.Checked = True
                End If

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' The order of steps matters here. The shift master loads before the punch rows, because
    ''' CellEndEdit needs it. blnload stays true while the combo and grid are filled, and it is
    ''' cleared only before the check-all step.
    ''' </summary>
    Private Sub frm_EmpAttendance_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, gTextColor, gGridRowColor, gGridRowAltColor)
            Me.AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnload = True
            GetShiftAll()
            Dim PunchTypeArr(2) As MTGCComboBoxItem

            PunchTypeArr(0) = New MTGCComboBoxItem("All", "", "", "")
            PunchTypeArr(1) = New MTGCComboBoxItem("Automatic", "", "", "")
            PunchTypeArr(2) = New MTGCComboBoxItem("Manual", "", "", "")

            Me.ddl_PunchType_PA.Items.Clear()
            Me.ddl_PunchType_PA.LoadingType = CustomComboBox.CaricamentoCombo.DropDown
            Me.ddl_PunchType_PA.Items.AddRange(PunchTypeArr)
            ' Setting SelectedIndex raises SelectedIndexChanged, which returns at once because
            ' blnload is still true; GetPunch then loads the unfiltered rows directly.
            Me.ddl_PunchType_PA.SelectedIndex = 0
            Me.lbl_SelectedEmployee.Text = strSelectedEmployee
            GetPunch()

            ' Compared in upper case, so "view" in any casing gives read-only mode; any other call
            ' type leaves the grid editable.
            If strCallType.ToUpper = "VIEW" Then
                blnView = True
                dgv_Attendance.ReadOnly = True
                btn_Save.Enabled = False
                btn_Delete.Enabled = False
                chk_All.Visible = False
                chk_All.Enabled = False
            Else
                blnEdit = True
            End If

            ' Must be cleared before chk_All_CheckedChanged runs, because that handler does
            ' nothing while blnload is true.
            blnload = False
            ' Set from the rows loaded here; Fill_Punch_Grid updates it when the filter changes.
            TotalCheckBoxes = dgv_Attendance.RowCount
            TotalCheckedCheckBoxes = 0
            ' If chk_All was unchecked, setting it raises CheckedChanged. The explicit call that
            ' follows covers the case where it was already checked and no event fires. Either way
            ' every row starts with chk = 1.
            chk_All.Checked = True
            chk_All_CheckedChanged(sender, e)
            ddl_PunchType_PA.DropDownStyle = CustomComboBox.CustomDropDownStyle.IndicoDropDownList

            ' The Paint handler draws the form border, and Resize invalidates the form so the
            ' border is redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Saves only the checked rows. They are copied out, the grid-only columns are dropped, and the
    ''' rows are marked manual with a recomputed day status. They are bulk inserted into an empty
    ''' staging table, and EMPWISE_ATT_PA_ADD in mode "S" then applies them. The form closes after a
    ''' successful save.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            Dim dt_new As New DataTable
            Dim strQry As String
            If dgv_Attendance.RowCount = 0 Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Keeps only rows whose chk is 1. If none are checked, dt_new is empty and an
                ' empty staging table is still created and passed on.
                Dt_EmpPunch.DefaultView.RowFilter = "chk = 1"
                dt_new = Dt_EmpPunch.DefaultView.ToTable()

                ' Removes the columns the grid uses for display and calculation, leaving the
                ' columns that go into the staging table built from finalday_attendance.
                dt_new.Columns.Remove("chk")
                dt_new.Columns.Remove("ot_alwd")
                dt_new.Columns.Remove("shift_minute")
                dt_new.Columns.Remove("shift_status")
                dt_new.Columns.Remove("shift_start")
                dt_new.Columns.Remove("shift_end")
                dt_new.Columns.Remove("leave_group_id")
                dt_new.Columns.Remove("emp_name")
                For intRow = 0 To dt_new.Rows.Count - 1

                    ' Each saved row is tagged "M", the value the Manual filter selects. Day
                    ' status follows the same rule as CellEndEdit: equal first and second halves
                    ' give "Full Day", any difference gives "Half Day".
                    dt_new.Rows(intRow)("calc_mode") = "M"
                    If dt_new.Rows(intRow)("I_Half") = dt_new.Rows(intRow)("II_Half") Then
                        dt_new.Rows(intRow)("day_status") = "Full Day"
                    Else
                        dt_new.Rows(intRow)("day_status") = "Half Day"
                    End If
                Next


                dt_new.AcceptChanges()

                Using objbck As New BCLDevice(G_ConString, 0, strDatabaseType)
                    ' Drops the staging table if it exists, then recreates it with the columns of
                    ' finalday_attendance and no rows, since the condition 1=2 matches nothing.
                    strQry = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpEmpManualPunch') drop table tmpEmpManualPunch; " &
                        "select * into tmpEmpManualPunch from finalday_attendance where 1=2"
                    objbck.DeleteBackup(strQry, strDatabaseType)
                    objbck.BulkRecordInsert(dt_new, "tmpEmpManualPunch", strDatabaseType)
                End Using

                Using objCommon As New BCLCommonMaster(G_ConString, "EMPWISE_ATT_PA_ADD", strDatabaseType, 1)
                    ' Mode "S" applies the staged rows for the form's date range; the form closes
                    ' straight afterwards.
                    Dt_EmpPunch = objCommon.Execute_StoredProcedure("S", dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using
                MessageBox.Show("Punch Updated For Selected Employee...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Close()
            End If
            ' Reached when the user answers No to the confirmation; the caption goes back to Exit.
            btn_Exit.Text = "E&xit"
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same staging path as Save for the checked rows, but without rewriting calc_mode or
    ''' day_status, and the stored procedure runs in mode "D".
    ''' </summary>
    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        Try
            Dim dt_new As New DataTable
            Dim strQry As String
            If dgv_Attendance.RowCount = 0 Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dt_EmpPunch.DefaultView.RowFilter = "chk = 1"
                dt_new = Dt_EmpPunch.DefaultView.ToTable()

                dt_new.Columns.Remove("chk")
                dt_new.Columns.Remove("ot_alwd")
                dt_new.Columns.Remove("shift_minute")
                dt_new.Columns.Remove("shift_status")
                dt_new.Columns.Remove("shift_start")
                dt_new.Columns.Remove("shift_end")
                dt_new.Columns.Remove("leave_group_id")
                dt_new.Columns.Remove("emp_name")

                dt_new.AcceptChanges()

                Using objbck As New BCLDevice(G_ConString, 0, strDatabaseType)
                    strQry = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpEmpManualPunch') drop table tmpEmpManualPunch; " &
                        "select * into tmpEmpManualPunch from finalday_attendance where 1=2"
                    objbck.DeleteBackup(strQry, strDatabaseType)
                    objbck.BulkRecordInsert(dt_new, "tmpEmpManualPunch", strDatabaseType)
                End Using
                Using objCommon As New BCLCommonMaster(G_ConString, "EMPWISE_ATT_PA_ADD", strDatabaseType, 1)
                    Dt_EmpPunch = objCommon.Execute_StoredProcedure("D", dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using
                MessageBox.Show(ResultMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Close()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The employee id goes as a string in the first argument, with the form's start and end dates;
    ''' the full result becomes Dt_EmpPunchAll and is shown unfiltered.
    ''' </summary>
    Private Sub GetPunch()
        Try

            Using objPunch As New BCLCommonMaster(G_ConString, "EMPWISE_ATT_PA", strDatabaseType, 1)
                Dt_EmpPunchAll = objPunch.Execute_StoredProcedure(intEmployee_id.ToString, dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")
            End Using
            Fill_Punch_Grid(Dt_EmpPunchAll)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the shift master into Dt_Shift; if this fails, later shift lookups in CellEndEdit find
    ''' no rows.
    ''' </summary>
    Private Sub GetShiftAll()
        Try

            Using objPunch As New BCLCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)
                Dt_Shift = objPunch.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rebinds the grid to a fresh table made from the source's DefaultView, so any RowFilter set
    ''' on the source applies. It then rebuilds the columns and takes a new Dt_Temp1 snapshot and
    ''' row count.
    ''' </summary>
    Private Sub Fill_Punch_Grid(ByVal Dt_Filter As DataTable)
        Try
            Dt_EmpPunch = New DataTable
            Dt_EmpPunch = Dt_Filter.Clone

            Dt_EmpPunch = Dt_Filter.DefaultView.ToTable
            Dt_EmpPunch.Columns("Dev_Id").DataType = GetType(String)
            ' Clearing DataSource first makes the grid drop its old columns before binding the new
            ' table.
            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_EmpPunch
            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"
            ' Each Create call sets up one column by its data name, with a header caption and a
            ' width. The combo columns take a lookup table, a display column and a value column.
            ' The first letter of strDatabaseType is passed, so it must not be empty.
            dgv_Attendance.CreateCheckBox("chk", "", CShort(30), False, True, False, False)
            dgv_Attendance.CreateDatePicker("Att_month", "Date", CShort(90), True, True, "dd/MM/yyyy")
            dgv_Attendance.CreateCombo("shift_id", "Shift", "shift_master", "disp_name", "id", G_ConString, "", CShort(130), False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateTextBox("Emp_id", "emp_id", CShort(0), False, False)
            dgv_Attendance.CreateTextBox("Card_Number", "card_no", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("ot_alwd", "ot_alwd", CShort(0), True, False)
            dgv_Attendance.CreateDatePicker("In_Time", "IN", CShort(60), False, True, "HH:mm")
            dgv_Attendance.CreateDatePicker("Out_Time", "OUT", CShort(60), False, True, "HH:mm")
            dgv_Attendance.CreateTextBox("shift_minute", "Shift Min.", CShort(75), True, True)
            dgv_Attendance.CreateTextBox("shift_status", "", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("shift_start", "shift_start", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("shift_end", "shift_end", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("Tot_Min", "Tot. Min.", CShort(65), True, True)
            dgv_Attendance.CreateTextBox("Punch_Tag", "Punch_Tag", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("Aprved_Tag", "dev_id", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("Apl_userid", "apl_userid", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("work_status", "work_status", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("continu_work", "work_status", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("shiftgroup_id", "shift_groupid", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("break_minute", "break_minute", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("ot_minute", "OT Min.", CShort(65), True, True)
            dgv_Attendance.CreateTextBox("shift_late_minute", "Late Arr.", CShort(65), True, False)
            dgv_Attendance.CreateTextBox("early_dep_minute", "Early Dep.", CShort(65), True, False)
            dgv_Attendance.CreateTextBox("apply_short_leave", "apply_short_leave", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("remarks", "Remarks", CShort(0), False, False)
            dgv_Attendance.CreateTextBox("day_status", "Day Status", CShort(0), True, False)
            ' The two half-day combos and the work status combo list only emp_common_master rows
            ' tagged DAYSTATUS or LEAVETYPE.
            dgv_Attendance.CreateCombo("I_Half", "I-Half", "emp_common_master", "disp_name", "id", G_ConString, "  where (tag_type='DAYSTATUS' or tag_type='LEAVETYPE')", CShort(70), False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateCombo("II_Half", "II-Half", "emp_common_master", "disp_name", "id", G_ConString, "  where (tag_type='DAYSTATUS' or tag_type='LEAVETYPE')", CShort(70), False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateCombo("work_id", "Work Status", "emp_common_master", "disp_name", "id", G_ConString, "  where (tag_type='DAYSTATUS' or tag_type='LEAVETYPE')", CShort(90), False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateTextBox("Dev_Id", "dev_id", CShort(0), True, False)
            ' For Access, the device name is trimmed inside the display expression; other database
            ' types use Dev_name unchanged.
            If strDatabaseType.ToUpper = "ACCESS" Then
                dgv_Attendance.CreateCombo("Dev_Id", "Device", "device_info", "trim(Dev_name)", "Dev_Code", G_ConString, "", CShort(120), False, True, strDatabaseType.Substring(0, 1))
            Else
                dgv_Attendance.CreateCombo("Dev_Id", "Device", "device_info", "Dev_name", "Dev_Code", G_ConString, "", CShort(120), False, True, strDatabaseType.Substring(0, 1))
            End If
            dgv_Attendance.CreateTextBox("calc_mode", "Cal. Mode", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("leave_group_id", "", CShort(0), True, False)
            dgv_Attendance.CreateTextBox("emp_name", "", CShort(0), True, False)

            Me.dgv_Attendance.MultiSelect = False
            dgv_Attendance.Columns("Dev_Id").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Me.dgv_Attendance.AllowUserToResizeRows = False
            Me.dgv_Attendance.AllowUserToResizeColumns = True
            Dim tmp_dataGridViewColumn As DataGridViewColumn
            ' Sorting is disabled, which keeps grid row positions equal to table row positions.
            ' RowCheckBoxClick and CellEnter depend on that when they index Dt_EmpPunch and
            ' Dt_Temp1 by grid row.
            For Each tmp_dataGridViewColumn In dgv_Attendance.Columns
                tmp_dataGridViewColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' AcceptChanges makes the loaded values the baseline that RejectChanges in the Cancel
            ' path returns to, and Dt_Temp1 keeps a separate copy of them.
            Dt_EmpPunch.AcceptChanges()
            Dt_Temp1 = Dt_EmpPunch.Copy
            TotalCheckBoxes = dgv_Attendance.RowCount
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs after every cell edit. It finds the row's shift type, normalizes night-shift out times
    ''' and applies the rules for the edited column. It then recomputes late, early and total
    ''' minutes and sets the day status. A failed check writes back the earlier value and exits
    ''' before the derived columns are updated.
    ''' </summary>
    Private Sub dgv_Attendance_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEndEdit
        Try
            If blnload Then Exit Sub
            Dim dt_ShiftTypeAll As New DataTable
            btn_Save.Enabled = True
            Dim dt_New As New DataTable
            Dim dtOut As Date
            Dim dtIn As Date
            Dim dt_CurrentDay As Date
            Dim dt_NextDay As Date
            Dim shift_start As Date
            Dim shift_End As Date
            Dim dt_Curr_Shift_Start As Date
            Dim dt_Curr_Shift_End As Date
            Dim att_month As Date
            ' Looks up the row's chosen shift in Dt_Shift. ShiftType is the first letter of its
            ' shift_status in upper case, "D" or "N". If no shift row matches, Rows(0) raises and
            ' the Catch shows the message.
            Dim shiftId As Integer = CInt(Me.dgv_Attendance.Item("shift_id", e.RowIndex).Value)
            Dim intOT, intEarlyDepartMin, intLateArrMin, intTot_Min As Integer
            Dim starttimendendTime As String
            Dim EndtimendstartTime As String

            Dim Work_Id As Integer
            Dim I_Half As Integer
            Dim II_Half As Integer
            Dim intShift_Min As Integer
            att_month = CDate(Me.dgv_Attendance.Item("Att_month", e.RowIndex).Value)
            Dt_Shift.DefaultView.RowFilter = "id=" & shiftId & " "
            dt_ShiftTypeAll = Dt_Shift.DefaultView.ToTable()

            Dim ShiftType As String = dt_ShiftTypeAll.Rows(0)("shift_status").ToString.Substring(0, 1).Trim.ToUpper
            ' Finds the snapshot row for the same date; strShift is the shift status that row had
            ' when it was loaded.
            Dt_Temp1.DefaultView.RowFilter = "Att_month = '" & att_month.Date & "' "
            dt_New = Dt_Temp1.DefaultView.ToTable()
            Dim strShift As String = dt_New.Rows(0)("shift_status").ToString
            dtIn = CDate(Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value)
            dtOut = CDate(Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value)

            ' For a night shift, an out time earlier than the in time on the same date is moved to
            ' the next day. For example, in at 22:00 and out at 06:00 on the 5th makes the out
            ' time 06:00 on the 6th. An out time on another date that is later than the in time is
            ' moved back a day. An out time of exactly 00:00 is left as it is. The HH:mm strings
            ' compare correctly because they are fixed width.
            If ShiftType.ToUpper.Trim = "N" And dtIn.Date = dtOut.Date And dtOut.ToString("HH:mm") < dtIn.ToString("HH:mm") And dtOut.ToString("HH:mm") > "00:00" Then
                Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value = DateAdd(DateInterval.Day, 1, CDate(Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value))
            ElseIf ShiftType.ToUpper.Trim = "N" And dtIn.Date <> dtOut.Date And dtOut.ToString("HH:mm") > dtIn.ToString("HH:mm") And dtOut.ToString("HH:mm") > "00:00" Then
                Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value = DateAdd(DateInterval.Day, -1, CDate(Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value))
            End If

            ' Read again because the adjustment above may have changed the Out cell.
            dtIn = CDate(Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value)
            dtOut = CDate(Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value)
            dt_Curr_Shift_Start = CDate(Me.dgv_Attendance.Item("shift_start", e.RowIndex).Value)
            dt_Curr_Shift_End = CDate(Me.dgv_Attendance.Item("shift_end", e.RowIndex).Value)
            intShift_Min = CInt(Me.dgv_Attendance.Item("shift_minute", e.RowIndex).Value)
            intTot_Min = CInt(DateDiff(DateInterval.Minute, CDate(Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value), CDate(Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value)))
            dt_CurrentDay = dtIn.Date
            dt_NextDay = DateAdd(DateInterval.Day, 1, dt_CurrentDay)
            shift_start = CDate(dt_ShiftTypeAll.Rows(0)("shift_start").ToString)
            shift_End = CDate(dt_ShiftTypeAll.Rows(0)("shift_end").ToString)
            ' Default times for a shift change. For example, a row dated the 5th with a 21:00 to
            ' 05:00 shift gets "05/.. 21:00:00" for the start and "06/.. 05:00:00" for the end, so
            ' a night shift spans into the next day.
            starttimendendTime = dt_CurrentDay.ToString("dd/MM/yyyy") & " " & shift_start.ToString("HH:mm:ss tt")
            EndtimendstartTime = dt_NextDay.ToString("dd/MM/yyyy") & " " & shift_End.ToString("HH:mm:ss tt")
            Dim date_start As New Date(dt_CurrentDay.Year, dt_CurrentDay.Month, dt_CurrentDay.Day, CInt(shift_start.ToString("HH")), CInt(shift_start.ToString("mm")), CInt(shift_start.ToString("ss")))

            ' When the shift column was edited: if the new type equals the loaded type, the
            ' snapshot in and out times are restored. Day to night sets in at shift start on the
            ' current day and out at shift end on the next day. Night to day puts both times on
            ' the current day. The total is then recomputed.
            If Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "shift_id" Then
                If strShift = "D" Then
                    If ShiftType = "D" Then
                        vLastInDt = CDate(dt_New.DefaultView.ToTable.Rows(0)("In_Time").ToString)
                        vLastOutDt = CDate(dt_New.DefaultView.ToTable.Rows(0)("Out_Time").ToString)
                        Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value = vLastInDt
                        Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value = vLastOutDt
                    ElseIf ShiftType = "N" Then
                        Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value = starttimendendTime
                        Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value = EndtimendstartTime
                    End If
                ElseIf strShift = "N" Then
                    If ShiftType = "N" Then
                        vLastInDt = CDate(dt_New.DefaultView.ToTable.Rows(0)("In_Time").ToString)
                        vLastOutDt = CDate(dt_New.DefaultView.ToTable.Rows(0)("Out_Time").ToString)
                        Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value = vLastInDt
                        Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value = vLastOutDt
                    ElseIf ShiftType = "D" Then
                        Dim strOutTime As String = dt_CurrentDay & " " & shift_End.ToString("hh:mm:ss tt")
                        Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value = starttimendendTime
                        Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value = strOutTime
                    End If
                End If

                intTot_Min = CInt(DateDiff(DateInterval.Minute, CDate(Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value), CDate(Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value)))
            End If

            ' In-time edits are refused when the in time is after the out time, unless the out
            ' time is exactly midnight, and when the in date differs from the row's Att_month.
            If Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "In_Time" Then
                If dtOut < dtIn And (dtOut.Hour <> 0 Or dtOut.Minute <> 0) Then
                    MessageBox.Show("In-Time can not be greater than Out-Time", "Invalid In-Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value = vLastInDt
                    dtIn = vLastInDt
                    Exit Sub
                End If
                If dtIn.Date <> att_month.Date Then
                    MessageBox.Show("In date must be equal to selected date", "Invalid In-Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value = vLastInDt
                    dtIn = vLastInDt
                    Exit Sub
                End If
            End If

            ' Out-time rules depend on the shift type. A night shift may not total more than 1440
            ' minutes. For example, in at 21:00 on the 5th and out at 22:00 on the 7th is 2940
            ' minutes and is refused. A day shift must end on the row's date. Both types also
            ' refuse an out time before the in time, unless it is midnight.
            If Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "Out_Time" Then
                If ShiftType.ToUpper.Trim = "N" Then
                    If intTot_Min > 1440 Then
                        MessageBox.Show("Total time must be less than 24 Hrs", "Invalid Out-Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value = vLastOutDt
                        dtOut = vLastOutDt
                        Exit Sub
                    End If
                ElseIf ShiftType.ToUpper.Trim = "D" Then
                    If dtOut.Date <> att_month.Date Then
                        MessageBox.Show("Out date must be equal to selected date", "Invalid Out-Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value = vLastOutDt
                        dtOut = vLastOutDt
                        Exit Sub
                    End If
                End If
                If dtOut < dtIn And (dtOut.Hour <> 0 Or dtOut.Minute <> 0) Then
                    MessageBox.Show("Out-Time can not be Less than In-Time", "Invalid Out-Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value = vLastOutDt
                    dtOut = vLastOutDt
                    Exit Sub
                End If
                ' Overtime is recomputed only on an out-time edit and only when ot_alwd is "YES".
                ' For example, 540 worked minutes against a 480-minute shift gives 60; a negative
                ' result is stored as 0.
                If Me.dgv_Attendance.Item("ot_alwd", e.RowIndex).Value.ToString.ToUpper.Trim = "YES" Then
                    intOT = intTot_Min - intShift_Min
                    Me.dgv_Attendance.Item("ot_minute", e.RowIndex).Value = IIf(intOT < 0, 0, intOT)
                End If
            End If

            ' Late minutes run from the row's shift_start to the in time, and early minutes from
            ' the out time to shift_end. For example, 09:00 to 09:20 gives 20 late. Both keep
            ' negative values, while the total is clamped at 0.
            intLateArrMin = CInt(DateDiff(DateInterval.Minute, dt_Curr_Shift_Start, CDate(Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value)))

            Me.dgv_Attendance.Item("shift_late_minute", e.RowIndex).Value = intLateArrMin
            intEarlyDepartMin = CInt(DateDiff(DateInterval.Minute, CDate(Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value), dt_Curr_Shift_End))
            Me.dgv_Attendance.Item("early_dep_minute", e.RowIndex).Value = intEarlyDepartMin
            intTot_Min = CInt(DateDiff(DateInterval.Minute, CDate(Me.dgv_Attendance.Item("In_Time", e.RowIndex).Value), CDate(Me.dgv_Attendance.Item("Out_Time", e.RowIndex).Value)))
            Me.dgv_Attendance.Item("tot_min", e.RowIndex).Value = IIf(intTot_Min < 0, 0, intTot_Min)


            I_Half = CInt(Me.dgv_Attendance.Item("I_Half", e.RowIndex).Value)
            II_Half = CInt(Me.dgv_Attendance.Item("II_Half", e.RowIndex).Value)
            Work_Id = CInt(Me.dgv_Attendance.Item("work_id", e.RowIndex).Value)
            ' A half or work status code that was below 1000 or equal to 1006 when loaded cannot
            ' be changed here. A change to such a code from another value is also refused. In both
            ' cases the value captured on CellEnter is written back.
            If Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "I_Half" Then
                If I_Half_Last <> I_Half And (I_Half_Last < 1000 Or I_Half_Last = 1006) Then
                    MessageBox.Show("Leave/OD can't be change here..." & Chr(13) & "Please go through their respective menu...", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.dgv_Attendance.Item("I_Half", e.RowIndex).Value = I_Half_Last
                    Exit Sub
                ElseIf I_Half_Last <> I_Half And (I_Half < 1000 Or I_Half = 1006) Then
                    MessageBox.Show("Leave/OD can only be assign through their respective menu...", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.dgv_Attendance.Item("I_Half", e.RowIndex).Value = I_Half_Last
                    Exit Sub
                End If
            End If

            If Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "II_Half" Then
                If II_Half_Last <> II_Half And (II_Half_Last < 1000 Or II_Half_Last = 1006) Then
                    MessageBox.Show("Leave/OD can't be change here..." & Chr(13) & "Please go through their respective menu...", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.dgv_Attendance.Item("II_Half", e.RowIndex).Value = II_Half_Last
                    Exit Sub
                ElseIf II_Half_Last <> II_Half And (II_Half < 1000 Or II_Half = 1006) Then
                    MessageBox.Show("Leave/OD can only be assign through their respective menu...", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.dgv_Attendance.Item("II_Half", e.RowIndex).Value = II_Half_Last
                    Exit Sub
                End If
            End If

            If Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "work_id" Then
                If work_id_Last <> Work_Id And (work_id_Last < 1000 Or work_id_Last = 1006) Then
                    MessageBox.Show("Leave/OD can't be change here..." & Chr(13) & "Please go through their respective menu...", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.dgv_Attendance.Item("work_id", e.RowIndex).Value = work_id_Last
                    Exit Sub
                ElseIf work_id_Last <> Work_Id And (Work_Id < 1000 Or Work_Id = 1006) Then
                    MessageBox.Show("Leave/OD can only be assign through their respective menu...", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.dgv_Attendance.Item("work_id", e.RowIndex).Value = work_id_Last
                    Exit Sub
                End If
            End If

            ' Reached after every edit that passes its checks, so day status always reflects the
            ' current pair of halves.
            If I_Half = II_Half Then
                Me.dgv_Attendance.Item("day_status", e.RowIndex).Value = "Full Day"
            Else
                Me.dgv_Attendance.Item("day_status", e.RowIndex).Value = "Half Day"
            End If

            ' The Cancel caption marks unsaved edits; btn_Exit_Click branches on this exact text.
            btn_Exit.Text = "&Cancel"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Hooks only the In and Out editors, whose editing control is cast to a DateTimePicker.
    ''' Removing the handler before adding it stops a reused editing control from collecting
    ''' duplicate subscriptions.
    ''' </summary>
    Private Sub dgv_Attendance_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Attendance.EditingControlShowing
        Try
            If Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "In_Time" Or Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "Out_Time" Then
                DTPBox = DirectCast(e.Control, DateTimePicker)
                RemoveHandler DTPBox.ValueChanged, AddressOf DateTimePic_ValueChanged
                AddHandler DTPBox.ValueChanged, AddressOf DateTimePic_ValueChanged
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A right-click selects the row and makes the clicked cell current, because the menu handlers
    ''' read CurrentRow, then opens the leave menu at the cursor. A right-click on a header has
    ''' index -1 and ends in the Catch.
    ''' </summary>
    Private Sub dgv_Attendance_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_Attendance.CellMouseUp
        Try
            If e.Button = MouseButtons.Right Then
                dgv_Attendance.Rows(e.RowIndex).Selected = True
                intIndex = e.RowIndex
                dgv_Attendance.CurrentCell = dgv_Attendance.Rows(e.RowIndex).Cells(e.ColumnIndex)
                ContextMenuStripLeave.Show(dgv_Attendance, e.Location)
                ContextMenuStripLeave.Show(Cursor.Position)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' On entering a half-day or work status cell, captures that row's loaded values from Dt_Temp1
    ''' by position. CellEndEdit uses them to refuse or undo changes.
    ''' </summary>
    Private Sub dgv_Attendance_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Attendance.CellEnter
        Try
            If blnload Then Exit Sub

            If Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "I_Half" Or Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "II_Half" Or Me.dgv_Attendance.Columns(Me.dgv_Attendance.CurrentCell().ColumnIndex).Name = "work_id" Then
                If Dt_Temp1.Rows.Count <> 0 Then
                    I_Half_Last = CInt(Dt_Temp1.Rows(e.RowIndex).Item("I_Half"))
                    II_Half_Last = CInt(Dt_Temp1.Rows(e.RowIndex).Item("II_Half"))
                    work_id_Last = CInt(Dt_Temp1.Rows(e.RowIndex).Item("work_id"))
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the leave entry form as a modal dialog in NEW mode for the current row's date, passed
    ''' as both from and to date, with the row's leave_group_id and employee name. Any failure is
    ''' reported as an invalid date.
    ''' </summary>
    Private Sub AssignLeaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignLeaveToolStripMenuItem.Click
        Try


            Dim logdate As New Date
            Dim objLeave As frmLevEntry
            Dim Idx As Integer
            Dim empnm As String = ""
            Idx = CInt(Me.dgv_Attendance.Item("leave_group_id", Me.dgv_Attendance.CurrentRow.Index).Value)
            empnm = Me.dgv_Attendance.Item("emp_name", Me.dgv_Attendance.CurrentRow.Index).Value.ToString

            logdate = CDate(Me.dgv_Attendance.Item("Att_month", Me.dgv_Attendance.CurrentRow.Index).Value.ToString)
            objLeave = New frmLevEntry("NEW", "Employee Leave Entry", CInt(intEmployee_id.ToString), Nothing, "LEAVEFROM_EMP", logdate, logdate, empnm, Idx, strDatabaseType)
            objLeave.ShowInTaskbar = False
            objLeave.ShowDialog()
            objLeave.Dispose()
        Catch ex As Exception
            MsgBox("Invalid Date Selection", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Same as leave assignment, but opens the form with the ONDUTYFROM_EMP type and an on-duty
    ''' caption.
    ''' </summary>
    Private Sub AssignOnDutyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignOnDutyToolStripMenuItem.Click
        Try
            Dim logdate As New Date
            Dim objLeave As frmLevEntry
            Dim Idx As Integer
            Dim empnm As String = ""

            Idx = CInt(Me.dgv_Attendance.Item("leave_group_id", Me.dgv_Attendance.CurrentRow.Index).Value)
            empnm = Me.dgv_Attendance.Item("emp_name", Me.dgv_Attendance.CurrentRow.Index).Value.ToString
            logdate = CDate(Me.dgv_Attendance.Item("Att_month", Me.dgv_Attendance.CurrentRow.Index).Value.ToString)
            objLeave = New frmLevEntry("NEW", "Employee On Duty Entry", CInt(intEmployee_id.ToString), Nothing, "ONDUTYFROM_EMP", logdate, logdate, empnm, Idx, strDatabaseType)

            objLeave.ShowInTaskbar = False
            objLeave.ShowDialog()
            objLeave.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the entry form in MODIFY mode with the LEAVE_DELETE type for the row's leave_group_id;
    ''' no dates are passed.
    ''' </summary>
    Private Sub DeleteLeaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteLeaveToolStripMenuItem.Click
        Try
            Dim logdate As New Date
            Dim objLeave As frmLevEntry
            Dim Idx As Integer
            Dim empnm As String = ""

            Idx = CInt(Me.dgv_Attendance.Item("leave_group_id", Me.dgv_Attendance.CurrentRow.Index).Value)
            empnm = Me.dgv_Attendance.Item("emp_name", Me.dgv_Attendance.CurrentRow.Index).Value.ToString
            logdate = CDate(Me.dgv_Attendance.Item("Att_month", Me.dgv_Attendance.CurrentRow.Index).Value.ToString)
            objLeave = New frmLevEntry("MODIFY", "Employee On Duty Entry", CInt(intEmployee_id.ToString), Nothing, "LEAVE_DELETE", Nothing, Nothing, empnm, Idx, strDatabaseType)

            objLeave.ShowInTaskbar = False
            objLeave.ShowDialog()
            objLeave.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same as leave deletion but with the OD_DELETE type.
    ''' </summary>
    Private Sub DeleteODToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteODToolStripMenuItem.Click
        Try
            Dim logdate As New Date
            Dim objLeave As frmLevEntry
            Dim Idx As Integer
            Dim empnm As String = ""

            Idx = CInt(Me.dgv_Attendance.Item("leave_group_id", Me.dgv_Attendance.CurrentRow.Index).Value)
            empnm = Me.dgv_Attendance.Item("emp_name", Me.dgv_Attendance.CurrentRow.Index).Value.ToString
            logdate = CDate(Me.dgv_Attendance.Item("Att_month", Me.dgv_Attendance.CurrentRow.Index).Value.ToString)
            objLeave = New frmLevEntry("MODIFY", "Employee On Duty Entry", CInt(intEmployee_id.ToString), Nothing, "OD_DELETE", Nothing, Nothing, empnm, Idx, strDatabaseType)

            objLeave.ShowInTaskbar = False
            objLeave.ShowDialog()
            objLeave.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Captures the In and Out cell values as the restore points for CellEndEdit. A DBNull cell
    ''' gives Nothing, which becomes the default Date.
    ''' </summary>
    Private Sub DateTimePic_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            vLastInDt = IIf(IsDBNull(Me.dgv_Attendance.Item("In_Time", Me.dgv_Attendance.CurrentRow.Index).Value) = True, Nothing, Me.dgv_Attendance.Item("In_Time", Me.dgv_Attendance.CurrentRow.Index).Value.ToString)
            vLastOutDt = IIf(IsDBNull(Me.dgv_Attendance.Item("Out_Time", Me.dgv_Attendance.CurrentRow.Index).Value) = True, Nothing, Me.dgv_Attendance.Item("Out_Time", Me.dgv_Attendance.CurrentRow.Index).Value.ToString)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' "All" clears the view filter and passes Dt_EmpPunchAll itself. Automatic and Manual filter
    ''' on calc_mode "A" or "M". Each choice rebuilds the grid, so unsaved edits and the snapshot
    ''' are replaced.
    ''' </summary>
    Private Sub ddl_PunchType_PA_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddl_PunchType_PA.SelectedIndexChanged
        Try
            If blnload Then Exit Sub
            Dim Dt_Filter As New DataTable
            If Me.ddl_PunchType_PA.Text.Trim = "All" Then
                Dt_EmpPunchAll.DefaultView.RowFilter = Nothing
                Dt_Filter = Dt_EmpPunchAll
                Fill_Punch_Grid(Dt_Filter)
            ElseIf Me.ddl_PunchType_PA.Text.Trim = "Automatic" Then
                Dt_EmpPunchAll.DefaultView.RowFilter = "calc_mode='A'"
                Dt_Filter = Dt_EmpPunchAll.DefaultView.ToTable
                Fill_Punch_Grid(Dt_Filter)
            ElseIf Me.ddl_PunchType_PA.Text.Trim = "Manual" Then
                Dt_EmpPunchAll.DefaultView.RowFilter = "calc_mode='M'"
                Dt_Filter = Dt_EmpPunchAll.DefaultView.ToTable
                Fill_Punch_Grid(Dt_Filter)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With the Cancel caption, a confirmed cancel rolls Dt_EmpPunch back to the baseline accepted
    ''' in Fill_Punch_Grid and keeps the form open. With the Exit caption the form closes.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            If btn_Exit.Text = "&Cancel" Then
                If MessageBox.Show("Are you sure to Cancel ?", "Please Confirm to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    btn_Exit.Text = "E&xit"
                    Dt_EmpPunch.RejectChanges()
                    Exit Sub
                End If
            ElseIf btn_Exit.Text = "E&xit" Then
                Me.Close()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores every argument before InitializeComponent, with blnload already set, so that handlers
    ''' fired while the controls are built are ignored. Without arguments, punch status is 0, form
    ''' type is PUNCH_CORRECTION and database type is SQL.
    ''' </summary>
    Public Sub New(ByVal intEmp_Id As Integer, ByVal strSelecteEmp As String, ByVal strCallMode As String, ByVal dt_start As Date, ByVal dt_end As Date, ByVal strCard As String, ByVal intcompId As Integer, Optional ByVal intPunch_Status As Integer = 0, Optional ByVal StrFrmType As String = "PUNCH_CORRECTION", Optional ByVal strDbType As String = "SQL")
        blnload = True
        intEmployee_id = intEmp_Id
        intCompany_id = intcompId
        strcard_No = strCard
        strSelectedEmployee = strSelecteEmp
        strCallType = strCallMode
        dt_Startval = dt_start
        dt_Endval = dt_end
        intPunchType = intPunch_Status
        strFormType = StrFrmType
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue rectangle along the inside edge of the form, only when the sender is
    ''' the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim ctrl As Control = CType(sender, Control)
            If ctrl.Name = Me.Name Then
                e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End If
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Overload used as the Resize handler; it repaints the whole form so BorderPaint redraws the
    ''' border at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releases the mouse capture and sends a caption-area button press, so Windows treats dragging
    ''' the header panel or label as moving the window.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Sets every row's chk to 1 or 0 from the box; it does nothing while the form is loading.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Try

            Dim i As Integer

            If blnload Then Exit Sub
            If chk_All.Checked Then
                For i = 0 To dgv_Attendance.Rows.Count - 1
                    dgv_Attendance.Item("chk", i).Value = 1
                Next i

            Else
                For i = 0 To dgv_Attendance.Rows.Count - 1
                    dgv_Attendance.Item("chk", i).Value = 0
                Next i

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Handling this event keeps the grid from showing its own data-error dialog; the error itself
    ''' is not acted on.
    ''' </summary>
    Private Sub dgv_Attendance_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgv_Attendance.DataError
        Try

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
