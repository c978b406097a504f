Imports System.Drawing
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports BCLWorkforce
Imports talleNex

''' <summary>
''' Masters under Mono's WinForms, opened as the lists open them on a new Access database:
''' Employee Master's tab pages, the date pickers given a date as text (Employee Group, Leave Group),
''' Employee Group's update, Shift Master's break grid and Leave Group's comp-off rules; and
''' Employee Wise Punch's pickers.
''' </summary>
Public Class MonoFormsTests
    ''' <summary>A new database and the session that TimeMain1 sets up for it.</summary>
    Private Shared Function NewSession() As String
        Dim cs As String = ProgramDatabase.NewSession()
        m_Variable.blnIsPayroll = False
        Return cs
    End Function

    ''' <summary>The rows of a list's master table that the list hands to the form it opens (Filter_Record).</summary>
    Private Shared Function Selected(ByVal cs As String, ByVal tag As String, ByVal filter As String) As DataTable
        Using m As New BCLCommonMaster(cs, tag, "ACCESS", 1)
            Dim view As DataView = m.GetMaster(0, "ACCESS").Tables("Master_info").DefaultView
            view.RowFilter = filter
            Return view.ToTable()
        End Using
    End Function

    ' Employee Master's Modify and View of an employee: the tab pages are cleared while a control on
    ' them holds the focus, View fills no payroll tab without payroll, and both show the employee's
    ' default shift of the shift list of the employee's shift group.
    <Fact>
    Public Sub EmployeeMaster_ModifyAndView_ShowEveryTabAndTheDefaultShift()
        Dim cs As String = NewSession()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,category_id,card_no,shift_id,shift_groupid,join_date,left_date,birth_date) values (1,'E1','Asha','K',1,1,1,2,1,'101',1,25,#2024-01-01#,#1900-01-01#,#1990-01-01#)")
        ' Mono hands an exception in a window's message to the application's handler.
        Dim errors As New List(Of String)
        Dim onError As ThreadExceptionEventHandler = Sub(sender, e) errors.Add(e.Exception.Message)
        AddHandler Application.ThreadException, onError
        Try
            Using m As New BCLCommonMaster(cs, "EMPMST_SELECTED", "ACCESS", 1)
                Dim employee As DataTable = m.GetMaster(1, "ACCESS").Tables(0)
                For Each mode As String In {"MODIFY", "VIEW"}
                    Using form As New frm_EmployeeMaster(mode, employee, 0, "Asha K", "ACCESS")
                        form.Show()
                        Dim tabs As TabControl = Find(Of TabControl)(form, "tc_EmpDetails")
                        Assert.Equal(1, tabs.TabPages.Count)
                        Assert.Equal("General", Find(Of ComboBox)(form, "ddl_ShiftEmp").Text)
                        Find(Of CheckBox)(form, "chk_AllTabs").Checked = True
                        Assert.Equal(7, tabs.TabPages.Count)
                        form.Close()
                    End Using
                Next
            End Using
        Finally
            RemoveHandler Application.ThreadException, onError
        End Try
        Assert.Empty(errors)
    End Sub

    ' Master > Employee Group and Leave and Holiday > Leave Group, Modify: the forms give their
    ' pickers the saved dates as text.
    <Fact>
    Public Sub DatePickers_TakeTheSavedDatesTheFormsGiveAsText()
        Dim cs As String = NewSession()
        Execute(cs, "update category_master_tra set att_start_date=#1900-01-21#, remarks='Staff', probation_month=6 where id=1")
        Using form As New frm_CategoryMaster("MODIFY", "Employee Category Modification", 1, Selected(cs, "CATEGORY", "id=1"), "", "ACCESS")
            form.Show()
            Assert.Equal(21, Find(Of DateTimePicker)(form, "dtp_DayFrom").Value.Day)
            Assert.Equal(20, Find(Of DateTimePicker)(form, "dtp_DayTill").Value.Day)
            Assert.Equal("Staff", Find(Of TextBox)(form, "txt_Remarks").Text)
            Assert.Equal("6", Find(Of TextBox)(form, "txt_ProbationPeriod").Text)
            form.Close()
        End Using
        Dim group As DataTable = Selected(cs, "LEAVEGROUP", "id=1")
        Using form As New frm_LeaveGroup("MODIFY", "Leave Group Modification", 1, group, "", "ACCESS")
            form.Show()
            Assert.Equal(CDate(group.Rows(0)("start_month")), Find(Of DateTimePicker)(form, "dtp_Applicable").Value.Date)
            Assert.Equal(CDate(group.Rows(0)("year_start_month")).Month, Find(Of DateTimePicker)(form, "dtp_YearFrom").Value.Month)
            Assert.Equal(CDate(group.Rows(0)("year_start_month")).AddMonths(-1).Month, Find(Of DateTimePicker)(form, "dtp_YearTill").Value.Month)
            form.Close()
        End Using
    End Sub

    ' Master > Employee Group > Modify, saved when the group's own rows can't be written: the form
    ' stays open with no success shown, and the group's rules are not written again.
    <Fact>
    Public Sub EmployeeGroupUpdate_ThatCantWriteTheGroup_WritesNoRulesAndShowsNoSuccess()
        Dim cs As String = NewSession()
        Execute(cs, "create trigger kept before delete on category_master begin select raise(abort, 'locked'); end")
        Dim rules As String = "select count(*) from category_master where id=1"
        Dim before As Integer = CInt(Query(cs, rules).Rows(0)(0))
        Dim shown As New List(Of String)
        Using form As New frm_CategoryMaster("MODIFY", "Employee Category Modification", 1, Selected(cs, "CATEGORY", "id=1"), "", "ACCESS")
            form.Show()
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf Find(Of Button)(form, "btn_Save").PerformClick)
            Assert.True(form.Visible)
        End Using
        Assert.DoesNotContain(ResultMessage(m_Variable.MessageBoxMessage.Update), shown)
        Assert.Equal(before, CInt(Query(cs, rules).Rows(0)(0)))
    End Sub

    ' Shift Setting > Shift Master, Modify: a break added and timed in the grid's pickers keeps the
    ' day of the shift's times, and Delete takes a break off the shift's breaks.
    <Fact>
    Public Sub ShiftMasterBreaks_AreTimedOnTheShiftsDay_AndDeleted()
        Dim cs As String = NewSession()
        Using form As New frmShift_Master("MODIFY", Selected(cs, "SHIFTMASTER", "id=1"), 1, "ACCESS")
            form.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgvBreak")
            Find(Of Button)(form, "btnAdd").PerformClick()
            For Each time As Object() In {New Object() {"start_time", 16, 0}, New Object() {"end_time", 16, 15}}
                grid.CurrentCell = grid.Rows(1).Cells(CStr(time(0)))
                grid.BeginEdit(True)
                Dim picker As DateTimePicker = CType(grid.EditingControl, DateTimePicker)
                picker.Value = picker.Value.Date.AddHours(CInt(time(1))).AddMinutes(CInt(time(2)))
                grid.EndEdit()
            Next
            Assert.Equal(#1/1/1900 4:15:00 PM#, grid.Rows(1).Cells("end_time").Value)
            Assert.Equal(15, CInt(grid.Rows(1).Cells("total_minute").Value))
            Assert.True(form.CheckControl())

            ' Delete asks first; Yes is the answer.
            grid.CurrentCell = grid.Rows(0).Cells("name")
            Answering("MessageBoxForm", Sub(box) box.DialogResult = DialogResult.Yes, AddressOf Find(Of Button)(form, "btnDelete").PerformClick)
            Dim breaks As DataTable = CType(GetType(frmShift_Master).GetField("Dt_Break", Hidden).GetValue(form), DataTable)
            Assert.Equal({"BRK-2"}, breaks.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("name"))).ToArray())
            form.Close()
        End Using
    End Sub

    ' Leave and Holiday > Leave Group, Modify of a group with Comp-off: the rule ticked on the
    ' Comp-Off tab unlocks its Value in the read-only column, the minutes typed there are taken,
    ' and Save keeps the rule.
    <Fact>
    Public Sub LeaveGroupCompOffRule_TakesTheValueTypedOnceTicked()
        Dim cs As String = NewSession()
        Execute(cs, "update leavegroup_master set leave_id=1010 where id=1 and leave_id=21")
        Using form As New frm_LeaveGroup("MODIFY", "Leave Group Modification", 1, Selected(cs, "LEAVEGROUP", "id=1"), "", "ACCESS")
            form.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_CompOff")
            grid.CurrentCell = grid.Rows(0).Cells("chk")
            GetType(DataGridView).GetMethod("ProcessSpaceKey", Hidden).Invoke(grid, {Keys.Space})
            grid.CurrentCell = grid.Rows(0).Cells("rule_Value")
            Assert.True(grid.BeginEdit(True))
            grid.EditingControl.Text = "240"
            grid.EndEdit()
            Answering("MessageBoxForm", Sub(box) If AnswerMessage(box).StartsWith("Do you wish to calculate") Then box.DialogResult = DialogResult.No,
                      AddressOf Find(Of Button)(form, "btn_Save").PerformClick)
            Dim rule As DataRow = Query(cs, "select rule_Value, applied from compoff_rules_tra where leavegroup_id=1 and rule_id=1").Rows(0)
            Assert.Equal(240, CInt(rule("rule_Value")))
            Assert.True(CBool(rule("applied")))
        End Using
    End Sub

    ' Leave and Holiday > Leave Group, Modify: Delete of a leave type that employees' leave of the
    ' group uses is refused, and the rows clicked afterwards still load into the editors.
    <Fact>
    Public Sub LeaveGroupDelete_Refused_LeavesRowsLoadingIntoTheEditors()
        Dim cs As String = NewSession()
        Dim group As DataTable = Selected(cs, "LEAVEGROUP", "id=1")
        Execute(cs, "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,for_year) values (1,1,20,0,0,#" & CDate(group.Rows(0)("start_month")).ToString("yyyy-MM-dd") & "#)")
        Using form As New frm_LeaveGroup("MODIFY", "Leave Group Modification", 1, group, "", "ACCESS")
            form.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_LeaveList")
            Dim rows As Integer = grid.Rows.Count
            GetType(frm_LeaveGroup).GetField("rowIndex", Hidden).SetValue(form, 0)
            Answering("MessageBoxForm", Sub(box) AnswerMessage(box),
                      Sub() GetType(frm_LeaveGroup).GetMethod("DeleteToolStripMenuItem_Click", Hidden).Invoke(form, {Nothing, EventArgs.Empty}))
            Assert.Equal(rows, grid.Rows.Count)
            grid.CurrentCell = grid.Rows(1).Cells("leave_type")
            Assert.Equal(CStr(grid.Rows(1).Cells("leave_type").Value), Find(Of ComboBox)(form, "ddl_SelectLeaveType").Text)
            form.Close()
        End Using
    End Sub

    ' Manual Punch > Employee Wise Punch, shown in the main window's panel, the open forms watched
    ' as Main does: the screen's loading window and the punch form that View opens take the focus,
    ' and once they are gone a click on a date picker focuses it again, so the picker takes typed
    ' dates and arrow keys; a key that makes a date outside the attendance month leaves the date as
    ' it was.
    <Fact>
    Public Sub EmployeeWisePunchPickers_TakeTheFocusAfterTheLoadingWindowAndThePunchForm()
        Dim cs As String = NewSession()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,category_id,card_no,shift_id,shift_groupid,join_date,left_date) values (1,'E1','Asha','K',1,1,1,2,1,'101',1,25,#2024-01-01#,#1900-01-01#)")
        AddHandler Application.Idle, AddressOf WatchFormClosed
        Using main As New Form()
            main.Show()
            Dim screen As New UserControl_Attendance("PUNCH", "Employee Wise Punch Details", "menuEmpWisePunch")
            main.Controls.Add(screen)
            ' A click on a control selects it.
            Dim picker As DateTimePicker = Find(Of DateTimePicker)(screen, "dtp_From")
            picker.Select()
            Assert.True(picker.Focused)
            ' A month on, past the attendance month that bounds the pickers: the date stays.
            Dim day As Date = picker.Value
            For Each key As Keys In {Keys.Right, Keys.Right, Keys.Up}
                GetType(Control).GetMethod("OnKeyDown", Hidden).Invoke(picker, {New KeyEventArgs(key)})
            Next
            Assert.Equal(day, picker.Value)
            Dim grid As DataGridView = Find(Of DataGridView)(screen, "dgvMain")
            grid.CurrentCell = grid.Rows(0).Cells("Employee Name")
            Answering("frmPunch_Correction", Sub(punches) punches.Close(), AddressOf Find(Of Button)(screen, "btn_View").PerformClick)
            picker = Find(Of DateTimePicker)(screen, "dtp_To")
            picker.Select()
            Assert.True(picker.Focused)
        End Using
        RemoveHandler Application.Idle, AddressOf WatchFormClosed
    End Sub
End Class
