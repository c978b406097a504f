' Windows form that creates, modifies or views a shift roster. A roster is a master record (name,
' employee category, shift group, pattern type, date range, first and second weekly off) plus one
' detail row per ticked working date. The constructor stores the call type, selected record,
' roster id and database type, and the Load handler branches on that call type to fill the combos,
' restore a stored roster through Fill_Data, and lock or unlock controls. In new mode the pattern
' radio buttons and the shift-group combo rebuild a template grid of 7 or 31 rows through
' Add_RosterRow; Save inserts the master row, spreads the template over every date from start to
' end, marks weekly-off dates and bulk-inserts the result. Modify mode only rewrites the master
' row, and a stored monthly roster is shown as a read-only calendar grid paged one month at a
' time, with the blnNew, blnEdit, blnView and blnLoad flags shared by the handlers to decide which
' of them act.
Imports BCLWorkforce

Public Class frmRoster_Master
    ''' <summary>
    ''' Dt_EmpGroup holds employee categories with their default weekly offs, Dt_Shift_Grp the shift
    ''' groups, and Dt_Shift the shifts of the chosen group; rows in all three are found by matching
    ''' their name column against combo text.
    ''' </summary>
    Dim Dt_EmpGroup As New DataTable, Dt_Shift_Grp As New DataTable, Dt_Shift As New DataTable
    ''' <summary>
    ''' Dt_Roster_Detail backs the roster grid and its columns depend on the pattern type;
    ''' Dt_SelectedRoster is the record handed to the constructor for view and modify; Dt_Weekly_Off
    ''' backs the six-row second-weekly-off grid.
    ''' </summary>
    Dim Dt_Roster_Detail As New DataTable, Dt_SelectedRoster As New DataTable, Dt_ComboShift As New DataTable, Dt_Weekly_Off As New DataTable
    ''' <summary>
    ''' blnNew, blnEdit and blnView follow the call type; blnLoad is True only while the Load
    ''' handler runs, so the change handlers that test it ignore events raised while controls are
    ''' being filled.
    ''' </summary>
    Dim blnNew As Boolean, blnEdit As Boolean, blnView As Boolean, blnLoad As Boolean
    ''' <summary>
    ''' IsMonthly is set when a stored roster grid is filled; intMaxRoster_Id is the roster id
    ''' written into the master row and every detail row; the category and shift-group ids are
    ''' resolved from combo text before saving.
    ''' </summary>
    Dim IsMonthly As Boolean, dt_RosterDate As Date, intMaxRoster_Id As Integer, intShiftGrp_Id As Integer, intCategory_Id As Integer
    ''' <summary>
    ''' Holds the calendar rows returned by GetCalender for the roster's date range; the save
    ''' handler filters its day_name, wk and wk_last columns to find the second weekly-off dates.
    ''' </summary>
    Dim Dt_Calender As DataTable = New DataTable
    ''' <summary>
    ''' Parallel comma lists: the ticked week positions of the second weekly off (1 to 5 or Last)
    ''' and the status chosen for each, for example "2,4" with "Half,Full".
    ''' </summary>
    Dim strOnDays As String, strDay_Status As String
    ''' <summary>
    ''' VIEW, NEW or MODIFY, compared in upper case by the Load handler; any other value sets no
    ''' mode.
    ''' </summary>
    Dim strCallType As String
    ''' <summary>
    ''' Progress display; the save handler replaces it with a new instance before saving and
    ''' disposes it when the save ends or fails.
    ''' </summary>
    Dim df As New MyProgress
    ''' <summary>
    ''' Shared by AddRosterName, UpdateRosterName and AddRoster_Details; each replaces it with a new
    ''' data set from GetNewMasterDS before adding its one row.
    ''' </summary>
    Dim objDataSet As DataSet
    ''' <summary>
    ''' ArrShift lists the group's shift display names plus WO-I and WO-II and feeds the grid's
    ''' shift combo column; ArrDay_Status feeds the status column of the weekly-off grid.
    ''' </summary>
    Dim ArrShift As New ArrayList, ArrDay_Status As New ArrayList
    ''' <summary>
    ''' Passed to every business-layer call; the save handler also compares it with SQL and ACCESS
    ''' to choose the table name for the bulk insert.
    ''' </summary>
    Dim strDatabaseType As String
    ''' <summary>
    ''' Every branch calls Fill_Combo first, because Fill_Data and the weekly-off lookups search the
    ''' tables it loads. An exception shows its message and skips the rest of the setup, including
    ''' the paint and resize handlers added at the end.
    ''' </summary>
    Private Sub frmRoster_Master_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set before any control is filled so that handlers testing blnLoad ignore the events
            ' the filling raises.
            blnLoad = True

            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)

            ' View mode restores the roster, then disables the controls and makes both grids
            ' read-only.
            If strCallType.ToUpper = "VIEW" Then

                blnView = True

                Fill_Combo()

                Fill_Data()

                ModGeneral.Enable_False(Me)

                btn_Save.Enabled = False

                dgv_RosterDetails.ReadOnly = True
                dgv_WeeklyII_Status.ReadOnly = True
                chk_All.Visible = False

                dtp_ShiftMonth.Visible = False
                Label76.Visible = False
                btn_ShiftMonthNext.Visible = False
                btn_ShiftMonthPre.Visible = False
                ' SetCalender runs after Fill_Data because it needs the restored start and end
                ' dates to bound the month picker.
                If IsMonthly Then
                    SetCalender()
                End If
                ddl_I_Weekly.Enabled = False
                ddl_II_Weekly.Enabled = False

                Label7.Visible = False
                ddl_Shift.Visible = False

            ElseIf strCallType.ToUpper = "NEW" Then

                ' New mode clears the controls before loading the combos and reads a roster id
                ' with LoadMaxID.
                blnView = False
                blnNew = True
                blnEdit = False
                ModGeneral.Clear_Control(Me)

                Fill_Combo()

                intMaxRoster_Id = LoadMaxID()

                ddl_EmpGroup.Focus()
                ' Builds the six week rows, all unchecked and Full, for choosing the second weekly
                ' off.
                Fill_Weekly_OffGrid()

                chk_All.Visible = False
                dtp_ShiftMonth.Visible = False
                Label76.Visible = False
                btn_ShiftMonthNext.Visible = False
                btn_ShiftMonthPre.Visible = False
                ' Only Fill_Grid_RosterDetails sets IsMonthly and it is not called in new mode, so
                ' the month picker stays hidden here.
                If IsMonthly Then
                    SetCalender()
                End If

            ElseIf strCallType.ToUpper = "MODIFY" Then
                ' Modify mode restores the roster and disables every control, then enables only
                ' the name field and Save; the other master fields are written back as they were
                ' restored.
                blnView = False
                blnNew = False
                blnEdit = True
                Fill_Combo()

                Fill_Data()

                ModGeneral.Enable_False(Me)
                ddl_I_Weekly.Enabled = False
                ddl_II_Weekly.Enabled = False
                btn_Save.Enabled = True

                dgv_RosterDetails.ReadOnly = True
                dgv_WeeklyII_Status.ReadOnly = True
                txt_RosterName.Enabled = True
                txt_RosterName.Focus()

                chk_All.Visible = False

                dtp_ShiftMonth.Visible = False
                Label76.Visible = False
                btn_ShiftMonthNext.Visible = False
                btn_ShiftMonthPre.Visible = False
                If IsMonthly Then
                    SetCalender()
                End If

            End If
            ' Cleared after all branches, so changes the user makes from now on are handled.
            blnLoad = False

            ' BorderPaint draws the blue frame, and Invalidate repaints the form on each resize so
            ' the frame follows the new edges.
            AddHandler Me.Paint, New System.Windows.Forms.PaintEventHandler(AddressOf BorderPaint)
            AddHandler Me.Resize, New System.EventHandler(AddressOf Invalidate)

            ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_ShiftGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Shift.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Bounds the month picker to the roster's start and end dates and shows it with its label and
    ''' paging buttons.
    ''' </summary>
    Private Sub SetCalender()
        dtp_ShiftMonth.MinDate = dtp_Start.Value.Date
        dtp_ShiftMonth.MaxDate = dtp_End.Value.Date
        dtp_ShiftMonth.Visible = True
        Label76.Visible = True
        btn_ShiftMonthNext.Visible = True
        btn_ShiftMonthPre.Visible = True
    End Sub
    ''' <summary>
    ''' Loads the stored detail rows of roster intMaxRoster_Id for display. Daily and Weekly call
    ''' the stored procedure with mode 1 or 2 and bind its Attendance_info table; Monthly sets
    ''' IsMonthly and hands over to Fill_ShiftCalender instead.
    ''' </summary>
    Private Sub Fill_Grid_RosterDetails()
        Dim dgCol As DataGridViewColumn
        Try

            Using objbcl As New BCLCommonMaster(G_ConString, "ROSTER_DETAILS", strDatabaseType, 1)


                If rbtn_daily.Checked Then

                    IsMonthly = False

                    Dt_Roster_Detail = objbcl.Execute_StoredProcedure(intMaxRoster_Id.ToString, dtp_Start.Value.Date, dtp_End.Value.Date, 1, strDatabaseType, 0, "").Tables("Attendance_info")

                ElseIf rbtn_Weekly.Checked Then

                    IsMonthly = False

                    Dt_Roster_Detail = objbcl.Execute_StoredProcedure(intMaxRoster_Id.ToString, dtp_Start.Value.Date, dtp_End.Value.Date, 2, strDatabaseType, 0, "").Tables("Attendance_info")

                ElseIf rbtn_Monthly.Checked Then
                    ' Exit Sub inside the Using still disposes objbcl, and it skips the list-style
                    ' grid setup below, which monthly rosters do not use.
                    IsMonthly = True
                    Fill_ShiftCalender()
                    Exit Sub
                End If

            End Using


            ' The old binding is released before the new table is bound.
            dgv_RosterDetails.DataSource = Nothing

            dgv_RosterDetails.DataSource = Dt_Roster_Detail
            dgv_RosterDetails.GridDateFormat = "dd/MM/yyyy"

            dgv_RosterDetails.CreateCheckBox("chk", "", CShort(60), False, True, False, False)
            dgv_RosterDetails.CreateDatePicker("month_date", "month_date", CShort(120), False, False, "d")
            dgv_RosterDetails.CreateDatePicker("days", "Day", CShort(120), True, True, "d")
            dgv_RosterDetails.CreateCombo("shift", "Rotational Shift", ArrShift, CShort(130), False, True)
            dgv_RosterDetails.CreateTextBox("filter_month", "Months", CShort(120), False, False)


            dgv_RosterDetails.Columns("days").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_RosterDetails.MultiSelect = False

            ' Header height takes effect only while resizing is enabled, so it is switched on, set
            ' to 25 and switched off again to hold that height.
            dgv_RosterDetails.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgv_RosterDetails.ColumnHeadersHeight = 25
            dgv_RosterDetails.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            ' Sorting is switched off so rows stay in the order the table supplies.
            For Each dgCol In dgv_RosterDetails.Columns
                dgCol.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the grid in which the user ticks the weeks of the month that get the second weekly
    ''' off and picks a status for each. AddRosterName reads the ticked rows into strOnDays and
    ''' strDay_Status, and FillApply_WeeklyOff writes stored lists back into it.
    ''' </summary>
    Private Sub Fill_Weekly_OffGrid()

        Dim dtCol As DataColumn, dtrow As DataRow, i As Integer, dgCol As DataGridViewColumn
        Try

            ' Full, Half and Qtr are the choices offered in the status column.
            ArrDay_Status.Add("Full")
            ArrDay_Status.Add("Half")
            ArrDay_Status.Add("Qtr")


            ' Clear removes rows only; adding the same column names a second time would throw, so
            ' the form runs this once, from either the New branch or Fill_Data.
            Dt_Weekly_Off.Clear()

            dtCol = New DataColumn("chk", Type.GetType("System.Int32"))
            dtCol.AllowDBNull = True
            Dt_Weekly_Off.Columns.Add(dtCol)

            dtCol = New DataColumn("on_Days", Type.GetType("System.String"))
            dtCol.AllowDBNull = True
            dtCol.MaxLength = 10
            Dt_Weekly_Off.Columns.Add(dtCol)

            dtCol = New DataColumn("Day_status", Type.GetType("System.String"))
            dtCol.AllowDBNull = True
            dtCol.MaxLength = 20
            Dt_Weekly_Off.Columns.Add(dtCol)

            dgv_WeeklyII_Status.DataSource = Dt_Weekly_Off

            dgv_WeeklyII_Status.CreateCheckBox("chk", "Select", CShort(45), False, True, False, False)
            dgv_WeeklyII_Status.CreateTextBox("on_Days", "Week", CShort(50), True, True)

            dgv_WeeklyII_Status.CreateCombo("Day_status", "Status", ArrDay_Status, CShort(50), False, True)

            ' i = 1 to 5 give on_Days "1" to "5" and i = 6 gives "Last", which the save handler
            ' turns into wk_last = 100.
            For i = 1 To 6
                dtrow = Dt_Weekly_Off.NewRow
                dtrow("chk") = 0
                If i = 6 Then
                    dtrow("on_Days") = "Last"
                Else
                    dtrow("on_Days") = i.ToString
                End If

                dtrow("Day_status") = "Full"
                Dt_Weekly_Off.Rows.Add(dtrow)
            Next

            Dt_Weekly_Off.AcceptChanges()

            dgv_WeeklyII_Status.Refresh()

            dgv_WeeklyII_Status.Columns("Day_status").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            For Each dgCol In dgv_WeeklyII_Status.Columns
                dgCol.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the editable template grid for a new roster, every row unchecked and set to the shift
    ''' in ddl_Shift. Daily and Weekly make seven rows, Monthly 31; the save handler maps each
    ''' ticked row to a weekday or day-of-month key and repeats it across the date range.
    ''' </summary>
    Private Sub Add_RosterRow()
        Dim rr_Count As Integer, rr As Integer, i As Integer, dgCol As DataGridViewColumn
        Try
            dtp_Start.Refresh()
            dtp_End.Refresh()
            ' A new table each time keeps the columns of a previous pattern from mixing with the
            ' new ones.
            Dt_Roster_Detail = New DataTable
            If rbtn_daily.Checked Then


                ' Daily: rows numbered 1 to 7 with month_date counting up from the start date. The
                ' save handler maps 1 to 6 to DayOfWeek 1 to 6 and 7 to 0, so the numbers mean
                ' Monday to Sunday whatever weekday the start date is.
                rr_Count = 7

                Dim dr As DataRow

                Dt_Roster_Detail.Clear()

                With Dt_Roster_Detail
                    .Columns.Add("chk", GetType(System.Int32))
                    .Columns.Add("month_date", GetType(System.DateTime))
                    .Columns.Add("days", GetType(System.Int32))
                    .Columns.Add("shift", GetType(System.String))

                End With

                For rr = 0 To rr_Count - 1
                    dr = Dt_Roster_Detail.NewRow
                    dr("chk") = 0
                    dr("month_date") = DateAdd(DateInterval.Day, rr, dtp_Start.Value)
                    dr("days") = rr + 1
                    dr("shift") = ddl_Shift.Text

                    Dt_Roster_Detail.Rows.Add(dr)

                Next


            ElseIf rbtn_Weekly.Checked Then
                ' Weekly: rows named by WeekdayName with Monday first; month_date holds only the
                ' day-of-month number of start plus rr, which is why this table makes it an Int32
                ' column.
                rr_Count = 7

                Dim dr As DataRow

                Dt_Roster_Detail.Clear()

                With Dt_Roster_Detail
                    .Columns.Add("chk", GetType(System.Int32))
                    .Columns.Add("month_date", GetType(System.Int32))
                    .Columns.Add("days", GetType(System.String))
                    .Columns.Add("shift", GetType(System.String))

                End With
                For rr = 0 To rr_Count - 1

                    dr = Dt_Roster_Detail.NewRow
                    dr("chk") = 0
                    dr("month_date") = DateAdd(DateInterval.Day, rr, dtp_Start.Value).Day

                    dr("days") = WeekdayName(rr + 1, False, FirstDayOfWeek.Monday)
                    dr("shift") = ddl_Shift.Text

                    Dt_Roster_Detail.Rows.Add(dr)

                Next

            ElseIf rbtn_Monthly.Checked Then
                ' Monthly: 31 rows keyed 1 to 31 by day of month, so in shorter months the highest
                ' keys simply match no date when saving; filter_month stores the start month.
                rr_Count = 31

                Dim dr As DataRow

                Dt_Roster_Detail.Clear()

                With Dt_Roster_Detail
                    .Columns.Add("chk", GetType(System.Int32))
                    .Columns.Add("month_date", GetType(System.DateTime))
                    .Columns.Add("days", GetType(System.Int32))
                    .Columns.Add("shift", GetType(System.String))
                    .Columns.Add("Filter_month", GetType(System.Int32))
                End With

                For rr = 0 To rr_Count - 1
                    dr = Dt_Roster_Detail.NewRow
                    dr("chk") = 0
                    dr("month_date") = DateAdd(DateInterval.Day, rr, dtp_Start.Value)
                    dr("days") = rr + 1
                    dr("shift") = ddl_Shift.Text
                    dr("filter_month") = dtp_Start.Value.Month


                    Dt_Roster_Detail.Rows.Add(dr)

                Next
            End If
            dgv_RosterDetails.Refresh()
            dgv_RosterDetails.Focus()

            ' The binding and column setup below is the same as in Fill_Grid_RosterDetails, so a
            ' new template and a stored roster look alike.
            dgv_RosterDetails.DataSource = Nothing

            dgv_RosterDetails.DataSource = Dt_Roster_Detail

            dgv_RosterDetails.GridDateFormat = "dd/MM/yyyy"

            dgv_RosterDetails.CreateCheckBox("chk", "", CShort(60), False, True, False, False)
            dgv_RosterDetails.CreateDatePicker("month_date", "month_date", CShort(120), False, False, "d")
            dgv_RosterDetails.CreateDatePicker("days", "Day", CShort(120), True, True, "d")
            dgv_RosterDetails.CreateCombo("shift", "Rotational Shift", ArrShift, CShort(130), False, True)
            dgv_RosterDetails.CreateTextBox("filter_month", "Months", CShort(120), False, False)


            dgv_RosterDetails.Columns("days").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_RosterDetails.MultiSelect = False

            dgv_RosterDetails.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgv_RosterDetails.ColumnHeadersHeight = 25
            dgv_RosterDetails.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            For Each dgCol In dgv_RosterDetails.Columns
                dgCol.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the save checks in order and stops at the first failure with a message and focus on the
    ''' offending control. Exit Function returns False, the default of a Boolean function; True
    ''' comes only after every check passes.
    ''' </summary>
    Public Function CheckControl() As Boolean

        Dim chk_Val As Integer
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

        If Not ModGeneral.IsInvalidField(txt_RosterName, ep, "Please Enter Shift Roster Name !", "Shift Roster Name is Required ") Then
            Exit Function
        End If

        If IsAlreadyExistName() Then

            MessageBox.Show("Please Check Shift Roster Name....", "Duplicate Shift Roster Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_RosterName.Focus()
            Exit Function
        End If

        ' Compares full DateTime values, time of day included.
        If dtp_End.Value < dtp_Start.Value Then

            MessageBox.Show("Please Check Start End Date....", "Invalid Date Range Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dtp_End.Focus()
            Exit Function

        End If
        If rbtn_daily.Checked = False And rbtn_Weekly.Checked = False And rbtn_Monthly.Checked = False Then
            MessageBox.Show("Pleae Check roster type", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End If

        ' Index 0 is skipped on either side, so the clash check fires only when both combos hold a
        ' later item and it is the same one.
        If ddl_I_Weekly.SelectedIndex <> 0 And ddl_II_Weekly.SelectedIndex <> 0 Then
            If ddl_I_Weekly.SelectedIndex = ddl_II_Weekly.SelectedIndex Then
                MessageBox.Show("Please Check Weekly Off !", "Both Weekly off are same", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ddl_I_Weekly.Focus()
                Exit Function
            End If
        End If

        ' When a second weekly off is named, at least one week row must be ticked; for example
        ' weeks 2 and 4 ticked give sum(chk) = 2 and pass, none ticked gives 0.
        If ddl_II_Weekly.Text.Trim.ToUpper <> "NONE" Then

            chk_Val = Dt_Weekly_Off.Compute("sum(chk)", "")
            If chk_Val = 0 Then
                MessageBox.Show("Please Select second weekly off !", "Select ", MessageBoxButtons.OK, MessageBoxIcon.Error)

                dgv_WeeklyII_Status.Focus()
                Exit Function

            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Asks the ROSTERMASTER layer whether the trimmed name is already in use, passing the current
    ''' roster id with it, and returns that answer unchanged.
    ''' </summary>
    Function IsAlreadyExistName() As Boolean
        Using objbcl As New BCLCommonMaster(G_ConString, "ROSTERMASTER", strDatabaseType, 1)
            IsAlreadyExistName = objbcl.IsAlreadyMasterName(txt_RosterName.Text.Trim, intMaxRoster_Id.ToString, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function
    ''' <summary>
    ''' Inserts the master row for a new roster. It first turns the ticked rows of the weekly-off
    ''' grid into strOnDays and strDay_Status, which the save handler then uses to find the second
    ''' weekly-off dates; a failed insert throws rather than returning False.
    ''' </summary>
    Public Function AddRosterName() As Boolean
        Dim obj_dr As DataRow

        Dim chk As Integer, dgv_Index As Integer, strdays As String, str_DayStatus As String
        strOnDays = ""
        strDay_Status = ""

        ' The lists are built only when the second weekly off is past index 0; otherwise both stay
        ' empty and the save skips the calendar filter.
        If ddl_II_Weekly.SelectedIndex > 0 Then
            For dgv_Index = 0 To dgv_WeeklyII_Status.RowCount - 1
                chk = IIf(IsDBNull(dgv_WeeklyII_Status.Item("chk", dgv_Index).Value), 0, dgv_WeeklyII_Status.Item("chk", dgv_Index).Value)

                If chk = 1 Then
                    strdays = dgv_WeeklyII_Status.Item("on_days", dgv_Index).Value.ToString
                    str_DayStatus = dgv_WeeklyII_Status.Item("Day_status", dgv_Index).Value.ToString

                    ' Each value gets a leading comma and the first one is cut below: weeks 2 and
                    ' Last ticked as Half and Full give ",2,Last" and ",Half,Full", then "2,Last"
                    ' and "Half,Full".
                    strOnDays = strOnDays & "," & strdays
                    strDay_Status = strDay_Status & "," & str_DayStatus

                End If
            Next
        End If

        If strDay_Status.Length > 0 Then
            strDay_Status = strDay_Status.Substring(1)
        End If

        If strOnDays.Length > 0 Then
            strOnDays = strOnDays.Substring(1)
        End If

        Using objbcl As New BCLCommonMaster(G_ConString, "ROSTERMASTER", strDatabaseType, 1)
            Dim str_patternType As String = ""
            objDataSet = objbcl.GetNewMasterDS()
            obj_dr = objDataSet.Tables("Master_info").NewRow()

            ' The id is fetched again right before the insert. The day records built afterwards
            ' use this id, not the one read when the form loaded. A failed lookup stops the save.
            intMaxRoster_Id = objbcl.GetMaxMasterID(strDatabaseType)

            ' The same id reaches every detail row built later through intMaxRoster_Id.
            obj_dr("id") = intMaxRoster_Id
            obj_dr("name") = Trim(txt_RosterName.Text.Trim)
            ' These ids come from Get_Master_Id, called earlier in the save; an unmatched name
            ' gives 0.
            obj_dr("category_id") = intCategory_Id
            obj_dr("shift_grp_id") = intShiftGrp_Id

            ' CheckControl has already required one of the three patterns to be checked.
            If rbtn_daily.Checked Then

                str_patternType = "DAILY"

            ElseIf rbtn_Weekly.Checked Then

                str_patternType = "WEEKLY"

            ElseIf rbtn_Monthly.Checked Then

                str_patternType = "MONTHLY"

            End If
            obj_dr("pattern_type") = str_patternType
            obj_dr("start_date") = dtp_Start.Value.Date
            obj_dr("end_date") = dtp_End.Value.Date
            obj_dr("first_weekly_off") = ddl_I_Weekly.Text
            obj_dr("second_weekly_off") = ddl_II_Weekly.Text
            obj_dr("on_days") = strOnDays
            obj_dr("days_status") = strDay_Status

            objDataSet.Tables("Master_info").Rows.Add(obj_dr)
            If Not objbcl.AddMaster(objDataSet, strDatabaseType) Then
                Throw New Exception("Insert Shift Roster Name Failed")
            End If

            Return True
        End Using

    End Function

    ''' <summary>
    ''' Writes the master row again from the current controls, keyed by the id Fill_Data restored.
    ''' Detail rows are untouched, and the weekly-off lists are the stored ones read by Fill_Data,
    ''' since AddRosterName is not called on this path.
    ''' </summary>
    Public Function UpdateRosterName() As Boolean


        Using objbcl As New BCLCommonMaster(G_ConString, "ROSTERMASTER", strDatabaseType, 1)
            Dim obj_dr As DataRow
            Dim str_patternType As String = ""

            objDataSet = objbcl.GetNewMasterDS()

            obj_dr = objDataSet.Tables("Master_info").NewRow()

            obj_dr("id") = intMaxRoster_Id
            obj_dr("name") = Trim(txt_RosterName.Text.Trim)
            obj_dr("category_id") = intCategory_Id
            obj_dr("shift_grp_id") = intShiftGrp_Id

            If rbtn_daily.Checked Then

                str_patternType = "DAILY"

            ElseIf rbtn_Weekly.Checked Then

                str_patternType = "WEEKLY"

            ElseIf rbtn_Monthly.Checked Then

                str_patternType = "MONTHLY"

            End If
            obj_dr("pattern_type") = str_patternType
            obj_dr("start_date") = dtp_Start.Value.Date
            obj_dr("end_date") = dtp_End.Value.Date
            obj_dr("first_weekly_off") = ddl_I_Weekly.Text
            obj_dr("second_weekly_off") = ddl_II_Weekly.Text
            obj_dr("on_days") = strOnDays
            obj_dr("days_status") = strDay_Status

            objDataSet.Tables("Master_info").Rows.Add(obj_dr)

            ' A False result from UpdateMaster is raised as an exception for the caller's Catch.
            If Not objbcl.UpdateMaster(objDataSet, strDatabaseType) Then
                Throw New Exception("Update Shift Roster Name Failed")
            End If

            Return True
        End Using
    End Function
    ''' <summary>
    ''' Inserts one detail row for a single date through the ROSTERDETAILS layer, using the
    ''' Master_info table of its new data set; an error is shown and the function then returns
    ''' False.
    ''' </summary>
    Public Function AddRoster_Details(ByVal intSno As Integer, ByVal intShift As Integer, ByVal dtRoster As DateTime, ByVal intDayStatus As Integer, ByVal strWorkStatus As String) As Boolean
        Try
            Using objbcl As New BCLCommonMaster(G_ConString, "ROSTERDETAILS", strDatabaseType, 1)
                Dim obj_dr As DataRow
                Dim str_patternType As String = ""

                objDataSet = objbcl.GetNewMasterDS()

                obj_dr = objDataSet.Tables("Master_info").NewRow()

                obj_dr("sno") = intSno
                obj_dr("shift_id") = intShift
                obj_dr("roster_id") = intMaxRoster_Id
                obj_dr("month_date") = dtRoster
                obj_dr("day_status") = intDayStatus
                obj_dr("work_status") = strWorkStatus


                objDataSet.Tables("Master_info").Rows.Add(obj_dr)

                If Not objbcl.AddMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Insert Shift Roster Details Failed")
                End If

                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads employee categories and shift groups into their combos and, in new mode, selects the
    ''' first item of each. It then copies the matching category's weekly offs into the two
    ''' weekly-off combos and, in new or modify mode, disables the second one when it reads None.
    ''' </summary>
    Private Sub Fill_Combo()
        Try
            Dt_EmpGroup = New DataTable

            Using objbcl As New BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDatabaseType, 1)
                Dt_EmpGroup = objbcl.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_EmpGroup.SelectedIndex = -1
            ddl_EmpGroup.Items.Clear()
            ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_EmpGroup.SourceDataString = New String() {"name", "id"}
            ddl_EmpGroup.SourceDataTable = Dt_EmpGroup
            ddl_EmpGroup.ValueMember = "id"

            If blnNew And ddl_EmpGroup.Items.Count > 0 Then
                ddl_EmpGroup.SelectedIndex = 0
            End If


            Dt_Shift_Grp = New DataTable
            Using objbcl As New BCLCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
                Dt_Shift_Grp = objbcl.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_ShiftGroup.SelectedIndex = -1
            ddl_ShiftGroup.Items.Clear()
            ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_ShiftGroup.SourceDataString = New String() {"name", "id"}
            ddl_ShiftGroup.ValueMember = "id"

            ddl_ShiftGroup.SourceDataTable = Dt_Shift_Grp

            If blnNew And ddl_ShiftGroup.Items.Count > 0 Then
                ddl_ShiftGroup.SelectedIndex = 0
            End If


            ' Repeats the lookup of ddl_EmpGroup_SelectedIndexChanged, because that handler
            ' returns at once while blnLoad is set.
            If Dt_EmpGroup.Rows.Count > 0 Then
                Dim dr() As DataRow

                ' Matching is exact on the trimmed combo text; no match leaves the weekly-off
                ' combos as they were.
                dr = Dt_EmpGroup.Select("name='" + ddl_EmpGroup.Text.Trim + "'")
                If dr.Length > 0 Then
                    ddl_I_Weekly.Text = dr(0)("first_weekly_off")
                    ddl_II_Weekly.Text = dr(0)("second_weekly_off")
                End If

            End If

            If blnNew Or blnEdit Then

                ' Compared in upper case, so None, NONE and none all disable it.
                If ddl_II_Weekly.Text.ToUpper = "NONE" Then
                    ddl_II_Weekly.Enabled = False
                Else
                    ddl_II_Weekly.Enabled = True
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns GetMaxMasterID's value; if the call throws, the message is shown and 0, the default
    ''' of an Integer function, is returned.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using objbcl As New BCLCommonMaster(G_ConString, "ROSTERMASTER", strDatabaseType, 1)
            Try
                LoadMaxID = objbcl.GetMaxMasterID(strDatabaseType)
                Exit Function
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
                Exit Function
            End Try
        End Using

    End Function
    ''' <summary>
    ''' Copies the selected roster's first row into the controls and takes intMaxRoster_Id from it,
    ''' then reloads the calendar, rebuilds the weekly-off grid and, in view or modify mode, the
    ''' stored roster grid with its ticked weeks. With no selected row the controls keep their
    ''' values and only the calendar and grids are reloaded.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            Dim strPatternType As String, dtStart As Date, dtEnd As Date
            If Dt_SelectedRoster.Rows.Count > 0 Then

                intMaxRoster_Id = Dt_SelectedRoster.Rows(0)("id")

                txt_RosterName.Text = Dt_SelectedRoster.Rows(0)("name")
                ddl_EmpGroup.Text = Dt_SelectedRoster.Rows(0)("category_name")
                ddl_ShiftGroup.Text = Dt_SelectedRoster.Rows(0)("shift_grp_name")
                strPatternType = Dt_SelectedRoster.Rows(0)("pattern_type")

                ddl_I_Weekly.Text = Dt_SelectedRoster.Rows(0)("first_weekly_off")
                ddl_II_Weekly.Text = Dt_SelectedRoster.Rows(0)("second_weekly_off")
                ' Setting the dates raises dtp_End_ValueChanged, which reloads the calendar in
                ' modify mode; it is loaded again below for every mode.
                dtp_Start.Value = Dt_SelectedRoster.Rows(0)("start_date")
                dtp_End.Value = Dt_SelectedRoster.Rows(0)("end_date")

                ' Null lists become empty strings so FillApply_WeeklyOff can split them.
                strOnDays = IIf(IsDBNull(Dt_SelectedRoster.Rows(0)("on_days")), "", Dt_SelectedRoster.Rows(0)("on_days"))
                strDay_Status = IIf(IsDBNull(Dt_SelectedRoster.Rows(0)("days_status")), "", Dt_SelectedRoster.Rows(0)("days_status"))

                ' Checking a radio button raises its CheckedChanged handler, which returns at once
                ' because blnLoad is still True.
                If strPatternType.ToUpper = "DAILY" Then
                    rbtn_daily.Checked = True
                ElseIf strPatternType.ToUpper = "WEEKLY" Then
                    rbtn_Weekly.Checked = True
                ElseIf strPatternType.ToUpper = "MONTHLY" Then
                    rbtn_Monthly.Checked = True
                End If

            End If

            dtStart = dtp_Start.Value.Date
            dtEnd = dtp_End.Value.Date

            Using objbcl As New BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                Dt_Calender = objbcl.GetCalender(dtStart, dtEnd, strDatabaseType).Tables("Calender")

            End Using

            Fill_Weekly_OffGrid()

            If blnEdit Or blnView Then

                ' Fill_Grid_RosterDetails reads the radio button restored above, and
                ' FillApply_WeeklyOff needs the weekly-off grid built just before, so this order
                ' must be kept.
                Fill_Grid_RosterDetails()

                FillApply_WeeklyOff()

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Ticks the weekly-off rows named in strOnDays and gives each the status at the same position
    ''' in strDay_Status; "2,Last" with "Half,Full" ticks row 2 as Half and the Last row as Full,
    ''' matching without regard to case. Splitting an empty list gives one empty element, which
    ''' matches no row.
    ''' </summary>
    Private Sub FillApply_WeeklyOff()
        Dim dgv_Index As Integer, chk_Index As Integer, arrStatus As Object()
        Dim strdays As Object()
        Try

            strdays = Split(strOnDays, ",")
            arrStatus = Split(strDay_Status, ",")

            If strdays.Length > 0 And arrStatus.Length > 0 Then

                For dgv_Index = 0 To strdays.Length - 1
                    For chk_Index = 0 To dgv_WeeklyII_Status.Rows.Count - 1
                        If dgv_WeeklyII_Status.Item("on_days", chk_Index).Value.ToString.ToLower = strdays(dgv_Index).ToString.ToLower Then

                            dgv_WeeklyII_Status.Item("chk", chk_Index).Value = 1
                            dgv_WeeklyII_Status.Item("Day_status", chk_Index).Value = arrStatus(dgv_Index).ToString

                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets intShiftGrp_Id and intCategory_Id from the combo texts by name lookup, using 0 when no
    ''' row matches.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            Dim dr() As DataRow
            dr = Dt_Shift_Grp.Select("name='" + ddl_ShiftGroup.Text.Trim + "'")
            If dr.Length > 0 Then
                intShiftGrp_Id = dr(0)("id")
            Else
                intShiftGrp_Id = 0
            End If

            dr = Dt_EmpGroup.Select("name='" + ddl_EmpGroup.Text.Trim + "'")
            If dr.Length > 0 Then
                intCategory_Id = dr(0)("id")
            Else
                intCategory_Id = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the chosen group's shifts for its applicable month, fills ddl_Shift with them and
    ''' rebuilds ArrShift, the choices of the grid's shift column. In new mode an existing template
    ''' grid is rebuilt so its rows take the new default shift.
    ''' </summary>
    Private Sub ddl_ShiftGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_ShiftGroup.SelectedIndexChanged
        Try

            Dim i As Integer, str_shift As String
            Dim dr() As DataRow
            Dim dt_applicableMonth As Date
            dr = Dt_Shift_Grp.Select("name='" + ddl_ShiftGroup.Text.Trim + "'")
            If dr.Length > 0 Then
                intShiftGrp_Id = dr(0)("id")
                dt_applicableMonth = dr(0)("applicable_month")
            Else
                intShiftGrp_Id = 0
                dt_applicableMonth = "01/01/1900"
            End If

            Dt_Shift = New DataTable
            Dim objNewDt As New DataTable
            Using objbcl As New BCLCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
                objNewDt = objbcl.GetMasterById(intShiftGrp_Id, dt_applicableMonth, strDatabaseType, 0).Tables("Master_info")
            End Using

            ' Rows with grp_id 0 are dropped and ToTable copies the rest into Dt_Shift, which the
            ' save handler searches by disp_name.
            objNewDt.DefaultView.RowFilter = "grp_id<>0"
            Dt_Shift = objNewDt.DefaultView.ToTable

            ddl_Shift.SelectedIndex = -1
            ddl_Shift.Items.Clear()
            ddl_Shift.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Shift.SourceDataString = New String() {"disp_name", "id", "start_time", "end_time"}

            ddl_Shift.SourceDataTable = Dt_Shift

            If blnNew And ddl_Shift.Items.Count > 0 Then
                ddl_Shift.SelectedIndex = 0
            End If

            ArrShift.Clear()

            For i = 0 To Dt_Shift.Rows.Count - 1
                str_shift = Dt_Shift.Rows(i)("disp_name")
                ArrShift.Add(str_shift)
            Next

            ' WO-I and WO-II are mapped to shift ids 1001 and 1002 by the save handler instead of
            ' being looked up in Dt_Shift.
            ArrShift.Add("WO-I")
            ArrShift.Add("WO-II")


            ' Only an existing grid is rebuilt, so changing the group before a pattern is chosen
            ' leaves the grid empty.
            If (dgv_RosterDetails.RowCount > 0) And blnNew Then
                Add_RosterRow()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the call type, selected record, roster id and database type before
    ''' InitializeComponent, so all are set when the Load handler reads them; strDbType defaults to
    ''' SQL.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, Optional ByVal inRoster_Id As Integer = 0, Optional ByVal strDbType As String = "SQL")

        ' This call is required by the designer.
        strCallType = CallType
        intMaxRoster_Id = inRoster_Id
        Dt_SelectedRoster = Dt_Selected_Record
        strDatabaseType = strDbType
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Enter, character 13, moves focus to the next control; the other KeyPress handlers below do
    ''' the same.
    ''' </summary>
    Private Sub dtp_Start_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_Start.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub dtp_End_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_End.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ddl_I_Weekly_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_I_Weekly.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ddl_II_Weekly_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_II_Weekly.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ddl_PatternType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub ddl_Shift_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Shift.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Ignored during load. In new mode a daily template is built and the select-all box shown; the
    ''' calendar for the current dates is then reloaded whether the button was checked or cleared.
    ''' </summary>
    Private Sub RosterPatternType_Daily(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtn_daily.CheckedChanged
        If blnLoad Then
            Exit Sub
        End If

        If rbtn_daily.Checked Then

            If blnNew Then
                Add_RosterRow()
            End If
            If blnNew Then
                chk_All.Visible = True
                chk_All.Enabled = True
            End If

        End If
        Using objbcl As New BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
            Dt_Calender = objbcl.GetCalender(dtp_Start.Value, dtp_End.Value, strDatabaseType).Tables("Calender")

        End Using
    End Sub
    ''' <summary>
    ''' Like the daily handler without the calendar reload: in new mode it builds the weekly
    ''' template and shows the select-all box.
    ''' </summary>
    Private Sub RosterPatternType_Weekly(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtn_Weekly.CheckedChanged
        If blnLoad Then
            Exit Sub
        End If

        If rbtn_Weekly.Checked Then
            If blnNew Then
                Add_RosterRow()
                chk_All.Visible = True
                chk_All.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the 31-row monthly template in new mode; the month picker stays hidden here because
    ''' SetCalender runs only from the Load handler.
    ''' </summary>
    Private Sub RosterPatternType_Monthly(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtn_Monthly.CheckedChanged
        If blnLoad Then
            Exit Sub
        End If
        If rbtn_Monthly.Checked Then
            If blnNew Then
                Add_RosterRow()
                chk_All.Visible = True
                chk_All.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen category's default weekly offs into the two combos. In new or modify mode
    ''' a second weekly off of None also disables the week grid so no week can be ticked for it.
    ''' </summary>
    Private Sub ddl_EmpGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_EmpGroup.SelectedIndexChanged
        If blnLoad Then
            Exit Sub
        End If
        If Dt_EmpGroup.Rows.Count > 0 Then
            Dim dr() As DataRow

            dr = Dt_EmpGroup.Select("name='" + ddl_EmpGroup.Text.Trim + "'")
            If dr.Length > 0 Then
                ddl_I_Weekly.Text = dr(0)("first_weekly_off")
                ddl_II_Weekly.Text = dr(0)("second_weekly_off")

            End If

            If blnNew Or blnEdit Then

                If ddl_II_Weekly.Text.ToUpper = "NONE" Then
                    ddl_II_Weekly.Enabled = False
                    dgv_WeeklyII_Status.Enabled = False
                Else
                    ddl_II_Weekly.Enabled = True
                    dgv_WeeklyII_Status.Enabled = True
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation first; Dispose after Close means this instance cannot be shown again.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        If MessageBox.Show("Are You Sure To Close....", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
            Me.Dispose()
        End If

    End Sub

    Private Sub rbtn_daily_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rbtn_daily.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub rbtn_Weekly_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rbtn_Weekly.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub rbtn_Monthly_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rbtn_Monthly.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Validates, then creates a roster or updates the master row. For a new roster it inserts the
    ''' master row, turns the template grid into Dt_RosterDetail keys, walks every date from start
    ''' to end to build Dt_RosterRecords from the matching key, marks first and second weekly-off
    ''' dates with 1001 and 1002, and bulk-inserts the records into roster_tra.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try


            Dim Dt_RosterDetail As New DataTable, Dt_RosterRecords As New DataTable, Dt_WeeklyTable As New DataTable, Dt_CalenderView As New DataTable
            Dim dtStrart As Date, dtend As Date
            Dim Dt_SaveCalender As New DataTable
            Dim i As Integer, j As Integer
            Dim strDay As String, strShift As String, strStatus As String
            Dim chk As Integer, shiftid As Integer, dayIndex As Integer, RData As Integer
            Dim dr() As DataRow, str_Filter() As DataRow, data_dr As DataRow, roster_dr As DataRow
            Dim month_date As Date, dgv_date As Date, roster_date As Date
            ' Runs after validation so the ids are current for AddRosterName and UpdateRosterName.
            If CheckControl() = False Then Exit Sub

            Get_Master_Id()

            strStatus = ""
            strShift = ""

            ' One row per template row; the column order day, shift_id, status matters because
            ' ItemArray(1) and ItemArray(2) read it by position below.
            With Dt_RosterDetail
                .Columns.Add("day", GetType(System.Int32))
                .Columns.Add("shift_id", GetType(System.Int32))
                .Columns.Add("status", GetType(System.Int32))
            End With

            ' One row per ticked date, in the shape passed to BulkRecordInsert.
            With Dt_RosterRecords
                .Columns.Add("sno", GetType(System.Int32))
                .Columns.Add("shift_id", GetType(System.Int32))
                .Columns.Add("roster_id", GetType(System.Int32))
                .Columns.Add("month_date", GetType(System.DateTime))
                .Columns.Add("day_status", GetType(System.Int32))
                .Columns.Add("work_status", GetType(System.String))

            End With

            dtStrart = dtp_Start.Value.Date
            dtend = dtp_End.Value.Date

            If blnNew Then

                Dim chk_Val As Integer

                ' At least one template row must be ticked; sum(chk) is 0 when none is.
                chk_Val = Dt_Roster_Detail.Compute("sum(chk)", "")

                If chk_Val = 0 Then
                    MessageBox.Show("Please select day for assign shift....?", "Insufficient Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                ' Nothing is written until the user confirms; No leaves through the Else branch.
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    df = New MyProgress
                    df.show_data("Please Wait ...Saving")

                    ' AddRosterName builds strOnDays and inserts the master row; if it throws, the
                    ' Catch shows the message and no detail rows are written.
                    If AddRosterName() Then

                        If strOnDays.Length > 0 Then
                            Dim intWeekOfs As Integer, str_Ofs As String
                            ' Reloads the calendar for the final date range before it is filtered.
                            dtp_End_ValueChanged(dtp_End, EventArgs.Empty)

                            ' Last becomes the flag 100 and leaves the list: "2,Last" gives
                            ' intWeekOfs 100 and strOnDays "2", while "Last" alone gives 100 and
                            ' strOnDays "100", because the first Replace finds no comma and the
                            ' second swaps the word.
                            If strOnDays.EndsWith("Last") Then
                                intWeekOfs = 100
                            Else
                                intWeekOfs = 0
                            End If
                            strOnDays = strOnDays.Replace(",Last", "")
                            strOnDays = strOnDays.Replace("Last", "100")

                            ' Keeps calendar rows whose day_name is the second weekly off and
                            ' whose wk is in the list, or, when Last was ticked, whose wk_last is
                            ' 100; for example Saturday with "2,4" keeps Saturday rows with wk 2
                            ' or 4.
                            If Dt_Calender.Rows.Count > 0 Then
                                If intWeekOfs = 0 Then
                                    Dt_Calender.DefaultView.RowFilter = "day_name='" & ddl_II_Weekly.Text.Trim & "' and wk in (" & strOnDays & ")"
                                Else
                                    Dt_Calender.DefaultView.RowFilter = "day_name='" & ddl_II_Weekly.Text.Trim & "' and " & _
                                                                        "(wk in (" & strOnDays & ") or wk_last=" & intWeekOfs & " )"

                                End If


                                Dt_WeeklyTable = Dt_Calender.DefaultView.ToTable
                            End If
                        End If

                        Dt_RosterDetail.Clear()


                        ' Each template row becomes one key row carrying its shift id and tick.
                        For i = 0 To dgv_RosterDetails.Rows.Count - 1
                            chk = IIf(IsDBNull(dgv_RosterDetails.Item("chk", i).Value), 0, dgv_RosterDetails.Item("chk", i).Value)
                            strDay = IIf(IsDBNull(dgv_RosterDetails.Item("days", i).Value), "", dgv_RosterDetails.Item("days", i).Value)
                            strShift = IIf(IsDBNull(dgv_RosterDetails.Item("shift", i).Value), "", dgv_RosterDetails.Item("shift", i).Value)

                            ' WO-I and WO-II map to the fixed ids 1001 and 1002 and any other name
                            ' is looked up in Dt_Shift; an unknown name leaves shiftid at the
                            ' previous row's value, or 0 on the first row.
                            If strShift = "WO-I" Then
                                shiftid = 1001
                            ElseIf strShift = "WO-II" Then
                                shiftid = 1002
                            Else
                                dr = Dt_Shift.Select("disp_name='" + strShift + "'")
                                If dr.Length > 0 Then
                                    shiftid = dr(0)("id")
                                End If
                            End If


                            data_dr = Dt_RosterDetail.NewRow
                            ' Weekly rows hold day names, mapped to DayOfWeek numbers, Sunday 0 to
                            ' Saturday 6, by comparing with the enum names in upper case.
                            If rbtn_Weekly.Checked = True Then
                                Select Case strDay.ToUpper
                                    Case DayOfWeek.Sunday.ToString.ToUpper
                                        data_dr("day") = 0
                                    Case DayOfWeek.Monday.ToString.ToUpper
                                        data_dr("day") = 1
                                    Case DayOfWeek.Tuesday.ToString.ToUpper
                                        data_dr("day") = 2
                                    Case DayOfWeek.Wednesday.ToString.ToUpper
                                        data_dr("day") = 3
                                    Case DayOfWeek.Thursday.ToString.ToUpper
                                        data_dr("day") = 4
                                    Case DayOfWeek.Friday.ToString.ToUpper
                                        data_dr("day") = 5
                                    Case DayOfWeek.Saturday.ToString.ToUpper
                                        data_dr("day") = 6

                                End Select
                            ElseIf rbtn_daily.Checked Then

                                ' Daily rows 1 to 6 keep their number and 7 becomes 0, matching
                                ' DayOfWeek for Monday to Saturday and Sunday.
                                Select Case Val(strDay)
                                    Case 1
                                        data_dr("day") = 1
                                    Case 2
                                        data_dr("day") = 2
                                    Case 3
                                        data_dr("day") = 3
                                    Case 4
                                        data_dr("day") = 4
                                    Case 5
                                        data_dr("day") = 5
                                    Case 6
                                        data_dr("day") = 6
                                    Case 7
                                        data_dr("day") = 0
                                End Select

                            ElseIf rbtn_Monthly.Checked Then

                                ' Monthly rows use the day of month itself, 1 to 31.
                                data_dr("day") = Val(strDay)

                            End If

                            data_dr("shift_id") = shiftid
                            data_dr("status") = chk

                            Dt_RosterDetail.Rows.Add(data_dr)

                        Next
                        ' roster_sno counts every date in the range, kept or not, so saved serial
                        ' numbers can skip: three dates with only the first and third ticked save
                        ' sno 1 and 3.
                        Dim roster_sno As Integer = 0
                        While dtStrart <= dtend
                            roster_sno = roster_sno + 1
                            roster_dr = Dt_RosterRecords.NewRow

                            If rbtn_daily.Checked Or rbtn_Weekly.Checked Then
                                ' Daily and Weekly match the date's DayOfWeek number, Monthly its
                                ' day of month; a Sunday has DayOfWeek 0 and picks the key 0,
                                ' which is daily row 7.
                                str_Filter = Dt_RosterDetail.Select("day ='" + Integer.Parse(dtStrart.DayOfWeek).ToString + "'")

                            ElseIf rbtn_Monthly.Checked Then

                                str_Filter = Dt_RosterDetail.Select("day ='" + Integer.Parse(dtStrart.Day).ToString + "'")
                            End If

                            If str_Filter.Length > 0 Then

                                roster_dr("sno") = roster_sno
                                ' ItemArray(1) is shift_id and ItemArray(2) is status, by
                                ' Dt_RosterDetail's column order.
                                roster_dr("shift_id") = str_Filter(0).ItemArray(1)
                                roster_dr("roster_id") = intMaxRoster_Id
                                roster_dr("month_date") = dtStrart.Date
                                roster_dr("day_status") = str_Filter(0).ItemArray(2)
                                roster_dr("work_status") = ""


                                ' Only dates whose template row was ticked become records;
                                ' unticked days produce no row at all.
                                If roster_dr("day_status") = 1 Then
                                    Dt_RosterRecords.Rows.Add(roster_dr)
                                End If

                            End If

                            ' Stepping one day at a time makes the loop include the end date
                            ' itself.
                            dtStrart = dtStrart.AddDays(1)
                        End While

                        ' First weekly off: every record on that weekday gets shift id 1001,
                        ' whatever the template gave it; GetDayNumber returns -1 for an unknown
                        ' name, which matches no date.
                        If ddl_I_Weekly.Text.ToUpper <> "NONE" Then
                            dayIndex = GetDayNumber(ddl_I_Weekly.Text)

                            For i = 0 To Dt_RosterRecords.Rows.Count - 1
                                month_date = Dt_RosterRecords.Rows(i)("month_date")
                                If dayIndex = Val(month_date.DayOfWeek) Then
                                    Dt_RosterRecords.Rows(i)("shift_id") = 1001
                                End If

                            Next
                        End If


                        ' Second weekly off: records whose date appears in the filtered calendar
                        ' get shift id 1002; weekly-off dates without a record stay absent.
                        If ddl_II_Weekly.Text.ToUpper <> "NONE" Then

                            For i = 0 To Dt_WeeklyTable.Rows.Count - 1

                                ' Only the date parts are compared, so time of day plays no part.
                                dgv_date = Dt_WeeklyTable.Rows(i)("days")
                                For j = 0 To Dt_RosterRecords.Rows.Count - 1
                                    roster_date = Dt_RosterRecords.Rows(j)("month_date")
                                    If dgv_date.Date = roster_date.Date Then
                                        Dt_RosterRecords.Rows(j)("shift_id") = 1002

                                    End If

                                Next
                            Next

                        End If
                        ' The bulk-insert table name carries the dbo prefix only for SQL; ACCESS
                        ' and any other type use the bare name.
                        Using objbcl As New BCLDevice(G_ConString, 0, strDatabaseType)
                            ' AddRosterName has already stored the master row by the time this
                            ' check runs, so with no day records it is deleted again.
                            If Dt_RosterRecords.Rows.Count = 0 Then

                                df.Dispose()
                                Using objMaster As New BCLCommonMaster(G_ConString, "ROSTERMASTER", strDatabaseType, 1)
                                    objMaster.DeleteMaster(intMaxRoster_Id, Date.Now, 0, strDatabaseType)
                                End Using

                                MessageBox.Show("Please check, no data found for selected period ", "Data not found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Me.Close()
                                Exit Sub
                            Else
                                If strDatabaseType.ToUpper = "SQL" Then

                                    RData = objbcl.BulkRecordInsert(Dt_RosterRecords, "dbo.roster_tra", strDatabaseType)
                                    If RData > 0 Then

                                    Else
                                        MessageBox.Show("Insert Roster  Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                    End If

                                ElseIf strDatabaseType.ToUpper = "ACCESS" Then

                                    RData = objbcl.BulkRecordInsert(Dt_RosterRecords, "roster_tra", strDatabaseType)
                                    If RData > 0 Then

                                    Else
                                        MessageBox.Show("Insert Roster  Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                    End If
                                Else
                                    RData = objbcl.BulkRecordInsert(Dt_RosterRecords, "roster_tra", strDatabaseType)
                                    If RData <= 0 Then
                                        MessageBox.Show("Insert Roster  Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If

                                End If
                            End If
                        End Using
                        ' RData is the count BulkRecordInsert returned; zero or less closes the
                        ' progress display and keeps the form open without the success message.
                        If RData <= 0 Then
                            df.Dispose()
                            Exit Sub
                        End If
                        df.Dispose()

                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                Else
                    Exit Sub
                End If

            ElseIf blnEdit Then
                ' Modify rewrites only the master row through UpdateRosterName; the progress
                ' display is opened and closed before the update starts.
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                    df = New MyProgress
                    df.show_data("Please Wait ...Updating")

                    df.Close()

                    If UpdateRosterName() Then

                        df.Dispose()

                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If

            End If


        Catch ex As Exception
            ' df always holds an instance, created with the form, so this runs even when the error
            ' came before a new progress display was opened.
            df.Dispose()
            MsgBox(ex.Message)
        Finally

        End Try
    End Sub


    ''' <summary>
    ''' Maps a weekday name in any case to its DayOfWeek number, Sunday 0 to Saturday 6, and returns
    ''' -1 for anything else, such as None.
    ''' </summary>
    Private Function GetDayNumber(ByVal strday As String) As Integer
        Dim dayNo As Integer
        Try
            dayNo = -1
            Select Case strday.ToUpper

                Case DayOfWeek.Sunday.ToString.ToUpper
                    dayNo = 0
                Case DayOfWeek.Monday.ToString.ToUpper
                    dayNo = 1
                Case DayOfWeek.Tuesday.ToString.ToUpper
                    dayNo = 2
                Case DayOfWeek.Wednesday.ToString.ToUpper
                    dayNo = 3
                Case DayOfWeek.Thursday.ToString.ToUpper
                    dayNo = 4
                Case DayOfWeek.Friday.ToString.ToUpper
                    dayNo = 5
                Case DayOfWeek.Saturday.ToString.ToUpper
                    dayNo = 6

            End Select
            GetDayNumber = dayNo

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Index 0 of the second weekly-off combo disables the week grid; any later item enables it.
    ''' </summary>
    Private Sub ddl_II_Weekly_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_II_Weekly.SelectedIndexChanged
        If ddl_II_Weekly.SelectedIndex = 0 Then
            dgv_WeeklyII_Status.Enabled = False

        Else
            dgv_WeeklyII_Status.Enabled = True
        End If
    End Sub

    Private Sub dtp_End_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_End.ValueChanged

        ' The calendar is reloaded when the end date changes or a new roster is saved, and only in
        ' new or modify mode.
        If blnNew Or blnEdit Then
            Dim dt_start As Date, dt_end As Date
            dt_start = dtp_Start.Value.Date
            ' Both dates are cut to midnight before the calendar lookup.
            dt_end = dtp_End.Value.Date

            Using objbcl As New BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                Dt_Calender = objbcl.GetCalender(dt_start.Date, dt_end.Date, strDatabaseType).Tables("Calender")

            End Using
        End If

    End Sub

    Private Sub dgv_RosterDetails_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_RosterDetails.CellEnter
        If blnLoad Then
            Exit Sub
        End If
        If blnView = True Or blnEdit = True Then
        End If
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame just inside the form's edges; Width - 1 and Height - 1 keep the
    ''' right and bottom lines visible. Only the form itself is framed, checked by the sender's
    ''' name.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctrl As Control
        ctrl = DirectCast(sender, Control)
        If ctrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Invalidating the sender repaints the whole form so the frame moves with the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        DirectCast(sender, Control).Invalidate()
    End Sub

    ''' <summary>
    ''' Win32 imports that let the header drag the form.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' Releasing mouse capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the
    ''' press as one on a title bar, so moving the mouse drags the form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Sets column 0, which is chk in the tables built here, of every template row to 1 or 0.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Dim chk As Integer, i As Integer
        Try

            If chk_All.Checked Then
                chk = 1
            Else
                chk = 0
            End If
            For i = 0 To dgv_RosterDetails.RowCount - 1
                dgv_RosterDetails.Item(0, i).Value = chk
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_ShiftMonthNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShiftMonthNext.Click

        Try
            ' Year and month are compared together. A value beyond MaxDate
            ' throws, and the empty Catch leaves the picker where it was.
            If dtp_ShiftMonth.Value.Year * 12 + dtp_ShiftMonth.Value.Month < dtp_End.Value.Year * 12 + dtp_End.Value.Month Then
                ' A picker in March of a roster ending in May steps to April; in May nothing
                ' happens.
                dtp_ShiftMonth.Value = Me.dtp_ShiftMonth.Value.AddMonths(1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_ShiftMonthPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShiftMonthPre.Click
        Try
            ' This mirrors the next-month step: year and month are compared with the start
            ' date's, and MinDate also bounds the value.
            If dtp_ShiftMonth.Value.Year * 12 + dtp_ShiftMonth.Value.Month > dtp_Start.Value.Year * 12 + dtp_Start.Value.Month Then
                ' A roster starting in January stops the picker at January.
                dtp_ShiftMonth.Value = Me.dtp_ShiftMonth.Value.AddMonths(-1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows one month of a stored monthly roster as a read-only calendar grid. It takes the first
    ''' and last day of the month in dtp_ShiftMonth, binds the GridCalender table returned for that
    ''' month and roster, and colours the columns that match the first or second weekly off.
    ''' </summary>
    Private Sub Fill_ShiftCalender()
        Dim i As Integer, j As Integer
        Dim dgCol As DataGridViewColumn
        Try
            dgv_RosterDetails.BackgroundColor = Color.Silver
            dgv_RosterDetails.DefaultCellStyle.BackColor = Color.Silver
            dgv_RosterDetails.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            ' A picker in a 30-day month gives day 1 and day 30 as the range.
            Dim startMonth As Date = New Date(dtp_ShiftMonth.Value.Year, dtp_ShiftMonth.Value.Month, 1)
            Dim endMonth As Date = New Date(dtp_ShiftMonth.Value.Year, dtp_ShiftMonth.Value.Month, _
                                                Date.DaysInMonth(dtp_ShiftMonth.Value.Year, dtp_ShiftMonth.Value.Month))

            Using objbcl As New BCLCommonMaster(G_ConString, "ROSTER_DETAILS", strDatabaseType, 1)

                Dt_Roster_Detail = objbcl.GetGridCalender(startMonth, endMonth, intMaxRoster_Id, strDatabaseType).Tables("GridCalender")

            End Using

            dgv_RosterDetails.DataSource = Nothing

            dgv_RosterDetails.DataSource = Dt_Roster_Detail


            dgv_RosterDetails.MultiSelect = True
            dgv_RosterDetails.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_RosterDetails.AllowUserToResizeRows = True

            dgv_RosterDetails.EnableHeadersVisualStyles = False

            With dgv_RosterDetails.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.Black
                .ForeColor = Color.White
                .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
            End With
            dgv_RosterDetails.DefaultCellStyle.BackColor = Color.Black
            dgv_RosterDetails.DefaultCellStyle.ForeColor = Color.Green
            dgv_RosterDetails.DefaultCellStyle.Font = New Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
            dgv_RosterDetails.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            For Each dgCol In dgv_RosterDetails.Columns


                dgCol.SortMode = DataGridViewColumnSortMode.NotSortable
                ' A column is highlighted when its header equals the first three letters of the
                ' weekly-off name, compared case-insensitively; an empty weekly off is skipped.
                If ddl_I_Weekly.Text.Trim.Length >= 3 AndAlso dgCol.HeaderText.ToUpper = ddl_I_Weekly.Text.Trim.Substring(0, 3).ToUpper Then
                    dgCol.DefaultCellStyle.BackColor = Color.Bisque
                    dgCol.DefaultCellStyle.ForeColor = Color.Red
                End If
                If ddl_II_Weekly.Text.Trim.Length >= 3 AndAlso dgCol.HeaderText.ToUpper = ddl_II_Weekly.Text.Trim.Substring(0, 3).ToUpper Then
                    dgCol.DefaultCellStyle.BackColor = Color.Blue
                    dgCol.DefaultCellStyle.ForeColor = Color.White
                End If

                For i = 0 To dgv_RosterDetails.RowCount - 1
                    ' Cells whose text contains a dash are set back to black on green, even inside
                    ' a weekly-off column.
                    If dgv_RosterDetails.Item(dgCol.Index, i).Value.ToString.Trim.Contains("-") Then
                        dgv_RosterDetails.Item(dgCol.Index, i).Style.BackColor = Color.Black
                        dgv_RosterDetails.Item(dgCol.Index, i).Style.ForeColor = Color.Green
                    End If
                Next

            Next

            dgv_RosterDetails.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgv_RosterDetails.ColumnHeadersHeight = 25
            dgv_RosterDetails.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing


            ' Read-only because this grid only displays the stored roster.
            dgv_RosterDetails.ReadOnly = True

            ' Every row is set 45 pixels high and every column 120 pixels wide.
            For j = 0 To dgv_RosterDetails.Rows.Count - 1
                dgv_RosterDetails.Rows(j).Height = 45
                For i = 0 To dgv_RosterDetails.Columns.Count - 1
                    dgv_RosterDetails.Columns(dgv_RosterDetails.Item(i, j).ColumnIndex).Width = 120
                Next
            Next

            dgv_RosterDetails.Refresh()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each change of the picker, including steps from the next and previous buttons, reloads that
    ''' month through Fill_ShiftCalender.
    ''' </summary>
    Private Sub dtp_ShiftMonth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_ShiftMonth.ValueChanged
        Fill_ShiftCalender()
    End Sub


    ''' <summary>
    ''' In new mode, index 0 for the first weekly off resets the second to index 0 and disables it,
    ''' so a second weekly off can only be chosen beside a first one.
    ''' </summary>
    Private Sub ddl_I_Weekly_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_I_Weekly.SelectedIndexChanged
        Try
            If blnNew Then
                If ddl_I_Weekly.SelectedIndex = 0 Then
                    ddl_II_Weekly.Enabled = False
                    ddl_II_Weekly.SelectedIndex = 0
                Else
                    ddl_II_Weekly.Enabled = True

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
