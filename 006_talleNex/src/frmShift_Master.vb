' Provides the form that creates, edits or displays one work shift and its list of breaks. The
' constructor stores the call type (VIEW, NEW or MODIFY), the selected shift record and the shift
' id, and the Load handler uses them to fill the fields and the break grid, which is bound to
' Dt_Break. Edits to the hour fields, the start time and the grid cells keep the end time, the
' day/night label and the break minutes in step. On save, CheckControl validates everything,
' AddShift or UpdateShift writes the shift row, and Add_ShiftBreak then writes Dt_Break using the
' id those methods leave in intMaxShift_Id.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports talleNex.UTILITY
Public Class frmShift_Master
    'call type from menu
    Dim strCallType As String
    'Database connector
    Dim strDatabaseType As String
    ''' <summary>
    ''' Id of the shift being shown or edited. For NEW it is replaced by LoadMaxShiftID at load and
    ''' again in AddShift. Add_ShiftBreak builds its delete statement from it, so it must be set
    ''' before breaks are saved.
    ''' </summary>
    Dim intMaxShift_Id As Integer
    ''' <summary>
    ''' Record passed in by the caller. Fill_Data reads only its first row, and UpdateShift hands it
    ''' to the transaction log as the prior state.
    ''' </summary>
    Dim Dt_SelectedShift As New DataTable
    ''' <summary>
    ''' Bound to dgvBreak, so grid edits, added rows and removed rows all land here, and this table
    ''' is what Add_ShiftBreak writes.
    ''' </summary>
    Dim Dt_Break As New DataTable
    ''' <summary>
    ''' For NEW only blnNew is set, and for MODIFY only blnEdit. Both stay False in VIEW, which
    ''' turns off every handler that checks them.
    ''' </summary>
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    ''' <summary>
    ''' Set once a break row is added or removed, so closing the form then asks for confirmation.
    ''' </summary>
    Dim blnApplyChanges As Boolean
    ''' <summary>
    ''' True while chk_RulesOption moves and resizes controls, so the Resize handler skips
    ''' repainting partway through.
    ''' </summary>
    Dim blnSizeChange As Boolean
    ''' <summary>
    ''' Apply month stamped on new break rows and saved with the shift. It is today's date unless
    ''' Fill_Data loads it from the record.
    ''' </summary>
    Dim dt_App_Month As Date
    Dim df As New MyProgress
    Dim objDataSet As DataSet
    Dim objShift As BCLWorkforce.BCLCommonMaster
    ''' <summary>
    ''' Offset in minutes from the shift start to the default first break: half the shift minutes
    ''' minus 30.
    ''' </summary>
    Dim decDefaultBreakTime As Decimal
    ''' <summary>
    ''' Half of the shift minutes, used as the default offset of the half-day end from the shift
    ''' start.
    ''' </summary>
    Dim decDefultHalfday As Decimal

    ''' <summary>
    ''' Win32 message and hit-test codes used by lbl_Header_MouseDown so that dragging the header
    ''' moves the window like a title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = 161
    Public Const HT_CAPTION As Integer = 2

    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    Dim TextBox As TextBox
    ''' <summary>
    ''' Break name held before editing began. dgvBreak_CellEndEdit restores it when the new name is
    ''' blank or a duplicate.
    ''' </summary>
    Dim vLastVal As String

    ''' <summary>
    ''' True during Load; Add_Row_Break does nothing while it is set.
    ''' </summary>
    Dim blnLoad As Boolean

    Private Sub frmShift_Master_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Raised first so Add_Row_Break stays inert while the form is being filled, and
            ' lowered once the mode-specific setup below finishes.
            blnLoad = True
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

            'form story settings
            LblShiftStatus.BackColor = gHeadColor
            LblShiftStatus.ForeColor = Color.White

            ' Default apply month for a new shift; Fill_Data overwrites it for VIEW and MODIFY.
            dt_App_Month = System.DateTime.Now.Date

            ' ToUpper makes the call type case-insensitive. An unrecognised value falls through
            ' all three branches and leaves blnNew and blnEdit False.
            If strCallType.ToUpper = "VIEW" Then
                Fill_Data()
                Enable_False(Me)
                btn_Save.Enabled = False
                dgvBreak.ReadOnly = True
                ' An end day past 1 is treated as the end having crossed midnight, which the form
                ' labels a night shift. The same test appears in MODIFY, txt_ShiftHr_Leave and
                ' dtp_StartTime_Leave.
                If dtp_EndTime.Value.Day > 1 Then
                    LblShiftStatus.Text = "Night Shift"
                Else
                    LblShiftStatus.Text = "Day Shift"
                End If

                btnAdd.Enabled = False
                btnDelete.Enabled = False
            ElseIf strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                ' The grid is filled before intMaxShift_Id is replaced, so it loads breaks for the
                ' id given to the constructor (0 by default).
                Fill_Grid_Break()
                Fill_Break_Combo()
                Clear_Control(Me)


                ' Takes the next id from the store; AddShift fetches it again at save time.
                intMaxShift_Id = LoadMaxShiftID()
                txt_ShiftNm.Focus()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                ' The combo is filled before Fill_Data writes the stored break count into
                ' ddl_Brk.Text.
                Fill_Break_Combo()
                Fill_Data()
                txt_ShiftNm.Focus()

                If dtp_EndTime.Value.Day > 1 Then
                    LblShiftStatus.Text = "Night Shift"
                Else
                    LblShiftStatus.Text = "Day Shift"
                End If
            End If

            ' The minute fields and the end time are derived from the hour fields and the start
            ' time, so they are not typed directly.
            txt_ShiftMinute.Enabled = False
            txt_Exp_Minute.Enabled = False
            dtp_EndTime.Enabled = False

            blnLoad = False

            ' In wizard mode no border painting or resize repaint is hooked up and the save and
            ' exit buttons are hidden. btn_Save_Click also skips its prompts in that mode.
            If Not blnWizardOn Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Me.Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the next shift id from the SHIFTMASTER store. If the call throws, the message is
    ''' shown and the function returns 0, the default Integer value.
    ''' </summary>
    Public Function LoadMaxShiftID() As Integer

        Using vShift As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)

            Try
                LoadMaxShiftID = vShift.GetMaxMasterID(strDatabaseType)

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try

        End Using

    End Function

    ''' <summary>
    ''' Copies the first row of Dt_SelectedShift into the controls. With no rows nothing changes and
    ''' the break grid is not filled.
    ''' </summary>
    Private Sub Fill_Data()

        Try
            If Dt_SelectedShift.Rows.Count > 0 Then
                ' The record's id replaces the constructor id, so later break loads and saves use
                ' the stored shift.
                intMaxShift_Id = Dt_SelectedShift.Rows(0).Item("id")
                txt_ShiftNm.Text = Trim(Dt_SelectedShift.Rows(0).Item("name"))
                txt_DispNm.Text = Trim(Dt_SelectedShift.Rows(0).Item("disp_name"))
                dtp_StartTime.Value = CDate(Trim(Dt_SelectedShift.Rows(0).Item("shift_start")))
                dtp_EndTime.Value = CDate(Trim(Dt_SelectedShift.Rows(0).Item("shift_end")))
                txt_ShiftMinute.Text = Dt_SelectedShift.Rows(0).Item("shift_minute")
                txt_Exp_Minute.Text = Dt_SelectedShift.Rows(0).Item("expected_minute")
                ddl_Brk.Text = Dt_SelectedShift.Rows(0).Item("totalbreak_no")
                dt_App_Month = Dt_SelectedShift.Rows(0).Item("apply_month")
                dtp_Halfday.Value = Dt_SelectedShift.Rows(0).Item("halfday_end")
                txt_MinworkHalfday.Text = Dt_SelectedShift.Rows(0).Item("halfday_minwork")
                txt_StartGrace.Text = Dt_SelectedShift.Rows(0).Item("grace_before")
                txt_EndGrace.Text = Dt_SelectedShift.Rows(0).Item("grace_after")

                ' Rebuilds the H.M display text from the stored minutes. For example, 510 minutes
                ' gives Hr 8 and Min 30, so the field shows 8.30, the format txt_ShiftHr_Leave
                ' parses back.
                Dim Hr, Min, Exp_Hr, Exp_Min As Integer

                Hr = Math.Floor(CDbl(txt_ShiftMinute.Text.Trim) / 60)
                Min = txt_ShiftMinute.Text Mod 60

                txt_ShiftHr.Text = CStr(Hr) & "." & CStr(Min)

                Exp_Hr = Math.Floor(CDbl(txt_Exp_Minute.Text.Trim) / 60)
                Exp_Min = txt_Exp_Minute.Text Mod 60

                txt_Exp_Hrs.Text = CStr(Exp_Hr) & "." & CStr(Exp_Min)
                ' Breaks are loaded last because Fill_Grid_Break reads intMaxShift_Id, which is
                ' set at the top of this block.
                Fill_Grid_Break()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the break rows for intMaxShift_Id from the SHIFTBREAK store into Dt_Break, binds them
    ''' to the grid and sets up the columns. Because it is called on NEW and from Fill_Data, the
    ''' grid reflects whatever id is held at that moment.
    ''' </summary>
    Private Sub Fill_Grid_Break()
        Try

            Using objSBreak As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTBREAK", strDatabaseType, 1)
                Dt_Break = objSBreak.GetMasterById(intMaxShift_Id, CDate("01/01/1900"), strDatabaseType, 0).Tables("Master_info")
                ' Clearing DataSource before assigning the new table detaches the grid from any
                ' table bound earlier.
                dgvBreak.DataSource = Nothing
                dgvBreak.DataSource = Dt_Break
                dgvBreak.GridDateFormat = "dd/MM/yyyy"



                ' sno, shift_id and applicable_month get width 0 but stay in Dt_Break for saving.
                ' The start and end columns use an HH:mm picker, so only the time part is edited.
                dgvBreak.CreateTextBox("sno", "sno", 0, True, False)
                dgvBreak.CreateTextBox("shift_id", "shift_id", 0, True, False)
                dgvBreak.CreateTextBox("name", "Break", 100, False, True)
                dgvBreak.CreateDatePicker("start_time", "Start Time", 100, False, True, "HH:mm")
                dgvBreak.CreateDatePicker("end_time", "End Time", 100, False, True, "HH:mm")
                dgvBreak.CreateTextBox("total_minute", "Break Minute", 110, True, True)
                dgvBreak.CreateTextBox("applicable_month", "applicable_month", 0, True, False)

                dgvBreak.MultiSelect = False
                dgvBreak.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgvBreak.DefaultCellStyle.BackColor = Color.White

                dgvBreak.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque


            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one default break row to Dt_Break, then resyncs the break-count combo with the grid
    ''' row count.
    ''' </summary>
    Private Sub Add_Row_Break()
        Dim dRow As DataRow
        Dim objdt As New DataTable
        Dim intRow As Integer
        Dim intBreak As Integer


        Try

            If blnLoad = True Then
                Exit Sub
            End If

            ' The new row's sno is one past the larger of the break count shown in ddl_Brk and the
            ' highest sno in the grid, so with breaks 1 and 2 the new row is BRK-3.
            intBreak = CInt(ddl_Brk.Text)

            intRow = intBreak
            For Each drBreak As DataRow In Dt_Break.Rows
                intRow = Math.Max(intRow, CInt(drBreak("sno")))
            Next

            dRow = Dt_Break.NewRow

            dRow.Item("sno") = intRow + 1
            dRow.Item("shift_id") = intMaxShift_Id

            dRow.Item("name") = "BRK-" & dRow.Item("sno").ToString
            ' A new break starts at the 01/01/1900 value with a zero-length span and 0 minutes.
            ' CheckControl rejects 0 minutes, so its times must be set before saving.
            dRow.Item("start_time") = "01/01/1900"
            dRow.Item("end_time") = DateAdd(DateInterval.Minute, 0, dRow.Item("start_time"))
            dRow.Item("Total_minute") = 0
            ' Each break row carries the shift's apply month so it is saved along with Dt_Break.
            dRow.Item("applicable_month") = dt_App_Month

            Dt_Break.Rows.Add(dRow)
            ' Commits the new row in Dt_Break at once, as the delete and edit handlers also do.
            Dt_Break.AcceptChanges()
            dgvBreak.Refresh()
            ' Keeps ddl_Brk equal to the actual row count, which btnAdd_Click checks against its
            ' limit of 9.
            ddl_Brk.Text = dgvBreak.RowCount()
            dgvBreak.Focus()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Stores the call type, selected record, shift id and database type before
    ''' InitializeComponent, because Load reads them. strDbType defaults to SQL; ORACLE changes how
    ''' Add_ShiftBreak numbers breaks.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, Optional ByVal intShift_Id As Integer = 0, Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        intMaxShift_Id = intShift_Id
        Dt_SelectedShift = Dt_Selected_Record
        strDatabaseType = strDbType
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Validates the form before saving. On the first failure it shows a message, focuses the field
    ''' and returns False; it returns True only when every check passes. If an exception occurs it
    ''' is shown and the function returns its default, False.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Dim Dt_strt_Time, Dt_end_time As Date
        Dim i As Integer
        Dim intEndDay As Integer

        Try

            ' Val reads the leading number, so 8.30 counts as 8.3 hours. Blank or 0 fails, and so
            ' does anything over 22.
            If Val(txt_ShiftHr.Text.Trim) = 0 Then
                MessageBox.Show("Please Enter Shift Hour !", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_ShiftHr.Focus()
                Return False

            ElseIf Val(txt_ShiftHr.Text.Trim) > 22 Then
                MessageBox.Show("Shift hours can't be greater than 22 hours", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_ShiftHr.Focus()
                Return False

            End If

            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

            ' The form treats IsInvalidField returning False as a failed field, so all three
            ' required fields are checked before the store lookups run.
            If IsInvalidField(txt_ShiftNm, ep, "Please Enter Shift Name !", "Shift Name is Required ") = False Then
                Return False

            ElseIf IsInvalidField(txt_DispNm, ep, "Please Enter Short Name For Shift !", "Shift Short Name is Required") = False Then
                Return False

            ElseIf IsInvalidField(txt_ShiftHr, ep, "Please Enter Maximum Shift Hour !", " Shift Hour is Required") = False Then
                Return False

            ElseIf IsAlreadyExistShiftName() = True Then
                MessageBox.Show("Please Check Shift Name....", "Duplicate Shift Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_ShiftNm.Focus()
                Return False

            ElseIf IsAlreadyExistShiftDispNm() = True Then
                MessageBox.Show("Please Check Shift Short Name....", "Duplicate Short Shift Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_DispNm.Focus()
                Return False


            End If

            ' Each break row must have positive minutes and lie inside the shift. The range rules
            ' differ depending on whether the shift ends on a later day.
            For i = 0 To dgvBreak.RowCount - 1

                Dim intTotalBreakMin As Integer

                intEndDay = dtp_EndTime.Value.Day

                ' A null minute cell counts as 0 and so fails the next check.
                intTotalBreakMin = IIf(IsDBNull(dgvBreak.Item("total_minute", i).Value), 0, dgvBreak.Item("total_minute", i).Value)

                If intTotalBreakMin <= 0 Then

                    MessageBox.Show("Break minute must be greater than zero", "Please Check Break Time....", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False

                ElseIf intEndDay > 1 Then
                    Dt_strt_Time = CDate(dgvBreak.Item("start_time", i).Value)
                    Dt_end_time = CDate(dgvBreak.Item("end_time", i).Value)

                    If Dt_end_time < dtp_StartTime.Value Then
                        Dt_end_time = Dt_end_time.AddDays(1)
                    End If

                    If Dt_end_time > dtp_EndTime.Value Or Dt_end_time < dtp_StartTime.Value Then

                        MessageBox.Show("Break End Time should be between the  shift timing", "Please Check Break Time....", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False

                    ElseIf Dt_strt_Time.ToString("HH:mm") > dtp_EndTime.Value.ToString("HH:mm") And Dt_strt_Time < dtp_StartTime.Value Then

                        MessageBox.Show("Break Start Time should be between the  shift timing", "Please Check Break Time....", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                Else

                    Dt_strt_Time = CDate(dgvBreak.Item("start_time", i).Value)
                    Dt_end_time = CDate(dgvBreak.Item("end_time", i).Value)

                    ' For a day shift the break must not run backwards, and both its start and end
                    ' must lie within the shift start and end.
                    If Dt_strt_Time > Dt_end_time Then

                        MessageBox.Show("Break End Time Should be greater than Start Time", "Invalid End Time", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False

                    ElseIf Dt_strt_Time > dtp_EndTime.Value Or Dt_strt_Time < dtp_StartTime.Value Then

                        MessageBox.Show("Break Start Time should be between the  shift timing", "Please Check Break Time....", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False

                    ElseIf Dt_end_time > dtp_EndTime.Value Or Dt_end_time < dtp_StartTime.Value Then

                        MessageBox.Show("Break End Time should be between the  shift timing", "Please Check Break Time....", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                End If

            Next

            ' The half-day end must lie strictly inside the shift. A 00:00 clock time means it is
            ' unset and skips the check; btn_Save_Click fills that default after validation.
            If (dtp_Halfday.Value <= dtp_StartTime.Value Or dtp_Halfday.Value >= dtp_EndTime.Value) And dtp_Halfday.Value.ToString("HH:mm") <> "00:00" Then

                MessageBox.Show("Half-Day End Time should be between the  shift timing", "Please Check Half-Day End time....", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False

            End If


            Return True

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Asks the SHIFTMASTER store whether the trimmed shift name is already used, passing the
    ''' current shift id. This differs from IsAlreadyExistShiftDispNm only in the text checked and
    ''' the third argument (0 here, 1 there).
    ''' </summary>
    Public Function IsAlreadyExistShiftName() As Boolean

        Using Shift As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)

            Return Shift.IsAlreadyMasterName(txt_ShiftNm.Text.Trim, intMaxShift_Id.ToString, 0, strDatabaseType, DateTime.MinValue)

        End Using

    End Function

    Public Function IsAlreadyExistShiftDispNm() As Boolean

        Using Shift As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)

            Return Shift.IsAlreadyMasterName(txt_DispNm.Text.Trim, intMaxShift_Id.ToString, 1, strDatabaseType, DateTime.MinValue)

        End Using

    End Function

    ''' <summary>
    ''' Builds one new Master_info row from the controls and inserts it, logging the insert on
    ''' success. A False result from AddMaster becomes an exception, which btn_Save_Click catches
    ''' and shows.
    ''' </summary>
    Public Function AddShift() As Boolean
        Dim objDataRow As DataRow

        Using objShift As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)
            objDataSet = objShift.GetNewMasterDS

            objDataRow = objDataSet.Tables("Master_info").NewRow

            ' The id is fetched again at save time rather than reusing the one taken at load. It
            ' stays in intMaxShift_Id for Add_ShiftBreak and the log.
            intMaxShift_Id = LoadMaxShiftID()

            objDataRow.Item("id") = intMaxShift_Id
            objDataRow.Item("name") = Trim(txt_ShiftNm.Text.Trim)
            objDataRow.Item("disp_name") = Trim(txt_DispNm.Text)
            objDataRow.Item("shift_start") = dtp_StartTime.Value
            objDataRow.Item("shift_end") = dtp_EndTime.Value
            ' Val turns blank or non-numeric text into 0 instead of throwing.
            objDataRow.Item("shift_minute") = Val(Trim(txt_ShiftMinute.Text))
            objDataRow.Item("expected_minute") = Val(Trim(txt_Exp_Minute.Text))
            'To save total no of break
            objDataRow.Item("totalbreak_no") = Val(Trim(ddl_Brk.Text))
            objDataRow.Item("apply_month") = dt_App_Month
            ' Saves the first letter of the day/night label, so D or N.
            objDataRow.Item("shift_status") = LblShiftStatus.Text.Substring(0, 1)
            objDataRow.Item("halfday_end") = dtp_Halfday.Value
            objDataRow.Item("halfday_minwork") = Val(Trim(txt_MinworkHalfday.Text))
            objDataRow.Item("grace_before") = Val(Trim(txt_StartGrace.Text))
            objDataRow.Item("grace_after") = Val(Trim(txt_EndGrace.Text))
            objDataSet.Tables("Master_info").Rows.Add(objDataRow)

            If objShift.AddMaster(objDataSet, strDatabaseType) = False Then
                Throw New Exception("Insert Shift Failed")
            End If

            AddShift = True

            'Transaction log
            Transaction_log(intMaxShift_Id, strCallType, strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Master_info"), Nothing, Nothing, strDatabaseType)

        End Using

    End Function

    ''' <summary>
    ''' Uses the same row layout as AddShift but keeps the loaded intMaxShift_Id and calls
    ''' UpdateMaster. A False result becomes an exception.
    ''' </summary>
    Public Function UpdateShift() As Boolean
        Dim objDataRow As DataRow

        Using objShift As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)
            objDataSet = objShift.GetNewMasterDS

            objDataRow = objDataSet.Tables("Master_info").NewRow

            objDataRow.Item("id") = intMaxShift_Id
            objDataRow.Item("name") = Trim(txt_ShiftNm.Text.Trim)
            objDataRow.Item("disp_name") = Trim(txt_DispNm.Text)
            objDataRow.Item("shift_start") = dtp_StartTime.Value
            objDataRow.Item("shift_end") = dtp_EndTime.Value
            objDataRow.Item("shift_minute") = Val(Trim(txt_ShiftMinute.Text))
            objDataRow.Item("expected_minute") = Val(Trim(txt_Exp_Minute.Text))
            'To save total no of break
            objDataRow.Item("totalbreak_no") = Val(Trim(ddl_Brk.Text))
            objDataRow.Item("apply_month") = dt_App_Month
            objDataRow.Item("shift_status") = LblShiftStatus.Text.Substring(0, 1)
            objDataRow.Item("halfday_end") = dtp_Halfday.Value
            objDataRow.Item("halfday_minwork") = Val(Trim(txt_MinworkHalfday.Text))
            objDataRow.Item("grace_before") = Val(Trim(txt_StartGrace.Text))
            objDataRow.Item("grace_after") = Val(Trim(txt_EndGrace.Text))
            objDataSet.Tables("Master_info").Rows.Add(objDataRow)

            If objShift.UpdateMaster(objDataSet, strDatabaseType) = False Then
                Throw New Exception("Update Shift Details Failed")
            End If

            UpdateShift = True

            'Transaction log
            Transaction_log(intMaxShift_Id, strCallType, strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Master_info"), Dt_SelectedShift, Nothing, strDatabaseType)
        End Using

    End Function


    ''' <summary>
    ''' Writes every row of Dt_Break for the current shift through BulkInsert_tran, together with a
    ''' delete statement scoped to intMaxShift_Id, and returns its True/False result. It reads
    ''' intMaxShift_Id, so it must run after AddShift or UpdateShift.
    ''' </summary>
    Public Function Add_ShiftBreak() As Boolean
        Dim strQuery As String
        Dim i As Integer
        Dim lngMaxBreakID As Long

        ' The id is an Integer, so concatenating it into the statement produces only digits.
        strQuery = "delete from shiftbreak_dtl where shift_id=" & intMaxShift_Id.ToString & ""

        ' On ORACLE the sno values are renumbered from the BREAK_SNO max id. For example, with a
        ' max of 40 and three rows they become 40, 41 and 42. Other database types keep the grid's
        ' sno values.
        If strDatabaseType = "ORACLE" Then
            Using objMaxId As New BCLWorkforce.BCLCommonMaster(G_ConString, "BREAK_SNO", strDatabaseType, 1)
                lngMaxBreakID = objMaxId.GetMaxMasterID(strDatabaseType)
                For i = 0 To Dt_Break.Rows.Count - 1
                    Dt_Break.Rows(i).Item("sno") = lngMaxBreakID
                    lngMaxBreakID = lngMaxBreakID + 1
                Next
                Dt_Break.AcceptChanges()
            End Using
        End If

        Using objBCLDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
            If objBCLDevice.BulkInsert_tran(Dt_Break, "shiftbreak_dtl", strQuery, strDatabaseType) = True Then
                Return True
            Else
                Return False
            End If
        End Using

    End Function

    ''' <summary>
    ''' Runs validation first, fills a default half-day end, then saves in NEW or MODIFY mode. The
    ''' shift row is written before the breaks; if the break write then fails, an error is shown and
    ''' the form stays open.
    ''' </summary>
    Public Sub btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        Try
            If CheckControl() = False Then
                Exit Sub
            End If

            ' An unset half-day end (00:00) becomes the shift start plus half the shift minutes.
            ' For example, a 510-minute shift starting at 09:00 gets 13:15.
            If dtp_Halfday.Value.ToString("HH:mm") = "00:00" Then
                decDefultHalfday = Val(txt_ShiftMinute.Text.Trim) / 2
                dtp_Halfday.Value = DateAdd(DateInterval.Minute, decDefultHalfday, dtp_StartTime.Value)
            End If

            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    df = New MyProgress
                    df.show_data("Please Wait ...Saving")
                    If AddShift() = True Then
                        If Add_ShiftBreak() = False Then
                            MessageBox.Show("Error Updating shift break!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            df.Dispose()
                            Exit Sub
                        End If


                        df.Dispose()
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Me.Close()
                    End If
                End If

            ElseIf blnEdit Then
                ' In wizard mode this confirmation is skipped, and so is the success message
                ' below.
                If Not blnWizardOn AndAlso MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If

                If UpdateShift() = True Then


                    If Add_ShiftBreak() = False Then
                        MessageBox.Show("Error Updating shift break!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    If Not blnWizardOn Then
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    Me.Close()
                Else
                    MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If


        Catch ex As Exception
            df.Close()
            df.Dispose()
            ShowErrorMessage(ex)
        Finally

        End Try
    End Sub

    Private Sub ddl_Brk_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Brk.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Refills ddl_Brk with the counts 0 to 9 and selects 0. The upper bound of 9 matches the limit
    ''' in btnAdd_Click.
    ''' </summary>
    Private Sub Fill_Break_Combo()
        Dim arrBreak(9) As MTGCComboBoxItem

        Try

            arrBreak(0) = New MTGCComboBoxItem("0", "", "", "")
            arrBreak(1) = New MTGCComboBoxItem("1", "", "", "")
            arrBreak(2) = New MTGCComboBoxItem("2", "", "", "")
            arrBreak(3) = New MTGCComboBoxItem("3", "", "", "")
            arrBreak(4) = New MTGCComboBoxItem("4", "", "", "")
            arrBreak(5) = New MTGCComboBoxItem("5", "", "", "")
            arrBreak(6) = New MTGCComboBoxItem("6", "", "", "")
            arrBreak(7) = New MTGCComboBoxItem("7", "", "", "")
            arrBreak(8) = New MTGCComboBoxItem("8", "", "", "")
            arrBreak(9) = New MTGCComboBoxItem("9", "", "", "")

            ddl_Brk.SelectedIndex = -1
            ddl_Brk.Items.Clear()
            ddl_Brk.LoadingType = CustomComboBox.CaricamentoCombo.IncrementiDiDieci
            ddl_Brk.Items.AddRange(arrBreak)

            ddl_Brk.SelectedIndex = 0

            If blnNew And ddl_Brk.Items.Count > 0 Then
                ddl_Brk.SelectedIndex = 0

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Parses the H.M hour text into total minutes and fills the expected hours if they are empty.
    ''' It then recomputes the end time, the night/day label and, for a new shift, the default first
    ''' break.
    ''' </summary>
    Private Sub txt_ShiftHr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ShiftHr.Leave
        Dim Shift_Hr, Shift_Min As Integer


        Try
            ' Leaving the field to press Exit skips the parsing, so the form can close without an
            ' error message.
            If btn_Exit.Focused = True Then
                Exit Sub
            End If

            ' The dot is swapped for a colon so the text parses as a time. For example, 8.30
            ' becomes 8:30, giving 8*60+30 = 510 minutes.
            Dim strTime As String = Replace(txt_ShiftHr.Text.Trim, ".", ":")

            If IsDate(strTime) = True Then
                Shift_Hr = DatePart(DateInterval.Hour, CDate(strTime.ToString))
                Shift_Min = DatePart(DateInterval.Minute, CDate(strTime.ToString))

                txt_ShiftMinute.Text = CStr(Shift_Hr * 60 + Shift_Min)

                ' Expected hours default to the shift hours only while still empty; a value
                ' already entered is kept.
                If txt_Exp_Hrs.Text.Trim = String.Empty Then
                    txt_Exp_Hrs.Text = txt_ShiftHr.Text
                    txt_Exp_Minute.Text = txt_ShiftMinute.Text
                End If

            Else
                MessageBox.Show("Please check....Time Format(HH.mm)", "Invalid Time Format", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_ShiftHr.Focus()
            End If

            dtp_EndTime.Value = DateAdd(DateInterval.Minute, Val(txt_ShiftHr.Text.Trim), dtp_StartTime.Value)

            If txt_ShiftHr.Text.Trim = String.Empty Then
                Exit Sub
            End If

            ' Only in NEW or MODIFY is the end time reset to the start plus the shift minutes.
            If blnNew = True Or blnEdit = True Then
                If LblShiftStatus.Text.ToUpper = "NIGHT SHIFT" Then
                    dtp_EndTime.Value = DateAdd(DateInterval.Day, 1, dtp_StartTime.Value)
                    dtp_EndTime.Value = DateAdd(DateInterval.Minute, Val(txt_ShiftMinute.Text.Trim), dtp_StartTime.Value)
                Else
                    dtp_EndTime.Value = DateAdd(DateInterval.Minute, Val(txt_ShiftMinute.Text.Trim), dtp_StartTime.Value)
                End If

                ' The default first break sits 30 minutes before the shift's midpoint. For a
                ' 510-minute shift it starts 225 minutes after the shift start and lasts 30
                ' minutes, so a 09:00 start gives 12:45 to 13:15. Only a new shift's first grid
                ' row is overwritten.
                decDefaultBreakTime = (Val(txt_ShiftMinute.Text.Trim) / 2) - 30

                If dgvBreak.RowCount > 0 And blnNew = True Then
                    dgvBreak.Item("start_time", 0).Value = DateAdd(DateInterval.Minute, decDefaultBreakTime, dtp_StartTime.Value)
                    dgvBreak.Item("end_time", 0).Value = DateAdd(DateInterval.Minute, decDefaultBreakTime + 30, dtp_StartTime.Value)
                    dgvBreak.Item("Total_minute", 0).Value = 30
                End If
            End If

            ' The label is recomputed from the new end time, so it follows the current shift
            ' minutes.
            If dtp_EndTime.Value.Day > 1 Then
                LblShiftStatus.Text = "Night Shift"
            Else
                LblShiftStatus.Text = "Day Shift"
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dtp_StartTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_StartTime.KeyPress

        Dim c As Char = e.KeyChar

        ' Enter moves focus to the next control, as Tab would.
        If (c = ChrW(Keys.Return)) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the day/night label when focus leaves the start picker, after ValueChanged has
    ''' moved the end time.
    ''' </summary>
    Private Sub dtp_StartTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_StartTime.Leave
        If dtp_EndTime.Value.Day > 1 Then
            LblShiftStatus.Text = "Night Shift"
        Else
            LblShiftStatus.Text = "Day Shift"
        End If
    End Sub

    ''' <summary>
    ''' Whenever the start changes in NEW or MODIFY mode, keeps the end time at start plus the shift
    ''' minutes. For a new shift it also moves the default first break along with the start.
    ''' </summary>
    Private Sub dtp_StartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_StartTime.ValueChanged

        Try

            If blnNew = True Or blnEdit = True Then
                If LblShiftStatus.Text.ToUpper = "NIGHT SHIFT" Then
                    dtp_EndTime.Value = DateAdd(DateInterval.Day, 1, dtp_StartTime.Value)
                    dtp_EndTime.Value = DateAdd(DateInterval.Minute, Val(txt_ShiftMinute.Text.Trim), dtp_StartTime.Value)
                    ' For a night shift an unset half-day end is also filled with the start plus
                    ' half the shift minutes, as btn_Save_Click does.
                    If dtp_Halfday.Value.ToString("HH:mm") = "00:00" Then
                        decDefultHalfday = Val(txt_ShiftMinute.Text.Trim) / 2
                        dtp_Halfday.Value = DateAdd(DateInterval.Minute, decDefultHalfday, dtp_StartTime.Value)
                    End If
                Else
                    dtp_EndTime.Value = DateAdd(DateInterval.Minute, Val(txt_ShiftMinute.Text.Trim), dtp_StartTime.Value)
                End If

                decDefaultBreakTime = (Val(txt_ShiftMinute.Text.Trim) / 2) - 30

                If dgvBreak.RowCount > 0 And blnNew = True Then
                    dgvBreak.Item("start_time", 0).Value = DateAdd(DateInterval.Minute, decDefaultBreakTime, dtp_StartTime.Value)
                    dgvBreak.Item("end_time", 0).Value = DateAdd(DateInterval.Minute, decDefaultBreakTime + 30, dtp_StartTime.Value)
                    dgvBreak.Item("Total_minute", 0).Value = 30
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After a break cell edit, recomputes the end time or the minutes and checks that the break
    ''' lies within the shift. It then checks the break name for blanks and duplicates, stopping at
    ''' the first failure.
    ''' </summary>
    Private Sub dgvBreak_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBreak.CellEndEdit
        Dim total_time As Integer
        Dim strName As String
        Dim countName As Short
        Dim intlastDay As Integer
        Dim lastRow As Integer
        Dim breakendTime As DateTime
        Dim breakfirstTime As DateTime


        Try


            If blnNew = True Or blnEdit = True Then
                ' The branches key on column indexes, not names, so they depend on the column
                ' order set up in Fill_Grid_Break. Editing the start moves the end so the break
                ' keeps its minutes.
                If dgvBreak.CurrentCell.ColumnIndex = 3 Then


                    total_time = IIf(IsDBNull(dgvBreak.Item("total_minute", e.RowIndex).Value), 0, dgvBreak.Item("total_minute", e.RowIndex).Value)
                    ' For example, a start of 12:45 with 30 minutes gives an end of 13:15; the
                    ' minutes are then recomputed from the two times.
                    dgvBreak.Item("end_time", e.RowIndex).Value = DateAdd(DateInterval.Minute, total_time, dgvBreak.Item("start_time", e.RowIndex).Value)

                    Dim Dt_start, Dt_end As Date
                    Dt_start = IIf(IsDBNull(dgvBreak.Item("start_time", e.RowIndex).Value), "", dgvBreak.Item("start_time", e.RowIndex).Value.ToString)

                    Dt_end = IIf(IsDBNull(dgvBreak.Item("end_time", e.RowIndex).Value), "", dgvBreak.Item("end_time", e.RowIndex).Value.ToString)
                    total_time = DateDiff(DateInterval.Minute, Dt_start, Dt_end, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    dgvBreak.Item("total_minute", e.RowIndex).Value = total_time


                End If

                ' After an end time edit, the minutes are derived from start and end, with the
                ' same shift-range checks as CheckControl.
                If dgvBreak.CurrentCell.ColumnIndex = 4 Then


                    intlastDay = dtp_EndTime.Value.Day

                    lastRow = dgvBreak.CurrentCell.RowIndex

                    If intlastDay > 1 Then
                        breakfirstTime = dgvBreak.Item("start_time", lastRow).Value
                        breakendTime = dgvBreak.Item("end_time", lastRow).Value

                        If breakendTime < dtp_StartTime.Value Then
                            breakendTime = breakendTime.AddDays(1)
                        End If

                        ' For a night shift, a start whose clock time is before the shift end's
                        ' clock time is treated as falling on the next day, like the end time
                        ' above. HH:mm strings compare in time order because they are zero-padded.
                        If breakfirstTime.ToString("HH:mm") < "23:59" And breakfirstTime.ToString("HH:mm") < dtp_EndTime.Value.ToString("HH:mm") Then
                            breakfirstTime = breakfirstTime.AddDays(1)
                        End If

                        If breakendTime > dtp_EndTime.Value Or breakendTime < dtp_StartTime.Value Then

                            MessageBox.Show("Break End Time should be between the  shift timing", "Please Check Break Time....", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        ElseIf breakfirstTime.ToString("HH:mm") > dtp_EndTime.Value.ToString("HH:mm") And breakfirstTime < dtp_StartTime.Value Then

                            MessageBox.Show("Break Start Time should be between the  shift timing", "Please Check Break Time....", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If

                    Else

                        breakfirstTime = dgvBreak.Item("start_time", lastRow).Value
                        breakendTime = dgvBreak.Item("end_time", lastRow).Value

                        If breakfirstTime > dtp_EndTime.Value Or breakfirstTime < dtp_StartTime.Value Then

                            MessageBox.Show("Break Start Time should be between the  shift timing", "Please Check Break Time....", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub

                        ElseIf breakendTime > dtp_EndTime.Value Or breakendTime < dtp_StartTime.Value Then

                            MessageBox.Show("Break End Time should be between the  shift timing", "Please Check Break Time....", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If

                    End If

                    total_time = DateDiff(DateInterval.Minute, breakfirstTime, breakendTime, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                    dgvBreak.Item("total_minute", e.RowIndex).Value = total_time

                    ' A negative span resets the end to the start and the minutes to 0, which
                    ' CheckControl later refuses.
                    If total_time < 0 Then
                        MessageBox.Show("Break End Time Should be greater than Start Time", "Invalid End Time", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgvBreak.Item("end_time", e.RowIndex).Value = breakfirstTime
                        dgvBreak.Item("total_minute", e.RowIndex).Value = 0
                        Exit Sub
                    End If

                End If
                ' The name check runs after every cell edit in NEW or MODIFY, whichever column
                ' changed.
                strName = IIf(IsDBNull(dgvBreak.Item("name", e.RowIndex).Value), "", dgvBreak.Item("name", e.RowIndex).Value.ToString.Trim)
                If strName.Trim = String.Empty Then
                    MessageBox.Show("Blank Break Name Not Allowed", "Blank Break Name", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgvBreak.Item("name", e.RowIndex).Value = vLastVal

                    Exit Sub
                End If

                ' Committing first lets Compute count the value just typed. The edited row counts
                ' itself once, so more than one match is a duplicate. Doubling apostrophes keeps a
                ' name like Tea's from breaking the filter expression.
                Dt_Break.AcceptChanges()

                countName = Dt_Break.Compute("count(name)", "name='" & strName.Replace("'", "''") & "'")

                If countName > 1 Then
                    MessageBox.Show("Please Check... Duplicate Break Name Not Allowed", "Duplicate Break Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dgvBreak.Item("name", e.RowIndex).Value = vLastVal
                End If

                ' The end time is reset from the start plus the shift minutes after each edit.
                dtp_EndTime.Value = DateAdd(DateInterval.Minute, Val(txt_ShiftMinute.Text.Trim), dtp_StartTime.Value)
                decDefaultBreakTime = (Val(txt_ShiftMinute.Text.Trim) / 2) - 30

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For the name column only, caps typing at 30 characters and records the current name in
    ''' vLastVal so CellEndEdit can restore it.
    ''' </summary>
    Private Sub dgvBreak_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvBreak.EditingControlShowing

        If (blnNew = True Or blnEdit = True) AndAlso dgvBreak.CurrentCell.ColumnIndex = 2 Then
            TextBox = CType(e.Control, TextBox)
            TextBox.CharacterCasing = CharacterCasing.Normal
            TextBox.MaxLength = 30
            vLastVal = IIf(IsDBNull(dgvBreak.Item("name", dgvBreak.CurrentCell.RowIndex).Value), "", dgvBreak.Item("name", dgvBreak.CurrentCell.RowIndex).Value)
        End If

    End Sub

    ''' <summary>
    ''' Asks before closing only when breaks were added or removed; otherwise the form closes at
    ''' once.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        If blnApplyChanges Then
            If MessageBox.Show("Are you sure to cancel the changes made in shift break", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Converts expected hours in H.M form to minutes the same way as the shift hours, so 7.45
    ''' gives 465. Unlike the shift-hour handler, it does not skip validation when Exit has focus.
    ''' </summary>
    Private Sub txt_Exp_Hrs_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Exp_Hrs.Leave
        Try
            Dim Hour, Min As Integer

            Dim strTime As String = Replace(txt_Exp_Hrs.Text.Trim, ".", ":")

            If IsDate(strTime) = True Then
                Hour = DatePart(DateInterval.Hour, CDate(strTime.ToString))
                Min = DatePart(DateInterval.Minute, CDate(strTime.ToString))
                txt_Exp_Minute.Text = CInt(Hour * 60 + Min)
            Else
                MessageBox.Show("Please check....Time Format(HH.mm)", "Invalid Time Format", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Exp_Hrs.Focus()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dtp_EndTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_EndTime.Leave

    End Sub

    Private Sub dtp_EndTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_EndTime.ValueChanged

    End Sub

    Private Sub dtp_EndTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_EndTime.KeyPress
        Dim c As Char = e.KeyChar
        If (c = ChrW(Keys.Return)) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame around the form's edge. The name check limits this to paints
    ''' raised by the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim Tempsender As Control = CType(sender, Control)

        If Tempsender.Name = Me.Name Then
            Using bluePen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(bluePen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Resize handler that repaints the whole form so the border stays drawn, except while
    ''' chk_RulesOption is rearranging controls.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub

        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Dragging the header label or panel moves the form. Releasing mouse capture and sending
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the press as one on a title bar. This
    ''' is disabled in wizard mode.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Adds a break only in NEW or MODIFY mode, and only while the count shown in ddl_Brk is below
    ''' 9, the highest value the combo offers.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            If (blnNew = True Or blnEdit = True) Then
                If Val(ddl_Brk.Text) >= 9 Then
                    MessageBox.Show("Sorry you can't add more break  ", "Maximum 9 break allowed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                Add_Row_Break()
                blnApplyChanges = True
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected break after confirmation and resyncs the count. The row is removed from
    ''' the grid and, through the binding, from Dt_Break, which is then committed.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim strBreakName As String
        Dim CurrRowIndex As Integer

        Try

            If (blnNew = True Or blnEdit = True) Then
                If dgvBreak.Rows.Count <= 0 Then
                    Exit Sub
                End If

                If dgvBreak.CurrentRow Is Nothing Then
                    MessageBox.Show("Please select break to delete", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                CurrRowIndex = IIf(IsDBNull(dgvBreak.CurrentCell.RowIndex), -1, dgvBreak.CurrentCell.RowIndex)

                If CurrRowIndex < 0 Then
                    Exit Sub
                End If

                strBreakName = IIf(IsDBNull(dgvBreak.Item("name", CurrRowIndex).Value), "Record", dgvBreak.Item("name", CurrRowIndex).Value.ToString)

                If MessageBox.Show("Are you sure to delete -  " & strBreakName & " ", GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    dgvBreak.Rows.RemoveAt(CurrRowIndex)
                    dgvBreak.Refresh()
                    Dt_Break.AcceptChanges()

                    ddl_Brk.Text = dgvBreak.RowCount()
                    blnApplyChanges = True
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Expands or collapses the rule settings panel and moves the break controls and the form size
    ''' to match. Expanded positions are 101 pixels lower than collapsed ones; for example, ddl_Brk
    ''' sits at y 233 versus 132.
    ''' </summary>
    Private Sub chk_RulesOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_RulesOption.CheckedChanged

        Dim CheckBoxSender As CheckBox
        Dim Tmp_Panel As Control

        Try
            ' Skipped before the form is created, so nothing is moved during construction.
            If Not Me.Created Then
                Exit Sub
            End If

            Tmp_Panel = CType(sender, Control).Parent
            CheckBoxSender = CType(sender, CheckBox)
            ' Held True across the relayout so the Resize handler does not repaint after each
            ' move.
            blnSizeChange = True

            If CheckBoxSender.Checked = True Then
                Tmp_Panel.AutoSize = True
                CheckBoxSender.Text = "Rule Setting (If Applicable) (-)"
                Lbl_TotBreak.Location = New Point(16, 237)
                ddl_Brk.Location = New Point(92, 233)
                btnAdd.Location = New Point(163, 232)
                btnDelete.Location = New Point(239, 232)
                dgvBreak.Location = New Point(1, 259)
                dgvBreak.Size = New Size(584, 155)
                LblShiftStatus.Location = New Point(0, 414)
                Me.Size = New Size(588, 438)
            Else
                Tmp_Panel.AutoSize = False
                ' Collapsed, the panel is only as tall as the checkbox, leaving only the checkbox
                ' in view.
                Tmp_Panel.Height = chk_RulesOption.Height + 0.5
                CheckBoxSender.Text = "Rule Setting (If Applicable) (+)"
                Lbl_TotBreak.Location = New Point(16, 136)
                ddl_Brk.Location = New Point(92, 132)
                btnAdd.Location = New Point(163, 131)
                btnDelete.Location = New Point(239, 131)
                dgvBreak.Location = New Point(1, 158)
                dgvBreak.Size = New Size(584, 155)
                LblShiftStatus.Location = New Point(0, 313)
                Me.Size = New Size(588, 337)
            End If

            blnSizeChange = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub


End Class
