Imports BCLWorkforce
Imports talleNex

''' <summary>
''' The employee delete on a new Access database.
''' </summary>
Public Class UsersMastersTests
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
End Class
