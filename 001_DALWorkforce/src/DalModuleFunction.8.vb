Imports Microsoft.VisualBasic
#Region " Imports "
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DALWorkforce.DataAccessLayer
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types

Imports System.Security.Cryptography
#End Region
Partial Module DalModuleFunction
    ''' <summary>
    ''' Writes one row per calendar day into the already existing table strTableName through the
    ''' shared AccessDataAdapter. Row 0 is a fixed 1900-01-01 date with days 0, and rows 1 to
    ''' DateRange+1 hold dt_Start onward with days numbered from 1. Example: dt_Start Jan 1 and
    ''' dt_End Jan 3 give DateRange 2, so four rows: the 1900 row, then Jan 1, Jan 2 and Jan 3 with
    ''' days 1, 2 and 3.
    ''' </summary>
    Private Function Create_Calender(ByRef connection As OleDbConnection, ByRef AccessCommand As OleDbCommand, _
                                 ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strTableName As String = "Temp_mycalender") As String
        Try
            Dim cb As OleDbCommandBuilder
            Dim Ds As DataSet
            Dim dRow As DataRow
            Dim tmpDate As Date
            ' DateDiff counts whole days, so equal start and end give 0. The loop below still
            ' writes the index 0 row plus one dated row.
            Dim DateRange As Integer = DateDiff(DateInterval.Day, dt_Start, dt_End)

           
            ' The always-false condition returns no rows, only the column layout, so the DataSet
            ' starts as an empty table whose columns match the target.
            AccessCommand.CommandText = "SELECT * FROM " & strTableName & " where 1=2"
            InitializeDataAdapter(AccessCommand, "ACCESS")
            Ds = New DataSet

            ' The command passed in is handed to InitializeDataAdapter first, and the shared
            ' AccessDataAdapter is filled after that, so that call must come before this Fill.
            AccessDataAdapter.Fill(Ds, strTableName)
            ' The loop upper bound is one past DateRange because index 0 is spent on the 1900 row
            ' and dates start at index 1.
            For index = 0 To DateRange + 1
                dRow = Ds.Tables(0).NewRow()
                If index = 0 Then
                    dRow("cal_date") = "01/01/1900"
                    dRow("days") = index.ToString
                Else
                    ' The offset is index - 1, so index 1 maps to dt_Start itself.
                    tmpDate = dt_Start.AddDays(index - 1)
                    dRow("cal_date") = tmpDate
                    dRow("days") = index.ToString
                End If
                Ds.Tables(strTableName).Rows.Add(dRow)
            Next
            ' The command builder generates the INSERT that Update needs for the newly added rows,
            ' so it has to exist before Update runs.
            cb = New OleDbCommandBuilder(AccessDataAdapter)
            AccessDataAdapter.Update(Ds, strTableName)


        Catch ex As Exception

            ' The error message is shown to the user and the same exception is then rethrown, so
            ' callers still see the failure.
            MsgBox(ex.Message)
            Throw
        End Try
    End Function
    ''' <summary>
    ''' This overload opens its own connection and inserts one row per day from dt_Start to dt_End
    ''' inclusive into strColName. Example: Jan 1 to Jan 3 gives DateRange 2 and three rows. All
    ''' other columns keep their defaults.
    ''' </summary>
    Private Function Month_Calender(ByVal connectionString As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal strCalenderName As String, ByVal strColName As String) As String
        Try
            Dim DateRange As Integer = DateDiff(DateInterval.Day, dt_Start, dt_End)
            Using connection = New OleDbConnection(connectionString)
                AccessDataAdapter = New OleDbDataAdapter("SELECT * FROM " & strCalenderName & " where 1=2 ", connection)
                Dim Ds As DataSet = New DataSet()
                AccessDataAdapter.TableMappings.Add(strCalenderName, strCalenderName)
                ' AddWithKey brings the table's primary key into the schema, so the command
                ' builder can work from the key columns.
                AccessDataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
                ' Fill opens and closes the closed connection by itself, so no explicit Open is
                ' needed here. The loop then reaches the table as Tables(0) instead of by name.
                AccessDataAdapter.Fill(Ds)

                For index = 0 To DateRange
                    Dim dRow As DataRow = Ds.Tables(0).NewRow()
                    Dim tmpDate As Date = dt_Start.AddDays(index)
                    dRow(strColName) = tmpDate
                    Ds.Tables(0).Rows.Add(dRow)
                Next
                Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(AccessDataAdapter)
                AccessDataAdapter.Update(Ds)

            End Using
        Catch ex As Exception

            MsgBox(ex.Message)
            Throw
        End Try
    End Function
    ''' <summary>
    ''' This overload reuses the caller's connection and command, so any transaction already set on
    ''' the command applies. With strIsDate "Y", column strColName gets dt_Start plus index. With
    ''' "N", it gets the plain offset 0..DateRange. The comparison is case-insensitive because of
    ''' ToUpper.
    ''' </summary>
    Private Function Month_Calender(ByRef connection As OleDbConnection, ByRef command As OleDbCommand, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal strCalenderName As String, ByVal strColName As String, Optional ByVal strIsDate As String = "Y") As String
        Try
            Dim cb As OleDbCommandBuilder
            Dim Ds As DataSet
            Dim dRow As DataRow
            Dim tmpDate As Date
            Dim DateRange As Integer = DateDiff(DateInterval.Day, dt_Start, dt_End)


            command.CommandText = "SELECT * FROM " & strCalenderName & " where 1=2 "
            Ds = New DataSet
            InitializeDataAdapter(command, "ACCESS")
            AccessDataAdapter.Fill(Ds, strCalenderName)
            For index = 0 To DateRange
                dRow = Ds.Tables(strCalenderName).NewRow()
                ' Any value other than Y or N leaves strColName unset, but the row is still added.
                Select Case strIsDate.ToUpper
                    Case "Y"
                        tmpDate = dt_Start.AddDays(index)
                        dRow(strColName) = tmpDate
                    Case "N"
                        dRow(strColName) = index
                End Select
                Ds.Tables(strCalenderName).Rows.Add(dRow)
            Next
            cb = New OleDbCommandBuilder(AccessDataAdapter)
            AccessDataAdapter.Update(Ds, strCalenderName)
        Catch ex As Exception

            MsgBox(ex.Message)
            Throw
        End Try
    End Function
    ''' <summary>
    ''' The table is dropped on a fresh connection. The result is True on success; on any error the
    ''' message is shown and the result is False, with no exception raised.
    ''' </summary>
    Public Function Drop_Table(ByVal connectionString As String, ByVal strTableName As String) As Boolean
        Try

            Using connection = New OleDbConnection(connectionString)
                Dim AccessCommand As New OleDbCommand
                connection.Open()
                AccessCommand.Connection = connection

                AccessCommand.CommandText = "Drop table " & strTableName & ""
                AccessCommand.ExecuteNonQuery()

            End Using
            Return True
        Catch ex As Exception

            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The check opens its own connection and asks the OLE DB schema for tables named tblName. Any
    ''' returned row counts as existing. The connection is closed before returning.
    ''' </summary>
    Public Function TableExist(ByVal tblName As String, ByVal cnnStr As String) As Boolean

        Dim dbconn = New OleDbConnection(cnnStr)
        dbconn.Open()

        Dim dtTables As DataTable
        ' A VB array declared with upper bound 3 has four slots, matching the four restrictions of
        ' the Tables schema: catalog, schema, table name and table type. Only slot 2, the table
        ' name, is set, so the other three are not restricted.
        Dim arr(3) As String
        Dim r As Boolean
        arr(2) = tblName
        'The  WHERE clause:
        dtTables = dbconn.GetSchema("Tables", arr)

        If dtTables.Rows.Count = 0 Then
            r = False
        Else
            r = True
        End If
        dtTables.Dispose()
        dbconn.Close()
        dbconn.Dispose()
        dbconn = Nothing

        Return r

    End Function
    ''' <summary>
    ''' This overload works on a connection the caller has already opened and leaves it open. The
    ''' caller stays responsible for closing it.
    ''' </summary>
    Private Function TableExist(ByVal tblName As String, ByRef dbConn As OleDbConnection) As Boolean

        Dim dtTables As DataTable
        Dim arr(3) As String
        Dim r As Boolean
        arr(2) = tblName
        'The  WHERE clause:
        dtTables = dbConn.GetSchema("Tables", arr)

        If dtTables.Rows.Count = 0 Then
            r = False
        Else
            r = True
        End If
        dtTables.Dispose()


        Return r

    End Function
    ''' <summary>
    ''' Column existence is tested by reading the table's column layout, not any row data, so it
    ''' also works on an empty table. TOP 1 caps the read at one row.
    ''' </summary>
    Private Function FieldExist(ByVal tblName As String, ByVal fldName As String, ByVal cnnStr As String) As Boolean
        Dim Adp As OleDbDataAdapter
        Dim dbconn = New OleDbConnection(cnnStr)
        dbconn.Open()


        Dim ColExists As Boolean
        Dim DTtst As New DataTable

        Dim ColIndex As Integer
        Dim SQLTest As String = "Select TOP 1 * from " & tblName


        Adp = New OleDbDataAdapter(SQLTest, dbconn)

        Try
            Adp.Fill(DTtst)
        Catch
            dbconn.Dispose()
            Throw
        End Try

        ' IndexOf returns -1 when no column of that name is in the filled table.
        ColIndex = DTtst.Columns.IndexOf(fldName)

        If ColIndex = -1 Then
            ColExists = False
        Else
            ColExists = True
        End If

        DTtst.Dispose()
        dbconn.Close()
        dbconn.Dispose()
        dbconn = Nothing
        Return ColExists

    End Function
    ''' <summary>
    ''' The name is built as Emp_Selected_Random plus a number from a random draw. If a table with
    ''' that name already exists, it is dropped, so the name returned is free in the database at
    ''' that moment. Any failure returns an empty string instead of throwing.
    ''' </summary>
    Public Function Create_RandomTableName(ByVal cnnStr As String) As String
        Dim dbconn As OleDbConnection = Nothing
        Try
            Create_RandomTableName = ""
            Dim rndNo As String = ""
            ' Each pass reseeds with Randomize and overwrites rndNo, so only the value from the
            ' last pass is used.
            For index = 1 To 1000
                Randomize()
                ' Rnd gives a value in [0,1), so Rnd*1000+1 lies in [1,1001), and the "0" format
                ' rounds it to a whole number. Example: 0.4567 gives 457.7, which becomes "458"
                ' and the name Emp_Selected_Random458.
                rndNo = Format(Rnd(index) * 1000 + 1, "0")
            Next
            Create_RandomTableName = "Emp_Selected_Random" & rndNo.ToString

            dbconn = New OleDbConnection(cnnStr)
            dbconn.Open()

            Dim dtTables As DataTable
            Dim arr(3) As String
            arr(2) = Create_RandomTableName
            'The  WHERE clause:
            dtTables = dbconn.GetSchema("Tables", arr)

            If dtTables.Rows.Count <> 0 Then
                Dim AccessCommand As New OleDbCommand

                AccessCommand.Connection = dbconn
                AccessCommand.CommandText = "drop table  " & Create_RandomTableName & ""
                AccessCommand.ExecuteNonQuery()

            End If
            dtTables.Dispose()
            dbconn.Close()
            dbconn.Dispose()
            dbconn = Nothing

        Catch ex As Exception
            If dbconn IsNot Nothing Then dbconn.Dispose()
            Create_RandomTableName = ""
        End Try


    End Function
    ''' <summary>
    ''' This overload uses the same naming as the one above but never touches a database, so it
    ''' neither checks nor drops an existing table with that name.
    ''' </summary>
    Public Function Create_RandomTableName() As String
        Try
            Create_RandomTableName = ""
            Dim rndNo As String = ""
            For index = 1 To 1000
                Randomize()
                rndNo = Format(Rnd(index) * 1000 + 1, "0")
            Next
            Create_RandomTableName = "Emp_Selected_Random" & rndNo.ToString
        Catch ex As Exception
            Create_RandomTableName = ""
        End Try


    End Function

    ''' <summary>
    ''' Empties TableName, then copies every row of oDataTable into it on a fresh connection. The
    ''' method returns 1 once Update finishes, and any exception propagates to the caller.
    ''' </summary>
    Public Function BlukInsert_Table(ByVal connectionString As String, ByRef oDataTable As DataTable, ByVal TableName As String, Optional ByVal strDbtype As String = "ACCESS", Optional ByVal strQuery As String = "") As Integer
        
        Using connection = New OleDbConnection(connectionString)
            connection.Open()
            Dim AccessCommand As New OleDbCommand
            AccessCommand.Connection = connection
            ' Every existing row is deleted before the copy, so the table ends up holding only the
            ' rows passed in.
            AccessCommand.CommandText = "delete from " & TableName & ""
            AccessCommand.ExecuteNonQuery()
            AccessDataAdapter = New OleDbDataAdapter("SELECT * FROM " & TableName & " where 1=2", connection)
            Dim Ds As DataSet = New DataSet()
            AccessDataAdapter.TableMappings.Add(TableName, TableName)
            AccessDataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
            AccessDataAdapter.Fill(Ds)
            For Each oRow As DataRow In oDataTable.Rows
                Dim Drow As DataRow = Ds.Tables(0).NewRow()
                ' ItemArray copies values by position, so oDataTable's column order and types must
                ' line up with TableName's columns.
                Drow.ItemArray = oRow.ItemArray
                Ds.Tables(0).Rows.Add(Drow)
            Next
            Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(AccessDataAdapter)
            AccessDataAdapter.Update(Ds)
            Return 1
        End Using

    End Function
    ''' <summary>
    ''' This overload does the same delete-then-copy as the one above, but on the caller's
    ''' connection and command. The command must already be attached to an open connection, because
    ''' ExecuteNonQuery runs at once.
    ''' </summary>
    Public Function BlukInsert_Table(ByRef connection As OleDbConnection, ByRef AccessCommand As OleDbCommand, ByRef oDataTable As DataTable, ByVal TableName As String, Optional ByVal strDbtype As String = "ACCESS", Optional ByVal strQuery As String = "") As Integer

        AccessCommand.CommandText = "delete from " & TableName & ""
        AccessCommand.ExecuteNonQuery()
        AccessCommand.CommandText = "SELECT * FROM " & TableName & " where 1=2"
        InitializeDataAdapter(AccessCommand, "ACCESS")
        Dim Ds As DataSet = New DataSet()
        AccessDataAdapter.Fill(Ds, TableName)
        For Each oRow As DataRow In oDataTable.Rows
            Dim Drow As DataRow = Ds.Tables(TableName).NewRow()
            Drow.ItemArray = oRow.ItemArray
            Ds.Tables(TableName).Rows.Add(Drow)
        Next
        Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(AccessDataAdapter)
        AccessDataAdapter.Update(Ds, TableName)
        Return 1
    End Function

#Region "Roster"
    ''' <summary>
    ''' Builds roster report data for roster intMasterID in three randomly named work tables: a set
    ''' of dates, a shift-name lookup and a list of weekday numbers. It returns a DataSet holding
    ''' INNERWEEKNO (every roster date with its weekday), WEEKDAYNO (the dates kept) and
    ''' Attendance_info (the report rows).
    ''' </summary>
    Public Function sp_TmpGetWeeklyorDailyRosterDetails(ByVal connectionString As String, ByVal intMasterID As Integer, ByVal intRepType As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim Ds As New DataSet
        ' Each call to Create_RandomTableName draws again, so the three names can carry different
        ' numeric suffixes.
        Dim strweekdays As String = Create_RandomTableName() & "_WEEKDAYNO"
        Dim strShiftMaster As String = Create_RandomTableName() & "_SHIFT_MASTER"
        Dim strWeekNum As String = Create_RandomTableName() & "_WEEKNO"
        Using connection = New OleDbConnection(connectionString)
            Dim AccessCommand As New OleDbCommand
            Dim Transaction As OleDbTransaction
            Try

                connection.Open()
                Transaction = connection.BeginTransaction()
                AccessCommand.Connection = connection
                AccessCommand.Transaction = Transaction

                'Creating Weekdays no in Access Database
                AccessCommand.CommandText = "CREATE TABLE " & strweekdays & "(DATES DATETIME)"
                AccessCommand.ExecuteNonQuery()
                ' The shift lookup joins shift names with two day-status entries from
                ' emp_common_master, so roster rows whose shift_id is one of those ids still find
                ' a name in the join below.
                AccessCommand.CommandText = "select * into " & strShiftMaster & " from ( select id ,disp_name as name from shift_master union select id,disp_name as name from emp_common_master where tag_type='daystatus' and id in(1001,1002) )"
                AccessCommand.ExecuteNonQuery()

                'Collecting dates and week no from database
                AccessCommand.CommandText = "SELECT month_date,(datepart('w',month_date)) as week_no FROM roster_tra where roster_id =" & intMasterID.ToString & " order by month_date"
                InitializeDataAdapter(AccessCommand, "ACCESS")
                AccessDataAdapter.Fill(Ds, "INNERWEEKNO")

                'inner loop starts================week number==========================
                AccessCommand.CommandText = "CREATE TABLE " & strWeekNum & "(WeekNo number)"
                AccessCommand.ExecuteNonQuery()
                Dim weekDs As New DataSet
                Dim weeknomatch As New DataTable
                Dim countweek As Integer = 1
                ' The loop keeps roster dates in order until one of two things happens: a weekday
                ' number comes up a second time, or seven dates have been kept. Example: a roster
                ' starting on a Wednesday keeps weekdays 4, 5, 6, 7, 1, 2, 3, and after the
                ' seventh date countweek reaches 8 and the loop stops.
                For window As Integer = 0 To Ds.Tables("INNERWEEKNO").Rows.Count - 1
                    Dim month_date As Date
                    Dim monthdate_1 As String
                    Dim weekno As Integer = Convert.ToInt32((Ds.Tables("INNERWEEKNO").Rows(window).Item("week_no").ToString()))
                    'Count week no for Setting the WEEK
                    Select Case weekno
                        Case 1
                            countweek += 1

                        Case 2
                            countweek += 1

                        Case 3
                            countweek += 1

                        Case 4
                            countweek += 1

                        Case 5
                            countweek += 1

                        Case 6
                            countweek += 1

                        Case 7
                            countweek += 1

                    End Select

                    ' The weekday is recorded first and then counted from the work table. A count
                    ' above 1 therefore means this weekday was already seen, and the loop stops
                    ' before the repeated date is kept.
                    AccessCommand.CommandText = "INSERT INTO " & strWeekNum & " VALUES(cint(" & weekno.ToString & "))"
                    AccessCommand.ExecuteNonQuery()

                    'Check duplicate value of week
                    weeknomatch = New DataTable
                    AccessCommand.CommandText = "select * from " & strWeekNum & ""
                    InitializeDataAdapter(AccessCommand, "ACCESS")
                    AccessDataAdapter.Fill(weeknomatch)

                    Dim countweeknomatch As Integer = weeknomatch.Compute("count(WeekNo)", " WeekNo=" + weekno.ToString + " ")

                    If countweeknomatch > 1 Then
                        Exit For
                    Else
                        month_date = Ds.Tables("INNERWEEKNO").Rows(window).Item("month_date")
                        ' The date is written as year-month-day without zero padding, for example
                        ' 2024-1-5, and cdate parses that form back into a date.
                        monthdate_1 = month_date.Year.ToString + "-" + month_date.Month.ToString + "-" + month_date.Day.ToString
                        'Insert the value of dates to day table
                        AccessCommand.CommandText = "INSERT INTO " & strweekdays & " VALUES(cdate('" & monthdate_1 & "'))"
                        AccessCommand.ExecuteNonQuery()
                        If countweek = 8 Then
                            Exit For
                        End If
                    End If
                Next
                'Changing the value to weekdays numbers
                AccessCommand.CommandText = "select * from " & strweekdays & ""
                InitializeDataAdapter(AccessCommand, "ACCESS")
                AccessDataAdapter.Fill(Ds, "WEEKDAYNO")

                ' Both report types join the kept dates with roster_tra and the shift names, and
                ' both order Monday first, with Sunday as 7. Type 1 returns days as that number;
                ' type 2 returns the weekday name. For any other value, CommandText is still the
                ' select from the dates table, so Attendance_info gets those rows again.
                Select Case intRepType
                    Case 1
                        AccessCommand.CommandText = "select 1 as chk,b.month_date as month_date,(switch(datepart('w',month_date)=1,7,datepart('w',month_date)=2,1,datepart('w',month_date)=3,2,datepart('w',month_date)=4,3,datepart('w',month_date)=5,4,datepart('w',month_date)=6,5,datepart('w',month_date)=7,6) )as days,c.name as shift , month(month_date)as filter_month from (" & strweekdays & "  a inner join roster_tra b on (a.DATES = b.month_date) )inner join " & strShiftMaster & " c on c.id = b.shift_id where b.roster_id=" & intMasterID.ToString & " order by (switch(datepart('w',month_date)=1,7,datepart('w',month_date)=2,1,datepart('w',month_date)=3,2,datepart('w',month_date)=4,3,datepart('w',month_date)=5,4,datepart('w',month_date)=6,5,datepart('w',month_date)=7,6) )"
                    Case 2
                        AccessCommand.CommandText = "select 1 as chk,b.month_date as month_date,(switch(datepart('w',month_date)=1,'Sunday',datepart('w',month_date)=2,'Monday',datepart('w',month_date)=3,'Tuesday',datepart('w',month_date)=4,'Wednesday',datepart('w',month_date)=5,'Thursday',datepart('w',month_date)=6,'Friday',datepart('w',month_date)=7,'Saturday') )as days,c.name as shift , month(month_date)as filter_month from (" & strweekdays & "  a inner join roster_tra b on (a.DATES = b.month_date) )inner join " & strShiftMaster & " c on c.id = b.shift_id where b.roster_id=" & intMasterID.ToString & " order by (switch(datepart('w',month_date)=1,7,datepart('w',month_date)=2,1,datepart('w',month_date)=3,2,datepart('w',month_date)=4,3,datepart('w',month_date)=5,4,datepart('w',month_date)=6,5,datepart('w',month_date)=7,6) )"

                End Select

                InitializeDataAdapter(AccessCommand, "ACCESS")
                AccessDataAdapter.Fill(Ds, "Attendance_info")


            Catch ex As Exception
                Throw ex
            Finally
            End Try
        End Using

        Return Ds
    End Function
#End Region

    ''' <summary>
    ''' Replaces the shift-break record for one sno with the first row of Master_info, inside one
    ''' transaction. The result is True after commit. On any error the transaction is rolled back
    ''' and the function reaches its end, which returns False.
    ''' </summary>
    Public Function InsertShiftBreak(ByVal connectionString As String, ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean

        Using connection = New OleDbConnection(connectionString)
            Dim AccessCommand As New OleDbCommand
            Dim Transaction As OleDbTransaction

            AccessCommand.Connection = connection
            Try

                connection.Open()

                Transaction = connection.BeginTransaction()

                AccessCommand.Connection = connection
                AccessCommand.Transaction = Transaction


                AccessCommand.CommandText = "delete from   shiftbreak_dtl where sno=@sno"
                ' The delete and the insert both take sno from row 0 of Master_info, so any
                ' further rows in that table are ignored.
                AddParameter(AccessCommand, "@sno", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("sno"))
                AccessCommand.ExecuteNonQuery()


                AccessCommand.CommandText = "insert into shiftbreak_dtl (sno,shift_id,name,start_time,end_time,Total_minute,applicable_month) values (@sno,@shift_id,@name,@start_time,@end_time,@Total_minute,@applicable_month)"
                ' The delete's @sno parameter is cleared before the insert's parameters are added,
                ' because OLE DB binds parameters by position. The AddParameter calls below must
                ' therefore follow the column order of the VALUES list.
                AccessCommand.Parameters.Clear()

                AddParameter(AccessCommand, "@sno", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("sno"))
                AddParameter(AccessCommand, "@shift_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"))
                AddParameter(AccessCommand, "@name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                AddParameter(AccessCommand, "@start_time", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_time"))
                AddParameter(AccessCommand, "@end_time", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_time"))
                AddParameter(AccessCommand, "@Total_minute", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("Total_minute"))
                AddParameter(AccessCommand, "@applicable_month", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("applicable_month"))

                AccessCommand.ExecuteNonQuery()

                Transaction.Commit()
                Return True
            Catch ex As Exception
                If Transaction IsNot Nothing Then
                    Transaction.Rollback()
                End If
            End Try

        End Using
    End Function
    ''' <summary>
    ''' strEmpID names a table whose emp_id column lists the employees to check. The result is every
    ''' emp_shift_schedule row for those employees dated within the roster's start and end dates.
    ''' That employee table is dropped afterwards, so callers cannot reuse it.
    ''' </summary>
    Public Function CheckRosterAssignment_Data(ByVal connectionString As String, ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataTable
        Try
            Dim dtData As New DataTable
            Dim end_date As Date
            Dim start_date As Date
            Using connection = New OleDbConnection(connectionString)
                Dim AccessCommand As New OleDbCommand
                connection.Open()

                AccessCommand.Connection = connection

                AccessCommand.CommandText = "select start_date from roster_master where id=" & iRosterID.ToString & ""

                ' If no roster has this id, ExecuteScalar returns Nothing, and Convert.ToDateTime
                ' turns that into DateTime.MinValue.
                start_date = Convert.ToDateTime(AccessCommand.ExecuteScalar)

                AccessCommand.CommandText = "select end_date from roster_master where id=" & iRosterID.ToString & ""

                end_date = Convert.ToDateTime(AccessCommand.ExecuteScalar)


                ' The start and end dates are joined into the SQL in their culture-dependent
                ' string form, and cdate parses them back inside Access.
                AccessCommand.CommandText = "select * from emp_shift_schedule a inner join " + strEmpID + " b on a.employee_id = b.emp_id where  cdate(month_date) between cdate('" & start_date & "') and cdate('" & end_date & "') "

                InitializeDataAdapter(AccessCommand, "ACCESS")
                AccessDataAdapter.Fill(dtData)

                AccessCommand.CommandText = "DROP TABLE " + strEmpID + ""
                AccessCommand.ExecuteNonQuery()


            End Using
            Return dtData
        Catch excp As Exception
            ' The new exception keeps the original message and the original's InnerException, but
            ' not the original exception object itself.
            Throw New Exception(excp.Message, excp.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Every roster_tra row of roster iRosterID is paired with every employee in table strEmpID.
    ''' Each roster day's shift_id is written into the current, assigned and previous shift columns,
    ''' and the employee table is then dropped. Example: 30 roster days and 4 employees insert 120
    ''' schedule rows. The returned DataSet is always empty.
    ''' </summary>
    Public Function RosterAssignment_Data(ByVal connectionString As String, ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim dsData As New DataSet

            Using connection = New OleDbConnection(connectionString)

                Dim AccessCommand As New OleDbCommand
                connection.Open()
                AccessCommand.Connection = connection

                AccessCommand.CommandText = "insert into emp_shift_schedule(month_date,employee_id,roster_id,curr_shift_id,shift_id,pre_shift_id) select a.month_date,b.emp_id as employee_id,a.roster_id,a.shift_id,a.shift_id,a.shift_id from roster_tra a,  " + strEmpID + " b  where a.roster_id=" & iRosterID.ToString & " "
                AccessCommand.ExecuteNonQuery()
                AccessCommand.CommandText = "DROP TABLE " + strEmpID + ""
                AccessCommand.ExecuteNonQuery()

                Return dsData

            End Using
        Catch excp As Exception
            Throw New Exception(excp.Message, excp.InnerException)
        End Try
    End Function
End Module
