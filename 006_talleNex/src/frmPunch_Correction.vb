''' <summary>
''' Lets a user review and correct one employee's attendance for a date range in a single grid, then
''' write the result back to the database. The constructor stores the employee, range, mode and
''' database type. Load looks up the employee's devices and shift, then fills the grid in raw-punch
''' mode (one row per punch) or, for other form types, with rows from the ATTENDANCE_PROCESS call;
''' the punch-correction mode, with in/out pairs, is reached through the entry-mode list. Every
''' handler branches on strFormType, so the fill, the edit checks, the row adds and the save stay in
''' step only while that field matches the grid last filled. Rejected cell edits fall back to the
''' value captured by DateTimePic_ValueChanged, F9/F10 and the menu add and remove rows, and Save
''' builds a delete for the stored rows in the range and hands it, with the grid rows, to a bulk
''' insert, using SQL text for three database types.
''' </summary>
Public Class frmPunch_Correction
#Region "VARIABLE DECLARATION"
    ''' <summary>
    ''' Table bound to dgv_Attendance. Each fill replaces it, edits and added rows go into it, and
    ''' Save reads it. Every fill ends with AcceptChanges, so the Cancel button's RejectChanges
    ''' returns it to the rows as loaded.
    ''' </summary>
    Dim Dt_EmpPunch As New DataTable
    ''' <summary>
    ''' Unfiltered result of the last stored-procedure call. In punch-correction mode its
    ''' DefaultView.RowFilter picks the rows that are copied into Dt_EmpPunch.
    ''' </summary>
    Dim Dt_EmpPunchAll As New DataTable
    ''' <summary>
    ''' Devices found by DeviceFound. Load closes the form when this is empty, and a row added to an
    ''' empty grid takes its dev_code from here.
    ''' </summary>
    Dim Dt_Device As New DataTable
    ''' <summary>
    ''' Filled by GetShiftId; Load reads its first row for the shift id, shift_start and shift_end.
    ''' </summary>
    Dim Dt_ShiftId As New DataTable
    ''' <summary>
    ''' True from the constructor until the end of Load. The cell-value, cell-end-edit and both
    ''' drop-down handlers return at once while it is set, so values placed in code during setup are
    ''' not treated as user edits.
    ''' </summary>
    Dim blnload As Boolean
    Dim strSql As String
    Dim intEmployee_id As Integer
    ''' <summary>
    ''' Index of ddl_punchType and the filter used by Fill_Punch_Grid: 0 keeps every row for the
    ''' employee, 1 keeps total_min = 0 and 2 keeps total_min &gt; 0.
    ''' </summary>
    Dim intPunchType As Integer
    Dim intCompany_id As Integer
    Dim intShiftId As Integer
    Dim AddedRowPosition As Integer
    Dim strSelectedEmployee As String
    Dim strCallType As String
    ''' <summary>
    ''' Selects the grid layout, the edit rules and the save path: "PUNCH_CORRECTION", "RAWPUNCH",
    ''' or another value passed to the constructor, which Save handles only when it is
    ''' "ATTENDANCE_PROCESS". Load and ddl_EntryMode change it at run time.
    ''' </summary>
    Dim strFormType As String
    Dim strcard_No As String
    Dim strDatabaseType As String
    ''' <summary>
    ''' Either one Empbranchid value or a comma-separated list of Dev_Location values built by
    ''' DeviceFound; it is pasted into an In (...) clause for the raw-punch device list.
    ''' </summary>
    Dim EmpBranchId As String

    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim DTPBox As DateTimePicker
    ''' <summary>
    ''' Restore points set by DateTimePic_ValueChanged from the cell's stored value while the picker
    ''' changes; CellEndEdit writes them back when an edit is rejected.
    ''' </summary>
    Dim vLastInDt As Date
    Dim vLastOutDt As Date
    Dim vLastOut_Day As Date
    Dim ShiftStartTime As Date
    Dim ShiftEndTime As Date


    ''' <summary>
    ''' Set by CellValueChanged once loading is over; CellEndEdit does its checks only while it is
    ''' True and clears it in raw-punch mode after stamping a row.
    ''' </summary>
    Dim blnValChange As Boolean
    ''' <summary>
    ''' True when the form was opened with call type "VIEW"; F9/F10 and the punch-correction branch
    ''' of the New menu item return early while it is set.
    ''' </summary>
    Dim blnView As Boolean
    Dim blnEdit As Boolean
    ''' <summary>
    ''' True right after a row is added. CellEndEdit uses it to copy enter_time into out_time on the
    ''' first edit and to mark the row "A" instead of "U", then clears it.
    ''' </summary>
    Dim blnAdd As Boolean
    Dim blnFirstTimeAdd As Boolean
    ''' <summary>
    ''' Choices for the day_status combo in the attendance grid, refilled on each
    ''' Fill_AttendanceProcess_Grid call.
    ''' </summary>
    Dim ArrWorkDay As New ArrayList
    ''' <summary>
    ''' Progress window shown while saving; Save replaces it with a new instance and disposes it on
    ''' most exits.
    ''' </summary>
    Dim df As MyProgress = New MyProgress
    Dim list As New ArrayList
#End Region

    ''' <summary>
    ''' Win32 message for a mouse press in the non-client area and the hit-test value for the
    ''' caption, used together by lbl_Header_MouseDown.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = 2

    ''' <summary>
    ''' Win32 SendMessage from user32, used to post the caption-drag message to this form's handle.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Win32 ReleaseCapture from user32; the mouse capture is released before the drag message is
    ''' sent.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Finds the devices for intEmployee_id and sets EmpBranchId. When the employee has no device
    ''' rows it falls back to the EMP_MINDEVICEINFO list and joins every Dev_Location from it. Load
    ''' relies on Dt_Device being empty only when neither lookup returns rows.
    ''' </summary>
    Private Sub DeviceFound()
        Try
            Dt_Device = New DataTable
            Using oBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_DEVICEINFO", strDatabaseType, 1)
                Try

                    ' GetMaster is called with the employee id and the result is read from its
                    ' "Master_info" table.
                    Dt_Device = oBCL.GetMaster(intEmployee_id, strDatabaseType).Tables("Master_info")
                    If Dt_Device.Rows.Count > 0 Then
                        ' With a device row for the employee, only the first row's Empbranchid is
                        ' kept.
                        EmpBranchId = Dt_Device.Rows(0)("Empbranchid")
                    Else
                        Using oBCL1 As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_MINDEVICEINFO", strDatabaseType, 1)
                            ' The fallback lookup is called with 0 instead of the employee id.
                            Dt_Device = oBCL1.GetMaster(0, strDatabaseType).Tables("Master_info")
                        End Using

                        If Dt_Device.Rows.Count > 0 Then
                            For i As Integer = 0 To Dt_Device.Rows.Count - 1
                                ' EmpBranchId starts as Nothing, which string concatenation treats
                                ' as empty; locations 3 and 7 build "3,7,".
                                EmpBranchId += Dt_Device.Rows(i)("Dev_Location") & ","
                            Next

                            ' Drops the trailing comma, so "3,7," becomes "3,7". This runs only
                            ' when at least one row was read, so the string is never empty here.
                            EmpBranchId = EmpBranchId.Substring(0, EmpBranchId.Length - 1)
                        End If
                    End If

                Catch ex As Exception
                    ' Errors from either lookup are shown here and leave Dt_Device as it was,
                    ' which is an empty table if the first lookup failed.
                    MessageBox.Show(ex.Message.ToString)
                End Try


            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the form once: checks that devices exist, reads the shift, fills the grid for the
    ''' starting mode, fills the header labels and applies view-only restrictions. blnload stays
    ''' True throughout so that setting drop-down indexes here does not run their change handlers.
    ''' </summary>
    Private Sub frmPunch_Correction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnload = True
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            DeviceFound()
            ' With no device rows the form cannot pick a dev_code for new rows, so it warns and
            ' closes before anything is filled.
            If Dt_Device.Rows.Count = 0 Then
                MessageBox.Show("Device Not Configured....", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Close()
                Exit Sub
            End If
            ' Runs while blnload is True, so ddl_punchType_SelectedIndexChanged returns without
            ' refilling the grid.
            ddl_punchType.SelectedIndex = intPunchType
            GetShiftId()
            ' Rows(0) needs at least one shift row; with none the line throws, the Catch shows the
            ' error, and the grid and labels below stay unfilled.
            intShiftId = Dt_ShiftId.Rows(0)(0).ToString
            ShiftStartTime = Dt_ShiftId.Rows(0)("shift_start")
            ShiftEndTime = Dt_ShiftId.Rows(0)("shift_end")
            ' A form opened in punch-correction mode starts in raw-punch mode: the entry-mode list
            ' is set to index 1 while blnload is True, so its handler does not refill, and the
            ' raw-punch grid is filled directly.
            If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                strFormType = "RAWPUNCH"
                ddl_EntryMode.SelectedIndex = 1
                Fill_Grid_RawPunch()
            Else
                ' Any other form type hides the bottom panel and the punch-type controls and
                ' enlarges the grid for the attendance layout.
                pnl_Bottom.Visible = False
                lbl_punchStatus.Visible = False
                ddl_punchType.Visible = False
                dgv_Attendance.Size = New Drawing.Size(994, 418)
                Fill_AttendanceProcess_Grid()
            End If

            lbl_SelectedEmployee.Text = strSelectedEmployee
            ' The range dates are turned into text with the default date format of the current
            ' culture.
            lbl_DateFrm.Text = "Date From: " & dt_Startval
            lbl_DateTo.Text = "Date To: " & dt_Endval
            lbl_ShiftTime.Text = "ShiftTime: " & ShiftStartTime.ToString("HH:mm") & "-" & ShiftEndTime.ToString("HH:mm")
            ' View mode makes the grid read-only and disables saving and auto-correct; any other
            ' call type leaves editing on.
            If strCallType.ToUpper = "VIEW" Then
                blnView = True
                dgv_Attendance.ReadOnly = True
                btn_Save.Enabled = False
                btn_AutoCorrect.Enabled = False
                dtp_AutoTime.Enabled = False
                Label3.Text = ""
            Else
                blnEdit = True
            End If

            ' Loading is over here; user edits from now on set blnValChange and pass the guards.
            blnload = False
            ' Wired only after the first fill, so the border is drawn and redrawn on resize once
            ' the form is set up.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the punch-correction grid with in/out pairs from the EMPPUNCHDTL call, filtered by
    ''' intPunchType, and sets up its columns. Called when the entry mode switches to index 0 and
    ''' when the punch type changes in this mode.
    ''' </summary>
    Private Sub Fill_Punch_Grid()
        Try
            Using oBCLMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPPUNCHDTL", strDatabaseType, 1)
                ' The employee id is passed as text together with the start and end of the range;
                ' the rows are read from the "Attendance_info" table of the result.
                Dt_EmpPunchAll = oBCLMaster.Execute_StoredProcedure(intEmployee_id.ToString, dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")
            End Using
            If intPunchType = 0 Then
                ' Filter for punch type 0: every row of the employee, e.g. "emp_id=25".
                Dt_EmpPunchAll.DefaultView.RowFilter = "emp_id=" & intEmployee_id.ToString & ""
            ElseIf intPunchType = 2 Then
                Dt_EmpPunchAll.DefaultView.RowFilter = "total_min>0 and emp_id=" & intEmployee_id.ToString
            ElseIf intPunchType = 1 Then
                Dt_EmpPunchAll.DefaultView.RowFilter = "total_min=0  and emp_id=" & intEmployee_id.ToString
            End If
            Dt_EmpPunch = Dt_EmpPunchAll.Clone
            Dt_EmpPunch.Columns("dev_id").DataType = GetType(String)
            ' ToTable builds a new table holding only the rows that pass the filter; this becomes
            ' the grid's data source.
            Dt_EmpPunch = Dt_EmpPunchAll.DefaultView.ToTable

            ' Clearing the source first makes the grid drop the columns of the previous layout
            ' before the new table is bound.
            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_EmpPunch
            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"

            dgv_Attendance.CreateTextBox("punch_month", "punch_month", 0, True, False)
            dgv_Attendance.CreateTextBox("emp_id", "emp_id", 0, False, False)
            dgv_Attendance.CreateTextBox("card_no", "card_no", 0, True, False)
            ' CellEndEdit and EditingControlShowing test column positions 3 and 4 rather than
            ' names, so enter_time and out_time must stay at those positions in this layout.
            dgv_Attendance.CreateDatePicker("enter_time", "In Time", 145, False, True, "dd/MM/yyyy HH:mm:ss")
            dgv_Attendance.CreateDatePicker("out_time", "Out Time", 145, False, True, "dd/MM/yyyy HH:mm:ss")
            dgv_Attendance.CreateTextBox("total_min", "total_min", 0, True, False)
            dgv_Attendance.CreateTextBox("att_punchdowndate", "att_punchdowndate", 0, True, False)
            dgv_Attendance.CreateTextBox("Att_PunchRecDate", "Att_PunchRecDate", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_id", "dev_id", 0, True, False)
            ' For "ACCESS" the device names are trimmed in the lookup. The last argument passes
            ' the first letter of the database type, such as "S" for "SQL" or "A" for "ACCESS".
            If strDatabaseType.ToUpper = "ACCESS" Then
                dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "trim(Dev_name)", "Dev_Code", G_ConString, "", 150, False, True, strDatabaseType.Substring(0, 1))
            Else
                dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "Dev_name", "Dev_Code", G_ConString, "", 150, False, True, strDatabaseType.Substring(0, 1))
            End If
            dgv_Attendance.CreateTextBox("dev_location", "dev_location", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_direction", "dev_direction", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_rawdate", "punch_rawdate", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_verify", "dev_verify", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("aprved_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("apl_userid", "apl_userid", 0, True, False)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_Attendance.CreateTextBox("I_half", "I_half", 0, True, False)
            dgv_Attendance.CreateTextBox("II_half", "II_half", 0, True, False)
            dgv_Attendance.CreateTextBox("total_minute", "Total Minute", 100, True, True)
            dgv_Attendance.CreateTextBox("work_status", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("continu_work", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_Attendance.CreateTextBox("break_minute", "break_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("ot_minute", "ot_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_late_minute", "shift_late_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("early_dep_minute", "early_dep_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("apply_short_leave", "apply_short_leave", 0, True, False)
            ' Remarks stays editable and is sized to fill the spare width below.
            dgv_Attendance.CreateTextBox("Remarks", "Remarks", 200, False, True)
            dgv_Attendance.CreateTextBox("sno", "sno", 0, True, False)
            dgv_Attendance.CreateTextBox("row_order", "row_order", 0, True, False)
            dgv_Attendance.CreateTextBox("holiday_group", "holiday_group", 0, True, False)
            dgv_Attendance.CreateTextBox("leave_group", "leave_group", 0, True, False)
            dgv_Attendance.CreateTextBox("work_id", "work_id", 0, True, False)
            dgv_Attendance.CreateTextBox("day_status", "day_status", 0, True, False)
            dgv_Attendance.CreateTextBox("tran_id", "tran_id", 0, True, False)

            dgv_Attendance.MultiSelect = False
            dgv_Attendance.Columns("Remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Attendance.DefaultCellStyle.BackColor = Color.White
            dgv_Attendance.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Attendance.AllowUserToResizeRows = False
            ' Sorting is turned off on every column; row positions must stay as loaded because
            ' added rows are inserted by index and row_order is copied from the current row.
            For Each column As DataGridViewColumn In dgv_Attendance.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next column

            ' Marks the loaded rows as unchanged, so a later Cancel rolls back only what the user
            ' did after this fill.
            Dt_EmpPunch.AcceptChanges()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the employee's shift rows into Dt_ShiftId through the EMP_SHIFTID lookup; on error it
    ''' shows the message and leaves Dt_ShiftId as it was.
    ''' </summary>
    Private Sub GetShiftId()
        Using oBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_SHIFTID", strDatabaseType, 1)
            Try
                Dt_ShiftId = oBCL.GetMaster(intEmployee_id, strDatabaseType).Tables("Master_info")
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Fills the raw-punch grid, one row per punch from the RAWPUNCH call, and adds a TagEdit
    ''' column that tells loaded rows ("O") from rows added in the grid ("N"). TagEdit drives the
    ''' "Added"/"Updated" status in CellEndEdit and the light-blue highlight of new rows.
    ''' </summary>
    Private Sub Fill_Grid_RawPunch()
        Try
            ' A fresh table is created so a failed call does not leave the rows of the previous
            ' mode in Dt_EmpPunchAll.
            Dt_EmpPunchAll = New DataTable
            Using oBCLMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "RAWPUNCH", strDatabaseType, 1)
                Dt_EmpPunchAll = oBCLMaster.Execute_StoredProcedure(intEmployee_id.ToString, dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")
            End Using
            Dt_EmpPunch = Dt_EmpPunchAll.Clone
            Dt_EmpPunch.Columns("dev_id").DataType = GetType(String)
            Dt_EmpPunch = Dt_EmpPunchAll.DefaultView.ToTable
            ' TagEdit exists only in this grid; Save removes it again before writing.
            Dt_EmpPunch.Columns.Add("TagEdit", GetType(String))
            If Dt_EmpPunch.Rows.Count > 0 Then
                For i1 As Integer = 0 To Dt_EmpPunch.Rows.Count - 1
                    ' Every row loaded from the database starts as "O"; F9 and the New menu item
                    ' give added rows "N".
                    Dt_EmpPunch.Rows(i1)("TagEdit") = "O"
                Next
            End If

            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_EmpPunch
            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"

            dgv_Attendance.CreateTextBox("punch_month", "punch_month", 0, True, False)
            dgv_Attendance.CreateTextBox("emp_id", "emp_id", 0, False, False)
            dgv_Attendance.CreateTextBox("card_number", "card_number", 0, True, False)
            dgv_Attendance.CreateTextBox("att_punchdowndate", "att_punchdowndate", 0, True, False)
            ' Column position 4 in this layout is the punch time; CellEndEdit stamps the row when
            ' that position is edited.
            dgv_Attendance.CreateDatePicker("att_punchrecdate", "Punch Time", 160, False, True, "dd/MM/yyyy HH:mm:ss")
            dgv_Attendance.CreateTextBox("dev_id", "dev_id", 0, True, False)

            ' Outside "ACCESS", the device list is limited to the employee's locations;
            ' EmpBranchId "3,7" gives the condition "where Dev_Location In (3,7)".
            If strDatabaseType.ToUpper = "ACCESS" Then
                dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "trim(Dev_name)", "Dev_Code", G_ConString, "", 200, False, True, strDatabaseType.Substring(0, 1))
            Else
                dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "Dev_name", "Dev_Code", G_ConString, "where Dev_Location In (" + EmpBranchId + ")", 200, False, True, strDatabaseType.Substring(0, 1))
            End If


            dgv_Attendance.CreateTextBox("dev_location", "dev_location", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_direction", "dev_direction", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_rawdate", "punch_rawdate", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_verify", "dev_verify", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_tag", "Punch From", 100, True, True)
            dgv_Attendance.CreateTextBox("aprved_tag", "aprved_tag", 0, True, False)
            ' Shows "Added" or "Updated" as CellEndEdit and the add handlers set it; Save drops
            ' this column before the insert.
            dgv_Attendance.CreateTextBox("AprvdPunchStatus", "Punch Status", 100, True, True)
            dgv_Attendance.CreateTextBox("apl_userid", "apl_userid", 0, True, False)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_img", "punch_img", 0, True, False)
            dgv_Attendance.CreateTextBox("Remarks", "Remarks", 200, False, True)
            dgv_Attendance.CreateTextBox("tran_id", "tran_id", 0, False, False)
            dgv_Attendance.CreateTextBox("shift_id", "shift_id", 0, False, False)
            dgv_Attendance.CreateTextBox("TagEdit", "TagEdit", 0, False, False)

            dgv_Attendance.MultiSelect = False
            dgv_Attendance.Columns("Remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Attendance.AllowUserToResizeRows = False
            For Each column As DataGridViewColumn In dgv_Attendance.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next column
            ' Marks the loaded rows, including their TagEdit values, as unchanged, so Cancel
            ' returns the grid to this state.
            Dt_EmpPunch.AcceptChanges()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the grid with the employee's attendance rows from the ATTENDANCE_PROCESS call, with
    ''' combos for work status, day status, device and shift. Used when the form is opened with a
    ''' form type other than "PUNCH_CORRECTION".
    ''' </summary>
    Private Sub Fill_AttendanceProcess_Grid()
        Try

            Using oBCLMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "ATTENDANCE_PROCESS", strDatabaseType, 1)

                ' Unlike the other fills, this result is bound directly with no filter or copy.
                Dt_EmpPunch = oBCLMaster.Execute_StoredProcedure(intEmployee_id.ToString, dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")

            End Using
            ' Cleared first so repeated fills do not list each choice more than once.
            ArrWorkDay.Clear()
            ArrWorkDay.Add("Full Day")
            ArrWorkDay.Add("Half Day")
            ArrWorkDay.Add("Qtr Day")
            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_EmpPunch
            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"

            dgv_Attendance.CreateTextBox("Att_month", "punch_month", 0, True, False)
            dgv_Attendance.CreateTextBox("emp_id", "emp_id", 0, False, False)
            dgv_Attendance.CreateTextBox("card_number", "Card No", 50, True, False)
            dgv_Attendance.CreateDatePicker("enter_time", "Enter Time", 130, False, True, "dd/MM/yyyy HH:mm")
            dgv_Attendance.CreateDatePicker("out_time", "Out Time", 130, False, True, "dd/MM/yyyy HH:mm")

            ' Work status choices come from emp_common_master rows tagged as leave type or day
            ' status, highest id first.
            dgv_Attendance.CreateCombo("work_id", "Work Status", "emp_common_master", "disp_name", "id", G_ConString, "  where tag_type='leavetype' or  tag_type='daystatus' order by id desc", 100, False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateCombo("day_status", "Day Status", ArrWorkDay, 70, False, True)
            ' Devices with dev_id 0 are left out of this list.
            dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "Dev_name", "dev_id", G_ConString, " where dev_id<>0", 100, False, True, strDatabaseType.Substring(0, 1))


            dgv_Attendance.CreateTextBox("tot_min", "Total Minute", 90, True, True)
            dgv_Attendance.CreateTextBox("punch_tag", "dev_id", 0, True, False)

            dgv_Attendance.CreateTextBox("aprved_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("apl_userid", "apl_userid", 0, True, False)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_Attendance.CreateTextBox("work_status", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("continu_work", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            ' Only shifts with an id below 1000 are offered, highest id first.
            dgv_Attendance.CreateCombo("shift_id", "Shift", "shift_master", "disp_name", "id", G_ConString, "  where id <1000 order by id desc", 100, True, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateTextBox("break_minute", "break_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("ot_minute", "OT", 70, True, True)
            dgv_Attendance.CreateTextBox("shift_late_minute", "Late Minute", 100, True, True)
            dgv_Attendance.CreateTextBox("early_dep_minute", "Early Depart.", 100, True, True)
            dgv_Attendance.CreateTextBox("apply_short_leave", "apply_short_leave", 0, True, False)
            dgv_Attendance.CreateTextBox("Remarks", "Remarks", 200, False, True)
            dgv_Attendance.CreateTextBox("row_order", "row_order", 0, False, False)

            dgv_Attendance.MultiSelect = False
            dgv_Attendance.DefaultCellStyle.BackColor = Color.White
            dgv_Attendance.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

            For Each column As DataGridViewColumn In dgv_Attendance.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next column
            ' Marks the loaded attendance rows as unchanged so Cancel restores them.
            Dt_EmpPunch.AcceptChanges()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the employee, the range, the card number, the company, the call mode, the starting
    ''' punch type, the form type and the database type, which the fills and Save read. blnload is
    ''' set before InitializeComponent so events raised while the controls are built are ignored.
    ''' </summary>
    Sub New(ByVal intEmp_Id As Integer, ByVal strSelecteEmp As String, ByVal strCallMode As String, ByVal dt_start As Date, ByVal dt_end As Date, ByVal strCard As String, ByVal intcompId As Integer, Optional ByVal intPunch_Status As Integer = 0, Optional ByVal StrFrmType As String = "PUNCH_CORRECTION", Optional ByVal strDbType As String = "SQL")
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

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' The button text holds the state: edits and adds set it to "&Cancel", and a confirmed
            ' cancel sets it back to "E&xit".
            If btn_Exit.Text = "&Cancel" Then
                If MessageBox.Show("Are you sure to Cancel ?", "Please Confirm to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    btn_Exit.Text = "E&xit"
                    ' Returns Dt_EmpPunch to its state at the last AcceptChanges, which is the
                    ' last fill unless Save has already run.
                    Dt_EmpPunch.RejectChanges()
                Else
                    Exit Sub
                End If
            ElseIf btn_Exit.Text = "E&xit" Then
                Close()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Attendance_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellDoubleClick

    End Sub

    ''' <summary>
    ''' Checks and completes a cell edit. In raw-punch mode it keeps the punch time inside the range
    ''' and stamps the row as added or updated. In the other modes it keeps enter and out inside the
    ''' range and in order, copies the times into the punch-date columns, recomputes the minutes and
    ''' marks the row. A rejected value is replaced with the one captured before the edit.
    ''' </summary>
    Private Sub dgv_Attendance_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEndEdit
        Try
            Dim Ent_DT As Date
            Dim Out_DT As Date
            Dim Val_Days As Integer
            Dim Next_day As Integer
            Dim Val_minutes As Integer

            ' Edits made in code while loading are ignored.
            If blnload = True Then Exit Sub

            If strFormType.ToUpper = "RAWPUNCH" Then
                ' Runs only when CellValueChanged flagged a real change, so leaving a cell
                ' unchanged does not stamp the row.
                If blnValChange = True Then
                    btn_Save.Enabled = True
                    Ent_DT = dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value
                    ' Only the date part is compared, so any time on the last day of the range
                    ' passes.
                    If Ent_DT.Date > dt_Endval.Date Then
                        MessageBox.Show("Enter Time can not be greater than Selection Date", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value = vLastInDt
                        Ent_DT = vLastInDt
                        Exit Sub
                    End If

                    If Ent_DT.Date < dt_Startval.Date Then
                        MessageBox.Show("Enter Time can not be less than Selection Date", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value = vLastInDt
                        Ent_DT = vLastInDt
                        Exit Sub
                    End If

                    ' Position 4 is the punch-time column in the raw-punch layout.
                    If dgv_Attendance.CurrentCell.ColumnIndex = 4 Then
                        Dim Ent_DT1 As Date = CDate(dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value)
                        ' The download date becomes the current time and punch_month becomes the
                        ' punch's date as yyyy-MM-dd text.
                        dgv_Attendance.Item("att_punchdowndate", e.RowIndex).Value = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
                        dgv_Attendance.Item("punch_month", e.RowIndex).Value = Ent_DT1.ToString("yyyy-MM-dd")
                        ' Only rows added in the grid ("N") get their raw date moved with the
                        ' punch time; loaded rows keep the raw date as read.
                        If ((dgv_Attendance.Item("TagEdit", dgv_Attendance.CurrentRow.Index).Value = "N")) Then
                            dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value
                        End If

                        ' Rows added in the grid are marked "A"/"Added"; rows that came from the
                        ' database are marked "U"/"Updated".
                        If ((dgv_Attendance.Item("TagEdit", dgv_Attendance.CurrentRow.Index).Value = "N")) Then
                            dgv_Attendance.Rows(e.RowIndex).Cells("aprved_tag").Value = "A"
                            dgv_Attendance.Rows(e.RowIndex).Cells("AprvdPunchStatus").Value = "Added"
                            blnValChange = False
                        Else
                            dgv_Attendance.Rows(e.RowIndex).Cells("aprved_tag").Value = "U"
                            dgv_Attendance.Rows(e.RowIndex).Cells("AprvdPunchStatus").Value = "Updated"
                            blnValChange = False
                        End If
                    End If
                End If
                ' Ends raw-punch handling here; this also skips the reset of blnAdd at the end, so
                ' in raw-punch mode blnAdd keeps the value set by the last add.
                Exit Sub
            Else
                If blnValChange = True Then
                    btn_Save.Enabled = True
                    ' On the first enter-time edit after an add, out_time is set equal to
                    ' enter_time, so the new pair starts with zero minutes.
                    If dgv_Attendance.CurrentCell.ColumnIndex = 3 And blnAdd = True Then
                        dgv_Attendance.Item("out_time", e.RowIndex).Value = dgv_Attendance.Item("enter_time", e.RowIndex).Value
                    End If
                    Ent_DT = CDate(dgv_Attendance.Item("enter_time", e.RowIndex).Value)
                    Out_DT = CDate(dgv_Attendance.Item("out_time", e.RowIndex).Value)
                    ' Both times must fall on a date inside the range; each check restores the
                    ' captured value and stops.
                    If Ent_DT.Date > dt_Endval.Date Then
                        MessageBox.Show("Enter Time can not be greater than Selection Date", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgv_Attendance.Item("enter_time", e.RowIndex).Value = vLastInDt
                        Ent_DT = vLastInDt
                        Exit Sub
                    End If

                    If Out_DT.Date > dt_Endval.Date Then
                        MessageBox.Show("Out Time can not be greater than Selection Date", "Please check...Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastOutDt
                        Out_DT = vLastOutDt
                        Exit Sub
                    End If

                    ' An enter time before the range resets both enter and out to the captured
                    ' enter time.
                    If Ent_DT.Date < dt_Startval.Date Then
                        MessageBox.Show("Enter Time can not be less than Selection Date", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgv_Attendance.Item("enter_time", e.RowIndex).Value = vLastInDt
                        dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastInDt
                        Ent_DT = vLastInDt
                        Exit Sub
                    End If


                    If Out_DT.Date < dt_Startval.Date Then
                        MessageBox.Show("Out Time can not be less than Selection Date", "Please check...Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastOutDt
                        Out_DT = vLastOutDt
                        Exit Sub
                    End If


                    ' Position 3 is enter_time; the download and raw dates follow the enter time.
                    If dgv_Attendance.CurrentCell.ColumnIndex = 3 Then
                        dgv_Attendance.Item("att_punchdowndate", e.RowIndex).Value = dgv_Attendance.Item("enter_time", e.RowIndex).Value
                        dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = dgv_Attendance.Item("enter_time", e.RowIndex).Value
                        ' An enter time after the out time is reverted, and the two date columns
                        ' are set back to match.
                        If Out_DT < Ent_DT Then
                            MessageBox.Show("Enter Time can not be greater than Out Time", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            dgv_Attendance.Item("enter_time", e.RowIndex).Value = vLastInDt
                            Ent_DT = vLastInDt
                            dgv_Attendance.Item("att_punchdowndate", e.RowIndex).Value = Ent_DT
                            dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = Ent_DT
                            Exit Sub
                        End If
                    End If
                    Val_Days = dgv_Attendance.Item("row_order", e.RowIndex).Value
                    If dgv_Attendance.CurrentCell.ColumnIndex = 4 Or dgv_Attendance.CurrentCell.ColumnIndex = 3 Then
                        ' DateDiff by day counts calendar-day boundaries, not 24-hour spans: enter
                        ' 23:00 with out 00:30 the next day gives 1 and passes; enter 22:00 with
                        ' out 01:00 two days later gives 2, and out_time is reset to enter_time.
                        Dim DateDiff_value = DateDiff(DateInterval.Day, Ent_DT, Out_DT)
                        If DateDiff_value > 1 Then
                            MessageBox.Show("Out Time can not be greater than 1 Day", "Please check...Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            dgv_Attendance.Item("out_time", e.RowIndex).Value = dgv_Attendance.Item("enter_time", e.RowIndex).Value
                        End If
                        ' After an edit of either time, the download, punch and raw dates take the
                        ' out time.
                        dgv_Attendance.Item("att_punchdowndate", e.RowIndex).Value = dgv_Attendance.Item("out_time", e.RowIndex).Value
                        dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value = dgv_Attendance.Item("out_time", e.RowIndex).Value
                        dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = dgv_Attendance.Item("out_time", e.RowIndex).Value
                        ' An out time earlier than enter is rejected unless it is exactly
                        ' midnight; enter 22:00 with out 00:00 on the same day is kept.
                        If Out_DT < Ent_DT And (Out_DT.Hour <> 0 Or Out_DT.Minute <> 0) Then
                            MessageBox.Show("Out Time can not be Less than Enter Time", "Please Check..Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastOutDt
                            Out_DT = vLastOutDt
                            dgv_Attendance.Item("att_punchdowndate", e.RowIndex).Value = Out_DT
                            dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value = Out_DT
                            dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = Out_DT
                            Exit Sub
                        End If
                        If (Next_day > 0) Then
                            MessageBox.Show("Out Time can not be greater than Next Day Enter Time", "Please Check... Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastOutDt
                            Out_DT = vLastOutDt
                            Exit Sub
                        End If
                    End If
                    ' Re-reads both cells because the checks above may have changed out_time.
                    Ent_DT = CDate(dgv_Attendance.Item("enter_time", e.RowIndex).Value)
                    Out_DT = CDate(dgv_Attendance.Item("out_time", e.RowIndex).Value)
                    ' Minutes between enter and out: 09:00 to 17:30 gives 510.
                    Dim Date_vmin = DateDiff(DateInterval.Minute, Ent_DT, Out_DT)
                    Val_minutes = Date_vmin
                    ' The punch-correction grid keeps the minutes in total_minute and total_min;
                    ' the attendance grid keeps them in tot_min.
                    If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                        dgv_Attendance.Item("Total_minute", e.RowIndex).Value = Val_minutes
                        dgv_Attendance.Item("total_min", e.RowIndex).Value = Val_minutes
                    Else
                        dgv_Attendance.Item("tot_min", e.RowIndex).Value = Val_minutes
                    End If
                    Dim col_indx As Integer = dgv_Attendance.CurrentCell.ColumnIndex
                    Dim row_ind As Integer = dgv_Attendance.Item("Work_status", e.RowIndex).Value
                    ' Only edits of the enter or out position change the approval tag: "A" for a
                    ' row just added, "U" otherwise.
                    If col_indx = 3 Or col_indx = 4 Then
                        If blnAdd = True Then
                            dgv_Attendance.Rows(e.RowIndex).Cells("aprved_tag").Value = "A"
                        Else
                            dgv_Attendance.Rows(e.RowIndex).Cells("aprved_tag").Value = "U"
                        End If
                    End If
                    btn_Exit.Text = "&Cancel"
                End If
            End If
            ' Cleared after any checked edit, so only the first edit after an add counts as part
            ' of the add.
            blnAdd = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Flags a user change for CellEndEdit; changes made in code while loading are ignored.
    ''' </summary>
    Private Sub dgv_Attendance_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellValueChanged
        If blnload = True Then Exit Sub
        blnValChange = True
    End Sub

    ''' <summary>
    ''' When a time cell at position 3 or 4 starts editing, it takes its DateTimePicker, highlights
    ''' rows added in the grid and hooks the picker's ValueChanged. Positions 5 and 16 only get the
    ''' highlight.
    ''' </summary>
    Private Sub dgv_Attendance_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Attendance.EditingControlShowing
        Try
            If (Me.dgv_Attendance.CurrentCell.ColumnIndex = 3 Or Me.dgv_Attendance.CurrentCell.ColumnIndex = 4) Then
                ' The editing control for these positions is expected to be a DateTimePicker; any
                ' other control makes the cast throw and the Catch shows the error.
                DTPBox = CType(e.Control, DateTimePicker)
                If dgv_Attendance.Item("TagEdit", dgv_Attendance.CurrentRow.Index).Value = "N" Then
                    dgv_Attendance.Rows(dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                End If
                ' Removing before adding keeps one subscription when the same picker is shown
                ' again for another cell.
                RemoveHandler DTPBox.ValueChanged, AddressOf DateTimePic_ValueChanged
                AddHandler DTPBox.ValueChanged, AddressOf DateTimePic_ValueChanged
            End If
            If (Me.dgv_Attendance.CurrentCell.ColumnIndex = 5 Or Me.dgv_Attendance.CurrentCell.ColumnIndex = 16) Then
                If dgv_Attendance.Item("TagEdit", dgv_Attendance.CurrentRow.Index).Value = "N" Then
                    dgv_Attendance.Rows(dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' While the picker changes, the cell still holds its committed value; this copies it into
    ''' vLastInDt (and vLastOutDt outside raw-punch mode) as the value CellEndEdit restores on
    ''' rejection.
    ''' </summary>
    Private Sub DateTimePic_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If strFormType.ToUpper = "RAWPUNCH" Then
                ' A DBNull cell gives Nothing, which becomes the default Date; otherwise the
                ' cell's text is converted back to a Date.
                vLastInDt = IIf(IsDBNull(dgv_Attendance.Item("att_punchrecdate", dgv_Attendance.CurrentRow.Index).Value), Nothing, dgv_Attendance.Item("att_punchrecdate", dgv_Attendance.CurrentRow.Index).Value.ToString())
            Else
                vLastInDt = IIf(IsDBNull(dgv_Attendance.Item("enter_time", dgv_Attendance.CurrentRow.Index).Value), Nothing, dgv_Attendance.Item("enter_time", dgv_Attendance.CurrentRow.Index).Value.ToString())
                vLastOutDt = IIf(IsDBNull(dgv_Attendance.Item("out_time", dgv_Attendance.CurrentRow.Index).Value), Nothing, dgv_Attendance.Item("out_time", dgv_Attendance.CurrentRow.Index).Value.ToString())
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' F9 adds a row and F10 removes the current one, with separate column sets for the
    ''' punch-correction and raw-punch grids. Does nothing in view mode.
    ''' </summary>
    Private Sub dgv_Attendance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv_Attendance.KeyDown
        Try
            If blnView = True Then Exit Sub

            If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                If e.KeyCode = Keys.F9 Then
                    ' The new row is built from Dt_EmpPunch so it has that table's columns; it
                    ' joins the table only at InsertAt or Add.
                    Dim dr As DataRow = Dt_EmpPunch.NewRow()
                    If dgv_Attendance.RowCount > 0 Then
                        Dim row1 As DataGridViewRow = dgv_Attendance.CurrentRow
                        dr("emp_id") = row1.Cells("emp_id").Value
                        dr("punch_month") = row1.Cells("punch_month").Value
                        ' The new pair starts at the current row's out time, with both enter and
                        ' out set to it; att_punchrecdate takes the current row's enter time.
                        dr("enter_time") = row1.Cells("out_time").Value
                        dr("out_time") = row1.Cells("out_time").Value
                        dr("Dev_Id") = row1.Cells("Dev_Id").Value
                        dr("punch_tag") = "Manual"
                        dr("aprved_tag") = "A"
                        dr("card_no") = row1.Cells("card_no").Value
                        dr("comp_id") = row1.Cells("comp_id").Value
                        dr("dev_location") = row1.Cells("dev_location").Value
                        dr("apl_userid") = row1.Cells("apl_userid").Value
                        dr("att_punchdowndate") = row1.Cells("att_punchdowndate").Value
                        dr("att_punchrecdate") = row1.Cells("enter_time").Value
                        dr("dev_direction") = row1.Cells("dev_direction").Value
                        dr("dev_verify") = row1.Cells("dev_verify").Value
                        dr("punch_rawdate") = row1.Cells("punch_rawdate").Value
                        ' sno is one past the row count, and row_order one past the current row's;
                        ' with 12 rows and a current row_order of 5, the new row gets sno 13 and
                        ' row_order 6.
                        dr("sno") = Dt_EmpPunch.Rows.Count + 1
                        dr("row_order") = row1.Cells("row_order").Value + 1
                        dr("total_minute") = 0
                        ' Fixed values written into the half-day, work-status and work-id columns
                        ' of every added pair.
                        dr("I_half") = 1005
                        dr("II_half") = 1005
                        dr("work_status") = 1005
                        dr("work_id") = 1005
                        dr("total_min") = 0
                        dr("shift_groupid") = row1.Cells("shift_groupid").Value
                        dr("holiday_group") = row1.Cells("holiday_group").Value
                        dr("leave_group") = row1.Cells("leave_group").Value
                        dr("shift_id") = row1.Cells("shift_id").Value
                        dr("Remarks") = row1.Cells("Remarks").Value
                        dr("continu_work") = row1.Cells("continu_work").Value
                        dr("break_minute") = row1.Cells("break_minute").Value
                        dr("ot_minute") = 0
                        dr("shift_late_minute") = 0
                        dr("early_dep_minute") = 0
                        dr("apply_short_leave") = row1.Cells("apply_short_leave").Value
                        dr("day_status") = "Full Day"
                        dr("tran_id") = 0


                    Else
                        ' With an empty grid the row gets defaults from the range start and the
                        ' last device in Dt_Device, and is appended instead of inserted.
                        Dim Dev_Id As String = Dt_Device.Rows(Dt_Device.Rows.Count - 1)("dev_code")
                        Dim row1 As DataGridViewRow = dgv_Attendance.CurrentRow
                        dr("emp_id") = intEmployee_id
                        dr("punch_month") = dt_Startval
                        dr("enter_time") = dt_Startval
                        dr("out_time") = dt_Startval
                        dr("dev_id") = Dev_Id
                        dr("punch_tag") = "Manual"
                        dr("aprved_tag") = "A"
                        dr("card_no") = strcard_No
                        dr("comp_id") = intCompany_id
                        dr("dev_location") = 1
                        dr("apl_userid") = 0
                        dr("att_punchdowndate") = dt_Startval
                        dr("att_punchrecdate") = dt_Startval
                        dr("dev_direction") = "IN/OUT"
                        dr("dev_verify") = "Fp"
                        dr("punch_rawdate") = dt_Startval
                        dr("sno") = Dt_EmpPunch.Rows.Count + 1
                        dr("row_order") = Dt_EmpPunch.Rows.Count + 1
                        dr("total_minute") = 0
                        dr("I_half") = 1005
                        dr("II_half") = 1005
                        dr("work_status") = 1005
                        dr("work_id") = 1005
                        dr("total_min") = 0
                        dr("shift_groupid") = 0
                        dr("holiday_group") = 0
                        dr("leave_group") = 0
                        dr("shift_id") = 1
                        dr("Remarks") = ""
                        dr("continu_work") = ""
                        dr("break_minute") = 0
                        dr("ot_minute") = 0
                        dr("shift_late_minute") = 0
                        dr("early_dep_minute") = 0
                        dr("apply_short_leave") = ""
                        dr("day_status") = "Full Day"

                        Dt_EmpPunch.Rows.Add(dr)
                        btn_Save.Enabled = True
                        dgv_Attendance.Refresh()
                        dgv_Attendance.Focus()
                        ' blnAdd and blnValChange let the next CellEndEdit treat this row as new:
                        ' out_time is copied from enter_time and the row is marked "A".
                        blnValChange = True
                        blnAdd = True
                        btn_Exit.Text = "&Cancel"
                        dgv_Attendance.Rows(dgv_Attendance.RowCount - 1).DefaultCellStyle.BackColor = Color.LightBlue
                        Exit Sub
                    End If
                    ' Inserted at the current row's position, so the new row appears above the row
                    ' it was copied from.
                    Dt_EmpPunch.Rows.InsertAt(dr, dgv_Attendance.CurrentRow.Index)
                    btn_Save.Enabled = True
                    dgv_Attendance.Refresh()
                    dgv_Attendance.Item("enter_time", dgv_Attendance.CurrentRow.Index).Selected = True
                    dgv_Attendance.Focus()
                    blnValChange = True
                    blnAdd = True
                    btn_Exit.Text = "&Cancel"
                    dgv_Attendance.Rows(dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                ElseIf e.KeyCode = Keys.F10 And dgv_Attendance.Rows.Count > 0 Then
                    If (MessageBox.Show("Do You Want to Remove Selected Punch", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                        dgv_Attendance.Rows.RemoveAt((dgv_Attendance.CurrentCell.RowIndex))
                        dgv_Attendance.Refresh()
                        blnValChange = True
                    End If
                End If
            Else
                If e.KeyCode = Keys.F9 Then
                    Dim dr As DataRow = Dt_EmpPunch.NewRow()
                    If dgv_Attendance.RowCount > 0 Then
                        Dim row1 As DataGridViewRow = dgv_Attendance.CurrentRow
                        dr("punch_month") = row1.Cells("punch_month").Value
                        dr("emp_id") = row1.Cells("emp_id").Value
                        dr("card_number") = row1.Cells("card_number").Value
                        dr("att_punchdowndate") = row1.Cells("att_punchdowndate").Value
                        ' In the raw-punch grid the new punch copies the current row's punch time
                        ' and device; the user is expected to change the time before saving.
                        dr("att_punchrecdate") = row1.Cells("att_punchrecdate").Value
                        dr("dev_id") = row1.Cells("dev_id").Value
                        dr("dev_location") = row1.Cells("dev_location").Value
                        dr("dev_direction") = row1.Cells("dev_direction").Value
                        dr("punch_rawdate") = row1.Cells("punch_rawdate").Value
                        dr("dev_verify") = row1.Cells("dev_verify").Value
                        dr("punch_tag") = "Manual"
                        dr("aprved_tag") = "A"
                        dr("AprvdPunchStatus") = "Added"
                        dr("apl_userid") = row1.Cells("apl_userid").Value
                        dr("comp_id") = row1.Cells("comp_id").Value
                        dr("punch_img") = row1.Cells("punch_img").Value
                        dr("Remarks") = row1.Cells("Remarks").Value
                        dr("tran_id") = 0
                        dr("shift_id") = intShiftId
                        ' "N" marks the row as added in the grid, which gives it the highlight and
                        ' the "Added" status in CellEndEdit.
                        dr("TagEdit") = "N"
                        blnFirstTimeAdd = True
                    Else
                        ' On an empty raw-punch grid the device comes from the first row of
                        ' Dt_Device.
                        Dim Dev_Id As String = Dt_Device.Rows(0)("dev_code")
                        Dim row1 As DataGridViewRow = dgv_Attendance.CurrentRow
                        dr("punch_month") = dt_Startval
                        dr("emp_id") = intEmployee_id
                        dr("card_number") = strcard_No
                        dr("att_punchdowndate") = dt_Startval
                        dr("att_punchrecdate") = dt_Startval
                        dr("dev_id") = Dev_Id
                        dr("dev_location") = 1
                        dr("dev_direction") = "IN/OUT"
                        dr("punch_rawdate") = dt_Startval
                        dr("dev_verify") = "Fp"
                        dr("punch_tag") = "Manual"
                        dr("aprved_tag") = "A"
                        dr("AprvdPunchStatus") = "Added"
                        dr("apl_userid") = 0
                        dr("comp_id") = intCompany_id
                        dr("punch_img") = Convert.ToSingle(0)
                        dr("Remarks") = ""
                        dr("tran_id") = 0
                        dr("shift_id") = intShiftId
                        dr("TagEdit") = "N"
                        blnFirstTimeAdd = True
                        Dt_EmpPunch.Rows.Add(dr)
                        btn_Save.Enabled = True
                        dgv_Attendance.Refresh()
                        dgv_Attendance.Focus()
                        blnAdd = True
                        btn_Exit.Text = "&Cancel"
                        dgv_Attendance.Rows(dgv_Attendance.RowCount - 1).DefaultCellStyle.BackColor = Color.LightBlue
                        Exit Sub
                    End If
                    ' Inserted just below the current row, and the punch-time cell of that new
                    ' position is selected for editing.
                    Dt_EmpPunch.Rows.InsertAt(dr, dgv_Attendance.CurrentRow.Index + 1)
                    btn_Save.Enabled = True
                    dgv_Attendance.Refresh()
                    dgv_Attendance.Item("att_punchrecdate", dgv_Attendance.CurrentRow.Index + 1).Selected = True
                    dgv_Attendance.Focus()
                    blnAdd = True
                    btn_Exit.Text = "&Cancel"
                    dgv_Attendance.Rows(dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                ElseIf e.KeyCode = Keys.F10 And dgv_Attendance.Rows.Count > 0 Then
                    If (MessageBox.Show("Do You Want to Remove Selected Punch", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                        dgv_Attendance.Rows.RemoveAt((dgv_Attendance.CurrentCell.RowIndex))
                        dgv_Attendance.Refresh()
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Saves after a Yes/No/Cancel prompt. Yes writes the grid with the path for the current form
    ''' type and closes the form; No closes without saving; Cancel keeps the form open. Each path
    ''' builds its date filters in the text format of its database type.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim Value As Integer
        Try
            Value = MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If Value = vbYes Then
                df = New MyProgress
                df.show_data("Please Wait ...Record Saving")
                Dim Arr_sql(2) As String
                Dim Sql_Genis As String = ""
                Dim strTableName As String
                ' Name of the staging table the punch-correction path fills and then drops.
                strTableName = ModMain.Create_RandomTableName
                If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                    ' An empty punch-correction grid only deletes the employee's device punches in
                    ' the range, from 00:00:00 on the first day to 23:59:59 on the last, and
                    ' returns without the staging steps.
                    If dgv_Attendance.RowCount = 0 Then
                        If strDatabaseType.ToUpper = "SQL" Then
                            strSql = "delete from tran_deviceattrec where emp_id=" & intEmployee_id.ToString & " " & _
                        "and  Att_PunchRecDate between '" & dt_Startval.ToString("MM/dd/yyyy") & " 00:00:00'  and  '" & dt_Endval.ToString("MM/dd/yyyy") & " 23:59:59'"
                        ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                            strSql = "delete from tran_deviceattrec where emp_id=" & intEmployee_id.ToString & _
                        " and  cdate(Att_PunchRecDate) between  cdate('" & dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59')"
                        Else
                            strSql = "delete from tran_deviceattrec where emp_id=" & intEmployee_id.ToString & " " & _
                        "and  Att_PunchRecDate between  To_Date('" & dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS')   "
                        End If

                        Using oBCL As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDatabaseType)
                            Try
                                oBCL.ExecuteQry(strSql, strDatabaseType)
                                Exit Sub
                            Catch ex As Exception
                                MessageBox.Show(ex.Message.ToString)
                                Exit Sub
                            End Try
                        End Using
                    End If
                    ' These four columns are removed from Dt_EmpPunch before it is bulk-inserted
                    ' into the staging table below.
                    Dt_EmpPunch.Columns.Remove("sno")
                    Dt_EmpPunch.Columns.Remove("row_order")
                    Dt_EmpPunch.Columns.Remove("holiday_group")
                    Dt_EmpPunch.Columns.Remove("leave_group")
                    Dt_EmpPunch.AcceptChanges()
                    If strDatabaseType.ToUpper = "SQL" Then
                        strSql = "delete from tran_deviceattrec where emp_id=" & intEmployee_id.ToString & " " & _
                       "and  Att_PunchRecDate between '" & dt_Startval.ToString("MM/dd/yyyy") & " 00:00:00'  and  '" & dt_Endval.ToString("MM/dd/yyyy") & " 23:59:59'"
                        ' Drops any table with the staging name, then creates it empty with the
                        ' columns of tran_dailyattrec plus tran_id; the condition 1=2 matches no
                        ' row, so only the structure is copied.
                        Sql_Genis = "if  exists (select * from sysobjects where name='" & strTableName & "') begin drop table " & strTableName & " end  " & _
            " select *,0 as tran_id into " & strTableName & " from tran_dailyattrec where 1=2 "
                        Using oBCL As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDatabaseType)
                            Try
                                oBCL.ExecuteQry(Sql_Genis, strDatabaseType)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message.ToString)
                            End Try
                        End Using
                    Else
                        If strDatabaseType.ToUpper = "ACCESS" Then
                            strSql = "delete from tran_deviceattrec where emp_id=" & intEmployee_id.ToString & _
                            " and  cdate(Att_PunchRecDate) between  cdate('" & dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59')"

                            ' For "ACCESS" an existing staging table is dropped first, and select
                            ' ... into with 1=2 then creates it empty.
                            If TableExist(strTableName, G_ConString, "SQL") = True Then
                                Using oBCL As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDatabaseType)
                                    Try
                                        oBCL.ExecuteQry("DROP TABLE " & strTableName & "", strDatabaseType)
                                    Catch ex As Exception
                                        MessageBox.Show(ex.Message.ToString)
                                    End Try
                                End Using
                            End If
                            Sql_Genis = "select * into " & strTableName & " from tran_dailyattrec where 1=2"
                            Using oBCL As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDatabaseType)
                                Try
                                    oBCL.ExecuteQry(Sql_Genis, strDatabaseType)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message.ToString)
                                End Try
                            End Using
                        Else
                            strSql = "delete from tran_deviceattrec where emp_id=" & intEmployee_id.ToString & " " & _
                            "and  Att_PunchRecDate between  To_Date('" & dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS')"
                            ' For the third database type the staging name and the range, reduced
                            ' to dates, are handed to DML_Punch.
                            Using oBCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "PUNCH_CORRECTION", strDatabaseType, 1)
                                oBCL.DML_Punch(strTableName, CDate(dt_Startval.ToString("dd/MM/yyyy")), CDate(dt_Endval.ToString("dd/MM/yyyy")), strDatabaseType, 0)
                            End Using
                        End If
                    End If
                    Using oBCL As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        ' BulkInsert_tran receives the rows, the staging table name and the delete
                        ' statement built above. Assigning its Boolean result to the Integer Value
                        ' gives -1 for True and 0 for False, so the test below passes only on
                        ' success.
                        Dim Result As Boolean = oBCL.BulkInsert_tran(Dt_EmpPunch, strTableName, strSql, strDatabaseType)
                        Value = Result
                        If Value > 0 Or Value = -1 Then
                            If strDatabaseType.ToUpper = "SQL" Then
                                ' Each staged pair becomes up to two device punches: the first
                                ' insert writes in_time, the second writes out_time unless that
                                ' time is already stored for the employee in the range, and the
                                ' batch then drops the staging table. Pairs 09:00-13:00 and
                                ' 13:00-18:00 give 09:00 and 13:00, then only 18:00, so three
                                ' punches. Each punch takes shift_id from the employees table.
                                strSql = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,Punch_Img,tran_id,shift_id) " & _
                                "select distinct a.Punch_month,a.Emp_id,a.Card_Number,a.Att_PunchDownDate, a.in_time as Att_PunchRecDate,a.Dev_Id,a.Dev_Location,a.Dev_Direction,a.Punch_RawDate," & _
                                "a.Dev_Verify,a.Punch_Tag,a.Aprved_Tag,a.Apl_userid,a.comp_id,a.remarks,0x as punch_img,isnull(tran_id,0),b.shift_id from " & strTableName & " a" & _
                            " inner join employees b on a.emp_id=b.employee_id" & _
                                " where a.emp_id=" & intEmployee_id.ToString & " and Att_PunchRecDate between '" & dt_Startval.ToString("MM/dd/yyyy") & " 00:00:00' and '" & dt_Endval.ToString("MM/dd/yyyy") & " 23:59:59' " & _
                            "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,Punch_Img,tran_id,shift_id) " & _
                            "select distinct a.Punch_month,a.Emp_id,a.Card_Number,a.Att_PunchDownDate, a.out_time as Att_PunchRecDate,a.Dev_Id,a.Dev_Location,a.Dev_Direction,a.Punch_RawDate," & _
                                "a.Dev_Verify,a.Punch_Tag,a.Aprved_Tag,a.Apl_userid,a.comp_id,a.remarks,0x as punch_img,isnull(tran_id,0),b.shift_id from " & strTableName & " a" & _
                            " inner join employees b on a.emp_id=b.employee_id" & _
                                " where a.emp_id=" & intEmployee_id.ToString & " and a.out_time not in (select Att_PunchRecDate from tran_deviceattrec b where b.emp_id=a.emp_id and Att_PunchRecDate between '" & dt_Startval.ToString("MM/dd/yyyy") & " 00:00:00' and '" & dt_Endval.ToString("MM/dd/yyyy") & " 23:59:59' ) drop table " & strTableName & " "

                                Using oBCL1 As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDatabaseType)
                                    Try
                                        ' A failed batch shows its error in ExecuteQry, which then
                                        ' returns False, so the success message shows only on True.
                                        If oBCL1.ExecuteQry(strSql, strDatabaseType) Then MessageBox.Show(("Punch Updated For Selected Employee" & "...!"), "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Catch ex As Exception
                                        MessageBox.Show(ex.Message.ToString)
                                    End Try
                                End Using
                            Else
                                If strDatabaseType.ToUpper = "ACCESS" Then
                                    ' Same two inserts and drop as for "SQL", run as three
                                    ' statements; here tran_id is always written as 0.
                                    Arr_sql(0) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tran_id,shift_id) " & _
                                     "select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate," & _
                                     "Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,a.comp_id,remarks,0 as tran_id,b.shift_id from " & strTableName & " a inner join employees b on a.emp_id=b.employee_id where emp_id=" & intEmployee_id.ToString & " and  cdate(Att_PunchRecDate) between  cdate('" & dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59') "


                                    Arr_sql(1) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate," & _
                                              "Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tran_id,shift_id) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate," & _
                                              "Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,a.comp_id,remarks,0 as tran_id,b.shift_id from " & strTableName & " a inner join employees b on a.emp_id=b.employee_id where a.emp_id=" & intEmployee_id.ToString & "  " & _
                                              " and  cdate(out_time) not in (select cdate(Att_PunchRecDate) from tran_deviceattrec b where b.emp_id=a.emp_id and cdate(Att_PunchRecDate) between  cdate('" & dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59') )"
                                    Arr_sql(2) = "drop table " & strTableName & ""

                                    Using oBCL1 As New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                                        Try
                                            ' The two inserts and the drop are run together by
                                            ' Execute_Multiple_Tran, which returns False when one
                                            ' fails. The success message shows only on True.
                                            If oBCL1.Execute_Multiple_Tran(Arr_sql, strDatabaseType) = False Then Throw New Exception("Insert" + " Employee Punch Failed")
                                            df.Dispose()
                                            MessageBox.Show(("Punch Updated For Selected Employee" & "...!"), "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message.ToString)
                                        End Try
                                    End Using
                                Else
                                    ' The second insert here skips out times already stored in the
                                    ' month and year of the range start, rather than within the
                                    ' range.
                                    Arr_sql(0) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate," & _
                                      "Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate," & _
                                      "Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks from " & strTableName & " where emp_id=" & intEmployee_id.ToString & " and  Att_PunchRecDate between  To_Date('" & dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS')"
                                    Arr_sql(1) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate," & _
                                      "Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate," & _
                                      "Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks from " & strTableName & " a where a.emp_id=" & intEmployee_id.ToString & "  " & _
                                      " and  out_time not in (select Att_PunchRecDate from tran_deviceattrec b where b.emp_id=a.emp_id and to_char(Att_PunchRecDate,'mm')=" & dt_Startval.Month.ToString & " " & _
                                      " and  to_char(Att_PunchRecDate,'yyyy')=" & dt_Startval.Year.ToString & ")"
                                    Arr_sql(2) = "drop table " & strTableName & ""

                                    Using oBCL1 As New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                                        Try
                                            If oBCL1.Execute_Multiple_Tran(Arr_sql, strDatabaseType) = False Then Throw New Exception("Insert" + " Employee Punch Failed")
                                            df.Dispose()
                                            MessageBox.Show(("Punch Updated For Selected Employee" & "...!"), "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message.ToString)
                                        End Try
                                    End Using
                                End If
                            End If
                        Else
                            ' Failure path: with an empty grid it returns silently; otherwise it
                            ' reports the failed insert.
                            If dgv_Attendance.RowCount = 0 Then Exit Sub
                            df.Dispose()
                            MessageBox.Show(("Insert" + " Employee Punch Failed"), "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using



                ElseIf strFormType.ToUpper = "RAWPUNCH" Then
                    Dim Dt_clone As New DataTable
                    ' Marks every row unchanged before the checks, so after this point Cancel no
                    ' longer undoes the grid edits.
                    Dt_EmpPunch.AcceptChanges()
                    Dim VarDateTime As Date
                    Dim varDuplicat As Object
                    For I As Integer = 0 To Dt_EmpPunch.Rows.Count - 1
                        VarDateTime = CDate(Dt_EmpPunch.Rows(I)("Att_PunchRecDate"))
                        ' Any punch whose time of day is exactly 00:00:00 stops the save; a row
                        ' added with a date and no time set away from midnight has to be edited
                        ' first.
                        If VarDateTime.ToString("HH:mm:ss") = "00:00:00" Then
                            df.Dispose()
                            MessageBox.Show(("PunchTime should be greater then 00:00:00"), "Please Provide PunchTime", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    Next
                    ' The copy drops AprvdPunchStatus and TagEdit, which exist only for the grid,
                    ' and is checked and written instead of Dt_EmpPunch.
                    Dt_clone = Dt_EmpPunch.Copy
                    Dt_clone.Columns.Remove("AprvdPunchStatus")
                    Dt_clone.Columns.Remove("TagEdit")
                    For I As Integer = 0 To Dt_clone.Rows.Count - 1
                        VarDateTime = CDate(Dt_clone.Rows(I)("Att_PunchRecDate"))
                        ' Counts rows whose punch time equals this row's time; two rows at the
                        ' same 08:30:00 give 2, and the save stops on the first duplicate found.
                        varDuplicat = Convert.ToInt32(Dt_clone.Compute("Count(Emp_id)", "Att_PunchRecDate='" & VarDateTime & "'"))
                        If varDuplicat > 1 Then
                            df.Close()
                            MessageBox.Show(("PunchTime : " & VarDateTime & " Found Duplicate"), "Please Remove Duplicate Punch", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' The highlight check uses the current grid row, not the duplicate
                            ' row.
                            If dgv_Attendance.Item("TagEdit", dgv_Attendance.CurrentRow.Index).Value = "N" Then
                                dgv_Attendance.Rows(dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                            End If
                            Exit Sub
                        End If
                    Next

                    ' Delete covering the employee's device punches from the first day at 00:00:00
                    ' to the last at 23:59:59, handed to BulkInsert_tran with the rows for
                    ' tran_deviceattrec.
                    If strDatabaseType.ToUpper = "SQL" Then
                        strSql = "delete from tran_deviceattrec where emp_id=" & intEmployee_id.ToString & " " & _
                       "and  Att_PunchRecDate between '" & dt_Startval.ToString("MM/dd/yyyy") & " 00:00:00'  and  '" & dt_Endval.ToString("MM/dd/yyyy") & " 23:59:59' "
                    ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                        strSql = "delete from tran_deviceattrec where emp_id=" & intEmployee_id.ToString & _
                       " and  cdate(Att_PunchRecDate) between cdate('" & dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59') "
                    Else
                        strSql = "delete from tran_deviceattrec where emp_id=" & intEmployee_id.ToString & " " & _
                       "and  Att_PunchRecDate between  To_Date('" & dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS')"
                    End If

                    Using oBCLDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        Value = oBCLDevice.BulkInsert_tran(Dt_clone, "tran_deviceattrec", strSql, strDatabaseType)
                        ' Value holds the Boolean result as -1 or 0, and True compares equal to
                        ' -1.
                        If Value = True Then
                            df.Dispose()
                            MessageBox.Show(("Punch Updated For Selected Employee" & "...!"), "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                        Else
                            If dgv_Attendance.RowCount = 0 Then Exit Sub
                            df.Dispose()
                            MessageBox.Show(("Insert" + " Employee Punch Failed"), "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using


                ElseIf strFormType.ToUpper = "ATTENDANCE_PROCESS" Then
                    If strDatabaseType.ToUpper = "SQL" Then
                        ' For "SQL" the attendance delete compares in_time as yyyy-MM-dd text, so
                        ' whole days from start to end are matched.
                        strSql = "delete from finalday_attendance where emp_id=" & intEmployee_id.ToString & " " & _
                        "and  convert(varchar(10),in_time,120) between '" & dt_Startval.ToString("yyyy-MM-dd") & "'  and  '" & dt_Endval.ToString("yyyy-MM-dd") & "'  "
                    ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                        strSql = "delete from finalday_attendance where emp_id=" & intEmployee_id.ToString & " " & _
                        "and  cdate(in_time) between '" & dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00'  and  '" & dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59'  "

                    Else
                        strSql = "delete from finalday_attendance where emp_id=" & intEmployee_id.ToString & _
                       " and  in_time between  To_Date('" & dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS')"

                    End If
                    ' The "Employee Name" column from the ATTENDANCE_PROCESS result is removed
                    ' before the insert into finalday_attendance; without that column the line
                    ' throws and nothing is written.
                    Dt_EmpPunch.Columns.Remove("Employee Name")
                    Using oBCLDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)

                        Value = oBCLDevice.BulkInsert_tran(Dt_EmpPunch, "finalday_attendance", strSql, strDatabaseType)
                        ' True is stored as -1, so the test is against True, and the count is the
                        ' rows handed to the insert.
                        If Value = True Then
                            MessageBox.Show("Total " & Dt_EmpPunch.Rows.Count & " Days Updated For Selected Employee" & "...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show(("Insert" + " Employee Attendance Failed"), "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End If
                ' Closes the form after every save path that did not return early.
                Me.Close()
            ElseIf Value = vbNo Then
                ' No closes without writing; Cancel only resets the button text and keeps the form
                ' open.
                btn_Exit.Text = "E&xit"
                df.Dispose()
                Me.Close()
            ElseIf Value = vbCancel Then
                btn_Exit.Text = "E&xit"
                df.Dispose()
            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills out-times in the punch-correction grid, which must have enter_time, out_time and
    ''' total_minute. For each row, strDate is the out date plus the in time of day. strd is the
    ''' picker's value, whose date is the day it was set, so only its time of day is compared: when
    ''' it is later, out_time becomes the out date at the picker's hour and minute. Example: in and
    ''' out both at 09:15 with the picker at 18:00 gives out 18:00 and a total of 525.
    ''' </summary>
    Private Sub btn_AutoCorrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AutoCorrect.Click
        Dim strd As DateTime
        Dim i As Integer
        Dim dIn_Time As Date
        Dim dt_In_Time As Date
        Dim dtout_Time As Date
        Dim dtout_Time1 As Date
        Dim total_minute As Integer
        Dim strDate As String
        Dim sdate As String
        Try
            If MessageBox.Show("Do You Wish To Auto Correct For Out Punch....?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                strd = dtp_AutoTime.Value
                For i = 0 To dgv_Attendance.RowCount - 1
                    sdate = ""
                    ' Read for each row but then replaced only on the rows that change.
                    total_minute = dgv_Attendance.Item("total_minute", i).Value
                    dIn_Time = dgv_Attendance.Item("enter_time", i).Value
                    ' Takes six characters from position 10 of the enter time's default text; for
                    ' text with a 10-character date followed by a space and the time, this gives
                    ' the hour and minute with a leading space, such as " 09:15".
                    strDate = dIn_Time.ToString.Substring(10, 6)
                    dtout_Time1 = CDate(dgv_Attendance.Item("out_time", i).Value)
                    sdate = dtout_Time1.Date.ToString("dd/MM/yyyy")
                    strDate = sdate & " " & strDate
                    If strd.TimeOfDay > CDate(strDate).TimeOfDay Then
                        ' Builds the new out time as the out date plus the picker's hour and
                        ' minute with 00 seconds; the parts are not zero-padded, so 18 and 5 give
                        ' "18:5:00".
                        sdate = sdate & " " & strd.Hour.ToString & ":" & strd.Minute.ToString & ":00"
                        dgv_Attendance.Item("out_time", i).Value = CDate(sdate)
                        dt_In_Time = CDate(dgv_Attendance.Item("enter_time", i).Value)
                        dtout_Time = CDate(dgv_Attendance.Item("out_time", i).Value)
                        Dim total_min = DateDiff(DateInterval.Minute, dt_In_Time, dtout_Time)
                        dgv_Attendance.Item("total_minute", i).Value = total_min
                    End If
                Next i
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' In punch-correction mode a new punch type refilters the pairs by reloading the grid; in
    ''' raw-punch mode the selection is ignored.
    ''' </summary>
    Private Sub ddl_punchType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_punchType.SelectedIndexChanged
        Try
            If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                ' Setting the index during Load returns here, so the grid is not filled twice.
                If blnload = True Then Exit Sub
                intPunchType = ddl_punchType.SelectedIndex
                Fill_Punch_Grid()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Draws a one-pixel blue rectangle around the form's edge on each paint of the form itself.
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
    ''' Wired to Resize so the whole form repaints and the border is redrawn at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Releasing capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows handle the
    ''' press as a press on the title bar, so dragging the header panel or label moves the form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Menu version of F9. The punch-correction branch matches F9 except that an empty grid gives
    ''' dev_location "1" and an empty dev_verify. The raw-punch branch does not check view mode and,
    ''' on an empty grid, takes the last device in Dt_Device instead of the first.
    ''' </summary>
    Private Sub NewAltNToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewAltNToolStripMenuItem.Click
        Try
            If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                If blnView = True Then Exit Sub

                Dim dr As DataRow = Dt_EmpPunch.NewRow()
                If dgv_Attendance.RowCount > 0 Then
                    Dim row1 As DataGridViewRow = dgv_Attendance.CurrentRow
                    dr("emp_id") = row1.Cells("emp_id").Value
                    dr("punch_month") = row1.Cells("punch_month").Value
                    dr("enter_time") = row1.Cells("out_time").Value
                    dr("out_time") = row1.Cells("out_time").Value
                    dr("dev_id") = row1.Cells("dev_id").Value
                    dr("punch_tag") = "Manual"
                    dr("aprved_tag") = "A"
                    dr("card_no") = row1.Cells("card_no").Value
                    dr("comp_id") = row1.Cells("comp_id").Value
                    dr("dev_location") = row1.Cells("dev_location").Value
                    dr("apl_userid") = row1.Cells("apl_userid").Value
                    dr("att_punchdowndate") = row1.Cells("att_punchdowndate").Value
                    dr("att_punchrecdate") = row1.Cells("enter_time").Value
                    dr("dev_direction") = row1.Cells("dev_direction").Value
                    dr("dev_verify") = row1.Cells("dev_verify").Value
                    dr("punch_rawdate") = row1.Cells("punch_rawdate").Value
                    dr("sno") = Dt_EmpPunch.Rows.Count + 1
                    dr("row_order") = row1.Cells("row_order").Value + 1
                    dr("total_minute") = 0
                    dr("I_half") = 1005
                    dr("II_half") = 1005
                    dr("work_status") = 1005
                    dr("work_id") = 1005
                    dr("total_min") = 0
                    dr("shift_groupid") = row1.Cells("shift_groupid").Value
                    dr("holiday_group") = row1.Cells("holiday_group").Value
                    dr("leave_group") = row1.Cells("leave_group").Value
                    dr("shift_id") = row1.Cells("shift_id").Value
                    dr("Remarks") = row1.Cells("Remarks").Value
                    dr("continu_work") = row1.Cells("continu_work").Value
                    dr("break_minute") = row1.Cells("break_minute").Value
                    dr("ot_minute") = 0
                    dr("shift_late_minute") = 0
                    dr("early_dep_minute") = 0
                    dr("apply_short_leave") = row1.Cells("apply_short_leave").Value
                    dr("day_status") = "Full Day"
                    dr("tran_id") = 0

                    ' Inserted at the current row's position, above the row it was copied from, as
                    ' with F9.
                    Dt_EmpPunch.Rows.InsertAt(dr, dgv_Attendance.CurrentRow.Index)
                    btn_Save.Enabled = True
                    dgv_Attendance.Refresh()
                    dgv_Attendance.Item("enter_time", dgv_Attendance.CurrentRow.Index).Selected = True
                    dgv_Attendance.Focus()
                    blnValChange = True
                    blnAdd = True
                    btn_Exit.Text = "&Cancel"
                    dgv_Attendance.Rows(dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    Dim Dev_Id As String = Dt_Device.Rows(Dt_Device.Rows.Count - 1)("dev_code")
                    Dim row1 As DataGridViewRow = dgv_Attendance.CurrentRow
                    dr("emp_id") = intEmployee_id
                    dr("punch_month") = dt_Startval
                    dr("enter_time") = dt_Startval
                    dr("out_time") = dt_Startval
                    dr("dev_id") = Dev_Id
                    dr("punch_tag") = "Manual"
                    dr("aprved_tag") = "A"
                    dr("card_no") = strcard_No
                    dr("comp_id") = intCompany_id
                    dr("dev_location") = "1"
                    dr("apl_userid") = 0
                    dr("att_punchdowndate") = dt_Startval
                    dr("att_punchrecdate") = dt_Startval
                    dr("dev_direction") = "IN/OUT"
                    dr("dev_verify") = ""
                    dr("punch_rawdate") = dt_Startval
                    dr("sno") = Dt_EmpPunch.Rows.Count + 1
                    dr("row_order") = Dt_EmpPunch.Rows.Count + 1
                    dr("total_minute") = 0
                    dr("I_half") = 1005
                    dr("II_half") = 1005
                    dr("work_status") = 1005
                    dr("work_id") = 1005
                    dr("total_min") = 0
                    dr("shift_groupid") = 0
                    dr("holiday_group") = 0
                    dr("leave_group") = 0
                    dr("shift_id") = 1
                    dr("Remarks") = ""
                    dr("continu_work") = ""
                    dr("break_minute") = 0
                    dr("ot_minute") = 0
                    dr("shift_late_minute") = 0
                    dr("early_dep_minute") = 0
                    dr("apply_short_leave") = ""
                    dr("day_status") = "Full Day"

                    Dt_EmpPunch.Rows.Add(dr)
                    btn_Save.Enabled = True
                    dgv_Attendance.Refresh()
                    dgv_Attendance.Focus()
                    blnValChange = True
                    blnAdd = True
                    btn_Exit.Text = "&Cancel"
                    If dgv_Attendance.RowCount > 0 Then dgv_Attendance.Rows(dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                    Exit Sub
                End If
            Else
                Dim dr As DataRow = Dt_EmpPunch.NewRow()
                If dgv_Attendance.RowCount > 0 Then
                    Dim row1 As DataGridViewRow = dgv_Attendance.CurrentRow
                    dr("punch_month") = row1.Cells("punch_month").Value
                    dr("emp_id") = row1.Cells("emp_id").Value
                    dr("card_number") = row1.Cells("card_number").Value
                    dr("att_punchdowndate") = row1.Cells("att_punchdowndate").Value
                    dr("att_punchrecdate") = row1.Cells("att_punchrecdate").Value
                    dr("dev_id") = row1.Cells("dev_id").Value
                    dr("dev_location") = row1.Cells("dev_location").Value
                    dr("dev_direction") = row1.Cells("dev_direction").Value
                    dr("punch_rawdate") = row1.Cells("punch_rawdate").Value
                    dr("dev_verify") = row1.Cells("dev_verify").Value
                    dr("punch_tag") = "Manual"
                    dr("aprved_tag") = "A"
                    dr("AprvdPunchStatus") = "Added"
                    dr("apl_userid") = row1.Cells("apl_userid").Value
                    dr("comp_id") = row1.Cells("comp_id").Value
                    dr("punch_img") = row1.Cells("punch_img").Value
                    dr("Remarks") = row1.Cells("Remarks").Value
                    dr("tran_id") = 0
                    dr("shift_id") = intShiftId
                    dr("TagEdit") = "N"
                    blnFirstTimeAdd = True
                Else
                    Dim Dev_Id As String = Dt_Device.Rows(Dt_Device.Rows.Count - 1)("dev_code")
                    Dim row1 As DataGridViewRow = dgv_Attendance.CurrentRow
                    dr("punch_month") = dt_Startval
                    dr("emp_id") = intEmployee_id
                    dr("card_number") = strcard_No
                    dr("att_punchdowndate") = dt_Startval
                    dr("att_punchrecdate") = dt_Startval
                    dr("dev_id") = Dev_Id
                    dr("dev_location") = 1
                    dr("dev_direction") = "IN/OUT"
                    dr("punch_rawdate") = dt_Startval
                    dr("dev_verify") = "Fp"
                    dr("punch_tag") = "Manual"
                    dr("aprved_tag") = "A"
                    dr("AprvdPunchStatus") = "Added"
                    dr("apl_userid") = 0
                    dr("comp_id") = intCompany_id
                    dr("punch_img") = Convert.ToSingle(0)
                    dr("Remarks") = ""
                    dr("tran_id") = 0
                    dr("shift_id") = intShiftId
                    dr("TagEdit") = "N"
                    blnFirstTimeAdd = True
                    Dt_EmpPunch.Rows.Add(dr)
                    btn_Save.Enabled = True
                    dgv_Attendance.Refresh()
                    dgv_Attendance.Focus()
                    blnAdd = True
                    btn_Exit.Text = "&Cancel"
                    dgv_Attendance.Rows(dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                    Exit Sub
                End If
                ' Inserted just below the current row, with its punch-time cell selected, as with
                ' F9.
                Dt_EmpPunch.Rows.InsertAt(dr, dgv_Attendance.CurrentRow.Index + 1)
                btn_Save.Enabled = True
                dgv_Attendance.Refresh()
                dgv_Attendance.Item("att_punchrecdate", dgv_Attendance.CurrentRow.Index + 1).Selected = True
                dgv_Attendance.Focus()
                blnAdd = True
                btn_Exit.Text = "&Cancel"
                If dgv_Attendance.RowCount > 0 Then dgv_Attendance.Rows(dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Menu version of F10: it removes the current row from the grid and the bound table after
    ''' confirmation; it does not check view mode or set blnValChange.
    ''' </summary>
    Private Sub DeleteAltDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAltDToolStripMenuItem.Click
        Try
            If dgv_Attendance.Rows.Count = 0 Then Exit Sub
            If (MessageBox.Show("Do You Want to Remove Selected Punch", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                dgv_Attendance.Rows.RemoveAt((dgv_Attendance.CurrentCell.RowIndex))
                dgv_Attendance.Refresh()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Export_Click(sender As System.Object, e As System.EventArgs) Handles btn_Export.Click
        Try
            ' Exports the grid's rows under the title "Employee Manual Punch", using the export
            ' panel, label and progress bar on the form.
            ExportData_FromGrid(dgv_Attendance, "Employee Manual Punch", lbl_proPer, pro_Export, pnl_Export, "")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches between the two punch layouts: index 0 sets punch-correction mode and loads pairs,
    ''' any other index sets raw-punch mode and loads single punches. The change of strFormType
    ''' redirects every later handler and the save.
    ''' </summary>
    Private Sub ddl_EntryMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_EntryMode.SelectedIndexChanged
        Try
            ' Setting the index during Load returns here, so the grid Load fills is not filled a
            ' second time.
            If blnload = True Then Exit Sub
            If ddl_EntryMode.SelectedIndex = 0 Then
                strFormType = "PUNCH_CORRECTION"
                Fill_Punch_Grid()
            Else
                strFormType = "RAWPUNCH"
                Fill_Grid_RawPunch()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
End Class
