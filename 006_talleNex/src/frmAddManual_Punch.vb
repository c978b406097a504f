' Lets an operator set manual In and Out punches for the employees in strEmp_Id on one selected
' date, or edit that date's processed attendance, and then writes the result to the database. The
' constructor only records the mode, date, report type, form type and database type. Load fills
' the device list, then either the punch grid or the attendance grid, and locks the form in VIEW
' mode. Apply copies the two top time pickers into every row, cell edits are checked and totalled
' per row, and Save stages the rows in a scratch table before moving them into the punch or
' attendance tables. The flags blnLoad, blnEdit and blnView, the date pair dt_Startval and
' dt_Endval, and the saved vLastInDt and vLastOutDt are shared by these handlers, so the order in
' which they run matters.
Imports System
Imports System.Runtime.InteropServices
Imports CustomGridView
Imports BCLWorkforce
Imports System.Text
''' <summary>
''' The grid is always bound to Dt_Attendance. Most data access here passes strDatabaseType and
''' branches on SQL, ACCESS or a third database type whose statements use To_Date and to_char.
''' </summary>
Public Class frmAddManual_Punch

    ''' <summary>
    ''' Rows bound to dgv_Attendance. Fill_Punch_Grid accepts this table's changes once it is
    ''' loaded, and Cancel's RejectChanges returns the table to that state.
    ''' </summary>
    Dim Dt_Attendance As New DataTable
    Dim Dt_Device As New DataTable
    Dim Dt_DayStatus As New DataTable
    Dim DT_LEAVE_OD As New DataTable
    ''' <summary>
    ''' Filled once per grid row during a SQL save. Only its first row is read, for the
    ''' FindStartDate and FindEndDate flags.
    ''' </summary>
    Dim Dt_CheckExist As New DataTable
    Dim strSql As String
    Dim strCallType, strFormType As String
    ''' <summary>
    ''' blnLoad is True while Load runs, and CellEnter and CellEndEdit return at once while it is
    ''' set, so binding the grid does not trigger their checks. blnEdit or blnView decides whether
    ''' entering a cell copies that row's times into the top pickers.
    ''' </summary>
    Dim blnLoad, blnNew, blnEdit, blnView As Boolean
    ''' <summary>
    ''' Date range passed to the stored procedures. Load sets both to the selected date, so each
    ''' list covers one day. Save later overwrites both with grid row times, and the later steps of
    ''' Save use those values.
    ''' </summary>
    Dim dt_Startval, dt_Endval As Date
    Dim strEmployee_Id As String
    Dim intDev_id As Integer
    Dim intReportType As Integer
    Dim strEmp_Id As String
    ''' <summary>
    ''' Hold the current row's In and Out times, captured on each key press in a date picker cell.
    ''' CellEndEdit writes them back when it rejects an edit.
    ''' </summary>
    Dim vLastInDt, vLastOutDt As Date
    ''' <summary>
    ''' The editing control of the date cell currently being edited. EditingControlShowing replaces
    ''' it each time a date cell enters edit mode.
    ''' </summary>
    Dim DTPBox As DateTimePicker
    Dim Arr_DayStatus As New ArrayList
    Dim ArrWorkDay As New ArrayList
    Dim intRow, intColumn As Integer
    ''' <summary>
    ''' Device code taken from the selected device item. Apply and Save write it into each row's
    ''' dev_id.
    ''' </summary>
    Dim strDev_Code As String
    Dim strDatabaseType As String
    Dim df As New MyProgress()
    ''' <summary>
    ''' strTableName names the scratch table that Save creates, fills and drops. strSqlCreate
    ''' carries that table's create and drop statements.
    ''' </summary>
    Dim strTableName, strSqlCreate As String

    ''' <summary>
    ''' These Win32 calls are used only by the header MouseDown handler, to let the user move the
    ''' form.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' WM_NCLBUTTONDOWN is the Windows message for a left button press outside the client area, and
    ''' HT_CAPTION is the hit-test code for the caption bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1, HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' The device list is loaded before any grid. If the device table is empty, the form closes
    ''' before either attendance query runs.
    ''' </summary>
    Private Sub frmAddManual_Punch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            Call ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            ' Start is set equal to end, so both stored procedure calls ask for the selected day
            ' only. Both pickers and the label also start on that date.
            dt_Startval = dt_Endval
            dtp_InTime.Value = dt_Endval
            dtp_OutTime.Value = dt_Endval
            lbl_SelectedDate.Text = "Selected Date : " & CStr(dtp_OutTime.Value.Date)
            Call Fill_DeviceCombo_DataTable()
            If cboDeviceName.Items.Count = 0 Then
                MessageBox.Show("Device Not Found....", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
                Exit Sub
            End If
            ' ToUpper makes the form type check case-insensitive. Any value other than
            ' PUNCH_CORRECTION gets the attendance-process grid.
            If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                Call Fill_Punch_Grid()
            Else
                Call Fill_AttendanceProcess_Grid()
            End If
            ' VIEW locks the grid, pickers, device list, Save and Apply, but Export stays usable.
            ' Any other call type starts in edit mode with Save and Export off. Apply turns both
            ' on, and an edited cell turns on Save only.
            If strCallType.ToUpper = "VIEW" Then
                blnView = True
                dgv_Attendance.ReadOnly = True
                btn_Save.Enabled = False
                dtp_InTime.Enabled = False
                dtp_OutTime.Enabled = False
                cboDeviceName.Enabled = False
                btn_Apply.Enabled = False
            Else
                btn_Save.Enabled = False
                btn_Export.Enabled = False
                blnEdit = True
            End If
            ' This is cleared only after the grid and mode flags are set. If an exception stops
            ' Load earlier, blnLoad stays True and the grid handlers keep returning early.
            blnLoad = False
            ' The border is drawn on every paint. Each resize invalidates the whole form, so the
            ' border is redrawn at the new size.
            AddHandler Me.Paint, AddressOf Me.BorderPaint
            AddHandler Me.Resize, AddressOf Me.Invalidate
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the DAY_STATUS master and appends every disp_name to Arr_DayStatus. The list is not
    ''' cleared first, so a second call repeats each name.
    ''' </summary>
    Private Sub FillDayStatus()
        Dim Intrec As Integer
        Try
            Using Objmaster As New BCLCommonMaster(G_ConString, "DAY_STATUS", strDatabaseType, 1)
                Dt_DayStatus = Objmaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            For Intrec = 0 To Dt_DayStatus.Rows.Count - 1
                Arr_DayStatus.Add(Dt_DayStatus.Rows(Intrec)("disp_name"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the PUNCH_DAILY result for strEmp_Id from dt_Startval to dt_Endval with intReportType,
    ''' binds it, and lays out the columns by name. Save, Apply and CellEndEdit later read these
    ''' same column names, such as enter_time, out_time, punch_rawdate, total_min and total_minute.
    ''' </summary>
    Private Sub Fill_Punch_Grid()
        Dim dtPunch As DataTable
        Dim dtEnter As Date
        Try
            dtPunch = New DataTable
            Using ObjMastersql As New BCLCommonMaster(G_ConString, "PUNCH_DAILY", strDatabaseType, 1)
                dtPunch = ObjMastersql.Execute_StoredProcedure(strEmp_Id, dt_Startval, dt_Endval, intReportType, strDatabaseType, 0, "").Tables("Attendance_info")
            End Using
            ' If either flag is already set when this runs, only rows whose total_minute is 0 are
            ' kept. ToTable then copies just the visible rows into a new Dt_Attendance.
            If blnNew Or blnEdit Then
                dtPunch.DefaultView.RowFilter = "total_minute=0"
            End If
            Dt_Attendance = dtPunch.DefaultView.ToTable()
            ' Setting Nothing first detaches the earlier table before the new one is bound.
            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_Attendance
            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"
            dgv_Attendance.CreateTextBox("punch_month", "punch_month", 0, True)
            dgv_Attendance.CreateTextBox("emp_id", "emp_id", 0, False)
            dgv_Attendance.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_Attendance.CreateTextBox("card_no", "Card No", 85, True, True)
            dgv_Attendance.CreateTextBox("Employee Name", "Employee Name", 160, True, True)
            dgv_Attendance.CreateDatePicker("enter_time", "In Time", 160, False, True, "dd/MM/yyyy HH:mm:sss")
            dgv_Attendance.CreateDatePicker("out_time", "Out Time", 160, False, True, "dd/MM/yyyy HH:mm:sss")
            dgv_Attendance.CreateTextBox("total_min", "Total Minute", 90, True, True)
            dgv_Attendance.CreateTextBox("att_punchdowndate", "att_punchdowndate", 0, True)
            dgv_Attendance.CreateTextBox("Att_PunchRecDate", "Att_PunchRecDate", 0, True)
            dgv_Attendance.CreateTextBox("dev_id", "dev_id", 0, True)
            dgv_Attendance.CreateTextBox("dev_location", "dev_location", 0, True)
            dgv_Attendance.CreateTextBox("dev_direction", "dev_direction", 0, True)
            dgv_Attendance.CreateTextBox("punch_rawdate", "punch_rawdate", 0, True)
            dgv_Attendance.CreateTextBox("dev_verify", "dev_verify", 0, True)
            dgv_Attendance.CreateTextBox("punch_tag", "dev_id", 0, True)
            dgv_Attendance.CreateTextBox("aprved_tag", "dev_id", 0, True)
            dgv_Attendance.CreateTextBox("apl_userid", "apl_userid", 0, True)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", 0, True)
            dgv_Attendance.CreateTextBox("I_half", "I_half", 100, True)
            dgv_Attendance.CreateTextBox("II_half", "II_half", 100, True)
            dgv_Attendance.CreateTextBox("work_status", "work_status", 0, True)
            dgv_Attendance.CreateTextBox("continu_work", "work_status", 0, True)
            dgv_Attendance.CreateTextBox("shift_groupid", "shift_groupid", 0, True)
            dgv_Attendance.CreateTextBox("shift_name", "Shift", 80, True, True)
            dgv_Attendance.CreateTextBox("shift_id", "shift_id", 0, True)
            dgv_Attendance.CreateTextBox("break_minute", "break_minute", 0, True)
            dgv_Attendance.CreateTextBox("ot_minute", "ot_minute", 0, True)
            dgv_Attendance.CreateTextBox("shift_late_minute", "shift_late_minute", 0, True)
            dgv_Attendance.CreateTextBox("early_dep_minute", "early_dep_minute", 0, True)
            dgv_Attendance.CreateTextBox("apply_short_leave", "apply_short_leave", 0, True)
            dgv_Attendance.CreateTextBox("Remarks", "Remarks", 200, False, True)
            dgv_Attendance.CreateTextBox("total_minute", "Total Minute", 0, True)
            dgv_Attendance.CreateTextBox("holiday_group", "holiday_group", 0, True)
            dgv_Attendance.CreateTextBox("leave_group", "leave_group", 0, True)
            dgv_Attendance.CreateTextBox("work_id", "work_id", 0, True)
            dgv_Attendance.CreateTextBox("day_status", "day_status", 0, True)
            ' An In Time that already has a nonzero hour or minute is made read-only, so only rows
            ' whose In Time is at midnight can be typed into. For example, 09:15 locks the cell,
            ' while 00:00 leaves it editable. Apply still writes all rows through the grid.
            For intRow = 0 To dgv_Attendance.Rows.Count - 1
                dtEnter = CDate(dgv_Attendance.Item("enter_time", intRow).Value)
                If dtEnter.Hour Or dtEnter.Minute > 0 Then
                    dgv_Attendance.Rows(intRow).Cells("enter_time").ReadOnly = True
                End If
            Next
            dgv_Attendance.MultiSelect = False
            dgv_Attendance.Columns("Remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dim dgvcolmn As DataGridViewColumn
            For Each dgvcolmn In dgv_Attendance.Columns
                dgvcolmn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Marks the loaded rows as unchanged. Apply and cell edits then show up as
            ' modifications, and Cancel rolls back to this point.
            Dt_Attendance.AcceptChanges()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the ATTENDANCE_PROCESS result for the same date range, always with report type 0. It
    ''' then sets up combos for work status, day status, device and shift, so stored ids are shown
    ''' by their names from the master tables.
    ''' </summary>
    Private Sub Fill_AttendanceProcess_Grid()
        Try
            ' These three names feed the Day Status combo. They are appended on every call, so a
            ' second call would list each one twice.
            ArrWorkDay.Add("Full Day")
            ArrWorkDay.Add("Half Day")
            ArrWorkDay.Add("Qtr Day")
            Using ObjMastersql As New BCLCommonMaster(G_ConString, "ATTENDANCE_PROCESS", strDatabaseType, 1)
                Dt_Attendance = ObjMastersql.Execute_StoredProcedure(strEmp_Id, dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")
            End Using
            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_Attendance
            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"
            dgv_Attendance.CreateTextBox("Att_month", "punch_month", 0, True)
            dgv_Attendance.CreateTextBox("emp_id", "emp_id", 0, False)
            dgv_Attendance.CreateTextBox("card_number", "Card No", 100, True, True)
            dgv_Attendance.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_Attendance.CreateDatePicker("enter_time", "Enter Time", 130, False, True, "dd/MM/yyyy HH:mm")
            dgv_Attendance.CreateDatePicker("out_time", "Out Time", 130, False, True, "dd/MM/yyyy HH:mm")
            ' strDatabaseType.Substring(0, 1) passes only the first letter of the database type.
            ' An empty type string would throw here, and the catch below would show the message.
            dgv_Attendance.CreateCombo("work_id", "Work Status", "emp_common_master", "disp_name", "id", G_ConString, "  where tag_type='leavetype' or  tag_type='daystatus' order by id desc", 100, False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateCombo("day_status", "Day Status", CType(ArrWorkDay, ArrayList), 70, False, True)
            dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "Dev_name", "dev_id", G_ConString, " where dev_id<>0", 100, False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateTextBox("Remarks", "Remarks", 200, False, True)
            dgv_Attendance.CreateTextBox("tot_min", "Total Minute", 90, True, True)
            dgv_Attendance.CreateTextBox("punch_tag", "dev_id", 0, True)
            dgv_Attendance.CreateTextBox("aprved_tag", "dev_id", 0, True)
            dgv_Attendance.CreateTextBox("apl_userid", "apl_userid", 0, True)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", 0, True)
            dgv_Attendance.CreateTextBox("work_status", "work_status", 0, True)
            dgv_Attendance.CreateTextBox("continu_work", "work_status", 0, True)
            dgv_Attendance.CreateTextBox("shift_groupid", "shift_groupid", 0, True)
            dgv_Attendance.CreateCombo("shift_id", "Shift", "shift_master", "disp_name", "id", G_ConString, "  where id <1000 order by id desc", 100, True, False, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateTextBox("break_minute", "break_minute", 0, True)
            dgv_Attendance.CreateTextBox("ot_minute", "OT", 70, True, True)
            dgv_Attendance.CreateTextBox("shift_late_minute", "Late Minute", 100, True, True)
            dgv_Attendance.CreateTextBox("early_dep_minute", "Early Depart.", 100, True, True)
            dgv_Attendance.CreateTextBox("apply_short_leave", "apply_short_leave", 0, True)

            dgv_Attendance.MultiSelect = False
            dgv_Attendance.DefaultCellStyle.BackColor = Color.White
            dgv_Attendance.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

            Dim dgvcolmn As DataGridViewColumn
            For Each dgvcolmn In dgv_Attendance.Columns
                dgvcolmn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads all devices into the multi-column combo and selects the first one, so Save and Apply
    ''' have a code to read whenever any device exists. An empty list is what makes Load close the
    ''' form.
    ''' </summary>
    Private Sub Fill_DeviceCombo_DataTable()
        Try
            Dt_Device = New DataTable
            Using ObjDevice As New BCLDevice(G_ConString, 0, strDatabaseType)

                Dt_Device = ObjDevice.GetDevice(strDatabaseType).Tables("Device")
            End Using
            cboDeviceName.Items.Clear()
            cboDeviceName.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            With cboDeviceName
                ' Save and Apply read SelectedItem.Col4 and use it as the device code, so Dev_Code
                ' must stay fourth in this list. The designer's ColumnWidth gives that fourth
                ' column a width of 0.
                .SourceDataString = New String(3) {"Dev_Name", "Dev_Location", "company_nm", "Dev_Code"}
                .SourceDataTable = Dt_Device
            End With
            If cboDeviceName.Items.Count > 0 Then
                cboDeviceName.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Only stores the call arguments, and InitializeComponent runs last. The grids are filled
    ''' later, in Load. dt_SelecteDate becomes the end date, which Load also copies to the start
    ''' date. strEmp_Id is taken from strstaticTable. Without optional arguments, the form runs as
    ''' PUNCH_CORRECTION against SQL.
    ''' </summary>
    Public Sub New(ByVal strCallMode As String, ByVal dt_SelecteDate As Date, ByVal strBuild_Emp_id As StringBuilder, Optional ByVal intRep_Type As Integer = 0, Optional ByVal strFrmType As String = "PUNCH_CORRECTION", Optional ByVal strDbtype As String = "SQL")
        strCallType = strCallMode
        dt_Endval = dt_SelecteDate
        strEmp_Id = strstaticTable
        intReportType = intRep_Type
        strFormType = strFrmType
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The button's caption doubles as state: CellEndEdit switches it to &amp;Cancel after an In or
    ''' Out edit. In that state, Yes rolls Dt_Attendance back to its last accepted rows and restores
    ''' the E&amp;xit caption. Otherwise the button asks before closing the form.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Dim objDlgChoice As MsgBoxResult
        If btn_Exit.Text.Trim.ToUpper = "&CANCEL" Then
            objDlgChoice = MessageBox.Show("Are you sure to Cancel ?", "Please Confirm to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If (objDlgChoice = DialogResult.Yes) Then
                Dt_Attendance.RejectChanges()
                btn_Exit.Text = "E&xit"
            End If
        Else
            If (MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Close), GetCaption(Caption.Close), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Yes saves, No closes the form without saving, and Cancel returns to the form.
    ''' PUNCH_CORRECTION stages the rows in a scratch table and moves them punch by punch into
    ''' tran_deviceattrec. ATTENDANCE_PROCESS replaces finalday_attendance rows directly. Both paths
    ''' end with Exit Sub.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim Intrec As Integer
        Try
            ' A device must be chosen, because its code and location are written into every staged
            ' row.
            If Not cboDeviceName.Text.Trim() = "" Then
                Dim objMsg_Save As Integer
                objMsg_Save = CType(MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question), MsgBoxResult)
                If objMsg_Save = MsgBoxResult.Yes Then
                    df = New MyProgress
                    df.show_data("Please Wait ...Record Saving")
                    Dim intDevid_Loc As Integer
                    strTableName = Create_RandomTableName()
                    Dim arrsql(2) As String
                    strDev_Code = cboDeviceName.SelectedItem.Col4
                    ' Looks up the chosen device row to get its location id. If no row matches,
                    ' intDevid_Loc stays 0, and 0 is written as each row's dev_location.
                    Dim drg As DataRow() = Dt_Device.Select("dev_code='" & strDev_Code & "'")
                    If drg.Length > 0 Then
                        intDevid_Loc = CType(drg(0)("dev_location_id"), Integer)
                    End If
                    ' Every row is checked before anything is written, and the first In or Out
                    ' time of exactly 00:00:00 stops the save. For example, 00:00:00 fails, but
                    ' 00:00:01 passes because the seconds are compared too. After the loop,
                    ' dt_Startval and dt_Endval hold the last row's times.
                    For Intrec = 0 To dgv_Attendance.Rows.Count - 1
                        dt_Startval = CDate(dgv_Attendance.Item("enter_time", Intrec).Value)
                        dt_Endval = CDate(dgv_Attendance.Item("out_time", Intrec).Value)
                        If dt_Startval.ToString("HH:mm:ss") = "00:00:00" Then
                            df.Dispose()
                            MessageBox.Show("Intime should be greater then 00:00:00", "Please Provide Intime", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If
                        If dt_Endval.ToString("HH:mm:ss") = "00:00:00" Then
                            df.Dispose()
                            MessageBox.Show("Outtime should be greater then 00:00:00", "Please Provide Outtime", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If
                    Next
                    If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                        If strDatabaseType.ToUpper = "SQL" Then
                            ' First drops any leftover table of the same name. Then SELECT INTO
                            ' with a condition that is never true copies tran_dailyattrec's
                            ' columns but no rows, which gives an empty scratch table of the same
                            ' shape.
                            strSqlCreate = "if  exists (select * from sysobjects where name='" & strTableName & "') begin drop table " & strTableName & " end " & "  select * into " & strTableName & " from tran_dailyattrec where 1=2 "
                            Using Objscmd As New BCLCreateDatabase(G_ConString, strDatabaseType)
                                Try
                                    Objscmd.ExecuteQry(strSqlCreate, strDatabaseType)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message.ToString)
                                End Try
                            End Using
                        ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                            ' Access has no inline existence test, so the table is dropped through
                            ' ModMain before the same structure-only SELECT INTO runs.
                            Call ModMain.Drop_Table(strTableName, strDatabaseType)
                            strSqlCreate = "select * into " & strTableName & " from tran_dailyattrec where 1=2"
                            Using Objscmd As New BCLCreateDatabase(G_ConString, strDatabaseType)
                                Try
                                    Objscmd.ExecuteQry(strSqlCreate, strDatabaseType)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message.ToString)
                                End Try
                            End Using
                        Else
                            ' For the third database type, DML_Punch prepares the scratch table.
                            ' It receives the last row's In and Out dates, with the time removed
                            ' by the dd/MM/yyyy round trip.
                            Using Objmaster As New BCLCommonMaster(G_ConString, "PUNCH_CORRECTION", strDatabaseType, 1)
                                Objmaster.DML_Punch(strTableName, CDate(dt_Startval.ToString("dd/MM/yyyy")), CDate(dt_Endval.ToString("dd/MM/yyyy")), strDatabaseType, 0)
                            End Using
                        End If

                        Dim dtAttBulk As New DataTable
                        Dim intEmp_id As Integer
                        ' dtAttBulk is a new table of the rows as the grid shows them, edits
                        ' included, so the columns removed below stay in the grid's data source.
                        ' Remove throws when a column is absent, so the PUNCH_DAILY result must
                        ' contain all five names.
                        dtAttBulk = Dt_Attendance.DefaultView.ToTable()
                        dtAttBulk.Columns.Remove("holiday_group")
                        dtAttBulk.Columns.Remove("leave_group")
                        dtAttBulk.Columns.Remove("Employee Code")
                        dtAttBulk.Columns.Remove("Employee Name")
                        dtAttBulk.Columns.Remove("shift_name")

                        ' Every staged row gets the same device code, device location and Full Day
                        ' status. punch_rawdate is set to the Out picker's value, not to the row's
                        ' own times.
                        For Intrec = 0 To dtAttBulk.Rows.Count - 1

                            dtAttBulk.Rows(Intrec)("dev_id") = strDev_Code
                            dtAttBulk.Rows(Intrec)("punch_rawdate") = dtp_OutTime.Value
                            dtAttBulk.Rows(Intrec)("day_status") = "Full Day"
                            dtAttBulk.Rows(Intrec)("dev_location") = intDevid_Loc
                        Next
                        Using Objrdaact As New BCLDevice(G_ConString, 0, strDatabaseType)
                            ' BulkInsert_tran receives this delete statement for the scratch table
                            ' together with the rows to insert.
                            strSql = "delete from  " & strTableName & ""
                            Dim Int_rec As Integer = CInt(Objrdaact.BulkInsert_tran(dtAttBulk, strTableName, strSql, strDatabaseType))
                            ' A positive count or -1 counts as success. Any other result skips the
                            ' per-row moves and leaves the form open.
                            If Int_rec > 0 Or Int_rec = -1 Then
                                ' Each grid row is moved separately, with its own employee id and
                                ' its own In and Out times. These overwrite dt_Startval and
                                ' dt_Endval again.
                                For Intrec = 0 To dgv_Attendance.RowCount - 1
                                    intEmp_id = CType(dgv_Attendance.Item("emp_id", Intrec).Value, Integer)
                                    dt_Startval = CDate(dgv_Attendance.Item("enter_time", Intrec).Value)
                                    dt_Endval = CDate(dgv_Attendance.Item("out_time", Intrec).Value)

                                    If strDatabaseType.ToUpper = "SQL" Then
                                        Using ObjMasterData As New BCLCommonMaster(G_ConString, "CHECK_EXISTDATA", strDatabaseType, 1)
                                            ' The first returned row's FindStartDate and
                                            ' FindEndDate flags decide, separately for the In and
                                            ' the Out punch, whether a matching Tran_DeviceAttRec
                                            ' row is updated or a delete and insert is run
                                            ' instead.
                                            Dt_CheckExist = ObjMasterData.Execute_StoredProcedure(CStr(intEmp_id), CDate(dt_Startval.ToString("yyyy-MM-dd HH:mm:ss")), CDate(dt_Endval.ToString("yyyy-MM-dd HH:mm:ss")), intReportType, strDatabaseType, 0, "").Tables("Attendance_info")
                                        End Using

                                        ' When the flag is 1, the stored punch at exactly the In
                                        ' time is updated in place from the scratch row, so no
                                        ' second copy of it is added.
                                        If Dt_CheckExist.Rows(0)("FindStartDate") = 1 Then 'Find Same time 
                                            'Update existing record 
                                            strSql = "Update a set a.Emp_id=b.Emp_id,a.Card_Number=b.Card_Number,a.Att_PunchRecDate=b.in_time," & _
                                            "a.Dev_Id=b.Dev_Id,a.Dev_Location=b.Dev_Location,a.Dev_Direction=b.Dev_Direction," & _
                                            "a.Punch_RawDate=b.in_time,a.Dev_Verify=b.Dev_Verify,a.Apl_userid=b.Apl_userid," & _
                                            "a.comp_id=b.comp_id,a.remarks=b.remarks  from Tran_DeviceAttRec a inner join   " & strTableName & "  b on b.emp_id=a.Emp_id" & _
                                             " and a.Att_PunchRecDate=b.in_time and b.in_time='" & dt_Startval.ToString("MM/dd/yyyy HH:mm:ss") & "'  and  b.emp_id =" & intEmp_id.ToString & " "
                                            Using Objscmd As New BCLCreateDatabase(G_ConString, strDatabaseType)
                                                Try
                                                    Objscmd.ExecuteQry(strSql, strDatabaseType)
                                                Catch ex As Exception
                                                    MessageBox.Show(ex.Message.ToString)
                                                End Try
                                            End Using
                                        Else 'Delete the all data during that period
                                            ' Otherwise, the stored punch matching the In time is
                                            ' deleted first. This literal leaves out seconds, so
                                            ' an In Time of 09:15:40 is matched as 09:15. Then the
                                            ' scratch row is inserted with shift_id taken from
                                            ' employees, Aprved_Tag forced to 'A', and Punch_month
                                            ' set to the yyyy-mm-dd text that style 120 cut to ten
                                            ' characters gives.
                                            strSql = "delete from tran_deviceattrec where Att_PunchRecDate in( '" & dt_Startval.ToString("MM/dd/yyyy HH:mm") & "')  and emp_id =" & intEmp_id.ToString & "  "
                                            strSql = strSql & " insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,Punch_Img,tran_id,shift_id) select distinct  Convert(varchar(10),Att_PunchRecDate,120),Emp_id,Card_Number,GETDATE(), in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,in_time as Punch_RawDate,Dev_Verify,Punch_Tag,'A',Apl_userid,a.comp_id,remarks,0x as Punch_Img,0 as tran_id,b.shift_id from " & strTableName & " a inner join employees b on a.emp_id=b.employee_id where  in_time = '" & dt_Startval.ToString("MM/dd/yyyy HH:mm:ss") & "'  and  emp_id =" & intEmp_id.ToString & "  "
                                            Using Objscmd As New BCLCreateDatabase(G_ConString, strDatabaseType)
                                                Try
                                                    Objscmd.ExecuteQry(strSql, strDatabaseType)
                                                Catch ex As Exception
                                                    MessageBox.Show(ex.Message.ToString)
                                                End Try
                                            End Using

                                        End If

                                        ' The Out punch goes through the same choice, using
                                        ' out_time and dt_Endval.
                                        If Dt_CheckExist.Rows(0)("FindEndDate") = 1 Then
                                            'Update existing record 
                                            strSql = "Update a set a.Emp_id=b.Emp_id,a.Card_Number=b.Card_Number,a.Att_PunchRecDate=b.out_time," & _
                                            "a.Dev_Id=b.Dev_Id,a.Dev_Location=b.Dev_Location,a.Dev_Direction=b.Dev_Direction," & _
                                            "a.Punch_RawDate=b.out_time,a.Dev_Verify=b.Dev_Verify,a.Apl_userid=b.Apl_userid," & _
                                            "a.comp_id=b.comp_id,a.remarks=b.remarks  from Tran_DeviceAttRec a inner join   " & strTableName & "  b on b.emp_id=a.Emp_id" & _
                                             " and a.Att_PunchRecDate=b.out_time and b.out_time='" & dt_Endval.ToString("MM/dd/yyyy HH:mm:ss") & "'  and  b.emp_id =" & intEmp_id.ToString & " "
                                            Using Objscmd As New BCLCreateDatabase(G_ConString, strDatabaseType)
                                                Try
                                                    Objscmd.ExecuteQry(strSql, strDatabaseType)
                                                Catch ex As Exception
                                                    MessageBox.Show(ex.Message.ToString)
                                                End Try
                                            End Using
                                        Else
                                            strSql = "delete from tran_deviceattrec where Att_PunchRecDate in('" & dt_Endval.ToString("MM/dd/yyyy HH:mm") & "')  and emp_id =" & intEmp_id.ToString & "  "
                                            ' This insert also skips an Out time already stored
                                            ' for the employee in the same month and year as the
                                            ' Out date.
                                            strSql = strSql & " insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,Punch_Img,tran_id,shift_id) select distinct  Convert(varchar(10),Att_PunchRecDate,120),Emp_id,Card_Number,GETDATE(), out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,out_time as Punch_RawDate,Dev_Verify,Punch_Tag,'A',Apl_userid,a.comp_id,remarks,0x as Punch_Img,0 as tran_id,b.shift_id from " & strTableName & " a inner join employees b on a.emp_id=b.employee_id where  out_time = '" & dt_Endval.ToString("MM/dd/yyyy HH:mm:ss") & "' and emp_id =" & intEmp_id.ToString & "   and  out_time not in (select Att_PunchRecDate from tran_deviceattrec b where b.emp_id=a.emp_id and month(b.Punch_month)=" & CStr(dt_Endval.Month) & " and year(b.Punch_month)=" & CStr(dt_Endval.Year) & ")  "
                                            Using Objscmd As New BCLCreateDatabase(G_ConString, strDatabaseType)
                                                Try
                                                    Objscmd.ExecuteQry(strSql, strDatabaseType)
                                                Catch ex As Exception
                                                    MessageBox.Show(ex.Message.ToString)
                                                End Try
                                            End Using
                                        End If
                                    ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                        ' Access runs three statements through
                                        ' Execute_Multiple_Tran. The first deletes both punches.
                                        ' The second inserts In punches whose Att_PunchRecDate
                                        ' runs from the start of the In date to the end of the Out
                                        ' date. The third inserts Out punches not already stored
                                        ' in the In date's month.
                                        arrsql(0) = "delete from tran_deviceattrec where cdate(Att_PunchRecDate) in( cdate('" & dt_Startval.ToString("yyyy/MM/dd HH:mm") & "'),cdate('" & dt_Endval.ToString("yyyy/MM/dd HH:mm") & "'))  and emp_id =" & intEmp_id.ToString & "  "
                                        arrsql(1) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tran_id,shift_id) select distinct  format(in_time,'yyyy-mm-dd') as Punch_month,Emp_id,Card_Number,Now() as Att_PunchDownDate, in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,in_time as Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,a.comp_id,iif(isnull(remarks),'',remarks),0 as tran_id,b.shift_id from " & strTableName & " a inner join employees b on a.emp_id=b.employee_id where emp_id=" & intEmp_id.ToString & " and  cdate(Att_PunchRecDate) between  cdate('" & dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59') "
                                        arrsql(2) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tran_id,shift_id) select distinct  format(in_time,'yyyy-mm-dd') as Punch_month,Emp_id,Card_Number,Now() as Att_PunchDownDate, out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,out_time as Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,a.comp_id,iif(isnull(remarks),'',remarks),0 as tran_id,b.shift_id from " & strTableName & " a inner join employees b on a.emp_id=b.employee_id where a.emp_id=" & intEmp_id.ToString & "   and  cdate(out_time) not in (select cdate(Att_PunchRecDate) from tran_deviceattrec b where b.emp_id=a.emp_id and month(b.Att_PunchRecDate)=" & dt_Startval.Month.ToString & "  and  year(b.Att_PunchRecDate)=" & dt_Startval.Year.ToString & ")  "
                                        Using Objscmd As New BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                                            Try
                                                Objscmd.Execute_Multiple_Tran(arrsql, strDatabaseType)
                                            Catch ex As Exception
                                                MessageBox.Show(ex.Message.ToString)
                                            End Try
                                        End Using
                                    Else
                                        ' The third database type runs the same three steps with
                                        ' To_Date and dd-MM-yyyy literals. Here the inserts copy
                                        ' Punch_month and Att_PunchDownDate from the scratch row
                                        ' and join no employees table, so shift_id is not written.
                                        arrsql(0) = "delete from tran_deviceattrec where Att_PunchRecDate in ( To_Date('" & dt_Startval.ToString("dd-MM-yyyy HH:mm:ss") & "','DD-MM-YYYY HH24:MI:SS'),To_Date('" & dt_Endval.ToString("dd-MM-yyyy HH:mm:ss") & "','DD-MM-YYYY HH24:MI:SS') )  and emp_id =" & intEmp_id.ToString & "  "
                                        arrsql(1) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks from " & strTableName & " where emp_id=" & intEmp_id.ToString & " and  Att_PunchRecDate between  To_Date('" & dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS')"
                                        arrsql(2) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks from " & strTableName & " a where a.emp_id=" & intEmp_id.ToString & "   and  out_time not in (select Att_PunchRecDate from tran_deviceattrec b where b.emp_id=a.emp_id and to_char(Att_PunchRecDate,'mm')=" & dt_Startval.Month.ToString & "  and  to_char(Att_PunchRecDate,'yyyy')=" & dt_Startval.Year.ToString & ")"
                                        Using Objscmd As New BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                                            Try
                                                Objscmd.Execute_Multiple_Tran(arrsql, strDatabaseType)
                                            Catch ex As Exception
                                                MessageBox.Show(ex.Message.ToString)
                                            End Try
                                        End Using
                                    End If
                                Next

                                ' The drop runs once, after every row has been moved. The message
                                ' and Close follow.
                                strSqlCreate = "drop table " & strTableName & ""
                                Using Objscmd As New BCLCreateDatabase(G_ConString, strDatabaseType)
                                    Try
                                        Objscmd.ExecuteQry(strSqlCreate, strDatabaseType)
                                    Catch ex As Exception
                                        MessageBox.Show(ex.Message.ToString)
                                    End Try
                                End Using
                                df.Dispose()
                                MessageBox.Show("Punch Updated For Selected Employee...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Me.Close()
                            End If
                        End Using
                        Exit Sub
                    End If
                    ' Deletes finalday_attendance rows for every id in strEmp_Id whose in_time
                    ' date, as yyyy-mm-dd text, lies between the dates of dt_Startval and
                    ' dt_Endval, both ends included. At this point those two hold the last grid
                    ' row's In and Out times. All grid rows are then bulk inserted.
                    If strFormType.ToUpper = "ATTENDANCE_PROCESS" Then
                        strSql = "delete from finalday_attendance where emp_id in(" & strEmp_Id & ") and  convert(varchar(10),in_time,120) between '" & dt_Startval.ToString("yyyy-MM-dd") & "'  and  '" & dt_Endval.ToString("yyyy-MM-dd") & "'  "
                        Using Objscmd As New BCLCreateDatabase(G_ConString, strDatabaseType)
                            Try
                                Objscmd.ExecuteQry(strSql, strDatabaseType)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message.ToString)
                            End Try
                        End Using
                        ' A copy loses the column, so the grid keeps it for the next save.
                        Dim dtAttBulk As DataTable = Dt_Attendance.DefaultView.ToTable()
                        dtAttBulk.Columns.Remove("Employee Name")
                        Using Objrdaact As New BCLDevice(G_ConString, 0, strDatabaseType)
                            ' The target table and the database type SQL are fixed here, whatever
                            ' strDatabaseType holds.
                            Dim Int_rec As Integer = Objrdaact.BulkRecordInsert(dtAttBulk, "dbo.finalday_attendance", "SQL")
                            If Int_rec > 0 Then
                                ' Int_rec is the count returned by BulkRecordInsert. A count of
                                ' zero or less reports failure, and the form stays open in both
                                ' cases.
                                MessageBox.Show("Total " & CStr(Convert.ToUInt64(Int_rec)) & " Employee Updated For Selected Date...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                MessageBox.Show("Insert Employee Attendance Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End Using
                        Exit Sub
                    End If
                ElseIf objMsg_Save = MsgBoxResult.No Then
                    Me.Close()
                End If
            Else
                MessageBox.Show("Please select device", "Device not selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            ' Disposed on any exception, so an error during a long save does not leave it showing.
            df.Dispose()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, writes the top pickers' times, the selected device code, the total
    ''' minutes and fixed work_id and day_status values into every row, then enables Save and
    ''' Export. For example, In 09:00 and Out 17:30 put 510 into both total_min and total_minute.
    ''' </summary>
    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        Dim intRec, intMinute As Integer
        Try

            If Not cboDeviceName.Text.Trim() = "" Then
                If MessageBox.Show("Are You Sure To Apply For All Employee....?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    btn_Save.Enabled = True
                    btn_Export.Enabled = True
                    strDev_Code = cboDeviceName.SelectedItem.Col4
                    For intRec = 0 To dgv_Attendance.RowCount - 1
                        ' punch_month gets the In picker's date with the time set to 00:00:00.
                        Dim dt_PunchDt As New DateTime(dtp_InTime.Value.Year, dtp_InTime.Value.Month, dtp_InTime.Value.Day)
                        dgv_Attendance.Item("punch_month", intRec).Value = dt_PunchDt
                        dgv_Attendance.Item("enter_time", intRec).Value = dtp_InTime.Value.ToString("yyyy-MM-dd HH:mm:ss")
                        dgv_Attendance.Item("out_time", intRec).Value = dtp_OutTime.Value.ToString("yyyy-MM-dd HH:mm:ss")
                        dgv_Attendance.Item("punch_rawdate", intRec).Value = dtp_OutTime.Value
                        ' DateDiff counts minute boundaries from In to Out, so an Out earlier than
                        ' In gives a negative total. Apply does not check for that.
                        intMinute = DateDiff(DateInterval.Minute, dtp_InTime.Value, dtp_OutTime.Value)
                        dgv_Attendance.Item("total_min", intRec).Value = intMinute
                        dgv_Attendance.Item("total_minute", intRec).Value = intMinute
                        dgv_Attendance.Item("dev_id", intRec).Value = strDev_Code
                        dgv_Attendance.Item("work_id", intRec).Value = 1005
                        dgv_Attendance.Item("day_status", intRec).Value = "Full Day"
                    Next
                End If
            Else
                MessageBox.Show("Please select device", "Device not selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rechecks the row after an edit and recomputes its total minutes. A rejected In or Out time
    ''' is restored from the value captured on the last key press, and the method returns before
    ''' totalling.
    ''' </summary>
    Private Sub dgv_Attendance_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEndEdit
        Dim intMinute, intWorkStatus, intColNo As Integer
        Dim dtEnter, dtOut As Date
        Try
            If blnLoad Then
                Exit Sub
            End If
            btn_Save.Enabled = True
            dtEnter = CDate(dgv_Attendance.Item("enter_time", e.RowIndex).Value)
            dtOut = CDate(dgv_Attendance.Item("out_time", e.RowIndex).Value)
            ' The branch for column index 5 validates and restores enter_time. In PUNCH_CORRECTION
            ' it first copies the new In Time into punch_rawdate.
            If dgv_Attendance.CurrentCell.ColumnIndex = 5 Then
                If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                    dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = dgv_Attendance.Item("enter_time", e.RowIndex).Value
                End If
                ' An Out earlier than In is rejected unless Out is at midnight, so a row without
                ' an Out time does not block typing an In time. For example, In 10:00 with Out
                ' 09:00 is rejected, but In 10:00 with Out 00:00 passes.
                If dtOut < dtEnter And (Not (dtOut.Hour = 0 And dtOut.Minute = 0)) Then
                    MessageBox.Show("Enter Time can not be greater than Out Time", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("enter_time", e.RowIndex).Value = vLastInDt
                    dtEnter = vLastInDt
                    Exit Sub
                End If
            End If
            ' The branch for column index 6 validates and restores out_time.
            If dgv_Attendance.CurrentCell.ColumnIndex = 6 Then
                ' DateDiff by day counts midnights crossed. In at 22:00 and Out at 06:00 the next
                ' day gives 1 and is allowed, while an Out two days later gives 2 and is reset to
                ' the In time.
                Dim intDiffD As Integer = DateDiff(DateInterval.Day, dtEnter, dtOut)
                If intDiffD > 1 Then
                    MessageBox.Show("Out Time can not be greater than 1 Day", "Please check...Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("out_time", e.RowIndex).Value = dgv_Attendance.Item("enter_time", e.RowIndex).Value
                    dtOut = dtEnter
                End If
                ' punch_rawdate takes the In time even when it is the Out cell that was edited.
                dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = dgv_Attendance.Item("enter_time", e.RowIndex).Value
                If dtOut < dtEnter And (Not (dtOut.Hour = 0 And dtOut.Minute = 0)) Then
                    MessageBox.Show("Out Time can not be Less than Enter Time", "Please Check..Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastOutDt
                    dtOut = vLastOutDt
                    Exit Sub
                End If
            End If
            ' The total comes from the possibly corrected times. 09:00 to 18:00 gives 540, written
            ' to both total columns in the punch grid and to tot_min in the attendance grid.
            intMinute = DateDiff(DateInterval.Minute, dtEnter, dtOut)
            If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                dgv_Attendance.Item("Total_minute", e.RowIndex).Value = intMinute
                dgv_Attendance.Item("total_min", e.RowIndex).Value = intMinute
            Else
                dgv_Attendance.Item("tot_min", e.RowIndex).Value = intMinute
            End If
            intColNo = dgv_Attendance.CurrentCell.ColumnIndex
            intWorkStatus = IIf(IsDBNull(dgv_Attendance.Item("Work_status", e.RowIndex).Value), 0, dgv_Attendance.Item("Work_status", e.RowIndex).Value)
            ' Only In or Out edits mark the row with aprved_tag A and turn the exit button into
            ' Cancel.
            If intColNo = 5 Or intColNo = 6 Then
                dgv_Attendance.Rows(e.RowIndex).Cells("aprved_tag").Value = "A"
                btn_Exit.Text = "&Cancel"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Attendance_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Attendance.EditingControlShowing
        Try
            ' The date picker of the In or Out Time cell gets the key handler that keeps the
            ' times CellEndEdit puts back.
            If TypeOf e.Control Is DateTimePicker Then
                DTPBox = CType(e.Control, DateTimePicker)
                ' The grid reuses its editing control, so the handler is removed before it is
                ' added to keep exactly one subscription.
                RemoveHandler DTPBox.KeyPress, AddressOf Me.DateTimePic_KeyPress
                AddHandler DTPBox.KeyPress, AddressOf Me.DateTimePic_KeyPress
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on each key typed into a date picker cell, before the edit ends. It records the row's
    ''' current In and Out times. A DBNull cell records Nothing, which sets the Date to its default
    ''' value.
    ''' </summary>
    Private Sub DateTimePic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            vLastInDt = IIf(IsDBNull(dgv_Attendance.Item("enter_time", dgv_Attendance.CurrentRow.Index).Value), Nothing, dgv_Attendance.Item("enter_time", dgv_Attendance.CurrentRow.Index).Value.ToString)
            vLastOutDt = IIf(IsDBNull(dgv_Attendance.Item("out_time", dgv_Attendance.CurrentRow.Index).Value), Nothing, dgv_Attendance.Item("out_time", dgv_Attendance.CurrentRow.Index).Value.ToString)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In edit or view mode, entering any cell copies that row's In and Out times into the top
    ''' pickers, so Apply starts from the last visited row.
    ''' </summary>
    Private Sub dgv_Attendance_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            If blnEdit Or blnView Then
                dtp_InTime.Value = dgv_Attendance.Item("enter_time", e.RowIndex).Value
                dtp_OutTime.Value = dgv_Attendance.Item("out_time", e.RowIndex).Value
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame, but only when the form itself is painting. The rectangle is
    ''' one pixel smaller than the form, so the right and bottom lines stay inside the drawable
    ''' area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim c As System.Windows.Forms.Control
        c = CType(sender, System.Windows.Forms.Control)
        If c.Name = Me.Name Then
            Dim g As Graphics = e.Graphics
            Dim aPen As New System.Drawing.Pen(System.Drawing.Color.Blue)
            Dim aRectf As New System.Drawing.Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            g.DrawRectangle(aPen, aRectf)
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Has the EventHandler signature so Resize can call it, and repaints the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing the mouse capture and sending a caption click makes Windows start its normal
    ''' window move, so the form can be dragged by its header panel.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Hands the grid and the export progress controls to ExportData_FromGrid under the title
    ''' Employee Punch Details.
    ''' </summary>
    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Export.Click
        Try
            Call ExportData_FromGrid(dgv_Attendance, "Employee Punch Details", lbl_proPer, pro_Export, pnlExport, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handling this event, even with an empty body, stops the grid from showing its default error
    ''' dialog when a cell value cannot be converted or committed, so such errors pass silently.
    ''' </summary>
    Private Sub dgv_Attendance_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv_Attendance.DataError

    End Sub
End Class
