Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports BCLWorkforce
Imports talleNex

''' <summary>
''' The employee delete and the user rights on a new Access database: the rights of a role given
''' and shown through the Role list's links, and the menus that a user of that role then gets.
''' </summary>
Public Class UsersMastersTests
    ''' <summary>A new database, as the program's session holds it for an Access install.</summary>
    Private Shared Function NewSession() As String
        Dim cs As String = ProgramDatabase.NewSession()
        Execute(cs, "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (40,'Clerk','ROLE','','')")
        Return cs
    End Function

    Private Shared Function FormId(ByVal cs As String, ByVal node As String) As Integer
        Return CInt(Query(cs, "select id from form_master where childctrname='" & node & "'").Rows(0)(0))
    End Function

    ''' <summary>The rights that frmUserAccess lists for a form: New, Modify, View, Delete, Export.</summary>
    Private Shared Function Rights(ByVal access As frmUserAccess, ByVal form As Integer) As String
        Dim row As DataRow = CType(Find(Of DataGridView)(access, "dgv_disp").DataSource, DataTable).Select("form_id=" & form)(0)
        Return String.Join("", {"new", "modify", "view", "delete", "export"}.Select(Function(c) CInt(row(c)).ToString()))
    End Function

    ''' <summary>
    ''' Clicks the link of the list's first row in the column, runs the action on the frmUserAccess
    ''' that it opens, then clicks the button (once the timer's tick is over, so that its message
    ''' boxes are answered); gives back their texts.
    ''' </summary>
    Private Shared Function ClickRights(ByVal list As UserControlMain, ByVal column As String, ByVal action As Action(Of frmUserAccess), ByVal button As String) As List(Of String)
        Dim grid As DataGridView = Find(Of DataGridView)(list, "DgvMain")
        Dim messages As New List(Of String)
        Dim handled As Boolean
        Watching(Sub(open)
                     If open.GetType().Name = "MessageBoxForm" Then
                         messages.Add(CStr(open.GetType().GetField("msgbox_text", Hidden).GetValue(open)))
                         open.DialogResult = DialogResult.OK
                     ElseIf TypeOf open Is frmUserAccess AndAlso open.Visible AndAlso Not handled Then
                         handled = True
                         action(CType(open, frmUserAccess))
                         open.BeginInvoke(New Action(AddressOf Find(Of Button)(open, button).PerformClick))
                     End If
                 End Sub,
                 Sub()
                     grid.CurrentCell = grid(column, 0)
                     GetType(DataGridView).GetMethod("OnCellContentClick", Hidden).Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns(column).Index, 0)})
                 End Sub)
        Assert.True(handled, "frmUserAccess did not open")
        Return messages
    End Function

    ' The employee list's Delete (BCLCommonMaster EMPMST on Access) removes the leave entries of
    ' the employee deleted and keeps another's, whose entry id is the deleted employee's id.
    <Fact>
    Public Sub DeletingAnEmployeeRemovesItsLeaveEntriesAndKeepsAnothers()
        Dim cs As String = NewDatabase()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname) values (1,'E1','Asha')",
                "insert into employees (employee_id,employee_code,employee_fname) values (2,'E2','Ravi')",
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,taken) values (1,2,20,#2024-03-04#,#2024-03-04#,1)",
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,taken) values (2,1,20,#2024-03-05#,#2024-03-05#,1)")
        Using m As New BCLCommonMaster(cs, "EMPMST", "ACCESS", 1)
            m.DeleteMaster(1, Date.Now, 0, "ACCESS")
        End Using
        Assert.Equal(0, Query(cs, "select count(*) from employees where employee_id=1").Rows(0)(0))
        Assert.Equal({"1|2"}, Query(cs, "select id,employee_id from emp_leave_entry").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & "|" & r(1)).ToArray())
    End Sub

    ' Shift Group Modify, a shift unticked (BCLCommonMaster SHIFT_REMOVE_FROMGROUP on Access):
    ' refused while employees of the group are on the shift, or the group's roster uses it.
    <Fact>
    Public Sub AShiftInUseInTheGroupIsRefusedRemovalFromIt()
        Dim cs As String = NewDatabase()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,shift_groupid,shift_id) values (1,'E1','Asha',25,1)",
                "insert into roster_master (id,name,shift_grp_id,start_date,end_date) values (1,'R1',25,#2024-03-01#,#2024-03-31#)",
                "insert into roster_tra (shift_id,roster_id,month_date) values (2,1,#2024-03-04#)")
        Using m As New BCLCommonMaster(cs, "SHIFT_REMOVE_FROMGROUP", "ACCESS", 1)
            Assert.Equal("Shift is used in Employee Master....", m.Validate_Deletion(1, "ACCESS", 25, Date.MinValue))
            Assert.Equal("Shift is used in Roster Master....", m.Validate_Deletion(2, "ACCESS", 25, Date.MinValue))
        End Using
    End Sub

    ' Company Master's Delete asks whether employees still belong to the company (COMPMST_DEL, as
    ' UserControlMain's IsAlreadyExistCommonMaster): the company of an employee is in use, another not.
    <Fact>
    Public Sub ACompanyOfEmployeesIsFoundInUse()
        Dim cs As String = NewDatabase()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,comp_id) values (1,'E1','Asha',1)")
        Using m As New BCLCommonMaster(cs, "COMPMST_DEL", "ACCESS", 1)
            Assert.True(m.IsAlreadyMasterName("", "1", 0, "ACCESS", Nothing))
            Assert.False(m.IsAlreadyMasterName("", "2", 0, "ACCESS", Nothing))
        End Using
    End Sub

    ' The Role list's Assign Rights opens frmUserAccess for the role clicked, listing the forms of
    ' the set-up and none of another role's rights; Save keeps the rights ticked, and View Rights
    ' shows them, read-only.
    <Fact>
    Public Sub RoleListLinksGiveAndShowTheRightsOfTheRoleClicked()
        Dim cs As String = NewSession()
        Dim department As Integer = FormId(cs, "menuDepartment"), grade As Integer = FormId(cs, "menuGrade")
        ' Another role's right, which the Clerk's rights do not show.
        Execute(cs, "insert into user_access_master (userid,username,id,formid,controlid,value_data,sno) values (41,'Cashier',1," & grade & ",1,'1',1)")
        Using form As New Form(), list As New UserControlMain("ROLE", "Access Role", "menuRoleMaster")
            form.Controls.Add(list)
            form.Show()
            Dim saved As List(Of String) = ClickRights(list, "assign",
                Sub(access)
                    Assert.Equal("Clerk", Find(Of Label)(access, "lbl_SelecteRole").Text)
                    Find(Of CheckBox)(access, "chk_ExpandAll").Checked = True
                    Assert.Equal("00000", Rights(access, grade))
                    Dim grid As DataGridView = Find(Of DataGridView)(access, "dgv_disp")
                    Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("form_id").Value) = department)
                    row.Cells("new").Value = 1
                    row.Cells("view").Value = 1
                End Sub, "btn_Save")
            Assert.Equal({"Record successfully saved !"}, saved)
            Dim shown As List(Of String) = ClickRights(list, "view_rights",
                Sub(access)
                    Assert.False(Find(Of Button)(access, "btn_Save").Enabled)
                    Assert.Equal("10100", Rights(access, department))
                    Assert.Equal("00000", Rights(access, grade))
                End Sub, "btn_Exit")
            Assert.Empty(shown)
        End Using
        Assert.Equal({department & "|1", department & "|3"}, Query(cs, "select formid,controlid from user_access_master where userid=40 order by controlid").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & "|" & r(1)).ToArray())
    End Sub

    ' Assign Rights filtered to the Master section: Save keeps the role's right on a form of
    ' another section, beside the one ticked under the filter.
    <Fact>
    Public Sub RightsSavedUnderASectionFilterKeepTheOtherSections()
        Dim cs As String = NewSession()
        Dim device As Integer = FormId(cs, "menuDevice"), department As Integer = FormId(cs, "menuDepartment")
        Execute(cs, "insert into user_access_master (userid,username,id,formid,controlid,value_data,sno) values (40,'Clerk',1," & device & ",3,'1',3)")
        Using form As New Form(), list As New UserControlMain("ROLE", "Access Role", "menuRoleMaster")
            form.Controls.Add(list)
            form.Show()
            Dim saved As List(Of String) = ClickRights(list, "assign",
                Sub(access)
                    Dim filter As CustomComboBox = Find(Of CustomComboBox)(access, "ddl_FilterModule")
                    filter.SelectedIndex = Enumerable.Range(0, filter.Items.Count).First(Function(i) filter.Items(i).ToString() = "Master")
                    Find(Of DataGridView)(access, "dgv_disp").Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("form_id").Value) = department).Cells("view").Value = 1
                End Sub, "btn_Save")
            Assert.Equal({"Record successfully saved !"}, saved)
        End Using
        Assert.Equal({device & "|3", department & "|3"}, Query(cs, "select formid,controlid from user_access_master where userid=40 order by formid").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & "|" & r(1)).ToArray())
    End Sub

    ' A user of a role with rights (as INSERTRIGHT keeps them) gets the main menu's sections and
    ' nodes that the set-up's forms tie them to, and the list's buttons of the rights given.
    <Fact>
    Public Sub UserOfARoleGetsTheMenusAndButtonsOfItsRights()
        Dim cs As String = NewSession()
        Dim sql As New List(Of String) From {"insert into role_user_relation (roleid,userid) values (40,2)"}
        For Each right As Object() In {New Object() {"menuDepartment", 1}, New Object() {"menuDepartment", 3}, New Object() {"menuDailyReport", 3}}
            sql.Add("insert into user_access_master (userid,username,id,formid,controlid,value_data,sno) values (40,'Clerk',1," & FormId(cs, CStr(right(0))) & "," & right(1) & ",'1'," & right(1) & ")")
        Next
        Execute(cs, sql.ToArray())
        intGlobalUserID = 2
        Try
            Using form As New Form(), menu As New MyMenu("ACCESS")
                form.Controls.Add(menu)
                form.Show()
                Assert.Equal({True, True, False, False}, {"btnMaster", "btnAttendanceReport", "btnShiftSetting", "btnSundryMaster"}.Select(Function(b) Find(Of Button)(menu, b).Enabled).ToArray())
                Dim master As TreeView = Find(Of TreeView)(menu, "tvMaster")
                Assert.Equal(Color.Black, master.Nodes("menuDepartment").ForeColor)
                Assert.Equal(Color.Silver, master.Nodes("menuGrade").ForeColor)
                Assert.Equal(Color.Black, Find(Of TreeView)(menu, "tvAttendanceReport").Nodes("menuDailyReport").ForeColor)
            End Using
            Using form As New Form(), list As New UserControlMain("DEPARTMENT", "Department Information", "menuDepartment")
                form.Controls.Add(list)
                form.Show()
                Assert.Equal({True, False, True, False, False}, {"btn_New", "btn_Modify", "btn_View", "btn_Delete", "btn_Export"}.Select(Function(b) Find(Of Button)(list, b).Enabled).ToArray())
            End Using
        Finally
            intGlobalUserID = 1
        End Try
    End Sub

    ' The employee list's Branch filter (UserControlMain EMPMST): a branch named with an apostrophe
    ' lists its employee.
    <Fact>
    Public Sub TheEmployeeListShowsTheEmployeesOfABranchNamedWithAnApostrophe()
        Dim cs As String = NewSession()
        Execute(cs, "insert into branch_master (id,name) values (91,'O''Hara Road')",
                "insert into emp_common_master (id,name,tag_type) values (91,'Stores','department')",
                "insert into emp_common_master (id,name,tag_type) values (92,'Clerk','designation')",
                "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,att_start_date) values (91,'Staff',#2024-01-01#,1,1,1,'rule',#2024-01-01#)",
                "insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,category_id,card_no,shift_id,left_date) values (1,'E1','Asha','K',1,91,91,92,91,'101',1,#1900-01-01#)")
        Using form As New Form(), list As New UserControlMain("EMPMST", "Employee Information", "menuEmployeeMaster")
            form.Controls.Add(list)
            form.Show()
            Dim branch As CustomComboBox = Find(Of CustomComboBox)(list, "ddl_Location")
            branch.SelectedIndex = Enumerable.Range(0, branch.Items.Count).First(Function(i) branch.Items(i).ToString() = "O'Hara Road")
            Dim grid As DataGridView = Find(Of DataGridView)(list, "DgvMain")
            Assert.Equal({"E1"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Employee Code").Value)).ToArray())
        End Using
    End Sub

    ' Assign Role to User, signed in as a listed user who is not ticked: the role goes to the user
    ' ticked, as the check for the signed-in user looks at the ticked users only.
    <Fact>
    Public Sub AssignRole_GivesTheRoleToTheTickedUser_WhileTheSignedInUserIsListed()
        Dim cs As String = NewSession()
        Execute(cs, "insert into login_info (id,login_name,user_password) values (2,'Ravi','pw')",
                "insert into login_info (id,login_name,user_password) values (3,'Meena','pw')")
        intGlobalUserID = 2
        Try
            Dim shown As New List(Of String)
            Using form As New frmAssignRoleToUser("ACCESS")
                form.Show()
                Dim grid As DataGridView = Find(Of DataGridView)(form, "dgvUser")
                grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("login_name").Value) = "Meena").Cells("chk").Value = 1
                Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf Find(Of Button)(form, "btn_Assign").PerformClick)
            End Using
            Assert.Equal({"Role Applied to Selected User"}, shown)
            Assert.Equal({"40|3"}, Query(cs, "select roleid,userid from role_user_relation").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & "|" & r(1)).ToArray())
        Finally
            intGlobalUserID = 1
        End Try
    End Sub

    ' Allowed Master > Modify of a user's permissions, saved with the user unticked: nothing is
    ' saved, and the user keeps the permissions stored.
    <Fact>
    Public Sub ModifyingPermissionsSavedWithNothingTicked_KeepsTheStoredOnes()
        Dim cs As String = NewSession()
        Execute(cs, "insert into login_info (id,login_name,user_password) values (2,'Ravi','pw')",
                "insert into user_app_permission (userid,master_id,master_tag) values (2,1,'COMPANY')")
        Dim shown As New List(Of String)
        Using form As New frm_UserPemission("USERPERMISSION", "MODIFY", "User Permission Modification", 2, Nothing, "ACCESS")
            form.Show()
            Find(Of DataGridView)(form, "dgv_user").Rows(0).Cells("chk").Value = 0
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf Find(Of Button)(form, "btn_Save").PerformClick)
        End Using
        Assert.Equal({"Do You Wish To Update, User Permission Master ", "No Record selected", "Error during Update Process !"}, shown)
        Assert.Equal({"2|1|COMPANY"}, Query(cs, "select userid,master_id,master_tag from user_app_permission").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & "|" & r(1) & "|" & r(2)).ToArray())
    End Sub

    ' Approver list > Modify of an approver of Attendance only, saved with the role changed to
    ' Super: the approver keeps Attendance and gets no Leave approval from the approval boxes,
    ' which the user cannot see.
    <Fact>
    Public Sub ModifyingAnApprover_KeepsItsOwnApprovalTypesOnly()
        Dim cs As String = NewSession()
        Execute(cs, "insert into login_info (id,login_name,user_password) values (2,'Ravi','pw')",
                "insert into tbl_ApprovelMaster (emp_userid,userName,Tag_Type,User_Type,Role_Type) values (2,'Ravi','A','U','N')")
        Dim approver As DataTable
        Using m As New BCLCommonMaster(cs, "APPROVER", "ACCESS", 1)
            approver = m.GetMaster(0, "ACCESS").Tables("Master_info")
        End Using
        Dim shown As New List(Of String)
        Using form As New frmApproverMaster("MODIFY", "Approver Master Setting Modification", 2, approver, "", "ACCESS")
            form.Show()
            Find(Of RadioButton)(form, "rbtnSuper").Checked = True
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf Find(Of Button)(form, "btnSave").PerformClick)
        End Using
        Assert.Equal(2, shown.Count)
        Assert.Equal({"2|A|S"}, Query(cs, "select emp_userid,Tag_Type,Role_Type from tbl_ApprovelMaster").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & "|" & r(1) & "|" & r(2)).ToArray())
    End Sub

    ' Company Master > Modify of the Demo Company, saved: it keeps its stored rules, though the
    ' form never fills its rules grid.
    <Fact>
    Public Sub ModifyingACompany_KeepsItsRules()
        Dim cs As String = NewSession()
        Dim company As DataTable
        Using m As New BCLCommonMaster(cs, "COMPMST", "ACCESS", 1)
            company = m.GetMaster(0, "ACCESS").Tables("Master_info")
        End Using
        Dim shown As New List(Of String)
        Using form As New frm_Company("MODIFY", "Company Modification", 1, company, "", "ACCESS")
            form.Show()
            Find(Of Control)(form, "txt_Address1").Text = "1 Park Road"
            Find(Of Control)(form, "txt_Phone").Text = "0201234567"
            Find(Of Control)(form, "txt_Email").Text = "office@example.com"
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf Find(Of Button)(form, "btn_Save").PerformClick)
        End Using
        Assert.Equal(2, shown.Count)
        Assert.Equal({"2", "3"}, Query(cs, "select rule_id from company_rules_tra where comp_id=1 order by rule_id").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    ' Email/SMS Configuration on Access: a new template takes the next id and is saved, with no
    ' error shown.
    <Fact>
    Public Sub NewTemplateOnAccess_IsSavedUnderTheNextId()
        Dim cs As String = ProgramDatabase.NewSession()
        Dim last As Integer = CInt(Query(cs, "select max(id) from tbl_TemplateConfig").Rows(0)(0))
        Using form As New frm_TemplateConfiq("NEW", "", "Email Configuration Setting", 0, Nothing, "", "ACCESS")
            form.txt_name.Text = "Late" : form.txt_Sname.Text = "LT" : form.rtxtTemplate.Text = "Dear <<Name>>"
            Answering("MessageBoxForm", AddressOf AnswerMessage,
                      Sub()
                          form.GetType().GetField("intTemplateID", Hidden).SetValue(form, form.LoadMaxTemplateID())
                          Assert.True(form.AddtTemplate())
                      End Sub)
        End Using
        Assert.Equal(last + 1, CInt(Query(cs, "select id from tbl_TemplateConfig where short_name='LT'").Rows(0)(0)))
    End Sub
End Class
