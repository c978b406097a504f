Imports System.Drawing
Imports System.Windows.Forms
Imports BCLWorkforce
Imports talleNex

''' <summary>Sundry Master's Bank Master, Bonus Setting and General Report's Custom Report on a new Access database.</summary>
Public Class BankCustomReportTests

    ' The list's View of a bank shows its stored country, state and city.
    <Fact>
    Public Sub BankMaster_View_ShowsTheStoredStateAndCity()
        Dim cs As String = NewSession()
        Execute(cs, "insert into bank_master (id,bank_name,disp_name,country_id,state_id,city_id,is_active) values (1,'State Bank','SBI',39,9,38,-1)")
        Using m As New BCLCommonMaster(cs, "BANKMST", "ACCESS", 1), form As New frm_BankMaster("VIEW", "Bank Master", 1, m.GetMaster(0, "ACCESS").Tables(0), "", "ACCESS")
            form.Show()
            Assert.Equal({"INDIA", "DELHI", "Okhla"}, {"ddl_Country", "ddl_State", "ddl_City"}.Select(Function(name) Find(Of Control)(form, name).Text))
        End Using
    End Sub

    ' The View of a bonus setting shows its stored calculation mode.
    <Fact>
    Public Sub BonusSetting_View_ShowsTheStoredCalculationMode()
        NewSession()
        Dim bonus As New DataTable
        For Each c As String In "bon_name min_workdays bon_calcmode if_perc wages_bon max_bon_amnt bon_arrrear cross_arrear app_date is_active remarks pay_month start_month".Split(" "c)
            bonus.Columns.Add(c)
        Next
        bonus.Rows.Add("Festival", "30", "Percent", "8.33", "", "", "False", "False", "01/04/2024", "True", "", "01/03/2025", "01/04/2024")
        Using form As New frm_bonusSetting("VIEW", "Bonus Setting", 1, bonus, "", "ACCESS")
            form.Show()
            Assert.Equal("Percent", Find(Of Control)(form, "ddl_boncalc").Text)
        End Using
    End Sub

    ' The Employee tab counts every employee listed: the grid has no new-row line to leave out.
    <Fact>
    Public Sub CustomReport_EmployeeTab_CountsEveryEmployee()
        Dim cs As String = NewSession()
        gHeadColorRepCaller = Color.Green : gBodyColorRepCaller = Color.LightGreen : gTimeMainText = Color.Black
        Execute(cs, "insert into tbl_ReportTemplate (template_id,Name,SortName,Report_type,Header) values (1,'EmpList','EL','Employee Master','Employees')")
        For i As Integer = 1 To 3
            Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,join_date,left_date) values (" & i & ",'E" & i & "','Emp" & i & "',1,1,1,2,3,1,'10" & i & "',1,25,#2020-01-01#,#1900-01-01#)")
        Next
        Using report As New frm_CustomReport_Caller("ACCESS")
            report.Show()
            Assert.Equal("No of Employees :  3", Find(Of Label)(report, "lblNoOfEmp").Text)
        End Using
    End Sub

    ' A Custom Report caller opened for leave (caller 8) bounds the dates by the leave entries (March 2023);
    ' a switch to the ATTENDANCE report then bounds them by the punches, which start later (June 2024).
    <Fact>
    Public Sub CustomReport_SwitchToAttendance_TakesTheLaterPunchMonths()
        Dim cs As String = NewSession()
        gHeadColorRepCaller = Color.Green : gBodyColorRepCaller = Color.LightGreen : gTimeMainText = Color.Black
        Execute(cs, "insert into tbl_ReportTemplate (template_id,Name,SortName,Report_type,Header) values (1,'Punches','PU','ATTENDANCE','Punches')",
                "insert into tbl_ReportTemplate (template_id,Name,SortName,Report_type,Header) values (2,'Leaves','LV','Leave','Leaves')",
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,leave_group) values (1,1,20,#2023-03-10#,#2023-03-10#,'Full Day',1,'A',1)",
                "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchRecDate,Dev_Id,Punch_RawDate,comp_id) values (#2024-06-01#,1,'101',#2024-06-10 09:00:00#,'1',#2024-06-10 09:00:00#,1)")
        Using report As New frm_CustomReport_Caller("CUSTOM", "Custom Report", 8, "ACCESS")
            report.Show()
            Dim reports As ComboBox = Find(Of ComboBox)(report, "ddl_Report_Name")
            Dim names As List(Of String) = reports.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text).ToList()
            reports.SelectedIndex = names.IndexOf("Leave")
            reports.SelectedIndex = names.IndexOf("ATTENDANCE")
            Assert.Equal({#6/1/2024#, #6/30/2024#}, {Find(Of CustomDateTimePicker)(report, "dtp_From").MinDate, Find(Of CustomDateTimePicker)(report, "dtp_Till").MaxDate})
        End Using
    End Sub
End Class
