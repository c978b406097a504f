Imports System.Drawing
Imports System.Windows.Forms
Imports talleNex

''' <summary>
''' Shift Setting's Shift Roster, Roster Scheduler (Roster Assignment) and Shift Reschedule on a
''' new Access database.
''' </summary>
Public Class RosterTests

    ' New shows Save beside Cancel, where a click reaches it, also after Mono's font scaling has
    ' moved Cancel from its place in the designer.
    <Fact>
    Public Sub RosterAssignment_New_ShowsSaveWhereAClickReachesIt()
        Dim cs As String = NewSession()
        Execute(cs, "insert into roster_master (id,name,category_id,shift_grp_id,pattern_type,start_date,end_date,first_weekly_off,second_weekly_off) values (1,'Dec Roster',1,25,'DAILY',#2024-01-01#,#2099-12-31#,'Sunday','None')")
        Using form As New frm_RosterAssign("ACCESS")
            form.Show()
            Dim header As Control = form.Controls.Find("pnl_Header", True)(0)
            Dim save As Control = form.Controls.Find("btn_Save", True)(0)
            CType(form.Controls.Find("btnNew", True)(0), Button).PerformClick()
            Assert.True(save.Visible)
            Dim middle As New Point(save.Left + save.Width \ 2, save.Top + save.Height \ 2)
            Assert.Same(save, header.GetChildAtPoint(middle))
            form.Close()
        End Using
    End Sub

    ' Roster Assignment: with the company unticked in New and then Cancel, a search that leaves no
    ' row, cleared, brings the roster's employees back, and Delete with no row shown asks, not
    ' crashes.
    <Fact>
    Public Sub RosterAssignment_ClearedSearchShowsAllAndDeleteWithNoRowAsks()
        Dim cs As String = NewSession()
        Execute(cs, "insert into roster_master (id,name,category_id,shift_grp_id,pattern_type,start_date,end_date,first_weekly_off,second_weekly_off) values (1,'Dec Roster',1,25,'DAILY',#2024-01-01#,#2099-12-31#,'Sunday','None')",
                "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,join_date,left_date) values (1,'E1','Asha',1,1,1,2,3,1,'101',1,25,#2024-01-01#,#1900-01-01#)",
                "insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) values (#2024-03-04#,1,1,1,1,1)")
        Using form As New frm_RosterAssign("ACCESS")
            form.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_EmployeeDetails")
            Dim search As TextBox = Find(Of TextBox)(form, "txtSearch")
            Find(Of Button)(form, "btnNew").PerformClick()
            Find(Of DataGridView)(form, "dgv_Type").Item("chk", 0).Value = 0
            Find(Of Button)(form, "btnCancel").PerformClick()
            grid.CurrentCell = grid.Item(2, 0)
            search.Text = "zzz"
            Assert.Equal(0, grid.RowCount)
            search.Text = ""
            Assert.Equal(1, grid.RowCount)
            search.Text = "zzz"
            Answering("MessageBoxForm", Sub(box) box.DialogResult = DialogResult.No, AddressOf Find(Of Button)(form, "btnDelete").PerformClick)
            form.Close()
        End Using
    End Sub

    ' A Thursday weekly off: Shift Roster takes the employee group's, and Shift Reschedule gives
    ' Thursdays the weekly off (1001).
    <Fact>
    Public Sub ThursdayWeeklyOff_IsTakenByShiftRosterAndShiftReschedule()
        Dim cs As String = NewDatabase()
        strDbtype = "ACCESS" : intGlobalUserID = 1
        Execute(cs, "update category_master_tra set first_weekly_off='Thursday' where id=1",
                "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,join_date,left_date) values (1,'E1','Asha',1,1,1,2,3,1,'101',1,25,#2024-01-01#,#1900-01-01#)")
        Using form As New frmRoster_Master("NEW", New DataTable(), 0, "ACCESS")
            form.Show()
            Assert.Equal("Thursday", form.Controls.Find("ddl_I_Weekly", True)(0).Text)
            form.Close()
        End Using
        Using form As New frm_ShiftReschedule("SHIFT_RESCHEDULE", 0, "ACCESS")
            form.Show()
            CType(form.Controls.Find("ddl_I_Weekly", True)(0), ComboBox).SelectedIndex = 5
            CType(form.Controls.Find("dtp_Start", True)(0), DateTimePicker).Value = #3/4/2024#
            CType(form.Controls.Find("dtp_End", True)(0), DateTimePicker).Value = #3/10/2024#
            CType(form.Controls.Find("dgv_EmpList", True)(0), DataGridView).Rows(0).Cells("chk").Value = 1
            Assert.True(form.AddShiftReschedule())
            form.Close()
        End Using
        Dim week As DataTable = Query(cs, "select month_date, shift_id from emp_shift_schedule where employee_id=1 order by month_date")
        Assert.Equal({1, 1, 1, 1001, 1, 1, 1}, week.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("shift_id"))).ToArray())
    End Sub

    ' Shift Roster > New, daily, Monday ticked, for a Thursday alone: no day is stored, so the
    ' roster is not kept either.
    <Fact>
    Public Sub ShiftRoster_New_WithNoTickedDayInThePeriod_KeepsNoRoster()
        Dim cs As String = NewSession()
        Dim shown As New List(Of String)
        Using form As New frmRoster_Master("NEW", New DataTable(), 0, "ACCESS")
            form.Show()
            form.txt_RosterName.Text = "Empty Week"
            form.rbtn_daily.Checked = True
            form.dtp_Start.Value = #3/7/2024#
            form.dtp_End.Value = #3/7/2024#
            form.dgv_RosterDetails.Rows(0).Cells("chk").Value = 1
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf form.btn_Save.PerformClick)
        End Using
        Assert.Equal({ConfirmationMessage(MessageBoxMessage.Save), "Please check, no data found for selected period "}, shown.ToArray())
        Assert.Empty(Query(cs, "select id from roster_master").Rows)
    End Sub

    ' Employee Master's Manual Shift > Save when the employee's shift group holds no shift: no
    ' schedule is saved, so the error is shown without a success message and the screen stays open.
    <Fact>
    Public Sub ManualShift_Save_WithNoShiftInTheGroupShowsNoSuccess()
        NewSession()
        Dim shown As New List(Of String)
        Using form As New frmManual_Shift(0, 999, 1, Today, Today, "ACCESS")
            form.Show()
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf form.btn_Save.PerformClick)
            Assert.Equal(2, shown.Count)
            Assert.True(form.Visible)
            form.Close()
        End Using
    End Sub

    ' Shift Reschedule with the second weekly off typed in as "none": the week is saved as with
    ' None.
    <Fact>
    Public Sub ShiftReschedule_SecondWeeklyOffTypedNone_Saves()
        Dim cs As String = NewSession()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,join_date,left_date) values (1,'E1','Asha',1,1,1,2,3,1,'101',1,25,#2024-01-01#,#1900-01-01#)")
        Using form As New frm_ShiftReschedule("SHIFT_RESCHEDULE", 0, "ACCESS")
            form.Show()
            CType(GetType(ComboBox).GetField("textbox_ctrl", Hidden).GetValue(Find(Of ComboBox)(form, "ddl_II_Weekly")), TextBox).Text = "none"
            Find(Of DataGridView)(form, "dgv_EmpList").Rows(0).Cells("chk").Value = 1
            Dim saved As Boolean
            Answering("MessageBoxForm", AddressOf AnswerMessage, Sub() saved = form.AddShiftReschedule())
            Assert.True(saved)
            form.Close()
        End Using
    End Sub
End Class
