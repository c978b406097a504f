' Data-access helpers for a database reached mainly through OleDb, plus one batch routine that can
' also use SqlClient or the Oracle client. Most write routines follow one pattern: open a
' connection, begin a transaction, run statements on one command bound to it, then commit and
' return True, or roll back on any exception and return False without rethrowing.
' Create_RandomTableName supplies names for scratch tables, and Drop_Table removes tables with the
' Emp_Selected_Random prefix that were created before today. The calendar routine builds a scratch
' day-offset table, queries it into a DataSet and drops it in its Finally block. Small helpers
' provide the date separator, numeric sort keys and digit extraction.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Oracle.DataAccess.Client

Partial Module DalModuleFunction

    ''' <summary>
    ''' Copies the table named by strEmpId into a new generated table with SELECT INTO, then drops
    ''' the source if TableExist reports it, all under Tx1. strEmpId is spliced into the SQL as a
    ''' table name, not as a value, so it must be a valid identifier. On any exception both steps
    ''' roll back and the method returns blnResult, which stays False.
    ''' </summary>
    Public Function DML_Punch(ByVal connectionString As String, ByVal strMasterTag As String, ByVal strEmpId As String, ByVal dt_Start As DateTime, ByVal dt_End As DateTime, Optional ByVal strDbType As String = "SQL") As Boolean
        ' Tx1 is still Nothing if Open or BeginTransaction throws, so each Catch in this module
        ' checks it before calling Rollback.
        Dim Tx1 As OleDbTransaction
        Dim blnResult As Boolean = False
        Dim strEmployeeDifferenceTable As String = String.Empty
        Using objconnection As OleDbConnection = New OleDbConnection(connectionString)
            Dim oleDbcmd As OleDbCommand = New OleDbCommand()
            oleDbcmd.Connection = objconnection

            Try
                objconnection.Open()
                Tx1 = objconnection.BeginTransaction()
                oleDbcmd.Connection = objconnection
                oleDbcmd.Transaction = Tx1

                strEmployeeDifferenceTable = Create_RandomTableName()
                oleDbcmd.CommandText = "select * into " & strEmployeeDifferenceTable & " from " & strEmpId & " "
                oleDbcmd.ExecuteNonQuery()
                ' TableExist receives only the connection string, not objconnection or Tx1. The
                ' copy has already run by this point, so the check guards only the drop.
                If (TableExist(strEmpId, connectionString) = True) Then
                    oleDbcmd.CommandText = "DROP TABLE " & strEmpId & ""
                    oleDbcmd.ExecuteNonQuery()
                End If
                Tx1.Commit()
                Return True
            Catch exp As Exception
                If Tx1 IsNot Nothing Then Tx1.Rollback()
            End Try
        End Using

        If strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH" Then
        End If
        Return blnResult
    End Function
    ''' <summary>
    ''' Replaces the image stored for one employee and tag: it deletes any row matching emp_id and
    ''' img_tag, then inserts the new bytes with the remarks. It returns True after the commit. On
    ''' failure it rolls back, and because no Return is reached, the function yields the Boolean
    ''' default, False.
    ''' </summary>
    Public Function InsertImage(ByVal connectionString As String, ByVal intId As Integer, ByVal imageData As Byte(), ByVal strType As String, Optional ByVal strRemarks As String = "", Optional ByVal strDbType As String = "SQL") As Boolean


        Using objconnection As OleDbConnection = New OleDbConnection(connectionString)
            Dim oleDbcmd As OleDbCommand = New OleDbCommand()
            oleDbcmd.Connection = objconnection
            Dim Tx1 As OleDbTransaction

            Try
                objconnection.Open()
                Tx1 = objconnection.BeginTransaction()
                oleDbcmd.Connection = objconnection
                oleDbcmd.Transaction = Tx1

                ' The delete and the insert share Tx1, so a failed insert keeps the old image.
                oleDbcmd.CommandText = "delete from tbl_Image where emp_id=? and img_tag=?"
                ' OleDb binds ? placeholders by position and ignores parameter names, so these
                ' must be added in the order emp_id, img_tag.
                AddParameter(oleDbcmd, "@intId", OleDbType.Integer, 32, intId)
                AddParameter(oleDbcmd, "@strType", OleDbType.Char, 20, strType)
                oleDbcmd.ExecuteNonQuery()
                ' Clear is needed before the command is reused: the insert has four placeholders,
                ' and the two leftover delete parameters would otherwise bind to its first two
                ' slots.
                oleDbcmd.Parameters.Clear()

                oleDbcmd.CommandText = "INSERT INTO tbl_Image (emp_id,img_data,img_tag,Remarks) VALUES (?,?,?,?)"

                AddParameter(oleDbcmd, "@intId", OleDbType.Integer, 32, intId)
                ' The order of these four calls must match emp_id, img_data, img_tag, Remarks in
                ' the INSERT column list.
                AddParameter(oleDbcmd, "@ImageData", OleDbType.VarBinary, 8060, imageData)
                AddParameter(oleDbcmd, "@strType", OleDbType.Char, 20, strType)
                AddParameter(oleDbcmd, "@strRemarks", OleDbType.Char, 100, strRemarks)
                oleDbcmd.ExecuteNonQuery()
                Tx1.Commit()
                Return True
            Catch exp As Exception
                If Tx1 IsNot Nothing Then Tx1.Rollback()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Runs each statement in stQuery, in array order, as one transaction, so a failure in any of
    ''' them rolls back all earlier ones and returns False. An empty array commits an empty
    ''' transaction and returns True. A Nothing array fails on stQuery.Length inside the Try and is
    ''' rolled back the same way.
    ''' </summary>
    Public Function DeleteMaster_Multiple(ByVal connectionString As String, ByVal stQuery() As String, ByVal Master_Id As Integer, Optional ByVal Dt_Applicable_Month As DateTime = Nothing, Optional ByVal Master_Id2 As Integer = 0, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Dim Tx1 As OleDbTransaction
        Using objconnection As OleDbConnection = New OleDbConnection(connectionString)
            Dim oleDbcmd As OleDbCommand = New OleDbCommand()
            oleDbcmd.Connection = objconnection

            Try
                objconnection.Open()
                Tx1 = objconnection.BeginTransaction()
                oleDbcmd.Connection = objconnection
                oleDbcmd.Transaction = Tx1
                Dim i As Integer
                For i = 0 To stQuery.Length - 1
                    oleDbcmd.CommandText = stQuery(i).ToString()
                    oleDbcmd.ExecuteNonQuery()
                Next
                Tx1.Commit()
                Return True
            Catch exp As Exception
                If Tx1 IsNot Nothing Then Tx1.Rollback()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Runs the same all-or-nothing batch as DeleteMaster_Multiple, but strDbType picks the
    ''' provider, compared after ToUpper so case does not matter. ACCESS uses OleDb, SQL uses
    ''' SqlClient, and any other value falls through to the Oracle client. A Nothing strDbType
    ''' throws from ToUpper outside any Try, so that exception reaches the caller.
    ''' </summary>
    Public Function Insert_Multiple_Tran(ByVal connectionString As String, ByVal stQuery() As String, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Dim Tx1 As OleDbTransaction
        Dim Tx1sql As SqlTransaction
        Dim Tx1Oracle As OracleTransaction

        If strDbType.ToUpper() = "ACCESS" Then

            Using objconnection As OleDbConnection = New OleDbConnection(connectionString)
                Dim oleDbcmd As OleDbCommand = New OleDbCommand()
                Try
                    objconnection.Open()
                    Tx1 = objconnection.BeginTransaction()
                    oleDbcmd.Connection = objconnection
                    oleDbcmd.Transaction = Tx1
                    Dim i As Integer
                    For i = 0 To stQuery.Length - 1
                        oleDbcmd.CommandText = stQuery(i).ToString()
                        oleDbcmd.ExecuteNonQuery()
                    Next
                    Tx1.Commit()
                    Return True
                Catch exp As Exception
                    If Tx1 IsNot Nothing Then Tx1.Rollback()
                    ' Exit Function is what keeps a failed ACCESS batch from falling through to
                    ' the Oracle block below; the result is False.
                    Exit Function
                End Try

            End Using
        End If
        If strDbType.ToUpper() = "SQL" Then
            Using objconnection As SqlConnection = New SqlConnection(connectionString)
                Dim sqlcmd As SqlCommand
                sqlcmd = New SqlCommand()

                Try
                    objconnection.Open()
                    Tx1sql = objconnection.BeginTransaction()
                    sqlcmd.Connection = objconnection
                    sqlcmd.Transaction = Tx1sql
                    Dim s As Integer
                    For s = 0 To stQuery.Length - 1
                        sqlcmd.CommandText = stQuery(s).ToString()
                        sqlcmd.ExecuteNonQuery()
                    Next
                    Tx1sql.Commit()
                    Return True
                Catch exp As Exception
                    If Tx1sql IsNot Nothing Then Tx1sql.Rollback()
                    ' The SQL and Oracle branches also show the error text in a message box before
                    ' returning False.
                    MsgBox(exp.Message, MsgBoxStyle.Exclamation)
                    ' As in the ACCESS branch, this exit keeps a failed SQL batch from reaching
                    ' the Oracle block.
                    Exit Function
                End Try
            End Using
        End If
        ' Reached only when strDbType is neither ACCESS nor SQL, because both of those branches
        ' leave through Return or Exit Function.
        Using objconnection As OracleConnection = New OracleConnection(connectionString)
            Dim sqlcmd As OracleCommand
            sqlcmd = New OracleCommand()

            Try
                objconnection.Open()
                Tx1Oracle = objconnection.BeginTransaction()
                sqlcmd.Connection = objconnection
                sqlcmd.Transaction = Tx1Oracle
                Dim s As Integer
                For s = 0 To stQuery.Length - 1
                    sqlcmd.CommandText = stQuery(s).ToString()
                    sqlcmd.ExecuteNonQuery()
                Next
                Tx1Oracle.Commit()
                Return True
            Catch exp As Exception
                If Tx1Oracle IsNot Nothing Then Tx1Oracle.Rollback()
                ' After the message box, control reaches End Function and the function returns
                ' False.
                MsgBox(exp.Message, MsgBoxStyle.Exclamation)

            End Try
        End Using

    End Function
    ''' <summary>
    ''' Reads the separator from the current culture, so it follows the user's regional settings;
    ''' en-US, for example, gives /.
    ''' </summary>
    Function GetDateSeparator() As String
        Return System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.DateSeparator
    End Function
    ''' <summary>
    ''' Builds a text sort key: numeric text is left-padded with zeros to 50 characters so that
    ''' string order follows numeric order. For example, 7 becomes 49 zeros then 7, and sorts before
    ''' 12 padded the same way. Non-numeric text comes back unchanged, text of 50 or more characters
    ''' is not padded, and a DBNull input leaves the result as Nothing.
    ''' </summary>
    Private Function SortVal(ByVal varVal As Object) As String
        If IsDBNull(varVal) = False Then
            Dim Val As String = CType(varVal, String)
            Dim temp As Integer = Len(Val)
            If IsNumeric(Val) Then
                SortVal = Val.PadLeft(50, CChar("0"))
            Else
                SortVal = Val
            End If
        End If
    End Function
    ''' <summary>
    ''' Joins every run of digits in value and converts the result, so A12-B34 gives 1234 and -5
    ''' gives 5. If the joined digits exceed 2147483647, Convert.ToInt32 throws an overflow
    ''' exception.
    ''' </summary>
    Private Function GetIntOnly(ByVal value As String) As Integer
        Dim returnVal As String = String.Empty

        Dim collection As MatchCollection = Regex.Matches(value, "\d+")

        For Each m As Match In collection
            returnVal += m.ToString()
        Next

        Return Convert.ToInt32(returnVal)
    End Function
    ''' <summary>
    ''' Removes stale scratch tables. It reads the table list from the OleDb schema, keeps rows
    ''' whose name starts with Emp_Selected_Random and whose DATE_CREATED is before today, and drops
    ''' them in one transaction on a second connection, leaving tables created today alone. No
    ''' matches means an empty commit and True; a failed drop rolls back every drop and returns
    ''' False.
    ''' </summary>
    Public Function Drop_Table(ByVal connectionString As String) As Boolean
        Dim Tx1 As OleDbTransaction
        Try
            Dim dr As DataRow()
            Dim strtable_name As String
            Dim dt_schema As DataTable
            Using objconn As OleDbConnection = New OleDbConnection(connectionString)
                objconn.Open()
                dt_schema = objconn.GetSchema("tables")

                ' Today's date is written as year, month and day joined by dashes, without zero
                ' padding. The filter compares it with DATE_CREATED after Convert turns that
                ' column into a DateTime.
                Dim fil As String = String.Format("Convert([DATE_CREATED],'System.DateTime') < '{0}'", (Now.Date.Year & "-" & Now.Date.Month & "-" & Now.Date.Day))
                ' DataTable.Select filters the schema rows in memory; the trailing % in the Like
                ' pattern matches any name that begins with the prefix.
                dr = dt_schema.Select("Table_Name Like '" & Replace("Emp_Selected_Random", "'", " ") & "%' and " & fil & "  ")
            End Using

            ' The schema connection is already closed here; dr carries the matched rows from the
            ' first Using block into this one.
            Using objconn As OleDbConnection = New OleDbConnection(connectionString)
                Dim objCmd As OleDbCommand = New OleDbCommand()
                objCmd.Connection = objconn
                Try
                    objconn.Open()
                    Tx1 = objconn.BeginTransaction()
                    objCmd.Connection = objconn
                    objCmd.Transaction = Tx1
                    Dim i As Integer
                    For i = 0 To dr.Length - 1
                        strtable_name = dr(i)("Table_Name")
                        objCmd.CommandText = "drop table " & strtable_name & ""
                        objCmd.ExecuteNonQuery()
                    Next
                    Tx1.Commit()
                    Return True
                Catch exp As Exception
                    If Tx1 IsNot Nothing Then Tx1.Rollback()
                End Try
            End Using
        Catch ex As Exception
            ' Only errors outside the inner Try, such as opening the first connection or reading
            ' the schema, reach this handler. They are rethrown with the same message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    ''' <summary>
    ''' Builds a date view for dt_Start through dt_End from a scratch table of day offsets, chosen
    ''' by strMasterTag regardless of case. SP_CALENDER fills a Calender table with one row per day.
    ''' LEAVE_CALENDER, SHIFT_CALENDER and ROSTER_DETAILS fill a GridCalender crosstab with a row
    ''' per week and a column per weekday. intEmp_Id filters by employee, or by roster_id for
    ''' ROSTER_DETAILS. Errors go to a message box and ds is still returned.
    ''' </summary>
    Public Function GetCalender_Fun(ByVal connectionString As String, ByVal strMasterTag As String, ByVal dt_Start As DateTime, ByVal dt_End As DateTime, Optional ByVal strDbType As String = "ACCESS", Optional ByVal intEmp_Id As Integer = 0) As DataSet
        Dim ds As DataSet
        Dim strCalenderTable As String
        Try
            ds = New DataSet()
            Dim strTable As String = String.Empty
            Using objConn As OleDbConnection = New OleDbConnection(connectionString)
                Dim objCmd As OleDbCommand = New OleDbCommand()
                objConn.Open()
                objCmd.Connection = objConn

                ' Each query below reads only the days column, adding it as an offset to dt_Start.
                ' Create_Calender receives this same connection and command before any query runs.
                strCalenderTable = Create_RandomTableName() & "_Temp_mycalender"

                objCmd.CommandText = "create TABLE " & strCalenderTable & "(cal_date date,days number)"
                objCmd.ExecuteNonQuery()

                Call Create_Calender(objConn, objCmd, dt_Start, dt_End, strCalenderTable)
                If strMasterTag.ToUpper() = "SP_CALENDER" Then
                    ' Produces one row per offset from 0 to the day count between dt_Start and
                    ' dt_End, inclusive at both ends, so a 29-day span gives 30 rows if the table
                    ' holds those offsets. Wk groups the day of month into buckets: days 1 to 7
                    ' are 1, 8 to 14 are 2, 15 to 21 are 3, 22 to 28 are 4, and later days are 5.
                    ' Joining to the highest Wk per weekday, month and year sets wk_last to 100 on
                    ' the last occurrence of that weekday, such as a Friday on day 29, and to 0 on
                    ' the others.
                    objCmd.CommandText = "select  mm.* ," & "iif(mm.wk = yy.wk,100,0) as wk_last  from " & _
                                        "(Select   Days ,Format([Days],'dddd')  as  day_Name ,  Format([Days],'d')  as  dayno ,Switch (Format([Days],'d') <= 7,1,Format([Days],'d') >7 and Format([Days],'d') <=14,2," & _
                                        " Format([Days],'d') >14 and Format([Days],'d') <=21,3,Format([Days],'d') >21 and Format([Days],'d') <=28,4,True,5  ) as Wk,Format([Days],'M')  as  Months,Format([Days],'yyyy')  as  Years From " & _
                                        "(Select  Days    From (select dateadd('d',Days,cdate('" & dt_Start & "')) as Days From " & strCalenderTable & "    where Days between 0 and datediff('d',cdate('" & dt_Start & "'),cdate('" & dt_End & "'))))  Order by Days " & _
                                        ") mm inner join  " & "(Select  xx.day_Name,xx.Years ,xx.Months,max(xx.wk)  as wk From (Select   Days ,Format([Days],'dddd')  as  day_Name ,  Format([Days],'d')  as  dayno ," & _
                                        "Switch (Format([Days],'d') <= 7,1,Format([Days],'d') >7 and Format([Days],'d') <=14,2, Format([Days],'d') >14 and Format([Days],'d') <=21,3,Format([Days],'d') >21 and Format([Days],'d') <=28,4,True,5  )" & _
                                        " as Wk,Format([Days],'M')  as  Months,Format([Days],'yyyy')  as  Years From (Select Days    From (select dateadd('d',Days,cdate('" & dt_Start & "')) as Days From  " & strCalenderTable & "    where " & _
                                        "Days between 0 and datediff('d',cdate('" & dt_Start & "'),cdate('" & dt_End & "'))))  Order by Days) as xx Group by day_Name,Years,Months ) yy " & _
                    "on mm.Months=yy.Months and yy.Years = mm.Years and yy.day_name = mm.day_name Order by mm.Days "
                    strTable = "Calender"
                End If

                If strMasterTag.ToUpper() = "LEAVE_CALENDER" Then
                    ' In this crosstab, each date becomes a cell holding its day number, plus a
                    ' dash and the leave name when a leave covers it. Cells are placed by DatePart
                    ' ww for the row and DatePart w for the column. Leave spans are expanded into
                    ' single days by joining intEmp_Id's emp_leave_entry rows to the offsets from
                    ' leave_from to leave_till. The bracketed [select ...]. AS form is Jet's
                    ' derived-table syntax, and First keeps one value when several fall in a cell.
                    objCmd.CommandText = "TRANSFORM Trim(First(A.LeaveName)) AS FirstOfstrdate  Select A.DayNo From " & _
                                       "(select (Format(mm.strdate,'d') & iif( len(FinalCalender.leave_name)>0,'-','') &FinalCalender.leave_name) as LeaveName ,DatePart('ww',mm.strdate) AS DayNo ,DatePart('w',mm.strdate) AS [Day] ,mm.strdate from " & _
                                       "(SELECT [GridCalender].strdate, DatePart('w',strdate) AS [Day], DatePart('ww',strdate) AS DayNo FROM " & _
                                       "[select dateadd('d', days ,cdate('" & dt_Start & "')) as strdate  from " & strCalenderTable & " where (days between 0 and datediff('d',cdate('" & dt_Start & "'),cdate('" & dt_End & "')) ) ]. AS GridCalender " & _
                                       ") mm " & _
                                       "left join " & _
                                       "(Select FinalMy_Calender.leave_name,FinalMy_Calender.FromDate  From " & _
                                       " (Select leave_name, dateadd('d',t.Days,leave_from) as FromDate From " & _
                                       "(SELECT  b.disp_name as leave_name,leave_from,leave_till,employee_id  FROM emp_leave_entry a inner  join emp_common_master b on a.leave_id=b.id  )as MyCalender " & _
                                       "left join " & strCalenderTable & " t on (t.Days between 0 and datediff('d',Cdate(MyCalender.leave_from),Cdate(MyCalender.leave_till)) ) where MyCalender.employee_id =" & intEmp_Id.ToString & " " & _
                                       "order by dateadd('d',t.Days,leave_from) and leave_name" & _
                                       ") as FinalMy_Calender" & _
                                       ") FinalCalender  " & _
                                       "on mm.strdate = FinalCalender.FromDate" & _
                                       ") A GROUP BY A.DayNo ORDER BY A.DayNo, A.Day PIVOT A.Day;"
                    strTable = "GridCalender"
                End If
                If strMasterTag.ToUpper() = "SHIFT_CALENDER" Then
                    ' Uses the same grid as LEAVE_CALENDER, but the cell text carries shift names
                    ' from emp_shift_schedule joined to shift_master under an id filter. Only
                    ' dates in the month and year of dt_Start are included, so a range that
                    ' crosses months shows shift names only in the first month.
                    objCmd.CommandText = "TRANSFORM Trim(First(A.Shift_Nameqw )) AS FirstOfstrdate  Select A.DayNo From " & _
                                      "(select (Format(mm.strdate,'d') & iif( len(FinalCalender.Shift_Name)>0,'-','') &FinalCalender.Shift_Name) as Shift_Nameqw ,DatePart('ww',mm.strdate) AS DayNo ,DatePart('w',mm.strdate) AS [Day] ,mm.strdate from " & _
                                      "(SELECT [GridCalender].strdate, DatePart('w',strdate) AS [Day], DatePart('ww',strdate) AS DayNo FROM " & _
                                      "[select dateadd('d', days ,cdate('" & dt_Start & "')) as strdate  from " & strCalenderTable & " where (days between 0 and datediff('d',cdate('" & dt_Start & "'),cdate('" & dt_End & "')) ) ]. AS GridCalender " & _
                                      ") mm " & _
                                      "left join " & _
                                      "(Select FinalMy_Calender.Shift_Name,FinalMy_Calender.Month_Date  From " & _
                                      " (Select  Shift_Name, Month_Date From " & _
                                      "(SELECT  b.disp_name as Shift_name,month_date,employee_id  FROM emp_shift_schedule a inner  join  shift_master b on (a.curr_shift_id=b.id  and  id <1000 ) where a.employee_id=" & intEmp_Id.ToString & "    " & _
                                      "and  Format(month_date,'MM') = Format(Cdate('" & dt_Start & "'),'MM') and Format(month_date,'yyyy')=Format(Cdate('" & dt_Start & "'),'yyyy') " & _
                                      ")) as FinalMy_Calender " & _
                                      ") FinalCalender  " & _
                                      "on mm.strdate = FinalCalender.Month_Date " & _
                                      ") A GROUP BY A.DayNo ORDER BY A.DayNo, A.Day PIVOT A.Day;"
                    strTable = "GridCalender"
                End If
                If strMasterTag.ToUpper() = "ROSTER_DETAILS" Then
                    ' Uses the same grid again, but takes shift names from roster_tra, matched on
                    ' roster_id rather than employee_id and still limited to the month and year of
                    ' dt_Start.
                    objCmd.CommandText = "TRANSFORM Trim(First(A.Shift_Nameqw )) AS FirstOfstrdate  Select A.DayNo From " & _
                                      "(select (Format(mm.strdate,'d') & iif( len(FinalCalender.Shift_Name)>0,'-','') &FinalCalender.Shift_Name) as Shift_Nameqw ,DatePart('ww',mm.strdate) AS DayNo ,DatePart('w',mm.strdate) AS [Day] ,mm.strdate from " & _
                                      "(SELECT [GridCalender].strdate, DatePart('w',strdate) AS [Day], DatePart('ww',strdate) AS DayNo FROM " & _
                                      "[select dateadd('d', days ,cdate('" & dt_Start & "')) as strdate  from " & strCalenderTable & " where (days between 0 and datediff('d',cdate('" & dt_Start & "'),cdate('" & dt_End & "')) ) ]. AS GridCalender " & _
                                      ") mm  " & _
                                      "left join " & _
                                      "(Select FinalMy_Calender.Shift_Name,FinalMy_Calender.Month_Date  From " & _
                                      " (Select  Shift_Name, Month_Date From " & _
                                      "(SELECT  b.disp_name as Shift_name,month_date,roster_id FROM roster_tra a inner  join  shift_master b on (a.shift_id=b.id  and  id <1000 ) where a.roster_id=" & intEmp_Id.ToString & "    " & _
                                      "and  Format(month_date,'MM') = Format(Cdate('" & dt_Start & "'),'MM') and Format(month_date,'yyyy')=Format(Cdate('" & dt_Start & "'),'yyyy') " & _
                                      ")) as FinalMy_Calender " & _
                                      ") FinalCalender  " & _
                                      "on mm.strdate = FinalCalender.Month_Date " & _
                                      ") A GROUP BY A.DayNo ORDER BY A.DayNo, A.Day PIVOT A.Day;"
                    strTable = "GridCalender"
                End If

                ' objCmd already holds the chosen query when the adapter is set up; Fill then
                ' creates the DataTable named by strTable inside ds.
                InitializeDataAdapter(objCmd, "ACCESS")
                AccessDataAdapter.Fill(ds, strTable)
                If strMasterTag.ToUpper() = "LEAVE_CALENDER" Or strMasterTag.ToUpper() = "SHIFT_CALENDER" Or strMasterTag.ToUpper() = "ROSTER_DETAILS" Then
                    ' After the pivot, the columns are DayNo followed by one column per weekday
                    ' number that occurs in the range, so removing DayNo leaves only weekday
                    ' columns to rename.
                    ds.Tables(strTable).Columns.Remove("DayNo")
                    For Each col As DataColumn In ds.Tables(strTable).Columns
                        Dim strcolname As String = col.ColumnName
                        ' Val turns the pivot header into a number, and WeekdayName with Sunday
                        ' first maps it to a name cut to three letters, so column 1 becomes Sun
                        ' and 7 becomes Sat. Weekdays that do not occur in the range have no
                        ' column.
                        col.ColumnName = WeekdayName(CInt(Val(strcolname)), False, FirstDayOfWeek.Sunday).Substring(0, 3)
                    Next
                End If
                Dim dtHoliDay As DataTable
                dtHoliDay = New DataTable()
                If strMasterTag.ToUpper() = "LEAVE_CALENDER" Then
                    ' Fetches holidays for the employee's holiday group within the range as
                    ' day-of-month numbers only, so they can be compared with cell text.
                    objCmd.CommandText = "select day(c.holiday_date) as days  from(( holidaygroup_master a inner join employees b on a.id=b.holiday_group) inner join holiday_master c on a.holiday_id=c.id ) where (b.employee_id=" & intEmp_Id.ToString & " and cdate(c.holiday_date) between cdate('" & dt_Start & "')  and cdate('" & dt_End & "') )"
                    InitializeDataAdapter(objCmd, "ACCESS")
                    AccessDataAdapter.Fill(dtHoliDay)
                    If dtHoliDay.Rows.Count > 0 Then
                        Dim fd As String = String.Empty
                        Dim td As String = String.Empty
                        Dim i As Integer
                        Dim j As Integer
                        Dim k As Integer
                        For i = 0 To dtHoliDay.Rows.Count - 1
                            fd = dtHoliDay.Rows(i)("days")
                            For j = 0 To ds.Tables(strTable).Columns.Count - 1
                                For k = 0 To ds.Tables(strTable).Rows.Count - 1
                                    td = IIf(IsDBNull(ds.Tables(strTable).Rows(k)(j)) = True, "", ds.Tables(strTable).Rows(k)(j))
                                    ' A cell is tagged only on an exact match. With holiday day
                                    ' 15, a plain 15 becomes 15-H, but 15 followed by a dash and a
                                    ' leave name stays as it is. Null cells compare as empty text
                                    ' and never match.
                                    If fd = td Then
                                        ds.Tables(strTable).Rows(k)(j) = ds.Tables(strTable).Rows(k)(j) & "-H"
                                    End If
                                Next
                            Next
                        Next
                    End If
                End If
            End Using
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so the caller receives whatever ds
            ' holds at that point.
            MsgBox(ex.Message)
        Finally
            ' Runs whether or not the queries succeeded, passing the scratch table name to
            ' Drop_Table.
            Call Drop_Table(connectionString, strCalenderTable)
        End Try
        Return ds
    End Function
End Module
