' Sets up a partial user control used for attendance, salary, gratuity and special-holiday
' screens, and gathers the employees checked in its grid. On load it picks the database type from
' global flags, reads the attendance month to limit the date pickers, and rearranges buttons,
' labels and pickers according to the mode string in strFrmTag. It then fills the filter combos
' through Fill_Master_Filter_Combo, fills the grid, fires the branch and month handlers once, and
' applies per-user form restrictions. Get_EmployeeID_List turns the grid's checked rows into a
' comma-separated id list in the shared strEmpId builder for use elsewhere in the class.
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared

Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class UserControl_Attendance
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Sets the screen's starting state from strFrmTag, which is compared in upper case, so the
    ''' tag's case does not matter. The order matters here: pickers get their limits before their
    ''' values, combos are filled before the grid, and blnLoad is cleared only after both are filled
    ''' and before the branch handler is called by hand.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' First and last day of the current month, built without any time part. For a 30-day month
        ' this gives day 1 and day 30. They are the defaults if no attendance month is returned.
        Dim dtMinDate As Date = New Date(Date.Now.Year, Date.Now.Month, 1)
        Dim dtMaxDate As Date = dtMinDate.AddMonths(1).AddDays(-1)
        Try
            Call Apply_themeUserControl(Me, gHeadColor, gBodyColor, gGridColor, gGridRowColor, gGridRowAltColor)
            ' The same button carries three captions, so later handlers can share it across modes.
            If strFrmTag.ToUpper = "CALCULATE_SALARY" Then
                btn_CalculateAtt.Text = "&Calculate Salary"
            ElseIf strFrmTag.ToUpper = "SPECIALHOLIDAY" Then
                btn_CalculateAtt.Text = "&Save"
            Else
                btn_CalculateAtt.Text = "&Calculate Attendance"
            End If
            Call AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            ' The resulting strDbtype is passed to every BCLCommonMaster and UserAccess call in
            ' this control, so it must be set before any data is fetched.
            If blnSqlServer = True Then
                strDbtype = "SQL"
            ElseIf blnAccess = True Then
                strDbtype = "ACCESS"
            Else
                blnValidLic = True
                strDbtype = "ORACLE"
            End If

            ' blnLoad stays True from here until both the combos and the grid are filled.
            blnLoad = True
            df = New MyProgress()
            df.show_data("Please Wait ...Loading")
            Me.BackColor = Color.Transparent
            btn_CalculateAtt.Location = New System.Drawing.Point(519, 0)
            ' Salary and gratuity modes first ask for the salary month and fall back to the
            ' attendance month only when that query returns no rows. Every other mode reads the
            ' attendance month directly.
            If strFrmTag.ToUpper = "CALCULATE_SALARY" Or strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Then
                Using objCom As New BCLWorkforce.BCLCommonMaster(G_ConString, "CALC_SALARY_FOR_ATTEN", strDbtype, intGlobalUserID)
                    dt_calc_Month = objCom.GetMasterById(0, Nothing, strDbtype, 0).Tables(0)
                End Using

                If dt_calc_Month.Rows.Count = 0 Then
                    Using objCom As New BCLWorkforce.BCLCommonMaster(G_ConString, "CALC_MONTH_FOR_ATTEN", strDbtype, intGlobalUserID)
                        dt_calc_Month = objCom.GetMasterById(0, Nothing, strDbtype, 0).Tables(0)
                    End Using
                End If
            Else
                Using objCom As New BCLWorkforce.BCLCommonMaster(G_ConString, "CALC_MONTH_FOR_ATTEN", strDbtype, intGlobalUserID)
                    dt_calc_Month = objCom.GetMasterById(0, Nothing, strDbtype, 0).Tables(0)
                End Using
            End If

            ' With no row, dtMinDate and dtMaxDate keep the current month set above and the pickers
            ' keep their own limits. The mode branches below still assign those values.
            If dt_calc_Month.Rows.Count > 0 Then
                ' The att_month value is turned into text and then back into a Date through VB's
                ' implicit conversion, so parsing follows the current culture settings.
                Dim dt As Date = dt_calc_Month.Rows(0).Item("att_month").ToString
                dtMinDate = New Date(dt.Year, dt.Month, 1)
                ' DaysInMonth handles leap years, so a leap-year February gives a maximum of day
                ' 29.
                Dim daysInMonth As Integer = Date.DaysInMonth(dt.Year, dt.Month)

                dtMaxDate = New Date(dt.Year, dt.Month, daysInMonth)
                ' All three pickers get the same one-month window. Values assigned in the mode
                ' branches below must fall inside it.
                dtp_From.MinDate = dtMinDate.Date
                dtp_From.MaxDate = dtMaxDate.Date


                dtp_To.MinDate = dtMinDate.Date
                dtp_To.MaxDate = dtMaxDate.Date

                dtp_Month.MinDate = dtMinDate.Date
                dtp_Month.MaxDate = dtMaxDate.Date

            End If
            ' Each mode branch repeats the same rule. If the attendance month is the current
            ' calendar month, both pickers start at today. Otherwise they span the whole of that
            ' month, from dtMinDate to dtMaxDate.
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "DATE_WISE_PA" Then
                If strFrmTag.ToUpper = "PUNCH_DAILY" Then
                    btn_Delete.Visible = True
                    btn_Modify.Location = New System.Drawing.Point(462, 0)
                    btn_View.Location = New System.Drawing.Point(599, 0)
                    btn_Delete.Location = New System.Drawing.Point(681, 0)
                End If

                ' Daily modes show one date only. The hidden From picker is still given a value.
                lbl_From.Visible = False
                dtp_From.Visible = False
                lblTo.Text = "Date"

                If dtMaxDate.Month = Date.Now.Month And dtMaxDate.Year = Date.Now.Year Then
                    dtp_From.Value = Date.Now.Date
                    dtp_To.Value = Date.Now.Date
                Else
                    dtp_From.Value = dtMinDate.Date
                    dtp_To.Value = dtMaxDate.Date
                End If
                btn_CalculateAtt.Visible = False
            ElseIf strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "CALCULATE_SALARY" Then
                ddl_punchType.Enabled = False
                If dtMaxDate.Month = Date.Now.Month And dtMaxDate.Year = Date.Now.Year Then
                    dtp_From.Value = Date.Now.Date
                    dtp_To.Value = Date.Now.Date
                Else
                    dtp_From.Value = dtMinDate.Date
                    dtp_To.Value = dtMaxDate.Date
                End If

                btn_Modify.Visible = False
                ddl_punchType.Visible = False
                lbl_FilterPunch.Visible = False
                dtp_To.Enabled = False
                dtp_From.Enabled = False
                lbl_Month.Visible = True
                dtp_Month.Visible = True
                dtp_Month.Value = dtp_From.Value.Date
                dtp_To.Location = New System.Drawing.Point(683, 1)
                lblTo.Location = New System.Drawing.Point(650, 1)
                dtp_From.Location = New System.Drawing.Point(550, 1)
                lbl_From.Location = New System.Drawing.Point(505, 1)
                dtp_Month.Location = New System.Drawing.Point(390, 1)
                lbl_Month.Location = New System.Drawing.Point(340, 1)
            ElseIf strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Then
                btn_Delete.Visible = False
                btn_CalculateAtt.Visible = False
                btn_Modify.Location = New System.Drawing.Point(540, 0)
                btn_View.Location = New System.Drawing.Point(680, 0)

                If dtMaxDate.Month = Date.Now.Month And dtMaxDate.Year = Date.Now.Year Then
                    dtp_From.Value = Date.Now.Date
                    dtp_To.Value = Date.Now.Date
                Else
                    dtp_From.Value = dtMinDate.Date
                    dtp_To.Value = dtMaxDate.Date
                End If
                ' Only these two modes copy the To date into the dt_To field during load.
                dt_To = dtp_To.Value

                dtp_To.Enabled = False
                dtp_From.Enabled = False
                lbl_Month.Visible = True
                dtp_Month.Visible = True
                dtp_Month.Value = dtp_From.Value.Date
                dtp_To.Location = New System.Drawing.Point(683, 1)
                lblTo.Location = New System.Drawing.Point(650, 1)
                dtp_From.Location = New System.Drawing.Point(550, 1)
                lbl_From.Location = New System.Drawing.Point(505, 1)
                dtp_Month.Location = New System.Drawing.Point(390, 1)
                lbl_Month.Location = New System.Drawing.Point(340, 1)
            ElseIf strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Then
                btn_Delete.Visible = True
                btn_Modify.Location = New System.Drawing.Point(462, 0)
                btn_View.Location = New System.Drawing.Point(599, 0)
                btn_Delete.Location = New System.Drawing.Point(681, 0)

                If dtMaxDate.Month = Date.Now.Month And dtMaxDate.Year = Date.Now.Year Then
                    dtp_From.Value = Date.Now.Date
                    dtp_To.Value = Date.Now.Date
                Else
                    dtp_From.Value = dtMinDate.Date
                    dtp_To.Value = dtMaxDate.Date
                End If
                lbl_Month.Visible = True
                dtp_Month.Visible = True
                dtp_Month.Value = dtp_From.Value.Date
                dtp_To.Location = New System.Drawing.Point(683, 1)
                lblTo.Location = New System.Drawing.Point(650, 1)
                dtp_From.Location = New System.Drawing.Point(550, 1)
                lbl_From.Location = New System.Drawing.Point(505, 1)
                dtp_Month.Location = New System.Drawing.Point(390, 1)
                lbl_Month.Location = New System.Drawing.Point(340, 1)

                btn_CalculateAtt.Visible = False
                btn_Modify.Text = "&Add/Modify"
            ElseIf strFrmTag.ToUpper = "SPECIALHOLIDAY" Then
                btn_Delete.Visible = False
                btn_View.Visible = True
                btn_Modify.Visible = False
                dtp_From.Visible = False
                dtp_To.Visible = False
                lbl_Month.Visible = False
                dtp_Month.Visible = False
                lbl_FilterPunch.Text = "Holiday List(of Att Month)"
                lbl_From.Visible = False
                lblTo.Visible = False
                btn_CalculateAtt.Visible = False
                btn_View.Text = "&Save"
                btn_Delete.Visible = True
                btn_View.Location = New System.Drawing.Point(598, 0)
                btn_Delete.Location = New System.Drawing.Point(681, 0)
                If dtMaxDate.Month = Date.Now.Month And dtMaxDate.Year = Date.Now.Year Then
                    dtp_From.Value = Date.Now.Date
                    dtp_To.Value = Date.Now.Date
                Else
                    dtp_From.Value = dtMinDate.Date
                    dtp_To.Value = dtMaxDate.Date
                End If
            Else
                ddl_punchType.Enabled = False
                If dtMaxDate.Month = Date.Now.Month And dtMaxDate.Year = Date.Now.Year Then
                    dtp_From.Value = Date.Now.Date
                    dtp_To.Value = Date.Now.Date
                Else
                    dtp_From.Value = dtMinDate.Date
                    dtp_To.Value = dtMaxDate.Date
                End If

                dtp_Month.Value = dtp_From.Value.Date

                btn_CalculateAtt.Visible = False
            End If
            Me.Dock = DockStyle.Fill
            intReportType = 0

            ' Combos must be filled before the grid, and the branch handler is called only after
            ' blnLoad is reset.
            Call Fill_Master_Filter_Combo()
            Call Fill_EmployeeGrid()
            blnLoad = False
            ' Selecting the first branch and then calling ddl_Master_1_TextChanged directly makes
            ' the initial filter run once with loading finished.
            If ddl_Branch.Items.Count > 0 Then ddl_Branch.SelectedIndex = 0
            Call ddl_Master_1_TextChanged(sender, e)

            ' The listed modes run the header-check click logic once at startup. PUNCH and
            ' EMP_WISE_PA instead have the header box unchecked and hidden below.
            If strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "CALCULATE_SALARY" Or strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "DATE_WISE_PA" Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Or strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Or strFrmTag.ToUpper = "SPECIALHOLIDAY" Then
                Call HeaderCheckBoxClick(HeaderCheckBox)
            End If
            df.Dispose()
            ' Shows the number of grid rows after filling. RowCount is converted to text
            ' implicitly.
            lbl_TotalRecord.Text = dgvMain.RowCount
            lbl_TotalRecord.Refresh()

            ' The combos switch to list-only style after they are filled and selected.
            ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Department.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_punchType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            If strFrmTag.ToUpper = "PUNCH" Or strFrmTag.ToUpper = "EMP_WISE_PA" Then
                HeaderCheckBox.Checked = False
                HeaderCheckBox.Visible = False
            End If

            'Implement UserVsForm_Restriction
            If intGlobalUserID <> 1 Then
                Dim objUser As New UserAccess(intGlobalUserID, strDbtype)
                objUser.UserVsForm_Restriction(Me, strFrmTag, intGlobalUserID, strDbtype)
            End If
            ' These assignments come after the restriction call, so they decide the final
            ' visibility and placement of the holiday label and combo.
            If strFrmTag.ToUpper = "SPECIALHOLIDAY" Then
                lbl_FilterPunch.Visible = True
                ddl_punchType.Visible = True
                lbl_FilterPunch.Location = New System.Drawing.Point(310, 2)
                ddl_punchType.Location = New System.Drawing.Point(610, 1)
                ddl_punchType.Size = New System.Drawing.Size(211, 22)
            Else
                lbl_FilterPunch.Visible = False
                ddl_punchType.Visible = False
            End If
            ' Month-driven modes call the month handler once so that the From and To values are
            ' worked out from dtp_Month before the user interacts.
            If strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "CALCULATE_SALARY" Or strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Then
                Call dtp_Month_ValueChanged(sender, e)
            End If
            If intGlobalUserID > 1 Then Call CheckUserPermission()
        Catch ex As Exception
            ' Any failure during load ends up here. Steps after the failing one are skipped, so
            ' the screen can be left partly arranged.
            df.Dispose()
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the master tables behind each filter combo and binds them, all inside one Try, so an
    ''' error in one master stops the ones after it. Company, branch, and usually department and
    ''' employee group each get an extra "All" row with id 0 before SortTable is called on id.
    ''' </summary>
    Private Sub Fill_Master_Filter_Combo()
        Try
            'Fill Company Combo
            Dt_Comapny = New DataTable
            Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDbtype, intGlobalUserID)
                ' The BCLCommonMaster result is read from the "Master_info" table. Company and
                ' branch get the All row even when the query returns no rows.
                Dt_Comapny = obj.GetMaster(0, strDbtype).Tables("Master_info")
            End Using

            Dim row1 As DataRow = Dt_Comapny.NewRow
            row1("id") = 0
            row1("Company_nm") = "All"
            Dt_Comapny.Rows.Add(row1)

            SortTable(Dt_Comapny, "id")
            ' Selection is cleared and items removed before the new source is set, so the combo
            ' rebuilds its items from the new table.
            ddl_Company.SelectedIndex = -1
            ddl_Company.Items.Clear()
            ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ' SourceDataString lists the table columns the combo takes: display text first, then
            ' id.
            ddl_Company.SourceDataString = New String(1) {"company_nm", "id"}
            ddl_Company.SourceDataTable = Dt_Comapny
            If ddl_Company.Items.Count > 0 Then ddl_Company.SelectedIndex = 0

            'Fill Branch Combo
            Dt_Branch = New DataTable
            Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "BRANCH", strDbtype, intGlobalUserID)
                Dt_Branch = obj.GetMaster(0, strDbtype).Tables("Master_info")
            End Using

            Dim row As DataRow = Dt_Branch.NewRow
            row("id") = 0
            row("name") = "All"
            Dt_Branch.Rows.Add(row)
            SortTable(Dt_Branch, "id")

            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Branch.SourceDataString = New String(1) {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch

            If ddl_Branch.Items.Count > 0 Then ddl_Branch.SelectedIndex = 0

            'Fill Department Combo
            Dt_Department = New DataTable

            Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEPARTMENT", strDbtype, intGlobalUserID)
                Dt_Department = obj.GetMaster(0, strDbtype).Tables("Master_info")
            End Using

            ' Department is bound only when rows exist, and then with the name column alone. Its
            ' first item is selected later, after employee groups are loaded.
            If Dt_Department.Rows.Count > 0 Then
                Dim rowDept As DataRow = Dt_Department.NewRow
                rowDept("id") = 0
                rowDept("name") = "All"
                Dt_Department.Rows.Add(rowDept)
                SortTable(Dt_Department, "id")

                ddl_Department.SelectedIndex = -1
                ddl_Department.Items.Clear()
                ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_Department.SourceDataString = New String(0) {"name"}
                ddl_Department.SourceDataTable = Dt_Department
            End If

            'Fill EMpCategory Combo
            Dt_EmpGroup = New DataTable

            Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbtype, intGlobalUserID)
                Dt_EmpGroup = obj.GetMaster(0, strDbtype).Tables("Master_info")
            End Using

            If Dt_EmpGroup.Rows.Count > 0 Then
                ' In the two calculate modes, when the first row's date_count is above 1, no All
                ' row is added, so the user must pick a specific group. The text is compared to 1
                ' numerically under implicit conversion. For example, "2" skips the All row and
                ' "1" adds it.
                If (strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "CALCULATE_SALARY") And Dt_EmpGroup.Rows(0).Item("date_count").ToString > 1 Then
                Else
                    Dim rowGroup As DataRow = Dt_EmpGroup.NewRow
                    rowGroup("id") = 0
                    rowGroup("name") = "All"
                    Dt_EmpGroup.Rows.Add(rowGroup)
                    SortTable(Dt_EmpGroup, "id")
                End If

                ddl_EmpGroup.SelectedIndex = -1
                ddl_EmpGroup.Items.Clear()
                ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_EmpGroup.SourceDataString = New String(1) {"name", "id"}
                ddl_EmpGroup.SourceDataTable = Dt_EmpGroup
                If ddl_EmpGroup.Items.Count > 0 Then ddl_EmpGroup.SelectedIndex = 0
            End If
            'Fill Designation Combo
            Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "DESIGNATION", strDbtype, intGlobalUserID)
                ' Designations are loaded into Dt_Designation here but are not bound to any combo
                ' in this method.
                Dt_Designation = obj.GetMaster(0, strDbtype).Tables("Master_info")
            End Using

            If ddl_Department.Items.Count > 0 Then ddl_Department.SelectedIndex = 0

            'Fill HolidayID Combo
            Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "HOLIDAYID", strDbtype, intGlobalUserID)
                dt_SHoli = obj.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            ' The holiday list binds three columns: name, holiday_date and id. It is used as the
            ' holiday selector in special-holiday mode.
            If dt_SHoli.Rows.Count > 0 Then
                ddl_punchType.SelectedIndex = -1
                ddl_punchType.Items.Clear()
                ddl_punchType.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_punchType.SourceDataString = New String(2) {"name", "holiday_date", "id"}
                ddl_punchType.SourceDataTable = dt_SHoli
                If ddl_punchType.Items.Count > 0 Then ddl_punchType.SelectedIndex = 0
            End If

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds strEmpId as a comma-terminated list of employee_id values for rows whose chk cell
    ''' equals 1. Rows with DBNull or 0 are skipped. If ids 5 and 9 are checked, the result is
    ''' "5,9,".
    ''' </summary>
    Private Sub Get_EmployeeID_List()
        Try
            Dim intResult As Integer
            ' A new builder on every call, so ids from earlier calls never carry over.
            strEmpId = New System.Text.StringBuilder
            For intCnt As Integer = 0 To dgvMain.Rows.Count - 1

                ' DBNull is mapped to 0 before the check, because DBNull cannot be compared with a
                ' number.
                intResult = IIf(IsDBNull(dgvMain.Item("chk", intCnt).Value) = True, 0, dgvMain.Item("chk", intCnt).Value)
                If intResult <> 0 AndAlso dgvMain.Item("chk", intCnt).Value = 1 Then
                    strEmpId.Append(dgvMain.Item("employee_id", intCnt).Value & ",")
                End If
            Next

            ' When nothing is checked the list becomes "0,", so callers always get a non-empty,
            ' comma-terminated string.
            If strEmpId.Length = 0 Then strEmpId.Append(0 & ",")

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Sub
End Class
