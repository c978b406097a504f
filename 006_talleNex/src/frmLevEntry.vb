' Windows form for adding, changing, viewing and deleting one employee's leave or on-duty entries.
' The constructor stores the call type (NEW, MODIFY or VIEW) and the entry kind (leave, on-duty,
' their from-employee variants and their delete variants). Load then builds the balance grid, the
' taken-entries grid and the combos in that order, keeping blnDataLoad raised so the change
' handlers stay idle. Entering a grid row copies its values into the edit controls and into fields
' such as intMaxId, dec_pre_TakenLeav and int_maxTran, which the save and delete paths later read.
' Saving either runs one stored procedure in auto-process mode or passes a DataSet row to
' BCLCommonMaster, and then reprocesses attendance for the employee.
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.xml

Public Class frmLevEntry
    ''' <summary>
    ''' Last DataSet built or read by the insert, update, leave-limit check or employee-leave
    ''' update. The failure log in the insert and update paths reads its Master_info table, so it
    ''' can still hold rows from an earlier call.
    ''' </summary>
    Dim objDataSet As DataSet
    Dim blnNew As Boolean '     Determines If we are in New Mode Or Not
    Dim blnEdit As Boolean '    Determines If we are in Edit Mode Or Not
    ''' <summary>
    ''' Guard flag: while it is True, CellEnter and the year and month change handlers exit at once,
    ''' so filling grids and combos neither copies rows into the edit controls nor refilters
    ''' repeatedly. The constructors, Load and each fill routine set it, and each fill routine
    ''' clears it when it succeeds.
    ''' </summary>
    Dim blnDataLoad As Boolean ' Determines If we are loading data Or inserting from Fill program
    Dim strCallType As String
    Dim strFormHeader As String
    Dim strEmpName As String
    Dim strFormEntry As String
    Dim _strDbType As String
    ''' <summary>
    ''' Holds AUTOPROCESS after the with-priority radio button is checked and Nothing after the
    ''' without-priority one; btn_Save_Click tests it to choose the stored-procedure save path.
    ''' </summary>
    Dim strAutoProcess As String
    Dim Backupempreq As String
    ''' <summary>
    ''' Text of the checkempresign column from the MAXIMUM_LEAVE result; only the value TRUE, in any
    ''' case, turns on the notice-period rule.
    ''' </summary>
    Dim Checkempresignornot As String
    Dim strdocumnetProcess As String
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_LeaveCombo As New DataTable
    Dim Dt_ApprovalCombo As New DataTable
    ''' <summary>
    ''' Per-leave-type balance rows for the employee. They drive the balance grid, the leave-type
    ''' combos, the priority buttons, the backup requirement and every balance check, and each of
    ''' these filters a copy by the leave_type text.
    ''' </summary>
    Dim Dt_EmpLeave_Dtl As New DataTable
    ''' <summary>
    ''' Existing leave or on-duty entries for the employee. Its DefaultView is filtered by year and
    ''' month for the taken grid, and an empty table makes MODIFY and VIEW close the form.
    ''' </summary>
    Dim Dt_EmpLeave_Taken As New DataTable
    Dim Dt_YearCombo As New DataTable
    Dim Dt_MonthCombo As New DataTable
    ''' <summary>
    ''' The stored row of the entry last entered in the grid, captured before editing; the update
    ''' path logs it next to the new values.
    ''' </summary>
    Dim Dt_PrvLeavetaken As New DataTable
    Dim Dt_LeavBalance As New DataTable
    Dim Dt_Backupemp As New DataTable
    Dim intEmpID As Integer
    Dim intLeavGroup As Integer
    ''' <summary>
    ''' Id of the entry being worked on. In NEW mode it is the next id from LoadMaxID and is fetched
    ''' again just before the insert; in the other modes it is the id of the grid row last entered.
    ''' Update and delete both key on it.
    ''' </summary>
    Dim intMaxId As Integer
    Dim intCount As Integer
    Dim i, i1 As Integer
    ''' <summary>
    ''' Transaction id that goes with intMaxId: fetched from MAX_LEAVE_ENTRY_TRANID for a new entry,
    ''' otherwise read from the Tran_id of the selected row.
    ''' </summary>
    Dim int_maxTran As Integer
    Dim intApproval_Id As Integer
    Dim intBackupemp_Id As Integer
    Dim intLeave_Id As Integer
    Dim DocReqDay As Integer
    Dim intYear As Integer
    Dim intMonth As Integer
    ''' <summary>
    ''' Days that the selected entry counted before this edit. The checks add it back to the balance
    ''' so an edited entry is not counted twice, and they reset it to 0 in NEW mode. Example:
    ''' changing a 2-day entry to 3 days against a current balance of 1 gives 1 + 2 - 3 = 0, which
    ''' is not negative.
    ''' </summary>
    Dim dec_pre_TakenLeav As Decimal
    ''' <summary>
    ''' Days asked for by the current inputs, recomputed by each check from the duration: Full Day
    ''' counts both end dates, the part-day choices give 0.5, 0.25 and 0.75, and any other text
    ''' gives 0.
    ''' </summary>
    Dim decTaken As Decimal
    Dim dateFrom As Date
    Dim dateTo As Date
    Dim dtp_date As Date
    Dim vDate As Date
    Dim G_AplPath As String
    Dim Arr As ParamArrayAttribute
    ''' <summary>
    ''' Results of the checks: blnNegativeBalance comes from Check_NegLeave, and the three flags
    ''' below come from Check_MaximumLeavevalue's working-day, monthly and notice-period rules.
    ''' </summary>
    Dim blnNegativeBalance As Boolean
    Dim blnReqWDay As Boolean
    Dim blnMaxLeave As Boolean
    Dim blnnoticeReqWDay As Boolean

    ''' <summary>
    ''' Used together by the header MouseDown handler. Releasing mouse capture and then sending a
    ''' non-client left-button-down on the caption area makes Windows drag the borderless form as if
    ''' its title bar had been grabbed.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = 2
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean


#Region "Data Load"

    ''' <summary>
    ''' Setup runs in a fixed order: theme and titles first, then the Leave Doc folder under the
    ''' startup path, the join-date bound on both pickers, visibility by entry kind, the taken grid,
    ''' and finally the mode branch. blnDataLoad stays True until the end so that handlers fired
    ''' while the combos fill do nothing. After that, Fill_LeaveTaken runs once with whatever year
    ''' and month the combos ended on.
    ''' </summary>
    Private Sub frmLevEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dtRecord As Date
            blnDataLoad = True
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Me.Text = strFormHeader
            lbl_Header.Text = strFormHeader
            lbl_Header.Refresh()
            Lbl_EmpName.Text = strEmpName
            Lbl_EmpName.Refresh()
            G_AplPath = ""
            G_AplPath = Application.StartupPath + "\Leave Doc\"
            If Not System.IO.Directory.Exists(G_AplPath) Then
                System.IO.Directory.CreateDirectory(G_AplPath)
            End If

            ' The join date is the lower bound of both pickers, so no entry can start before the
            ' employee joined; a null join date falls back to today. dtpTo gets the same minimum
            ' as dtpFrom, not dtpFrom's current value. If the lookup returns no row, Rows(0)
            ' throws and the outer Catch ends the load.
            Using bcl = New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPJOINDATE", _strDbType, 1)

                Dim objJoinDate As Object = bcl.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info").Rows(0).Item(0)
                dtRecord = IIf(IsDBNull(objJoinDate) = True, Date.Now, objJoinDate)
                dtpFrom.MinDate = dtRecord
                dtpTo.MinDate = dtpFrom.MinDate
            End Using
            ' Entry kinds are compared upper-cased. Leave kinds show the balance grid, the
            ' leave-type control and the backup-employee control and load the balances; on-duty
            ' kinds hide all of these. Any other kind leaves strBtnName unchanged and
            ' Dt_EmpLeave_Dtl empty.
            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                dgv_LeaveBalance.Visible = True
                ddl_LeaveType.Visible = True
                lblLevType.Visible = True
                lb_backupemp.Visible = True
                ddl_backupemp.Visible = True
                Call Fill_DataGrid()
                strBtnName = "Leave Entry"
            ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                dgv_LeaveBalance.Visible = False
                ddl_LeaveType.Visible = False
                lblLevType.Visible = False
                Lbl_forPeriod.Visible = False
                lb_backupemp.Visible = False
                ddl_backupemp.Visible = False
                strBtnName = "On Duty Entry"
            End If
            ' The taken grid is filled in every mode before the mode branch, because MODIFY and
            ' VIEW close the form when it has no rows.
            Call FillGrid_LeaveTaken()
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                ' Both ids are read here so a new entry has them from the start; AddLeaveEntry
                ' reads them again right before inserting.
                intMaxId = LoadMaxID()
                int_maxTran = GetMaxTranId()
                ' Fill_All_Combo runs after Clear_Control, so the first-item selections it makes
                ' in NEW mode are the last ones applied.
                Clear_Control(Me)
                Call Fill_All_Combo()
                ddl_Year.Enabled = False
                ddl_Duration.Focus()
                DeleteToolStripMenuItem.Enabled = False
                ' Picks a priority radio button. Its CheckedChanged handler then fills the
                ' leave-type combo, which Fill_All_Combo leaves unfilled in NEW mode.
                checkrbtnstatus()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                ' With no existing entries there is nothing to modify, so the form closes. blnNew
                ' is already False here, so only the row count decides.
                If Dt_EmpLeave_Taken.Rows.Count = 0 And blnNew = False Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If

                Call Fill_All_Combo()
                ' The leave type is locked during modify; CellEnter sets it from the selected row,
                ' and Get_Master_Id finds its leave id from that text.
                ddl_LeaveType.Enabled = False
                dgv_LeaveTaken.Focus()
                ' The delete kinds open in MODIFY mode but clear blnEdit and disable every edit
                ' control and Save, so only the grid and its Delete menu item stay usable. Because
                ' blnNew and blnEdit are both False, the duration and start-date handlers do
                ' nothing.
                If strFormEntry.ToUpper = "LEAVE_DELETE" Or strFormEntry.ToUpper = "OD_DELETE" Then
                    blnEdit = False
                    ddl_Duration.Enabled = False
                    dtpFrom.Enabled = False
                    dtpTo.Enabled = False
                    ddl_ApprovedBy.Enabled = False
                    ddl_backupemp.Enabled = False
                    txt_reason.Enabled = False
                    txtRemark.Enabled = False
                    btn_Save.Enabled = False
                End If
            ElseIf strCallType.ToUpper = "VIEW" Then
                ' VIEW disables the whole form and then turns year and month back on so the grid
                ' can still be filtered. Neither mode flag is set, so the edit handlers stay
                ' inactive.
                If Dt_EmpLeave_Taken.Rows.Count = 0 And blnNew = False Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If

                Call Fill_All_Combo()
                Enable_False(Me)
                btn_Save.Enabled = False
                ddl_Year.Enabled = True
                ddl_month.Enabled = True
                dgv_LeaveTaken.Focus()
                DeleteToolStripMenuItem.Enabled = False
            End If
            blnDataLoad = False 'This Will Make Sure That Data Is Not Being Loaded In Fill Program.
            ' Applies the year and month chosen while the combos were filling to the taken grid,
            ' now that loading has finished.
            Call Fill_LeaveTaken()
            ' Paint draws the blue border. Resize invalidates the whole form so the border is
            ' redrawn at the new size instead of leaving old edges on screen.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            ddl_LeaveType.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleList
            ddl_Year.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleList
            ddl_month.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleList
            ddl_Duration.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleList
            ddl_backupemp.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleList
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Asks the LEAVE_ENTRY master for the next entry id. On an exception it shows the message and
    ''' falls through without a Return, so the function returns 0.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using bcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
            Try
                Return bcl.GetMaxMasterID(_strDbType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Same pattern for the next transaction id from MAX_LEAVE_ENTRY_TRANID; a failure shows the
    ''' message and the function returns 0.
    ''' </summary>
    Public Function GetMaxTranId() As Integer
        Using bcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "MAX_LEAVE_ENTRY_TRANID", _strDbType, 1)
            Try
                Return bcl.GetMaxMasterID(_strDbType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Loads the per-type balances and rebuilds the balance grid's columns. If the lookup returns
    ''' no rows, it warns and returns before touching the grid. The PreBalance and Availed columns
    ''' get width 0 and are hidden when their totals are not above zero. Columns after Ded_Priority
    ''' are hidden but stay bound.
    ''' </summary>
    Private Sub Fill_DataGrid()
        Dim Already_Availed As Decimal
        Dim DT_Previousbal As Decimal
        Try
            Using bclLeaveEntry = New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_LEAVE_DTL", _strDbType, 1)
                Dt_EmpLeave_Dtl = bclLeaveEntry.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info")
            End Using

            If Dt_EmpLeave_Dtl.Rows.Count <= 0 Then
                MessageBox.Show("No valid leave found for selected year, Either leave group not configured", "Required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Compute returns DBNull when every value in the column is null, and CDec cannot
            ' convert that. The outer Catch then shows the error and the grid is not rebuilt.
            Already_Availed = CDec(Dt_EmpLeave_Dtl.Compute("Sum(Already_Availed)", ""))
            DT_Previousbal = CDec(Dt_EmpLeave_Dtl.Compute("Sum(previous_balance)", ""))

            ' Unbinding first lets the columns be defined again before the table is bound.
            dgv_LeaveBalance.DataSource = Nothing
            dgv_LeaveBalance.CreateTextBox("leave_type", "Leave Type", 120, True, True)
            dgv_LeaveBalance.CreateTextBox("opening", "Opening", 60, True, True)
            If DT_Previousbal > 0 Then
                dgv_LeaveBalance.CreateTextBox("previous_balance", "PreBalance", 70, True, True)
            Else
                dgv_LeaveBalance.CreateTextBox("previous_balance", "PreBalance", 0, True, False)
            End If
            dgv_LeaveBalance.CreateTextBox("taken", "Taken", 60, True, True)
            If Already_Availed > 0 Then
                dgv_LeaveBalance.CreateTextBox("Already_Availed", "Availed", 50, True, True)
            Else
                dgv_LeaveBalance.CreateTextBox("Already_Availed", "Availed", 0, True, False)
            End If
            dgv_LeaveBalance.CreateTextBox("balance", "Balance", 60, True, True)
            dgv_LeaveBalance.CreateTextBox("current_balance", "Curr.Balance", 80, True, True)
            dgv_LeaveBalance.CreateTextBox("Ded_Priority", "Ded.Priority", 80, True, True)


            ' The hidden columns keep every rule field bound. The checks read these fields from
            ' Dt_EmpLeave_Dtl by name, not from the grid cells.
            dgv_LeaveBalance.CreateTextBox("date_from", "date_from", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("date_till", "date_till", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("for_period", "for_period", 0, True, False)

            dgv_LeaveBalance.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("leave_id", "leave_id", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("leave_group", "leave_group", 0, True, False)

            dgv_LeaveBalance.CreateTextBox("negative_alwd", "negative_alwd", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("max_negative_leave", "max_negative_leave", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("is_ded_priority", "is_ded_priority", 0, True, False)


            dgv_LeaveBalance.CreateTextBox("empgender", "empgender", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("leavegender", "leavegender", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("encashallowed", "encashallowed", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("MaxAlwdMonthly", "MaxAlwdMonthly", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("MaxContAlwd", "MaxContAlwd", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("BackupEmp_Req", "BackupEmp_Req", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("DocReqDay", "DocReqDay", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("CompEmp_Alwd", "CompEmp_Alwd", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("IsTlAllocate", "IsTlAllocate", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("MaxEncashInMonth", "MaxEncashInMonth", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("MaxEncash_InYear", "MaxEncash_InYear", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("bal_afterencash", "afterencash", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("ReqDays_InCmny", "ReqDays_InCmny", 0, True, False)

            ' leave_type takes the spare width only when both optional columns are hidden.
            If Not (DT_Previousbal > 0 Or Already_Availed > 0) Then
                dgv_LeaveBalance.Columns("leave_type").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If
            ' The format shows at least two and at most four decimals: 1.5 shows as 1.50 and 1.125
            ' as 1.125.
            dgv_LeaveBalance.Columns("balance").DefaultCellStyle.Format = "0.00##"
            dgv_LeaveBalance.DataSource = Dt_EmpLeave_Dtl
            If Dt_EmpLeave_Dtl.Rows.Count > 0 Then
                ' The period label comes from the first balance row only.
                Lbl_forPeriod.Text = "Selected Period :  " + Dt_EmpLeave_Dtl.Rows(0).Item("for_period").ToString
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the employee's entries, from EMP_LEAVE_TAKEN for leave kinds or from EMP_ONDUTY_DTL
    ''' for on-duty kinds, and binds them unfiltered; Fill_LeaveTaken applies the year and month
    ''' filter afterwards. Only the first comparison in each test is upper-cased, so the other kind
    ''' names must arrive in upper case to match. A kind that matches neither branch keeps the
    ''' previous table.
    ''' </summary>
    Private Sub FillGrid_LeaveTaken()
        Try
            blnDataLoad = True
            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry = "LEAVEFROM_EMP" Or strFormEntry = "LEAVE_DELETE" Then
                Using bc As BCLWorkforce.BCLCommonMaster = New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_LEAVE_TAKEN", _strDbType, 1)
                    Dt_EmpLeave_Taken = bc.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info")
                End Using
            ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                Using bc As BCLWorkforce.BCLCommonMaster = New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_ONDUTY_DTL", _strDbType, 1)
                    Dt_EmpLeave_Taken = bc.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info")
                End Using
            End If
            dgv_LeaveTaken.DataSource = Nothing
            dgv_LeaveTaken.DataSource = Dt_EmpLeave_Taken
            ' Width-0 columns such as id, reason, remarks, the two times, Tran_id and
            ' backupemp_name stay in the grid because CellEnter reads them by column name.
            dgv_LeaveTaken.CreateTextBox("id", "id", 0, True, False)
            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry = "LEAVEFROM_EMP" Or strFormEntry = "LEAVE_DELETE" Then
                dgv_LeaveTaken.CreateTextBox("leave_type", "Leave Type", 100, True, True)
            ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry = "ONDUTYFROM_EMP" Or strFormEntry = "OD_DELETE" Then
                dgv_LeaveTaken.CreateTextBox("leave_type", "Atten. Type", 100, True, True)
            End If
            dgv_LeaveTaken.CreateDatePicker("leave_from", "From Date", 100, True, True, "dd/MM/yyyy")
            dgv_LeaveTaken.CreateDatePicker("leave_till", "Till Date", 100, True, True, "dd/MM/yyyy")
            dgv_LeaveTaken.CreateTextBox("leave_status", "Duration", 100, True, True)
            dgv_LeaveTaken.CreateTextBox("reason", "reason", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("remarks", "remarks", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("approval", "Approved By", 150, True, True)
            dgv_LeaveTaken.CreateTextBox("lmonth", "lmonth", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("lyear", "lyear", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("taken", "No. of days", 100, True, True)
            dgv_LeaveTaken.CreateDatePicker("start_time", "Start Time", 0, True, False, "HH:mm")
            dgv_LeaveTaken.CreateDatePicker("end_time", "Start Time", 0, True, False, "HH:mm")
            dgv_LeaveTaken.CreateTextBox("Tran_id", "Tran_id", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("backupemp_name", "Backupemp", 0, True, False)
            dgv_LeaveTaken.Columns("leave_type").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            blnDataLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the approver, backup-employee, duration, year and month combos in turn. In NEW mode it
    ''' preselects the first approver, the first backup row and Full Day; in the other modes
    ''' CellEnter later supplies the values. The year combo is set to the current year, and the
    ''' month list is narrowed only when that year is found.
    ''' </summary>
    Private Sub Fill_All_Combo()
        Dim Tmprow As DataRow
        Dim Dr As DataRow
        Try
            blnDataLoad = True
            Dt_ApprovalCombo = New DataTable

            Using BclEmp As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_APPROVAL", _strDbType, 1)
                Dt_ApprovalCombo = BclEmp.GetMaster(0, _strDbType).Tables("Master_info")
            End Using
            ' Selection and items are cleared before each new source is bound, so a reload starts
            ' from an empty list.
            ddl_ApprovedBy.SelectedIndex = -1
            ddl_ApprovedBy.Items.Clear()
            ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.IDDescrizioneCombo
            ' Get_Master_Id and the save path find the approver by the shown name text in
            ' Dt_ApprovalCombo, not through this binding.
            ddl_ApprovedBy.SourceDataString = New String() {"name", "id"}
            ddl_ApprovedBy.SourceDataTable = Dt_ApprovalCombo
            If blnNew = True And ddl_ApprovedBy.Items.Count > 0 Then ddl_ApprovedBy.SelectedIndex = 0
            ' In New the priority buttons fill the leave types. Modify, Delete and View list them
            ' all, so CellEnter sets the row's type and Get_Master_Id finds its leave id.
            If blnNew = False Then
                ddl_LeaveType.LoadingType = CustomComboBox.CaricamentoCombo.IDDescrizioneCombo
                ddl_LeaveType.SourceDataString = New String() {"leave_type", "leave_id"}
                ddl_LeaveType.SourceDataTable = Dt_EmpLeave_Dtl
            End If

            'Fill combo for backup employee

            Dt_Backupemp = New DataTable
            Using BclEmp As New BCLWorkforce.BCLCommonMaster(G_ConString, "BACKUP_EMP", _strDbType, 1)
                Dt_Backupemp = BclEmp.GetMaster(intEmpID, _strDbType).Tables("Master_info")
            End Using
            ' A row with Eid 0 and an empty name lets the user choose no backup employee. With
            ' that row chosen, Get_Backupemp_Id matches the empty text and stores 0.
            Dr = Dt_Backupemp.NewRow
            Dr.Item("Eid") = 0
            Dr.Item("Ename") = ""
            Dt_Backupemp.Rows.Add(Dr)
            SortTable(Dt_Backupemp, "Eid")


            ddl_backupemp.SelectedIndex = -1
            ddl_backupemp.Items.Clear()
            ddl_backupemp.LoadingType = CustomComboBox.CaricamentoCombo.IDDescrizioneCombo
            ddl_backupemp.SourceDataString = New String() {"Ename", "Ecode"}
            ddl_backupemp.SourceDataTable = Dt_Backupemp
            If blnNew = True And ddl_backupemp.Items.Count > 0 Then ddl_backupemp.SelectedIndex = 0
            ' These captions must match the upper-cased strings FULL DAY, HALF DAY, QTR DAY and
            ' 3/4 DAY that the save and check methods test; any other text counts as 0 days.
            Dim withhalffullpart() As MTGCComboBoxItem = {New MTGCComboBoxItem("Full Day", "", "", ""), _
                           New MTGCComboBoxItem("Half Day", "", "", ""), _
                           New MTGCComboBoxItem("Qtr Day", "", "", ""), _
                           New MTGCComboBoxItem("3/4 Day", "", "", "")}

            ddl_Duration.SelectedIndex = -1
            ddl_Duration.Items.Clear()
            ddl_Duration.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_Duration.Items.AddRange(withhalffullpart)
            If blnNew = True And ddl_Duration.Items.Count > 0 Then ddl_Duration.SelectedIndex = 0

            Dt_YearCombo = New DataTable
            Using bcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_TAKEN_YEAR", _strDbType, 1)
                Dt_YearCombo = bcl.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info")
            End Using
            ddl_Year.SelectedIndex = -1
            ddl_Year.Items.Clear()
            ddl_Year.LoadingType = CustomComboBox.CaricamentoCombo.IDDescrizioneCombo
            ddl_Year.SourceDataString = New String() {"LYear"}
            ddl_Year.SourceDataTable = Dt_YearCombo
            Dt_MonthCombo = New DataTable
            Using bcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_TAKEN_MONTH", _strDbType, 1)
                Dt_MonthCombo = bcl.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info")
            End Using
            ' An All row with LMonth 0 and LYear 0 is added. LYear 0 keeps it through the year
            ' filter in Fill_LeaveMonth, and LMonth 0 makes Fill_LeaveTaken filter by year only.
            Tmprow = Dt_MonthCombo.NewRow
            Tmprow.Item("LYear") = 0
            Tmprow.Item("LMonth") = 0
            Tmprow.Item("MName") = "All"
            Dt_MonthCombo.Rows.Add(Tmprow)
            SortTable(Dt_MonthCombo, "LMonth")
            ddl_month.SelectedIndex = -1
            ddl_month.Items.Clear()
            ddl_month.LoadingType = CustomComboBox.CaricamentoCombo.IDDescrizioneCombo
            ddl_month.SourceDataString = New String() {"MName", "LMonth"}
            ddl_month.SourceDataTable = Dt_MonthCombo

            If ddl_month.Items.Count > 0 Then ddl_month.SelectedIndex = 0
            'Now Selected Year
            If ddl_Year.Items.Count > 0 Then
                ' Fill_LeaveMonth runs only when the current year is among the employee's entry
                ' years; otherwise the month combo keeps the list for all years.
                ddl_Year.SelectedValue = Today.Date.Year
                If ddl_Year.SelectedValue Is Nothing = False Then
                    Call Fill_LeaveMonth()
                End If
            End If


            blnDataLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Acts only in new or edit mode. Full Day allows a date range and locks both time pickers at
    ''' midnight. Any part-day choice pins the end date to the start date, unlocks the time pickers
    ''' and presets both to the same time.
    ''' </summary>
    Private Sub cboDuration_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Duration.SelectedIndexChanged
        If blnNew = True Or blnEdit = True Then
            If ddl_Duration.Text.Trim = "Full Day" Then
                dtpTo.Enabled = True
                dtp_StartTime.Value = "01/01/1900 00:00"
                dtp_EndTime.Value = "01/01/1900 00:00"
                dtp_StartTime.Enabled = False
                dtp_EndTime.Enabled = False
            Else
                dtpTo.Value = dtpFrom.Value
                dtpTo.Enabled = False
                dtp_StartTime.Enabled = True
                dtp_EndTime.Enabled = True
                dtp_StartTime.Value = "01/01/1900 10:30"
                dtp_EndTime.Value = "01/01/1900 10:30"
            End If

        End If

    End Sub
    ''' <summary>
    ''' Maps the approver name shown in the combo back to its id and, for leave kinds, maps the
    ''' leave-type text to its leave_id. When a name has no match, the previous id is kept rather
    ''' than cleared. Errors are shown here and not passed on, so callers continue.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            Dim dr() As DataRow
            dr = Dt_ApprovalCombo.Select("name='" & ddl_ApprovedBy.Text.Trim().Replace("'", "''") & "'")
            If dr.Length > 0 Then intApproval_Id = Integer.Parse(dr(0).Item("id"))
            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                dr = Dt_EmpLeave_Dtl.Select("leave_type='" & ddl_LeaveType.Text.Trim() & "'")
                If dr.Length > 0 Then intLeave_Id = Integer.Parse(dr(0).Item("leave_id"))
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Same lookup for the backup employee by shown name; with no match, intBackupemp_Id keeps its
    ''' previous value. There is no Try here, so a parse error reaches the caller's handler.
    ''' </summary>
    Private Sub Get_Backupemp_Id()
        Dim dr() As DataRow
        dr = Dt_Backupemp.Select("Ename='" & ddl_backupemp.Text.Trim().Replace("'", "''") & "'")
        If dr.Length > 0 Then intBackupemp_Id = Integer.Parse(dr(0).Item("Eid"))

    End Sub

    ''' <summary>
    ''' Builds one row from the form controls and inserts it through the LEAVE_ENTRY master. It
    ''' returns True only when AddMaster succeeds; otherwise the error is shown, logged as Failed
    ''' and the function returns False. Leave kinds store the selected leave id and the form's leave
    ''' group, on-duty kinds store a fixed leave id with group 0, and the delete kinds set neither.
    ''' </summary>
    Public Function AddLeaveEntry() As Boolean
        Dim newRow As DataRow
        Try
            Call Get_Master_Id()
            Using bcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                objDataSet = bcl.GetNewMasterDS()
                newRow = objDataSet.Tables("Master_info").NewRow
                ' Both ids are fetched again here, replacing the values read on load; a failed
                ' lookup stops the insert.
                intMaxId = bcl.GetMaxMasterID(_strDbType)
                Using bclTran As New BCLWorkforce.BCLCommonMaster(G_ConString, "MAX_LEAVE_ENTRY_TRANID", _strDbType, 1)
                    int_maxTran = bclTran.GetMaxMasterID(_strDbType)
                End Using
                Call Get_Backupemp_Id()
                newRow.Item("id") = intMaxId
                newRow.Item("employee_id") = intEmpID
                If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Then
                    newRow.Item("leave_id") = intLeave_Id
                    newRow.Item("leave_group") = intLeavGroup
                ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Then
                    newRow.Item("leave_id") = 1006
                    newRow.Item("leave_group") = 0
                End If
                newRow.Item("leave_status") = Trim(ddl_Duration.Text)
                If ddl_Duration.Text.Trim.ToUpper = "FULL DAY" Then
                    ' Full Day counts both end dates. From the 3rd to the 5th of a month, the end
                    ' is moved to the 6th, so DateDiff gives 3 days. Part-day choices always end
                    ' on the start date.
                    newRow.Item("taken") = DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
                    newRow.Item("leave_till") = dtpTo.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "HALF DAY" Then
                    newRow.Item("taken") = 0.5
                    newRow.Item("leave_till") = dtpFrom.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "QTR DAY" Then
                    newRow.Item("taken") = 0.25
                    newRow.Item("leave_till") = dtpFrom.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "3/4 DAY" Then
                    newRow.Item("taken") = 0.75
                    newRow.Item("leave_till") = dtpFrom.Value.Date
                Else
                    newRow.Item("taken") = 0
                    newRow.Item("leave_till") = dtpFrom.Value.Date
                End If
                newRow.Item("leave_from") = dtpFrom.Value.Date
                ' is_approved is always written as A by this path, and approval_id comes from
                ' Get_Master_Id.
                newRow.Item("is_approved") = "A"
                newRow.Item("approval_id") = intApproval_Id
                newRow.Item("reason") = Trim(txt_reason.Text.Trim)
                newRow.Item("remarks") = Trim(txtRemark.Text.Trim)
                newRow.Item("start_time") = dtp_StartTime.Value
                newRow.Item("end_time") = dtp_EndTime.Value
                newRow.Item("Tran_id") = int_maxTran
                newRow.Item("backupemp_Id") = intBackupemp_Id
                objDataSet.Tables("Master_info").Rows.Add(newRow)
                ' A failed AddMaster throws with a kind-specific message, which the Catch shows
                ' and logs. For a kind that matches neither branch nothing is thrown and the
                ' function returns False.
                If Not bcl.AddMaster(objDataSet, _strDbType) Then
                    If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                        Throw New Exception("Insert Leave Assignment Failed")
                    ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                        Throw New Exception("Insert On Duty Assignment Failed")
                    End If
                Else
                    AddLeaveEntry = True
                    Transaction_log(intEmpID, strCallType, strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Master_info"), Nothing, Nothing, _strDbType)
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            ' The failure log passes the Master_info table when objDataSet exists. If the failure
            ' came before GetNewMasterDS, that table can still be from an earlier call.
            Transaction_log(intEmpID, strCallType, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), Nothing, Nothing, _strDbType)
        End Try
    End Function
    ''' <summary>
    ''' Writes the edited values back through UpdateMaster under intMaxId and int_maxTran, both
    ''' taken from the grid row in CellEnter. Unlike the insert, it also sends pre_taken (the days
    ''' the row counted before the edit) and logs the stored row from Dt_PrvLeavetaken beside the
    ''' new one. leave_id and leave_group are set only for the kinds LEAVE and ONDUTY.
    ''' </summary>
    Public Function UpdateLeaveEntry() As Boolean
        Dim NewRow As DataRow
        Try
            Call Get_Master_Id()
            Using bc As BCLWorkforce.BCLCommonMaster = New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                objDataSet = bc.GetNewMasterDS()
                NewRow = objDataSet.Tables("Master_info").NewRow
                Call Get_Backupemp_Id()
                NewRow.Item("id") = intMaxId
                NewRow.Item("employee_id") = intEmpID
                If strFormEntry.ToUpper = "LEAVE" Then
                    NewRow.Item("leave_id") = intLeave_Id
                    NewRow.Item("leave_group") = intLeavGroup
                ElseIf strFormEntry.ToUpper = "ONDUTY" Then
                    NewRow.Item("leave_id") = 1006
                    NewRow.Item("leave_group") = 0
                End If
                NewRow.Item("leave_status") = Trim(ddl_Duration.Text)
                If ddl_Duration.Text.Trim.ToUpper = "FULL DAY" Then
                    NewRow.Item("taken") = DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
                    NewRow.Item("leave_till") = dtpTo.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "HALF DAY" Then
                    NewRow.Item("taken") = 0.5
                    NewRow.Item("leave_till") = dtpFrom.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "QTR DAY" Then
                    NewRow.Item("taken") = 0.25
                    NewRow.Item("leave_till") = dtpFrom.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "3/4 DAY" Then
                    NewRow.Item("taken") = 0.75
                    NewRow.Item("leave_till") = dtpFrom.Value.Date
                Else
                    NewRow.Item("taken") = 0
                    NewRow.Item("leave_till") = dtpFrom.Value.Date
                End If
                NewRow.Item("leave_from") = dtpFrom.Value.Date
                NewRow.Item("is_approved") = "A"
                NewRow.Item("approval_id") = intApproval_Id
                NewRow.Item("reason") = Trim(txt_reason.Text.Trim)
                NewRow.Item("remarks") = Trim(txtRemark.Text.Trim)
                NewRow.Item("pre_taken") = dec_pre_TakenLeav
                NewRow.Item("start_time") = dtp_StartTime.Value
                NewRow.Item("end_time") = dtp_EndTime.Value
                NewRow.Item("Tran_id") = int_maxTran
                NewRow.Item("backupemp_Id") = intBackupemp_Id
                objDataSet.Tables("Master_info").Rows.Add(NewRow)
                ' Update base table
                If Not bc.UpdateMaster(objDataSet, _strDbType) Then
                    If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                        Throw New Exception("Update Leave Assignment Failed")
                    ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                        Throw New Exception("Update On Duty Assignment Failed")
                    End If
                Else
                    UpdateLeaveEntry = True
                    Transaction_log(intEmpID, strCallType, strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Master_info"), Dt_PrvLeavetaken, Nothing, _strDbType)
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            Transaction_log(intEmpID, strCallType, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), Dt_PrvLeavetaken, Nothing, _strDbType)
        End Try
    End Function
    ''' <summary>
    ''' Returns True when no balance row matches the type, or when the type's negative_alwd is not
    ''' Yes. For a Yes type, it returns True only when max_negative_leave is positive and the
    ''' request, net of earlier days, exceeds Current_Balance plus max_negative_leave. Example:
    ''' balance 1, allowance 2, request 4 with nothing earlier gives 3 &lt; 4, so True.
    ''' </summary>
    Private Function validate_totalLeave() As Boolean
        Dim dateFrom As Date
        Dim dateTo As Date
        dateFrom = dtpFrom.Value.Date
        dateTo = dtpTo.Value.Date
        If ddl_Duration.Text.Trim.ToUpper = "FULL DAY" Then
            decTaken = DateDiff(DateInterval.Day, dateFrom, DateAdd(DateInterval.Day, 1, dateTo))
        ElseIf ddl_Duration.Text.Trim.ToUpper = "HALF DAY" Then
            decTaken = 0.5
        ElseIf ddl_Duration.Text.Trim.ToUpper = "QTR DAY" Then
            decTaken = 0.25
        ElseIf ddl_Duration.Text.Trim.ToUpper = "3/4 DAY" Then
            decTaken = 0.75
        Else
            decTaken = 0
        End If
        If blnNew = True Then
            dec_pre_TakenLeav = 0
        End If
        Dim blnmatch As Boolean
        blnmatch = False

        Try
            Dim Dr_CurrBal As DataTable
            Dim Dt_distinct As DataTable
            Dr_CurrBal = Nothing
            Dt_distinct = Nothing
            Dt_distinct = Dt_EmpLeave_Dtl.Copy
            Dt_distinct.DefaultView.RowFilter = "leave_type ='" & ddl_LeaveType.Text.Trim & "'"

            Dr_CurrBal = Dt_distinct.DefaultView.ToTable
            If Dr_CurrBal.Rows.Count > 0 Then
                If Dr_CurrBal.Rows(0).Item("negative_alwd") = "Yes" Then
                    Dim decBal As Decimal = Convert.ToDouble(Dr_CurrBal.Rows(0).Item("taken"))
                    If (Convert.ToDouble(Dr_CurrBal.Rows(0).Item("max_negative_leave")) + Convert.ToDouble(Dr_CurrBal.Rows(0).Item("Current_Balance"))) < Convert.ToDouble(decTaken - dec_pre_TakenLeav) And Dr_CurrBal.Rows(0).Item("max_negative_leave") > 0 Then
                        blnmatch = True
                    End If
                Else
                    blnmatch = True
                End If
            Else
                blnmatch = True
            End If
            Return blnmatch
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Runs the MAXIMUM_LEAVE procedure for the employee and date range and returns the first rule
    ''' that fails as a message: too few working days, monthly total exceeded, or, for an employee
    ''' flagged as resigning, notice-period allowance exceeded. A zero Totalleave_Value or
    ''' ReqNoticeDay turns that limit off. If all rules pass or no row comes back, the function ends
    ''' without a Return and yields Nothing.
    ''' </summary>
    Private Function Check_MaximumLeavevalue() As String
        Dim dateFrom As Date
        Dim dateTo As Date
        dateFrom = dtpFrom.Value.Date
        dateTo = dtpTo.Value.Date

        If ddl_Duration.Text.Trim.ToUpper = "FULL DAY" Then
            decTaken = DateDiff(DateInterval.Day, dateFrom, DateAdd(DateInterval.Day, 1, dateTo))
        ElseIf ddl_Duration.Text.Trim.ToUpper = "HALF DAY" Then
            decTaken = 0.5
        ElseIf ddl_Duration.Text.Trim.ToUpper = "QTR DAY" Then
            decTaken = 0.25
        ElseIf ddl_Duration.Text.Trim.ToUpper = "3/4 DAY" Then
            decTaken = 0.75
        Else
            decTaken = 0
        End If
        If blnNew = True Then
            dec_pre_TakenLeav = 0
        End If
        Dim Totalleave_Value As Decimal
        Dim ReqWDay As Decimal
        Dim WorkingDay As Decimal
        Dim dirrot_msg As String = ""
        Dim TotalTaken As Decimal
        Dim ReqNoticeDay As Decimal
        Dim TotalNoticeTaken As Decimal
        Try
            Dim dr_totleaves As DataTable
            Dim Dt_distinct As DataTable
            dr_totleaves = Nothing
            Dt_distinct = Nothing
            Using bcl As BCLWorkforce.BCLCommonMaster = New BCLWorkforce.BCLCommonMaster(G_ConString, "MAXIMUM_LEAVE", _strDbType, 1)
                Dim Dt_temp As New DataTable
                objDataSet = bcl.Execute_StoredProcedure(intEmpID.ToString, dateFrom, dateTo, 0, _strDbType, 0, "")
                Dt_temp = objDataSet.Tables(0)
                If Dt_temp.Rows.Count > 0 Then
                    Totalleave_Value = Convert.ToDecimal(Dt_temp.Rows(0).Item("Totalleave_Value").ToString)
                    TotalTaken = Convert.ToDecimal(Dt_temp.Rows(0).Item("TotalTaken").ToString)
                    ReqWDay = Convert.ToDecimal(Dt_temp.Rows(0).Item("ReqWDay").ToString)
                    WorkingDay = Convert.ToDecimal(Dt_temp.Rows(0).Item("Work_Days").ToString)
                    ReqNoticeDay = Convert.ToDecimal(Dt_temp.Rows(0).Item("ReqNoticeDay").ToString)
                    TotalNoticeTaken = Convert.ToDecimal(Dt_temp.Rows(0).Item("Totnoticetaken").ToString)
                    Checkempresignornot = Dt_temp.Rows(0).Item("checkempresign").ToString

                    ' The working-day rule is checked first, so a failure here returns before the
                    ' monthly and notice rules are evaluated.
                    If WorkingDay < ReqWDay Then
                        dirrot_msg = "Working days not sufficient to take leave"
                        blnReqWDay = False
                        Return dirrot_msg
                    Else
                        blnReqWDay = True
                        dirrot_msg = ""

                    End If
                    ' Example: limit 4 with 3 days already taken this month. Editing a 1-day entry
                    ' into 2 days gives 3 - 1 + 2 = 4, which is not over, but a new 2-day entry
                    ' gives 3 + 2 = 5 and fails.
                    If Totalleave_Value > 0 And (TotalTaken - dec_pre_TakenLeav + decTaken) > Totalleave_Value Then
                        dirrot_msg = "Monthly Leave Exceeded"
                        blnMaxLeave = False
                        Return dirrot_msg
                    Else
                        blnMaxLeave = True
                        dirrot_msg = ""
                    End If
                    If Checkempresignornot.ToUpper = "TRUE" Then
                        ' Example: allowance 2 with 1.5 days already taken in the notice period. A
                        ' Half Day gives 2.0 and passes, while a Full Day gives 2.5 and fails.
                        If ReqNoticeDay > 0 And (TotalNoticeTaken + decTaken) > ReqNoticeDay Then
                            dirrot_msg = "Notice Period Leave Exceeded"
                            blnnoticeReqWDay = False
                            Return dirrot_msg
                        Else
                            blnnoticeReqWDay = True
                            dirrot_msg = ""
                        End If
                    End If
                End If
            End Using
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function
    ''' <summary>
    ''' Sets blnNegativeBalance to True only when the selected type does not allow negatives and its
    ''' balance, with the entry's earlier days added back, would drop below zero. A null
    ''' negative_alwd counts as No. A type with no row leaves the flag text empty, so it is never
    ''' flagged. Example: balance 2, editing a 1-day entry into 4 days gives 2 + 1 - 4 = -1, so it
    ''' is flagged.
    ''' </summary>
    Private Sub Check_NegLeave()
        Dim Dr_CurrBal As DataTable
        Dim Dt_distinct As DataTable
        Dim CurrBal As Decimal
        Dim NewBal As Decimal
        Dim blnmatch As String = ""
        Try
            If ddl_Duration.Text.Trim.ToUpper = "FULL DAY" Then
                decTaken = DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
            ElseIf ddl_Duration.Text.Trim.ToUpper = "HALF DAY" Then
                decTaken = 0.5
            ElseIf ddl_Duration.Text.Trim.ToUpper = "QTR DAY" Then
                decTaken = 0.25
            ElseIf ddl_Duration.Text.Trim.ToUpper = "3/4 DAY" Then
                decTaken = 0.75
            Else
                decTaken = 0
            End If

            If blnNew = True Then
                dec_pre_TakenLeav = 0
            End If

            'get negative alow
            Dt_distinct = Dt_EmpLeave_Dtl.Copy
            Dt_distinct.DefaultView.RowFilter = "leave_type ='" & ddl_LeaveType.Text.Trim & "'"

            Dr_CurrBal = Dt_distinct.DefaultView.ToTable
            If Dr_CurrBal.Rows.Count > 0 Then
                CurrBal = Dr_CurrBal.Rows(0).Item("Current_Balance")
                blnmatch = IIf(IsDBNull(Dr_CurrBal.Rows(0).Item("negative_alwd")) = True, "No", Dr_CurrBal.Rows(0).Item("negative_alwd").ToString)
            Else
                CurrBal = 0
            End If
            CurrBal = CurrBal + dec_pre_TakenLeav
            NewBal = CurrBal - decTaken
            If blnmatch.Trim.ToUpper = "NO" Then
                Select Case NewBal
                    Case 0
                        blnNegativeBalance = False
                    Case Is > 0
                        blnNegativeBalance = False
                    Case Is < 0
                        blnNegativeBalance = True
                End Select
            Else
                blnNegativeBalance = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Tests the request against all leave types together, and always counts days from the date
    ''' range whatever the duration. It returns True when there are no balance rows, or, once any
    ''' row allows negatives, when the summed Current_balance is below the summed taken plus the new
    ''' days net of earlier days. Example: balance 5, taken 3, 3 new days gives 5 &lt; 6, so True.
    ''' </summary>
    Private Function Check_AutoNigativeAllowProcess() As Boolean
        Dim dateFrom As Date
        Dim dateTo As Date
        dateFrom = dtpFrom.Value.Date
        dateTo = dtpTo.Value.Date
        Dim decTakenNegtype As Decimal
        Dim NewBal As Decimal
        Dim TotalTaken As Decimal
        Dim blncheck As Boolean = False
        decTakenNegtype = DateDiff(DateInterval.Day, dateFrom, DateAdd(DateInterval.Day, 1, dateTo))
        Try
            Dim index As Integer
            If Dt_EmpLeave_Dtl.Rows.Count > 0 Then
                NewBal = CDec(Dt_EmpLeave_Dtl.Compute("SUM(Current_balance)", String.Empty))
                TotalTaken = CDec(Dt_EmpLeave_Dtl.Compute("SUM(taken)", String.Empty))
                For index = 0 To Dt_EmpLeave_Dtl.Rows.Count - 1
                    If Dt_EmpLeave_Dtl.Rows(index).Item("negative_alwd").ToString = "Yes" Then
                        'N_Because Of Going Into Negatives - Do Not Allow
                        'Ok Now We Need To Know If We Can Assign From An Employees Accrue Leave
                        If NewBal < TotalTaken + (decTakenNegtype - dec_pre_TakenLeav) Then
                            blncheck = True
                            Return blncheck
                        End If
                    End If
                Next
            Else
                blncheck = True
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return blncheck
    End Function
    ''' <summary>
    ''' Also works on totals across all types and counts days from the date range. It warns with the
    ''' summed max_negative_leave and returns False when the summed Current_balanceNew plus that
    ''' allowance is below the summed taken plus the new days net of earlier days. Example: balance
    ''' 2, allowance 1, taken 0, 4 days requested gives 3 &lt; 4, so False. An empty table passes.
    ''' </summary>
    Private Function Check_negativevalue() As Boolean
        Dim dateFrom As Date
        Dim dateTo As Date
        dateFrom = dtpFrom.Value.Date
        dateTo = dtpTo.Value.Date
        Dim NewBal_negtype As Decimal
        Dim CurrBal_negtype As Decimal
        Dim totalNegleave As Double = 0
        Dim blnmatch As Boolean = True
        Dim decTakenNegtype As Decimal
        decTakenNegtype = DateDiff(DateInterval.Day, dateFrom, DateAdd(DateInterval.Day, 1, dateTo))

        Try
            If Dt_EmpLeave_Dtl.Rows.Count > 0 Then
                totalNegleave = Convert.ToDouble(Dt_EmpLeave_Dtl.Compute("SUM(max_negative_leave)", String.Empty))
                NewBal_negtype = CDec(Dt_EmpLeave_Dtl.Compute("SUM(Current_balanceNew)", String.Empty))
                CurrBal_negtype = CDec(Dt_EmpLeave_Dtl.Compute("SUM(taken)", String.Empty))
                If Convert.ToDouble(NewBal_negtype) + totalNegleave < CDec(CurrBal_negtype + (decTakenNegtype - dec_pre_TakenLeav)) Then
                    MessageBox.Show("Sorry you can  only apply for '" & totalNegleave & "' negative leaves.", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    blnmatch = False
                    Return blnmatch
                Else
                    blnmatch = True
                End If
            Else
                blnmatch = True
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return blnmatch
    End Function
    ''' <summary>
    ''' There are two save paths. In auto-process mode (priority radio checked) it validates,
    ''' resolves the approver and backup ids and runs SP_AutoLeaveProcess as one SQL text. Otherwise
    ''' it asks for confirmation, then inserts in NEW mode or updates in edit mode. After a
    ''' successful insert or update it reprocesses attendance and closes the form.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If strAutoProcess = "AUTOPROCESS" Then
                If CheckControl() = False Then Exit Sub
                'check approval id value
                Dim dr() As DataRow
                dr = Dt_ApprovalCombo.Select("name='" & ddl_ApprovedBy.Text.Trim().Replace("'", "''") & "'")
                If dr.Length > 0 Then intApproval_Id = Integer.Parse(dr(0).Item("id"))
                'Check backup employee id value
                Dim blnResult As Boolean
                Call Get_Backupemp_Id()
                ' Single quotes in the duration, reason and remark are doubled so they stay inside
                ' their literals, and the dates are sent as yyyy-MM-dd. The two times are sent as
                ' the default text of their DateTime values.
                Dim strSql As String = "Exec [SP_AutoLeaveProcess] " & intEmpID.ToString & ",'" & dtpFrom.Value.Date.ToString("yyyy-MM-dd") & "','" & dtpTo.Value.Date.ToString("yyyy-MM-dd") & "','" & ddl_Duration.Text.Replace("'", "''") & "'," & intApproval_Id.ToString & ",'" & txt_reason.Text.Trim.Replace("'", "''") & "','" & txtRemark.Text.Trim.Replace("'", "''") & "','" & dtp_StartTime.Value & "','" & dtp_EndTime.Value & "'"
                Using bcl = New BCLWorkforce.BCLCommonMaster(G_ConString, "", _strDbType, 1)
                    blnResult = bcl.Execute_DML_Qry(strSql, _strDbType)
                End Using
                If blnResult Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                If CheckControl() = False Then Exit Sub
                If blnNew = True Then
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        If AddLeaveEntry() Then

                            Dim Punchresult As Boolean
                            Try
                                Using bcl = New BCLWorkforce.BCLCommonMaster(G_ConString, "ATTENDANCE_PROCESS_BYID", _strDbType, 1)
                                    ' Reprocesses attendance for the employee from the entry's
                                    ' start date to today. The result is not checked, and an
                                    ' exception only shows a message, so the save still counts as
                                    ' done.
                                    Punchresult = bcl.DML_Punch(intEmpID, dtpFrom.Value.Date, Now.Date, _strDbType, 0)
                                End Using
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try

                            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                        Else
                            MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                ElseIf blnEdit = True Then
                    ' An update needs an existing row, and CellEnter only fills intMaxId from a
                    ' row in this table.
                    If Dt_EmpLeave_Taken.Rows.Count = 0 Then
                        MessageBox.Show("Sorry no record found to Save !", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        If UpdateLeaveEntry() Then
                            Dim Punchresult As Boolean
                            Try
                                Using bcl = New BCLWorkforce.BCLCommonMaster(G_ConString, "ATTENDANCE_PROCESS_BYID", _strDbType, 1)
                                    Punchresult = bcl.DML_Punch(intEmpID, dtpFrom.Value.Date, Now.Date, _strDbType, 0)
                                End Using
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                            If strFormEntry.ToUpper = "LEAVE" Then
                                'here calling because level balance changed
                                Call Fill_DataGrid()
                            End If
                            Call FillGrid_LeaveTaken()
                            MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                        Else
                            MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Designer constructor. blnDataLoad is raised before InitializeComponent so handlers fired
    ''' while controls are created exit early. Load reads strFormEntry and strCallType, which only
    ''' the other constructor sets.
    ''' </summary>
    Public Sub New()

        blnDataLoad = True
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the mode, employee id and entry kind before InitializeComponent. It reads the
    ''' employee name, and the leave group for LEAVE, from the first selected row. The from-employee
    ''' kinds take the name, group and preset dates from the arguments, and the delete kinds take
    ''' the name and group. The dates are written only after InitializeComponent, once the pickers
    ''' exist.
    ''' </summary>
    Public Sub New(ByVal CallType As String,
                   ByVal frmHeaderName As String,
                   Optional ByVal intMst_Id As Integer = 0,
                   Optional ByVal Dt_Selected_Record As DataTable = Nothing,
                   Optional ByVal FORMENTRY As String = "LEAVE",
                   Optional ByVal start_date As Date = Nothing,
                   Optional ByVal End_date As Date = Nothing,
                   Optional ByVal strSelectedEmpNm As String = "",
                   Optional ByVal intLeaveGrp_Id As Integer = 0,
                   Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        intEmpID = intMst_Id
        _strDbType = strDbType
        Dt_SelectedMaster = Dt_Selected_Record
        strFormEntry = FORMENTRY
        strFormHeader = frmHeaderName

        If Not (Dt_SelectedMaster Is Nothing) Then
            If Dt_SelectedMaster.Rows.Count > 0 Then
                If strFormEntry.ToUpper = "LEAVE" Then
                    intLeavGroup = Dt_Selected_Record.Rows(0).Item("leave_group")
                End If
                strEmpName = Dt_Selected_Record.Rows(0).Item("Employee Name")
            End If
        End If
        blnDataLoad = True
        InitializeComponent()
        '
        'Leave Entry Called From Employee
        '
        If strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Then
            dtpFrom.Value = start_date
            dtpTo.Value = End_date
            strEmpName = strSelectedEmpNm
            intLeavGroup = intLeaveGrp_Id
        End If
        If strFormEntry.ToUpper = "LEAVE_DELETE" Or strFormEntry.ToUpper = "OD_DELETE" Then
            intLeavGroup = intLeaveGrp_Id
            strEmpName = strSelectedEmpNm
        End If
    End Sub


    ''' <summary>
    ''' Copies the entered grid row into the edit controls and into intMaxId, dec_pre_TakenLeav and
    ''' int_maxTran, which update and delete then use. It does nothing while loading or in NEW mode.
    ''' Null cells fall back to empty text, zero or a fixed placeholder date. It ends by saving the
    ''' stored row for the update log and by re-evaluating the backup requirement.
    ''' </summary>
    Private Sub dgv_LeaveTaken_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_LeaveTaken.CellEnter
        'Update Screen Base On Grid Select
        Try
            If blnDataLoad = True Or blnNew = True Then
                Exit Sub
            End If
            intMaxId = IIf(IsDBNull(dgv_LeaveTaken("id", e.RowIndex).Value) = True, 0, dgv_LeaveTaken("id", e.RowIndex).Value)
            dec_pre_TakenLeav = IIf(IsDBNull(dgv_LeaveTaken("taken", e.RowIndex).Value) = True, 0, dgv_LeaveTaken("taken", e.RowIndex).Value)
            ddl_Duration.Text = IIf(IsDBNull(dgv_LeaveTaken("leave_status", e.RowIndex).Value) = True, "", dgv_LeaveTaken("leave_status", e.RowIndex).Value)
            ' dtpTo is written after dtpFrom because, in edit mode, dtpFrom's change handler
            ' copies the start date into dtpTo for part-day durations.
            dtpFrom.Value = IIf(IsDBNull(dgv_LeaveTaken("leave_from", e.RowIndex).Value) = True, "01/01/1900", dgv_LeaveTaken("leave_from", e.RowIndex).Value)
            dtpTo.Value = IIf(IsDBNull(dgv_LeaveTaken("leave_till", e.RowIndex).Value) = True, "01/01/1900", dgv_LeaveTaken("leave_till", e.RowIndex).Value)
            ddl_LeaveType.Text = IIf(IsDBNull(dgv_LeaveTaken("leave_type", e.RowIndex).Value) = True, "", dgv_LeaveTaken("leave_type", e.RowIndex).Value)
            ddl_ApprovedBy.Text = IIf(IsDBNull(dgv_LeaveTaken("approval", e.RowIndex).Value) = True, "", dgv_LeaveTaken("approval", e.RowIndex).Value)
            txt_reason.Text = IIf(IsDBNull(dgv_LeaveTaken("reason", e.RowIndex).Value) = True, "", dgv_LeaveTaken("reason", e.RowIndex).Value)
            txtRemark.Text = IIf(IsDBNull(dgv_LeaveTaken("remarks", e.RowIndex).Value) = True, "", dgv_LeaveTaken("remarks", e.RowIndex).Value)
            dtp_StartTime.Text = CDate(IIf(IsDBNull(dgv_LeaveTaken("start_time", e.RowIndex).Value) = True, "01/01/1900", dgv_LeaveTaken("start_time", e.RowIndex).Value))
            ddl_backupemp.Text = IIf(IsDBNull(dgv_LeaveTaken("backupemp_name", e.RowIndex).Value) = True, "", dgv_LeaveTaken("backupemp_name", e.RowIndex).Value)
            ' A missing end_time cell (Nothing, as opposed to DBNull) resets the end time to
            ' midnight.
            If dgv_LeaveTaken("end_time", e.RowIndex).Value Is Nothing Then
                dtp_EndTime.Value = "1900-01-01 00:00"
            Else
                dtp_EndTime.Text = IIf(IsDBNull(dgv_LeaveTaken("end_time", e.RowIndex).Value) = True, "01/01/1900", dgv_LeaveTaken("end_time", e.RowIndex).Value)
            End If
            int_maxTran = IIf(IsDBNull(dgv_LeaveTaken("Tran_id", e.RowIndex).Value) = True, 0, dgv_LeaveTaken("Tran_id", e.RowIndex).Value)
            Dim Dt_FilteredPrvLeavetaken As New DataTable
            ' The row is looked up by id in a copy, so the year and month filter on
            ' Dt_EmpLeave_Taken.DefaultView, which the grid is bound to, stays in place.
            Dt_FilteredPrvLeavetaken = Dt_EmpLeave_Taken.Copy
            Dt_FilteredPrvLeavetaken.DefaultView.RowFilter = "id=" & intMaxId & ""

            Dt_PrvLeavetaken = Dt_FilteredPrvLeavetaken.DefaultView.ToTable
            Call checkbackupreq()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Narrows the month list to the year shown in ddl_Year while keeping the All row, then tries
    ''' to select the current month by its full name. CInt throws on empty or non-numeric year text,
    ''' and the error is shown.
    ''' </summary>
    Private Sub Fill_LeaveMonth()

        Try


            'clear first
            If Dt_MonthCombo.Rows.Count > 0 Then
                ddl_month.Items.Clear()
                intYear = CInt(ddl_Year.Text.Trim)
                ' For a year value Y the filter is LYear=Y or LYear=0, and the second part keeps
                ' All.
                Dt_MonthCombo.DefaultView.RowFilter = "LYear=" & intYear.ToString & " or LYear=0 "
                ddl_month.SourceDataTable = Dt_MonthCombo.DefaultView.ToTable
                If ddl_month.Items.Count > 0 Then ddl_month.SelectedValue = Date.Today.ToString("MMMM")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Filters the taken grid to the chosen year and, unless All or an unmatched month name is
    ''' chosen, to that month as well. Empty year text becomes 0 in the filter. With an empty month
    ''' table the grid keeps its previous binding.
    ''' </summary>
    Private Sub Fill_LeaveTaken()
        Try
            intMonth = 0
            If Dt_MonthCombo.Rows.Count > 0 Then
                Dim dr() As DataRow
                dr = Dt_MonthCombo.Select("MName='" & ddl_month.Text.Trim & "'")
                If dr.Length > 0 Then
                    intMonth = Integer.Parse(dr(0).Item("LMonth"))
                End If
                intYear = Integer.Parse(IIf(ddl_Year.Text.Trim = "", "0", ddl_Year.Text.Trim))

                If intMonth = 0 Then
                    Dt_EmpLeave_Taken.DefaultView.RowFilter = "LYear=" & intYear.ToString & ""
                Else
                    Dt_EmpLeave_Taken.DefaultView.RowFilter = "LYear=" & intYear.ToString & " and LMonth=" & intMonth.ToString & " "
                End If
                ' Binding the DefaultView instead of the table makes the row filter apply to the
                ' grid.
                dgv_LeaveTaken.DataSource = Dt_EmpLeave_Taken.DefaultView
            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Handles both TextChanged and SelectedIndexChanged, so one pick can refill twice; the
    ''' blnDataLoad guard blocks both during loading.
    ''' </summary>
    Private Sub ddl_Year_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Year.TextChanged, ddl_Year.SelectedIndexChanged
        Try

            If blnDataLoad = True Then
                Exit Sub
            End If
            Call Fill_LeaveMonth()
            Call Fill_LeaveTaken()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_month_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_month.TextChanged, ddl_month.SelectedIndexChanged
        Try

            If blnDataLoad = True Then
                Exit Sub
            End If
            Call Fill_LeaveTaken()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the entry last entered in the grid (intMaxId). For leave kinds
    ''' it then sends that entry's earlier days to UPDATE_EMP_LEAVE and reloads the balances. For
    ''' both kinds it logs the delete and reprocesses attendance from the form's start date. The
    ''' taken grid is reloaded, and Save is disabled when no rows remain.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Try

            If MessageBox.Show("Are you sure to delete selected record", "Delete Selected Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Using bcl = New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                    bcl.DeleteMaster(intMaxId.ToString, Date.Now.Date, intMaxId.ToString, _strDbType)
                End Using
                If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                    Call UpdateEmpLeave()
                    Call Fill_DataGrid()

                    Transaction_log(intMaxId, "DELETE", "Leave Entry", Me.Name.ToString, "Success", "", Nothing, Nothing, Nothing, _strDbType)
                ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then

                    Transaction_log(intMaxId, "DELETE", "On Duty Entry", Me.Name.ToString, "Success", "", Nothing, Nothing, Nothing, _strDbType)
                End If

                Dim Punchresult As Boolean
                Try
                    Using bcl = New BCLWorkforce.BCLCommonMaster(G_ConString, "ATTENDANCE_PROCESS_BYID", _strDbType, 1)
                        Punchresult = bcl.DML_Punch(intEmpID, dtpFrom.Value.Date, Now.Date, _strDbType, 0)
                    End Using

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                Call FillGrid_LeaveTaken()
                Dt_EmpLeave_Taken.AcceptChanges()
                dgv_LeaveTaken.Focus()
                If dgv_LeaveTaken.Rows.Count = 0 Then
                    btn_Save.Enabled = False
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the id, employee, leave id and the removed entry's days (dec_pre_TakenLeav) to
    ''' UPDATE_EMP_LEAVE. The leave id comes from Get_Master_Id using the leave type that CellEnter
    ''' put in the combo. Errors are shown, not thrown, so the delete flow continues.
    ''' </summary>
    Private Sub UpdateEmpLeave()
        Try
            Call Get_Master_Id()

            Using bcl As BCLWorkforce.BCLCommonMaster = New BCLWorkforce.BCLCommonMaster(G_ConString, "UPDATE_EMP_LEAVE", _strDbType, 1)
                Dim NewRow As DataRow
                objDataSet = bcl.GetNewMasterDS()


                NewRow = objDataSet.Tables("Master_info").NewRow
                NewRow.Item("id") = intMaxId
                NewRow.Item("employee_id") = intEmpID
                NewRow.Item("leave_id") = intLeave_Id
                NewRow.Item("pre_taken") = dec_pre_TakenLeav
                objDataSet.Tables("Master_info").Rows.Add(NewRow)
                ' Update base table
                If Not bcl.UpdateMaster(objDataSet, _strDbType) Then
                    Throw New Exception("Update Emp Leave Failed")
                End If

            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the key moves focus to the next control.
    ''' </summary>
    Private Sub dtpFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub dtpTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub


    ''' <summary>
    ''' Draws a one-pixel blue frame just inside the form's edges; the name test skips paint events
    ''' raised for other controls.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        System.GC.Collect()
    End Sub
    ''' <summary>
    ''' Takes a (sender, e) signature so it can handle Resize; it repaints the whole form through
    ''' the base Invalidate.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Lets the user drag the borderless form by its header panel or header label.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            ' Keeps part-day entries on a single date. Outside Full Day, moving the start date
            ' also moves the end date, but only in new or edit mode.
            If blnNew = True Or blnEdit = True Then
                If ddl_Duration.Text.Trim.ToUpper <> "FULL DAY" Then
                    dtpTo.Value = dtpFrom.Value
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_ApprovedBy_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_ApprovedBy.Leave
        'If the keyed field value is not found, the giving a message that we ask the user if he wants to insert 
        'the value in the field otherwise, the user should insert another one
        Try
            Dim NewTable() As DataRow 'Data Row To Filter The Table
            Dim intUserAccess As Integer
            Dim frm As frm_CommonMaster
            ' Apostrophes are doubled for this lookup so the filter expression stays well-formed
            ' and an approver such as D'Souza is found.
            NewTable = Dt_ApprovalCombo.Select("name='" & ddl_ApprovedBy.Text.Trim.Replace("'", "''") & "'") 'Filter
            If NewTable.Length = 0 And ddl_ApprovedBy.Text.Trim <> "" Then 'Check If The Combo Name Exists
                'Check If The User Has The Access Rights To Create A New Entry From Here
                intUserAccess = 7
                Dim objAccess As New UserAccess(intUserAccess, intGlobalUserID, _strDbType)
                objAccess.Check_Master_Restriction(intUserAccess, intGlobalUserID)
                If blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Leave Approver Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_ApprovedBy.Text = ""
                    ddl_ApprovedBy.Focus()
                    Exit Sub 'That Means The User Has Denied Accesss To Create A New Entry Here
                End If
                'All Right We Can Assume That By Now The User Has The Right To Create A New Entry Here
                If MessageBox.Show("Do You Wish To Create New Leave Approver ?", "Leave Approver Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' After the master form closes, the approver list is reloaded so the new name
                    ' can be found by the name lookup.
                    frm = New frm_CommonMaster("NEW", "Leave Approver Master (New)", "Name", "LEAVE_APPROVAL", 0, Nothing, ddl_ApprovedBy.Text, _strDbType)
                    frm.ShowInTaskbar = False
                    frm.ShowDialog()
                    'Refill This field
                    Dt_ApprovalCombo = New DataTable

                    Using BclEmp As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_APPROVAL", _strDbType, 1)
                        Dt_ApprovalCombo = BclEmp.GetMaster(0, _strDbType).Tables("Master_info")
                    End Using
                    ddl_ApprovedBy.SelectedIndex = -1
                    ddl_ApprovedBy.Items.Clear()
                    ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.IDDescrizioneCombo
                    ddl_ApprovedBy.SourceDataString = New String() {"name"}
                    ddl_ApprovedBy.SourceDataTable = Dt_ApprovalCombo
                    ddl_ApprovedBy.Focus()
                Else
                    ddl_ApprovedBy.Text = ""
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Changing the leave type re-evaluates whether the backup-employee controls are shown.
    ''' </summary>
    Private Sub ddl_LeaveType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_LeaveType.SelectedIndexChanged
        checkbackupreq()
    End Sub
    ''' <summary>
    ''' In NEW mode, lists only types with Ded_Priority 0 and selects the first one. It also clears
    ''' auto-process so Save inserts a normal row, and shows the type and time controls again.
    ''' </summary>
    Private Sub rbtn_WithoutPriority_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_WithoutPriority.CheckedChanged
        If blnNew = True Then
            If rbtn_WithoutPriority.Checked = True Then
                Dim Dr_CurrBal As DataTable
                Dim Dt_distinct As DataTable
                Dt_distinct = Dt_EmpLeave_Dtl.Copy
                Dt_distinct.DefaultView.RowFilter = "Ded_Priority = 0"
                Dr_CurrBal = Dt_distinct.DefaultView.ToTable

                ddl_LeaveType.SelectedIndex = -1
                ddl_LeaveType.Items.Clear()
                ddl_LeaveType.LoadingType = CustomComboBox.CaricamentoCombo.IDDescrizioneCombo
                ddl_LeaveType.SourceDataString = New String() {"leave_type", "leave_id"}
                ddl_LeaveType.SourceDataTable = Dr_CurrBal
                If blnNew = True And ddl_LeaveType.Items.Count > 0 Then ddl_LeaveType.SelectedIndex = 0
                strAutoProcess = Nothing
                ddl_LeaveType.Visible = True
                lblLevType.Visible = True
                LblTimeStart.Visible = True
                LblTimeEnd.Visible = True
                dtp_StartTime.Visible = True
                dtp_EndTime.Visible = True

            End If
        End If

    End Sub
    ''' <summary>
    ''' Chooses between manual and priority-driven leave from the counts of types with Ded_Priority
    ''' equal to 0 and above 0. When both kinds exist, both buttons are shown with manual checked;
    ''' when only one kind exists, the buttons are hidden and that kind is checked. With no types,
    ''' nothing changes. On-duty kinds skip this.
    ''' </summary>
    Private Sub checkrbtnstatus()
        If strFormEntry.ToUpper = "ONDUTY" Or strFormEntry = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
            Exit Sub
        End If
        Dim countWithpriority As Integer
        Dim countWithoutpriority As Integer
        countWithoutpriority = Dt_EmpLeave_Dtl.Compute("count(Ded_Priority)", "Ded_Priority = 0 ")
        countWithpriority = Dt_EmpLeave_Dtl.Compute("count(Ded_Priority)", "Ded_Priority > 0  ")
        If countWithoutpriority > 0 And countWithpriority > 0 Then
            rbtn_WithoutPriority.Visible = True
            rbtn_WithPriority.Visible = True
            rbtn_WithoutPriority.Checked = True
        ElseIf countWithoutpriority > 0 And countWithpriority = 0 Then
            rbtn_WithoutPriority.Checked = True
            rbtn_WithoutPriority.Visible = False
            rbtn_WithPriority.Visible = False
        ElseIf countWithpriority > 0 And countWithoutpriority = 0 Then
            rbtn_WithPriority.Checked = True
            rbtn_WithoutPriority.Visible = False
            rbtn_WithPriority.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' With priority, the leave-type and backup controls are hidden and strAutoProcess is set, so
    ''' Save passes the dates to SP_AutoLeaveProcess without a chosen type. The combo is still
    ''' filled with the priority types and its first entry selected.
    ''' </summary>
    Private Sub rbtn_WithPriority_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_WithPriority.CheckedChanged
        If blnNew = True Then
            If rbtn_WithPriority.Checked = True Then

                Dim Dr_CurrBal As DataTable
                Dim Dt_distinct As DataTable
                Dt_distinct = Dt_EmpLeave_Dtl.Copy
                Dt_distinct.DefaultView.RowFilter = "Ded_Priority > 0"
                Dr_CurrBal = Dt_distinct.DefaultView.ToTable

                ddl_LeaveType.SelectedIndex = -1
                ddl_LeaveType.Items.Clear()
                ddl_LeaveType.LoadingType = CustomComboBox.CaricamentoCombo.IDDescrizioneCombo
                ddl_LeaveType.SourceDataString = New String() {"leave_type", "leave_id"}
                ddl_LeaveType.SourceDataTable = Dr_CurrBal
                If blnNew = True And ddl_LeaveType.Items.Count > 0 Then ddl_LeaveType.SelectedIndex = 0
                strAutoProcess = "AUTOPROCESS"
                ddl_LeaveType.Visible = False
                lblLevType.Visible = False

                ddl_backupemp.Visible = False
                lb_backupemp.Visible = False


            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the backup-employee controls unless the selected type's BackupEmp_Req is No, in any
    ''' case. An unknown type leaves visibility as it was, and on-duty kinds skip the check.
    ''' </summary>
    Private Sub checkbackupreq()
        If strFormEntry.ToUpper = "ONDUTY" Or strFormEntry = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
            Exit Sub
        End If
        Dim Dt_LeaveBalance As DataTable
        Dim Dt_distinct As DataTable

        Dt_distinct = Dt_EmpLeave_Dtl.Copy
        Dt_distinct.DefaultView.RowFilter = "leave_type ='" & ddl_LeaveType.Text.Trim & "'"

        Dt_LeaveBalance = Dt_distinct.DefaultView.ToTable
        If Dt_LeaveBalance.Rows.Count > 0 Then
            Backupempreq = Dt_LeaveBalance.Rows(0).Item("BackupEmp_Req")
            If Backupempreq.ToUpper = "NO" Then
                ddl_backupemp.Visible = False
                lb_backupemp.Visible = False
            Else
                ddl_backupemp.Visible = True
                lb_backupemp.Visible = True
            End If
        End If

    End Sub


End Class
