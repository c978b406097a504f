' Records, edits, views and deletes leave encashment entries for one employee. The constructor
' stores the call type (NEW, MODIFY or VIEW), the entry kind, the employee and the database type.
' Load then fills the leave balance grid, the encashment history grid and the combos, and sets
' controls for the call type. Entering a history row copies it into the editors and sets intMaxId,
' dec_pre_TakenLeav and Dt_PrvLeavetaken, which the later checks, the update, the delete and the
' logs depend on. CheckControl validates a request against the balance row of the chosen leave
' type and against server-side counts, and AddLeaveEntry or UpdateLeaveEntry then writes one row
' through BCLCommonMaster.
Imports BCLWorkforce
Public Class frmLevEncashEntry
    ''' <summary>
    ''' Shared by CheckControl's stored procedure calls and by AddLeaveEntry, UpdateLeaveEntry and
    ''' UpdateEmpLeave. Each of these reassigns it, so the failure logs pass whichever dataset was
    ''' last assigned, which can come from an earlier call if the exception happens before
    ''' reassignment.
    ''' </summary>
    Dim objDataSet As DataSet
    '---This datatable have data's of form accordign to caller type NEW/MODIFY/VIEW---
    Dim Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' Set only in Load from the call type. blnNew stops CellEnter from overwriting the editors,
    ''' makes the combos preselect their first item, and makes CheckControl zero dec_pre_TakenLeav.
    ''' </summary>
    Dim blnNew, blnEdit As Boolean
    ''' <summary>
    ''' Dt_EmpLeave_Dtl holds one balance row per leave type, and its first row supplies the valid
    ''' date range and for_year. Dt_EmpLeave_Taken holds the stored encashments that the history
    ''' grid shows through its DefaultView filter. Dt_PrvLeavetaken is a copy of the history row
    ''' last entered, used as the prior image in logs and in the monthly check.
    ''' </summary>
    Dim Dt_LeaveCombo, Dt_ApprovalCombo, Dt_EmpLeave_Dtl, Dt_EmpLeave_Taken, Dt_YearCombo, Dt_MonthCombo, Dt_PrvLeavetaken, Dt_LeavBalance, Dt_Backupemp As New DataTable
    ''' <summary>
    ''' intMaxId is the sno_id being worked on. In NEW mode it comes from LoadMaxID and is fetched
    ''' again at insert time. Otherwise it comes from the history row entered, and update and delete
    ''' act on it.
    ''' </summary>
    Dim intEmpID, intLeavGroup, intMaxId, intCount, i, i1, int_maxTran As Integer
    Dim intApproval_Id, intBackupemp_Id, intLeave_Id, DocReqDay, intYear, intMonth As Integer
    ''' <summary>
    ''' dec_pre_TakenLeav holds the encash_days of the history row entered. The checks add it back
    ''' to the current balance so an edited row is not counted against itself, and update and delete
    ''' send it as pre_taken.
    ''' </summary>
    Dim dec_pre_TakenLeav, decTaken As Decimal
    ''' <summary>
    ''' Raised while grids and combos are being filled so that the year, month and row-enter
    ''' handlers return at once instead of refiltering half-loaded data.
    ''' </summary>
    Dim blnDataLoad As Boolean
    Dim dateFrom, dateTo, dtp_date, vDate As Date
    Dim strCallType, strFormHeader, strEmpName, strFormEntry As String
    Dim _strDbType, G_AplPath, strAutoProcess, Backupempreq As String
    Private Arr As ParamArrayAttribute
    Dim Checkempresignornot As String
    Dim strdocumnetProcess As String
    Dim blnNegativeBalance, blnReqWDay, blnMaxLeave, blnnoticeReqWDay As Boolean
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a press on the header as a
    ''' press on the title bar, so the form can be dragged by its header.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = 161
    Public Const HT_CAPTION As Int32 = 2
    Declare Function SendMessage Lib "user32.dll" _
                   Alias "SendMessageA" (ByVal hWnd As IntPtr, _
                    ByVal Msg As Int32, _
                    ByVal wParam As Int32, _
                    ByVal lParam As Int32) As Int32

    ''' <summary>
    ''' Called before SendMessage to free the mouse from the header control, so the form can take
    ''' over the drag.
    ''' </summary>
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    Private Sub frmLevEncashEntry_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Keeps the change handlers quiet while the combos load. FillGrid_LeaveTaken and
            ' Fill_All_Combo also set and clear the flag, and it is finally lowered before
            ' Fill_LeaveTaken applies the first filter.
            blnDataLoad = True
            Dim clr As Color
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, clr, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)

            Me.Text = strFormHeader
            lbl_Header.Text = strFormHeader
            lbl_Header.Refresh()
            Lbl_EmpName.Text = strEmpName
            Lbl_EmpName.Refresh()
            Dim dtstartdate As Date
            Using objBcl As New BCLCommonMaster(m_Variable.G_ConString, "EMPJOINDATE", _strDbType, 1)
                ' The join date is read from the first column of the first row. A null join date
                ' falls back to today, which then becomes the earliest date that can be picked.
                Dim objJoinDate As Object = objBcl.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info").Rows(0)(0)
                dtstartdate = IIf(IsDBNull(objJoinDate), Date.Now, objJoinDate)
                dtpFrom.MinDate = dtstartdate
            End Using

            ' Fill_DataGrid must run before Fill_All_Combo, because the leave type combo is built
            ' by filtering Dt_EmpLeave_Dtl for encashallowed rows.
            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                dgv_LeaveBalance.Visible = True
                ddl_LeaveType.Visible = True
                lblLevType.Visible = True
                Fill_DataGrid()
                m_Variable.strBtnName = "Leave Entry"
            End If
            ' Loaded before the call-type branch because MODIFY and VIEW close the form when this
            ' table has no rows.
            FillGrid_LeaveTaken()

            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                ' These ids are only a first value in NEW mode; AddLeaveEntry fetches both again
                ' when it inserts.
                intMaxId = LoadMaxID()
                int_maxTran = GetMaxTranId()
                Fill_All_Combo()
                DeleteToolStripMenuItem.Enabled = False
            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                ' An employee with no stored encashments cannot be modified, so the form reports
                ' this and closes before any combo is filled.
                If Dt_EmpLeave_Taken.Rows.Count = 0 And blnNew = False Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If

                Fill_All_Combo()
                ddl_LeaveType.Enabled = False
                dgv_LeaveTaken.Focus()
            ElseIf strCallType.ToUpper = "VIEW" Then
                ' View mode needs existing rows for the same reason, and closes the same way when
                ' there are none.
                If Dt_EmpLeave_Taken.Rows.Count = 0 And blnNew = False Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If
                Fill_All_Combo()
                Enable_False(Me)
                ' Saving and deleting stay off in view mode, while the year and month combos
                ' remain usable for filtering the history.
                btn_Save.Enabled = False
                ddl_Year.Enabled = True
                ddl_month.Enabled = True
                dgv_LeaveTaken.Focus()
                DeleteToolStripMenuItem.Enabled = False
            End If

            blnDataLoad = False
            ' Runs after the flag is lowered, so the history grid starts filtered to the current
            ' year and the month that Fill_All_Combo selected.
            Fill_LeaveTaken()

            ' The paint handler draws the border, and the resize handler invalidates the whole
            ' form so the border is redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            ' DropDownList style restricts each combo to listed values, which Get_Master_Id relies
            ' on when it looks ids up by the shown text.
            ddl_LeaveType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_ApprovedBy.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Year.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_month.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' GetMaxMasterID supplies the next sno_id. After an exception, the message is shown and the
    ''' exception is passed on to the caller.
    ''' </summary>
    Function LoadMaxID() As Integer
        Using ObjCommon As New BCLCommonMaster(m_Variable.G_ConString, "LEAVE_ENCASHMENT", _strDbType, 1)
            Try
                Return ObjCommon.GetMaxMasterID(_strDbType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
                Throw
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Supplies the next tran_id. After an exception, the message is shown and the exception is
    ''' passed on to the caller.
    ''' </summary>
    Function GetMaxTranId() As Integer
        Using ObjCommon As New BCLCommonMaster(m_Variable.G_ConString, "LEAVE_ENCASHMENT_TRANID", _strDbType, 1)
            Try
                Return ObjCommon.GetMaxMasterID(_strDbType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
                Throw
            End Try
        End Using
    End Function
    Private Sub Fill_DataGrid()
        Try
            ' Reads one balance row per leave type for the employee as of today, including the
            ' limit columns that CheckControl uses later.
            Using Objcommon As New BCLCommonMaster(m_Variable.G_ConString, "EMP_LEAVE_DTL", _strDbType, 1)
                Dt_EmpLeave_Dtl = Objcommon.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info")
            End Using

            If Dt_EmpLeave_Dtl.Rows.Count > 0 Then
                ' Both totals only decide layout: the PreBalance and Availed columns get a visible
                ' width only when their sums are above zero.
                Dim decCurr_Taken As Decimal = CDec(Dt_EmpLeave_Dtl.Compute("Sum(Already_Availed)", ""))
                Dim decPre_Taken As Decimal = CDec(Dt_EmpLeave_Dtl.Compute("Sum(previous_balance)", ""))

                dgv_LeaveBalance.DataSource = Nothing
                dgv_LeaveBalance.CreateTextBox("leave_type", "Leave Type", 120, True, True)
                dgv_LeaveBalance.CreateTextBox("opening", "Opening", 60, True, True)
                If decPre_Taken > 0 Then
                    dgv_LeaveBalance.CreateTextBox("previous_balance", "PreBalance", 70, True, True)
                Else
                    dgv_LeaveBalance.CreateTextBox("previous_balance", "PreBalance", 0, True, False)
                End If
                dgv_LeaveBalance.CreateTextBox("taken", "Taken", 60, True, True)
                If decCurr_Taken > 0 Then
                    dgv_LeaveBalance.CreateTextBox("Already_Availed", "Availed", 50, True, True)
                Else
                    dgv_LeaveBalance.CreateTextBox("Already_Availed", "Availed", 0, True, False)
                End If
                dgv_LeaveBalance.CreateTextBox("balance", "Balance", 60, True, True)
                dgv_LeaveBalance.CreateTextBox("current_balance", "Curr.Balance", 80, True, True)
                dgv_LeaveBalance.CreateTextBox("Ded_Priority", "Ded.Priority", 80, True, True)
                ' The remaining columns get zero width. CheckControl and Get_Master_Id read these
                ' values from Dt_EmpLeave_Dtl itself, not from the grid cells.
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
                dgv_LeaveBalance.CreateTextBox("bal_afterencash", "bal_afterencash", 0, True, False)

                ' When neither optional column is shown, leave_type is set to fill the spare width
                ' instead.
                If decPre_Taken > 0 Or decCurr_Taken > 0 Then
                Else
                    dgv_LeaveBalance.Columns("leave_type").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End If

                ' This format keeps at least two decimals and at most four, so 2.5 shows as 2.50
                ' and 1.125 shows as 1.125.
                dgv_LeaveBalance.Columns("balance").DefaultCellStyle.Format = "0.00##"
                dgv_LeaveBalance.DataSource = Dt_EmpLeave_Dtl

                If Dt_EmpLeave_Dtl.Rows.Count > 0 Then
                    ' Every balance row comes from the same query, so the period of the first row
                    ' is used as the label.
                    Lbl_forPeriod.Text = "Selected Period :  " & Dt_EmpLeave_Dtl.Rows(0)("for_period").ToString
                End If
            Else
                ' With no balance rows the grid keeps its earlier contents, and CheckControl later
                ' refuses to save because the grid has no rows.
                MessageBox.Show("No valid leave found for selected year, Either leave group not configured", "Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub FillGrid_LeaveTaken()
        Try
            blnDataLoad = True
            ' The entry kind picks the source: encashments for leave kinds and on-duty details for
            ' on-duty kinds. Any other kind keeps the table loaded earlier.
            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry = "LEAVEFROM_EMP" Or strFormEntry = "LEAVE_DELETE" Then
                Using Objcommon As New BCLCommonMaster(m_Variable.G_ConString, "ENCASH_LEAVE_TAKEN", _strDbType, 1)
                    Dt_EmpLeave_Taken = Objcommon.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info")
                End Using
            ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                Using Objcommon As New BCLCommonMaster(m_Variable.G_ConString, "EMP_ONDUTY_DTL", _strDbType, 1)
                    Dt_EmpLeave_Taken = Objcommon.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info")
                End Using
            End If

            ' Clearing DataSource first forces the grid to rebind to the newly fetched table
            ' object.
            dgv_LeaveTaken.DataSource = Nothing
            dgv_LeaveTaken.DataSource = Dt_EmpLeave_Taken

            ' sno_id is given zero width but is still read by CellEnter to identify the row
            ' entered.
            dgv_LeaveTaken.CreateTextBox("sno_id", "sno_id", 0, True, False)
            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry = "LEAVEFROM_EMP" Or strFormEntry = "LEAVE_DELETE" Then
                dgv_LeaveTaken.CreateTextBox("leave_type", "Leave Type", 450, True, True)
            ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry = "ONDUTYFROM_EMP" Or strFormEntry = "OD_DELETE" Then
                dgv_LeaveTaken.CreateTextBox("leave_type", "Atten. Type", 100, True, True)
            End If

            ' Shown as the month abbreviation and a four-digit year, because encashments are kept
            ' per month.
            dgv_LeaveTaken.CreateDatePicker("encashment_date", "Encashment Month", 200, True, True, "MMM/yyyy")
            dgv_LeaveTaken.CreateTextBox("encash_days", "No. of days", 200, True, True)
            dgv_LeaveTaken.CreateTextBox("remarks", "remarks", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("approval", "Approved By", 185, True, True)
            ' These carry the month and year numbers that Fill_LeaveTaken filters on.
            dgv_LeaveTaken.CreateTextBox("lmonth", "lmonth", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("lyear", "lyear", 0, True, False)
            dgv_LeaveTaken.Columns("leave_type").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' This also ends the guard raised by Load; Fill_All_Combo raises it again before it
            ' touches any combo.
            blnDataLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_All_Combo()
        Try
            blnDataLoad = True
            Dim dt_filterLevType As DataTable
            Dim datViewEncash As DataView
            ' Filtering a copy leaves the DefaultView of the grid-bound Dt_EmpLeave_Dtl
            ' unfiltered. Only leave types with encashallowed equal to Yes are offered.
            datViewEncash = Dt_EmpLeave_Dtl.Copy.DefaultView
            datViewEncash.RowFilter = "encashallowed = 'Yes'"
            dt_filterLevType = datViewEncash.ToTable

            ' Clearing the selection before the items stops the old index from pointing into the
            ' new list.
            ddl_LeaveType.SelectedIndex = -1
            ddl_LeaveType.Items.Clear()
            ddl_LeaveType.LoadingType = CustomComboBox.CaricamentoCombo.CaricaDataSource
            ddl_LeaveType.SourceDataString = New String(1) {"leave_type", "leave_id"}
            ddl_LeaveType.SourceDataTable = dt_filterLevType
            ' Only NEW preselects a type. In MODIFY the text is filled when a history row is
            ' entered.
            If blnNew = True And ddl_LeaveType.Items.Count > 0 Then
                ddl_LeaveType.SelectedIndex = 0
            End If

            Dt_ApprovalCombo = New DataTable
            Using objCommon1 As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_APPROVAL", _strDbType, 1)
                Dt_ApprovalCombo = objCommon1.GetMaster(0, _strDbType).Tables("Master_info")
            End Using
            ddl_ApprovedBy.SelectedIndex = -1
            ddl_ApprovedBy.Items.Clear()
            ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.CaricaDataSource
            ddl_ApprovedBy.SourceDataString = New String(1) {"name", "id"}
            ddl_ApprovedBy.SourceDataTable = Dt_ApprovalCombo
            ' Approvers get the same rule: the first one is preselected only for a new entry.
            If blnNew = True And ddl_ApprovedBy.Items.Count > 0 Then
                ddl_ApprovedBy.SelectedIndex = 0
            End If

            Dt_YearCombo = New DataTable
            ' Supplies only the years in which the employee has encashments, so the year list can
            ' be empty.
            Using objcommon As New BCLCommonMaster(m_Variable.G_ConString, "ENCASHMENT_TAKEN_YEAR", _strDbType, 1)
                Dt_YearCombo = objcommon.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info")
            End Using
            ddl_Year.SelectedIndex = -1
            ddl_Year.Items.Clear()
            ddl_Year.LoadingType = CustomComboBox.CaricamentoCombo.CaricaDataSource
            ddl_Year.SourceDataString = New String() {"LYear"}
            ddl_Year.SourceDataTable = Dt_YearCombo

            Dt_MonthCombo = New DataTable
            Using objcommon As New BCLCommonMaster(m_Variable.G_ConString, "ENCASHMENT_TAKEN_MONTH", _strDbType, 1)
                Dt_MonthCombo = objcommon.GetMasterById(intEmpID, Date.Now.Date, _strDbType, 0).Tables("Master_info")
            End Using
            ' Adds an All row with LYear and LMonth both 0. After sorting on LMonth it comes
            ' first, so index 0 selects it. Fill_LeaveMonth keeps LYear=0 rows for every year, and
            ' Fill_LeaveTaken treats month 0 as the whole year.
            Dim drs As DataRow
            drs = Dt_MonthCombo.NewRow
            drs.Item("LYear") = 0
            drs.Item("LMonth") = 0
            drs.Item("MName") = "All"
            Dt_MonthCombo.Rows.Add(drs)
            Call SortTable(Dt_MonthCombo, "LMonth")

            ddl_month.SelectedIndex = -1
            ddl_month.Items.Clear()
            ddl_month.LoadingType = CustomComboBox.CaricamentoCombo.CaricaDataSource
            ddl_month.SourceDataString = New String() {"MName", "LMonth"}
            ddl_month.SourceDataTable = Dt_MonthCombo

            If ddl_month.Items.Count > 0 Then ddl_month.SelectedIndex = 0

            If ddl_Year.Items.Count > 0 Then
                ' Fill_LeaveMonth runs only if assigning the current year leaves a selected value;
                ' otherwise the month list keeps the months of all years.
                ddl_Year.SelectedValue = DateAndTime.Today.Date.Year
                If ddl_Year.SelectedValue IsNot Nothing Then
                    Fill_LeaveMonth()
                End If
            End If
            blnDataLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    'Function to check the Control Values
    Function CheckControl() As Boolean
        ' Stops at the first failed check after showing its message. When an exception occurs the
        ' Catch shows it and the function ends with its default value, False.
        Try
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

            '------------------to Check Grid Values-----------------
            If dgv_LeaveBalance.Rows.Count <= 0 Then
                MessageBox.Show("No valid leave found for selected year, Either leave group not configured", "Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            '------------Encashment days--------------------
            If txt_leaveEncash.Text = " " Or CDbl(txt_leaveEncash.Text) = 0 Then
                MessageBox.Show(" Number of leave encashment day's is required!", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False

            End If
            '-----------Approver name(Required field)---------------
            If ModGeneral.IsInvalidField(ddl_ApprovedBy, ep, "Approved by is Required!", "Require!") = False Then
                Return False
            End If

            '---------Leave Type(Required field)-------------
            If strFormEntry.ToUpper = "LEAVE" And Not (strAutoProcess = "AUTOPROCESS") Then
                If ModGeneral.IsInvalidField(ddl_LeaveType, ep, "Leave Type is Required !", "Require!") = False Then
                    Return False
                End If

            End If

            Dim dte_FromDate, dte_ToDate As Date

            ' Both bounds come from the first balance row and are inclusive. A period running from
            ' the first day to the last day of a year accepts both of those days and rejects the
            ' day after.
            dte_FromDate = (Dt_EmpLeave_Dtl.Rows(0)("date_from").ToString)
            dte_ToDate = (Dt_EmpLeave_Dtl.Rows(0)("date_till").ToString)

            If dtpFrom.Value.Date < dte_FromDate.Date Or dtpFrom.Value.Date > dte_ToDate.Date Then
                MessageBox.Show(" Invalid date selection", "Verify date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' A new entry replaces no stored days, so nothing is added back to the balance.
            If blnNew Then dec_pre_TakenLeav = 0

            Dim dt_filterLev As DataTable
            Dim datViewSrchf1 As DataView
            datViewSrchf1 = Dt_EmpLeave_Dtl.Copy.DefaultView
            ' Single quotes are doubled so that a leave type name containing an apostrophe still
            ' forms a valid filter expression.
            datViewSrchf1.RowFilter = "leave_type ='" & ddl_LeaveType.Text.Trim.Replace("'", "''") & "'"
            dt_filterLev = datViewSrchf1.ToTable
            ' Refreshes intLeave_Id from the chosen type so that the stored procedure calls below
            ' use it.
            Get_Master_Id()
            Dim strEncashlleve, strMaxEncashInMonth, strMaxEncash_InYear As String
            Dim decCurrBalance, decBalAfterEncash As Decimal

            If dt_filterLev.Rows.Count > 0 Then
                strMaxEncashInMonth = dt_filterLev.Rows(0)("MaxEncashInMonth")
                strMaxEncash_InYear = dt_filterLev.Rows(0)("MaxEncash_InYear")
                strEncashlleve = dt_filterLev.Rows(0)("encashallowed")
                decCurrBalance = dt_filterLev.Rows(0)("current_balance")
                decBalAfterEncash = dt_filterLev.Rows(0)("bal_afterencash")

                ' All limit checks apply only when the chosen type allows encashment; any other
                ' type skips straight to the duplicate-month check.
                If strEncashlleve.ToUpper = "YES" Then
                    ' The entered text is compared numerically with the balance plus the days of
                    ' the row being edited. With a balance of 4 and an edited row of 2, up to 6
                    ' days pass and 7 is rejected.
                    If txt_leaveEncash.Text > decCurrBalance + dec_pre_TakenLeav Then
                        MessageBox.Show("Encash days exceeded, With current balance", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txt_leaveEncash.Focus()
                        Return False
                    End If
                    Dim dt_check As DataTable = New DataTable
                    Dim intKnown As Integer
                    Using objcommonencash1 As New BCLCommonMaster(m_Variable.G_ConString, "MAXENCASH_INMONTH", _strDbType, 1)
                        objDataSet = objcommonencash1.Execute_StoredProcedure(intEmpID.ToString, dtpFrom.Value, CDate("1900-01-01"), 1, _strDbType, intLeave_Id, "")
                        dt_check = objDataSet.Tables(0)
                    End Using

                    If dt_check.Rows.Count > 0 Then
                        intKnown = dt_check.Rows(0)("totalEncashInMonth")
                        ' Mode 1 returns the days already encashed in the selected month. The
                        ' known days plus the requested days must not exceed MaxEncashInMonth. For
                        ' example, with a maximum of 5 and 3 already encashed, a 3-day request
                        ' gives 6 and is rejected. A maximum of 0 or less skips this check. An edited
                        ' row of the same month is in the known days, so its stored days are taken out.
                        Dim decOwnDays As Decimal = 0
                        If Not blnNew AndAlso Dt_PrvLeavetaken.Rows.Count > 0 AndAlso Not IsDBNull(Dt_PrvLeavetaken.Rows(0)("encashment_date")) AndAlso CDate(Dt_PrvLeavetaken.Rows(0)("encashment_date")).ToString("yyyyMM") = dtpFrom.Value.ToString("yyyyMM") Then decOwnDays = dec_pre_TakenLeav
                        If strMaxEncashInMonth > 0 And intKnown - decOwnDays + txt_leaveEncash.Text > strMaxEncashInMonth Then
                            MessageBox.Show("Monthly encashment leave exceeded", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                    End If

                    Dim dt_check2 As DataTable = New DataTable
                    Dim intKnown2 As Integer
                    Using objcommonencash2 As New BCLCommonMaster(m_Variable.G_ConString, "MAXENCASH_INMONTH", _strDbType, 1)
                        ' Mode 2 returns TotalEncashtime for the employee, leave type and chosen
                        ' date. The request is refused only when that count exceeds
                        ' MaxEncash_InYear, so with a maximum of 2 a count of 2 passes and 3
                        ' fails. A maximum of 0 or less disables the check.
                        objDataSet = objcommonencash2.Execute_StoredProcedure(intEmpID.ToString, dtpFrom.Value, CDate("1900-01-01"), 2, _strDbType, intLeave_Id, "")
                        dt_check2 = objDataSet.Tables(0)
                    End Using

                    If dt_check2.Rows.Count > 0 Then
                        intKnown2 = dt_check2.Rows(0)("TotalEncashtime")
                        If strMaxEncash_InYear > 0 And intKnown2 > strMaxEncash_InYear Then
                            MessageBox.Show("Encashment leave frequency exceeded for current year", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                    End If
                    ' bal_afterencash is the balance that must remain after encashing. With a
                    ' current balance of 10, no edited row, 8 days requested and a minimum of 3,
                    ' only 2 would remain, so the request is rejected. A minimum of 0 or less
                    ' disables the check.
                    If decBalAfterEncash > 0 And decBalAfterEncash > (decCurrBalance + dec_pre_TakenLeav) - txt_leaveEncash.Text Then
                        MessageBox.Show("Yearly encashment leave balance is not sufficient", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                End If

            End If
            Using Objcommon As New BCLCommonMaster(m_Variable.G_ConString, "LEAVE_ENCASHMENT", _strDbType, 1)
                ' The server-side check receives the record id, the employee, dtp_date and the
                ' leave id, and a True result blocks a second encashment in the same month.
                If (Objcommon.IsAlreadyDate(intMaxId, intEmpID, "validate_encash", dtp_date, CDate("1900-01-01"), _strDbType, intLeave_Id)) Then
                    MessageBox.Show("Employee already encash the leave  in this Month, Please select another month", "Duplicate Assignment", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End Using
            Return True


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    '---------------------code to get Selected Combo Master Id's------------

    Private Sub Get_Master_Id()
        Try


            ' Ids are found by matching the text shown in each combo against its source table.
            ' When nothing matches, the id keeps its previous value.
            Dim drCombo As DataRow()


            '------------------Approved Id-----------------
            drCombo = Dt_ApprovalCombo.Select("name='" & ddl_ApprovedBy.Text.Trim.Replace("'", "''") & "'")
            If drCombo.Length > 0 Then
                intApproval_Id = Integer.Parse((drCombo(0).Item("id")))
            End If

            '--------------Leave Type Id---------------

            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                ' The leave id is looked up only for leave kinds; on-duty kinds keep whatever
                ' value was set before.
                drCombo = Dt_EmpLeave_Dtl.Select("leave_type='" & ddl_LeaveType.Text.Trim.Replace("'", "''") & "'")
                If drCombo.Length > 0 Then
                    intLeave_Id = Integer.Parse(drCombo(0).Item("leave_id"))
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    'Function for ADD New Leave Entry
    'Param : Nil
    Function AddLeaveEntry() As Boolean
        ' Builds one row in the empty Master_info table from GetNewMasterDS and inserts it. On
        ' success it returns True and logs. For leave kinds a failed insert throws, and the Catch
        ' shows the error, logs Failed and returns False. For on-duty kinds a failed insert simply
        ' returns False.
        Try
            Get_Master_Id()
            Using objcommon As New BCLCommonMaster(m_Variable.G_ConString, "LEAVE_ENCASHMENT", _strDbType, 1)

                objDataSet = objcommon.GetNewMasterDS
                Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow
                ' The id is fetched again at insert time instead of reusing the one fetched in
                ' Load.
                intMaxId = LoadMaxID()
                dr("sno_id") = intMaxId
                dr("emp_id") = intEmpID

                If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Then
                    dr("leave_id") = intLeave_Id
                    dr("leave_group") = intLeavGroup
                ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Then
                    ' On-duty kinds store a fixed leave_id and group 0 instead of the combo
                    ' selection.
                    dr("leave_id") = 1006
                    dr("leave_group") = 0
                End If

                dr("att_month") = dtp_date
                dr("approval_id") = intApproval_Id
                dr("encash_days") = txt_leaveEncash.Text
                dr("remarks") = (Trim(txtRemark.Text.Trim))
                ' The start of the balance period is stored as the year of the encashment, taken
                ' as text from the first balance row.
                dr("for_year") = Dt_EmpLeave_Dtl.Rows(0)("date_from").ToString
                dr("cdate") = Date.Now
                dr("cuser") = m_Variable.intGlobalUserID
                dr("leave_tag") = "LEAVE"
                ' Each insert gets a fresh tran_id, fetched separately from sno_id.
                dr("tran_id") = GetMaxTranId()

                objDataSet.Tables("Master_info").Rows.Add(dr)
                If Not objcommon.AddMaster(objDataSet, _strDbType) Then
                    If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                        Throw New Exception("Insert Leave Encashment Failed")
                    End If
                Else
                    AddLeaveEntry = True
                    ' The inserted table is logged as the new image; there is no prior image for
                    ' an insert.
                    Call Transaction_log(intEmpID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Master_info"), Nothing, Nothing, _strDbType)

                End If

            End Using


        Catch ex As Exception
            ShowErrorMessage(ex)
            Call Transaction_log(intEmpID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), Nothing, Nothing, _strDbType)
        End Try
    End Function
    'Function for MODIFY Leave Entry
    Function UpdateLeaveEntry() As Boolean
        Try

            ' Same row layout as the insert, except that sno_id is the intMaxId of the history row
            ' entered, so a row must be entered before saving. pre_taken carries that row's old
            ' days, and mdate and muser replace cdate, cuser and tran_id.
            Get_Master_Id()

            Using objcommon As New BCLCommonMaster(m_Variable.G_ConString, "LEAVE_ENCASHMENT", _strDbType, 1)

                objDataSet = objcommon.GetNewMasterDS
                Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow
                dr("sno_id") = intMaxId
                dr("emp_id") = intEmpID

                If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Then
                    dr("leave_id") = intLeave_Id
                    dr("leave_group") = intLeavGroup
                ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Then
                    dr("leave_id") = 1006
                    dr("leave_group") = 0
                End If

                dr("att_month") = dtp_date
                dr("approval_id") = intApproval_Id
                dr("encash_days") = txt_leaveEncash.Text
                dr("remarks") = (Trim(txtRemark.Text.Trim))
                dr("for_year") = Dt_EmpLeave_Dtl.Rows(0)("date_from").ToString
                dr("pre_taken") = dec_pre_TakenLeav
                dr("mdate") = Date.Now
                dr("muser") = m_Variable.intGlobalUserID

                objDataSet.Tables("Master_info").Rows.Add(dr)

                If Not objcommon.UpdateMaster(objDataSet, _strDbType) Then
                    If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                        Throw New Exception("Update Leave Encashment Failed")
                    End If

                Else
                    UpdateLeaveEntry = True
                    ' Dt_PrvLeavetaken, the copy taken in CellEnter, is logged as the prior image
                    ' next to the new row.
                    Call Transaction_log(intEmpID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Master_info"), Dt_PrvLeavetaken, Nothing, _strDbType)

                End If
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
            Call Transaction_log(intEmpID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), Dt_PrvLeavetaken, Nothing, _strDbType)
        End Try

    End Function


    'Function Called when Clicked on Exit Button
    'Close the Form
    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    'Initializing the form's value & Controls
    Public Sub New()

        ' Raised before InitializeComponent so that change handlers firing while controls are set
        ' up return early.
        blnDataLoad = True
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler btn_Save.Click, AddressOf btn_Save_Click
    End Sub
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, _
                   Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal FORMENTRY As String = "LEAVE", _
                   Optional ByVal start_date As Date = Nothing, Optional ByVal End_date As Date = Nothing, Optional ByVal strSelectedEmpNm As String = "", _
                    Optional intLeaveGrp_Id As Integer = 0, Optional strDbType As String = "SQL")

        strCallType = CallType
        intEmpID = intMst_Id
        _strDbType = strDbType
        Dt_SelectedMaster = Dt_Selected_Record
        strFormEntry = FORMENTRY
        strFormHeader = frmHeaderName

        ' The employee name, and for LEAVE the leave group, come from the first selected row when
        ' one is passed.
        If Not Dt_SelectedMaster Is Nothing Then
            If Dt_SelectedMaster.Rows.Count > 0 Then
                If strFormEntry.ToUpper = "LEAVE" Then
                    intLeavGroup = Dt_Selected_Record.Rows(0).Item("leave_group")
                End If
                strEmpName = Dt_Selected_Record.Rows(0).Item("Employee Name")
            End If
        End If
        blnDataLoad = True

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The FROM_EMP kinds take the date, name and group from the arguments instead. dtpFrom can
        ' be set only here, after InitializeComponent has created it.
        If strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Then
            dtpFrom.Value = start_date
            strEmpName = strSelectedEmpNm
            intLeavGroup = intLeaveGrp_Id
        End If
        ' Add any initialization after the InitializeComponent() call.
        AddHandler btn_Save.Click, AddressOf btn_Save_Click
    End Sub
    Private Sub dgv_LeaveTaken_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_LeaveTaken.CellEnter
        Try
            ' Skipped while data loads and in NEW mode, so entering a grid cell does not overwrite
            ' a new entry.
            If blnDataLoad = True Or blnNew = True Then Exit Sub
            ' Null cells fall back to 0, an empty string or the first day of 1900, so the editors
            ' always receive a value.
            intMaxId = IIf(IsDBNull(dgv_LeaveTaken.Item("sno_id", e.RowIndex).Value), 0, dgv_LeaveTaken.Item("sno_id", e.RowIndex).Value)
            dec_pre_TakenLeav = IIf(IsDBNull(dgv_LeaveTaken.Item("encash_days", e.RowIndex).Value), 0, dgv_LeaveTaken.Item("encash_days", e.RowIndex).Value)
            txt_leaveEncash.Text = IIf(IsDBNull(dgv_LeaveTaken.Item("encash_days", e.RowIndex).Value), 0, dgv_LeaveTaken.Item("encash_days", e.RowIndex).Value)
            dtpFrom.Value = IIf(IsDBNull(dgv_LeaveTaken.Item("encashment_date", e.RowIndex).Value), "01/01/1900", dgv_LeaveTaken.Item("encashment_date", e.RowIndex).Value)
            ddl_LeaveType.Text = IIf(IsDBNull(dgv_LeaveTaken.Item("leave_type", e.RowIndex).Value), "", dgv_LeaveTaken.Item("leave_type", e.RowIndex).Value)
            ddl_ApprovedBy.Text = IIf(IsDBNull(dgv_LeaveTaken.Item("approval", e.RowIndex).Value), "", dgv_LeaveTaken.Item("approval", e.RowIndex).Value)
            txtRemark.Text = IIf(IsDBNull(dgv_LeaveTaken.Item("remarks", e.RowIndex).Value), "", dgv_LeaveTaken.Item("remarks", e.RowIndex).Value)

            Dim dt_selected As New DataTable
            ' Filtering a copy leaves the grid's own view untouched. The resulting table is a
            ' separate snapshot, so later reloads of Dt_EmpLeave_Taken do not change the prior
            ' image.
            dt_selected = Dt_EmpLeave_Taken.Copy
            dt_selected.DefaultView.RowFilter = "sno_id=" & intMaxId & ""
            Dt_PrvLeavetaken = dt_selected.DefaultView.ToTable
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_LeaveMonth()
        Try
            If Dt_MonthCombo.Rows.Count > 0 Then
                ddl_month.Items.Clear()
                ' CInt throws when the year text is empty, and the Catch then shows the error.
                intYear = CInt(ddl_Year.Text.Trim)
                ' Keeps the months of the chosen year plus the All row, whose LYear is 0.
                Dt_MonthCombo.DefaultView.RowFilter = "LYear=" + intYear.ToString + " or LYear=0 "
                ddl_month.SourceDataTable = Dt_MonthCombo.DefaultView.ToTable
                ' Tries to select the month named after the current month.
                If ddl_month.Items.Count > 0 Then ddl_month.SelectedValue = Date.Today.ToString("MMMM")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_LeaveTaken()

        Try
            Dim DrMonth As DataRow()
            intMonth = 0
            If Dt_MonthCombo.Rows.Count > 0 Then
                ' The month number is found by its name. When the name is not found, or is All,
                ' intMonth stays 0.
                DrMonth = Dt_MonthCombo.Select("MName='" & ddl_month.Text.Trim & "'")

                If DrMonth.Length > 0 Then
                    intMonth = Integer.Parse(DrMonth(0).Item("LMonth"))
                End If
                ' Empty year text becomes 0, which matches no stored year.
                intYear = Integer.Parse(IIf(ddl_Year.Text.Trim = "", "0", ddl_Year.Text.Trim))

                ' Month 0 shows the whole year. For example, year y and month 3 give the filter
                ' LYear=y and LMonth=3.
                If intMonth = 0 Then
                    Dt_EmpLeave_Taken.DefaultView.RowFilter = "LYear=" & intYear.ToString & ""
                Else
                    Dt_EmpLeave_Taken.DefaultView.RowFilter = "LYear=" + intYear.ToString + " and LMonth=" + intMonth.ToString & " "
                End If
                ' Binding to DefaultView makes the grid show only the filtered rows.
                dgv_LeaveTaken.DataSource = Dt_EmpLeave_Taken.DefaultView
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both the index and the text events are handled, so one change can run the refill twice. The
    ''' months are rebuilt before the history is refiltered.
    ''' </summary>
    Private Sub ddl_Year_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Year.SelectedIndexChanged, ddl_Year.TextChanged
        Try
            If blnDataLoad = True Then Exit Sub
            Fill_LeaveMonth()
            Fill_LeaveTaken()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ddl_month_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_month.SelectedIndexChanged, ddl_month.TextChanged
        Try
            If blnDataLoad = True Then Exit Sub
            Fill_LeaveTaken()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        Try

            ' Deletes the record identified by intMaxId, which is the history row last entered.
            If MessageBox.Show("Are you sure to delete selected record", "Delete Selected Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Using objcommon As New BCLCommonMaster(m_Variable.G_ConString, "LEAVE_ENCASHMENT", _strDbType, 1)
                    objcommon.DeleteMaster(intMaxId.ToString, Date.Now.Date, intMaxId.ToString, _strDbType)
                End Using

                If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                    ' For leave kinds the employee's leave is updated with the deleted row's days,
                    ' and the balance grid is reloaded to show the change.
                    UpdateEmpLeave()
                    Fill_DataGrid()
                    Call Transaction_log(intMaxId, "DELETE", "Leave Entry", Me.Name.ToString, "Success", "", Nothing, Nothing, Nothing, _strDbType)
                ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                    Call Transaction_log(intMaxId, "DELETE", "On Duty Entry", Me.Name.ToString, "Success", "", Nothing, Nothing, Nothing, _strDbType)
                End If
                ' Reprocesses attendance from the chosen date up to today. Any failure there is
                ' shown without stopping the grid reload below.
                Try
                    Using objComm As New BCLCommonMaster(m_Variable.G_ConString, "ATTENDANCE_PROCESS_BYID", _strDbType, 1)
                        Dim blnSuccess As Boolean = objComm.DML_Punch(intEmpID, dtpFrom.Value.Date, Now.Date, _strDbType, 0)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                FillGrid_LeaveTaken()
                ' The history table is reloaded and its pending changes accepted before the grid
                ' regains focus.
                Dt_EmpLeave_Taken.AcceptChanges()
                dgv_LeaveTaken.Focus()

                ' With no rows left there is nothing to modify, so Save is turned off.
                If dgv_LeaveTaken.Rows.Count = 0 Then btn_Save.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub UpdateEmpLeave()
        Try
            Get_Master_Id()

            ' Sends a row keyed by intMaxId with the leave id and pre_taken, the days of the
            ' deleted record. The error is rethrown after being shown, so the delete handler's
            ' Catch reports it again and skips the balance reload, the log and the grid refresh.
            Using objcommon As New BCLCommonMaster(m_Variable.G_ConString, "UPDATE_EMP_LEAVE", _strDbType, 1)
                objDataSet = objcommon.GetNewMasterDS

                Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow
                dr("id") = intMaxId
                dr("employee_id") = intEmpID
                dr("leave_id") = intLeave_Id
                dr("pre_taken") = dec_pre_TakenLeav
                objDataSet.Tables("Master_info").Rows.Add(dr)

                If Not objcommon.UpdateMaster(objDataSet, _strDbType) Then
                    Throw New Exception("Update Emp Leave Failed")
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            Throw
        End Try
    End Sub
    Private Sub dtpFrom_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter moves focus to the next control, as Tab does.
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    'Code for Border FOR WINDOW FORMS
    'Paint the Form with Border
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctrl As Control = DirectCast(sender, Control)
        If ctrl.Name = Me.Name Then
            ' The rectangle is drawn one pixel inside the width and height, because DrawRectangle
            ' covers width plus one pixels and the right and bottom edges would otherwise fall
            ' outside the form. Child controls that raise paint are not outlined.
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    'Refresh the Paint on resize of Form
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        ' Invalidating the whole form on resize repaints the border fully rather than only the
        ' newly exposed strip.
        MyBase.Invalidate()
    End Sub
    'End code for Border FOR WINDOW FORMS

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub ddl_ApprovedBy_TextChanged(sender As Object, e As EventArgs) Handles ddl_ApprovedBy.TextChanged
        ' An empty approver text is reset to the first approver, so the field does not stay blank.
        If ddl_ApprovedBy.Text = "" Then ddl_ApprovedBy.SelectedIndex = 0
    End Sub

End Class
