' Shows one day's attendance punches for a set of employees in an editable grid. The user can
' correct the shift, In/Out times and half-day codes on each row, then save or delete the ticked
' rows. Load fetches the shift master and the day's attendance through BCLCommonMaster, binds the
' attendance to dgv_Attendance and takes a snapshot in Dt_Temp1; the edit handlers check against
' that snapshot and against the last picker values so they can revert bad input. Save and Delete
' both rebuild a tmpEmpManualPunch table, stage the ticked rows in it, then call
' DATEWISE_ATT_PA_ADD with "S" or "D" before closing. A header checkbox and chk_All drive the
' "chk" column, and blnLoad keeps the grid and checkbox handlers quiet while the grid is being
' built.
Imports System.Drawing.Drawing2D
Imports System.Data
Imports System.ComponentModel
Imports CustomGridView.CustomGridView
Imports System.Data.OleDb
Public Class frm_EmpAttendanceDaily

    ''' <summary>
    ''' Rows bound to dgv_Attendance. Save and Delete filter it on chk = 1, and the Cancel path of
    ''' the Exit button rolls it back with RejectChanges to the state accepted at the end of
    ''' Fill_Punch_Grid.
    ''' </summary>
    Dim Dt_Attendance As New DataTable
    Dim Dt_Device As New DataTable
    Dim Dt_DayStatus As New DataTable
    Dim DT_LEAVE_OD As New DataTable
    ''' <summary>
    ''' Shift master rows, loaded once by GetShiftAll. CellEndEdit filters them by the row's
    ''' shift_id to read the new shift's status and its start and end times.
    ''' </summary>
    Dim Dt_Shift As New DataTable
    ''' <summary>
    ''' Copy of the attendance as loaded. CellEnter reads the original codes from it by grid row
    ''' index, and CellEndEdit reads the original shift status and punches from it by Emp_id, so its
    ''' rows must stay in the grid's row order.
    ''' </summary>
    Dim Dt_Temp1 As New DataTable
    Private strSql As String
    Private strCallType As String
    Private strFormType As String
    ''' <summary>
    ''' True while Load builds the grid, so that CellEnter, CellEndEdit and chk_All_CheckedChanged
    ''' return at once instead of reacting to setup changes.
    ''' </summary>
    Private blnLoad As Boolean
    Private blnNew As Boolean
    Private blnEdit As Boolean
    Private blnView As Boolean
    ''' <summary>
    ''' Load sets dt_Startval equal to dt_Endval, so every procedure call receives a one-day range
    ''' ending on the selected date.
    ''' </summary>
    Private dt_Startval As Date
    Private dt_Endval As Date
    Private strEmployee_Id As String
    Private intDev_id As Integer
    Private intReportType As Integer
    Private strEmp_Id As String
    ''' <summary>
    ''' Punch values captured by DateTimePic_ValueChanged or by a shift change. CellEndEdit writes
    ''' them back when an In or Out edit fails validation.
    ''' </summary>
    Private vLastInDt As DateTime
    Private vLastOutDt As DateTime
    Private DTPBox As DateTimePicker
    Private Arr_DayStatus As New ArrayList
    Private ArrWorkDay As New ArrayList
    Private intRow, intColumn, intIndex As Integer
    Private strDev_Code As String
    Private strDatabaseType As String
    Dim df As New MyProgress
    Private strTableName As String
    Private strSqlCreate As String
    ''' <summary>
    ''' TotalCheckBoxes is the row count taken at load, and TotalCheckedCheckBoxes tracks how many
    ''' rows are ticked so RowCheckBoxClick can set the header box. IsHeaderCheckBoxClicked stops
    ''' the per-row counting while the header box sets every row.
    ''' </summary>
    Private HeaderCheckBox As CheckBox = Nothing
    Private IsHeaderCheckBoxClicked As Boolean = False
    Private TotalCheckBoxes As Integer = 0
    Private TotalCheckedCheckBoxes As Integer = 0
    ''' <summary>
    ''' Half-day and work codes of the row as loaded. CellEnter stores them and CellEndEdit uses
    ''' them to revert a refused change.
    ''' </summary>
    Private I_Half_Last, II_Half_Last, work_id_Last As Integer
    Dim Dt_Tenp As New DataTable

    'For Draging of the Form without border

    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' ReleaseCapture followed by SendMessage with WM_NCLBUTTONDOWN and HT_CAPTION makes Windows
    ''' treat a press on pnl_Header as a press on a title bar, so the borderless form can be
    ''' dragged.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Creates a 15x15 checkbox as a child control of the grid. Its position is set later by
    ''' ResetHeaderCheckBoxLocation, and Load attaches its key and mouse handlers.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        'Add the CheckBox into the DataGridView.            
        Me.dgv_Attendance.Controls.Add(HeaderCheckBox)
    End Sub

    'This method handles CellValueChanged event.
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellValueChanged

        ' A row tick is counted only for column 0, and only when the change did not come from
        ' HeaderCheckBoxClick; otherwise every row set by the header box would be counted a second
        ' time.
        If Not IsHeaderCheckBoxClicked And e.ColumnIndex = 0 Then
            RowCheckBoxClick(CType(dgv_Attendance(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    'This method handles CurrentCellDirtyStateChanged event.
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Attendance.CurrentCellDirtyStateChanged
        ' Committing at once makes a checkbox tick raise CellValueChanged immediately, rather than
        ' only when the cell loses focus.
        If TypeOf dgv_Attendance.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_Attendance.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

    'This method handles MouseClick event of the HeaderCheckBox.
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    'This method handles KeyUp event of the HeaderCheckBox.
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Space toggles a focused CheckBox, so this key path mirrors a mouse click.
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub

    'This method handles CellPainting events.
    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_Attendance.CellPainting
        ' Row -1 is the header row. Repositioning on every paint of the first column's header
        ' keeps the box in place after scrolling or resizing.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    'This methods locate the position of the HeaderCheckBox.
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        'Get the column header cell bounds.            
        Dim oRectangle As System.Drawing.Rectangle = dgv_Attendance.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()

        ' Centres the box in the header cell and nudges it by one pixel. A cell at X=0 and 30 wide
        ' with a box 15 wide gives X = 0 + 15\2 + 1 = 8.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        'Change the location of the CheckBox to make it stay on the header.
        HeaderCheckBox.Location = oPoint
    End Sub

    'This method will check / uncheck every RowCheckBox based on the HeaderCheckBox value.
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        ' The flag silences dgvSelectAll_CellValueChanged while every row is set. The count is
        ' then set directly: all rows when the header box is checked, zero when it is not.
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_Attendance.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        ' RefreshEdit pushes the new value into any cell being edited, so the display matches the
        ' data.
        dgv_Attendance.RefreshEdit()
        TotalCheckedCheckBoxes = CInt(IIf((HCheckBox.Checked), TotalCheckBoxes, 0))
        IsHeaderCheckBoxClicked = False
    End Sub

    'This method checks the value of the HeaderCheckBox based on RowCheckBox values.
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        Try
            If RCheckBox IsNot Nothing Then

                'Modify total checked checkBoxes based on the checkbox value that is changed.
                Dim bChecked As Integer = CInt(IIf((IsDBNull(RCheckBox.Value)), 0, RCheckBox.Value))
                ' The guards keep the count within 0..TotalCheckBoxes. With 5 rows and 4 ticked,
                ' ticking the fifth gives 5, which equals the total, so the header box becomes
                ' checked. Unticking one then gives 4 and clears the header box.
                If bChecked <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                    TotalCheckedCheckBoxes += 1
                ElseIf bChecked = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                    TotalCheckedCheckBoxes -= 1
                End If

                'Change state of the header CheckBox.
                If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                    HeaderCheckBox.Checked = False
                ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                    HeaderCheckBox.Checked = True
                End If
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The order of steps matters. The theme and header checkbox come first, and shifts are loaded
    ''' before the grid so CellEndEdit can look them up. blnLoad stays True until the grid and its
    ''' read-only state are set.
    ''' </summary>
    Private Sub frm_EmpAttendanceDaily_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Color.Empty, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnLoad = True
            dt_Startval = dt_Endval

            Call GetShiftAll()
            Me.lbl_SelectedDate.Text = "Selected Date : " & dt_Endval.ToString("dd/MM/yyyy")
            Call Fill_Punch_Grid()

            ' "VIEW" mode makes the grid read-only and disables the context menu, Save, Delete and
            ' chk_All. Any other mode enables Save and sets blnEdit.
            If strCallType.ToUpper = "VIEW" Then
                blnView = True
                dgv_Attendance.ReadOnly = True
                ContextMenuStripLeave.Enabled = False
                btn_Save.Enabled = False
                chk_All.Enabled = False
                btn_Delete.Enabled = False
            Else
                btn_Save.Enabled = True
                blnEdit = True
            End If
            blnLoad = False
            ' The row count is taken only after Fill_Punch_Grid, so it reflects the rows bound
            ' now; it is not updated later.
            TotalCheckBoxes = dgv_Attendance.RowCount
            TotalCheckedCheckBoxes = 0
            ' Setting Checked fires the handler only if the value actually changes. The explicit
            ' call ticks every row even when chk_All was already checked.
            chk_All.Checked = True
            Me.chk_All_CheckedChanged(sender, e)

            ' BorderPaint draws the frame, and invalidating on Resize makes the frame redraw at
            ' the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GetShiftAll()
        Try
            ' Loads every shift master row into Dt_Shift from the "Master_info" table of the
            ' returned set. On failure the error is shown and Dt_Shift keeps whatever it held
            ' before.
            Using objShift As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)
                Dt_Shift = objShift.GetMaster(0, (strDatabaseType)).Tables("Master_info")
            End Using
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    '==================Attendance Punch=============

    Private Sub Fill_Punch_Grid()
        Dim Dt_tempGrd As New DataTable
        Try
            ' Fetches attendance for strEmp_Id over dt_Startval..dt_Endval with the report type,
            ' through DATE_WISE_PA. The rows come back in the "Attendance_info" table.
            Using objPunch As New BCLWorkforce.BCLCommonMaster(G_ConString, "DATE_WISE_PA", strDatabaseType, 1)
                Dt_tempGrd = objPunch.Execute_StoredProcedure(strEmp_Id, dt_Startval, dt_Endval, intReportType, strDatabaseType, 0, "").Tables("Attendance_info")
            End Using
            ' The total_minute=0 filter applies only if blnNew or blnEdit is already True when
            ' this runs. Load sets blnEdit after it calls this method.
            If blnNew = True Or blnEdit = True Then
                Dt_tempGrd.DefaultView.RowFilter = "total_minute=0"
            End If
            Dt_Attendance = Dt_tempGrd.DefaultView.ToTable
            Dt_Attendance.Columns("Dev_Id").DataType = GetType(System.String)
            ' Clearing the data source first forces the grid to rebind to the new table.
            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_Attendance
            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"
            ' Each Create* call sets up a grid column by the bound field's name, header text and
            ' width. Zero-width columns such as shift_start, shift_end, ot_alwd and leave_group_id
            ' still carry values that the edit and menu handlers read.
            dgv_Attendance.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Attendance.CreateTextBox("Att_month", "Date", 0, True, False)
            dgv_Attendance.CreateTextBox("Emp_id", "", 0, True, False)
            dgv_Attendance.CreateTextBox("Employee Code", "Emp Code", 90, True, True)
            dgv_Attendance.CreateTextBox("Card_Number", "Card No", 75, True, True)
            dgv_Attendance.CreateTextBox("emp_name", "Emp Name", 130, True, True)
            dgv_Attendance.CreateTextBox("ot_alwd", "ot_alwd", 0, True, False)
            ' Combo columns pull their lists from master tables through G_ConString. The last
            ' argument is the first letter of strDatabaseType, for example "S" for "SQL".
            dgv_Attendance.CreateCombo("shift_id", "Shift", "shift_master", "disp_name", "id", G_ConString, "", 80, False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateDatePicker("In_Time", "IN", 60, False, True, "HH:mm")
            dgv_Attendance.CreateDatePicker("Out_Time", "OUT", 60, False, True, "HH:mm")
            dgv_Attendance.CreateTextBox("shift_minute", "Shift Min", 80, True, True)
            dgv_Attendance.CreateTextBox("shift_status", "", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_start", "shift_start", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_end", "shift_end", 0, True, False)
            dgv_Attendance.CreateTextBox("Tot_Min", "Tot Min", 75, True, True)
            dgv_Attendance.CreateTextBox("Punch_Tag", "Punch_Tag", 0, True, False)
            dgv_Attendance.CreateTextBox("Aprved_Tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("Apl_userid", "apl_userid", 0, True, False)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_Attendance.CreateTextBox("work_status", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("continu_work", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("shiftgroup_id", "shift_groupid", 0, True, False)
            dgv_Attendance.CreateTextBox("break_minute", "break_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("ot_minute", "OT Min", 75, True, True)
            dgv_Attendance.CreateTextBox("shift_late_minute", "Late Arr.", 65, True, False)
            dgv_Attendance.CreateTextBox("early_dep_minute", "Early Dep.", 65, True, False)
            dgv_Attendance.CreateTextBox("apply_short_leave", "apply_short_leave", 0, True, False)
            dgv_Attendance.CreateTextBox("remarks", "Remarks", 0, False, False)
            dgv_Attendance.CreateTextBox("day_status", "Day Status", 0, True, False)
            dgv_Attendance.CreateCombo("I_Half", "I-Half", "emp_common_master", "disp_name", "id", G_ConString, "  where (tag_type='DAYSTATUS' or tag_type='LEAVETYPE') ", 65, False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateCombo("II_Half", "II-Half", "emp_common_master", "disp_name", "id", G_ConString, " where (tag_type='DAYSTATUS' or tag_type='LEAVETYPE') ", 65, False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateCombo("work_id", "Work Status", "emp_common_master", "disp_name", "id", G_ConString, "  where (tag_type='DAYSTATUS' or tag_type='LEAVETYPE') ", 90, False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateTextBox("Dev_Id", "dev_id", 0, True, False)
            ' For Access the device list shows trim(Dev_name); other databases show Dev_name as
            ' stored.
            If strDatabaseType.ToUpper = "ACCESS" Then
                dgv_Attendance.CreateCombo("Dev_Id", "Device", "device_info", "trim(Dev_name)", "Dev_Code", G_ConString, "", 120, False, True, strDatabaseType.Substring(0, 1))
            Else
                dgv_Attendance.CreateCombo("Dev_Id", "Device", "device_info", "Dev_name", "Dev_Code", G_ConString, "", 120, False, True, strDatabaseType.Substring(0, 1))
            End If
            dgv_Attendance.CreateTextBox("calc_mode", "Cal. Mode", 0, True, False)
            dgv_Attendance.CreateTextBox("leave_group_id", "", 0, True, False)
            dgv_Attendance.CreateTextBox("row_num", "row_num", 0, True, False)

            dgv_Attendance.MultiSelect = False
            dgv_Attendance.AllowUserToResizeRows = False
            dgv_Attendance.AllowUserToResizeColumns = True
            ' Freezes the first ten columns so they stay in view when the grid is scrolled to the
            ' right.
            For i As Integer = 0 To 9
                dgv_Attendance.Columns(i).Frozen = True
            Next
            ' Accepting here makes the loaded values the baseline for RejectChanges. The copy
            ' taken right after is the snapshot that CellEnter and CellEndEdit compare against.
            Dt_Attendance.AcceptChanges()
            Dt_Temp1 = Dt_Attendance.Copy
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves only the ticked rows. It asks for confirmation, copies the rows, strips the columns
    ''' that are not written and marks each row as manual. It then stages the rows in
    ''' tmpEmpManualPunch and runs DATEWISE_ATT_PA_ADD with "S" before closing the form.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim Dt_Select As New DataTable
        Try
            If dgv_Attendance.RowCount = 0 Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' chk holds 1 when ticked, as chk_All writes 1 or 0, so this filter keeps only
                ' ticked rows. The filter stays on Dt_Attendance afterwards.
                Dt_Attendance.DefaultView.RowFilter = "chk = 1"

                Dt_Select = Dt_Attendance.DefaultView.ToTable

                ' These display and lookup columns are removed so that only the remaining columns
                ' go to the bulk insert.
                Dt_Select.Columns.Remove("chk")
                Dt_Select.Columns.Remove("Employee Code")
                Dt_Select.Columns.Remove("emp_name")
                Dt_Select.Columns.Remove("ot_alwd")
                Dt_Select.Columns.Remove("shift_minute")
                Dt_Select.Columns.Remove("shift_status")
                Dt_Select.Columns.Remove("shift_start")
                Dt_Select.Columns.Remove("shift_end")
                Dt_Select.Columns.Remove("leave_group_id")
                Dt_Select.Columns.Remove("row_num")

                For intRow = 0 To Dt_Select.Rows.Count - 1
                    ' Every saved row gets calc_mode "M". day_status becomes "Full Day" when both
                    ' halves hold the same code and "Half Day" otherwise, so codes 7 and 7 give
                    ' Full Day while 7 and 9 give Half Day.
                    Dt_Select.Rows(intRow)("calc_mode") = "M"
                    If Dt_Select.Rows(intRow)("I_Half") = Dt_Select.Rows(intRow)("II_Half") Then
                        Dt_Select.Rows(intRow)("day_status") = "Full Day"
                    Else
                        Dt_Select.Rows(intRow)("day_status") = "Half Day"
                    End If
                Next
                Dt_Select.AcceptChanges()

                Using ObjBase As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                    ' The script drops any earlier tmpEmpManualPunch and recreates it empty with
                    ' the columns of finalday_attendance, because SELECT INTO with the
                    ' always-false 1=2 copies the structure but no rows. The script goes to
                    ' DeleteBackup and the rows go to BulkRecordInsert, both before the procedure
                    ' call.
                    Dim sqlImportTable As String = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpEmpManualPunch') drop table tmpEmpManualPunch; select * into tmpEmpManualPunch from finalday_attendance where 1=2"
                    ObjBase.DeleteBackup(sqlImportTable, strDatabaseType)
                    ObjBase.BulkRecordInsert(Dt_Select, "tmpEmpManualPunch", strDatabaseType)
                End Using

                Using objPunch As New BCLWorkforce.BCLCommonMaster(G_ConString, "DATEWISE_ATT_PA_ADD", strDatabaseType, 1)
                    ' The procedure is given only the "S" mode letter and the date range, so the
                    ' rows it acts on must already be in tmpEmpManualPunch.
                    Dt_Attendance = objPunch.Execute_StoredProcedure("S", dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using

                MessageBox.Show("Punch Updated For Selected Employee...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
            ' Resets the Exit button so that a later click closes the form instead of offering
            ' Cancel.
            Me.btn_Exit.Text = "E&xit"
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Sub RemoveDatatableColumns(ByVal strColName As String, ByVal DataTableNm As DataTable)
        Try
            Dim DtTemp As New DataTable
            DtTemp = DataTableNm
            DtTemp.Columns.Remove(strColName)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Deletes attendance for the ticked rows. Only their Emp_id and Att_month are staged, in a
    ''' freshly created two-column tmpEmpManualPunch. DATEWISE_ATT_PA_ADD then runs with "D" over
    ''' the same one-day range, and the form closes.
    ''' </summary>
    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        Try

            If dgv_Attendance.RowCount = 0 Then Exit Sub
            Dt_Tenp = New DataTable
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dt_Attendance.DefaultView.RowFilter = "chk = 1"
                ' ToTable(False, ...) keeps duplicate rows and only the two key columns, in the
                ' order the temp table declares them.
                Dt_Tenp = Dt_Attendance.DefaultView.ToTable(False, "Emp_id", "Att_month")
                Dt_Tenp.AcceptChanges()

                ' These local constants hide the form fields of the same names within this block.
                Const strTableName As String = "tmpEmpManualPunch"
                ' Drops any existing tmpEmpManualPunch and creates it with Emp_id as int and
                ' Att_month as datetime, both NOT NULL.
                Const strSqlCreate As String = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = '" & strTableName & "') drop table " & strTableName & ";" & "CREATE TABLE [dbo].[" & strTableName & "](" & "[Emp_id] [int] NOT NULL," & "[Att_month] [datetime] NOT NULL)"

                Using ObjBase As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                    Dim sqlImportTable As String = strSqlCreate
                    ObjBase.DeleteBackup(sqlImportTable, strDatabaseType)
                    ObjBase.BulkRecordInsert(Dt_Tenp, strTableName, strDatabaseType)
                End Using

                Using objPunch As New BCLWorkforce.BCLCommonMaster(G_ConString, "DATEWISE_ATT_PA_ADD", strDatabaseType, 1)
                    Dt_Attendance = objPunch.Execute_StoredProcedure("D", dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using
                MessageBox.Show(ResultMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.OK, MessageBoxIcon.Information)

                Me.Close()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing during load. When the user enters an I_Half, II_Half or work_id cell, the row's
    ''' three original codes are read from Dt_Temp1 at the same row index and kept for the revert
    ''' checks in CellEndEdit.
    ''' </summary>
    Private Sub dgv_Attendance_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEnter
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "I_Half" Or dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "II_Half" Or dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "work_id" Then
                If Dt_Temp1.Rows.Count <> 0 Then
                    I_Half_Last = Dt_Temp1.Rows(e.RowIndex)("I_Half")
                    II_Half_Last = Dt_Temp1.Rows(e.RowIndex)("II_Half")
                    work_id_Last = Dt_Temp1.Rows(e.RowIndex)("work_id")
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Main edit handler for the edited row. It adjusts night-shift out dates, applies shift
    ''' changes and validates the edited In or Out time. It then recomputes overtime, late, early
    ''' and total minutes, guards the half-day codes and sets day_status, and finally switches Exit
    ''' to Cancel.
    ''' </summary>
    Private Sub dgv_Attendance_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEndEdit

        Try
            If blnLoad = True Then
                Exit Sub
            End If
            Dim dt_shift_change As New DataTable
            btn_Save.Enabled = True
            Dim Dt_Temp_New As New DataTable
            Dim t_MM1, t_PP1, t_RR1, Shift_Id, intEmp_Id As Integer
            Dim dt_In1, dt_out1, shiftstart_date, shiftend_date, Dt_shift_st, Dt_shift_sta, Dt_shift_time, late_night, pre_night As DateTime
            Dim intI_half, intII_half, intwork_id As Integer
            ' The new shift is looked up in Dt_Shift by id. If no shift matches, Rows(0) throws
            ' and the catch shows the message.
            Shift_Id = dgv_Attendance("shift_id", e.RowIndex).Value
            intEmp_Id = dgv_Attendance.Item("Emp_id", e.RowIndex).Value
            Dt_Shift.DefaultView.RowFilter = "id=" & Shift_Id & " "
            dt_shift_change = Dt_Shift.DefaultView.ToTable
            Dim shift_status_new As String
            Dim shift_status, Dt_shift_start, Dt_shift_end As String

            ' Only the first character of the new shift's status is kept, trimmed and upper-cased,
            ' so the comparisons below see a single upper-case letter.
            shift_status_new = dt_shift_change.Rows(0)("shift_status").ToString.Substring(0, 1).Trim.ToUpper

            ' The original row for this employee comes from the Dt_Temp1 snapshot filtered by
            ' Emp_id, and its first match gives the shift status as loaded.
            Dt_Temp1.DefaultView.RowFilter = "Emp_id = '" & intEmp_Id & "' "
            Dt_Temp_New = Dt_Temp1.DefaultView.ToTable
            shift_status = Dt_Temp_New.Rows(0)("shift_status").ToString

            dt_In1 = CType(dgv_Attendance.Item("In_Time", e.RowIndex).Value, DateTime)
            dt_out1 = CType(dgv_Attendance.Item("Out_Time", e.RowIndex).Value, DateTime)

            ' For an "N" shift, Out moves forward a day when it falls on In's date but earlier on
            ' the clock, so In 22:00 with Out 06:00 on the same date becomes Out 06:00 next day.
            ' It moves back a day when it falls on a later date but later on the clock, such as
            ' Out 23:00 next day after In 22:00. An Out of exactly 00:00 is left alone. The
            ' zero-padded 24-hour HH:mm strings compare correctly as text.
            If shift_status_new.ToUpper.Trim = "N" And dt_In1.Date = dt_out1.Date And dt_out1.ToString("HH:mm") < dt_In1.ToString("HH:mm") And dt_out1.ToString("HH:mm") > "00:00" Then
                dgv_Attendance.Item("Out_Time", e.RowIndex).Value = DateAdd(DateInterval.Day, 1, dgv_Attendance.Item("Out_Time", e.RowIndex).Value)
            ElseIf shift_status_new.ToUpper.Trim = "N" And dt_In1.Date <> dt_out1.Date And dt_out1.ToString("HH:mm") > dt_In1.ToString("HH:mm") And dt_out1.ToString("HH:mm") > "00:00" Then
                dgv_Attendance.Item("Out_Time", e.RowIndex).Value = DateAdd(DateInterval.Day, -1, dgv_Attendance.Item("Out_Time", e.RowIndex).Value)
            End If

            ' The values are read again because the adjustment above may have changed Out_Time.
            dt_In1 = CType(dgv_Attendance.Item("In_Time", e.RowIndex).Value, DateTime)
            dt_out1 = CType(dgv_Attendance.Item("Out_Time", e.RowIndex).Value, DateTime)
            shiftstart_date = CType(dgv_Attendance.Item("shift_start", e.RowIndex).Value, DateTime)
            shiftend_date = CType(dgv_Attendance.Item("shift_end", e.RowIndex).Value, DateTime)
            t_MM1 = dgv_Attendance.Item("shift_minute", e.RowIndex).Value
            ' Worked minutes from In to Out, so 09:00 to 18:30 gives 570.
            t_RR1 = CInt(DateDiff(DateInterval.Minute, dgv_Attendance.Item("In_Time", e.RowIndex).Value, dgv_Attendance.Item("Out_Time", e.RowIndex).Value))
            Dt_shift_st = dt_In1.Date
            Dt_shift_sta = DateAdd(DateInterval.Day, 1, Dt_shift_st)
            late_night = CDate(dt_shift_change.Rows(0)("shift_start").ToString)

            pre_night = CDate(dt_shift_change.Rows(0)("shift_end").ToString)

            ' The new shift's clock times are attached to In's date, and the end time is placed on
            ' the following day.
            Dt_shift_start = Dt_shift_st.ToString("dd/MM/yyyy") & " " & late_night.ToString("HH:mm:ss tt")
            Dt_shift_end = Dt_shift_sta.ToString("dd/MM/yyyy") & " " & pre_night.ToString("HH:mm:ss tt")

            Dt_shift_time = New DateTime(Dt_shift_st.Year, Dt_shift_st.Month, Dt_shift_st.Day, CInt(late_night.ToString("HH")), CInt(late_night.ToString("mm")), CInt(late_night.ToString("ss")))

            ' A shift change resets the punches. If the new status matches the original, the
            ' original times are restored from the snapshot. Day to night sets In to the new shift
            ' start on In's date and Out to its end on the next day. Night to day puts both on
            ' In's date. Worked minutes are then recomputed from the new pair.
            If dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "shift_id" Then
                If shift_status = "D" Then
                    If shift_status_new = "D" Then
                        vLastInDt = CType(Dt_Temp_New.DefaultView.ToTable.Rows(0)("In_Time").ToString, DateTime)
                        vLastOutDt = CType(Dt_Temp_New.DefaultView.ToTable.Rows(0)("Out_Time").ToString, DateTime)
                        dgv_Attendance.Item("In_Time", e.RowIndex).Value = vLastInDt
                        dgv_Attendance.Item("Out_Time", e.RowIndex).Value = vLastOutDt

                    ElseIf shift_status_new = "N" Then
                        dgv_Attendance.Item("In_Time", e.RowIndex).Value = Dt_shift_start
                        dgv_Attendance.Item("Out_Time", e.RowIndex).Value = Dt_shift_end
                    End If
                ElseIf shift_status = "N" Then
                    If shift_status_new = "N" Then
                        vLastInDt = CType(Dt_Temp_New.DefaultView.ToTable.Rows(0)("In_Time").ToString, DateTime)
                        vLastOutDt = CType(Dt_Temp_New.DefaultView.ToTable.Rows(0)("Out_Time").ToString, DateTime)
                        dgv_Attendance.Item("In_Time", e.RowIndex).Value = vLastInDt
                        dgv_Attendance.Item("Out_Time", e.RowIndex).Value = vLastOutDt
                    ElseIf shift_status_new = "D" Then
                        Dim Dt_shift_endN As String
                        Dt_shift_endN = Dt_shift_st.ToString("dd-MM-yyyy") & " " & pre_night.ToString("HH:mm:ss tt")
                        dgv_Attendance.Item("In_Time", e.RowIndex).Value = Dt_shift_start
                        dgv_Attendance.Item("Out_Time", e.RowIndex).Value = Dt_shift_endN
                    End If
                End If
                t_RR1 = CInt(DateDiff(DateInterval.Minute, dgv_Attendance.Item("In_Time", e.RowIndex).Value, dgv_Attendance.Item("Out_Time", e.RowIndex).Value))
            End If
            ' An edited In_Time is refused and reset to vLastInDt if Out is earlier than In
            ' (unless Out is exactly 00:00), or if In's date is not the selected date.
            If dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "In_Time" Then
                If dt_out1 < dt_In1 And (dt_out1.Hour <> 0 Or dt_out1.Minute <> 0) Then
                    MessageBox.Show("In-Time can not be greater than Out-Time", "Invalid In-Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("In_Time", e.RowIndex).Value = vLastInDt
                    dt_In1 = vLastInDt
                    Exit Sub
                End If
                If dt_In1.Date <> dt_Endval.Date Then
                    MessageBox.Show("In date must be equal to selected date", "Invalid In-Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("In_Time", e.RowIndex).Value = vLastInDt
                    dt_In1 = vLastInDt
                    Exit Sub

                End If

            End If
            ' An edited Out_Time is refused and reset to vLastOutDt in three cases: a night shift
            ' spans more than 1440 minutes, a day shift ends on another date, or Out is before In
            ' while not exactly 00:00.
            If dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "Out_Time" Then
                If shift_status_new.ToUpper.Trim = "N" Then
                    If t_RR1 > 60 * 24 Then
                        MessageBox.Show("Total working hour must be less than 24 Hrs", "Invalid Out-Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgv_Attendance.Item("Out_Time", e.RowIndex).Value = vLastOutDt
                        dt_out1 = vLastOutDt
                        Exit Sub
                    End If
                ElseIf shift_status_new.ToUpper.Trim = "D" Then
                    If dt_out1.Date <> dt_Endval.Date Then
                        MessageBox.Show("Out date must be equal to selected date", "Invalid Out-Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgv_Attendance.Item("Out_Time", e.RowIndex).Value = vLastOutDt
                        dt_out1 = vLastOutDt
                        Exit Sub
                    End If
                End If

                If dt_out1 < dt_In1 And (dt_out1.Hour <> 0 Or dt_out1.Minute <> 0) Then
                    MessageBox.Show("Out-Time can not be Less than In-Time", "Invalid Out-Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("Out_Time", e.RowIndex).Value = vLastOutDt
                    dt_out1 = vLastOutDt
                    Exit Sub
                End If
            End If

            ' Overtime is the worked minutes beyond shift_minute, floored at zero, and it is
            ' written only when ot_alwd is "YES". For example, 570 minutes worked on a 480-minute
            ' shift gives 90.
            If dgv_Attendance.Item("ot_alwd", e.RowIndex).Value.ToString.ToUpper.Trim = "YES" Then
                t_PP1 = t_RR1 - t_MM1
                dgv_Attendance.Item("ot_minute", e.RowIndex).Value = IIf(t_PP1 < 0, 0, t_PP1)
            End If

            ' Late arrival is In minus the shift start, and early departure is the shift end minus
            ' Out. Neither is floored, so arriving 10 minutes early gives -10 late minutes.
            t_PP1 = CInt(DateDiff(DateInterval.Minute, shiftstart_date, dgv_Attendance.Item("In_Time", e.RowIndex).Value))
            dgv_Attendance.Item("shift_late_minute", e.RowIndex).Value = t_PP1

            t_PP1 = CInt(DateDiff(DateInterval.Minute, dgv_Attendance.Item("Out_Time", e.RowIndex).Value, shiftend_date))
            dgv_Attendance.Item("early_dep_minute", e.RowIndex).Value = t_PP1

            ' Total minutes are recomputed from the final cell values and floored at zero.
            t_RR1 = CInt(DateDiff(DateInterval.Minute, dgv_Attendance.Item("In_Time", e.RowIndex).Value, dgv_Attendance.Item("Out_Time", e.RowIndex).Value))
            dgv_Attendance.Item("tot_min", e.RowIndex).Value = IIf(t_RR1 < 0, 0, t_RR1)
            intI_half = dgv_Attendance.Item("I_Half", e.RowIndex).Value
            intII_half = dgv_Attendance.Item("II_Half", e.RowIndex).Value
            intwork_id = dgv_Attendance.Item("work_id", e.RowIndex).Value
            ' The same guard applies to I_Half, II_Half and work_id. A change is reverted with a
            ' message when the old code was below 1000 or exactly 1006, or when the new code is
            ' below 1000 or exactly 1006. Changes between any other codes pass.
            If dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "I_Half" Then

                If Not I_Half_Last = intI_half And (I_Half_Last < 1000 Or I_Half_Last = 1006) Then
                    MessageBox.Show("Leave/OD can't be change here..." & vbCr & "Please go through their respective menu...", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("I_Half", e.RowIndex).Value = I_Half_Last
                    Exit Sub
                ElseIf Not I_Half_Last = intI_half And (intI_half < 1000 Or intI_half = 1006) Then
                    MessageBox.Show("Leave/OD can only be assign through their respective menu...", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("I_Half", e.RowIndex).Value = I_Half_Last
                    Exit Sub
                End If
            End If
            If dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "II_Half" Then

                If Not II_Half_Last = intII_half And (II_Half_Last < 1000 Or II_Half_Last = 1006) Then
                    MessageBox.Show("Leave/OD can't be change here..." & vbCr & "Please go through their respective menu...", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("II_Half", e.RowIndex).Value = II_Half_Last
                    Exit Sub
                ElseIf Not II_Half_Last = intII_half And (intII_half < 1000 Or intII_half = 1006) Then
                    MessageBox.Show("Leave/OD can only be assign through their respective menu...", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("II_Half", e.RowIndex).Value = II_Half_Last
                    Exit Sub
                End If
            End If
            If dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "work_id" Then

                If Not work_id_Last = intwork_id And (work_id_Last < 1000 Or work_id_Last = 1006) Then
                    MessageBox.Show("Leave/OD can't be change here..." & vbCr & "Please go through their respective menu...", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("work_id", e.RowIndex).Value = work_id_Last
                    Exit Sub
                ElseIf Not work_id_Last = intwork_id And (intwork_id < 1000 Or intwork_id = 1006) Then
                    MessageBox.Show("Leave/OD can only be assign through their respective menu...", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("work_id", e.RowIndex).Value = work_id_Last
                    Exit Sub
                End If
            End If

            ' day_status is "Full Day" only when both halves are 1005; every other pair gives
            ' "Half Day".
            If intI_half = 1005 And intII_half = 1005 Then

                dgv_Attendance.Item("day_status", e.RowIndex).Value = "Full Day"

            Else
                dgv_Attendance.Item("day_status", e.RowIndex).Value = "Half Day"
            End If

            ' Marks the form as holding unsaved edits, so the Exit button asks before rolling them
            ' back.
            btn_Exit.Text = "&Cancel"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Attendance_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Attendance.EditingControlShowing
        Try
            ' Each time an In or Out editor opens, the picker's ValueChanged handler is removed
            ' and then added again, so a reused editing control never holds it twice.
            If dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "In_Time" Or dgv_Attendance.Columns(dgv_Attendance.CurrentCell.ColumnIndex).Name = "Out_Time" Then
                DTPBox = CType(e.Control, DateTimePicker)
                RemoveHandler Me.DTPBox.ValueChanged, AddressOf Me.DateTimePic_ValueChanged
                AddHandler Me.DTPBox.ValueChanged, AddressOf Me.DateTimePic_ValueChanged
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Attendance_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_Attendance.CellMouseUp
        Try
            ' A right-click selects the row and makes the clicked cell current, so the menu items
            ' act on CurrentRow. It then opens the leave/OD menu.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                dgv_Attendance.Rows(e.RowIndex).Selected = True
                intIndex = e.RowIndex

                dgv_Attendance.CurrentCell = dgv_Attendance.Rows(e.RowIndex).Cells(e.ColumnIndex)

                Me.ContextMenuStripLeave.Show(Me.dgv_Attendance, e.Location)
                ContextMenuStripLeave.Show(Cursor.Position)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the leave entry dialog modally for the current row's employee, leave group and name,
    ''' with the selected date as both the from and to dates. Any error is reported as an invalid
    ''' date.
    ''' </summary>
    Private Sub AssignLeaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignLeaveToolStripMenuItem.Click
        Try
            Dim dt_month As Date = Nothing
            Dim objEntry As frmLevEntry
            Dim intEmp_Id As Integer
            Dim intLvgrp_ID As Integer
            Dim strEmp_Name As String = ""
            intEmp_Id = dgv_Attendance.Item("Emp_id", dgv_Attendance.CurrentRow.Index).Value
            intLvgrp_ID = dgv_Attendance.Item("leave_group_id", dgv_Attendance.CurrentRow.Index).Value
            strEmp_Name = dgv_Attendance.Item("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString
            objEntry = New frmLevEntry("NEW", "Employee Leave Entry", intEmp_Id.ToString, Nothing, "LEAVEFROM_EMP", dt_Endval, dt_Endval, strEmp_Name, intLvgrp_ID, strDatabaseType)
            objEntry.ShowInTaskbar = False
            objEntry.ShowDialog()
            objEntry.Dispose()
        Catch ex As Exception
            MsgBox("Invalid Date Selection", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the leave item but opens the dialog with "ONDUTYFROM_EMP" and an on-duty title.
    ''' </summary>
    Private Sub AssignOnDutyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignOnDutyToolStripMenuItem.Click
        Try
            Dim dt_month As Date = Nothing
            Dim objEntry As frmLevEntry
            Dim intEmp_Id As Integer
            Dim intLvgrp_ID As Integer
            Dim strEmp_Name As String = ""
            intEmp_Id = dgv_Attendance.Item("Emp_id", dgv_Attendance.CurrentRow.Index).Value
            intLvgrp_ID = dgv_Attendance.Item("leave_group_id", dgv_Attendance.CurrentRow.Index).Value
            strEmp_Name = dgv_Attendance.Item("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString
            objEntry = New frmLevEntry("NEW", "Employee On Duty Entry", intEmp_Id.ToString, Nothing, "ONDUTYFROM_EMP", dt_Endval, dt_Endval, strEmp_Name, intLvgrp_ID, strDatabaseType)
            objEntry.ShowInTaskbar = False
            objEntry.ShowDialog()
            objEntry.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the dialog in MODIFY mode with "LEAVE_DELETE" and no dates, for the current row's
    ''' employee.
    ''' </summary>
    Private Sub DeleteLeaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteLeaveToolStripMenuItem.Click
        Try
            Dim dt_month As Date = Nothing
            Dim objEntry As frmLevEntry
            Dim intEmp_Id As Integer
            Dim intLvgrp_ID As Integer
            Dim strEmp_Name As String = ""
            intEmp_Id = dgv_Attendance.Item("Emp_id", dgv_Attendance.CurrentRow.Index).Value
            intLvgrp_ID = dgv_Attendance.Item("leave_group_id", dgv_Attendance.CurrentRow.Index).Value
            strEmp_Name = dgv_Attendance.Item("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString
            objEntry = New frmLevEntry("MODIFY", "Employee On Duty Entry", intEmp_Id.ToString, Nothing, "LEAVE_DELETE", Nothing, Nothing, strEmp_Name, intLvgrp_ID, strDatabaseType)
            objEntry.ShowInTaskbar = False
            objEntry.ShowDialog()
            objEntry.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the dialog in MODIFY mode with "OD_DELETE" and no dates, for the current row's
    ''' employee.
    ''' </summary>
    Private Sub DeleteODToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteODToolStripMenuItem.Click
        Try
            Dim dt_month As Date = Nothing
            Dim objEntry As frmLevEntry
            Dim intEmp_Id As Integer
            Dim intLvgrp_ID As Integer
            Dim strEmp_Name As String = ""
            intEmp_Id = dgv_Attendance.Item("Emp_id", dgv_Attendance.CurrentRow.Index).Value
            intLvgrp_ID = dgv_Attendance.Item("leave_group_id", dgv_Attendance.CurrentRow.Index).Value
            strEmp_Name = dgv_Attendance.Item("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString
            objEntry = New frmLevEntry("MODIFY", "Employee On Duty Entry", intEmp_Id.ToString, Nothing, "OD_DELETE", Nothing, Nothing, strEmp_Name, intLvgrp_ID, strDatabaseType)
            objEntry.ShowInTaskbar = False
            objEntry.ShowDialog()
            objEntry.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DateTimePic_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Records the row's In and Out cell values as they stand when the picker changes. A
            ' DBNull cell gives Nothing, which is DateTime.MinValue. These become the revert
            ' values used by CellEndEdit.
            vLastInDt = IIf(IsDBNull(dgv_Attendance.Item("In_Time", dgv_Attendance.CurrentRow.Index).Value), Nothing, dgv_Attendance.Item("In_Time", dgv_Attendance.CurrentRow.Index).Value.ToString)
            vLastOutDt = IIf(IsDBNull(dgv_Attendance.Item("Out_Time", dgv_Attendance.CurrentRow.Index).Value), Nothing, dgv_Attendance.Item("Out_Time", dgv_Attendance.CurrentRow.Index).Value.ToString)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Attendance_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Attendance.CurrentCellDirtyStateChanged
        If TypeOf dgv_Attendance.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_Attendance.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub
    ''' <summary>
    ''' The button text works as state. "&amp;Cancel", set after an edit, asks for confirmation,
    ''' rejects all changes since the last AcceptChanges and resets the text to Exit. "E&amp;xit"
    ''' closes the form.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            If btn_Exit.Text = "&Cancel" Then
                If MessageBox.Show("Are you sure to Cancel ?", "Please Confirm to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    btn_Exit.Text = "E&xit"
                    Dt_Attendance.RejectChanges()
                End If
            ElseIf btn_Exit.Text = "E&xit" Then
                Me.Close()
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the call mode, report type, form type and database type for Load, and stores the
    ''' selected date as dt_Endval.
    ''' </summary>
    Public Sub New(ByVal strCallMode As String, ByVal dt_SelecteDate As Date, ByVal strBuild_Emp_id As Text.StringBuilder, Optional ByVal intRep_Type As Integer = 0, Optional ByVal strFrmType As String = "PUNCH_CORRECTION", Optional ByVal strDbtype As String = "SQL")

        strCallType = strCallMode
        dt_Endval = dt_SelecteDate
        strEmp_Id = strstaticTable
        intReportType = intRep_Type
        strFormType = strFrmType
        strDatabaseType = strDbtype
        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame along the form's edge, but only when the form itself is the
    ''' control being painted.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control
        ctl = CType(sender, Control)
        If ctl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Width - 1, Height - 1))
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Matches the signature of the Resize event and forwards to the base Invalidate, so the frame
    ''' is repainted.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()

    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown

        Call ReleaseCapture()
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)

    End Sub

    ''' <summary>
    ''' Does nothing during load. Otherwise it writes 1 or 0 into the chk cell of every row,
    ''' according to chk_All.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_All.Checked = True Then
                For intChkRow As Integer = 0 To dgv_Attendance.Rows.Count - 1
                    dgv_Attendance.Item("chk", intChkRow).Value = 1
                Next
            Else
                For intChkRow As Integer = 0 To dgv_Attendance.Rows.Count - 1
                    dgv_Attendance.Item("chk", intChkRow).Value = 0
                Next
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Attendance_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv_Attendance.DataError
        Try

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
