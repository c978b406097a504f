' Lets a user create, edit or view an employee group: attendance rules with per-rule numeric
' values and deduction choices, first and second weekly offs, an applicable date, an
' attendance-month start day, a probation period, an overtime option and auto-shift settings. Load
' picks the mode from the call type, seeds category_rules when that lookup reports nothing, and
' fills the rules grid and a six-row second-weekly-off grid through BCLCommonMaster, locking cells
' by rule id. Saving runs CheckControl first; the other writers run only after AddCategoryMaster
' succeeds, all under the same id and applicable date. Fields such as intCate_ID, date_Applicable,
' Dt_Rules_List and tempDt carry state between these steps, so their call order matters.
Imports BCLWorkforce
Public Class frm_CategoryMaster
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reused by Add_WeeklyOff_II to hold the empty dataset that each new second-weekly-off row is
    ''' added to.
    ''' </summary>
    Dim objDataSet As DataSet
    Dim strCallType, strFormHeader, strNewText, strDedValue, strDatabaseType As String
    Dim blnNew, blnEdit, blnDataLoad As Boolean
    ''' <summary>
    ''' i, intApplied and intRuleId are class-level and shared by several loops (Fill_DataGrid,
    ''' Disable_DataGrid, CheckControl, Add_WeeklyOff_II), so each loop overwrites whatever the
    ''' previous one left. intCate_ID is the group id that every read, delete and insert uses.
    ''' </summary>
    Dim intCate_ID, i, intApplied, intRuleId, intTimeValue As Integer
    ''' <summary>
    ''' The record passed in for MODIFY and VIEW. Fill_Data reads only its first row, and the
    ''' transaction log receives it as the prior state.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' Dt_Fill_Rules is the table read from the database. Dt_Rules_List is a copy of it bound to
    ''' the rules grid, so grid edits land in the copy, and CheckControl and AddCategoryMaster read
    ''' their values from it.
    ''' </summary>
    Dim Dt_Fill_Rules, Dt_Rules_List As New DataTable
    ''' <summary>
    ''' Dt_Weekly_Off is built in memory, not read from the database; it backs the second-weekly-off
    ''' grid. The other three hold stored week, overtime and auto-shift rows for the group.
    ''' </summary>
    Dim Dt_Weekly_Off, Dt_Fill_WO_II, DT_OTOption, DT_AutoShift As New DataTable
    ''' <summary>
    ''' Filled by AddCategoryMaster and then reused by AddCategoryMaster_Tra, so the second call
    ''' only has the right rows if it comes after the first.
    ''' </summary>
    Dim tempDt As New DataTable
    Private strQuery As String
    ''' <summary>
    ''' Deduction choices for the rules grid's Deduct As combo. Fill_ArrList must run before
    ''' Fill_DataGrid builds that combo.
    ''' </summary>
    Private Arr As New ArrayList
    ''' <summary>
    ''' Day statuses for the Status combo of the second-weekly-off grid.
    ''' </summary>
    Private ArrDay_Status As New ArrayList

    ''' <summary>
    ''' Holds the editing control of the rules grid while a cell in column index 5 is being edited,
    ''' so the digits-only key filter can be attached to it.
    ''' </summary>
    Dim TxtBox As New TextBox
    ''' <summary>
    ''' Applicable date of the loaded record. FillApply_WeeklyOff reads week rows under it, and
    ''' UpdateCategoryMaster compares it with the date picker to decide whether the old week rows
    ''' are deleted.
    ''' </summary>
    Dim date_Applicable As DateTime
    ''' <summary>
    ''' Progress window shown while default rules are inserted and while attendance is processed.
    ''' </summary>
    Private df As MyProgress
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Only stores the arguments; Load reads them. CallType is "NEW", "MODIFY" or "VIEW" in any
    ''' letter case. intMst_Id is replaced by LoadMaxID in NEW mode. strDbtype ("SQL", "ACCESS",
    ''' "ORACLE" or another value) chooses the date-literal and delete-query syntax used when
    ''' saving.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")

        ' This call is required by the designer.
        strCallType = CallType
        ' Text shown as the initial group name in NEW mode.
        strNewText = strAddText
        intCate_ID = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'ReleaseCapture and SendMessage are unmanaged code in Windows DLLs that allow 
    'us to move the form without a title bar as if the title bar were there.
    'We simulate a press on the TitleBar by passing SendMessage and wParam
    'WM_NCLBUTTONDOWN the message recognized by Windows for mouse down event on the titlebar
    'HT_CAPTION the wParam to notify our intention.   
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" _
    (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As _
     Int32) As Int32
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2

    ''' <summary>
    ''' The call order in each branch is required. Fill_ArrList must come before Fill_DataGrid,
    ''' which uses Arr for its combo. blnNew and blnEdit must be set before Fill_DataGrid, which
    ''' branches on them. Fill_Data sets date_Applicable before FillApply_WeeklyOff reads it.
    ''' Fill_Weekly_OffGrid must build the six week rows before FillApply_WeeklyOff ticks them.
    ''' </summary>
    Private Sub frm_CategoryMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = strFormHeader
            ModTheme.Apply_theme(Me)
            ' A zero result from the CATE_RULES lookup is taken to mean there are no rule
            ' definitions yet, so the default set is inserted before the grid is filled from it.
            If IsExist_CateRules() = 0 Then
                Call Insert_CategoryRules()
            End If
            Call Fill_ArrList()
            ' The mode test ignores case. A call type matching none of the three branches leaves
            ' the form unfilled, apart from the wizard and border handling below.
            If strCallType.ToUpper = "NEW" Then

                blnNew = True
                blnEdit = False

                ' NEW mode clears the form's controls first, so that the default selections set
                ' below are the starting state.
                Call ModGeneral.Clear_Control(Me)
                'showing rule in datagrid
                Call Fill_DataGrid()
                Call Fill_Weekly_OffGrid()
                ' Read here only so that a value is held while the form is open; btn_Save_Click
                ' reads the id again just before inserting.
                intCate_ID = LoadMaxID()

                txt_CategoryName.Text = strNewText
                txt_CategoryName.Focus()

                ' Index 7 of the second weekly-off list is the "none" entry, as the
                ' SelectedIndexChanged handler treats it. Setting it here raises that handler,
                ' which disables the week grid until a second weekly off is chosen.
                ddl_WeeklyOff_I.SelectedIndex = 0
                ddl_WeeklyOff_II.SelectedIndex = 7
                rbtn_Work_ShiftHr.Checked = True
                ddl_AutoShift.SelectedIndex = 1
            ElseIf strCallType.ToUpper = "MODIFY" Then
                ' Unlike NEW, MODIFY loads the saved weekly-off weeks, overtime option and
                ' auto-shift settings on top of the defaults that Fill_Weekly_OffGrid creates.
                Call Fill_Data()
                blnNew = False
                blnEdit = True
                Call Fill_DataGrid()
                Call Fill_Weekly_OffGrid()
                Call FillApply_WeeklyOff()
                Call Fill_OTOption()
                Call Fill_AutoShift()
                txt_CategoryName.Focus()

            ElseIf strCallType.ToUpper = "VIEW" Then
                ' In VIEW mode blnNew and blnEdit both stay False, so Fill_DataGrid reads the
                ' stored rules but skips per-cell locking and makes the whole grid read-only
                ' instead.
                Call Fill_Data()
                Call Fill_DataGrid()
                Call Fill_Weekly_OffGrid()
                Call FillApply_WeeklyOff()
                Call Fill_OTOption()
                Call Fill_AutoShift()
                Call ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
                dgv_WeeklyII_Status.ReadOnly = True

                ddl_WeeklyOff_I.Enabled = False
                ddl_WeeklyOff_II.Enabled = False
                ddl_AutoShift.Enabled = False
            End If
            ' In wizard mode the border painting is not hooked up and the Save and Exit buttons
            ' are hidden. The header drag handler also exits in that mode.
            If Not m_Variable.blnWizardOn Then
                AddHandler Me.Paint, AddressOf BorderPaint
                ' Resize has an EventArgs signature, so the private Invalidate overload adapts it
                ' and repaints the drawn border at the new size.
                AddHandler Me.Resize, AddressOf Me.Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts 18 default rule rows with ids and display positions 1 to 18, all unapplied with time
    ''' value 0 and an empty deduction. Each statement runs on its own BCLCreateDatabase instance; a
    ''' failing insert shows its message and the loop goes on with the next, so a partial set can
    ''' remain. The progress window is closed on both the normal and the error path.
    ''' </summary>
    Private Sub Insert_CategoryRules()
        Dim i As Integer
        Try
            df = New MyProgress()
            df.show_data("Please Wait ...Loading") 'Show My Progress
            Dim arr_Rule As New ArrayList
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (1,1,0,'Duplicate Check Minute', 0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (2,2,0,'Consider Last IN Punch as Missed Punch', 0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (3,3,0,'Consider (Weekly-Off/Holiday) as Absent, if Absent before and after (Weekly-Off/Holiday) ', 0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (4,4,0,'Minimum Working Period to Calculate OT (in Minute)', 0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (7,7,0,'Deduct Break Time from working Hours',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (10,10,0,'Treat as HalfDay Absent,If Person is Late more than (in Days)',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (11,11,0,'Treat as FullDay Absent,If Person is Late more than (in Days)',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (12,12,0,'Maximum Late Allowed (in Minute)',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (14,14,0,'Eligible for (Weekly-Off/Holiday), Present(Days), in a Week',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (17,17,0,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',0,'')")
            arr_Rule.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (18,18,0,'For Night Shift-Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',0,'')")

            For i = 0 To arr_Rule.Count - 1
                Dim str_Transaction As String = arr_Rule.Item(i)
                ' The connection type here is the literal "SQL", whatever strDatabaseType holds.
                Using ObjDb As New BCLWorkforce.BCLCreateDatabase(m_Variable.G_ConString, "SQL")
                    Try
                        ObjDb.ExecuteQry(str_Transaction, "SQL")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            Next
            df.Close()
            df.Dispose()
        Catch ex As Exception
            df.Close()
            df.Dispose()
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Asks BCLCommonMaster for the CATEGORY master id. An exception is shown in a message box and
    ''' the function returns 0.
    ''' </summary>
    Function LoadMaxID() As Integer
        Using objCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CATEGORY", strDatabaseType, 1)
            Try
                LoadMaxID = objCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' The same id lookup against CATE_RULES. Load treats a result of 0, including the 0 returned
    ''' after a caught exception, as "no rules yet".
    ''' </summary>
    Function IsExist_CateRules() As Integer
        Using objCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CATE_RULES", strDatabaseType, 1)
            Try
                IsExist_CateRules = objCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Copies the first row of Dt_SelectedMaster into the header controls. An empty table leaves
    ''' the controls unchanged. Only remarks is converted with ToString, so a null in another column
    ''' raises an error that the Catch shows.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_CategoryName.Text = Dt_SelectedMaster.Rows(0).Item("name")
                ddl_WeeklyOff_I.Text = Dt_SelectedMaster.Rows(0).Item("first_weekly_off")
                ddl_WeeklyOff_II.Text = Dt_SelectedMaster.Rows(0).Item("second_weekly_off")
                dtp_Applicable.Text = Dt_SelectedMaster.Rows(0).Item("applicable_date")
                txt_Remarks.Text = Dt_SelectedMaster.Rows(0).Item("remarks").ToString
                ' Stored separately from the picker so that a later change to the picker can be
                ' detected in UpdateCategoryMaster.
                date_Applicable = Dt_SelectedMaster.Rows(0).Item("applicable_date")
                dtp_DayFrom.Text = Dt_SelectedMaster.Rows(0).Item("att_start_date")
                ' The end of the attendance month is the start day plus one month minus one day; a
                ' start on the 10th of one month ends on the 9th of the next.
                ' dtp_DayFrom_ValueChanged applies the same formula when the start changes.
                dtp_DayTill.Text = dtp_DayFrom.Value.Date.AddMonths(1).AddDays(-1)
                txt_ProbationPeriod.Text = Dt_SelectedMaster.Rows(0).Item("probation_month")

            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Cleared first so that repeated calls do not duplicate the four deduction choices.
    ''' </summary>
    Private Sub Fill_ArrList()
        Arr.Clear()
        Arr.Add("Full Day")
        Arr.Add("Half Day")
        Arr.Add("Absent")
        Arr.Add("Leave")
    End Sub
    ''' <summary>
    ''' Fills the rules grid. NEW reads the template rule list with GetMaster(0), while MODIFY and
    ''' VIEW read this group's stored rules. In NEW and MODIFY it then locks cells by rule id.
    ''' blnDataLoad is True while this runs, so the CellValueChanged and dirty-state handlers ignore
    ''' the values set here.
    ''' </summary>
    Private Sub Fill_DataGrid()
        Try
            blnDataLoad = True
            If blnNew Then
                Using objcategoryMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CATEGORY_ID", strDatabaseType, 1)
                    Dt_Fill_Rules = objcategoryMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                    Dt_Rules_List = Dt_Fill_Rules.Copy
                End Using
            Else    'blnEdit
                Using objcategoryMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CATEGORY_ID", strDatabaseType, 1)
                    Dt_Fill_Rules = objcategoryMaster.GetMasterById(intCate_ID, "01/01/1900", strDatabaseType, 0).Tables("Master_info")
                    Dt_Rules_List = Dt_Fill_Rules.Copy
                End Using
            End If

            ' The source is set to Nothing first so the grid drops its old binding before taking
            ' the new copy.
            dgv_RulesList.DataSource = Nothing
            dgv_RulesList.DataSource = Dt_Rules_List
            '     | disp_pos | applied     | name |  remarks
            dgv_RulesList.CreateTextBox("id", "id", 0, True, False)
            dgv_RulesList.CreateTextBox("disp_pos", "Rule No.", 60, True, True)
            dgv_RulesList.CreateTextBox("rule_id", "rule_id", 0, True, False)
            dgv_RulesList.CreateCheckBox("applied", "Select", 50, False, True, False, False)
            dgv_RulesList.CreateTextBox("rule_name", "Rule Name", 110, True, True)
            dgv_RulesList.CreateTextBox("time_value", "Numeric", 60, False, True)
            dgv_RulesList.CreateCombo("deduct_value", "Deduct As", Arr, 80, False, True)
            dgv_RulesList.Columns("rule_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_RulesList.AllowUserToAddRows = False
            dgv_RulesList.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_RulesList.MultiSelect = False
            ' The rule-id groups below must match Disable_DataGrid and CheckControl. Ids 2, 3, 7,
            ' 19-21 and 25-27 allow neither a number nor a deduction. Ids 15 and 16 take only a
            ' deduction. Ids 1, 4-6, 8, 9, 12-14, 17, 18, 22 and 28 take only a number. Ids 10,
            ' 11, 23 and 24 keep both cells editable.
            If blnNew Or blnEdit Then
                For i = 0 To dgv_RulesList.Rows.Count - 1
                    ' IIf evaluates both branches, but ToString on a DBNull value returns an empty
                    ' string, so the unused branch does not throw. A null rule_id becomes 0 and
                    ' matches no group.
                    intRuleId = CInt(IIf(IsDBNull(dgv_RulesList.Item("rule_id", i).Value), 0, dgv_RulesList.Item("rule_id", i).Value.ToString().Trim))
                    'Grey Color Selected by default & not Selected  intRuleId=2,3,7,19,20,21,25,26,27
                    If (intRuleId = 2 Or intRuleId = 3 Or intRuleId = 7 Or intRuleId = 19 Or intRuleId = 20 Or intRuleId = 21 Or intRuleId = 25 Or intRuleId = 26 Or intRuleId = 27) Then
                        dgv_RulesList.Item("time_value", i).Style.ForeColor = Color.LightGray
                        dgv_RulesList.Item("time_value", i).Style.BackColor = Color.LightGray
                        dgv_RulesList.Rows(i).Cells("time_value").ReadOnly = True
                        dgv_RulesList.Item("time_value", i).Style.SelectionForeColor = System.Drawing.Color.Transparent
                        dgv_RulesList.Item("deduct_value", i).Value = ""
                        dgv_RulesList.Item("deduct_value", i).Style.BackColor = Color.LightGray
                        dgv_RulesList.Rows(i).Cells("deduct_value").ReadOnly = True
                        ' Rule 2 is the only one forced on: its checkbox is set to 1 and made
                        ' read-only, and the whole row is greyed.
                        If intRuleId = 2 Then  'grey color only on 2nd rule 
                            dgv_RulesList.Rows(i).DefaultCellStyle.BackColor = Color.LightGray
                            dgv_RulesList.Rows(i).Cells("applied").ReadOnly = True
                            dgv_RulesList.Item("applied", i).Value = 1
                        End If
                    End If

                    If intRuleId = 15 Or intRuleId = 16 Then
                        dgv_RulesList.Item("time_value", i).Style.ForeColor = Color.LightGray
                        dgv_RulesList.Item("time_value", i).Style.BackColor = Color.LightGray
                        dgv_RulesList.Rows(i).Cells("time_value").ReadOnly = True
                        dgv_RulesList.Item("time_value", i).Style.SelectionForeColor = System.Drawing.Color.Transparent
                    End If

                    If (intRuleId = 1 Or intRuleId = 4 Or intRuleId = 5 Or intRuleId = 6 Or intRuleId = 8 Or intRuleId = 9 Or _
                        intRuleId = 12 Or intRuleId = 13 Or intRuleId = 14 Or intRuleId = 17 Or intRuleId = 18 Or intRuleId = 22 Or intRuleId = 28) Then
                        dgv_RulesList.Item("deduct_value", i).Value = ""
                        dgv_RulesList.Item("deduct_value", i).Style.BackColor = Color.LightGray
                        dgv_RulesList.Rows(i).Cells("deduct_value").ReadOnly = True
                    End If
                Next
            Else
                dgv_RulesList.ReadOnly = True
            End If

            ' Sorting is turned off so that rows stay in the stored display order.
            For Each C As DataGridViewColumn In dgv_RulesList.Columns
                C.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Cleared only on success; if an exception is caught above, blnDataLoad stays True and
            ' the grid change handlers keep ignoring edits.
            blnDataLoad = False

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub
    ' loading for all master
    Private Sub Fill_Weekly_OffGrid()
        Try

            ' Appends to the list without clearing it, so the status combo shows three choices the
            ' first time this runs. Load calls it once in each mode.
            ArrDay_Status.Add("Full Day")
            ArrDay_Status.Add("Half Day")
            ArrDay_Status.Add("Qtr Day")

            ' Rows are cleared, but the three columns are added on each call.
            Dt_Weekly_Off.Clear()

            Dim tempColl As New DataColumn(("chk"), Type.GetType("System.Int32"))
            tempColl.AllowDBNull = True
            Dt_Weekly_Off.Columns.Add(tempColl)

            tempColl = New DataColumn(("week_no"), Type.GetType("System.String"))
            tempColl.AllowDBNull = True
            tempColl.MaxLength = 10
            Dt_Weekly_Off.Columns.Add(tempColl)

            tempColl = New DataColumn(("Day_status"), Type.GetType("System.String"))
            tempColl.AllowDBNull = True
            tempColl.MaxLength = 20
            Dt_Weekly_Off.Columns.Add(tempColl)
            Dim objrow As DataRow
            dgv_WeeklyII_Status.DataSource = Dt_Weekly_Off
            ' Column widths work out as 360/8 = 45, 400/8 = 50 and 640/8 = 80.
            dgv_WeeklyII_Status.CreateCheckBox("chk", "Select", 360 / 8, False, True, False, False)
            dgv_WeeklyII_Status.CreateTextBox("week_no", "Week", 400 / 8, True, True)
            dgv_WeeklyII_Status.CreateCombo("Day_status", "Status", ArrDay_Status, 640 / 8, False, True)
            ' Builds six rows, weeks "1" to "5" and "Last", all unticked with status "Full Day".
            ' CheckControl sums chk over these rows, and Add_WeeklyOff_II reads them when saving.
            For j As Integer = 1 To 6
                objrow = Dt_Weekly_Off.NewRow
                objrow("chk") = 0
                If j = 6 Then
                    objrow("week_no") = "Last"
                Else
                    objrow("week_no") = j.ToString
                End If

                objrow("Day_status") = "Full Day"
                Dt_Weekly_Off.Rows.Add(objrow)
            Next
            ' Accepting the generated rows marks them unchanged, so only user edits show as
            ' modifications.
            Dt_Weekly_Off.AcceptChanges()
            dgv_WeeklyII_Status.Refresh()
            dgv_WeeklyII_Status.Columns("Day_status").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Reads the stored second-weekly-off rows for this group and date_Applicable, so Fill_Data
    ''' must run first. Each stored week_no is compared, trimmed and case-insensitively, with every
    ''' grid row; a match ticks the row and copies its day status. Stored weeks with no matching
    ''' text are skipped.
    ''' </summary>
    Private Sub FillApply_WeeklyOff()
        Try
            Using objWeekly_Off As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "WO_II", strDatabaseType, 1)
                Dt_Fill_WO_II = objWeekly_Off.GetMasterById(intCate_ID, date_Applicable, strDatabaseType, 0).Tables("Master_info")
            End Using
            If dgv_WeeklyII_Status.Rows.Count > 0 Then
                For n As Integer = 0 To Dt_Fill_WO_II.Rows.Count - 1
                    For i As Integer = 0 To dgv_WeeklyII_Status.Rows.Count - 1
                        If dgv_WeeklyII_Status.Item("week_no", i).Value.ToString.ToLower.Trim = Dt_Fill_WO_II.Rows(n)("week_no").ToString.Trim.ToLower.Trim Then
                            dgv_WeeklyII_Status.Item("chk", i).Value = 1
                            dgv_WeeklyII_Status.Item("Day_status", i).Value = Dt_Fill_WO_II.Rows(n)("Day_status").ToString
                        End If
                    Next
                Next

            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The three rows read here map by position to the out-time, working-hours and early/late radio
    ''' buttons, the same options Add_OTOption writes as rule ids 101, 102 and 103. An empty result
    ''' keeps the current radio choice.
    ''' </summary>
    Private Sub Fill_OTOption()
        Try
            Using objweekly_off As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "OT_OPTION", strDatabaseType, 1)
                DT_OTOption = objweekly_off.GetMasterById(intCate_ID, "01/01/1900", strDatabaseType, 0).Tables("Master_info")
            End Using
            If DT_OTOption.Rows.Count > 0 Then
                rbtn_Out_ShiftEnd.Checked = CBool(DT_OTOption.Rows(0).Item("applied"))
                rbtn_Work_ShiftHr.Checked = CBool(DT_OTOption.Rows(1).Item("applied"))
                rbtn_Early_Late.Checked = CBool(DT_OTOption.Rows(2).Item("applied"))

            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Row 0 supplies the Yes/No text for the combo, and rows 1 and 2 supply the early and late
    ''' minutes, matching rule ids 104 to 106 written by Add_AutoShift.
    ''' </summary>
    Private Sub Fill_AutoShift()
        Try
            Using objweekly_off As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "AUTOSHIFT", strDatabaseType, 1)
                DT_AutoShift = objweekly_off.GetMasterById(intCate_ID, "01/01/1900", strDatabaseType, 0).Tables("Master_info")
            End Using
            If DT_AutoShift.Rows.Count > 0 Then
                ' Setting the combo text raises its SelectedIndexChanged handler. If the text is
                ' "No", that handler clears and disables both minute boxes.
                ddl_AutoShift.Text = DT_AutoShift.Rows(0).Item("applied")
                txt_AutoShiftEarly.Text = DT_AutoShift.Rows(1).Item("time_value").ToString
                txt_AutoShiftLate.Text = DT_AutoShift.Rows(2).Item("time_value").ToString

            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reapplies the per-rule cell locking from Fill_DataGrid. btn_Save_Click calls it when
    ''' validation fails or the user declines the confirmation, before the form goes back to
    ''' editing. Its rule-id lists must stay identical to those in Fill_DataGrid.
    ''' </summary>
    Private Sub Disable_DataGrid()
        Try
            For i = 0 To dgv_RulesList.Rows.Count - 1
                intRuleId = CInt(IIf(IsDBNull(dgv_RulesList.Item("rule_id", i).Value), 0, dgv_RulesList.Item("rule_id", i).Value.ToString().Trim))

                'Grey Color Selected by default & not Selected  intRuleId=2,3,7,19,20,21,25,26,27
                If (intRuleId = 2 Or intRuleId = 3 Or intRuleId = 7 Or intRuleId = 19 Or intRuleId = 20 Or intRuleId = 21 Or intRuleId = 25 Or intRuleId = 26 Or intRuleId = 27) Then
                    dgv_RulesList.Item("time_value", i).Style.ForeColor = Color.LightGray
                    dgv_RulesList.Item("time_value", i).Style.BackColor = Color.LightGray
                    dgv_RulesList.Rows(i).Cells("time_value").ReadOnly = True
                    dgv_RulesList.Item("time_value", i).Style.SelectionForeColor = System.Drawing.Color.Transparent
                    dgv_RulesList.Item("deduct_value", i).Value = ""
                    dgv_RulesList.Item("deduct_value", i).Style.BackColor = Color.LightGray

                    dgv_RulesList.Rows(i).Cells("deduct_value").ReadOnly = True
                    If intRuleId = 2 Then  'grey color only on 2nd rule 
                        dgv_RulesList.Rows(i).DefaultCellStyle.BackColor = Color.LightGray
                        dgv_RulesList.Rows(i).Cells("applied").ReadOnly = True
                        dgv_RulesList.Item("applied", i).Value = 1
                    End If
                End If

                If intRuleId = 15 Or intRuleId = 16 Then
                    dgv_RulesList.Item("time_value", i).Style.ForeColor = Color.LightGray
                    dgv_RulesList.Item("time_value", i).Style.BackColor = Color.LightGray
                    dgv_RulesList.Rows(i).Cells("time_value").ReadOnly = True
                    dgv_RulesList.Item("time_value", i).Style.SelectionForeColor = System.Drawing.Color.Transparent
                End If

                If (intRuleId = 1 Or intRuleId = 4 Or intRuleId = 5 Or intRuleId = 6 Or intRuleId = 8 Or intRuleId = 9 Or _
                    intRuleId = 12 Or intRuleId = 13 Or intRuleId = 14 Or intRuleId = 17 Or intRuleId = 18 Or intRuleId = 22 Or intRuleId = 28) Then
                    dgv_RulesList.Item("deduct_value", i).Value = ""
                    dgv_RulesList.Item("deduct_value", i).Style.BackColor = Color.LightGray
                    dgv_RulesList.Rows(i).Cells("deduct_value").ReadOnly = True
                End If
            Next
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only after every check passes. Each failure shows a message, focuses or selects
    ''' the offending control where it can, and returns False. An exception is shown and also
    ''' returns False. The checks run in this order: group name present and unique, weekly offs,
    ''' rule-group exclusivity, deduction choices, then required numbers and deductions.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Dim intRuleCount, intAppliedDed, intCheck, intRuleNo As Integer
        Dim intApp As Boolean
        Dim strDedVal As String
        Try
            CheckControl = False
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ' IsInvalidField returns False when the name is missing; ep is the form's
            ' ErrorProvider and is set to blink the error icon.
            If Not ModGeneral.IsInvalidField(txt_CategoryName, ep, "Please Enter Group Name !", "Group Name is Required") Then
                Exit Function
            ElseIf IsAlreadyExistCommonMaster(txt_CategoryName.Text.Trim, intCate_ID.ToString) Then
                MessageBox.Show("Please Check Group Name, Already Exist !", "Duplicate Group Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_CategoryName.Focus()
                Exit Function
            ElseIf ddl_WeeklyOff_I.SelectedIndex <> 7 And ddl_WeeklyOff_II.SelectedIndex <> 7 AndAlso ddl_WeeklyOff_I.SelectedIndex = ddl_WeeklyOff_II.SelectedIndex Then
                MessageBox.Show("Please Check Weekly Off !", "Both Weekly off are same", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ddl_WeeklyOff_I.Focus()
                Exit Function
            ElseIf ddl_WeeklyOff_II.Text.Trim.ToUpper <> "NONE" Then
                intCheck = CInt(Dt_Weekly_Off.Compute("sum(chk)", ""))
                If intCheck = 0 Then
                    MessageBox.Show("Please Select second weekly off !", "Select ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dgv_WeeklyII_Status.Focus()
                    Exit Function
                End If
            End If
            '2. CHECK RULE NO. 10,11,23,24 ONLY ONE SHOULD BE SELECTED
            Dt_Rules_List.AcceptChanges()
            ' Rules 10, 11, 23 and 24 are mutually exclusive. The filter counts rows of these four
            ' whose applied value is 1 or true, and two or more such rows stop the save.
            intRuleCount = CInt(IIf(IsDBNull(Dt_Rules_List.Compute("count(applied)", "(rule_id=10 or rule_id=11 or rule_id=23 or rule_id=24) and (applied=1 or applied=true) ")), 0, Dt_Rules_List.Compute("count(applied)", "(rule_id=10 or rule_id=11 or rule_id=23 or rule_id=24) and (applied=1 or applied=true)")))

            If intRuleCount > 1 Then
                MessageBox.Show("Please Select only one Rule No. from Rule No. (10, 11, 23, 24)", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            '3.CHECK RULE_NO WISE WHETHER LEAVE, ABSENT, HALF DAY STATUS SELECTED OR NOT
            For i As Integer = 0 To Dt_Rules_List.Rows.Count - 1
                intAppliedDed = CInt(IIf(IsDBNull(Dt_Rules_List.Rows(i).Item("applied")), 0, Dt_Rules_List.Rows(i).Item("applied"))) ' SELECTED OR NOT
                intRuleNo = CInt(IIf(IsDBNull(Dt_Rules_List.Rows(i).Item("rule_id")), 0, Dt_Rules_List.Rows(i).Item("rule_id"))) 'RULENO
                strDedVal = CStr(IIf(IsDBNull(Dt_Rules_List.Rows(i).Item("deduct_value").ToString), "", Dt_Rules_List.Rows(i).Item("deduct_value").ToString)) 'LEAVE STATUS

                ' Applied can come through as 1 or as -1, which is how a True checkbox converts to
                ' an integer. For rules 10, 11, 23 and 24 the deduction must be Absent or Leave.
                ' For rules 15 and 16 it must be Half Day or Full Day. Blank values pass here and
                ' are checked in the next loop.
                If (intAppliedDed = 1 Or intAppliedDed = -1) And (intRuleNo = 10 Or intRuleNo = 11 Or intRuleNo = 23 Or intRuleNo = 24) And (strDedVal.ToUpper = "HALF DAY" Or strDedVal.ToUpper = "FULL DAY") Then
                    MessageBox.Show("You can't set """ & strDedVal & """ for Rule No :  " & CStr(intRuleNo) & vbCr & vbCr & "You can set either [Absent] or [Leave] ", "Require ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If

                If (intAppliedDed = 1 Or intAppliedDed = -1) And (intRuleNo = 15 Or intRuleNo = 16) And (strDedVal.ToUpper = "LEAVE" Or strDedVal.ToUpper = "ABSENT") Then
                    MessageBox.Show("You can't set """ & strDedVal & """ for Rule No :  " & CStr(intRuleNo) & vbCr & vbCr & "You can set either [Half Day] or [Full Day] ", "Require ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            Next
            'CHECK  FOR TIME VALUE/LEAVE STATUS 
            intApp = False
            ' This pass reads the grid rather than Dt_Rules_List. For each ticked rule it requires
            ' a deduction where the rule allows one, or a non-zero number where the rule takes
            ' only a number. For example, rule 12 ticked with 0 minutes stops the save.
            For i = 0 To dgv_RulesList.Rows.Count - 1
                intApp = CBool(IIf(IsDBNull(dgv_RulesList.Item("applied", i).Value), 0, dgv_RulesList.Item("applied", i).Value.ToString().Trim))
                If intApp Or CInt(intApp) = 1 Then
                    intRuleId = CInt(IIf(IsDBNull(dgv_RulesList.Item("rule_id", i).Value), 0, dgv_RulesList.Item("rule_id", i).Value.ToString().Trim))

                    If intRuleId = 15 Or intRuleId = 16 Or intRuleId = 10 Or intRuleId = 11 Or intRuleId = 23 Or intRuleId = 24 Then
                        If IIf(IsDBNull(dgv_RulesList.Item("deduct_value", i).Value), "", dgv_RulesList.Item("deduct_value", i).Value.ToString().Trim) = "" Then
                            MessageBox.Show("Please Select Deduction Value....for Rule No :  " & CStr(intRuleId), "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            dgv_RulesList.Item("deduct_value", i).Selected = True
                            Exit Function
                        End If
                    ElseIf (intRuleId = 1 Or intRuleId = 4 Or intRuleId = 5 Or intRuleId = 6 Or intRuleId = 8 Or intRuleId = 9 Or _
                        intRuleId = 12 Or intRuleId = 13 Or intRuleId = 14 Or intRuleId = 17 Or intRuleId = 18 Or intRuleId = 22 Or intRuleId = 28) Then
                        If IIf(IsDBNull(dgv_RulesList.Item("time_value", i).Value), 0, dgv_RulesList.Item("time_value", i).Value.ToString().Trim) = 0 Then
                            MessageBox.Show("Please Enter Numeric Value....for Rule No :  " & CStr(intRuleId), "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            dgv_RulesList.Item("deduct_value", i).Selected = True
                            Exit Function
                        End If
                    End If
                End If
            Next
            ' A blank probation period is saved as 0.
            If txt_ProbationPeriod.Text.Length <= 0 Then txt_ProbationPeriod.Text = 0
            CheckControl = True
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Passes the trimmed name and the current group id to the CATEGORY lookup. These are the same
    ''' values the caller supplies as arguments. A True result makes CheckControl refuse the save as
    ''' a duplicate name.
    ''' </summary>
    Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using objcommonmaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CATEGORY", strDatabaseType, 1)
            IsAlreadyExistCommonMaster = objcommonmaster.IsAlreadyMasterName(txt_CategoryName.Text.Trim, intCate_ID.ToString, 0, strDatabaseType, DateTime.MinValue)
        End Using
    End Function
    ''' <summary>
    ''' CheckControl gates every path. After a failure, Disable_DataGrid restores the cell locks
    ''' before the user edits again. In NEW mode, the group's rule rows must be written before the
    ''' transaction, overtime, weekly-off and auto-shift rows. The return values of those later
    ''' calls are not checked.
    ''' </summary>
    Public Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then Disable_DataGrid() : Exit Sub
            If blnNew Then
                If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The id is read again just before inserting, so it reflects any group saved
                    ' after this form was loaded; a failed lookup stops the save.
                    Using objCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CATEGORY", strDatabaseType, 1)
                        intCate_ID = objCommonMaster.GetMaxMasterID(strDatabaseType)
                    End Using
                    If AddCategoryMaster() Then
                        AddCategoryMaster_Tra()
                        Call Add_OTOption()
                        Call Add_WeeklyOff_II()
                        Call Add_AutoShift()
                        MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                Else
                    Disable_DataGrid()
                    Exit Sub
                End If
            ElseIf blnEdit Then
                ' The first branch is intentionally empty. In wizard mode the update goes ahead
                ' without asking for confirmation, and later no recalculation prompt or result
                ' message is shown.
                If m_Variable.blnWizardOn Then
                ElseIf MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Disable_DataGrid()
                    Exit Sub
                End If
                If UpdateCategoryMaster() = False Then Exit Sub
                If Not m_Variable.blnWizardOn Then
                    ' Recalculating attendance is optional and runs only after the update
                    ' succeeded, using the attendance-month start day that was just saved.
                    If MessageBox.Show("Do you wish to calculate Attendance", ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Attendance_Process_All()
                    End If
                    MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
                Me.Close()

            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the tempDt that AddCategoryMaster prepared, so it must run after that call. The delete
    ''' query removes every category_master_tra row for this id, on any date, before BulkInsert_tran
    ''' writes the new rows. The outcome is logged as Success or Failed, and a failed insert is
    ''' raised as an exception and then shown.
    ''' </summary>
    Public Function AddCategoryMaster_Tra() As Boolean
        Try
            Using ObjDevice As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                Dim delQry As String
                delQry = "delete from category_master_tra where id=" & intCate_ID & " "
                If ObjDevice.BulkInsert_tran(tempDt, "category_master_tra", delQry, strDatabaseType) Then
                    AddCategoryMaster_Tra = True
                    ModGeneral.Transaction_log(intCate_ID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Success", "", tempDt, Dt_SelectedMaster, Nothing, strDatabaseType)
                Else
                    Throw New Exception("Insert Leave Group Rules Failed")
                End If
            End Using
        Catch ex As Exception
            ModGeneral.Transaction_log(intCate_ID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, tempDt, Nothing, Nothing, strDatabaseType)
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Writes three overtime rows with rule ids 101 to 103 into both category_master_tra and
    ''' category_master. Only the row for the checked radio button gets applied = 1; when neither of
    ''' the first two is checked, early/late (103) is the applied one. All statements are handed to
    ''' Insert_Multiple_Tran together.
    ''' </summary>
    Public Function Add_OTOption() As Boolean
        Dim DtUptoDateTo, DtDayfrom As DateTime
        Try

            Dim qry_Appl, qry_DayFrom As String
            Dim strArrayList As New ArrayList
            Dim ApplyStatus As Integer = 1
            ' Rebuilding the date from year, month and day drops the picker's time of day.
            DtUptoDateTo = New DateTime(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, dtp_Applicable.Value.Day)
            ' Only the day number of the attendance start is kept; month and year are fixed. For
            ' example, day 21 is stored as the 21st of January 1900.
            DtDayfrom = New DateTime(1900, 1, dtp_DayFrom.Value.Day)
            ' The date literal depends on the database. SQL uses quoted MM/dd/yyyy, ACCESS uses
            ' cdate over yyyy/MM/dd, and any other type uses To_Date with the DateTime's default
            ' string form against a dd/mm/yyyy mask.
            If strDatabaseType.Trim.ToUpper = "SQL" Then
                qry_Appl = "'" & DtUptoDateTo.ToString("MM/dd/yyyy") & "'"
                qry_DayFrom = "'" & DtDayfrom.ToString("MM/dd/yyyy") & "'"
            ElseIf strDatabaseType.Trim.ToUpper = "ACCESS" Then
                qry_Appl = " cdate('" & DtUptoDateTo.ToString("yyyy/MM/dd") & "')"
                qry_DayFrom = " cdate('" & DtDayfrom.ToString("yyyy/MM/dd") & "')"
            Else
                Dim str_SQate As String = "'"
                qry_Appl = "To_Date(" & str_SQate & "" & DtUptoDateTo & "" & str_SQate & ",'dd/mm/yyyy')"
                qry_DayFrom = "To_Date(" & str_SQate & "" & DtDayfrom & "" & str_SQate & ",'dd/mm/yyyy')"
            End If

            ' Single quotes are doubled in every user text embedded in these statements, so that a
            ' name such as O'Neil stays inside its SQL string literal.
            Dim strProbation As String = txt_ProbationPeriod.Text.Trim.Replace("'", "''")
            If rbtn_Out_ShiftEnd.Checked = True Then
                strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",101,101," & ApplyStatus & ",'Out Time - Shift End Time',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",102,102,0,'Working Hours - Shift Hours',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",103,103,0,'Early Coming + Late Going',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")

                strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",101,101," & ApplyStatus & ",'Out Time - Shift End Time',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",102,102,0,'Working Hours - Shift Hours',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",103,103,0,'Early Coming + Late Going',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")

            ElseIf rbtn_Work_ShiftHr.Checked = True Then

                strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",101,101,0,'Out Time - Shift End Time',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",102,102," & ApplyStatus & ",'Working Hours - Shift Hours',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",103,103,0,'Early Coming + Late Going',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")

                strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",101,101,0,'Out Time - Shift End Time',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",102,102," & ApplyStatus & ",'Working Hours - Shift Hours',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",103,103,0,'Early Coming + Late Going',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
            Else
                strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",101,101,0,'Out Time - Shift End Time',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",102,102,0,'Working Hours - Shift Hours',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",103,103," & ApplyStatus & ",'Early Coming + Late Going',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")

                strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",101,101,0,'Out Time - Shift End Time',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",102,102,0,'Working Hours - Shift Hours',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
                strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",103,103," & ApplyStatus & ",'Early Coming + Late Going',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
            End If

            ModMain.Insert_Multiple_Tran(m_Variable.G_ConString, strArrayList, strDatabaseType)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Writes the auto-shift settings as rule ids 104 (allowed, applied 1 unless the combo reads
    ''' "No"), 105 (early minutes) and 106 (late minutes). The rows go into both category_master_tra
    ''' and category_master, with the same header values and date handling as Add_OTOption.
    ''' </summary>
    Public Function Add_AutoShift() As Boolean
        Dim DtUptoDateTo, DtDayfrom As DateTime
        Try

            Dim qry_Appl, qry_DayFrom, AutoShiftEarly, AutoShiftLate As String
            Dim strArrayList As New ArrayList
            Dim ApplyStatus As Integer = 1
            DtUptoDateTo = New DateTime(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, dtp_Applicable.Value.Day)
            DtDayfrom = New DateTime(1900, 1, dtp_DayFrom.Value.Day)
            If strDatabaseType.Trim.ToUpper = "SQL" Then
                qry_Appl = "'" & DtUptoDateTo.ToString("MM/dd/yyyy") & "'"
                qry_DayFrom = "'" & DtDayfrom.ToString("MM/dd/yyyy") & "'"
            ElseIf strDatabaseType.Trim.ToUpper = "ACCESS" Then
                qry_Appl = " cdate('" & DtUptoDateTo.ToString("yyyy/MM/dd") & "')"
                qry_DayFrom = " cdate('" & DtDayfrom.ToString("yyyy/MM/dd") & "')"
            Else
                Dim str_SQate As String = "'"
                qry_Appl = "To_Date(" & str_SQate & "" & DtUptoDateTo & "" & str_SQate & ",'dd/mm/yyyy')"
                qry_DayFrom = "To_Date(" & str_SQate & "" & DtDayfrom & "" & str_SQate & ",'dd/mm/yyyy')"
            End If

            If ddl_AutoShift.Text.Trim.ToUpper = "NO" Then ApplyStatus = 0

            Dim strProbation As String = txt_ProbationPeriod.Text.Trim.Replace("'", "''")
            ' Val reads leading digits and CInt rounds, so "15" gives 15, "12abc" gives 12, and a
            ' blank or disabled box gives 0. CInt rounds halves to even, so 12.5 gives 12 and 13.5
            ' gives 14.
            AutoShiftEarly = CInt(Val(txt_AutoShiftEarly.Text.Trim)).ToString
            AutoShiftLate = CInt(Val(txt_AutoShiftLate.Text.Trim)).ToString

            strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",104,104," & ApplyStatus & ",'Auto Shift Allowed ?',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
            strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",105,105,0,'Early minute allowed for shift start'," & AutoShiftEarly & ",'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
            strArrayList.Add("insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",106,106,0,'Late minute allowed for shift start'," & AutoShiftLate & ",'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")

            strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",104,104," & ApplyStatus & ",'Auto Shift Allowed ?',0,'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
            strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",105,105,0,'Early minute allowed for shift start'," & AutoShiftEarly & ",'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
            strArrayList.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (" & intCate_ID.ToString & ",'" & Trim(txt_CategoryName.Text.Replace("'", "''")) & "'," & qry_Appl & ",106,106,0,'Late minute allowed for shift start'," & AutoShiftLate & ",'','" & Trim(txt_Remarks.Text.Replace("'", "''")) & "','" & Trim(ddl_WeeklyOff_I.Text) & "','" & Trim(ddl_WeeklyOff_II.Text) & "'," & qry_DayFrom & ",'" & strProbation & "')")
            ModMain.Insert_Multiple_Tran(m_Variable.G_ConString, strArrayList, strDatabaseType)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Adds one WO_II row for each ticked week, each through its own BCLCommonMaster call to
    ''' AddMaster under this group id and the picker's applicable date. If one insert fails, the
    ''' exception stops the remaining weeks. The result is True only if at least one week was
    ''' written.
    ''' </summary>
    Public Function Add_WeeklyOff_II() As Boolean
        ' declare variable
        Dim intWeekDayNo As Integer

        'main code
        Try
            For i = 0 To dgv_WeeklyII_Status.Rows.Count - 1 Step 1

                ' chk is an Int32 column holding 0 or 1, so a nonzero value means the week is
                ' ticked. DBNull counts as unticked.
                intApplied = CInt(IIf(IsDBNull(dgv_WeeklyII_Status.Item("chk", i).Value), "0", dgv_WeeklyII_Status.Item("chk", i).Value.ToString().Trim))
                If intApplied Then
                    Dim strDayStatus As String = CStr(IIf(IsDBNull(dgv_WeeklyII_Status.Item("week_no", i).Value), "0", dgv_WeeklyII_Status.Item("week_no", i).Value.ToString().Trim))
                    If strDayStatus.ToUpper = "LAST" Then
                        ' Weeks "1" to "5" are stored as their number, and "Last" is stored as
                        ' 100.
                        intWeekDayNo = 100  ' STORE LAST WEEK (6) AS 100 IN WEEKLY_OFF_II TABLE
                    Else
                        intWeekDayNo = Convert.ToInt32(strDayStatus)
                    End If

                    Using ObjWeekDay_II As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "WO_II", strDatabaseType, 1)
                        objDataSet = ObjWeekDay_II.GetNewMasterDS
                        Dim objRow As DataRow = objDataSet.Tables("Master_info").NewRow
                        objRow.Item("category_id") = intCate_ID
                        objRow.Item("date_apply") = dtp_Applicable.Value.Date
                        objRow.Item("weeklyoff_status") = "Second"
                        objRow.Item("day_status") = IIf(IsDBNull(dgv_WeeklyII_Status.Item("day_status", i).Value), "", dgv_WeeklyII_Status.Item("day_status", i).Value.ToString().Trim)
                        objRow.Item("weekday_no") = intWeekDayNo
                        objDataSet.Tables("Master_info").Rows.Add(objRow)

                        If Not ObjWeekDay_II.AddMaster(objDataSet, strDatabaseType) Then
                            Throw New Exception("Insert Second Weekly Master Failed")
                        Else
                            Add_WeeklyOff_II = True
                        End If
                    End Using
                End If
            Next
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Builds tempDt from the grid's rules, adding the group's header values to every row and
    ''' normalising applied to 1 or 0. On Oracle it also numbers sno. It then deletes this id's
    ''' category_master rows for the applicable date and bulk-inserts the new set. It returns True
    ''' only when BulkInsert_tran succeeds, and that result gates every later write.
    ''' </summary>
    Public Function AddCategoryMaster() As Boolean
        Dim strApplied As String
        Dim temp As Long
        Try
            ' AcceptChanges commits the grid's pending row edits in Dt_Rules_List before it is
            ' copied.
            Dt_Rules_List.AcceptChanges()
            tempDt = Dt_Rules_List.Copy
            tempDt.Columns.Add("sno")
            tempDt.Columns.Add("name")
            tempDt.Columns.Add("applicable_date")
            tempDt.Columns.Add("remarks")
            tempDt.Columns.Add("first_weekly_off")
            tempDt.Columns.Add("second_weekly_off")
            tempDt.Columns.Add("att_start_date")
            tempDt.Columns.Add("probation_month")
            ' Puts the leading columns in a fixed order (sno, id, name, applicable_date, rule_id,
            ' disp_pos, applied) before the table is passed to BulkInsert_tran.
            tempDt.Columns.Item("sno").SetOrdinal(0)
            tempDt.Columns.Item("id").SetOrdinal(1)
            tempDt.Columns.Item("name").SetOrdinal(2)
            tempDt.Columns.Item("applicable_date").SetOrdinal(3)
            tempDt.Columns.Item("rule_id").SetOrdinal(4)
            tempDt.Columns.Item("disp_pos").SetOrdinal(5)
            tempDt.Columns.Item("applied").SetOrdinal(6)
            For i = 0 To tempDt.Rows.Count - 1
                tempDt.Rows(i).Item("id") = intCate_ID
                tempDt.Rows(i).Item("name") = Trim(txt_CategoryName.Text)
                tempDt.Rows(i).Item("applicable_date") = dtp_Applicable.Value.Date
                tempDt.Rows(i).Item("remarks") = Trim(txt_Remarks.Text)
                tempDt.Rows(i).Item("first_weekly_off") = Trim(ddl_WeeklyOff_I.Text)

                tempDt.Rows(i).Item("second_weekly_off") = Trim(ddl_WeeklyOff_II.Text)
                tempDt.Rows(i).Item("att_start_date") = dtp_DayFrom.Value.Date
                tempDt.Rows(i).Item("probation_month") = Val(txt_ProbationPeriod.Text.Trim)

                ' A checkbox can hold True, 1 or -1. Each of these becomes 1, and anything else,
                ' including False or an empty value, becomes 0.
                strApplied = CStr(IIf(IsDBNull(tempDt.Rows(i).Item("applied").ToString), "0", tempDt.Rows(i).Item("applied").ToString))
                If strApplied = "True" Or strApplied = "1" Or strApplied = "-1" Then   'if check
                    tempDt.Rows(i).Item("applied") = 1
                Else
                    tempDt.Rows(i).Item("applied") = 0
                End If
            Next

            ' The comparison is exact here, so only the upper-case string "ORACLE" triggers
            ' numbering. sno starts at the CATEGORY_SNO lookup value and goes up by one per row;
            ' if the lookup returns 50, twenty rules get 50 to 69.
            If strDatabaseType = "ORACLE" Then
                Using objNumerator As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CATEGORY_SNO", strDatabaseType, 1)
                    temp = objNumerator.GetMaxMasterID(strDatabaseType) - 1
                    For intRow As Integer = 0 To tempDt.Rows.Count - 1
                        temp = temp + 1
                        tempDt.Rows(intRow).Item("sno") = temp
                    Next
                    tempDt.AcceptChanges()
                End Using
            End If

            Using ObjDevice As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                Dim strDeleteQuery As String
                ' Deletes only the rows for this id on this applicable date, so versions saved
                ' under other dates are kept. Each database gets its own date format: cdate over
                ' yyyy-MM-dd for ACCESS, dd/MM/yyyy for ORACLE, and MM/dd/yyyy otherwise.
                If strDatabaseType.ToUpper = "ACCESS" Then
                    strDeleteQuery = "delete from category_master where id=" & intCate_ID & " and cdate(applicable_date)=cdate('" & dtp_Applicable.Value.Date.ToString("yyyy-MM-dd") & "')"
                ElseIf strDatabaseType.ToUpper = "ORACLE" Then
                    strDeleteQuery = "delete from category_master where id=" & intCate_ID & " and applicable_date='" & dtp_Applicable.Value.Date.ToString("dd/MM/yyyy") & "'"
                Else
                    strDeleteQuery = "delete from category_master where id=" & intCate_ID & " and applicable_date='" & dtp_Applicable.Value.Date.ToString("MM/dd/yyyy") & "'"
                End If

                ' delete query
                If ObjDevice.BulkInsert_tran(tempDt, "category_master", strDeleteQuery, strDatabaseType) Then
                    AddCategoryMaster = True
                    ModGeneral.Transaction_log(intCate_ID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Success", "", tempDt, Dt_SelectedMaster, Nothing, strDatabaseType)
                Else
                    Throw New Exception("Insert Employee Group Failed")
                End If
            End Using
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
            ModGeneral.Transaction_log(intCate_ID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, tempDt, Nothing, Nothing, strDatabaseType)
        End Try
    End Function
    ''' <summary>
    ''' If the applicable date is unchanged, the second-weekly-off rows for that date are deleted
    ''' before being re-added, so they are not duplicated. If the date was changed, the rows under
    ''' the old date are kept and a new set is written under the new date. Returns True only when
    ''' the group's rows were written; when they were not, nothing else is written.
    ''' </summary>
    Private Function UpdateCategoryMaster() As Boolean
        Dim dateApplicable As DateTime
        Try
            ' The time of day is dropped so that the comparison with date_Applicable only looks at
            ' the calendar day.
            dateApplicable = New DateTime(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, dtp_Applicable.Value.Day)
            If date_Applicable = dateApplicable Then
                '1.Delete Weekly_II id & date applicable
                Using ObjWeekDay_II As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "WO_II", strDatabaseType, 1)
                    ObjWeekDay_II.DeleteMaster(intCate_ID.ToString, date_Applicable, 0, strDatabaseType)
                End Using
            End If

            '2.Insert 
            If AddCategoryMaster() Then
                ' The return values of these four calls are not checked, so UpdateCategoryMaster
                ' reports success once AddCategoryMaster has succeeded.
                AddCategoryMaster_Tra()
                Call Add_OTOption()
                Call Add_WeeklyOff_II()
                Call Add_AutoShift()
                UpdateCategoryMaster = True
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' The form closes only after the user confirms.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Close), ModGeneral.GetCaption(m_Variable.Caption.Close), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Lets through digits, plus control keys such as Backspace, and cancels every other key.
    ''' Char.IsNumber also accepts Unicode digits from other scripts.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Char.IsNumber(e.KeyChar) = True Or Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Runs only for user edits, since blnDataLoad blocks it during filling, and only when the
    ''' current cell is a checkbox. Unticking a rule resets its number to 0 and its deduction to
    ''' blank, so an unapplied rule saves no leftover values.
    ''' </summary>
    Private Sub dgv_RulesList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_RulesList.CellValueChanged
        Try
            If blnDataLoad Then Exit Try
            Dim intApply As Integer
            If TypeOf (dgv_RulesList.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_RulesList.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' A DBNull applied value is treated as 0, meaning unticked.
                intApply = IIf(IsDBNull(dgv_RulesList.Item("applied", e.RowIndex).Value), 0, dgv_RulesList.Item("applied", e.RowIndex).Value)
                If intApply = 0 Then
                    If dgv_RulesList.Item("time_value", e.RowIndex).Value > 0 Then dgv_RulesList.Item("time_value", e.RowIndex).Value = 0
                    If dgv_RulesList.Item("deduct_value", e.RowIndex).Value <> "" Then dgv_RulesList.Item("deduct_value", e.RowIndex).Value = ""
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A checkbox edit stays pending until the cell loses focus. Committing it here makes the new
    ''' value, and the CellValueChanged handler, take effect as soon as the box is clicked. A null
    ''' number counts as 1, so it is also reset to 0 when the rule is unticked.
    ''' </summary>
    Private Sub dgv_RulesList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_RulesList.CurrentCellDirtyStateChanged
        Dim intApplied As Integer
        Try
            If blnDataLoad Then Exit Try
            If TypeOf (dgv_RulesList.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_RulesList.CommitEdit(DataGridViewDataErrorContexts.Commit)
                intApplied = IIf(IsDBNull(dgv_RulesList.Item("applied", dgv_RulesList.CurrentRow.Index).Value), 0, dgv_RulesList.Item("applied", dgv_RulesList.CurrentRow.Index).Value)
                If intApplied = 0 And IIf(IsDBNull(dgv_RulesList.Item("time_value", dgv_RulesList.CurrentRow.Index).Value), 1, dgv_RulesList.Item("time_value", dgv_RulesList.CurrentRow.Index).Value) > 0 Then
                    dgv_RulesList.Item("time_value", dgv_RulesList.CurrentRow.Index).Value = 0
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only in NEW or MODIFY, and only for the column at index 5, the editor is limited to four
    ''' characters and filtered to digits. The grid reuses its editing control, so the handler is
    ''' removed before being added again to keep a single subscription.
    ''' </summary>
    Private Sub dgv_RulesList_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_RulesList.EditingControlShowing
        Try
            If blnNew Or blnEdit Then
                If dgv_RulesList.CurrentCell.ColumnIndex = 5 Then
                    TxtBox = CType(e.Control, TextBox)
                    TxtBox.MaxLength = 4
                    RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                    AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing "none" (index 7) unticks every week and disables the grid. CheckControl then skips
    ''' its week check, and Add_WeeklyOff_II writes no week rows.
    ''' </summary>
    Private Sub ddl_WeeklyOff_II_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_WeeklyOff_II.SelectedIndexChanged
        Try
            If ddl_WeeklyOff_II.SelectedIndex = 7 Then   'none
                dgv_WeeklyII_Status.Enabled = False
                For i = 0 To dgv_WeeklyII_Status.Rows.Count - 1 Step 1
                    dgv_WeeklyII_Status.Item("chk", i).Value = 0
                Next
            Else
                dgv_WeeklyII_Status.Enabled = True
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, like Tab. The two handlers below do the
    ''' same for the weekly-off lists.
    ''' </summary>
    Private Sub dtp_Applicable_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtp_Applicable.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub ddl_WeeklyOff_I_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ddl_WeeklyOff_I.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub ddl_WeeklyOff_II_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ddl_WeeklyOff_II.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame only when the form itself is painting. The rectangle is one
    ''' pixel smaller than Width and Height so that its right and bottom edges stay visible inside
    ''' the form.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim cntrl As Control = DirectCast(sender, Control)
        If cntrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        System.GC.Collect()
    End Sub
    ''' <summary>
    ''' Adapts the Resize event's signature to the base Invalidate, so the whole form, border
    ''' included, repaints when resized.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Dragging the header panel or label moves the form as if its title bar were dragged. In
    ''' wizard mode nothing happens.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown

        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Expands or collapses the overtime panel. Me.Created stops this from running while the form
    ''' is still being built. Collapsed, the parent's height is set to the checkbox height plus 0.5,
    ''' which is then rounded to an integer; halves round to even, so 17 gives 18 and 16 gives 16.
    ''' </summary>
    Private Sub chk_OTOption_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_OTOption.CheckedChanged
        If Not Me.Created Then Return

        Dim ct As Control = CType(sender, Control).Parent
        Dim chk As CheckBox = CType(sender, CheckBox)
        If chk.Checked Then
            ct.AutoSize = True
            chk.Text = "Over Time Options (If Applicable) (-)"
        Else
            ct.AutoSize = False
            ct.Height = chk_OTOption.Height + 0.5
            chk.Text = "Over Time Options (If Applicable) (+)"
        End If
    End Sub

    ''' <summary>
    ''' In NEW or MODIFY, choosing "none" as the first weekly off also sets the second to "none",
    ''' which in turn disables and clears the week grid. Otherwise the second list is enabled again.
    ''' </summary>
    Private Sub ddl_WeeklyOff_I_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_WeeklyOff_I.SelectedIndexChanged
        Try
            If blnNew Or blnEdit Then
                If ddl_WeeklyOff_I.SelectedIndex = 7 Then   'none
                    ddl_WeeklyOff_II.SelectedIndex = 7
                Else
                    ddl_WeeklyOff_II.Enabled = True
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Expands or collapses the auto-shift panel, in the same way as the overtime panel.
    ''' </summary>
    Private Sub chk_AutoShift_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AutoShift.CheckedChanged
        If Not Me.Created Then Return
        Dim ct As Control = CType(sender, Control).Parent
        Dim chk As CheckBox = CType(sender, CheckBox)
        If chk.Checked Then
            ct.AutoSize = True
            chk.Text = "Auto Shift Options (If Applicable) (-)"
        Else
            ct.AutoSize = False
            ct.Height = chk_AutoShift.Height + 0.5
            chk.Text = "Auto Shift Options (If Applicable) (+)"
        End If
    End Sub
    ''' <summary>
    ''' "No" clears and disables both minute boxes, and Add_AutoShift then saves their blank text as
    ''' 0. Any other choice enables them again.
    ''' </summary>
    Private Sub ddl_AutoShift_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_AutoShift.SelectedIndexChanged
        Try
            If ddl_AutoShift.Text.Trim.ToUpper = "NO" Then
                txt_AutoShiftEarly.Text = "" : txt_AutoShiftLate.Text = ""
                txt_AutoShiftEarly.Enabled = False : txt_AutoShiftLate.Enabled = False
            Else
                txt_AutoShiftEarly.Enabled = True : txt_AutoShiftLate.Enabled = True
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the end of the attendance month one day before the same day of the next month, using
    ''' the same formula as Fill_Data.
    ''' </summary>
    Private Sub dtp_YearFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtp_DayFrom.ValueChanged
        Try
            dtp_DayTill.Text = dtp_DayFrom.Value.Date.AddMonths(1).AddDays(-1)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates attendance for every employee in this group over the current attendance month.
    ''' The month starts on the chosen start day: if today's day number is lower, it starts in the
    ''' previous month, otherwise in this one. It ends one day before the next start. With start day
    ''' 10, today the 5th gives the 10th of last month to the 9th of this month, and today the 15th
    ''' gives the 10th of this month to the 9th of next month.
    ''' </summary>
    Private Sub Attendance_Process_All()
        Dim dt As New DataTable
        Dim DtAttendance As New DataTable
        Dim dateFrom As DateTime
        Dim dateTill As DateTime
        Dim DtToday As DateTime

        Dim DateFromDay As Integer
        Dim Today As Integer
        Try
            DateFromDay = dtp_DayFrom.Value.Day : Today = DateTime.Now.Day : DtToday = DateTime.Now.Date

            ' A start day beyond the current month's length, such as 31 in a 30-day month, makes
            ' the DateTime constructor throw, and the Catch reports it.
            dateFrom = New DateTime(DtToday.Year, DtToday.Month, DateFromDay)

            If Today < DateFromDay Then
                dateFrom = dateFrom.AddMonths(-1)
            End If
            'Else Treated as Last Month Dates
            dateTill = dateFrom.AddMonths(1).AddDays(-1)

            Using objEmp_Cate As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CATEGORY_PROCESS", strDatabaseType, 1)
                dt = objEmp_Cate.GetMaster(intCate_ID, strDatabaseType).Tables(0)
            End Using
            ' With no employees in the group, no processing is done and no progress window is
            ' shown.
            If dt.Rows.Count = 0 Then Exit Sub
            ' Loads the group's employees into a static bulk table named by
            ' m_Variable.strstaticTable, which the stored procedure below reads together with the
            ' date range.
            ModGeneral.CraeteStaticBulk_EmpTable(dt, strDatabaseType, "TABLE", "Emp")

            'auto attendance
            df = New MyProgress()
            df.show_data("Please Wait ...Processing") 'Show My Progress

            Using objPay As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "ATTENDANCE_PROCESS_ALL", strDatabaseType, 1)
                DtAttendance = objPay.Execute_StoredProcedure(m_Variable.strstaticTable, dateFrom, dateTill, 0, strDatabaseType, 0, "").Tables("Attendance_info")
            End Using
            df.Dispose()

        Catch ex As Exception
            df.Dispose()
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Having a DataError handler stops the grid from showing its default error dialog for cell
    ''' values that cannot be converted or committed; the failed value is not applied.
    ''' </summary>
    Private Sub dgv_RulesList_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgv_RulesList.DataError
        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
