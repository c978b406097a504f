' Fetches audit-log rows for a date range and shows them in one of three grids, picked by the tab
' the user is on in TC_Filteration. FillMasterGrid maps the tab to a log table name, gets the rows
' through BCLCommonMaster.GetLogMaster, and keeps them in the form-level Dt_Master_Grid. It then
' binds that table to the matching grid and declares its columns with CreateTextBox. The
' transaction and user-wise grids add extra columns chosen by the transaction combo box. The
' user-wise branch also reads the form field strUserTransaction, so callers must set that field
' before calling.
Imports BCLWorkforce
Imports CustomGridView
Imports CustomTextBox
Imports CustomCombobox


Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Partial Public Class frm_logReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the log query and grid layout for the active tab. strMaster names the master or
    ''' transaction. dt_from and dt_till bound the date range. ML_Parameter, strTransction and
    ''' strUsr are passed unchanged to GetLogMaster, and the two optional ones default to empty
    ''' strings. The selected tab is read twice: once to choose the log table and once to choose the
    ''' grid. Both reads must see the same tab, or rows from one table end up in another grid's
    ''' layout.
    ''' </summary>
    Private Sub FillMasterGrid(ByVal strMaster As String, ByVal dt_from As Date, ByVal dt_till As Date, ByVal ML_Parameter As String, Optional ByVal strTransction As String = "", Optional ByVal strUsr As String = "")
        ' Any exception from the fetch or the grid setup ends up in the single Catch at the
        ' bottom. A grid may therefore be left bound but only partly laid out.
        Try
            ' Starts as Nothing. If blnLoad is False and the tab name matches none of the three
            ' branches, Nothing is what gets passed to BCLCommonMaster.
            Dim CML_TableName As String = Nothing
            ' While blnLoad is True the table is MASTER_LOG whatever tab is selected. The later
            ' grid choice still follows the selected tab.
            If blnLoad = True Then
                CML_TableName = "MASTER_LOG"
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_MASTERLOG" Then
                CML_TableName = "MASTER_LOG"
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_TRANSACTIONLOG" Then
                CML_TableName = "TRANSACTION_LOG"
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG" Then
                CML_TableName = "USERWISE_LOG"
            End If
            ' The Using block disposes the BCLCommonMaster instance once the fetch returns. Only
            ' the DataTable it produced is kept.
            Using objMaster As New BCLCommonMaster(G_ConString, CML_TableName, "SQL", 1)
                ' Only the table named Master_info is taken from the returned DataSet. It is
                ' stored in the form field Dt_Master_Grid, which all three branches below bind to.
                Dt_Master_Grid = objMaster.GetLogMaster(strMaster, dt_from, dt_till, ML_Parameter, strTransction, strUsr, "SQL").Tables("Master_info")
            End Using

            ' The grid choice reads the tab directly and ignores blnLoad. During load, MASTER_LOG
            ' rows go to whichever grid matches the current tab.
            If TC_Filteration.SelectedTab.Name.ToUpper = "TP_MASTERLOG" Then
                ' Unbinding first makes the grid release the previous query's table before the new
                ' result is attached. The same two-step rebind opens each of the three branches.
                dgv_MasterLog.DataSource = Nothing
                dgv_MasterLog.DataSource = Dt_Master_Grid
                ' Dates in this grid are shown day first, then month, then a four-digit year.
                dgv_MasterLog.GridDateFormat = "dd/MM/yyyy"
                ' Columns built with width 0 and False as the last argument are id and key fields,
                ' such as tran_id and tran_type_id here. Visible columns get a real width and
                ' True.
                dgv_MasterLog.CreateTextBox("tran_id", "tran_id", 0, True, False)
                dgv_MasterLog.CreateTextBox("tran_type_id", "tran_type_id", 0, True, False)
                dgv_MasterLog.CreateTextBox("login_id", "user_id", 0, True, False)
                ' From this column on, each call passes a display header as the second argument.
                ' The first argument is the column name coming from the log table.
                dgv_MasterLog.CreateTextBox("tran_date", "Transaction Date", 120, True, True)
                dgv_MasterLog.CreateTextBox("button_name", "Master Name", 100, True, True)
                dgv_MasterLog.CreateTextBox("tran_type", "Action", 80, True, True)
                dgv_MasterLog.CreateTextBox("field_set", "Field", 105, True, True)
                dgv_MasterLog.CreateTextBox("prev_set_value", "Previous Value", 110, True, True)
                dgv_MasterLog.CreateTextBox("curr_set_value", "Current Value", 110, True, True)
                dgv_MasterLog.CreateTextBox("login_name", "Done By", 100, True, True)
                dgv_MasterLog.CreateTextBox("Status", "Status", 70, True, True)
                ' All three grids get the same single-row selection, fixed row height and
                ' alternating row colour.
                dgv_MasterLog.MultiSelect = False
                dgv_MasterLog.AllowUserToResizeRows = False
                ' The master log grid uses a 25-pixel header row. The other two grids use 32,
                ' which leaves room for longer two-word headers such as Previous Allowance Amount.
                dgv_MasterLog.ColumnHeadersHeight = 25
                dgv_MasterLog.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_TRANSACTIONLOG" Then
                dgv_TransactionLog.DataSource = Nothing
                dgv_TransactionLog.DataSource = Dt_Master_Grid
                dgv_TransactionLog.GridDateFormat = "dd/MM/yyyy"
                ' tran_id and tran_type_id are declared with width 0 and False, like the id
                ' columns in the master branch.
                dgv_TransactionLog.CreateTextBox("tran_id", "tran_id", 0, True, False)
                dgv_TransactionLog.CreateTextBox("tran_type_id", "tran_type_id", 0, True, False)
                dgv_TransactionLog.CreateTextBox("tran_date", "Transaction Date", 120, True, True)
                dgv_TransactionLog.CreateTextBox("button_name", "Master Name", 150, True, True)
                dgv_TransactionLog.CreateTextBox("tran_type", "Action", 100, True, True)
                ' The last argument for Employee Name is True only when strMaster is Employee
                ' Master, compared case-insensitively. For every other master the same column is
                ' declared with False.
                If strMaster.ToUpper = "EMPLOYEE MASTER" Then
                    dgv_TransactionLog.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
                Else
                    dgv_TransactionLog.CreateTextBox("Employee Name", "Employee Name", 150, True, False)
                End If
                ' The combo value is upper-cased and trimmed before matching, so "Leave Entry "
                ' selects the LEAVE ENTRY case. A value matching no case adds no type-specific
                ' columns, and the grid still gets the common trailing columns after End Select.
                Select Case ddl_Transaction_TL.SelectedValue.ToUpper.Trim
                    Case "ALLOWANCE"
                        dgv_TransactionLog.CreateTextBox("alw_id", "alw_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("Pre_alw_name", "Transaction", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("Prev_Allow_Amount", "Previous Allowance Amount", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("Curr_Allow_Amount", "Current Allowance Amount", 100, True, True)
                    Case "QUALIFICATION"
                        dgv_TransactionLog.CreateTextBox("name", "Transaction", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("class_id", "class_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("previous college name", "Previous College", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("prev_marks_obtained", "Previous Marks", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("prev_grade", "Previous Grade", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("prev_pass_year", "Previous Pass Year", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("current college name", "Current College", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("curr_marks_obtained", "Current Marks", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("curr_grade", "Current Grade", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("curr_pass_year", "Current Pass Year", 100, True, True)
                    ' For example, choosing Leave Entry on this tab queries TRANSACTION_LOG. The
                    ' grid is then laid out as the five shared columns, Employee Name, these ten
                    ' leave columns, and finally Done By, Status, login_id and employee_id.
                    Case "LEAVE ENTRY"
                        dgv_TransactionLog.CreateTextBox("leave_group", "leave_group", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("leave_id", "leave_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("lve_from", "Leave From", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("lve_till", "Leave Upto", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("lve_taken", "Leave Taken", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("lve_approv_id", "lve_approv_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("lve_reason", "Reson for Leave", 150, True, True)
                        dgv_TransactionLog.CreateTextBox("lve_remarks", "Remarks", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("Leave Group", "Leave Group", 100, True, False)
                        dgv_TransactionLog.CreateTextBox("Leave Type", "Leave Type", 100, True, True)
                    ' OnDuty reuses the leave column names (lve_from, lve_till, lve_taken) with
                    ' OnDuty headers. Unlike Leave Entry, it declares no leave_group column.
                    Case "ONDUTY"

                        dgv_TransactionLog.CreateTextBox("leave_id", "leave_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("lve_from", "OnDuty From", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("lve_till", "OnDuty Upto", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("lve_taken", "OnDuty Taken", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("lve_approv_id", "lve_approv_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("lve_reason", "Reson for OnDuty", 150, True, True)
                        dgv_TransactionLog.CreateTextBox("lve_remarks", "Remarks", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("Leave Type", "OnDuty Type", 100, True, False)
                    ' Previous and current experience use different column names but the same
                    ' headers, such as Designation and Annual Salary. Only the column order tells
                    ' them apart in the grid.
                    Case "EXPERIENCE"
                        dgv_TransactionLog.CreateTextBox("previous_company", "Company (Previous)", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("previous_designation", "Designation", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("pre_total_exp", "Total Experience", 50, True, True)
                        dgv_TransactionLog.CreateTextBox("pre_annual_salary", "Annual Salary", 50, True, True)
                        dgv_TransactionLog.CreateTextBox("reason_resign", "Resign Reason", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("current_company", "Company (Current)", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("current_designation", "Designation", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("curr_total_exp", "Total Experience", 50, True, True)
                        dgv_TransactionLog.CreateTextBox("curr_annual_salary", "Annual Salary", 50, True, True)
                        dgv_TransactionLog.CreateTextBox("curr_reason_resign", "Resign Reason", 100, True, True)
                    Case "SHIFT ROSTER"
                        dgv_TransactionLog.CreateTextBox("roster_id", "roster_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("shift_id", "shift_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("curr_shift_id", "curr_shift_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("pre_shift_id", "pre_shift_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("name", "Roster Name", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("shift_grp_id", "shift_grp_id", 0, True, False)
                    ' Deleted employees add only employee_code, declared with width 0 and False.
                    Case "EMPLOYEE(DELETED)"
                        dgv_TransactionLog.CreateTextBox("employee_code", "employee_code", 0, True, False)
                    ' Punch rows declare Dev_Id and Dev_Location with width 0 and False. Dev_Loc
                    ' and Dev_Name carry the visible device headers.
                    Case "PUNCH"
                        dgv_TransactionLog.CreateTextBox("Emp_id", "Emp_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("Att_PunchDownDate", "Punch Date", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("Dev_Id", "Device Id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("Dev_Loc", "Device Location", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("Punch_Tag", "Punch Tag", 80, True, True)
                        dgv_TransactionLog.CreateTextBox("Dev_Location", "Dev_Location", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("Dev_Name", "Device Name", 80, True, True)
                    ' The Leave Group timestamp gets width 100 but False as its last argument. In
                    ' the other group cases the timestamp is declared with width 0.
                    Case "LEAVE GROUP"
                        dgv_TransactionLog.CreateTextBox("lve_grp_id", "lve_grp_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("leave_id", "leave_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("group_name", "Leave Group", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("total_alwd", "Total Allowed", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("start_month", "Starting Month", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("timestamp", "Time Stamp", 100, True, False)
                        dgv_TransactionLog.CreateTextBox("remarks", "Remarks", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("leave_name", "Leave Type", 80, True, True)
                    ' In Emp. Group the group name is declared with width 0 and False. The rule
                    ' and weekly-off columns get real widths and True.
                    Case "EMP. GROUP"
                        dgv_TransactionLog.CreateTextBox("emp_grp_id", "emp_grp_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("name", "Group Name", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("applicable_date", "Applicable Date", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("rule_id", "rule_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("rule_name", "Rule", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("appld", "Rule Applied", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("applied", "Applied", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("first_weekly_off", "Weekly Off-I", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("second_weekly_off", "Weekly Off-II", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("timestamp", "Time Stamp", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("remarks", "Remarks", 0, True, False)
                    ' Holiday Group adds a single wide column, group_name, besides its id,
                    ' timestamp and remarks columns.
                    Case "HOLIDAY GROUP"
                        dgv_TransactionLog.CreateTextBox("holiday_group_id", "holiday_group_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("holiday_id", "holiday_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("group_name", "Holiday Group", 150, True, True)
                        dgv_TransactionLog.CreateTextBox("timestamp", "Time Stamp", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("remarks", "Remarks", 0, True, False)
                    ' Shift Group declares both grp_tag_type and tag_type, each with width 0 and
                    ' False. Only applicable_month gets a real width.
                    Case "SHIFT GROUP"
                        dgv_TransactionLog.CreateTextBox("grp_id", "grp_id", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("grp_tag_type", "tag_type", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("name", "Shift Group", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("applicable_month", "Applicable Month", 100, True, True)
                        dgv_TransactionLog.CreateTextBox("timestamp", "Time Stamp", 0, True, False)
                        dgv_TransactionLog.CreateTextBox("tag_type", "tag_type", 0, True, False)
                End Select
                ' These four trailing columns are added after every case, including unmatched
                ' ones, so Done By and Status always end the declared layout.
                dgv_TransactionLog.CreateTextBox("login_name", "Done By", 70, True, True)
                dgv_TransactionLog.CreateTextBox("status", "Status", 80, True, True)
                dgv_TransactionLog.CreateTextBox("login_id", "id", 0, True, False)
                dgv_TransactionLog.CreateTextBox("employee_id", "employee_id", 0, True, False)
                dgv_TransactionLog.MultiSelect = False
                dgv_TransactionLog.AllowUserToResizeRows = False
                ' The 32-pixel header matches the user-wise grid; the master log grid uses 25.
                dgv_TransactionLog.ColumnHeadersHeight = 32
                dgv_TransactionLog.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG" Then
                dgv_UserWiseLog.DataSource = Nothing
                dgv_UserWiseLog.DataSource = Dt_Master_Grid
                dgv_UserWiseLog.GridDateFormat = "dd/MM/yyyy"
                ' The same five leading columns as the transaction grid, with the same widths and
                ' headers.
                dgv_UserWiseLog.CreateTextBox("tran_id", "tran_id", 0, True, False)
                dgv_UserWiseLog.CreateTextBox("tran_type_id", "tran_type_id", 0, True, False)
                dgv_UserWiseLog.CreateTextBox("tran_date", "Transaction Date", 120, True, True)
                dgv_UserWiseLog.CreateTextBox("button_name", "Master Name", 150, True, True)
                dgv_UserWiseLog.CreateTextBox("tran_type", "Action", 100, True, True)
                ' Field, Previous Value and Current Value are added only when strUserTransaction
                ' is exactly empty. An uppercase or whitespace value skips them.
                If strUserTransaction = "" Then
                    dgv_UserWiseLog.CreateTextBox("field_set", "Field", 150, True, True)
                    dgv_UserWiseLog.CreateTextBox("prev_set_value", "Previous Value", 80, True, True)
                    dgv_UserWiseLog.CreateTextBox("curr_set_value", "Current Value", 80, True, True)
                End If
                ' The four comparisons are joined with And, so all are evaluated. Employee Name
                ' gets True as its last argument only for Leave Group, Emp. Group, Holiday Group
                ' or Shift Group. For every other value, empty included, it gets False.
                If strUserTransaction.ToUpper <> "LEAVE GROUP" And strUserTransaction.ToUpper <> "EMP. GROUP" And strUserTransaction.ToUpper <> "HOLIDAY GROUP" And strUserTransaction.ToUpper <> "SHIFT GROUP" Then
                    dgv_UserWiseLog.CreateTextBox("Employee Name", "Employee Name", 150, True, False)
                Else
                    dgv_UserWiseLog.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
                End If
                ' The type-specific columns depend on the combo box being visible, not on its
                ' value being set. When it is hidden, only the shared leading and trailing columns
                ' are declared.
                If ddl_Transaction_UWL.Visible = True Then
                    ' The cases mirror the transaction grid's list, with matching
                    ' case-insensitive, trimmed comparison.
                    Select Case ddl_Transaction_UWL.SelectedValue.ToUpper.Trim
                        Case "ALLOWANCE"
                            dgv_UserWiseLog.CreateTextBox("alw_id", "alw_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("Pre_alw_name", "Transaction", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("Prev_Allow_Amount", "Previous Allowance Amount", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("Curr_Allow_Amount", "Current Allowance Amount", 100, True, True)
                        Case "QUALIFICATION"
                            dgv_UserWiseLog.CreateTextBox("name", "Transaction", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("class_id", "class_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("previous college name", "Previous College", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("prev_marks_obtained", "Previous Marks", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("prev_grade", "Previous Grade", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("prev_pass_year", "Previous Pass Year", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("current college name", "Current College", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("curr_marks_obtained", "Current Marks", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("curr_grade", "Current Grade", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("curr_pass_year", "Current Pass Year", 100, True, True)
                        Case "LEAVE ENTRY"
                            dgv_UserWiseLog.CreateTextBox("leave_group", "leave_group", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("leave_id", "leave_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("lve_from", "Leave From", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("lve_till", "Leave Upto", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("lve_taken", "Leave Taken", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("lve_approv_id", "lve_approv_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("lve_reason", "Reson for Leave", 150, True, True)
                            dgv_UserWiseLog.CreateTextBox("lve_remarks", "Remarks", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("Leave Group", "Leave Group", 100, True, False)
                            dgv_UserWiseLog.CreateTextBox("Leave Type", "Leave Type", 100, True, True)
                        Case "ONDUTY"
                            dgv_UserWiseLog.CreateTextBox("leave_id", "leave_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("lve_from", "OnDuty From", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("lve_till", "OnDuty Upto", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("lve_taken", "OnDuty Taken", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("lve_approv_id", "lve_approv_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("lve_reason", "Reson for OnDuty", 150, True, True)
                            dgv_UserWiseLog.CreateTextBox("lve_remarks", "Remarks", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("Leave Type", "OnDuty Type", 100, True, False)
                        Case "EXPERIENCE"
                            dgv_UserWiseLog.CreateTextBox("previous_company", "Company (Previous)", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("previous_designation", "Designation", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("pre_total_exp", "Total Experience", 50, True, True)
                            dgv_UserWiseLog.CreateTextBox("pre_annual_salary", "Annual Salary", 50, True, True)
                            dgv_UserWiseLog.CreateTextBox("reason_resign", "Resign Reason", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("current_company", "Company (Current)", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("current_designation", "Designation", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("curr_total_exp", "Total Experience", 50, True, True)
                            dgv_UserWiseLog.CreateTextBox("curr_annual_salary", "Annual Salary", 50, True, True)
                            dgv_UserWiseLog.CreateTextBox("curr_reason_resign", "Resign Reason", 100, True, True)
                        Case "SHIFT ROSTER"
                            dgv_UserWiseLog.CreateTextBox("roster_id", "roster_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("shift_id", "shift_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("curr_shift_id", "curr_shift_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("pre_shift_id", "pre_shift_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("name", "Roster Name", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("shift_grp_id", "shift_grp_id", 0, True, False)
                        Case "EMPLOYEE(DELETED)"
                            dgv_UserWiseLog.CreateTextBox("employee_code", "employee_code", 0, True, False)
                        ' Unlike the transaction grid's Punch case, this one starts with a visible
                        ' 100-wide timestamp column before the punch fields.
                        Case "PUNCH"
                            dgv_UserWiseLog.CreateTextBox("timestamp", "Time Stamp", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("Emp_id", "Emp_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("Att_PunchDownDate", "Punch Date", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("Dev_Id", "Device Id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("Dev_Loc", "Device Location", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("Punch_Tag", "Punch Tag", 80, True, True)
                            dgv_UserWiseLog.CreateTextBox("Dev_Location", "Dev_Location", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("Dev_Name", "Device Name", 80, True, True)
                        Case "LEAVE GROUP"
                            dgv_UserWiseLog.CreateTextBox("lve_grp_id", "lve_grp_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("leave_id", "leave_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("group_name", "Leave Group", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("total_alwd", "Total Allowed", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("start_month", "Starting Month", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("timestamp", "Time Stamp", 100, True, False)
                            dgv_UserWiseLog.CreateTextBox("remarks", "Remarks", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("leave_name", "Leave Type", 80, True, True)
                        Case "EMP. GROUP"
                            dgv_UserWiseLog.CreateTextBox("emp_grp_id", "emp_grp_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("name", "Group Name", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("applicable_date", "Applicable Date", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("rule_id", "rule_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("rule_name", "Rule", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("appld", "Rule Applied", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("applied", "Applied", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("first_weekly_off", "Weekly Off-I", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("second_weekly_off", "Weekly Off-II", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("timestamp", "Time Stamp", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("remarks", "Remarks", 0, True, False)
                        Case "HOLIDAY GROUP"
                            dgv_UserWiseLog.CreateTextBox("holiday_group_id", "holiday_group_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("holiday_id", "holiday_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("group_name", "Holiday Group", 150, True, True)
                            dgv_UserWiseLog.CreateTextBox("timestamp", "Time Stamp", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("remarks", "Remarks", 0, True, False)
                        Case "SHIFT GROUP"
                            dgv_UserWiseLog.CreateTextBox("grp_id", "grp_id", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("grp_tag_type", "tag_type", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("name", "Shift Group", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("applicable_month", "Applicable Month", 100, True, True)
                            dgv_UserWiseLog.CreateTextBox("timestamp", "Time Stamp", 0, True, False)
                            dgv_UserWiseLog.CreateTextBox("tag_type", "tag_type", 0, True, False)
                    End Select
                End If
                ' As in the transaction grid, these trailing columns are added whether or not the
                ' combo box was visible or matched a case.
                dgv_UserWiseLog.CreateTextBox("login_name", "Done By", 70, True, True)
                dgv_UserWiseLog.CreateTextBox("status", "Status", 80, True, True)
                dgv_UserWiseLog.CreateTextBox("login_id", "id", 0, True, False)
                dgv_UserWiseLog.CreateTextBox("employee_id", "employee_id", 0, True, False)
                dgv_UserWiseLog.MultiSelect = False
                dgv_UserWiseLog.AllowUserToResizeRows = False
                ' This header height and the styling below match the transaction grid.
                dgv_UserWiseLog.ColumnHeadersHeight = 32
                dgv_UserWiseLog.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            End If
        Catch ex As Exception
            ' The error text is shown in a message box and then swallowed, so callers cannot tell
            ' a failed fill from a successful one. Dt_Master_Grid may still hold the new table if
            ' the failure happened during grid setup.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
