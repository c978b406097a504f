' Reloads the main grid DgvMain for the screen chosen by strFrmTag. Data is fetched through a
' BCLWorkforce object and bound, either directly or as a copy, and then a column layout, header
' text strHeaderNm and filter combos are set up for that tag. Every tag enters exactly one of
' three sections: the common master section, the device and leave-entry section, or the user
' section. Each section copies its loaded table into Dt_Record once the data loads without error,
' and the employee lists also fill Dt_FilterEmployee. blnLoad stays True while the grid is
' rebuilt; after that the headers are styled and the row at intRowSelected is selected again.
Imports Microsoft.Office.Interop
Imports BCLWorkforce
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Data.SqlClient
Imports zkemkeeper
Imports CustomTextBox
Imports Oracle.DataAccess.Client
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each call clears the search box, rebinds the grid and runs the column-creation calls again.
    ''' The common, device and leave sections each catch their own errors, show the message in a
    ''' message box and then carry on to the styling steps. Other errors, including any from the
    ''' user section or the styling steps, reach ShowErrorMessage and skip whatever follows them.
    ''' </summary>
    Private Sub Fill_MasterGrid()
        Try
            ' Marks the load as in progress for the rest of this method. It is cleared near the
            ' end. The holiday and calculation-month branches clear it earlier, just before they
            ' select their first year. If the method leaves early because the leave group is 0,
            ' the flag stays True.
            blnLoad = True
            ' The search text is cleared before the rebinding, so a term typed against the
            ' previous list is not left in the box beside the new data.
            txt_Search.Clear()
            ' Tags that have their own sections further down are excluded here: DEVICE and the
            ' four leave or comp-off tags go to the second section, and USER goes to the third.
            ' The tag is upper-cased before each comparison, so any casing of these names matches.
            ' VB's And evaluates every test, not just the first false one.
            If strFrmTag.ToUpper <> "DEVICE" And strFrmTag.ToUpper <> "LEAVE_ENTRY" And strFrmTag.ToUpper <> "USER" And strFrmTag.ToUpper <> "LEAVE_ENCASHMENT" _
            And strFrmTag.ToUpper <> "COMPOFF_ENTRY" And strFrmTag.ToUpper <> "COMPOFF_ENCASH" Then
                ' Default header text. Most branches below replace it, and it remains only for a
                ' tag that matches none of them.
                strHeaderNm = "Device Details"
                ' One master object is created per call from the connection string, tag, database
                ' type and user id, and it is disposed at End Using once the grid is built. The
                ' inner Try lets a failure show its message and still reach the styling steps
                ' after the section ends.
                Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, strFrmTag, strDbtype, intGlobalUserID)
                    Try
                        ' For EMPMST, the id passed to GetMaster comes from intMaster_Filter1_Id.
                        ' The field intMaster_Id keeps that value after the method returns, so
                        ' later code that reads it sees the filter id.
                        If strFrmTag.ToUpper = "EMPMST" Then
                            intMaster_Id = intMaster_Filter1_Id
                        End If

                        ' Every tag in this section reads the same table name, Master_info, from
                        ' the returned DataSet. The whole DataSet is kept in objMasterDataSet,
                        ' which is also the source of the Dt_Record copy taken after the branches.
                        objMasterDataSet = objMaster.GetMaster(intMaster_Id, strDbtype)

                        ' Clearing DataSource first detaches the grid from the previous table
                        ' before the new one is bound, so no part of the old binding remains while
                        ' the columns are rebuilt.
                        DgvMain.DataSource = Nothing
                        DgvMain.DataSource = objMasterDataSet.Tables("Master_info")
                        ' Dates in this grid are formatted day first, then month, then the
                        ' four-digit year, each part separated by a slash.
                        DgvMain.GridDateFormat = "dd/MM/yyyy"
                        ' Employee master. Besides its columns, this branch shows the
                        ' Working/Left/All status combo and rebinds the grid to a separate copy of
                        ' Master_info. Changes to the grid's table therefore leave the table in
                        ' objMasterDataSet untouched.
                        If strFrmTag.ToUpper = "EMPMST" Then
                            ddl_EmpStatus.Visible = True
                            lbl_EmpStatus.Visible = True
                            ' Dim objitem(2) declares an upper bound of 2, which gives three slots
                            ' for the three status entries.
                            Dim objitem(2) As MTGCComboBoxItem
                            objitem(0) = New MTGCComboBoxItem("Working", "", "", "")
                            objitem(1) = New MTGCComboBoxItem("Left", "", "", "")
                            objitem(2) = New MTGCComboBoxItem("All", "", "", "")
                            ' The selection is reset before the items are cleared and refilled.
                            ' Once the fixed entries are added, index 0, the Working entry, is
                            ' selected, so Working is the starting choice.
                            ddl_EmpStatus.SelectedIndex = -1
                            ddl_EmpStatus.Items.Clear()
                            ddl_EmpStatus.LoadingType = CustomComboBox.CaricamentoCombo.DaElencoFisso
                            ddl_EmpStatus.Items.AddRange(objitem)
                            If ddl_EmpStatus.Items.Count > 0 Then
                                ddl_EmpStatus.SelectedIndex = 0
                            End If
                            ddl_EmpStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

                            ' After these lines, Dt_FilterEmployee and Dt_FilterEmployeeA refer to
                            ' one and the same copy of Master_info. Code that works on either
                            ' field therefore sees the other's changes.
                            Dt_FilterEmployee = New DataTable
                            Dt_FilterEmployeeA = New DataTable
                            Dt_FilterEmployeeA = objMasterDataSet.Tables("Master_info").Copy
                            Dt_FilterEmployee = Dt_FilterEmployeeA

                            ' The grid is bound a second time, now to the copy, so the rows shown
                            ' belong to Dt_FilterEmployee and not to the table inside
                            ' objMasterDataSet.
                            DgvMain.DataSource = Nothing
                            DgvMain.DataSource = Dt_FilterEmployee

                            strHeaderNm = "Employee Information"

                            ' Automatic column generation is turned off before the explicit
                            ' columns are created. Within this method, only this branch and the
                            ' calculation-month branch set it.
                            DgvMain.AutoGenerateColumns = False
                            ' The calls below fix the column order of the employee list. The
                            ' caption sometimes differs from the first argument: for example,
                            ' Category is captioned Group and EMP Gender is captioned Gender.
                            DgvMain.CreateTextBox("Employee Code", "Employee Code", 120, True, True)
                            DgvMain.CreateTextBox("Card No", "Card No", 110, True, True)
                            DgvMain.CreateTextBox("Employee Name", "Name", 200, True, True)
                            DgvMain.CreateTextBox("Father Name", "Father's Name", 200, True, True)
                            DgvMain.CreateTextBox("Branch", "Branch/Location", 150, True, True)
                            DgvMain.CreateTextBox("Department", "Department", 150, True, True)
                            DgvMain.CreateTextBox("Designation", "Designation", 150, True, True)
                            DgvMain.CreateTextBox("Category", "Group", 120, True, True)
                            DgvMain.CreateTextBox("Birth Date", "Birth Date", 110, True, True)
                            DgvMain.CreateTextBox("Joining Date", "Joining Date", 110, True, True)
                            DgvMain.CreateTextBox("EMP Gender", "Gender", 50, True, True)
                            DgvMain.CreateTextBox("Employment Type", "Employment Type", 120, True, True)
                            DgvMain.CreateTextBox("Left Date", "Left Date", 0, True, False)
                            ' is_active uses a check box column instead of text. comp_id and
                            ' employee_id are also created through CreateCheckBox, both with width
                            ' 0.
                            DgvMain.CreateCheckBox("is_active", "Is Active ?", 100, True, False, False, False)
                            DgvMain.CreateCheckBox("comp_id", "comp_id", 0, False, False, False, False)
                            DgvMain.CreateCheckBox("employee_id", "employee_id", 0, False, False, False, False)
                            DgvMain.CreateTextBox("row_num", "row_num", 50, False, False)
                        ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or strFrmTag.ToUpper = "GRADE" Or
                                strFrmTag.ToUpper = "QUALIFICATION" Or strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or strFrmTag.ToUpper = "LOANTYPE" Or strFrmTag.ToUpper = "RELATIONSHIP" Then

                            ' The header text is chosen per tag. A tag without its own case gets
                            ' the tag in proper case followed by Name.
                            Select Case strFrmTag.ToUpper
                                Case "BLOODGROUP"
                                    strHeaderNm = "Blood Group"
                                Case "SOCIALSTATUS"
                                    strHeaderNm = "Social Status"
                                Case "LEAVETYPE"
                                    strHeaderNm = "Leave Type"
                                Case "LEAVE_APPROVAL"
                                    strHeaderNm = "Leave Approver"
                                Case "USERACCESS"
                                    strHeaderNm = "Role Name"
                                Case "REPORTGROUPMASTER"
                                    strHeaderNm = "Report Group"
                                Case "LOANTYPE"
                                    strHeaderNm = "Loan Type"
                                Case Else
                                    ' StrConv with ProperCase upper-cases the first letter of each
                                    ' word and lower-cases the rest. So DEPARTMENT and department
                                    ' both give Department Name, and QUALIFICATION gives
                                    ' Qualification Name.
                                    strHeaderNm = StrConv(strFrmTag, VbStrConv.ProperCase) + " Name"
                            End Select

                            ' strHeaderNm is passed for the name column, so the text picked above
                            ' also captions that column; for example, LEAVETYPE gives Leave Type.
                            DgvMain.CreateTextBox("name", strHeaderNm, 100, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            ' Only LEAVETYPE and LOANTYPE give disp_name a visible width of 150.
                            ' Every other tag in this group creates it with width 0 and a False
                            ' last argument.
                            If strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LOANTYPE" Then
                                DgvMain.CreateTextBox("disp_name", "Display Name", 150, True, True)
                            Else
                                DgvMain.CreateTextBox("disp_name", "Display Name", 0, True, False)
                            End If

                            DgvMain.CreateTextBox("remarks", "Remarks", 500, True, True)
                            ' without_pay, is_maternity and leave_type are created for every tag
                            ' in this group, not only LEAVETYPE, and all three have width 0.
                            DgvMain.CreateTextBox("without_pay", "without_pay", 0, True, False)
                            DgvMain.CreateTextBox("is_maternity", "is_maternity", 0, True, False)
                            DgvMain.CreateTextBox("leave_type", "leave_type", 0, True, False)
                            ' Fill lets the name column take the width left over by the
                            ' fixed-width columns.
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


                        ElseIf strFrmTag.ToUpper = "ROLE" Then
                            ' For ROLE, the header is derived from the tag, so the tag ROLE gives
                            ' Role Name, which is also the name column's caption.
                            strHeaderNm = StrConv(strFrmTag, VbStrConv.ProperCase) + " Name"
                            DgvMain.CreateTextBox("name", strHeaderNm, 100, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("disp_name", "Display Name", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 500, True, True)
                            ' ROLE rows get two link-button columns, Assign and View, beside the
                            ' name and remarks. They are the only link buttons this method
                            ' creates.
                            DgvMain.CreateLinkButton("assign", "Assign", "Assign Rights", 100, False, True, 3)
                            DgvMain.CreateLinkButton("view_rights", "View", "View Rights", 100, False, True, 3)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "BRANCH" Then
                            ' Branch rows carry many more values than they show. Only name, phone,
                            ' mobile, email, address and the PF and ESIC flags and numbers have a
                            ' width. The address lines, location ids, numbering fields (prefix,
                            ' suffix, start_no and the like) and the PF and ESIC start and office
                            ' fields are created with width 0.
                            strHeaderNm = "Branch Details"
                            DgvMain.CreateTextBox("name", "Name", 200, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("branch_phoneno", "Phone No", 100, True, True)
                            DgvMain.CreateTextBox("branch_mobileno", "Mobile No", 100, True, True)
                            DgvMain.CreateTextBox("branch_email", "Email", 150, True, True)
                            DgvMain.CreateTextBox("address", "Address", 400, True, True)
                            DgvMain.CreateTextBox("addressL1", "addressL1", 0, True, False)
                            DgvMain.CreateTextBox("addressL2", "addressL2", 0, True, False)
                            DgvMain.CreateTextBox("country_id", "country_id", 0, True, False)
                            DgvMain.CreateTextBox("state_id", "state_id", 0, True, False)
                            DgvMain.CreateTextBox("city_id", "city_id", 0, True, False)
                            DgvMain.CreateTextBox("pin_code", "pin_code", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 0, True, False)
                            DgvMain.CreateTextBox("auto_series", "auto_series", 0, True, False)
                            DgvMain.CreateTextBox("prefix", "prefix", 0, True, False)
                            DgvMain.CreateTextBox("suffix", "suffix", 0, True, False)
                            DgvMain.CreateTextBox("start_no", "start_no", 0, True, False)
                            DgvMain.CreateTextBox("numeric_width", "numeric_width", 0, True, False)
                            DgvMain.CreateTextBox("pad_char", "pad_char", 0, True, False)
                            DgvMain.CreateTextBox("pf_alwd", "PF Alwd", 80, True, True)
                            DgvMain.CreateTextBox("pf_no", "PF No", 100, True, True)
                            DgvMain.CreateTextBox("pf_startfrom", "Pf_StartFrom", 0, True, False)
                            DgvMain.CreateTextBox("pf_office", "Pf_Office", 0, True, False)
                            DgvMain.CreateTextBox("esic_alwd", "ESIC Alwd", 80, True, True)
                            DgvMain.CreateTextBox("esic_no", "ESIC No", 100, True, True)
                            DgvMain.CreateTextBox("esic_startfrom", "Esic_StartFrom", 0, True, False)
                            DgvMain.CreateTextBox("esic_office", "Esic_Office", 0, True, False)
                            DgvMain.CreateTextBox("card_length", "card_length", 0, True, False)

                        ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Then
                            ' Country, state and city share one branch. Each adds the parent names
                            ' it needs, so STATE shows the country name and CITY shows both the
                            ' state and the country.
                            If strFrmTag.ToUpper = "COUNTRY" Then
                                ' The header joins the tag as stored, without upper-casing, so its
                                ' casing appears in the header: Country gives Country Details,
                                ' while COUNTRY gives COUNTRY Details.
                                strHeaderNm = strFrmTag + " Details"
                                DgvMain.CreateTextBox("name", "Country Name", 200, True, True)
                                DgvMain.CreateTextBox("id", "ID", 0, True, False)
                                DgvMain.CreateTextBox("remarks", "Remarks", 500, True, True)
                                DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            ElseIf strFrmTag.ToUpper = "STATE" Then
                                strHeaderNm = strFrmTag + " Details"
                                DgvMain.CreateTextBox("name", "State Name", 200, True, True)
                                DgvMain.CreateTextBox("id", "ID", 0, True, False)
                                DgvMain.CreateTextBox("country", "Country Name", 200, True, True)
                                DgvMain.CreateTextBox("remarks", "Remarks", 400, True, True)
                                DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            ElseIf strFrmTag.ToUpper = "CITY" Then
                                strHeaderNm = strFrmTag + " Details"
                                DgvMain.CreateTextBox("name", "City Name", 150, True, True)
                                DgvMain.CreateTextBox("id", "ID", 0, True, False)
                                DgvMain.CreateTextBox("pin_code", "Pin Code", 100, True, True)
                                DgvMain.CreateTextBox("std_code", "STD Code", 100, True, True)
                                DgvMain.CreateTextBox("state", "State Name", 150, True, True)
                                DgvMain.CreateTextBox("country", "Country Name", 150, True, True)
                                ' Unlike the country and state layouts, the city layout sets no
                                ' Fill column.
                                DgvMain.CreateTextBox("remarks", "Remarks", 300, True, True)
                            End If
                        ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Then
                            ' Shift rows show name, short name, start and end times, total
                            ' minutes, break count and status. The half-day and grace settings are
                            ' created with width 0 or a False flag.
                            strHeaderNm = "Shift Details"
                            DgvMain.CreateTextBox("name", "Name", 100, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("disp_name", "Short Name", 100, True, True)
                            ' HH:mm shows 24-hour time, so a shift ending at ten at night reads
                            ' 22:00. shift_end and halfday_end use the same format.
                            DgvMain.CreateDatePicker("shift_start", "Start Time", 100, True, True, "HH:mm")
                            DgvMain.CreateDatePicker("shift_end", "End Time", 100, True, True, "HH:mm")
                            DgvMain.CreateTextBox("shift_minute", "Total Minute", 100, True, True)
                            DgvMain.CreateTextBox("expected_minute", "expected_minute", 0, True, False)
                            DgvMain.CreateTextBox("totalbreak_no", "Total Break", 100, True, True)
                            DgvMain.CreateTextBox("apply_month", "apply_mont", 100, True, False)
                            DgvMain.CreateTextBox("shift_status", "Shift Status", 90, True, True)

                            DgvMain.CreateDatePicker("halfday_end", "halfday_end", 100, True, False, "HH:mm")
                            DgvMain.CreateTextBox("halfday_minwork", "halfday_minwork", 0, True, False)
                            DgvMain.CreateTextBox("grace_before", "grace_before", 0, True, False)
                            DgvMain.CreateTextBox("grace_after", "grace_after", 0, True, False)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "SHIFTGROUP" Then
                            strHeaderNm = "Shift Group Details"
                            DgvMain.CreateTextBox("name", "Group Name", 120, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("disp_name", "Short Name", 300, True, True)
                            ' MMM/yyyy shows an abbreviated month name and the four-digit year
                            ' with no day, so each shift group is shown by the month it applies
                            ' from.
                            DgvMain.CreateDatePicker("applicable_month", "Applicable Month", 300, True, True, "MMM/yyyy")
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "ROSTERMASTER" Then
                            ' The roster layout has no Fill column. applicable_date is created
                            ' with a False fourth argument and width 0, next to the visible start
                            ' and end dates.
                            strHeaderNm = "Roster Details"
                            DgvMain.CreateTextBox("name", "Roster Name", 130, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("category_name", "Employee Group", 130, True, True)
                            DgvMain.CreateTextBox("shift_grp_name", "Shift Group Name", 130, True, True)
                            DgvMain.CreateTextBox("pattern_type", "Shift Pattern Type", 130, True, True)
                            DgvMain.CreateDatePicker("start_date", "Start Date", 110, True, True, "dd/MM/yyyy")
                            DgvMain.CreateDatePicker("end_date", "End Date", 110, True, True, "dd/MM/yyyy")
                            DgvMain.CreateTextBox("applicable_date", "applicable_date", 0, False, False)
                            ' first_weekly_off, second_weekly_off, on_days and days_status show
                            ' the roster's weekly-off pattern. They are plain text columns, not
                            ' date pickers.
                            DgvMain.CreateTextBox("first_weekly_off", "First Weekly Off", 130, True, True)
                            DgvMain.CreateTextBox("second_weekly_off", "Second Weekly Off", 130, True, True)
                            DgvMain.CreateTextBox("on_days", "Second Weekly No", 130, True, True)
                            DgvMain.CreateTextBox("days_status", "Day Status", 130, True, True)
                        ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                            strHeaderNm = "Leave Group Details"
                            DgvMain.CreateTextBox("group_name", "Group Name", 100, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateDatePicker("start_month", "Applicable From", 120, True, True, "MMM/yyyy")
                            ' A format of MMMM alone shows only the full month name, so
                            ' year_start_month reads as a month whatever year it stores.
                            DgvMain.CreateDatePicker("year_start_month", "Year Start", 110, True, True, "MMMM")
                            DgvMain.CreateTextBox("remarks", "Remarks", 500, True, True)
                            DgvMain.Columns("group_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then
                            ' The holiday list adds a year selector at fixed pixel positions in
                            ' the header strip: the label at x 370, and the combo at x 474 with a
                            ' size of 90 by 20.
                            strHeaderNm = "Holiday Details"
                            Lbl_Show.Visible = True
                            Lbl_Show.Location = New Point(370, 2)
                            Lbl_Show.Text = "Holiday for Year"
                            ddl_Show.Visible = True
                            ddl_Show.Size = New Size(90, 20)
                            ddl_Show.Location = New Point(474, 0)
                            ' Unlike the employee branches, this branch binds the grid to the
                            ' Master_info table itself and not to a copy, so Dt_FilterEmployee and
                            ' objMasterDataSet share that table here.
                            Dt_FilterEmployee = objMasterDataSet.Tables("Master_info")
                            DgvMain.DataSource = Nothing
                            DgvMain.DataSource = Dt_FilterEmployee
                            DgvMain.CreateTextBox("name", "Name", 200, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("holiday_date", "Holiday Date", 120, True, True)
                            DgvMain.CreateTextBox("holiday_day", "Day Name", 100, True, True)
                            DgvMain.CreateTextBox("category", "Holiday Category", 150, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 300, True, True)
                            DgvMain.CreateTextBox("holiday_year", "holiday_year", 0, True, False)
                            DgvMain.CreateTextBox("h_date", "h_date", 0, True, False)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            ' The year choices come from a second master object created with the
                            ' tag HOLIDAY_YEAR, id 0 and the fixed user argument 1. It is disposed
                            ' as soon as its Master_info table is held in Dt_HolidayYear.
                            Using objYearMaster = New BCLCommonMaster(G_ConString, "HOLIDAY_YEAR", strDbtype, 1)
                                Dt_HolidayYear = objYearMaster.GetMaster(0, strDbtype).Tables("Master_info")
                            End Using

                            ' The combo is reset, switched to DaTabella loading and given the
                            ' holiday_year column name before SourceDataTable is assigned. The
                            ' Count check that follows therefore reads the items taken from
                            ' Dt_HolidayYear.
                            ddl_Show.SelectedIndex = -1
                            ddl_Show.Items.Clear()
                            ddl_Show.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
                            ddl_Show.SourceDataString = {"holiday_year"}
                            ddl_Show.SourceDataTable = Dt_HolidayYear
                            ' blnLoad is cleared before the first year is selected, so that
                            ' selection change happens with the flag off. With no years, the combo
                            ' stays unselected and blnLoad stays True until near the end of the
                            ' method.
                            If ddl_Show.Items.Count > 0 Then
                                blnLoad = False
                                ddl_Show.SelectedIndex = 0
                            End If
                        ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then
                            ' The holiday group list shows the same year label and combo at the
                            ' same positions as the holiday list, but this branch does not fill
                            ' the combo.
                            strHeaderNm = "Holiday Group Details"
                            Lbl_Show.Visible = True
                            Lbl_Show.Location = New Point(370, 2)
                            Lbl_Show.Text = "Holiday for Year"
                            ddl_Show.Visible = True
                            ddl_Show.Size = New Size(90, 20)
                            ddl_Show.Location = New Point(474, 0)

                            DgvMain.CreateTextBox("group_name", "Group Name", 100, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 500, True, True)
                            DgvMain.Columns("group_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ElseIf strFrmTag.ToUpper = "CATEGORY" Then
                            ' The employee group layout shows the applicable date and both weekly
                            ' offs. att_start_date uses the format dd, which shows only the
                            ' two-digit day of the month, such as 05.
                            strHeaderNm = "Employee Group Details"
                            DgvMain.CreateTextBox("name", "Group Name", 150, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateDatePicker("applicable_date", "Applicable Date", 120, True, True, "dd/MM/yyyy")
                            DgvMain.CreateTextBox("first_weekly_off", "Weekly Off-I", 120, True, True)
                            DgvMain.CreateTextBox("second_weekly_off", "Weekly Off-II", 120, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 400, True, True)
                            DgvMain.CreateDatePicker("att_start_date", "att_start_date", 0, True, False, "dd")
                            DgvMain.CreateTextBox("probation_month", "", 0, True, False)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "COMPMST" Then
                            ' Company rows show code, name, address, phone, email and the PF and
                            ' ESIC flags and numbers. The split address parts, tax numbers, tag,
                            ' user fields and employer fields are created with width 0.
                            strHeaderNm = "Company Details"
                            DgvMain.CreateTextBox("code", "Code", 100, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("company_nm", "Name", 150, True, True)
                            DgvMain.CreateTextBox("address", "Address", 300, True, True)
                            DgvMain.CreateTextBox("addressl1", "addressL1", 0, True, False)
                            DgvMain.CreateTextBox("addressl2", "addressL2", 0, True, False)
                            DgvMain.CreateTextBox("country_nm", "Country", 0, True, False)
                            DgvMain.CreateTextBox("state_nm", "State", 0, True, False)
                            DgvMain.CreateTextBox("city_nm", "City", 0, True, False)
                            DgvMain.CreateTextBox("pin_code", "Pin", 0, True, False)
                            DgvMain.CreateTextBox("phone_no", "Phone No", 120, True, True)
                            DgvMain.CreateTextBox("email_id", "Email ID", 130, True, True)
                            DgvMain.CreateTextBox("website", "Website", 130, True, False)
                            DgvMain.CreateTextBox("tin_no", "Tin No.", 0, True, False)
                            DgvMain.CreateTextBox("pan_no", "pan_no", 0, True, False)
                            DgvMain.CreateTextBox("comp_tag", "comp_tag", 0, True, False)
                            DgvMain.CreateTextBox("user_id", "user_id", 0, True, False)
                            DgvMain.CreateTextBox("user_name", "user_name", 0, True, False)
                            DgvMain.CreateTextBox("pf_alwd", "PF Alwd", 60, True, True)
                            DgvMain.CreateTextBox("pf_no", "PF No", 100, True, True)
                            DgvMain.CreateTextBox("pf_startfrom", "Pf_StartFrom", 0, True, False)
                            DgvMain.CreateTextBox("pf_office", "Pf_Office", 0, True, False)
                            DgvMain.CreateTextBox("esic_alwd", "ESIC Alwd", 80, True, True)
                            DgvMain.CreateTextBox("esic_no", "ESIC No", 100, True, True)
                            DgvMain.CreateTextBox("esic_startfrom", "Esic_StartFrom", 0, True, False)
                            DgvMain.CreateTextBox("esic_office", "Esic_Office", 150, True, False)
                            DgvMain.CreateTextBox("emplr_name", "", 0, True, False)
                            DgvMain.CreateTextBox("emplr_desig", "", 0, True, False)
                            DgvMain.CreateTextBox("emplr_addrs", "", 0, True, False)

                        ElseIf strFrmTag.ToUpper = "ONDUTY_ENTRY" Or strFrmTag.ToUpper = "EMP_REIMBURSE" Then
                            Select Case strFrmTag.ToUpper
                                Case "ONDUTY_ENTRY"
                                    strHeaderNm = "Employee List for On Duty Entry"
                                Case "EMP_REIMBURSE"
                                    strHeaderNm = "Employee List for Reimbursement"
                                Case "ADVANCEPAYMENT"
                                    strHeaderNm = "Advance Payment Details"
                                Case "LOANPAYMENT"
                                    strHeaderNm = "Loan Payment  Details"
                            End Select

                            ' The on-duty and reimbursement screens list employees, so they get
                            ' the same Working/Left/All status combo and separate copy of
                            ' Master_info as the employee master.
                            lbl_EmpStatus.Visible = True
                            ddl_EmpStatus.Visible = True
                            Dim objitem(2) As MTGCComboBoxItem
                            objitem(0) = New MTGCComboBoxItem("Working", "", "", "")
                            objitem(1) = New MTGCComboBoxItem("Left", "", "", "")
                            objitem(2) = New MTGCComboBoxItem("All", "", "", "")
                            ddl_EmpStatus.SelectedIndex = -1
                            ddl_EmpStatus.Items.Clear()
                            ddl_EmpStatus.LoadingType = CustomComboBox.CaricamentoCombo.DaElencoFisso
                            ddl_EmpStatus.Items.AddRange(objitem)
                            If ddl_EmpStatus.Items.Count > 0 Then
                                ddl_EmpStatus.SelectedIndex = 0
                            End If
                            ddl_EmpStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

                            Dt_FilterEmployee = New DataTable
                            Dt_FilterEmployeeA = New DataTable
                            Dt_FilterEmployeeA = objMasterDataSet.Tables("Master_info").Copy
                            Dt_FilterEmployee = Dt_FilterEmployeeA

                            DgvMain.DataSource = Nothing
                            DgvMain.DataSource = Dt_FilterEmployee
                            ' In this layout the card number column is card_no and the group
                            ' column is category, which differ from the Card No and Category names
                            ' used in the EMPMST layout.
                            DgvMain.CreateTextBox("Employee Code", "Employee Code", 100, True, True)
                            DgvMain.CreateTextBox("card_no", "Card No", 80, True, True)
                            DgvMain.CreateTextBox("Employee Name", "Employee Name", 180, True, True)
                            DgvMain.CreateTextBox("Father Name", "Father's Name", 130, True, True)
                            DgvMain.CreateTextBox("Branch", "Branch", 100, True, True)
                            DgvMain.CreateTextBox("Department", "Department", 100, True, True)
                            DgvMain.CreateTextBox("Designation", "Designation", 100, True, True)
                            DgvMain.CreateTextBox("category", "Emp. Group", 100, True, True)
                            DgvMain.CreateTextBox("Gender", "Gender", 70, True, True)
                            DgvMain.CreateTextBox("Birth Date", "Birth Date", 90, True, True)
                            DgvMain.CreateTextBox("Joining Date", "Joining Date", 90, True, True)
                            If strFrmTag.ToUpper = "LOANSCHEDULE" Or strFrmTag.ToUpper = "ADVANCESCHEDULE" Or strFrmTag.ToUpper = "ADVANCEPAYMENT" Or strFrmTag.ToUpper = "LOANPAYMENT" Then
                                DgvMain.CreateTextBox("tot_amt", "Tot Amt", 70, True, True)
                                DgvMain.CreateTextBox("received_amt", "Received ", 65, True, True)
                                DgvMain.CreateTextBox("pending_amt", "Pending", 60, True, True)
                            End If
                            ' Left Date, comp_id, Employee_id and row_num close the layout; all of
                            ' them except Left Date have width 0.
                            DgvMain.CreateTextBox("Left Date", "Left Date", 90, True, False)
                            DgvMain.CreateTextBox("comp_id", "comp_id", 0, True, False)
                            DgvMain.CreateTextBox("Employee_id", "Employee_id", 0, True, False)
                            DgvMain.CreateTextBox("row_num", "row_num", 0, True, False)
                            ' Deleting is switched off in both the menu and the button for this
                            ' list. Nothing in this method turns them back on, so they stay off
                            ' until other code re-enables them.
                            DeleteAltDToolStripMenuItem.Enabled = False
                            btn_Delete.Enabled = False

                        ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                            ' AutoSizeColumnsMode Fill on the whole grid makes every column
                            ' without its own size mode share the width, rather than one column
                            ' taking the remainder as in most branches.
                            strHeaderNm = "Scheduler List"
                            DgvMain.CreateTextBox("name", "Scheduler Name", 180, True, True)
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("short_name", "Short Name", 100, True, True)
                            DgvMain.CreateTextBox("type", "Type", 70, True, True)
                            DgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                        ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                            ' The permission list shows one visible column, the login name, which
                            ' fills the grid. userid is created with width 0.
                            strHeaderNm = "Login Name"
                            DgvMain.CreateTextBox("login_name", "User Name", 150, True, True)
                            DgvMain.CreateTextBox("userid", "userid", 0, True, False)
                            DgvMain.Columns("login_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                            strHeaderNm = "Memo Template List"
                            DgvMain.CreateTextBox("name", "Template Name", 100, True, True)
                            DgvMain.CreateTextBox("id", "Template Id", 0, True, False)
                            DgvMain.CreateTextBox("from_date", "From Date", 80, True, True)
                            DgvMain.CreateTextBox("to_date", "To Date", 80, True, True)
                            DgvMain.CreateTextBox("template_details", "Details", 500, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 160, True, True)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then
                            ' REPORTGROUPCONFIG reuses strHeaderNm, just set to Report Group, as
                            ' the name column's caption.
                            strHeaderNm = "Report Group"
                            DgvMain.CreateTextBox("name", strHeaderNm, 100, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("shortname", "Short Name", 500, True, True)
                            DgvMain.CreateTextBox("reportconfig_id", "reportconfig_id Name", 0, True, False)
                            DgvMain.CreateTextBox("empconfig_id", "empconfig_id", 0, True, False)
                            ' A lone d is the .NET short-date standard format, so withdate follows
                            ' the current culture's short date pattern instead of a fixed layout.
                            DgvMain.CreateDatePicker("withdate", "withdate", 0, True, False, "d")
                            DgvMain.CreateTextBox("tag_type", "tag_type", 0, True, False)
                            DgvMain.CreateTextBox("row_num", "row_num", 0, True, False)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then
                            ' The email setup list shows sender, format, user name, SMTP server
                            ' and port, and the default flag. Host, password and from-address are
                            ' created with a False last argument.
                            strHeaderNm = "Email Setup"
                            DgvMain.CreateTextBox("sender", "Sender", 160, True, True)
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("mformat", "Format", 160, True, True)
                            DgvMain.CreateTextBox("host", "Host", 200, True, False)
                            DgvMain.CreateTextBox("username", "User Name", 200, True, True)
                            DgvMain.CreateTextBox("password", "Password", 100, True, False)
                            DgvMain.CreateTextBox("fromAdress", "fromAdress", 150, True, False)
                            DgvMain.CreateTextBox("smtp_server", "SMTP Server", 200, True, True)
                            DgvMain.CreateTextBox("smtp_port", "SMTP Port", 140, True, True)
                            DgvMain.CreateTextBox("is_default", "Default", 60, True, True)
                            DgvMain.Columns("username").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                            ' New and Delete are disabled in the menu for this tag. The template,
                            ' ESIC and PF branches do the same, and these four are the only tags
                            ' where this method disables New.
                            NewAltNToolStripMenuItem.Enabled = False
                            DeleteAltDToolStripMenuItem.Enabled = False

                        ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                            strHeaderNm = "Employee Report Group"
                            DgvMain.CreateTextBox("name", "Name", 100, True, True)
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("shortname", "Short Name", 180, True, True)
                            DgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                        ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then
                            strHeaderNm = "Report Group Transaction"
                            DgvMain.CreateTextBox("name", "Name", 100, True, True)
                            DgvMain.CreateTextBox("report_groupid", "report_groupid", 0, True, False)
                            DgvMain.CreateTextBox("shortname", "Short Name", 180, True, True)
                            DgvMain.CreateTextBox("weekdayno", "weekdayno", 0, True, False)
                            DgvMain.CreateTextBox("tag_type", "tag_type", 0, True, False)
                            DgvMain.CreateTextBox("filterby", "filterby", 0, True, False)
                            DgvMain.CreateTextBox("leavetype", "leavetype", 0, True, False)
                            DgvMain.CreateTextBox("groupby", "groupby", 0, True, False)
                            DgvMain.CreateTextBox("attdevice", "attdevice", 0, True, False)
                            DgvMain.CreateTextBox("punchstatus", "punchstatus", 0, True, False)
                            DgvMain.CreateTextBox("punchfrom", "punchfrom", 0, True, False)

                            DgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                        ElseIf strFrmTag.ToUpper = "APPROVER" Then
                            ' Approver rows show user name, approver type, user type and role
                            ' type. sno is 130 wide with a False flag, and the hierarchy fields
                            ' parent_id and under are created with width 0.
                            strHeaderNm = "Approver Details"
                            DgvMain.CreateTextBox("UserName", "User Name", 300, True, True)
                            DgvMain.CreateTextBox("sno", "Sno.", 130, True, False)
                            DgvMain.CreateTextBox("emp_userid", "emp_userid", 0, True, False)
                            DgvMain.CreateTextBox("ApprovelType", "Approver Type", 200, True, True)
                            DgvMain.CreateTextBox("UserType", "User Type", 200, True, True)
                            DgvMain.CreateTextBox("RoleType", "Role Type", 200, True, True)
                            DgvMain.CreateTextBox("parent_id", "parent_id", 0, True, False)
                            DgvMain.CreateTextBox("under", "under", 0, True, False)
                            DgvMain.Columns("UserName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ElseIf strFrmTag.ToUpper = "SMSCONFIQ" Then
                            ' The SMS configuration shows template, process and authentication
                            ' types. sms_body is created 300 wide with a False last argument, and
                            ' remarks stays visible.
                            strHeaderNm = "SMS Configuration"
                            DgvMain.CreateTextBox("name", "Template Name", 100, True, True)
                            DgvMain.CreateTextBox("id", "Id", 0, True, False)
                            DgvMain.CreateTextBox("short_name", "Short Name", 100, True, True)
                            DgvMain.CreateTextBox("Process_name", "Process", 100, True, True)
                            DgvMain.CreateTextBox("Template_tag", "Template Type", 100, True, True)
                            DgvMain.CreateTextBox("Process_Tag", "Process Type", 100, True, True)
                            DgvMain.CreateTextBox("Authentication_tag", "Authentication", 100, True, True)
                            DgvMain.CreateTextBox("sms_body", "SMS Body", 300, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 300, True, True)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ElseIf strFrmTag.ToUpper = "TEMPLATE" Then
                            ' The template list adds process and type columns and a mail header
                            ' created with a False flag. Its New and Delete menu items are
                            ' switched off below.
                            strHeaderNm = "Template List"
                            DgvMain.CreateTextBox("name", "Template Name", 200, True, True)
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("short_name", "Short Name", 200, True, True)
                            DgvMain.CreateTextBox("Process_name", "Process", 150, True, True)
                            DgvMain.CreateTextBox("Template_tag", "Template Type", 150, True, True)
                            DgvMain.CreateTextBox("Process_Tag", "Process For", 100, True, True)
                            DgvMain.CreateTextBox("mailheader", "Mail Header", 200, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 200, True, True)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                            NewAltNToolStripMenuItem.Enabled = False
                            DeleteAltDToolStripMenuItem.Enabled = False

                        ElseIf strFrmTag.ToUpper = "SMSAPI" Then
                            strHeaderNm = "SMS API List"
                            DgvMain.CreateTextBox("name", "API Name", 100, True, True)
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("short_name", "Short Name", 200, True, True)
                            DgvMain.CreateTextBox("api", "API Message", 250, True, False)
                            DgvMain.CreateTextBox("message", "Message", 250, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 400, True, True)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                            strHeaderNm = "Report Template List"
                            ' Report template rows use the column names Name and SortName. sno and
                            ' template_id are created with width 0, and Header and Subheader with
                            ' a False flag.
                            DgvMain.CreateTextBox("Name", "Template Name", 100, True, True)
                            DgvMain.CreateTextBox("sno", "sno", 0, True, False)
                            DgvMain.CreateTextBox("template_id", "template_id", 0, True, False)
                            DgvMain.CreateTextBox("SortName", "Short Name", 200, True, True)
                            DgvMain.CreateTextBox("Report_type", "Report Type", 250, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 250, True, True)
                            DgvMain.CreateTextBox("Header", "Header", 250, True, False)
                            DgvMain.CreateTextBox("Subheader", "Subheader", 200, True, False)

                            ' Fill is set on the column created as Name, the template name, so it
                            ' takes the remaining width.
                            DgvMain.Columns("Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "BANKMST" Then
                            ' Bank rows show name, short name, IFSC code, account number, phone
                            ' and contact details. The address, location ids, email, website and
                            ' the audit columns cdate, mdate, cuser and muser are created with
                            ' width 0.
                            strHeaderNm = "Bank Details"
                            DgvMain.CreateTextBox("bank_name", "Bank Name", 160, True, True)
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("disp_name", "Short Name", 110, True, True)
                            DgvMain.CreateTextBox("ifsc_code", "IFSC Code", 100, True, True)
                            DgvMain.CreateTextBox("account_no", "Account No", 130, True, True)
                            DgvMain.CreateTextBox("bank_add", "Bank Address", 0, True, False)
                            DgvMain.CreateTextBox("country_id", "Country Id", 0, True, False)
                            DgvMain.CreateTextBox("state_id", "State Id", 0, True, False)
                            DgvMain.CreateTextBox("city_id", "City Id", 0, True, False)
                            DgvMain.CreateTextBox("pin_code", "Pin Code", 0, True, False)
                            DgvMain.CreateTextBox("bank_phone_no", "Phone No", 140, True, True)
                            DgvMain.CreateTextBox("bank_email", "Bank Email", 0, True, False)
                            DgvMain.CreateTextBox("bank_website", "Bank Website", 0, True, False)
                            DgvMain.CreateTextBox("contact_name", "Contact Person", 110, True, True)
                            DgvMain.CreateTextBox("contact_add", "Contact Address", 0, True, False)
                            DgvMain.CreateTextBox("contact_mobile_no", "Contact Mobile", 130, True, True)
                            DgvMain.CreateTextBox("contact_email", "Contact Email", 150, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 0, True, True)
                            DgvMain.CreateTextBox("is_active", "", 0, True, False)
                            DgvMain.CreateTextBox("cdate", "", 0, True, False)
                            DgvMain.CreateTextBox("mdate", "", 0, True, False)
                            DgvMain.CreateTextBox("cuser", "", 0, True, False)
                            DgvMain.CreateTextBox("muser", "", 0, True, False)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "SLABMST" Then
                            ' Slab rows show name, maximum amount, calculation mode and type,
                            ' deduction type and the formula text. formula_id, remarks, the audit
                            ' columns and date_apply have width 0 or a False flag, and no Fill
                            ' column is set.
                            strHeaderNm = "Slab Details"
                            DgvMain.CreateTextBox("name", "Slab Name", 210, True, True)
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("max_amt", "Max. Amount", 130, True, True)
                            DgvMain.CreateTextBox("calc_mode", "Cal. Mode", 150, True, True)
                            DgvMain.CreateTextBox("calc_type", "Cal. Type", 150, True, True)
                            DgvMain.CreateTextBox("ded_type", "Ded. Type", 150, True, True)
                            DgvMain.CreateTextBox("formula_txt", "Slab Formula", 380, True, True)
                            DgvMain.CreateTextBox("formula_id", "Formula Id", 100, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 0, True, False)
                            DgvMain.CreateTextBox("is_active", "", 0, True, False)
                            DgvMain.CreateTextBox("cdate", "", 0, True, False)
                            DgvMain.CreateTextBox("mdate", "", 0, True, False)
                            DgvMain.CreateTextBox("cuser", "", 0, True, False)
                            DgvMain.CreateTextBox("muser", "", 0, True, False)
                            DgvMain.CreateTextBox("date_apply", "date_apply", 0, True, False)

                        ElseIf strFrmTag.ToUpper = "PAYGRPMST" Then
                            ' Pay group rows show the name, applicable month and remarks.
                            ' is_calday, is_fixed and fixed_days are created with width 0 and
                            ' empty captions.
                            strHeaderNm = "Pay Group Details"
                            DgvMain.CreateTextBox("grp_name", "Name", 310, True, True)
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            ' MMM/yyyy shows only the month and year, so the pay group reads as
                            ' applying from a month.
                            DgvMain.CreateDatePicker("app_date", "App. Month", 130, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("is_calday", "", 0, True, False)
                            DgvMain.CreateTextBox("is_fixed", "", 0, True, False)
                            DgvMain.CreateTextBox("fixed_days", "", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 350, True, True)
                            DgvMain.CreateTextBox("is_active", "Active", 70, True, False)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "LOANSCHEDULE" Or strFrmTag.ToUpper = "ADVANCESCHEDULE" Or strFrmTag.ToUpper = "ADVANCEPAYMENT" Or strFrmTag.ToUpper = "LOANPAYMENT" Then
                            ' The loan and advance screens list employees together with their
                            ' total, received and pending amounts. They use the same status combo
                            ' and separate Master_info copy as the other employee lists.
                            Select Case strFrmTag.ToUpper
                                Case "LOANSCHEDULE"
                                    strHeaderNm = "Loan Schedule Details"
                                Case "ADVANCESCHEDULE"
                                    strHeaderNm = "Advance Schedule Details"
                                Case "ADVANCEPAYMENT"
                                    strHeaderNm = "Advance Payment Details"
                                Case "LOANPAYMENT"
                                    strHeaderNm = "Loan Payment  Details"
                            End Select
                            lbl_EmpStatus.Visible = True
                            ddl_EmpStatus.Visible = True
                            Dim objitem(2) As MTGCComboBoxItem
                            objitem(0) = New MTGCComboBoxItem("Working", "", "", "")
                            objitem(1) = New MTGCComboBoxItem("Left", "", "", "")
                            objitem(2) = New MTGCComboBoxItem("All", "", "", "")
                            ddl_EmpStatus.SelectedIndex = -1
                            ddl_EmpStatus.Items.Clear()
                            ddl_EmpStatus.LoadingType = CustomComboBox.CaricamentoCombo.DaElencoFisso
                            ddl_EmpStatus.Items.AddRange(objitem)
                            If ddl_EmpStatus.Items.Count > 0 Then
                                ddl_EmpStatus.SelectedIndex = 0
                            End If
                            ddl_EmpStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

                            Dt_FilterEmployee = New DataTable
                            Dt_FilterEmployeeA = New DataTable
                            Dt_FilterEmployeeA = objMasterDataSet.Tables("Master_info").Copy
                            Dt_FilterEmployee = Dt_FilterEmployeeA

                            DgvMain.DataSource = Nothing
                            DgvMain.DataSource = Dt_FilterEmployee
                            ' This layout puts Employee_id second and the amount columns before
                            ' Father Name, an order that differs from the on-duty list.
                            DgvMain.CreateTextBox("Employee Code", "Employee Code", 100, True, True)
                            DgvMain.CreateTextBox("Employee_id", "Employee_id", 0, True, False)
                            DgvMain.CreateTextBox("card_no", "Card No", 80, True, True)
                            DgvMain.CreateTextBox("Employee Name", "Employee Name", 180, True, True)
                            DgvMain.CreateTextBox("Branch", "Branch", 100, True, True)
                            DgvMain.CreateTextBox("Department", "Department", 100, True, True)
                            DgvMain.CreateTextBox("Designation", "Designation", 100, True, True)
                            DgvMain.CreateTextBox("category", "Emp. Group", 100, True, True)
                            DgvMain.CreateTextBox("tot_amt", "Tot Amt", 60, True, True)
                            DgvMain.CreateTextBox("received_amt", "Received", 70, True, True)
                            DgvMain.CreateTextBox("pending_amt", "Pending", 70, True, True)
                            DgvMain.CreateTextBox("Father Name", "Father's Name", 130, True, True)
                            DgvMain.CreateTextBox("comp_id", "Company", 0, True, False)
                            DgvMain.CreateTextBox("Gender", "Gender", 70, True, True)
                            DgvMain.CreateTextBox("Birth Date", "Birth Date", 90, True, True)
                            DgvMain.CreateTextBox("Joining Date", "Joining Date", 90, True, True)
                            DgvMain.CreateTextBox("Left Date", "Left Date", 90, True, False)
                            DgvMain.CreateTextBox("row_num", "row_num", 0, True, False)

                            ' As in the other employee lists, deleting is switched off in both the
                            ' menu and the button.
                            DeleteAltDToolStripMenuItem.Enabled = False
                            btn_Delete.Enabled = False

                        ElseIf strFrmTag.ToUpper = "E" Or strFrmTag.ToUpper = "D" Then
                            ' E and D share one layout and differ only in the header text,
                            ' Allowance Details or Deduction Details. The name column caption is
                            ' Allowance Name for both.
                            If strFrmTag.ToUpper = "E" Then
                                strHeaderNm = "Allowance Details"
                            Else
                                strHeaderNm = "Deduction Details"
                            End If

                            ' disp_pos is placed first, captioned Priority, ahead of the name. The
                            ' PF, ESIC, tax, bonus, gratuity and other per-head flags further down
                            ' are created with width 0.
                            DgvMain.CreateTextBox("disp_pos", "Priority", 60, True, True)
                            DgvMain.CreateTextBox("name", "Allowance Name", 160, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("disp_name", "Short Name", 150, True, True)
                            DgvMain.CreateTextBox("calculation_base", "Calculation Mode", 120, True, True)
                            DgvMain.CreateTextBox("calculation_style", "Calculation Type", 120, True, True)
                            DgvMain.CreateTextBox("percentage_value", "Value", 80, True, True)
                            DgvMain.CreateTextBox("on_heads", "Formula", 200, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 175, True, True)
                            DgvMain.CreateTextBox("every_month", "Calc. Every Month", 0, True, False)
                            DgvMain.CreateTextBox("mode_of_payment", "Payment Mode", 0, True, False)
                            DgvMain.CreateTextBox("show_in_ctc", "Show in CTC", 0, True, False)
                            DgvMain.CreateTextBox("round_off", "Round Off", 0, True, False)
                            DgvMain.CreateTextBox("tds_applicable", "Nature of TDS ", 0, True, False)
                            DgvMain.CreateTextBox("pf_applicable", "Deduct PF", 0, True, False)
                            DgvMain.CreateTextBox("esic_applicable", "Deduct ESIC", 0, True, False)
                            DgvMain.CreateTextBox("taxable_applicable", "Is Taxable", 0, True, False)
                            DgvMain.CreateTextBox("bonus_applicable", "Pay Bonus", 0, True, False)
                            DgvMain.CreateTextBox("gratuity_applicable", "Pay Gratuity", 0, True, False)
                            DgvMain.CreateTextBox("formula_id", "Formula_ID", 0, True, False)
                            DgvMain.CreateTextBox("is_active", "Is_Active", 0, True, False)
                            DgvMain.CreateTextBox("Encash_applicable", "Encash_applicable", 0, True, False)
                            DgvMain.CreateTextBox("show_in_payscale", "show_in_payscale", 0, True, False)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "OTMST" Then
                            ' Over-time rows show the applicable month, calculation mode, payable
                            ' rate, daily maximum and formula. The rounding, payslip, ESIC and
                            ' wage flags are created with width 0.
                            strHeaderNm = "Over Time Details"
                            DgvMain.CreateTextBox("ot_name", "Setup Name", 160, True, True)
                            DgvMain.CreateTextBox("ot_id", "ID", 0, True, False)
                            DgvMain.CreateDatePicker("app_date", "Applicable From", 110, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("calc_mode", "Calculation Mode", 120, True, True)
                            DgvMain.CreateTextBox("pay_rate", "Payable Rate", 110, True, True)
                            DgvMain.CreateTextBox("max_ot_alwd", "Max OT/Day", 100, True, True)
                            DgvMain.CreateTextBox("round_off", "round_off", 0, True, False)
                            DgvMain.CreateTextBox("round_type", "round_type", 0, True, False)
                            DgvMain.CreateTextBox("is_show", "Show in Payslip", 0, True, False)
                            DgvMain.CreateTextBox("is_esic", "Calculate ESIC on OT", 0, True, False)
                            DgvMain.CreateTextBox("formula", "Formula", 200, True, True)
                            DgvMain.CreateTextBox("formula_id", "", 0, True, False)
                            DgvMain.CreateTextBox("is_active", "is_active", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 150, True, True)
                            DgvMain.CreateTextBox("ot_wages", "", 0, True, False)
                            DgvMain.CreateTextBox("ot_as_shift_hrs", "", 0, True, False)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "ESIC" Then
                            ' ESIC rows show the wage limit and the employee and employer
                            ' percentages. Their round-off settings have width 0, and New and
                            ' Delete are disabled below, as they are for PF.
                            strHeaderNm = "ESIC Details"
                            DgvMain.CreateTextBox("esic_name", "Setup Name", 170, True, True)
                            DgvMain.CreateTextBox("esic_id", "ID", 0, True, False)
                            DgvMain.CreateDatePicker("app_date", "Applicable From", 120, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("esic_wageslimit", "Wages Limit", 120, True, True)
                            DgvMain.CreateTextBox("employee_contr", "Employee Contr(%)", 130, True, True)
                            DgvMain.CreateTextBox("roundoff_ee", "roundoff_ee", 0, True, False)
                            DgvMain.CreateTextBox("employer_contr", "Employer Contr(%)", 130, True, True)
                            DgvMain.CreateTextBox("roundoff_er", "roundoff_er", 0, True, False)
                            DgvMain.CreateTextBox("is_active", "", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 150, True, True)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                            NewAltNToolStripMenuItem.Enabled = False
                            DeleteAltDToolStripMenuItem.Enabled = False

                        ElseIf strFrmTag.ToUpper = "PF" Then
                            ' The PF layout gives each account's contribution or charge column its
                            ' own caption and sets no Fill column. The minimum charges, EPF base,
                            ' is_active and remarks are created with width 0.
                            strHeaderNm = "PF Details"
                            DgvMain.CreateTextBox("pf_name", "Setup Name", 100, True, True)
                            DgvMain.CreateTextBox("pf_id", "ID", 100, True, False)
                            DgvMain.CreateDatePicker("pf_appldate", "Applicable From", 130, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("pf_office", "PF Office ", 175, True, True)
                            DgvMain.CreateTextBox("pension_wages", "Pension Wages", 140, True, True)
                            DgvMain.CreateTextBox("pension_amount", "Pension Amount", 140, True, True)
                            DgvMain.CreateTextBox("ac01", "Employee Contr.(A/C-1)", 150, True, True)
                            DgvMain.CreateTextBox("ac10", "Pension(A/C-10)", 130, True, True)
                            DgvMain.CreateTextBox("ac2", "Admin Charges(A/C-2)", 150, True, True)
                            DgvMain.CreateTextBox("emplr_contr", "Employer Contr.(A/C-1)", 150, True, True)
                            DgvMain.CreateTextBox("ac21", "EDLI(A/C-21)", 130, True, True)
                            DgvMain.CreateTextBox("ac22", "Insurance Adm. Charges", 170, True, True)
                            DgvMain.CreateTextBox("pf_roundoff", "Round Off Type", 150, True, False)
                            DgvMain.CreateTextBox("wages_ac21", "A/C-21 Wages", 150, True, False)
                            DgvMain.CreateTextBox("ac2_amt_base", "A/C-2 Wages", 150, True, False)
                            DgvMain.CreateTextBox("ac22_amt_base", "A/C-22 Wages", 150, True, False)
                            DgvMain.CreateTextBox("pf_emp_wages", "Employee Wages", 130, True, True)
                            DgvMain.CreateTextBox("pf_employer_wages", "Employer Wages", 130, True, True)
                            DgvMain.CreateTextBox("PF_Form12A_Data", "Form 12A Data", 130, True, True)
                            DgvMain.CreateTextBox("MIN_AMT_AC2", "Min. Charges A/C-2", 0, True, False)
                            DgvMain.CreateTextBox("MIN_AMT_AC22", "Min. Charges A/C-22", 0, True, False)
                            DgvMain.CreateTextBox("epf_calc", "EPF Calculate ON", 0, True, False)
                            DgvMain.CreateTextBox("is_active", "is_active", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "remarks", 0, True, False)
                            NewAltNToolStripMenuItem.Enabled = False
                            DeleteAltDToolStripMenuItem.Enabled = False

                        ElseIf strFrmTag.ToUpper = "BONUS" Then
                            ' Bonus rows show the minimum working days, calculation mode, amount
                            ' or percentage, wage base and cap. The arrear options and month
                            ' fields have width 0, and no Fill column is set.
                            strHeaderNm = "Bonus Details"
                            DgvMain.CreateTextBox("bon_name", "Setup Name", 100, True, True)
                            DgvMain.CreateTextBox("bon_id", "ID", 0, True, False)
                            DgvMain.CreateDatePicker("app_date", "Applicable Date", 175, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("min_workdays", "Min. Working Days for Bonus", 190, True, True)
                            DgvMain.CreateTextBox("bon_calcmode", "Bonus Calculation Mode", 150, True, True)
                            DgvMain.CreateTextBox("if_perc", "Amount/Percentage", 135, True, True)
                            DgvMain.CreateTextBox("wages_bon", "Wages for Bonus", 170, True, True)
                            DgvMain.CreateTextBox("max_bon_amnt", "Max. Bonus Amount", 170, True, True)
                            DgvMain.CreateTextBox("bon_arrrear", "Bonus on Arrears ?", 0, True, False)
                            DgvMain.CreateTextBox("cross_arrear", "Cross Bonus Limit in Case of Arrears", 0, True, False)
                            DgvMain.CreateTextBox("is_active", "", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 150, True, True)
                            DgvMain.CreateTextBox("pay_month", "", 0, True, False)
                            DgvMain.CreateTextBox("start_month", "", 0, True, False)

                        ElseIf strFrmTag.ToUpper = "ARREARS" Then
                            ' Arrear rows show the name, applicable month and the allowances they
                            ' cover. The PF, ESI, tax, bonus, gratuity and rounding flags have
                            ' width 0.
                            strHeaderNm = "Arrear Details"
                            DgvMain.CreateTextBox("name", "Name", 175, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateDatePicker("app_date", "Applicable From", 120, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("allow_name", "Allowances For Arrears", 175, True, True)
                            DgvMain.CreateTextBox("allow_id", "Allowances ID", 0, True, False)
                            DgvMain.CreateTextBox("calc_pf", "calc_pf", 0, True, False)
                            DgvMain.CreateTextBox("calc_esi", "calc_esi", 0, True, False)
                            DgvMain.CreateTextBox("is_taxable", "Is_Taxable", 0, True, False)
                            DgvMain.CreateTextBox("calc_bonus", "calc_bonus", 0, True, False)
                            DgvMain.CreateTextBox("calc_gratuity", "calc_gratuity", 0, True, False)
                            DgvMain.CreateTextBox("round_off", "Round_Off", 0, True, False)
                            DgvMain.CreateTextBox("is_active", "Is Active", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 175, True, True)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "GRATMST" Then
                            ' Gratuity rows show the applicable month, the days used in
                            ' calculation, the minimum and maximum years and the maximum payable
                            ' amount. The audit columns have width 0.
                            strHeaderNm = "Gratuity Details"
                            DgvMain.CreateTextBox("name", "Name", 200, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateDatePicker("app_date", "Applicable From", 110, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("days_for_calc", "Calc. Days", 130, True, True)
                            DgvMain.CreateTextBox("min_eligible", "Min. Year", 100, True, True)
                            DgvMain.CreateTextBox("max_eligible", "Max. Year", 100, True, True)
                            DgvMain.CreateTextBox("is_active", "Is Active", 0, True, False)
                            DgvMain.CreateTextBox("cdate", "Created Date", 0, True, False)
                            DgvMain.CreateTextBox("mdate", "Modify Date", 0, True, False)
                            DgvMain.CreateTextBox("cuser", "Created User", 0, True, False)
                            DgvMain.CreateTextBox("muser", "Modify User", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 175, True, True)
                            DgvMain.CreateTextBox("max_AmtPayable", "Max. AmtPayable", 150, True, True)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "PTMST" Then
                            ' Professional tax rows show the registration number, applicable
                            ' month, deduction basis, calculation mode and type, slab, handicap
                            ' exemption and formula. State, extra-deduction fields and the audit
                            ' columns have width 0.
                            strHeaderNm = "Professional Tax Details"
                            DgvMain.CreateTextBox("name", "Name", 100, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("pt_reg_no", "PT Reg. No.", 175, True, True)
                            DgvMain.CreateDatePicker("app_date", "Applicable From", 175, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("state_id", "State", 0, True, False)
                            DgvMain.CreateTextBox("ded_on", "Ded. PT ON", 150, True, True)
                            DgvMain.CreateTextBox("calc_mode", "Calculation Mode", 170, True, True)
                            DgvMain.CreateTextBox("ded_type", "Calculation Type", 170, True, True)
                            DgvMain.CreateTextBox("add_ded_type", "", 0, True, False)
                            DgvMain.CreateTextBox("calc_base", "Salary Tax Slab", 170, True, True)
                            DgvMain.CreateTextBox("xmpt_4_handicap", "Exempt Handicapped", 170, True, True)
                            DgvMain.CreateTextBox("formula_txt", "Formula", 170, True, True)
                            DgvMain.CreateTextBox("formula_id", "Formula ID", 0, True, False)
                            DgvMain.CreateTextBox("add_month", "", 0, True, False)
                            DgvMain.CreateTextBox("max_yr_ded", "", 0, True, False)
                            DgvMain.CreateTextBox("is_active", "Is Active", 0, True, False)
                            DgvMain.CreateTextBox("cdate", "Created Date", 0, True, False)
                            DgvMain.CreateTextBox("mdate", "Modify Date", 0, True, False)
                            DgvMain.CreateTextBox("cuser", "Created User", 0, True, False)
                            DgvMain.CreateTextBox("muser", "Modify User", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 175, True, True)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "REIMBURSE" Then
                            strHeaderNm = "Reimbursement Details"
                            DgvMain.CreateTextBox("name", "Reimbursement Name", 200, True, True)
                            ' In this branch id is created 100 wide with a False fourth argument,
                            ' while the other branches give id width 0 with True.
                            DgvMain.CreateTextBox("id", "ID", 100, False, False)
                            DgvMain.CreateTextBox("disp_name", "Short Name", 100, True, True)
                            DgvMain.CreateDatePicker("app_date", "Applicable From", 175, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("max_amount", "Max. Amount", 200, True, True)
                            DgvMain.CreateTextBox("is_active", "Is Active", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 100, True, True)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "REIMBURSE_GRP" Then
                            strHeaderNm = "Reimbursement Group Details"
                            DgvMain.CreateTextBox("name", "Reimbursement Group Name", 200, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, False, False)
                            DgvMain.CreateTextBox("reimb_id", "reimb_id", 0, False, False)
                            ' for_year is shown as MMM/yyyy, so the applicable year appears
                            ' together with its month.
                            DgvMain.CreateDatePicker("for_year", "Applicable Year", 175, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("is_active", "Is Active", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 100, True, True)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "FIN_YEAR" Then
                            ' Finance year rows keep the year name, assessment year and start and
                            ' end dates as plain text columns. is_active is a check box with width
                            ' 0.
                            strHeaderNm = "Finance Year Details"
                            DgvMain.CreateTextBox("year_name", "Finance year", 200, True, True)
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("assessment_year", "Assessment Year", 200, True, True)
                            DgvMain.CreateTextBox("start_date", "Start Date ", 200, True, True)
                            DgvMain.CreateTextBox("end_date", "End Date", 200, True, True)
                            DgvMain.CreateTextBox("tag_type", "tag_type", 200, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 200, True, True)
                            DgvMain.CreateCheckBox("is_active", "", 0, True, False, False, False)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper = "CALC_MONTH" Then
                            ' The calculation-month list gets a payroll-year selector. Its label
                            ' sits at x 390 and the combo at x 535, further right than the holiday
                            ' selector, next to a longer label text.
                            strHeaderNm = "Calculation Month"
                            Lbl_Show.Visible = True
                            Lbl_Show.Location = New Point(390, 2)
                            Lbl_Show.Text = "Payroll Months for Year"
                            ddl_Show.Visible = True
                            ddl_Show.Size = New Size(90, 20)
                            ddl_Show.Location = New Point(535, 0)
                            DgvMain.AutoGenerateColumns = False
                            ' Att_month is shown as MMM/yyyy. The audit columns that follow are
                            ' created with width 0 and empty captions.
                            DgvMain.CreateDatePicker("Att_month", "Attendance Month", 200, True, True, "MMM/yyyy")
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("iscalcmonth", "Attendance Calculation Month", 200, True, True)
                            DgvMain.CreateTextBox("isCalcSalary", "Salary Calculation Month", 200, True, True)
                            DgvMain.CreateTextBox("cdate", "", 0, True, False)
                            DgvMain.CreateTextBox("cuser", "", 0, True, False)
                            DgvMain.CreateTextBox("mdate", "", 0, True, False)
                            DgvMain.CreateTextBox("muser", "", 0, True, False)
                            DgvMain.Columns("isCalcSalary").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            ' Year choices come from a master object created with the tag
                            ' PAYROLL_YEAR, id 0 and user argument 1. It is disposed once
                            ' DtPayrollYear holds its Master_info table, and the combo shows that
                            ' table's PayrollYear column.
                            Using objYearMaster = New BCLCommonMaster(G_ConString, "PAYROLL_YEAR", strDbtype, 1)
                                DtPayrollYear = objYearMaster.GetMaster(0, strDbtype).Tables("Master_info")
                            End Using

                            ddl_Show.SelectedIndex = -1
                            ddl_Show.Items.Clear()
                            ddl_Show.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
                            ddl_Show.SourceDataString = {"PayrollYear"}
                            ddl_Show.SourceDataTable = DtPayrollYear
                            ' As for holidays, blnLoad is cleared just before the first payroll
                            ' year is selected. With an empty year table nothing is selected, and
                            ' the flag stays set until near the end of the method.
                            If ddl_Show.Items.Count > 0 Then
                                blnLoad = False
                                ddl_Show.SelectedIndex = 0
                            End If

                        End If
                        ' The copy is taken after whichever branch ran, so every tag in this
                        ' section leaves a fresh copy in Dt_Record. That copy is separate from the
                        ' table the grid shows, including for the employee lists, whose grid is
                        ' bound to a different copy.
                        Dt_Record = objMasterDataSet.Tables("Master_info").Copy
                    Catch ex As Exception
                        ' A failure anywhere in this section shows only its message. The method
                        ' then continues to the styling and selection steps with whatever the grid
                        ' holds, and Dt_Record keeps its earlier value if the copy was not
                        ' reached.
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using

            End If
            ' The device list shows the status button and loads its data through a BCLDevice
            ' object instead of the common master.
            If strFrmTag.ToUpper = "DEVICE" Then
                btn_Status.Visible = True
                Using objMaster As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                    Try

                        strHeaderNm = "Device Details"

                        ' GetDevice returns a DataSet whose Device table is bound below. A chk
                        ' column is added before binding so that the check box column created
                        ' first can show a value per device.
                        objMasterDataSet = objMaster.GetDevice(strDbtype)
                        objMasterDataSet.Tables("Device").Columns.Add("chk")
                        ' Columns.Add with only a name creates a string column. The default of 1,
                        ' set after the column joins the table, applies to rows added to the table
                        ' afterwards.
                        objMasterDataSet.Tables("Device").Columns("chk").DefaultValue = 1

                        DgvMain.DataSource = Nothing
                        DgvMain.DataSource = objMasterDataSet.Tables("Device")
                        DgvMain.GridDateFormat = "dd/MM/yyyy"

                        DgvMain.CreateCheckBox("chk", "", 50, False, True, False, False)
                        ' The device columns cover identity, location, brand and type, connection
                        ' settings (IP, port, com port and baud rate), status and serial number.
                        ' The id, last download, password, server and index fields are created
                        ' with a False flag or width 0.
                        DgvMain.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
                        DgvMain.CreateTextBox("Dev_Code", "Code", 110, True, True)
                        DgvMain.CreateTextBox("Dev_Name", "Name", 150, True, True)
                        DgvMain.CreateTextBox("Dev_SortName", "Short Name", 100, True, True)
                        DgvMain.CreateTextBox("Dev_Location", "Location", 150, True, True)
                        DgvMain.CreateTextBox("Brand", "Brand", 150, True, True)
                        DgvMain.CreateTextBox("Dev_Type", "Category", 100, True, True)
                        DgvMain.CreateTextBox("Product", "Product", 100, True, True)
                        DgvMain.CreateTextBox("Dev_Direction", "Direction", 80, True, True)
                        DgvMain.CreateTextBox("Dev_ConType", "Connection Type", 120, True, True)
                        DgvMain.CreateTextBox("Dev_Ip", "IP Address", 110, True, True)
                        DgvMain.CreateTextBox("Dev_PortNum", "Port Number", 100, True, True)
                        DgvMain.CreateTextBox("Dev_Pwd", "Password", 80, True, False)
                        DgvMain.CreateTextBox("Dev_ComPort", "Comm. Port", 100, True, True)
                        DgvMain.CreateTextBox("Dev_BaudRate", "Baud Rate", 100, True, True)
                        DgvMain.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80, True, False)
                        DgvMain.CreateTextBox("Dev_WorkingStat", "Status", 80, True, True)
                        DgvMain.CreateTextBox("server_ip", "server_id", 0, True, False)
                        DgvMain.CreateTextBox("UniqueId", "Unique Id", 100, True, True)
                        DgvMain.CreateTextBox("dev_sno", "Serial No", 100, True, True)
                        DgvMain.CreateTextBox("dev_for", "Device For", 100, True, True)
                        DgvMain.CreateTextBox("dev_location_id", "dev_location_id", 0, False, False)
                        DgvMain.CreateTextBox("row_num", "row_num", 100, True, False)
                        DgvMain.CreateTextBox("BIndex", "BIndex", 100, True, False)
                        DgvMain.CreateTextBox("IsCloud", "IsCloud", 100, False, False)
                        ' The Dt_Record copy is taken after chk is added, so it contains the chk
                        ' column as well.
                        Dt_Record = objMasterDataSet.Tables("Device").Copy
                    Catch ex As Exception
                        ' As in the common section, a failure shows only its message and the
                        ' method continues to the styling steps.
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using

            ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "LEAVE_ENCASHMENT" Or strFrmTag.ToUpper = "COMPOFF_ENTRY" Or strFrmTag.ToUpper = "COMPOFF_ENCASH" Then
                ' Without a leave group, nothing is loaded and the method returns here. This
                ' happens before blnLoad is cleared and before the header styling, record count
                ' and row selection, so blnLoad stays True, and the grid keeps its earlier data
                ' even though the search box has already been cleared.
                If int_LeaveGroup = 0 Then
                    Exit Sub
                End If
                ' All four leave and comp-off screens use a master object with the tag
                ' LEAVE_ENTRY_GROUP, whatever their own tag, and all of them get the leave-entry
                ' header set below.
                Using objmaster = New BCLCommonMaster(G_ConString, "LEAVE_ENTRY_GROUP", strDbtype, intGlobalUserID)
                    Try
                        ' Get_Master_Id runs first, before date_Applicable is checked and passed
                        ' to the query below.
                        Call Get_Master_Id()
                        ' The applicable date moves forward one year only when both its year and
                        ' its month are earlier than now. For example, month 3 of two years ago,
                        ' checked in month 6, becomes month 3 of last year. Month 8 of a past
                        ' year, checked in month 6, stays unchanged because 8 is not below 6. The
                        ' shift happens once and is stored back into date_Applicable.
                        If date_Applicable.Year < Now.Year And date_Applicable.Month < Now.Month Then
                            date_Applicable = date_Applicable.AddYears(1)
                        End If
                        ' The employees are fetched for int_LeaveGroup and the adjusted date, with
                        ' 0 passed as the last argument.
                        objMasterDataSet = objmaster.GetMasterById(int_LeaveGroup, date_Applicable, strDbtype, 0)
                        DgvMain.DataSource = Nothing
                        DgvMain.DataSource = objMasterDataSet.Tables("Master_info")
                        DgvMain.GridDateFormat = "dd/MM/yyyy"

                        strHeaderNm = "Employee List for Leave Entry"
                        ddl_Show.Visible = True
                        Lbl_Show.Visible = True
                        Lbl_Show.Text = "Leave"

                        ' The Leave combo offers two entries: Assigned at index 0 and Unassigned
                        ' at index 1. blnAssignNot decides which one starts selected.
                        Dim objitem(1) As MTGCComboBoxItem
                        objitem(0) = New MTGCComboBoxItem("Assigned", "", "", "")
                        objitem(1) = New MTGCComboBoxItem("Unassigned", "", "", "")
                        ddl_Show.SelectedIndex = -1
                        ddl_Show.Items.Clear()
                        ddl_Show.LoadingType = CustomComboBox.CaricamentoCombo.DaElencoFisso
                        ddl_Show.Items.AddRange(objitem)
                        If ddl_Show.Items.Count > 0 Then
                            If Not blnAssignNot Then
                                ddl_Show.SelectedIndex = 0
                            Else
                                ddl_Show.SelectedIndex = 1
                            End If
                        End If
                        ddl_EmpStatus.Visible = True
                        lbl_EmpStatus.Visible = True
                        ' The status label is moved to x 742 only in this section. The combo
                        ' beside it gets the same Working/Left/All entries as the employee lists
                        ' and starts on Working.
                        lbl_EmpStatus.Location = New Point(742, 3)
                        Dim objitem1(2) As MTGCComboBoxItem
                        objitem1(0) = New MTGCComboBoxItem("Working", "", "", "")
                        objitem1(1) = New MTGCComboBoxItem("Left", "", "", "")
                        objitem1(2) = New MTGCComboBoxItem("All", "", "", "")
                        ddl_EmpStatus.SelectedIndex = -1
                        ddl_EmpStatus.Items.Clear()
                        ddl_EmpStatus.LoadingType = CustomComboBox.CaricamentoCombo.DaElencoFisso
                        ddl_EmpStatus.Items.AddRange(objitem1)
                        If ddl_EmpStatus.Items.Count > 0 Then
                            ddl_EmpStatus.SelectedIndex = 0
                        End If

                        ddl_Show.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
                        ddl_EmpStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

                        ' The grid is rebound to a copy of Master_info, replacing the binding to
                        ' the original table made above. Unlike the other employee lists, this
                        ' branch does not set Dt_FilterEmployeeA, so it keeps its earlier value.
                        Dt_FilterEmployee = New DataTable
                        Dt_FilterEmployee = objMasterDataSet.Tables("Master_info").Copy()

                        DgvMain.DataSource = Nothing
                        DgvMain.DataSource = Dt_FilterEmployee
                        DgvMain.CreateTextBox("Employee Code", "Employee Code", 100, True, True)
                        DgvMain.CreateTextBox("card_no", "Card No", 80, True, True)
                        DgvMain.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
                        DgvMain.CreateTextBox("Father Name", "Father's Name", 130, True, True)
                        DgvMain.CreateTextBox("Branch", "Branch", 100, True, True)
                        DgvMain.CreateTextBox("Department", "Department", 100, True, True)
                        DgvMain.CreateTextBox("Designation", "Designation", 100, True, True)
                        DgvMain.CreateTextBox("category", "Emp. Group", 90, True, True)
                        DgvMain.CreateTextBox("Gender", "Gender", 60, True, True)
                        DgvMain.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
                        DgvMain.CreateTextBox("Joining Date", "Joining Date", 90, True, True)
                        ' opening, taken and balance show each employee's leave figures.
                        ' leave_group, comp_id, assigned, Employee_id and row_num are created with
                        ' width 0.
                        DgvMain.CreateTextBox("opening", "Opening", 60, True, True)
                        DgvMain.CreateTextBox("taken", "Taken", 50, True, True)
                        DgvMain.CreateTextBox("balance", "Balance", 60, True, True)
                        DgvMain.CreateTextBox("leave_group", "leave_group", 0, True, False)
                        DgvMain.CreateTextBox("comp_id", "comp_id", 0, True, False)
                        DgvMain.CreateTextBox("assigned", "assigned", 0, True, False)
                        DgvMain.CreateTextBox("Left Date", "Left Date", 90, True, False)
                        DgvMain.CreateTextBox("Employee_id", "Employee_id", 0, True, False)
                        DgvMain.CreateTextBox("row_num", "row_num", 0, True, False)

                        ' Deleting is switched off in both the menu and the button for the leave
                        ' screens, as for the other employee lists.
                        DeleteAltDToolStripMenuItem.Enabled = False
                        btn_Delete.Enabled = False

                        ' The copy comes from the original Master_info table, not from the grid's
                        ' copy, so the two copies are independent.
                        Dt_Record = objMasterDataSet.Tables("Master_info").Copy

                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using

            End If

            ' USER is tested with a separate If, but the first section excludes USER and the
            ' second covers other tags, so only one section runs for any tag. This section has no
            ' inner Try, so a failure here goes straight to ShowErrorMessage and skips the styling
            ' steps.
            If strFrmTag.ToUpper = "USER" Then
                Using objMaster As New BCLWorkforce.BCLUser(G_ConString, strDbtype)
                    ' User rows come from the Users_info table of the returned DataSet, which is a
                    ' different table name from the one the master sections read.
                    objMasterDataSet = objMaster.GetUser_Info(strDbtype)
                    DgvMain.DataSource = Nothing
                    DgvMain.DataSource = objMasterDataSet.Tables("Users_info")
                    strHeaderNm = "User Details"
                    DgvMain.GridDateFormat = "dd/MM/yyyy"
                    DgvMain.CreateTextBox("login_name", "User Name", 150, True, True)
                    DgvMain.CreateTextBox("Id", "ID", 0, True, False)
                    DgvMain.CreateTextBox("user_password", "user_password", 50, True, False)
                    DgvMain.CreateTextBox("mobile_no", "Mobile No", 200, True, True)
                    DgvMain.CreateTextBox("user_emailid", "Email Id", 300, True, True)
                    DgvMain.CreateTextBox("login_type", "User Type", 100, True, True)
                    DgvMain.CreateTextBox("permission_id", "permission_id", 20, True, False)
                    DgvMain.CreateTextBox("img_data", "img_data", 20, True, False)
                    DgvMain.CreateTextBox("emp_id", "emp_id", 20, True, False)
                    DgvMain.CreateTextBox("address", "Address", 200, True, False)
                    DgvMain.CreateTextBox("remarks", "Remarks", 200, True, False)
                    DgvMain.CreateTextBox("is_active", "is_active", 20, True, False)
                    DgvMain.CreateTextBox("tag_type", "tag_type", 20, True, False)
                    DgvMain.Columns("login_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    ' As in the other sections, Dt_Record receives a separate copy of the loaded
                    ' table.
                    Dt_Record = objMasterDataSet.Tables("Users_info").Copy
                End Using
            End If

            ' Multi-selection is switched off after every section, so only one row is selected at
            ' a time, which matches the single-row selection made at the end.
            DgvMain.MultiSelect = False

            ' Cleared before the manual CellEnter call below, so that call runs with loading
            ' marked as finished.
            blnLoad = False
            ' Mono enters the first cell while the list is bound, when CellEnter is skipped: it is
            ' entered here, so that the record id is that of the row selected.
            If DgvMain.CurrentCell IsNot Nothing Then DgvMain_CellEnter(DgvMain, New DataGridViewCellEventArgs(DgvMain.CurrentCell.ColumnIndex, DgvMain.CurrentCell.RowIndex))

            ' Header visual styles must be off for the custom header background colour to show;
            ' while they are on, the system theme draws the headers.
            DgvMain.EnableHeadersVisualStyles = False
            With DgvMain.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = gHeadColor
                .ForeColor = Color.White
                ' A new 8-point font is built from the current header font's family and style,
                ' with Bold added to whatever style it already had.
                .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
            End With

            ' The height of 25 is applied while manual resizing is enabled. Resizing is then
            ' disabled, so the user cannot drag the header height away from 25.
            DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            DgvMain.ColumnHeadersHeight = 25
            DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            ' RowCount is converted to text for the record-count label, and Refresh repaints the
            ' label at once.
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()

            ' The previously selected row is selected again if it still exists; otherwise the last
            ' row is selected. For example, intRowSelected 7 with 5 rows selects the cell in
            ' column 0 of row index 4, while intRowSelected 2 selects row 2. An empty grid selects
            ' nothing.
            If DgvMain.RowCount > 0 Then
                If DgvMain.RowCount > intRowSelected Then
                    DgvMain.Item(0, intRowSelected).Selected = True
                Else
                    DgvMain.Item(0, DgvMain.Rows.Count - 1).Selected = True
                End If
            End If


        Catch ex As Exception
            ' Errors not caught by a section's own handler, including all errors in the user
            ' section and the styling steps, are reported through ShowErrorMessage.
            ShowErrorMessage(ex)

        End Try


    End Sub

End Class
