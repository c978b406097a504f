Imports BCLWorkforce
Imports DALWorkforce

''' <summary>
''' The Access database as the program uses it (provider "ACCESS"), on the SQLite stand-in:
''' a new file, the schema, masters and an employee saved and read back through the DAL and BCL,
''' and the Jet SQL forms the program sends.
''' </summary>
Public Class DatabaseTests

    Private Shared Function NewDatabase() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "talleNex_db_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' The connection string as frmDdConfig forms it.
        Dim cs As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & folder & "\talleNex.mdb;Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=pw;"
        Call New ADOX.Catalog().Create(cs)
        Assert.True(New BCLCommonMaster(cs, "EMPMST", "ACCESS").Execute_Multiple_Tran(DatabaseSchema.Statements, "ACCESS"))
        Return cs
    End Function

    Private Shared Function Query(ByVal cs As String, ByVal sql As String) As DataTable
        Dim ds As New DataSet()
        Using m As New BCLCommonMaster(cs, "EMPMST", "ACCESS")
            m.ExecuteQuery(sql, "", ds, "ACCESS")
        End Using
        Return ds.Tables(0)
    End Function

    Private Shared Sub AddMaster(ByVal cs As String, ByVal tag As String, ByVal ParamArray values() As Object)
        Using m As New BCLCommonMaster(cs, tag, "ACCESS")
            Dim ds As DataSet = m.GetNewMasterDS()
            Dim row As DataRow = ds.Tables("Master_info").NewRow()
            For i As Integer = 0 To values.Length - 1 Step 2
                row(CStr(values(i))) = values(i + 1)
            Next
            ds.Tables("Master_info").Rows.Add(row)
            m.AddMaster(ds, "ACCESS")
        End Using
    End Sub

    Private Shared Sub AddEmployee(ByVal cs As String, ByVal id As Integer, ByVal code As String, ByVal lname As Object, ByVal joined As Date)
        AddMaster(cs, "EMPMST", "employee_id", id, "employee_code", code, "employee_fname", "Emp" & id, "employee_lname", lname,
                  "gender", "Male", "comp_id", 1, "branch_id", 1, "department_id", 1, "designation_id", 2, "grade_id", 3,
                  "category_id", 1, "birth_date", #1/1/1990#, "join_date", joined, "confirm_date", joined, "left_date", #1/1/1900#,
                  "Emp_Height_cms", 170.5)
    End Sub

    ''' <summary>A department, designation, grade and branch, as the master forms save them.</summary>
    Private Shared Function WithMasters() As String
        Dim cs As String = NewDatabase()
        AddMaster(cs, "DEPARTMENT", "id", 1, "name", "Sales", "tag_type", "DEPARTMENT", "disp_name", "Sales Dept")
        AddMaster(cs, "DESIGNATION", "id", 2, "name", "Clerk", "tag_type", "DESIGNATION")
        AddMaster(cs, "GRADE", "id", 3, "name", "A", "tag_type", "GRADE")
        AddMaster(cs, "BRANCH", "id", 1, "name", "Head Office")
        Return cs
    End Function

    <Fact>
    Public Sub Schema_IsCreatedOnANewFile_AndAFailingBatchIsRolledBack()
        Dim cs As String = NewDatabase()
        Using m As New BCLCommonMaster(cs, "EMPMST", "ACCESS")
            Assert.False(m.Execute_Multiple_Tran({"insert into emp_common_master (id,name,tag_type) values (9,'X','GRADE')",
                                                 "insert into emp_common_master (id,name,tag_type) values (9,'Y','GRADE')"}, "ACCESS"))
        End Using
        Assert.Equal(0, Query(cs, "select * from emp_common_master").Rows.Count)
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() Query(cs, "select * from no_such_table"))
        Assert.Contains("no such table", ex.Message)
    End Sub

    <Fact>
    Public Sub AdminUser_AddedAsOnFirstStart_CanLogIn()
        Dim cs As String = NewDatabase()
        Using u As New BCLUser(cs, "ACCESS")
            Dim ds As DataSet = u.GetNewUserDS()
            Dim row As DataRow = ds.Tables("User").NewRow()
            row("id") = 1
            row("login_name") = "Admin"
            row("user_password") = "x9#Q"
            row("login_type") = "Admin"
            row("permission_id") = 0
            ds.Tables("User").Rows.Add(row)
            Assert.True(u.AddUser(ds, "ACCESS"))
        End Using
        ' As frmLogin does, with its own instance (the DAL keeps its last command).
        Using u As New BCLUser(cs, "ACCESS")
            Dim id As Integer = 0
            Assert.Equal(0, u.CanLogIn("Admin", "wrong", id, "ACCESS"))
            Assert.NotEqual(0, u.CanLogIn("Admin", "x9#Q", id, "ACCESS"))
            Assert.Equal(1, id)
        End Using
    End Sub

    <Fact>
    Public Sub Department_AddedThroughDal_IsFoundByNameWithoutCase()
        Dim cs As String = WithMasters()
        Using m As New BCLCommonMaster(cs, "DEPARTMENT", "ACCESS")
            Assert.True(m.IsAlreadyMasterName("SALES", 0, 0, "ACCESS"))
            Assert.False(m.IsAlreadyMasterName("SALES", 1, 0, "ACCESS"))
            Assert.Equal("Sales Dept", m.GetMasterByName("sales", 0, 0, "ACCESS").Tables("Master_info").Rows(0)("disp_name"))
        End Using
    End Sub

    <Fact>
    Public Sub Employee_SavedThroughBcl_IsReadBackById()
        Dim cs As String = WithMasters()
        AddEmployee(cs, 7, "E007", DBNull.Value, #2/15/2020#)
        Using m As New BCLCommonMaster(cs, "EMPMST", "ACCESS")
            Dim row As DataRow = m.GetMasterById(7, Nothing, "ACCESS").Tables("Master_info").Rows(0)
            Assert.Equal("E007", row("employee_code"))
            Assert.Equal(#2/15/2020#, row("join_date"))
            Assert.Equal(170.5, row("Emp_Height_cms"))
            Assert.True(IsDBNull(row("employee_lname")))
        End Using
        Using m As New BCLCommonMaster(cs, "EMPJOINDATE", "ACCESS")
            Assert.Equal(#2/15/2020#.ToShortDateString(), m.GetMasterById(7, Nothing, "ACCESS").Tables("Master_info").Rows(0)("GetDate"))
        End Using
    End Sub

    <Fact>
    Public Sub JetQueries_ReturnTheRightRows()
        Dim cs As String = WithMasters()
        AddEmployee(cs, 1, "7", DBNull.Value, #1/15/2020#)
        AddEmployee(cs, 2, "12", "Smith", #2/1/2020#)
        AddEmployee(cs, 3, "A3", "Day", #3/1/2020#)

        Dim t = Query(cs, "select iif(isnull(employee_lname),'-',trim(employee_lname)) & '/' & employee_code as n from employees order by iif(isnumeric(trim(employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(employee_code))")
        Assert.Equal({"-/7", "Smith/12", "Day/A3"}, t.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("n"))).ToArray())
        Assert.Equal("01/02/2020", Query(cs, "select format(join_date,'dd/mm/yyyy') as d from employees where employee_id=2").Rows(0)("d"))
        Assert.Equal(2, Query(cs, "select employee_id from employees where join_date >= cdate('2020-02-01')").Rows.Count)
        Assert.Equal(46.0, Query(cs, "select datediff('d', join_date, #03/01/2020#) as d from employees where employee_id=1").Rows(0)("d"))
        Assert.Equal("A3", Query(cs, "select top 1 employee_code from employees order by join_date desc").Rows(0)(0))
        ' The report callers' filter: not left (1900) or left after the period start.
        Assert.Equal(3, Query(cs, String.Format("select * from employees where (left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", #2/1/2020#)).Rows.Count)

        ' A parameterised date: the second weekly offs of one month only.
        AddMaster(cs, "WO_II", "date_apply", #1/1/2020#, "category_id", 5, "day_status", "Sat", "weekday_no", 100)
        AddMaster(cs, "WO_II", "date_apply", #2/1/2020#, "category_id", 5, "day_status", "Sun", "weekday_no", 2)
        Using m As New BCLCommonMaster(cs, "WO_II", "ACCESS")
            Dim r = m.GetMasterById(5, #1/1/2020#, "ACCESS").Tables("Master_info")
            Assert.Equal(1, r.Rows.Count)
            Assert.Equal("Last", r.Rows(0)("week_no"))
        End Using
    End Sub
End Class
