' Windows form that rewrites the shift schedule of chosen employees over a date range. It places
' the chosen shift on working days and separate shift ids on first and optional second weekly-off
' days. On load it fetches the employee list and the company, branch, department, designation and
' shift-group masters, builds a six-row grid of week numbers for the second weekly off, and binds
' everything to custom combos and grids. Changing a combo turns the selected names into ids and
' narrows the employee grid through a row filter on its default view, while choosing a shift group
' reloads the shift list that saving later looks up. Save validates the selection, fetches a
' calendar for the range, works out which dates fall in the checked weeks of the second weekly-off
' day, and for each selected employee deletes and bulk-inserts one schedule row per day.
Imports CustomGridView.CustomGridView
Imports BCLWorkforce


Public Class frm_ShiftReschedule
    Private objDataSet As DataSet
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    Dim blnDataLoad As Boolean = True
    Dim strCallType As String
    Dim strFormHeader As String
    Dim strEmpName As String
    Dim strFormEntry As String
    Dim _strDbType As String
    Dim strAutoProcess As String
    Dim strNewText As String
    Dim strFormName As String
    Dim strEmpNm As String
    Dim strTagType As String
    Dim strNm As String
    Dim strFile As String
    Dim strDay_Status As String

    Dim Dt_SelectedMaster As New DataTable
    Dim blnLoad As Boolean
    Dim blnSizeChange As Boolean
    Dim blnadd As Boolean
    Dim blndelete As Boolean
    Dim blnchk As Boolean
    Dim blnApply As Boolean
    Dim strDatabaseType As String
    Dim strCompName As String
    Dim strBranchName As String
    Dim strdeptName As String
    Dim StrEmpgrpname As String
    Dim strcurr As String
    Dim strnew As String
    Dim strOnDays As String

    ''' <summary>
    ''' Each of these master tables gets an extra row with id 0 named All in Fill_AllCombo;
    ''' Get_Master_Id maps combo text back to ids through them, and an id of 0 means no filter on
    ''' that column.
    ''' </summary>
    Dim dt_comapny As DataTable
    Dim dt_location As DataTable
    Dim Dt_Department As DataTable
    Dim dt_designation As DataTable
    Dim Dt_Shift_Grp As DataTable
    Dim Dt_Shift As DataTable
    Dim DT_Employee As DataTable

    ''' <summary>
    ''' Dt_Record receives a copy of the rows passing the employee filter each time
    ''' Filter_Mastergrid runs.
    ''' </summary>
    Dim Dt_Record As DataTable
    ''' <summary>
    ''' AddShiftReschedule reads the Days, day_name, wk and wk_last columns of the calendar;
    ''' DT_SecondWeekly holds the calendar rows that match the second weekly-off day and the checked
    ''' weeks.
    ''' </summary>
    Dim Dt_Calender As DataTable
    Dim DT_SecondWeekly As DataTable

    Dim intMaster_Id As Integer
    ''' <summary>
    ''' Filter id 1 is branch, 2 is department and 3 is designation; Get_Master_Id sets them and
    ''' Filter_Mastergrid reads them.
    ''' </summary>
    Dim intMaster_Filter1_Id As Integer
    Dim intMaster_Filter2_Id As Integer
    Dim intCompany_Id As Integer
    Dim intEmpID As Integer
    Dim intMaster_Filter3_Id As Integer
    Dim int_LastWkNo As Integer
    Dim intShiftGrp_Id As Integer
    Dim intRowCheck As Integer
    ''' <summary>
    ''' Id of the shift picked in ddl_Shift, looked up in Dt_Shift at save time; it is 0 when the
    ''' text matches no row.
    ''' </summary>
    Dim shift_id As Integer
    ''' <summary>
    ''' Backs the second weekly-off grid: one row per week of the month, with a chk flag, the week
    ''' label and a day status.
    ''' </summary>
    Dim Dt_Weekly_Off As New DataTable
    ''' <summary>
    ''' ArrShift is refilled with the shift display names whenever the shift group changes;
    ''' ArrDay_Status supplies the Full, Half and Qtr choices of the status combo column.
    ''' </summary>
    Dim ArrShift As New ArrayList
    Dim ArrDay_Status As New ArrayList

    ''' <summary>
    ''' Win32 message and hit-test codes used by the header drag handler, so that a mouse press on
    ''' the header is treated like one on a title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    ''' <summary>
    ''' Order matters here. The employee table is loaded before the combos because the combo
    ''' selection handlers filter it. The week grid is built before Fill_AllCombo sets the
    ''' weekly-off combos because the second weekly-off handler writes to its rows.
    ''' </summary>
    Private Sub frm_ShiftReschedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Call Fill_EmployeeGrid()
            Call Fill_Weekly_OffGrid()
            Call Fill_AllCombo()
            Call Get_Master_Id()
            ' The form is invalidated on every resize so that the one-pixel frame drawn in
            ' BorderPaint follows the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            ddl_Shift.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_ShiftGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_company.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_department.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Designation.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_I_Weekly.DropDownStyle = ComboBoxStyle.DropDown
            ddl_II_Weekly.DropDownStyle = ComboBoxStyle.DropDown
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each filter master table gets an extra row with id 0 named All and is then sorted by id; the
    ''' shift-group table gets no All row. Dt_Shift, which save relies on, is filled only by the
    ''' shift-group selection handler.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try

            Using common1 As New BCLCommonMaster(G_ConString, "COMPMST", strDatabaseType, intGlobalUserID)
                dt_comapny = common1.GetMaster(PageMode.Filter, strDatabaseType).Tables("Master_info")
            End Using
            Dim drow1 As DataRow
            drow1 = dt_comapny.NewRow()
            drow1("id") = 0
            drow1("company_nm") = "All"
            dt_comapny.Rows.Add(drow1)
            ModGeneral.SortTable(dt_comapny, "id")
            ddl_company.SelectedIndex = -1
            ddl_company.Items.Clear()
            ddl_company.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ' The company and branch combos are given the display column and the id, while
            ' department and designation get only the name; Get_Master_Id looks every id up by
            ' name in any case.
            ddl_company.SourceDataString = New String(1) {"company_nm", "id"}
            ddl_company.SourceDataTable = dt_comapny
            If ddl_company.Items.Count > 0 Then ddl_company.SelectedIndex = 0

            Using Common As New BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, intGlobalUserID)
                dt_location = Common.GetMaster(PageMode.Filter, strDatabaseType).Tables("Master_info")
            End Using
            Dim drow3 As DataRow
            drow3 = dt_location.NewRow()
            drow3("id") = 0
            drow3("name") = "All"
            dt_location.Rows.Add(drow3)
            ModGeneral.SortTable(dt_location, "id")
            ddl_branch.SelectedIndex = -1
            ddl_branch.Items.Clear()
            ddl_branch.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_branch.SourceDataString = New String(1) {"name", "id"}
            ddl_branch.SourceDataTable = dt_location
            If ddl_branch.Items.Count > 0 Then ddl_branch.SelectedIndex = 0

            Using Common_Dept As New BCLCommonMaster(G_ConString, "DEPARTMENT", strDatabaseType, intGlobalUserID)
                Dt_Department = Common_Dept.GetMaster(PageMode.Filter, strDatabaseType).Tables("Master_info")
            End Using

            Dim drow4 As DataRow
            drow4 = Dt_Department.NewRow()
            drow4("id") = 0
            drow4("name") = "All"
            Dt_Department.Rows.Add(drow4)
            ModGeneral.SortTable(Dt_Department, "id")
            ddl_department.SelectedIndex = -1
            ddl_department.Items.Clear()
            ddl_department.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_department.SourceDataString = New String(0) {"name"}
            ddl_department.SourceDataTable = Dt_Department
            If ddl_department.Items.Count > 0 Then ddl_department.SelectedIndex = 0

            Using Common_Designationid As New BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDatabaseType, intGlobalUserID)
                dt_designation = Common_Designationid.GetMaster(PageMode.Filter, strDatabaseType).Tables("Master_info")
            End Using
            Dim drow2 As DataRow
            drow2 = dt_designation.NewRow()
            drow2("id") = 0
            drow2("name") = "All"
            dt_designation.Rows.Add(drow2)
            ModGeneral.SortTable(dt_designation, "id")
            ddl_Designation.SelectedIndex = -1
            ddl_Designation.Items.Clear()
            ddl_Designation.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Designation.SourceDataString = New String(0) {"name"}
            ddl_Designation.SourceDataTable = dt_designation
            If ddl_Designation.Items.Count > 0 Then ddl_Designation.SelectedIndex = 0

            Dt_Shift_Grp = New DataTable
            Using Common_shiftGroupid As New BCLCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
                Dt_Shift_Grp = Common_shiftGroupid.GetMaster(PageMode.Filter, strDatabaseType).Tables("Master_info")
            End Using
            ddl_ShiftGroup.SelectedIndex = -1
            ddl_ShiftGroup.Items.Clear()
            ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_ShiftGroup.SourceDataString = New String(1) {"name", "id"}
            ddl_ShiftGroup.ValueMember = "id"
            ddl_ShiftGroup.SourceDataTable = Dt_Shift_Grp
            ddl_ShiftGroup.SelectedIndex = 0

            If blnNew Or blnEdit Then
                If ddl_II_Weekly.Text.ToUpper = "NONE" Then
                    ddl_II_Weekly.Enabled = False
                Else
                    ddl_II_Weekly.Enabled = True
                End If
            End If
            ' The first weekly-off combo starts at index 1 and the second at index 0, which
            ' ddl_II_Weekly_SelectedIndexChanged treats as no second weekly off and answers by
            ' disabling the week grid.
            ddl_I_Weekly.SelectedIndex = 1
            ddl_II_Weekly.SelectedIndex = 0

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a DataView row filter from the resolved ids and applies it to DT_Employee's default
    ''' view, through which the bound employee grid shows only matching rows. An id of 0, from the
    ''' All row or from text that matched nothing, drops that clause. For example, company id 3 with
    ''' all other ids 0 gives "employee_id&gt;0 and comp_id=3".
    ''' </summary>
    Private Sub Filter_Mastergrid()
        Try
            Dim strwhere As String
            Dim strwhere1 As String
            Dim strwhere2 As String
            Dim strwhere3 As String
            Dim strwhere4 As String
            Call Get_Master_Id()
            If intCompany_Id = 0 Then
                strwhere1 = ""
            Else
                strwhere1 = " and comp_id=" & intCompany_Id.ToString & ""
            End If

            If intMaster_Filter1_Id = 0 Then
                strwhere = ""
            Else
                strwhere = " and branch_id=" & intMaster_Filter1_Id.ToString & ""
            End If

            If intMaster_Filter2_Id = 0 Then
                strwhere2 = ""
            Else
                strwhere2 = " and department_id=" & intMaster_Filter2_Id.ToString & ""

            End If

            If intMaster_Filter3_Id = 0 Then
                strwhere3 = ""
            Else
                strwhere3 = " and designation_id=" & intMaster_Filter3_Id.ToString & ""
            End If

            ' This clause is always present so that each optional clause can begin with "and".
            strwhere4 = "employee_id>0"


            DT_Employee.DefaultView.RowFilter = strwhere4 & strwhere & strwhere2 & strwhere1 & strwhere3
            Dt_Record = DT_Employee.DefaultView.ToTable.Copy
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)

        End Try
    End Sub
    ''' <summary>
    ''' Turns each combo's display text into an id by looking it up by name in its master table,
    ''' doubling single quotes for the Select expression. Empty combo text leaves the previous id
    ''' unchanged, while text that matches nothing resets the id to 0, meaning no filter. When two
    ''' master rows share a name, the first match wins.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            If ddl_branch.Text.Length > 0 Then
                Dim rows As DataRow() = dt_location.Select("name='" & ddl_branch.Text.Trim.Replace("'", "''") & "'")
                If rows.Length > 0 Then
                    intMaster_Filter1_Id = CInt(rows(0)("id"))
                Else
                    intMaster_Filter1_Id = 0
                End If
            End If

            If ddl_department.Text.Length > 0 Then
                Dim rows As DataRow() = Dt_Department.Select("name='" & ddl_department.Text.Trim.Replace("'", "''") & "'")
                If rows.Length > 0 Then
                    intMaster_Filter2_Id = CInt(rows(0)("id"))
                Else
                    intMaster_Filter2_Id = 0
                End If
            End If

            If ddl_company.Text.Length > 0 Then
                Dim rows As DataRow() = dt_comapny.Select("company_nm='" & ddl_company.Text.Trim.Replace("'", "''") & "'")
                If rows.Length > 0 Then
                    intCompany_Id = CInt(rows(0)("id"))
                Else
                    intCompany_Id = 0
                End If
            End If

            If ddl_Designation.Text.Length > 0 Then
                Dim rows As DataRow() = dt_designation.Select("name='" & ddl_Designation.Text.Trim.Replace("'", "''") & "'")
                If rows.Length > 0 Then
                    intMaster_Filter3_Id = CInt(rows(0)("id"))
                Else
                    intMaster_Filter3_Id = 0
                End If
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the three status values, defines the chk, on_Days and Day_status columns, binds the
    ''' table to the grid and creates its checkbox, text and combo columns. Runs once, from Load.
    ''' </summary>
    Private Sub Fill_Weekly_OffGrid()
        Try
            Dim dRow As DataRow
            ArrDay_Status.Add("Full")
            ArrDay_Status.Add("Half")
            ArrDay_Status.Add("Qtr")
            Dt_Weekly_Off.Clear()
            Dim col As DataColumn = New DataColumn("chk", Type.GetType("System.Int32"))
            col.AllowDBNull = True
            Dt_Weekly_Off.Columns.Add(col)
            col = New DataColumn("on_Days", Type.GetType("System.String"))
            col.AllowDBNull = True
            col.MaxLength = 10
            Dt_Weekly_Off.Columns.Add(col)
            col = New DataColumn("Day_status", Type.GetType("System.String"))
            col.AllowDBNull = True
            col.MaxLength = 20
            Dt_Weekly_Off.Columns.Add(col)
            dgv_WeeklyII_Status.DataSource = Dt_Weekly_Off

            dgv_WeeklyII_Status.CreateCheckBox("chk", "Select", 45, False, True, False, False)
            dgv_WeeklyII_Status.CreateTextBox("on_Days", "Week", 50, True, True)
            dgv_WeeklyII_Status.CreateCombo("Day_status", "Status", ArrDay_Status, 50, False, True)

            Dim Last_Week As Integer
            ' Rows 1 to 5 are labelled with their week number and row 6 with Last, all unchecked
            ' with status Full. AcceptChanges afterwards leaves later grid edits as the only
            ' pending changes.
            For Last_Week = 1 To 6
                dRow = Dt_Weekly_Off.NewRow
                dRow("chk") = 0
                If Last_Week = 6 Then
                    dRow("on_Days") = "Last"
                Else
                    dRow("on_Days") = Last_Week.ToString
                End If
                dRow("Day_status") = "Full"
                Dt_Weekly_Off.Rows.Add(dRow)


            Next Last_Week
            Dt_Weekly_Off.AcceptChanges()
            dgv_WeeklyII_Status.Refresh()
            dgv_WeeklyII_Status.Columns("Day_status").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            For Each column As DataGridViewColumn In dgv_WeeklyII_Status.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the current employee list and binds it directly to dgv_EmpList, so checkbox edits land
    ''' in DT_Employee's chk column, which CheckControl sums and AddShiftReschedule filters on. The
    ''' id columns are created with zero width but stay in the table for Filter_Mastergrid's row
    ''' filter.
    ''' </summary>
    Private Sub Fill_EmployeeGrid()
        Try
            Using Common_currentemp As New BCLCommonMaster(G_ConString, "CURRENTEMPTRANSFER", strDatabaseType, 1)
                DT_Employee = Common_currentemp.GetMaster(PageMode.Filter, strDatabaseType).Tables("Master_info")
            End Using
            ' The data source is set to Nothing first so that the grid rebinds to the newly
            ' fetched table.
            dgv_EmpList.DataSource = Nothing
            dgv_EmpList.DataSource = DT_Employee

            dgv_EmpList.CreateCheckBox("chk", "", 30, True, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 90, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Name", 150, True, True)
            dgv_EmpList.CreateTextBox("company_nm", "Company Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Branch", "Branch/Location", 150, True, True)
            dgv_EmpList.CreateTextBox("Department", "Department", 160, True, True)
            dgv_EmpList.CreateTextBox("Designation", "Designation", 150, True, True)
            dgv_EmpList.CreateTextBox("Category", "Emp Group", 100, True, False)
            dgv_EmpList.CreateTextBox("holidaygrp", "Holiday Group", 110, True, False)
            dgv_EmpList.CreateTextBox("leavegrp", "Leave Group", 110, True, False)
            dgv_EmpList.CreateTextBox("shiftgrp", "Shift group", 100, True, False)
            dgv_EmpList.CreateTextBox("Grade", "Grade", 90, True, False)


            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpList.CreateCheckBox("is_active", "Is Active ?", 100, True, False, False, False)
            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, False, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, False, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0, False, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0, False, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, False, False)
            dgv_EmpList.CreateTextBox("leave_group", "leave_group", 0, False, False)
            dgv_EmpList.CreateTextBox("holiday_group", "holiday_group", 0, False, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, False, False)
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, False, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 50, False, False)


            ' The checkbox, code and card number columns are frozen so that they stay visible
            ' during horizontal scrolling; sorting is turned off for every column.
            dgv_EmpList.AllowUserToAddRows = False
            dgv_EmpList.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.Columns("chk").ReadOnly = False
            dgv_EmpList.Columns("chk").Frozen = True
            dgv_EmpList.Columns("Employee Code").Frozen = True
            dgv_EmpList.Columns("Card No").Frozen = True
            For Each column As DataGridViewColumn In dgv_EmpList.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The strDatabaseType set here is passed to every master and device call, while the
    ''' parameterless constructor leaves it Nothing. intMst_Id seeds intEmpID, which
    ''' AddShiftReschedule overwrites for each selected employee.
    ''' </summary>
    Public Sub New(ByVal CallType As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal strDbtype As String = "SQL")
        intEmpID = intMst_Id
        blnLoad = True
        strCallType = CallType
        strDatabaseType = strDbtype
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Collects the labels of checked week rows into strOnDays as a comma list, with the matching
    ''' statuses in a local list; for example, checking rows 2 and Last gives "2,Last". The grid is
    ''' read only when the second weekly-off index is above 0. Otherwise strOnDays stays empty and
    ''' no second weekly-off dates are marked. The leading comma that each append adds is stripped
    ''' at the end.
    ''' </summary>
    Private Sub Days_Status()
        Dim i As Integer
        Dim CheckVal As Integer
        Dim _Day As String
        Dim _Status As String
        Dim Day_Sts As String
        Try
            strOnDays = ""
            Day_Sts = ""
            If ddl_II_Weekly.SelectedIndex > 0 Then
                For i = 0 To dgv_WeeklyII_Status.RowCount - 1
                    ' A checkbox cell that was never edited can hold DBNull, which is counted as
                    ' unchecked.
                    CheckVal = CInt(IIf(IsDBNull(dgv_WeeklyII_Status("chk", i).Value), 0, dgv_WeeklyII_Status("chk", i).Value))
                    If CheckVal = 1 Then
                        _Day = dgv_WeeklyII_Status("on_days", i).Value.ToString
                        _Status = dgv_WeeklyII_Status("Day_status", i).Value.ToString
                        strOnDays = strOnDays & "," & _Day
                        Day_Sts = Day_Sts & "," & _Status
                    End If
                Next i
            End If
            If Day_Sts.Length > 0 Then Day_Sts = Day_Sts.Substring(1)
            If strOnDays.Length > 0 Then strOnDays = strOnDays.Substring(1)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes. A failing check shows a message, focuses the
    ''' control at fault and leaves with Exit Function, which returns the Boolean default False. It
    ''' checks that at least one employee is ticked (summed over all of DT_Employee, not only the
    ''' filtered rows), that the end date is not before the start date, that the two weekly-off days
    ''' differ, and that a week row is ticked when a second weekly-off day is named.
    ''' </summary>
    Function CheckControl() As Boolean

        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        Dim SumCheck As Integer

        SumCheck = DT_Employee.Compute("sum(chk)", "")
        If SumCheck = 0 Then
            MessageBox.Show("Please Select Employee !", "Select ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgv_EmpList.Focus()
            Exit Function

        End If

        If dtp_End.Value < dtp_Start.Value Then
            MessageBox.Show("Please Check Start Date, End Date....", "Invalid Date Range Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dtp_End.Focus()
            Exit Function
        End If

        ' Index 0 is left out of the equality test, so two unset choices do not count as the same
        ' day.
        If ddl_I_Weekly.SelectedIndex <> 0 And ddl_II_Weekly.SelectedIndex <> 0 Then
            If ddl_I_Weekly.SelectedIndex = ddl_II_Weekly.SelectedIndex Then
                MessageBox.Show("Please Check Weekly Off !", "Both Weekly off are same", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ddl_I_Weekly.Focus()
                Exit Function
            End If
        End If

        If ddl_II_Weekly.Text.Trim.ToUpper <> "NONE" Then
            Dim SumCheck1 As Integer

            SumCheck1 = Dt_Weekly_Off.Compute("sum(chk)", "")
            If SumCheck1 = 0 Then
                MessageBox.Show("Please Select second weekly off !", "Select ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dgv_WeeklyII_Status.Focus()
                Exit Function

            End If


        End If

        Return True
    End Function
    ''' <summary>
    ''' Leaves if no employees are loaded, validates with CheckControl, asks for confirmation, then
    ''' runs AddShiftReschedule. The form closes only when that returns True; otherwise a generic
    ''' error appears, after any message AddShiftReschedule has already shown.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim blnResult As Boolean
        Try
            If DT_Employee.Rows.Count = 0 Then
                Exit Sub
            End If

            If Not CheckControl() Then
                Exit Sub
            End If

            Dim _Result As DialogResult = MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If _Result = Windows.Forms.DialogResult.Yes Then
                blnResult = AddShiftReschedule()
            Else
                Exit Sub
            End If
            If blnResult Then
                MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Else
                MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' For each selected employee, builds one emp_shift_schedule row per calendar day in the range
    ''' and passes it to BulkInsert_tran along with a delete statement for that employee and range.
    ''' Working days get the ddl_Shift id, days whose day_name equals the first weekly-off text get
    ''' 1001, and dates in DT_SecondWeekly get 1002, overriding either. Returns True after the last
    ''' insert succeeds; a failed insert throws, stops the loop and returns False.
    ''' </summary>
    Function AddShiftReschedule() As Boolean
        Try
            Call Get_Master_Id()
            Dim strWeeklyOffquery As String = String.Empty
            Dim i As Integer
            Dim j As Integer
            Dim sCheckFld() As String
            Dim effective_date As Date
            Dim int_check As Integer
            Using common_shift_reschedule As New BCLCommonMaster(G_ConString, "SHIFT_RESCHEDULE", strDatabaseType, 1)
                Dim strWeekOffCheck As String
                Dim strcurr As String
                Dim last_week As Integer
                Dim changed_ShiftId As Integer
                Dim _to_date As Date
                Dim _From_date As Date
                Dim DT_Selected_Rows As New DataTable
                Dim DT_Current_Emp As New DataTable

                ' AcceptChanges commits the grid's checkbox edits before the copy is made. The
                ' filter accepts chk as 1 or true, so it works whether the column holds numbers or
                ' booleans, and ToTable keeps only employee_id without removing duplicates.
                DT_Employee.AcceptChanges()
                DT_Current_Emp = DT_Employee.Copy
                sCheckFld = "chk,employee_id".Split(","c)
                DT_Current_Emp.DefaultView.RowFilter = "chk=1 or chk=true"
                DT_Selected_Rows = DT_Current_Emp.DefaultView.ToTable("", False, sCheckFld(1))

                ' Leaving here returns False, so btn_Save_Click also shows its own error message.
                If DT_Selected_Rows.Rows.Count = 0 Then
                    MessageBox.Show("Please select employees", "Employee not selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Function

                End If
                Dim strTo_Date As Date

                Dim strFrom_date As Date
                strFrom_date = dtp_Start.Value.Date
                strTo_Date = dtp_End.Value.Date
                ' An empty command name is used because this instance only fetches the calendar
                ' for the range.
                Using common As New BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                    Dt_Calender = common.GetCalender(strFrom_date.Date, strTo_Date.Date, strDatabaseType).Tables("Calender")
                End Using
                ' Days_Status fills strOnDays from the week grid. An empty result skips the second
                ' weekly-off filter and leaves DT_SecondWeekly unchanged.
                Days_Status()
                If strOnDays.Length > 0 Then
                    ' Last can only sit at the end of strOnDays because it is the sixth grid row.
                    ' For example, "2,Last" sets last_week to 100 and strOnDays to "2", so the
                    ' filter becomes wk in (2) or wk_last=100. "Last" alone becomes wk in (100) or
                    ' wk_last=100, and "1,3" gives last_week 0 and wk in (1,3).
                    If strOnDays.EndsWith("Last") Then
                        last_week = 100
                    Else
                        last_week = 0
                    End If
                    strOnDays = strOnDays.Replace(",Last", "")
                    strOnDays = strOnDays.Replace("Last", "100")
                    Dim rowCount As Integer
                    rowCount = Dt_Calender.Rows.Count
                    If rowCount > 0 Then
                        If last_week = 0 Then
                            Dt_Calender.DefaultView.RowFilter = "day_name='" & ddl_II_Weekly.Text.Trim & "' and wk in (" & strOnDays & ")"
                        Else
                            Dt_Calender.DefaultView.RowFilter = "day_name='" & ddl_II_Weekly.Text.Trim & "' and (wk in (" & strOnDays & ") or wk_last=" & last_week & " )"
                        End If
                        DT_SecondWeekly = Dt_Calender.DefaultView.ToTable
                    End If
                End If
                ' 1002 is written for second weekly-off dates and 1001 for days on the first
                ' weekly-off day, each into all three shift columns.
                changed_ShiftId = 1002
                strWeekOffCheck = ddl_II_Weekly.Text
                strcurr = ddl_I_Weekly.Text
                int_check = 0
                Dim dt_data_rowexst As New DataTable
                Dim dt_data_rownexst As New DataTable
                _From_date = dtp_Start.Value.Date
                _to_date = dtp_End.Value.Date
                ' Dt_Shift is filled by ddl_ShiftGroup_SelectedIndexChanged, so a shift group must
                ' have been selected before saving. A shift name that matches nothing writes shift
                ' id 0.
                Dim dr_result() As DataRow = Dt_Shift.Select("disp_name='" & ddl_Shift.Text.Trim.Replace("'", "''") & "'")
                If dr_result.Length > 0 Then
                    shift_id = dr_result(0)("id")
                Else
                    shift_id = 0

                End If
                ' Untyped columns named after those of emp_shift_schedule; sno is left empty and
                ' roster_id is always 0.
                Dim dt_table As DataTable = New DataTable
                dt_table.Columns.Add("sno")
                dt_table.Columns.Add("month_date")
                dt_table.Columns.Add("employee_id")
                dt_table.Columns.Add("roster_id")
                dt_table.Columns.Add("shift_id")
                dt_table.Columns.Add("curr_shift_id")
                dt_table.Columns.Add("pre_shift_id")


                For i = 0 To DT_Selected_Rows.Rows.Count - 1
                    For j = 0 To Dt_Calender.Rows.Count - 1
                        Dim dRow As DataRow

                        dRow = dt_table.NewRow
                        ' Only each employee's first row takes its date from the calendar; every
                        ' later row adds one day to the previous row's date. The dates therefore
                        ' line up with calendar row j, whose day_name is compared, only when the
                        ' calendar lists consecutive days without gaps.
                        If dt_table.Rows.Count = 0 Then
                            dRow("month_date") = Dt_Calender.Rows(j)("Days")

                        Else
                            dRow("month_date") = DateAdd(DateInterval.Day, 1, dt_table.Rows(dt_table.Rows.Count - 1)("month_date"))
                        End If
                        ' intEmpID is overwritten for each employee and is read by the delete
                        ' statement after the inner loop.
                        intEmpID = DT_Selected_Rows.Rows(i)("employee_id")
                        dRow("employee_id") = intEmpID
                        dRow("roster_id") = 0
                        ' The first weekly-off test compares the calendar's day_name with the
                        ' combo text, so both must use the same spelling.
                        If Dt_Calender.Rows(j)("day_name") = strcurr Then
                            dRow("shift_id") = 1001
                            dRow("curr_shift_id") = 1001
                            dRow("pre_shift_id") = 1001
                        Else
                            dRow("shift_id") = shift_id
                            dRow("curr_shift_id") = shift_id
                            dRow("pre_shift_id") = shift_id
                        End If
                        ' Rows(j) below is the row just added, because dt_table is cleared after
                        ' every employee and gains exactly one row per calendar row.
                        dt_table.Rows.Add(dRow)
                        'Changes For WeeklyOff
                        effective_date = dt_table.Rows(j)("month_date")
                        ' DT_SecondWeekly is filled only when at least one week row is checked.
                        If strOnDays.Length > 0 Then
                            ' For example, with Saturday as the second weekly off and week 2
                            ' checked, DT_SecondWeekly holds that month's second Saturday, so that
                            ' day's row gets 1002 in place of the regular or 1001 value.
                            For int_check = 0 To DT_SecondWeekly.Rows.Count - 1
                                If effective_date = DT_SecondWeekly.Rows(int_check)("Days") And DT_SecondWeekly.Rows(int_check)("day_name") = strWeekOffCheck Then
                                    dt_table.Rows(j)("shift_id") = changed_ShiftId
                                    dt_table.Rows(j)("curr_shift_id") = changed_ShiftId
                                    dt_table.Rows(j)("pre_shift_id") = changed_ShiftId
                                End If
                            Next
                        End If

                        dt_table.AcceptChanges()
                    Next


                    ' strTo_Date now holds the start date and strFrom_date the end date, so the
                    ' BETWEEN in the delete statement runs from start to end; the Access branch
                    ' wraps both literals in CDate.
                    strTo_Date = dtp_Start.Value.Date
                    strFrom_date = dtp_End.Value.Date
                    strWeeklyOffquery = ""
                    If strDatabaseType = "ACCESS" Then
                        strWeeklyOffquery = "delete from emp_shift_schedule where employee_id=" & intEmpID & " and month_date between cdate('" & strTo_Date.ToString("yyyy-MM-dd") & "') and cdate('" & strFrom_date.ToString("yyyy/MM/dd") & "') "
                    Else
                        strWeeklyOffquery = "delete from emp_shift_schedule where employee_id=" & intEmpID & " and month_date between '" & strTo_Date.ToString("yyyy/MM/dd") & "' and '" & strFrom_date.ToString("yyyy/MM/dd") & "'"
                    End If
                    Using Common_weekly_off As New BCLDevice(G_ConString, 0, strDatabaseType)
                        ' A False result throws, which ends the loop with the remaining employees
                        ' not written.
                        If Common_weekly_off.BulkInsert_tran(dt_table, "emp_shift_schedule", strWeeklyOffquery, strDatabaseType) = False Then
                            Throw New Exception("Insert Master Failed")
                        End If
                        AddShiftReschedule = True
                    End Using

                    ' Clearing the table restarts the date chain and the row indexing for the next
                    ' employee.
                    dt_table.Clear()
                Next i

            End Using
        Catch ex As Exception
            AddShiftReschedule = False
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Maps a day name, case-insensitively, to the DayOfWeek numbering from Sunday 0 to Saturday 6,
    ''' or to -1 for any other text; for example, "monday" gives 1.
    ''' </summary>
    Private Function GetDayNumber(ByVal strday As String) As Integer
        Try
            Select Case strday.ToUpper
                Case DayOfWeek.Sunday.ToString.ToUpper
                    GetDayNumber = 0
                Case DayOfWeek.Monday.ToString.ToUpper
                    GetDayNumber = 1
                Case DayOfWeek.Tuesday.ToString.ToUpper
                    GetDayNumber = 2
                Case DayOfWeek.Wednesday.ToString.ToUpper
                    GetDayNumber = 3
                Case DayOfWeek.Thursday.ToString.ToUpper
                    GetDayNumber = 4

                Case DayOfWeek.Friday.ToString.ToUpper
                    GetDayNumber = 5
                Case DayOfWeek.Saturday.ToString.ToUpper
                    GetDayNumber = 6
                Case Else
                    GetDayNumber = -1
            End Select

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)

        End Try
    End Function
  

    ''' <summary>
    ''' Resolves the chosen group to its id and applicable_month, fetches that group's shift details
    ''' for the date, drops rows with grp_id 0 and rebinds ddl_Shift to the rest. An unmatched group
    ''' name falls back to id 0 and 01/01/1900.
    ''' </summary>
    Private Sub ddl_ShiftGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_ShiftGroup.SelectedIndexChanged
        Try
            Dim effective_date As Date

            Dim dr_result() As DataRow = Dt_Shift_Grp.Select("name='" & ddl_ShiftGroup.Text.Trim.Replace("'", "''") & "'")
            If dr_result.Length > 0 Then
                intShiftGrp_Id = dr_result(0)("id")
                effective_date = dr_result(0)("applicable_month")
            Else
                intShiftGrp_Id = 0
                effective_date = CDate("01/01/1900")
            End If
            Dim DT_Shift_Group_effect As New DataTable
            Using common_shift_rota As New BCLCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
                DT_Shift_Group_effect = common_shift_rota.GetMasterById(intShiftGrp_Id, effective_date, strDatabaseType, 0).Tables("Master_info")
            End Using
            DT_Shift_Group_effect.DefaultView.RowFilter = "grp_id<>0"

            Dt_Shift = DT_Shift_Group_effect.DefaultView.ToTable

            ddl_Shift.SelectedIndex = -1
            ddl_Shift.Items.Clear()
            ddl_Shift.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Shift.SourceDataString = New String(3) {"disp_name", "id", "start_time", "end_time"}
            ddl_Shift.SourceDataTable = Dt_Shift
            If ddl_Shift.Items.Count > 0 Then ddl_Shift.SelectedIndex = 0
            Dim i As Integer
            Dim _Filter As String
            ' ArrShift is rebuilt from scratch with every shift display name.
            ArrShift.Clear()
            For i = 0 To Dt_Shift.Rows.Count - 1
                _Filter = Dt_Shift.Rows(i)("disp_name")
                ArrShift.Add(_Filter)
            Next i
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Index 0 disables the week grid and unticks every row, so no week stays selected from an
    ''' earlier choice; any other index re-enables the grid.
    ''' </summary>
    Private Sub ddl_II_Weekly_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_II_Weekly.SelectedIndexChanged
        Dim i As Integer
        If ddl_II_Weekly.SelectedIndex = 0 Then
            dgv_WeeklyII_Status.Enabled = False
            For i = 0 To dgv_WeeklyII_Status.Rows.Count - 1
                dgv_WeeklyII_Status("chk", i).Value = 0
            Next i
        Else
            dgv_WeeklyII_Status.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Ticks or unticks each row the grid currently shows. Employees hidden by the filter keep
    ''' their state, and AddShiftReschedule, which filters a full copy of DT_Employee, still
    ''' includes hidden ones that are ticked.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Try
            If chk_All.Checked = True Then
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRowCheck).Value = 1

                Next
            Else
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRowCheck).Value = 0

                Next
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' All four filter combos rerun the same filter, which re-reads every combo, so the order in
    ''' which they change does not matter.
    ''' </summary>
    Private Sub ddl_company_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_company.SelectedIndexChanged
        Try
            Call Filter_Mastergrid()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_branch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_branch.SelectedIndexChanged
        Try
            Call Filter_Mastergrid()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_department_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_department.SelectedIndexChanged
        Try
            Call Filter_Mastergrid()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_Designation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Designation.SelectedIndexChanged
        Try
            Call Filter_Mastergrid()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
   
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
        ' After the form is closed, the home screen is shown again.
        myStartupForm.MYHome()
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue frame only when the paint event comes from the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)

        Dim ctr As Control = CType(sender, Control)
        If ctr.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Resize handler wired in Load; it repaints the whole form so that the border is redrawn at
    ''' the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Releasing the mouse capture and sending a caption-area button-down lets the user drag the
    ''' form by its header label or panel.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' Reloads Dt_Calender for the current range only while blnNew or blnEdit is set;
    ''' AddShiftReschedule fetches its own calendar in any case.
    ''' </summary>
    Private Sub dtp_End_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim _to_date As DateTime
        Dim _From_date As DateTime
        If blnNew Or blnEdit Then

            _From_date = dtp_Start.Value.Date
            _to_date = dtp_End.Value.Date
            Using common As New BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                Dt_Calender = common.GetCalender(_From_date.Date, _to_date.Date, strDatabaseType).Tables("Calender")
            End Using
        End If
    End Sub

End Class
