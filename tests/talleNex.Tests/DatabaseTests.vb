Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports BCLWorkforce

' The program reports a failure in a message box, which waits for a click under Xvfb: in every
' test a box that nobody answers is closed, and the test fails with its text.
<Assembly: NoMessageBox>

Public NotInheritable Class NoMessageBoxAttribute
    Inherits Sdk.BeforeAfterTestAttribute
    Private ReadOnly shown As New List(Of String)
    Private ReadOnly seen As New HashSet(Of Form)
    Private watch As Timer

    Public Overrides Sub Before(ByVal methodUnderTest As MethodInfo)
        shown.Clear()
        seen.Clear()
        watch = New Timer With {.Interval = 1500}
        AddHandler watch.Tick, AddressOf CloseMessages
        watch.Start()
    End Sub

    ''' <summary>Closes the boxes that were open at the last tick too: a test's own answer comes first.</summary>
    Private Sub CloseMessages(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            If seen.Add(box) Then Continue For
            Dim text = box.GetType().GetField("msgbox_text", Hidden)?.GetValue(box)
            shown.Add(box.Text & ": " & Convert.ToString(text))
            box.DialogResult = DialogResult.Cancel
        Next
    End Sub

    Public Overrides Sub After(ByVal methodUnderTest As MethodInfo)
        watch.Dispose()
        Assert.True(shown.Count = 0, "The program showed: " & String.Join(" | ", shown))
    End Sub
End Class

''' <summary>The database of the tests that run the program's own code.</summary>
Friend Module ProgramDatabase

    ''' <summary>A new Access database as frmDdConfig's Apply makes it: the file, then
    ''' CreatetableAccess on the program's connection string (tables and default data).</summary>
    Function NewDatabase() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "talleNex_db_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim cs As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & folder & "\talleNex.mdb;Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=pw;"
        Call New ADOX.Catalog().Create(cs)
        G_ConString = cs
        ModMain.CreatetableAccess()
        Return cs
    End Function

    ''' <summary>A new database, as the program's session holds it for an Access install: the
    ''' provider, the Admin's id and the colours that TimeMain1 sets at the start.</summary>
    Function NewSession() As String
        Dim cs As String = NewDatabase()
        strDbtype = "ACCESS" : blnAccess = True : intGlobalUserID = 1
        gBodyColor = Drawing.Color.FromName("Control") : gHeadColor = Drawing.Color.Green : gGridColor = Drawing.Color.FromArgb(240, 240, 128)
        Return cs
    End Function

    Function Query(ByVal cs As String, ByVal sql As String) As DataTable
        Dim ds As New DataSet()
        Using m As New BCLCommonMaster(cs, "EMPMST", "ACCESS")
            m.ExecuteQuery(sql, "", ds, "ACCESS")
        End Using
        Return ds.Tables(0)
    End Function

    Sub Execute(ByVal cs As String, ByVal ParamArray sql As String())
        Using m As New BCLCommonMaster(cs, "EMPMST", "ACCESS")
            Assert.True(m.Execute_Multiple_Tran(sql, "ACCESS"))
        End Using
    End Sub
End Module

''' <summary>
''' The Access database as the program uses it (provider "ACCESS"), on the SQLite stand-in: the
''' schema and the Admin user of the first start, the release upgrade, masters and an employee
''' saved and read back through the DAL and BCL, and the Jet SQL forms the program sends.
''' </summary>
Public Class DatabaseTests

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

    ''' <summary>An employee of the default department (1), designation (2) and grade (3).</summary>
    Private Shared Sub AddEmployee(ByVal cs As String, ByVal id As Integer, ByVal code As String, ByVal lname As Object, ByVal joined As Date)
        AddMaster(cs, "EMPMST", "employee_id", id, "employee_code", code, "employee_fname", "Emp" & id, "employee_lname", lname,
                  "gender", "Male", "comp_id", 1, "branch_id", 1, "department_id", 1, "designation_id", 2, "grade_id", 3,
                  "category_id", 1, "birth_date", #1/1/1990#, "join_date", joined, "confirm_date", joined, "left_date", #1/1/1900#,
                  "Emp_Height_cms", 170.5)
    End Sub

    Private Shared Function Release(ByVal cs As String) As Integer
        Return CInt(Query(cs, "select max(rel_id) from release_info").Rows(0)(0))
    End Function

    <Fact>
    Public Sub CreatetableAccess_CreatesEveryTableAndTheDefaultData()
        Dim cs As String = NewDatabase()
        Dim tables = ModMain.AccessTableQueries().Cast(Of String)().
            Select(Function(q) Regex.Match(q, "^\s*create\s+table\s+\[?(\w+)", RegexOptions.IgnoreCase)).
            Where(Function(m) m.Success).Select(Function(m) m.Groups(1).Value).ToList()
        Assert.True(tables.Count > 80)
        Assert.Empty(tables.Where(Function(t) Not ModMain.TableExist(t, cs, "ACCESS")))
        Assert.Equal("Demo Company", Query(cs, "select company_nm from company_detail where id=1").Rows(0)(0))
        Assert.Equal(13, Release(cs))
    End Sub

    <Fact>
    Public Sub Release_Access_UpgradesADatabaseOfRelease10()
        Dim cs As String = NewDatabase()
        ' The database as release 10 left it.
        Execute(cs, "drop table SpecialHolidayEntry", "alter table tran_deviceattrec drop column Temperature",
                "alter table tran_deviceattrec_denied drop column Temperature", "delete from release_info where rel_id > 10")
        ModMain.Release_Access(10)
        Assert.Equal(13, Release(cs))
        Assert.True(ModMain.TableExist("SpecialHolidayEntry", cs, "ACCESS"))
        Execute(cs, "insert into tran_deviceattrec (Punch_month,Emp_id,Att_PunchRecDate,Dev_Id,comp_id) values (#03/01/2024#,1,#03/01/2024 09:00#,'1',1)")
        Assert.Equal(0.0, Query(cs, "select Temperature from tran_deviceattrec").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub AFailingBatchIsRolledBack_AndAFailingQueryRaisesTheError()
        Dim cs As String = NewDatabase()
        Using m As New BCLCommonMaster(cs, "EMPMST", "ACCESS")
            Assert.False(m.Execute_Multiple_Tran({"insert into emp_common_master (id,name,tag_type) values (90,'X','GRADE')",
                                                 "insert into emp_common_master (id,name,tag_type) values (90,'Y','GRADE')"}, "ACCESS"))
        End Using
        Assert.Equal(0, Query(cs, "select * from emp_common_master where id=90").Rows.Count)
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() Query(cs, "select * from no_such_table"))
        Assert.Contains("no such table", ex.Message)
    End Sub

    <Fact>
    Public Sub AdminUser_AddedAsOnFirstStart_CanLogIn()
        Dim cs As String = NewDatabase()
        blnAccess = True
        blnSqlServer = False
        Using config As New frmDdConfig()
            Assert.True(config.Add_User(cs))
        End Using
        ' As frmLogin asks, with the password encrypted.
        Using u As New BCLUser(cs, "ACCESS")
            Dim id As Integer = 0
            Assert.NotEqual(-1, u.CanLogIn("Admin", EncryptData("wrong"), id, "ACCESS"))
            Assert.Equal(-1, u.CanLogIn("Admin", EncryptData("calvitra"), id, "ACCESS"))
            Assert.Equal(1, id)
        End Using
    End Sub

    <Fact>
    Public Sub Department_AddedThroughDal_IsFoundByNameWithoutCase()
        Dim cs As String = NewDatabase()
        AddMaster(cs, "DEPARTMENT", "id", 40, "name", "Sales", "tag_type", "DEPARTMENT", "disp_name", "Sales Dept")
        Using m As New BCLCommonMaster(cs, "DEPARTMENT", "ACCESS")
            Assert.True(m.IsAlreadyMasterName("SALES", 0, 0, "ACCESS"))
            Assert.False(m.IsAlreadyMasterName("SALES", 40, 0, "ACCESS"))
            Assert.Equal("Sales Dept", m.GetMasterByName("sales", 0, 0, "ACCESS").Tables("Master_info").Rows(0)("disp_name"))
        End Using
    End Sub

    ' A department's new id follows the highest id, also above 1100, and is not 1, which the
    ' default department holds.
    <Fact>
    Public Sub Department_NewId_FollowsAHighestIdAbove1100()
        Dim cs As String = NewDatabase()
        AddMaster(cs, "DEPARTMENT", "id", 1105, "name", "Sales", "tag_type", "DEPARTMENT", "disp_name", "Sales")
        Using m As New BCLCommonMaster(cs, "DEPARTMENT", "ACCESS")
            Assert.Equal(1106, m.GetMaxMasterID("ACCESS"))
        End Using
    End Sub

    <Fact>
    Public Sub Employee_SavedThroughBcl_IsReadBackById()
        Dim cs As String = NewDatabase()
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

    ' Employee Master > New: probation_month, aadhar_no and pan_no are each saved with their own
    ' value, not the one before them.
    <Fact>
    Public Sub Employee_SavedThroughBcl_KeepsProbationAadharAndPan()
        Dim cs As String = NewDatabase()
        AddMaster(cs, "EMPMST", "employee_id", 8, "employee_code", "E008", "employee_fname", "Emp8", "gender", "Male",
                  "comp_id", 1, "branch_id", 1, "department_id", 1, "designation_id", 2, "grade_id", 3, "category_id", 1,
                  "birth_date", #1/1/1990#, "join_date", #2/15/2020#, "confirm_date", #2/15/2020#, "left_date", #1/1/1900#,
                  "probation_month", 6, "aadhar_no", "123412341234", "pan_no", "ABCDE1234F")
        Dim row As DataRow = Query(cs, "select probation_month,aadhar_no,pan_no from employees where employee_id=8").Rows(0)
        Assert.Equal({"6", "123412341234", "ABCDE1234F"}, row.ItemArray.Select(Function(v) Convert.ToString(v)).ToArray())
    End Sub

    ' The list's Delete passes today: a working month of the same month last year is history that
    ' keeps the employee.
    <Fact>
    Public Sub Employee_WithAWorkedMonthOfAnotherYear_IsNotDeleted()
        Dim cs As String = NewDatabase()
        AddEmployee(cs, 7, "E007", DBNull.Value, #2/15/2020#)
        Execute(cs, "insert into emp_working_master (month_date,employee_id,tot_present) values (#" & Now.AddYears(-1).ToString("yyyy-MM-01") & "#,7,20)")
        Using m As New BCLCommonMaster(cs, "EMPMST", "ACCESS")
            Assert.False(m.DeleteMaster(7, Now, 0, "ACCESS"))
        End Using
        Assert.Equal(1, Query(cs, "select * from employees where employee_id=7").Rows.Count)
        Assert.Equal(1, Query(cs, "select * from emp_working_master where employee_id=7").Rows.Count)
    End Sub

    <Fact>
    Public Sub JetQueries_ReturnTheRightRows()
        Dim cs As String = NewDatabase()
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
            Dim offs = m.GetMasterById(5, #1/1/2020#, "ACCESS").Tables("Master_info")
            Assert.Equal(1, offs.Rows.Count)
            Assert.Equal("Last", offs.Rows(0)("week_no"))
        End Using
    End Sub

    <Fact>
    Public Sub Login_DropsTheStagingTablesOfEarlierDaysOnly()
        Dim cs As String = NewDatabase()
        Execute(cs, "select employee_id as emp_id into Emp_Selected_Random1 from employees",
                "create table Emp_Selected_Random2 (emp_id number)")
        ' Random1 as if made yesterday: Jet's MSysObjects keeps when each table was created.
        Execute(cs, "update MSysObjects set DateCreate = #" & Now.AddDays(-1).ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "# where Name = 'Emp_Selected_Random1'")
        ' As TimeMain1 does after every login.
        Using m As New BCLCommonMaster(cs, "DROP_EMP_SELECTED", "ACCESS", 1)
            Assert.True(m.DML_Punch("", "01/01/1900", "01/01/1900", "ACCESS", 0))
        End Using
        Assert.False(ModMain.TableExist("Emp_Selected_Random1", cs, "ACCESS"))
        Assert.True(ModMain.TableExist("Emp_Selected_Random2", cs, "ACCESS"))
    End Sub

    <Fact>
    Public Sub LeaveEntryWorkbook_IsReadWithItsHeadersAndRowsThatHaveACode()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "leave_" & Guid.NewGuid().ToString("N") & ".xlsx")
        Using package As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(path))
            Dim sheet = package.Workbook.Worksheets.Add("Leave")
            Dim cells = {New Object() {"Employee Name", "Employee Code", "Leave Type", "Leave From", "Leave Till", "Duration", "Approved By", "Reason", "Remarks"},
                         New Object() {"Asha", 7, "CL", "05/03/2024", "06/03/2024", "Full Day", "Admin", "Fever", "ok"},
                         New Object() {"Blank", Nothing, "CL", "07/03/2024", "07/03/2024", "Half Day", "Admin", "", ""},
                         New Object() {"Ravi", 12, "EL", "11/03/2024", "11/03/2024", "Half Day", "Admin", "Trip", ""}}
            For r As Integer = 0 To cells.Length - 1
                For c As Integer = 0 To 8
                    sheet.Cells(r + 1, c + 1).Value = cells(r)(c)
                Next
            Next
            package.Save()
        End Using
        ' As frmImportEmpLeaveEntry reads the workbook that the user picks.
        Dim ds As New DataSet(), message As String = ""
        Using m As New BCLCommonMaster(NewDatabase(), "IMPORT_EMP_LEAVE_ENTRY", "ACCESS", 1)
            Assert.True(m.func_GetExlData(path, ds, message), message)
        End Using
        Dim t = ds.Tables(0)
        Assert.Equal(9, t.Columns.Count)
        Assert.Equal({"7", "12"}, t.Rows.Cast(Of DataRow)().Select(Function(r) r("Employee Code")).ToArray())
        Assert.Equal({"05/03/2024", "Half Day"}, {t.Rows(0)("Leave From"), t.Rows(1)("Duration")})
        IO.File.Delete(path)
    End Sub

    ' frmImportEmpLeaveEntry's check for a leave entered twice: two days of one employee whose date
    ' cells also carry a time are told apart, and a day entered twice is still caught.
    <Fact>
    Public Sub LeaveEntryWorkbook_RepeatsOnlyTheSameDayOfTheSameEmployee()
        Dim sheet As New DataTable()
        For Each name In {"Employee Name", "Employee Code", "Leave Type", "Leave From", "Leave Till", "Duration", "Approved By", "Reason", "Remarks"}
            sheet.Columns.Add(name)
        Next
        sheet.Rows.Add("Asha", "7", "CL", "5/3/2024 09:30", "5/3/2024 18:00", "Full Day", "Admin", "Fever", "")
        sheet.Rows.Add("Asha", "7", "CL", "6/3/2024 09:30", "6/3/2024 18:00", "Full Day", "Admin", "Fever", "")
        sheet.Rows.Add("Ravi", "12", "EL", "11/03/2024", "11/03/2024", "Half Day", "Admin", "Trip", "")
        sheet.Rows.Add("Ravi", "12", "EL", "11/03/2024", "11/03/2024", "Half Day", "Admin", "Trip", "")
        Dim ds As New DataSet()
        ds.Tables.Add(sheet)
        ' As func_Process builds the error table before the check.
        Dim errors As DataTable = sheet.Copy()
        errors.Columns.Add("Errors")
        errors.Columns.Add("Error In Column")
        Using form As New frmImportEmpLeaveEntry("ACCESS")
            Assert.False(form.func_CheckRepeatedLeaveEntries(ds, errors))
        End Using
        Assert.Equal({"", "", "", "3"}, errors.Rows.Cast(Of DataRow)().Select(Function(r) r("Error In Column").ToString()).ToArray())
    End Sub
End Class
