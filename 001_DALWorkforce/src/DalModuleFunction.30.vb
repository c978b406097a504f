' Builds and runs Access SQL reports over attendance, leave and employee tables through OleDb, and
' records a device punch. SP_DailyAttendanceGraph first turns the GroupBy letter into SQL
' fragments (extra columns, joins, GROUP BY and ORDER BY lists), then fits the bracket prefixes
' each RepType's join chain needs, and finally picks the query text for that RepType.
' sp_autodownloader runs its lookups, the insert and a one-row summary select on one connection
' inside one transaction, and each result lands as a named table in the returned DataSet. Both
' methods hand the command to InitializeDataAdapter and then call AccessDataAdapter.Fill, so that
' order must hold for every query.
Imports System.Data.OleDb
Imports System.data
Imports System.data.oledb.OleDbType
Partial Module DalModuleFunction
    ''' <summary>
    ''' RepType picks the report. 1 and 3 give Weekly_Off, Present and Absent counts. 2 and 4 give
    ''' early and late hours. 5 gives leave counts, 6 gives head count per department, and 7 gives
    ''' present counts per date. Emp_TableNm is spliced into the SQL as the employee filter table.
    ''' The rows land in table DAILYPERFORMANCEGRAPH.
    ''' </summary>
    Public Function SP_DailyAttendanceGraph(ByVal connectionString As String, ByVal RepType As Integer, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal GroupBy As String, Optional strDbType As String = "ACCESS") As DataSet
        'GroupBy: A = All, B = Branch wise, C = Department wise, D = Designation wise
        Dim ds_dailyPerformanceGraph As New DataSet
        Dim str_TempEmpTableName As String
        Dim strAddField As String = ""
        Dim strJoin As String
        Dim strGroupBy_Add As String
        Dim strGroupBy_Comm As String
        Dim strQuery_for_Early As String
        Dim strTempA As String
        Dim strTempB As String
        str_TempEmpTableName = Emp_TableNm
        strJoin = ""
        strGroupBy_Comm = ""
        strGroupBy_Add = ""
        strQuery_for_Early = ""
        strTempA = ""
        strTempB = ""
        Dim dbConn As OleDbConnection
        dbConn = New OleDbConnection(connectionString)
        Using dbConn
            Dim dbcmd = New OleDbCommand
            Try
                dbConn.Open()
                dbcmd.Connection = dbConn
                ' Both dates travel as parameters, while the query text itself is plain string
                ' concatenation.
                dbcmd.Parameters.Add("@dtFrom", OleDbType.Date, 10).Value = dt_Start
                dbcmd.Parameters.Add("@dtTill", OleDbType.Date, 10).Value = dt_End
                Dim A As String = GroupBy.ToUpper
                ' Every grouping letter yields the same six extra columns (BRANCHID, BRANCHNAME,
                ' DEPTID, DEPTNAME, DESIGID, DESIGNAME), so the result keeps one shape. Only the
                ' columns of the active grouping hold real values, and the rest are 0 or ''. For
                ' "A" all six are constants, so no join or extra GROUP BY is needed.
                If A = "A" Then
                    strAddField = " ,0 as  BRANCHID,'' as BRANCHNAME,0 as DEPTID,''  as DEPTNAME,0 as DESIGID,'' as DESIGNAME"
                    strJoin = " "
                    strGroupBy_Add = " "
                    ' strGroupBy_Comm is reused both in the outer select from xx and in ORDER BY.
                    ' Each option lists its own grouping columns first, so rows sort by the active
                    ' grouping. Any letter other than A to D leaves all four fragments empty, and
                    ' the queries then return only VALUE, OFFTYPE, COMPID and COMPNAME.
                    strGroupBy_Comm = " ,BRANCHID,BRANCHNAME, DEPTID, DEPTNAME,DESIGID,DESIGNAME"

                ElseIf A = "B" Then
                    strGroupBy_Comm = " ,BRANCHID,BRANCHNAME, DEPTID, DEPTNAME,DESIGID,DESIGNAME"
                    strAddField = " ,EMP1.BRANCH_ID AS BRANCHID,BR.NAME AS BRANCHNAME,0 as DEPTID,'' as DEPTNAME,0 as DESIGID,'' as DESIGNAME"
                    strJoin = " INNER JOIN  branch_master BR ON BR.ID = EMP1.BRANCH_ID"
                    strGroupBy_Add = " ,EMP1.BRANCH_ID ,BR.NAME"

                ElseIf A = "C" Then
                    strGroupBy_Comm = "  ,DEPTID,DEPTNAME,BRANCHID,BRANCHNAME,DESIGID,DESIGNAME"
                    strAddField = " , EMP1.DEPARTMENT_ID AS DEPTID,COMDEPT.NAME AS DEPTNAME ,0 as  BRANCHID,''  as BRANCHNAME,0 as DESIGID,'' as DESIGNAME"
                    strJoin = " INNER JOIN  EMP_COMMON_MASTER COMDEPT ON (COMDEPT.ID = EMP1.DEPARTMENT_ID AND COMDEPT.TAG_TYPE = 'DEPARTMENT') "
                    strGroupBy_Add = " ,EMP1.DEPARTMENT_ID ,COMDEPT.NAME"

                ElseIf A = "D" Then
                    strGroupBy_Comm = "  ,DESIGID,DESIGNAME,DEPTID,DEPTNAME,BRANCHID,BRANCHNAME"
                    strAddField = " , EMP1.DESIGNATION_ID AS DESIGID,COMDSIG.NAME AS DESIGNAME,0 as  BRANCHID,'' as BRANCHNAME,0 as DEPTID,''  as DEPTNAME"
                    strJoin = "  INNER JOIN  EMP_COMMON_MASTER COMDSIG ON (COMDSIG.ID = EMP1.DESIGNATION_ID AND COMDSIG.TAG_TYPE ='DESIGNATION') "
                    strGroupBy_Add = " ,EMP1.DESIGNATION_ID ,COMDSIG.NAME"
                End If
                ' Access needs every join past the first wrapped in brackets, so strTempA holds
                ' the opening brackets that the fixed joins of each query close one by one. A
                ' non-empty strJoin adds one more join that must also be closed. Where a branch
                ' prepends ") " to strJoin, one extra opening bracket is added to match.
                Select Case RepType
                    Case 1, 3
                        ' Both branches give "((((". The queries for 1 and 3 close four brackets
                        ' before strJoin: after TEMPEMP, after EMP1, after A and after COMPA. The
                        ' grouping join therefore follows without another bracket.
                        Dim tempStr As String = strJoin.Trim
                        If tempStr = "" Then
                            strTempA = "(((("
                        Else
                            strTempA = "(((("
                        End If
                    Case 2, 4
                        ' The LATEHOUR query closes three brackets before strJoin, after the EMP1,
                        ' A and COMPA joins, so three opening brackets are enough in either
                        ' branch.
                        Dim tempStr As String = strJoin.Trim
                        If tempStr = "" Then
                            strTempA = "((("
                        Else
                            strTempA = "((("
                        End If
                    Case 5

                        ' strTempB opens the bracket of the derived table xxx plus one grouping
                        ' bracket, which the COMLEAVE join closes. With a grouping join, a third
                        ' bracket is added and closed by the ") " placed before strJoin.
                        Dim tempStr As String = strJoin.Trim
                        If tempStr = "" Then
                            strTempA = "(("
                            strTempB = "(("
                        Else
                            strTempA = "(("
                            strTempB = "((("
                            strJoin = ") " & strJoin
                        End If
                        ' The outer leave query reads from derived table xxx, which carries
                        ' Comp_Id, BRANCH_ID, DEPARTMENT_ID and DESIGNATION_ID. Every EMP1
                        ' reference in the grouping fragments is therefore redirected to xxx. For
                        ' "B", EMP1.BRANCH_ID becomes xxx.BRANCH_ID.
                        strAddField = strAddField.Replace("EMP1.", "xxx.")
                        strGroupBy_Add = strGroupBy_Add.Replace("EMP1.", "xxx.")
                        strJoin = strJoin.Replace("EMP1.", "xxx.")
                    Case 6
                        ' With no grouping join, "((" is closed after the EMP1 join and after
                        ' COMPA, and the COMDEPT join ends the chain. With grouping, "(((" plus
                        ' the ") " before strJoin also closes the COMDEPT join, so the grouping
                        ' join can follow.
                        Dim tempStr As String = strJoin.Trim
                        If tempStr = "" Then
                            strTempA = "(("
                        Else
                            strTempA = "((("
                            strJoin = ") " & strJoin
                        End If
                    Case 7
                        Dim tempStr As String = strJoin.Trim
                        ' Only the "A" grouping reaches here with an empty strJoin. Clearing
                        ' strGroupBy_Comm makes its query order by COMPID and COMPNAME alone. For
                        ' B, C and D, strTempA stays empty, because their RepType 7 queries are
                        ' written out in full below.
                        If tempStr = "" Then
                            strTempA = "(("
                            strGroupBy_Comm = ""
                        End If

                End Select

                Select Case RepType
                    ' Switch returns Null when its condition fails, and COUNT skips Nulls. Each
                    ' COUNT(Switch(cond, A.EMP_id)) therefore counts only the attendance rows
                    ' whose work_id meets that condition. The three derived tables share the same
                    ' joins, date filter and grouping, and differ only in the work_id test and the
                    ' label put in OFFTYPE. UNION stacks them into one VALUE/OFFTYPE list.
                    Case 1, 3
                        '.........................................Weekly_Off........................................
                        strQuery_for_Early = "select xx.Weekly_Off as [VALUE] , 'Weekly_Off' as OFFTYPE ,xx.COMPID,xx.COMPNAME  " & strGroupBy_Comm & _
                                             " From (Select COUNT(Switch(work_id in(1001,1002), A.EMP_id ))as Weekly_Off,A.comp_id AS COMPID ," & _
                                             "COMPA.company_nm AS COMPNAME " & strAddField & " From  " & strTempA & " " & Emp_TableNm & "  as  TEMPEMP) INNER JOIN employees as  EMP1 ON   TEMPEMP.Emp_id = EMP1.employee_id) inner join FinalDay_Attendance as  A  ON A.Emp_id = EMP1.employee_id) INNER JOIN company_detail AS COMPA ON  COMPA.id = A.comp_id) " _
                                             & strJoin & " " & _
                                             " where (Cdate(A.Att_month) Between Cdate(@dtFrom) and cdate(@dtTill))  GROUP bY A.comp_id,COMPA.company_nm  " & strGroupBy_Add & ") as xx ORder By COMPID,COMPNAME " & strGroupBy_Comm & "   union  " & _
                                             " select xx.Present as [VALUE] , 'Present' as OFFTYPE ,xx.COMPID,xx.COMPNAME " & strGroupBy_Comm & "   From  " & _
                                             " ( Select COUNT(Switch( work_id =1005,A.EMP_id))as Present,A.comp_id AS COMPID ," & _
                                             "COMPA.company_nm AS COMPNAME " & strAddField & "  From  " & strTempA & "  " & Emp_TableNm & "  as  TEMPEMP) INNER JOIN employees as  EMP1 ON   TEMPEMP.Emp_id = EMP1.employee_id) inner join FinalDay_Attendance as  A  ON A.Emp_id = EMP1.employee_id) INNER JOIN company_detail AS COMPA ON  COMPA.id = A.comp_id) " & strJoin & " where (Cdate(A.Att_month) Between Cdate(@dtFrom) and cdate(@dtTill))  GROUP bY A.comp_id,COMPA.company_nm " & strGroupBy_Add & " ) as xx ORder By COMPID,COMPNAME  " & strGroupBy_Comm & "   union  " & _
                                             " select xx.Absent as [VALUE] , 'Absent' as OFFTYPE ,xx.COMPID,xx.COMPNAME " & strGroupBy_Comm & "   From  " & _
                                             " ( Select count(Switch(work_id =1004, A.EMP_id))as Absent,A.comp_id AS COMPID ," & _
                                             "COMPA.company_nm AS COMPNAME " & strAddField & "   From  " & strTempA & " " & Emp_TableNm & "  as  TEMPEMP) INNER JOIN employees as  EMP1 ON   TEMPEMP.Emp_id = EMP1.employee_id) inner join FinalDay_Attendance as  A  ON A.Emp_id = EMP1.employee_id) INNER JOIN company_detail AS COMPA ON  COMPA.id = A.comp_id)" & strJoin & " where (Cdate(A.Att_month) Between Cdate(@dtFrom) and cdate(@dtTill))  GROUP bY A.comp_id,COMPA.company_nm " & strGroupBy_Add & ") as xx ORder By COMPID,COMPNAME  " & strGroupBy_Comm & "  "
                    ' Minutes are summed, then split with integer division and Mod into hours and
                    ' minutes joined by a dot, and val() turns that text into a number. For
                    ' example, 135 minutes gives 135\60 = 2 and 135 Mod 60 = 15, formatted "15",
                    ' so the text is "2.15" and the VALUE is 2.15. The part after the dot counts
                    ' minutes, not a decimal fraction of an hour. Null late minutes are read as 0,
                    ' and only positive values enter each sum.
                    Case 2, 4
                        '.........................................EARLYHOUR........................................
                        '.........................................LATEHOUR.........................................
                        strQuery_for_Early = "select val(xx.EARLYHOUR)  as [VALUE] ,'EARLYHOUR' as OFFTYPE,xx.COMPID,xx.COMPNAME " & strGroupBy_Comm & _
                       "   From ( SELECT cstr((SUM(Switch (A.early_dep_minute> 0,A.early_dep_minute))\60)&'.'& Format(SUM(Switch(A.early_dep_minute> 0,A.early_dep_minute)) Mod 60,'00'))  AS EARLYHOUR  , A.comp_id AS COMPID ," & _
                       "COMPA.company_nm AS COMPNAME  " & strAddField & " From ((( " & Emp_TableNm & " TEMPEMP INNER JOIN employees EMP1 ON TEMPEMP.Emp_id = EMP1.employee_id)   inner join FinalDay_Attendance A ON A.Emp_id = EMP1.employee_id)   INNER JOIN company_detail AS COMPA ON COMPA.id = A.comp_id) " & strJoin & "   where (Cdate(A.Att_month) Between Cdate(@dtFrom) and cdate(@dtTill))  GROUP bY A.comp_id,COMPA.company_nm " & strGroupBy_Add & " ) as xx ORder By COMPID,COMPNAME " & strGroupBy_Comm & _
                       "          Union             select val(xx.LATEHOUR) as [VALUE] ,'LATEHOUR' as OFFTYPE,xx.COMPID,xx.COMPNAME " & strGroupBy_Comm & _
                       " From( SELECT cstr((SUM(Switch(iif(isnull(A.shift_late_minute),0,A.shift_late_minute)> 0,iif(isnull(A.shift_late_minute),0,A.shift_late_minute))) \60) &'.'& Format(SUM(Switch (iif(isnull(A.shift_late_minute),0,A.shift_late_minute)> 0,iif(isnull(A.shift_late_minute),0,A.shift_late_minute))) MOd 60,'00'))  AS LATEHOUR , A.comp_id AS COMPID ," & _
                       "COMPA.company_nm AS COMPNAME  " & strAddField & " From " & strTempA & " " & Emp_TableNm & " TEMPEMP INNER JOIN employees EMP1 ON TEMPEMP.Emp_id = EMP1.employee_id) inner join FinalDay_Attendance A ON A.Emp_id = EMP1.employee_id)  INNER JOIN company_detail AS COMPA ON COMPA.id = A.comp_id) " & strJoin & " where (Cdate(A.Att_month) Between Cdate(@dtFrom) and cdate(@dtTill))  GROUP bY A.comp_id,COMPA.company_nm " & strGroupBy_Add & ") as xx ORder By COMPID,COMPNAME  " & strGroupBy_Comm & ""

                    ' The query counts leave entries that lie wholly between the two dates
                    ' (leave_from on or after the start, leave_Till on or before the end). Rows
                    ' are grouped by company, leave id and the active grouping. The inner derived
                    ' tables join each employee to its leave group and then to that employee's
                    ' leave entries for the group's leave ids. OFFTYPE takes the largest trimmed
                    ' display name in each group as the label.
                    Case 5
                        strQuery_for_Early = "select Count(xxx.Employee_Id) as [Value], MAX(Trim(COMLEAVE.disp_name))  AS OFFTYPE,xxx.comp_id AS COMPID,COMPA.company_nm as COMPNAME " & strAddField & " From " & strTempB & "  select xx.*,EMPLEAVE.Leave_Id as EmpLeave_ID,EMPLEAVE.leave_from, EMPLEAVE.leave_Till from (select   Emp1.Employee_Id as Employee_Id,Grp.Leave_Id,Emp1.Leave_Group,Emp1.Comp_Id,Emp1.BRANCH_ID,Emp1.DEPARTMENT_ID, EMP1.DESIGNATION_ID  From " & strTempA & " " & Emp_TableNm & "   as TEMPEMP INNER JOIN employees  as EMP1 ON TEMPEMP.Emp_id = EMP1.employee_id ) INNER JOIN leavegroup_master as  GRP ON EMP1.leave_group = GRP.id)) as xx  INNER JOIN emp_leave_entry as  EMPLEAVE ON  (EMPLEAVE.leave_group = xx.leave_group  AND EMPLEAVE.leave_id = xx.leave_id  And EMPLEAVE.employee_id =xx.employee_id)) as xxx   INNER JOIN emp_common_master COMLEAVE ON (COMLEAVE.id = xxx.EmpLeave_ID AND COMLEAVE.tag_type ='LEAVETYPE')) INNER JOIN company_detail AS COMPA ON COMPA.id = xxx.comp_id  " & strJoin & " where Cdate(xxx.leave_from) >=Cdate(@dtFrom)  AND (xxx.leave_Till) <=  cDate(@dtTill) GROUP bY xxx.comp_id,COMPA.company_nm,xxx.leave_id " _
                           & strGroupBy_Add & ""
                    ' Each department's employees are counted, with the department name used as
                    ' OFFTYPE. An employee counts when their join date is on or before the end
                    ' date and their left_date equals 01/01/1900 or is on or after the start date.
                    ' The department join is always present here, whatever the grouping letter.
                    Case 6
                        strQuery_for_Early = "SELECT count(tempemp.Emp_ID) as [VALUE] ,EMP1.comp_id AS COMPID,COMPA.company_nm AS COMPNAME,COMDEPT.[name] AS OFFTYPE,COMDEPT.[name] AS DEPTNAME1 " & _
                      strAddField & "   FROM  " & strTempA & " " & Emp_TableNm & "  TEMPEMP INNER JOIN employees EMP1 ON TEMPEMP.Emp_id = EMP1.employee_id) INNER JOIN company_detail AS COMPA ON COMPA.id = EMP1.comp_id)   INNER JOIN  EMP_COMMON_MASTER COMDEPT ON (COMDEPT.ID = EMP1.DEPARTMENT_ID AND COMDEPT.TAG_TYPE = 'DEPARTMENT' ) " & strJoin & " where (Cdate(Emp1.left_date)=Cdate('01/01/1900') or Cdate(Emp1.Left_date) >=   Cdate(@dtFrom) ) and Cdate(Emp1.Join_date) <= Cdate(@dtTill)  GROUP bY EMP1.comp_id,COMPA.company_nm,EMP1.DEPARTMENT_ID,COMDEPT.name " _
                      & strGroupBy_Add


                    ' The count is taken per attendance date (Att_month) and company, and Format
                    ' turns that date into the dd-MM-yyyy text used as OFFTYPE, so each date
                    ' becomes one category. TYPE is always 'Present'.
                    Case 7
                        If GroupBy.ToUpper = "A" Then
                            strQuery_for_Early = "select  xx.Present as [VALUE] ,'Present'  as TYPE,Format(WeekDate,'dd-MM-yyyy') as OFFTYPE  ,COMPNAME,COMPID " _
                            & strAddField & "   From ( select COUNT(Switch(work_id =1005 ,A.EMP_id))as Present,Att_month as WeekDate,max(CompA.company_nm) as COMPNAME,A.comp_id AS COMPID   from " & strTempA & "  " & Emp_TableNm & "   TEMPEMP INNER JOIN employees EMP1 ON TEMPEMP.Emp_id = EMP1.employee_id)  inner join FinalDay_Attendance A  ON A.Emp_id = EMP1.employee_id ) inner join  company_detail AS COMPA ON COMPA.id = A.comp_id  where (Cdate(Att_month) Between  Cdate(@dtFrom) and Cdate(@dtTo))  Group By Att_month ,A.comp_id " & strGroupBy_Add & " ) as xx    " & strJoin & "   ORder By COMPID,COMPNAME  " & strGroupBy_Comm & ""
                        Else

                            ' For B, C and D, the grouping id is carried out of derived table xx
                            ' and joined to its name table afterwards. The names are trimmed, and
                            ' the unused grouping columns are filled with 0 or '' to keep the
                            ' common column shape. Any other letter leaves the query text empty.
                            Select Case GroupBy.ToUpper
                                Case "B"
                                    strQuery_for_Early = "select  xx.Present as [VALUE] ,'Present'  as TYPE,Format(WeekDate,'dd-MM-yyyy') as OFFTYPE  ,COMPNAME,COMPID  ,xx.BRANCH_ID AS BRANCHID,Trim(BR.NAME) AS BRANCHNAME ,0 as DEPTID,'' as DEPTNAME,0 as DESIGID,'' as DESIGNAME   " & _
                                                          "From ( select COUNT(Switch(work_id =1005 ,A.EMP_id))as Present,Att_month as WeekDate,Trim(max(CompA.company_nm)) as COMPNAME,A.comp_id AS COMPID,Emp1.Branch_Id   " & _
                                                         "from (( " & Emp_TableNm & "   TEMPEMP INNER JOIN employees EMP1 ON TEMPEMP.Emp_id = EMP1.employee_id)  inner join FinalDay_Attendance A  ON A.Emp_id = EMP1.employee_id ) inner join  company_detail AS COMPA ON COMPA.id = A.comp_id  where (Cdate(Att_month) Between  Cdate(@dtFrom) and Cdate(@dtTill))  Group By Att_month ,A.comp_id  ,EMP1.BRANCH_ID ) as xx  INNER JOIN  branch_master BR ON BR.ID = xx.BRANCH_ID   " & _
                                                         "ORder By COMPID,COMPNAME ,xx.BRANCH_ID,BR.NAME"
                                Case "C"
                                    strQuery_for_Early = "select  xx.Present as [VALUE] ,'Present'  as TYPE,Format(WeekDate,'dd-MM-yyyy') as OFFTYPE  ,COMPNAME,COMPID  , xx.DEPARTMENT_ID AS DEPTID, Trim(COMDEPT.NAME) AS DEPTNAME ,0 as  BRANCHID,''  as BRANCHNAME,0 as DESIGID,'' as DESIGNAME   " & _
                                                   "From ( select COUNT(Switch(work_id =1005 ,A.EMP_id))as Present,Att_month as WeekDate,Trim(max(CompA.company_nm)) as COMPNAME,A.comp_id AS COMPID, Emp1.DEPARTMENT_ID   " & _
                                                   "from   ((" & Emp_TableNm & "  TEMPEMP INNER JOIN employees EMP1 ON TEMPEMP.Emp_id = EMP1.employee_id)  inner join FinalDay_Attendance A  ON A.Emp_id = EMP1.employee_id ) inner join  company_detail AS COMPA ON COMPA.id = A.comp_id  where (Cdate(Att_month) Between  Cdate(@dtFrom) and Cdate(@dtTill))  Group By Att_month ,A.comp_id  ,EMP1.DEPARTMENT_ID  ) as xx     " & _
                                                   "INNER JOIN  EMP_COMMON_MASTER COMDEPT ON (COMDEPT.ID = xx.DEPARTMENT_ID AND COMDEPT.TAG_TYPE = 'DEPARTMENT')    " & _
                                                   "ORder By COMPID,COMPNAME ,xx.DEPARTMENT_ID ,COMDEPT.NAME"

                                Case "D"
                                    strQuery_for_Early = "select  xx.Present as [VALUE] ,'Present'  as TYPE,Format(WeekDate,'dd-MM-yyyy') as OFFTYPE  ,COMPNAME,COMPID  , xx.DESIGNATION_ID AS DESIGID,Trim(COMDSIG.NAME) AS DESIGNAME,0 as  BRANCHID,'' as BRANCHNAME,0 as DEPTID,''  as DEPTNAME   " & _
                                                          "From ( select COUNT(Switch(work_id =1005 ,A.EMP_id))as Present,Att_month as WeekDate,Trim(max(CompA.company_nm)) as COMPNAME,A.comp_id AS COMPID,EMP1.DESIGNATION_ID   " & _
                                                          "from   ((" & Emp_TableNm & "   TEMPEMP INNER JOIN employees EMP1 ON TEMPEMP.Emp_id = EMP1.employee_id)  inner join FinalDay_Attendance A  ON A.Emp_id = EMP1.employee_id ) inner join  company_detail AS COMPA ON COMPA.id = A.comp_id  where (Cdate(Att_month) Between  Cdate(@dtFrom) and Cdate(@dtTill))  Group By Att_month ,A.comp_id  ,EMP1.DESIGNATION_ID) as xx      " & _
                                                          "INNER JOIN  EMP_COMMON_MASTER COMDSIG ON (COMDSIG.ID = xx.DESIGNATION_ID AND COMDSIG.TAG_TYPE ='DESIGNATION')    " & _
                                                          "ORder By COMPID,COMPNAME ,xx.DESIGNATION_ID ,COMDSIG.NAME"
                            End Select
                        End If
                End Select

                ' A RepType outside 1 to 7 reaches this point with empty query text.
                dbcmd.CommandText = strQuery_for_Early
                InitializeDataAdapter(dbcmd, "ACCESS")
                AccessDataAdapter.Fill(ds_dailyPerformanceGraph, "DAILYPERFORMANCEGRAPH")
                Return ds_dailyPerformanceGraph

            Catch ex As Exception
                ' Errors go to a message box and are not rethrown, so the caller still receives a
                ' DataSet, which lacks the report table when the failure came before Fill.
                MsgBox(ex.Message)
            Finally
                ' This call runs on success and on failure alike, and it runs before the Return in
                ' the Try block completes.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        Return ds_dailyPerformanceGraph
    End Function


    ''' <summary>
    ''' The method records one punch for a card on a device and returns a DataSet with tables
    ''' employee, Device_Info, User_Info, View_Employees and Result. Result is a single row of
    ''' employee details, contact data and the punch date, built for the caller.
    ''' </summary>
    Public Function sp_autodownloader(ByVal connectionString As String, ByVal cardno As String, ByVal att_punchRecDate As Date, ByVal deviceid As String, ByVal dev_verify As String, ByVal punch_img As Byte(), Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim csds As New DataSet
        ' The separator is used to build the date strings that are later spliced into the SQL
        ' inside cdate().
        Dim SeparatorDate As String = GetDateSeparator()
        Dim iCompanyId As Integer = 0
        Dim punchMonth As String
        Dim iEmployeeId As String
        Dim strCompId As String
        Dim dev_id As String = deviceid
        Dim dev_location As String
        Dim punchInstDate As String
        Dim verify_tag As String = dev_verify
        Dim dev_dir As String
        Dim emp_number As String
        Dim emp_name As String
        Dim branch As String
        Dim department As String
        Dim designation As String
        Dim mobileno As String
        Dim email As String

        ' These defaults remain whenever a lookup finds no row. An unknown card is therefore
        ' stored with Emp_id 0 and comp_id 0, and an unknown device with location "1" and
        ' direction "NA".
        iEmployeeId = "0"
        strCompId = "0"
        dev_location = "1"
        dev_dir = "NA"
        emp_number = "NA"
        emp_name = "NA"
        branch = "NA"
        department = "NA"
        designation = "NA"
        mobileno = "NA"
        email = "NA"
        ' Year, month and day are joined without zero padding, so month 3 appears as "3", not
        ' "03".
        punchMonth = att_punchRecDate.Year.ToString + SeparatorDate + att_punchRecDate.Month.ToString + SeparatorDate + att_punchRecDate.Day.ToString

        ' The punch time keeps hour and minute and always writes ":00" for seconds. Hour 9 and
        ' minute 5 give "9:5:00" after the date, with three spaces before the time.
        punchInstDate = att_punchRecDate.Year.ToString + SeparatorDate + att_punchRecDate.Month.ToString + SeparatorDate + att_punchRecDate.Day.ToString + "   " & att_punchRecDate.Hour.ToString & ":" & att_punchRecDate.Minute.ToString & ":00"


        Dim dbConn As OleDbConnection
        dbConn = New OleDbConnection(connectionString)
        Using dbConn
            Dim dbCmd = New OleDbCommand
            Dim dbtran As OleDbTransaction
            Try
                dbConn.Open()
                ' All queries and the insert run on this transaction, so each command must carry
                ' it.
                dbtran = dbConn.BeginTransaction
                dbCmd.Connection = dbConn
                dbCmd.Transaction = dbtran

                'command to get employee ID 
                dbCmd.CommandText = "select iif(isnull(employee_id),0,employee_id) as employee_id,iif(isnull(comp_id),0,comp_id) as comp_id from employees where card_no=@card_no"
                dbCmd.Parameters.Clear()
                dbCmd.Parameters.Add("@card_no", OleDbType.VarWChar).Value = cardno.ToString
                InitializeDataAdapter(dbCmd, "ACCESS")
                AccessDataAdapter.Fill(csds, "employee")
                If csds.Tables("employee").Rows.Count > 0 Then
                    iEmployeeId = csds.Tables("employee").Rows(0).Item("employee_id").ToString
                    strCompId = csds.Tables("employee").Rows(0).Item("comp_id").ToString
                End If
                'command to get device location

                dbCmd.CommandText = "select iif(isnull(Dev_Location),1,Dev_Location) as Dev_Location ,trim(iif(isnull(Dev_Direction),'NA',Dev_Direction)) as Dev_Direction from Device_info where Dev_Code= @dev_code"
                dbCmd.Parameters.Clear()
                dbCmd.Parameters.Add("@dev_code", OleDbType.VarWChar).Value = dev_id.ToString
                InitializeDataAdapter(dbCmd, "ACCESS")
                AccessDataAdapter.Fill(csds, "Device_Info")
                If csds.Tables("Device_Info").Rows.Count > 0 Then
                    dev_location = csds.Tables("Device_Info").Rows(0).Item("Dev_Location")
                    dev_dir = csds.Tables("Device_Info").Rows(0).Item("Dev_Direction")
                End If

                ' Att_PunchDownDate is taken from the database's current date, formatted as a
                ' short date and parsed back, which drops the time part. Att_PunchRecDate and
                ' Punch_RawDate both receive the same punch timestamp. Punch_Tag is always
                ' 'Device' and Aprved_Tag is always 'D'. Apl_userid gets iCompanyId, which stays
                ' 0.
                dbCmd.CommandText = "insert into Tran_DeviceAttRec(Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,comp_id,punch_img,Dev_Direction,Apl_userid) values(" _
                 & " cdate('" & punchMonth & "')," & iEmployeeId & ",@card_no,cdate(format(date(),'short date')), cdate('" & punchInstDate & "')," _
                 & "@dev_id,@dev_location, cdate('" & punchInstDate & "'),@dev_verify,'Device','D'," & strCompId & ",@punch_img,@dev_dir," & iCompanyId.ToString & ")"
                ' OleDb binds parameters by position, so the Add calls must follow the order of
                ' the placeholders in the insert: card, device id, location, verify tag, image,
                ' direction.
                dbCmd.Parameters.Clear()
                dbCmd.Parameters.Add("@card_no", OleDbType.VarWChar).Value = cardno.ToString
                ' The If(x, "") form puts an empty string in place of a Nothing value.
                dbCmd.Parameters.Add("@dev_id", OleDbType.VarWChar).Value = If(dev_id, "")
                dbCmd.Parameters.Add("@dev_location", OleDbType.VarWChar).Value = If(dev_location, "")
                dbCmd.Parameters.Add("@dev_verify", OleDbType.VarWChar).Value = If(verify_tag, "")
                dbCmd.Parameters.Add("@punch_img", OleDbType.LongVarBinary).Value = punch_img
                dbCmd.Parameters.Add("@dev_dir", OleDbType.VarWChar).Value = If(dev_dir, "")

                dbCmd.ExecuteNonQuery()

                ' The employee's team row is joined to its login record to read the email address
                ' and mobile number, and missing values come back as 'NA'. When the employee id is
                ' 0 or has no team row, the defaults stay "NA".
                dbCmd.CommandText = "select   iif(isnull(b.user_emailid),'NA',b.user_emailid) as email,iif(isnull(b.mobile_no),'NA',b.mobile_no)as mobile_no from tbl_team a left join Login_info b on a.App_id = b.id where a.emp_id=" & iEmployeeId.ToString & ""
                InitializeDataAdapter(dbCmd, "ACCESS")
                AccessDataAdapter.Fill(csds, "User_Info")
                If csds.Tables("User_Info").Rows.Count > 0 Then
                    email = csds.Tables("User_Info").Rows(0).Item("email").ToString
                    mobileno = csds.Tables("User_Info").Rows(0).Item("mobile_no").ToString
                End If

                'command to get Employee detail

                dbCmd.CommandText = "select a.employee_id ,trim(a.employee_code) as [Employee Code],a.card_no as [Card No]  ,trim(trim(a.employee_fname) +' ' +trim(iif(isnull(a.employee_lname),'',a.employee_lname))) as [Employee Name],trim(iif(isnull(c.name),'',c.name))  as Department,trim(iif(isnull(f.company_nm) ,'',f.company_nm)) as [Company Name] ,trim(iif(isnull(d.name),'',d.name)) as Designation ,b.name as Branch,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num from (((employees  a left join branch_master b  on a.branch_id =b.id )left join emp_common_master c on (a.department_id =c.id  and c.tag_type ='DEPARTMENT')) left join emp_common_master d on( a.designation_id =d.id  and d.tag_type ='DESIGNATION')) left join company_detail  f  on a.comp_id =f.id  where(a.employee_id = " & iEmployeeId & ") order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code))"
                InitializeDataAdapter(dbCmd, "ACCESS")
                AccessDataAdapter.Fill(csds, "View_Employees")
                If csds.Tables("View_Employees").Rows.Count > 0 Then
                    emp_number = csds.Tables("View_Employees").Rows(0).Item("Employee Code").ToString
                    emp_name = csds.Tables("View_Employees").Rows(0).Item("Employee Name").ToString
                    branch = csds.Tables("View_Employees").Rows(0).Item("Branch").ToString
                    department = csds.Tables("View_Employees").Rows(0).Item("Department").ToString
                    designation = csds.Tables("View_Employees").Rows(0).Item("Designation").ToString
                End If

                ' The select has no FROM clause, so it yields exactly one row built from the
                ' parameter values and the formatted punch date. This row becomes the Result
                ' table.
                dbCmd.CommandText = "select  @emp_code as [Employee_Code],@card_text as Card_no, @emp_name as [Employee_Name], @branch_name as Branch, @dept_name as Department,@desig_name as Designation, format(cdate('" & punchMonth & "'),'dd-mm-yyyy') as[Punch_Date],@mobile_text as [mobile_no],@email_text as email "
                dbCmd.Parameters.Clear()
                dbCmd.Parameters.Add("@emp_code", OleDbType.VarWChar).Value = If(emp_number, "")
                dbCmd.Parameters.Add("@card_text", OleDbType.VarWChar).Value = cardno & " "
                dbCmd.Parameters.Add("@emp_name", OleDbType.VarWChar).Value = If(emp_name, "")
                dbCmd.Parameters.Add("@branch_name", OleDbType.VarWChar).Value = If(branch, "")
                dbCmd.Parameters.Add("@dept_name", OleDbType.VarWChar).Value = If(department, "")
                dbCmd.Parameters.Add("@desig_name", OleDbType.VarWChar).Value = If(designation, "")
                dbCmd.Parameters.Add("@mobile_text", OleDbType.VarWChar).Value = If(mobileno, "")
                dbCmd.Parameters.Add("@email_text", OleDbType.VarWChar).Value = If(email, "")

                InitializeDataAdapter(dbCmd, "ACCESS")
                AccessDataAdapter.Fill(csds, "Result")

                ' The commit is reached only if every step before it succeeded. An exception skips
                ' it, and the Using block then closes the connection with the insert uncommitted.
                dbtran.Commit()

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
            End Try
        End Using
        ' The method returns on failure as well, carrying whatever tables were filled before the
        ' error.
        Return csds

    End Function


End Module
