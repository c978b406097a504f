Imports System.Drawing
Imports System.Windows.Forms
Imports BCLWorkforce
Imports talleNex

''' <summary>Employee Master > Modify of an employee saved as the program saves one, on a new Access database.</summary>
Public Class EmployeeModifyTests

    ''' <summary>The Modify form of employee 1 (no address place: country, state and city -1, as Add
    ''' and the import store them), as the list opens it, with all its tabs.</summary>
    Private Shared Function ModifyForm(ByVal cs As String) As frm_EmployeeMaster
        strDbtype = "ACCESS" : blnAccess = True : intGlobalUserID = 1 : m_Variable.blnIsPayroll = False
        gBodyColor = Color.FromName("Control") : gHeadColor = Color.Green : gGridColor = Color.FromArgb(240, 240, 128)
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,employment_type,shift_id,shift_groupid,bloodgroup,nationality,religion,Social_Status,res_country_id,res_state_id,res_city_id,per_country_id,per_state_id,per_city_id,join_date,left_date,birth_date,is_active) " &
                    "values (1,'E1','Asha','K','Female',1,1,1,2,3,1,'101','Permanent',1,25,15,8,4,11,-1,-1,-1,-1,-1,-1,#2024-01-01#,#1900-01-01#,#1900-01-01#,1)")
        Using m As New BCLCommonMaster(cs, "EMPMST_SELECTED", "ACCESS", 1)
            Dim form As New frm_EmployeeMaster("MODIFY", m.GetMaster(1, "ACCESS").Tables(0), 0, "Asha K", "ACCESS")
            form.Show()
            CType(form.Controls.Find("chk_AllTabs", True)(0), CheckBox).Checked = True
            Return form
        End Using
    End Function

    ' Save with the place ids unresolved: the reopened employee shows the fields as typed, and a
    ' phone number (a memo field) keeps its leading 0.
    <Fact>
    Public Sub EmployeeMaster_Modify_SavesTheChangedFields()
        Dim cs As String = NewDatabase()
        Using form As frm_EmployeeMaster = ModifyForm(cs)
            form.Controls.Find("txt_EmpLName_2", True)(0).Text = "Kumar"
            form.Controls.Find("txt_Phone", True)(0).Text = "0201234567"
            Assert.True(form.CheckControl() AndAlso form.UpdateEmployee())
        End Using
        Using m As New BCLCommonMaster(cs, "EMPMST_SELECTED", "ACCESS", 1)
            Dim saved As DataRow = m.GetMaster(1, "ACCESS").Tables(0).Rows(0)
            Assert.Equal({"Kumar", "0201234567"}, {saved("employee_lname"), saved("res_phone_no")})
        End Using
    End Sub

    ' New, all tabs shown, a place and the personal masters chosen, and Save: the employee keeps the
    ' country, state and city of both addresses and the blood group, nationality, religion and
    ' social status chosen, not the place -1 and the defaults.
    <Fact>
    Public Sub EmployeeMaster_New_SavesThePlacesAndMastersChosen()
        Dim cs As String = NewSession()
        m_Variable.blnIsPayroll = False
        Using form As New frm_EmployeeMaster("NEW", New DataTable(), 0, "", "ACCESS")
            form.Show()
            Find(Of CheckBox)(form, "chk_AllTabs").Checked = True
            form.Controls.Find("txt_EmpFName", True)(0).Text = "Ravi"
            For Each chosen As String() In {({"ddl_Designation", "Default Desig."}), ({"ddl_Department", "Default Dept."}),
                                            ({"ddl_Country_Res", "INDIA"}), ({"ddl_State_Res", "DELHI"}), ({"ddl_City_Res", "Okhla"}),
                                            ({"ddl_Country_Per", "INDIA"}), ({"ddl_State_Per", "DELHI"}), ({"ddl_City_Per", "Nehru Place"}),
                                            ({"ddl_Blood_Grp", "B+"}), ({"ddl_Natinality", "American"}), ({"ddl_Religion", "Sikh"}), ({"ddl_Social_Status", "OBC"})}
                Find(Of CustomComboBox)(form, chosen(0)).Text = chosen(1)
            Next
            Assert.True(form.CheckControl() AndAlso form.AddEmployee())
        End Using
        Dim saved As DataRow = Query(cs, "select res_country_id,res_state_id,res_city_id,per_country_id,per_state_id,per_city_id,bloodgroup,nationality,religion,Social_Status from employees").Rows(0)
        Assert.Equal({39, 9, 38, 39, 9, 40, 24, 9, 6, 12}, saved.ItemArray.Select(Function(v) CInt(v)).ToArray())
    End Sub

    ' Earning_Deduction, deductions Modify and Save: the amount typed in the grid's one row, still
    ' in edit when the Save button takes the focus, is saved.
    <Fact>
    Public Sub EmployeeMaster_ModifyDeductions_SavesTheAmountTyped()
        Dim cs As String = NewDatabase()
        Using form As frm_EmployeeMaster = ModifyForm(cs)
            CType(form.Controls.Find("tc_EmpDetails", True)(0), TabControl).SelectedTab = CType(form.Controls.Find("tb_AlwDed", True)(0), TabPage)
            CType(form.Controls.Find("btn_DedModify", True)(0), Button).PerformClick()
            Dim grid As DataGridView = CType(form.Controls.Find("dgv_Deduction", True)(0), DataGridView)
            grid.Focus()
            grid.CurrentCell = grid.Rows(0).Cells("alw_amount")
            grid.BeginEdit(True)
            grid.EditingControl.Text = "200"
            grid.EndEdit()
            Dim save As Button = CType(form.Controls.Find("btnDedSave", True)(0), Button)
            save.Focus()
            ' The save asks first and then tells: Yes and OK.
            Answering("MessageBoxForm", Sub(box) box.DialogResult = DialogResult.Yes, AddressOf save.PerformClick)
            ' Modify again takes one click: the save gives the button back the Modify caption that
            ' its click handler reads.
            CType(form.Controls.Find("btn_DedModify", True)(0), Button).PerformClick()
            Assert.True(save.Enabled)
        End Using
        Assert.Equal(200.0, Query(cs, "select alw_amount from emp_allowance_tra where employee_id=1 and alw_nature='D'").Rows(0)(0))
    End Sub

    ' Shift Detail's Apply Roster, then Change Shift on the calendar: Change Shift reads the month's
    ' roster list, which Apply Roster fills, so it finds the roster's shift.
    <Fact>
    Public Sub EmployeeMaster_ApplyRoster_GivesChangeShiftTheRoster()
        Dim cs As String = NewDatabase()
        Execute(cs, "insert into roster_master (id,name,category_id,shift_grp_id,pattern_type,start_date,end_date,first_weekly_off,second_weekly_off) values (1,'R1',1,25,'WEEKLY',#2026-12-14#,#2026-12-31#,'Sunday','None')",
                "insert into roster_tra (shift_id,roster_id,month_date,day_status) values (1,1,#2026-12-15#,1)")
        Using form As frm_EmployeeMaster = ModifyForm(cs)
            Find(Of TabControl)(form, "tc_EmpDetails").SelectedTab = Find(Of TabPage)(form, "tb_Shift")
            Find(Of DateTimePicker)(form, "dtp_ShiftMonth").Value = #12/15/2026#
            Find(Of CustomComboBox)(form, "ddl_ShiftRoster").SelectedIndex = 1
            Answering("MessageBoxForm", Sub(box) box.DialogResult = DialogResult.Yes, AddressOf Find(Of Button)(form, "btn_Roster").PerformClick)
            Assert.Equal("1", CType(Find(Of CustomComboBox)(form, "ddl_ShiftScheduler").SelectedItem, MTGCComboBoxItem)?.Col2)
        End Using
    End Sub

    ' Shift Detail's calendar (the month as a crosstab of weeks and weekdays) shows every day of a
    ' week and the shift of the schedule; the leave calendar is the same crosstab.
    <Fact>
    Public Sub EmployeeMaster_ShiftCalendar_ShowsEveryDayAndItsShift()
        Dim cs As String = NewDatabase()
        Execute(cs, "insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) values (#2026-12-15#,1,1,1,1,1)")
        Using m As New BCLCommonMaster(cs, "SHIFT_CALENDER", "ACCESS", 1)
            Dim week As DataRow = m.GetGridCalender(#12/1/2026#, #12/31/2026#, 1, "ACCESS").Tables("GridCalender").Rows(2)
            Assert.Equal({"14", "15-General", "16"}, {week("Mon"), week("Tue"), week("Wed")})
        End Using
    End Sub

    ' Bulk Update, Date Details > Joining Date: the joining date typed in the grid is checked, not
    ' the stored one, so a join date stored ten years after birth is corrected.
    <Fact>
    Public Sub BulkUpdate_JoiningDate_SavesTheCorrectedDate()
        Dim cs As String = NewSession()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,birth_date,join_date,confirm_date,resig_date,retire_date,Marriage_Date,left_date) " &
                    "values (1,'E1','Asha',1,1,1,2,3,1,'101',1,25,#2000-01-01#,#2010-01-01#,#1900-01-01#,#1900-01-01#,#1900-01-01#,#1900-01-01#,#1900-01-01#)")
        Using form As New frm_BulkUpdateEmp("BULKUPDATE", "Bulk Update", "ACCESS")
            form.Show()
            Find(Of CustomComboBox)(form, "ddl_GroupField").SelectedIndex = 1
            Find(Of CustomComboBox)(form, "ddl_GroupFieldDetail").SelectedIndex = 1
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_EmpList")
            grid.Item("chk", 0).Value = 1
            grid.Item("Joining Date", 0).Value = "01/06/2020"
            Answering("MessageBoxForm", Sub(box) AnswerMessage(box), AddressOf Find(Of Button)(form, "btn_SaveAll").PerformClick)
        End Using
        Assert.Equal(#6/1/2020#, Query(cs, "select join_date from employees where employee_id=1").Rows(0)(0))
    End Sub

    ' Leave Detail, Modify, a leave group and its first leave: the balance after Availed is typed
    ' takes off the availed days typed, not those stored before the edit.
    <Fact>
    Public Sub EmployeeMaster_LeaveAvailedTyped_LowersTheBalance()
        Dim cs As String = NewDatabase()
        Using form As frm_EmployeeMaster = ModifyForm(cs)
            Find(Of TabControl)(form, "tc_EmpDetails").SelectedTab = Find(Of TabPage)(form, "tb_Leave")
            Find(Of Button)(form, "btn_ModifyLeave").PerformClick()
            Find(Of CustomComboBox)(form, "ddl_LeaveGroup").Text = "Leave Grp"
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_LeaveDetail")
            grid.Focus()
            For Each typed As String() In {({"opening", "12"}), ({"Already_Availed", "2"})}
                grid.CurrentCell = grid.Rows(0).Cells(typed(0))
                grid.BeginEdit(True)
                grid.EditingControl.Text = typed(1)
                grid.EndEdit()
            Next
            Assert.Equal(10D, CDec(grid.Rows(0).Cells("balance").Value))
        End Using
    End Sub
End Class
