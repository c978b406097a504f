Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports talleNex

''' <summary>A tick clicked in the program's grid reaches the form's CurrentCellDirtyStateChanged handler.</summary>
Public Class GridTicksTests
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' The Role list's Assign Rights (frmUserAccess): Full clicked on a form's row gives that form
    ' every right, and Full on a section's row, ticked with the space key, every form of the section.
    <Fact>
    Public Sub FullTickedOnAFormOrASectionGivesEveryRight()
        Dim cs As String = NewDatabase()
        strDbtype = "ACCESS" : blnAccess = True : intGlobalUserID = 1
        gBodyColor = Color.FromName("Control") : gHeadColor = Color.Green : gGridColor = Color.FromArgb(240, 240, 128)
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
End Class
