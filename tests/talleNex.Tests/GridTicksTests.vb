Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports talleNex

''' <summary>A tick clicked in the program's grid reaches the form's handlers, as in .NET.</summary>
Public Class GridTicksTests
    ''' <summary>A new database, with the session and colours that TimeMain1 sets for an Access install.</summary>
    Private Shared Function NewSession() As String
        Dim cs As String = ProgramDatabase.NewSession()
        gHeadColorRepCaller = Color.Green : gBodyColorRepCaller = Color.LightGreen : gTimeMainText = Color.Black
        strProdSerial = "Trial" ' as LicRegConfig leaves it on a machine with the trial licence
        Return cs
    End Function

    ' The Role list's Assign Rights (frmUserAccess): Full clicked on a form's row gives that form
    ' every right, and Full on a section's row, ticked with the space key, every form of the section.
    <Fact>
    Public Sub FullTickedOnAFormOrASectionGivesEveryRight()
        Dim cs As String = NewSession()
        Execute(cs, "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (40,'Clerk','ROLE','','')")
        Dim role As New DataTable()
        role.Columns.Add("id", GetType(Integer))
        role.Columns.Add("name")
        role.Rows.Add(40, "Clerk")
        Using access As New frmUserAccess("MODIFY", "Access Role", 40, role, "ACCESS") With {.intUserid = 40, .strLoginName = "Clerk"}
            access.Show()
            CType(access.Controls.Find("chk_ExpandAll", True)(0), CheckBox).Checked = True
            Dim grid As DataGridView = CType(access.Controls.Find("dgv_disp", True)(0), DataGridView)
            ' Full, New, Modify, View, Delete and Export of the form that the main menu's node opens.
            Dim rights = Function(node As String)
                             Dim row As DataRow = CType(grid.DataSource, DataTable).Select("form_id=" & Query(cs, "select id from form_master where childctrname='" & node & "'").Rows(0)(0))(0)
                             Return String.Join("", {"full", "new", "modify", "view", "delete", "export"}.Select(Function(c) CInt(row(c))))
                         End Function
            Dim department As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("form_name").Value).Trim() = "Department")
            grid.CurrentCell = department.Cells("full")
            GetType(DataGridView).GetMethod("OnCellClick", Hidden).Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, department.Index)})
            GetType(DataGridView).GetMethod("OnCellContentClick", Hidden).Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, department.Index)})
            Assert.Equal("111111", rights("menuDepartment"))
            Assert.Equal("000000", rights("menuGrade"))
            Dim master As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("form_name").Value).Trim() = "Master")
            grid.CurrentCell = master.Cells("full")
            GetType(DataGridView).GetMethod("ProcessSpaceKey", Hidden).Invoke(grid, {Keys.Space})
            Assert.Equal("111111", rights("menuGrade"))
        End Using
    End Sub

    ' Assign Rights (frmUserAccess): View ticked on every form of Shift Setting, the last one with
    ' the space key, ticks Shift Setting's row, below Device Settings whose last form has no View.
    <Fact>
    Public Sub ViewTickedOnEveryFormOfASectionTicksItsRowBelowAPartlyTickedSection()
        NewSession()
        Dim role As New DataTable()
        role.Columns.Add("id", GetType(Integer))
        role.Columns.Add("name")
        role.Rows.Add(40, "Clerk")
        Using access As New frmUserAccess("MODIFY", "Access Role", 40, role, "ACCESS") With {.intUserid = 40, .strLoginName = "Clerk"}
            access.Show()
            CType(access.Controls.Find("chk_ExpandAll", True)(0), CheckBox).Checked = True
            Dim grid As DataGridView = CType(access.Controls.Find("dgv_disp", True)(0), DataGridView)
            Dim section = Function(name As String) grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("form_name").Value).Trim() = name)
            Dim forms = Function(name As String) grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CInt(r.Cells("module_id").Value) = CInt(section(name).Cells("module_id").Value) AndAlso CInt(r.Cells("form_id").Value) > 0).ToList()
            Dim device As List(Of DataGridViewRow) = forms("Device Settings"), shift As List(Of DataGridViewRow) = forms("Shift Setting")
            For Each row As DataGridViewRow In device.Take(device.Count - 1).Concat(shift.Take(shift.Count - 1))
                row.Cells("view").Value = 1
            Next
            grid.CurrentCell = shift.Last().Cells("view")
            GetType(DataGridView).GetMethod("ProcessSpaceKey", Hidden).Invoke(grid, {Keys.Space})
            Assert.Equal({0, 1}, {CInt(section("Device Settings").Cells("view").Value), CInt(section("Shift Setting").Cells("view").Value)})
        End Using
    End Sub

    ' Attendance Report > Monthly Report's Employee tab (frm_ReportCallerMonthly): a row unticked
    ' with the space key clears the select-all box above the list, and the box then ticks every row.
    <Fact>
    Public Sub SelectAllBoxFollowsARowAndTicksEveryRow()
        Dim cs As String = NewSession()
        For i As Integer = 1 To 3
            Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,join_date,left_date) values (" & i & ",'E" & i & "','Emp" & i & "',1,1,1,2,3,1,'10" & i & "',1,25,#2020-01-01#,#1900-01-01#)")
        Next
        Using report As New frm_ReportCallerMonthly("MONTHLY", "Monthly Attendance Report", 6, "ACCESS")
            report.Show()
            Dim grid As DataGridView = CType(report.Controls.Find("dgv_EmpList", True)(0), DataGridView)
            Dim all As CheckBox = grid.Controls.OfType(Of CheckBox)().Single()
            grid.CurrentCell = grid.Rows(1).Cells("chk")
            GetType(DataGridView).GetMethod("ProcessSpaceKey", Hidden).Invoke(grid, {Keys.Space})
            Assert.False(all.Checked)
            all.Checked = True
            GetType(Control).GetMethod("OnMouseClick", Hidden).Invoke(all, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
            Assert.Equal({1, 1, 1}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("chk").Value)))
        End Using
    End Sub

    ' Attendance Report > Memo Report (frm_ReportCallerMemo) before any employee is entered: a shift
    ' group's tick changed on the Shift tab refilters the shift list, without an error.
    <Fact>
    Public Sub ShiftGroupTickWithNoEmployeesRefiltersTheShifts()
        NewSession()
        Using report As New frm_ReportCallerMemo("MEMO", "Memo Report", 0, "ACCESS")
            report.Show()
            Dim tabs As CheckBox = CType(report.Controls.Find("chk_AllTabs", True)(0), CheckBox)
            tabs.Checked = False
            tabs.Checked = True
            Dim groups As DataGridView = CType(report.Controls.Find("dgv_ShiftGroup", True)(0), DataGridView)
            CType(report.Controls.Find("TC_Filteration", True)(0), TabControl).SelectedTab = CType(groups.Parent, TabPage)
            groups.CurrentCell = groups.Rows(0).Cells("chk")
            GetType(DataGridView).GetMethod("ProcessSpaceKey", Hidden).Invoke(groups, {Keys.Space})
            Assert.Equal("grp_id in (0)", CType(CType(report.Controls.Find("dgv_Shift", True)(0), DataGridView).DataSource, DataView).RowFilter)
        End Using
    End Sub
End Class
