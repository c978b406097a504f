' Two Access routines for report groups, run over OleDb: one works out which frequencies each
' report has in a group, and the other builds the group's rows of employees by period. Each opens
' a connection and a transaction. Each works through randomly named scratch tables made with
' SELECT INTO or CREATE TABLE, reusing one command whose text is replaced at each step.
' sp_getReportGroup starts from every master report, overlays the group's saved flags and returns
' the result in a DataSet. sp_ReportGroupEmpTra finds the group's employees, clears the group's
' rows from the apply-from month on, and inserts daily, weekly, monthly and yearly rows,
' committing only after every step succeeds.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data

Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Imports System.Data.SqlClient


Partial Module DalModuleFunction


    ''' <summary>
    ''' Returns a DataSet table "ReportGroupTra" with one row per Report_Master report, stamped with
    ''' the given group id, whose frequency flags are narrowed by the group's saved rows. Only
    ''' connectionString and intReportGroupID affect the result.
    ''' </summary>
    Public Function sp_getReportGroup(ByVal connectionString As String, ByVal intReportGroupID As Integer, ByVal dtApplyFrom As DateTime, ByVal strCaller As String, ByVal strTag As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ReportGroupTraTableName As String
        Dim ReportGroupMasterTableName As String
        Dim Ds As New DataSet
        Dim intReportGroupFound As Integer
        Using Con As New OleDbConnection(connectionString)
            Dim Com As New OleDbCommand
            Dim Tran As OleDbTransaction
            Dim str As String

            Try
                Con.Open()
                Tran = Con.BeginTransaction()
                Com.Connection = Con
                Com.Transaction = Tran
                ' Gives the group id itself when Report_Group_Tra has rows for it. With no
                ' matching row ExecuteScalar gives Nothing, which Convert.ToInt32 turns into 0;
                ' the merge below then finds no saved rows and changes nothing.
                Com.CommandText = "(select distinct iif(isnull(report_groupid),-999,report_groupid) from Report_Group_Tra where report_groupid=" & intReportGroupID.ToString & ")"
                intReportGroupFound = Convert.ToInt32(Com.ExecuteScalar)
                ReportGroupTraTableName = Create_RandomTableName()
                ' An existing table with the generated name is dropped first because SELECT INTO
                ' cannot create a table that already exists.
                If TableExist(ReportGroupTraTableName, Con) = True Then
                    Com.CommandText = "DROP TABLE " & ReportGroupTraTableName & ""
                    Com.ExecuteNonQuery()
                End If
                ' Every master report is copied, saved or not, so the result lists all reports;
                ' the group id is written in as a literal so each row carries it.
                Com.CommandText = "select distinct a.sno," & intReportGroupID.ToString & "   as report_groupid ,a.id as report_id,a.header_id ,a.report_name ,a.header ,a.caller_id, a.daily as daily, " & _
                                   " a.weekly as weekly, a.monthly   as monthly, " & _
                                   " a.yearly  as yearly into " & ReportGroupTraTableName & "  from Report_Master a " & _
                                   " order by a.id "
                Com.ExecuteNonQuery()


                If intReportGroupFound <> -999 Then
                    ReportGroupMasterTableName = Create_RandomTableName()
                    If TableExist(ReportGroupMasterTableName, Con) = True Then
                        Com.CommandText = "DROP TABLE " & ReportGroupMasterTableName & ""
                        Com.ExecuteNonQuery()
                    End If
                    Com.CommandText = "select * into " & ReportGroupMasterTableName & " from  Report_Group_Tra  where report_groupid =" & intReportGroupID.ToString & " "
                    Com.ExecuteNonQuery()
                    ' Each of the four updates touches only rows whose flag is 1 and that have a
                    ' saved row with the same report_id, copying the saved value over them. Master
                    ' daily 1 with saved 0 gives 0, while master weekly 0 with saved 1 stays 0.
                    ' Reports without a saved row keep the master flags.
                    Com.CommandText = "update " & ReportGroupTraTableName & " inner join  " & ReportGroupMasterTableName & "  on ([" & ReportGroupTraTableName & "].report_id = [" & ReportGroupMasterTableName & "].report_id and [" & ReportGroupTraTableName & "].daily =1)  set [" & ReportGroupTraTableName & "].daily = [" & ReportGroupMasterTableName & "].daily"
                    Com.ExecuteNonQuery()
                    Com.CommandText = "update " & ReportGroupTraTableName & " inner join  " & ReportGroupMasterTableName & "  on ([" & ReportGroupTraTableName & "].report_id = [" & ReportGroupMasterTableName & "].report_id and [" & ReportGroupTraTableName & "].weekly =1)  set [" & ReportGroupTraTableName & "].weekly = [" & ReportGroupMasterTableName & "].weekly"
                    Com.ExecuteNonQuery()
                    Com.CommandText = "update " & ReportGroupTraTableName & " inner join  " & ReportGroupMasterTableName & "  on ([" & ReportGroupTraTableName & "].report_id = [" & ReportGroupMasterTableName & "].report_id and [" & ReportGroupTraTableName & "].monthly =1)  set [" & ReportGroupTraTableName & "].monthly = [" & ReportGroupMasterTableName & "].monthly"
                    Com.ExecuteNonQuery()
                    Com.CommandText = "update " & ReportGroupTraTableName & " inner join  " & ReportGroupMasterTableName & "  on ([" & ReportGroupTraTableName & "].report_id = [" & ReportGroupMasterTableName & "].report_id and [" & ReportGroupTraTableName & "].yearly =1)  set [" & ReportGroupTraTableName & "].yearly = [" & ReportGroupMasterTableName & "].yearly"
                    Com.ExecuteNonQuery()
                End If
                Com.CommandText = "select * from " & ReportGroupTraTableName & " "

                ' The final select runs on the transaction's command and is read through the
                ' module's Access adapter.
                InitializeDataAdapter(Com, "ACCESS")
                AccessDataAdapter.Fill(Ds, "ReportGroupTra")
            Catch ex As Exception
                ' After a failure the transaction is rolled back and the error is passed on to
                ' the caller.
                If Tran IsNot Nothing Then Tran.Rollback()
                Throw
            End Try
        End Using
        Return Ds
    End Function
    ''' <summary>
    ''' Rebuilds ReportGroupEmpTra for one group from the apply-from month to the end of that year.
    ''' Each employee gets one row per day, one per week starting on the group's weekday, one per
    ''' month and one for the year, all with status 0. Because every step shares one transaction,
    ''' the old rows are replaced only if all inserts succeed.
    ''' </summary>
    Public Function sp_ReportGroupEmpTra(ByVal connectionString As String, ByVal intReportGroupID As Integer, ByVal dtApplyFrom As DateTime, Optional ByVal strDbType As String = "ACCESS") As Integer
        Dim str, TmpTable As String
        TmpTable = ""
        Using Con As New OleDbConnection(connectionString)
            Dim Com As New OleDbCommand
            Dim Tran As OleDbTransaction

            Try
                Con.Open()
                Tran = Con.BeginTransaction()
                Com.Connection = Con
                Com.Transaction = Tran
                Dim intAppid As Integer
                Dim intReportconfigid As Integer

                ' empconfig_id chooses the employees below, from one of two sources depending on
                ' tag_type.
                Com.CommandText = "(select empconfig_id from ReportGroupMain where id=" & intReportGroupID.ToString & " ) "
                intAppid = Convert.ToInt32(Com.ExecuteScalar)

                Com.CommandText = "(select reportconfig_id from ReportGroupMain where id=" & intReportGroupID.ToString & " )"
                intReportconfigid = Convert.ToUInt32(Com.ExecuteScalar)
                Dim strTagType As String
                Com.CommandText = "(select tag_type from ReportGroupMain where id=" & intReportGroupID.ToString & ")"
                ' If the group has no ReportGroupMain row, ExecuteScalar yields Nothing, ToString
                ' throws here, and the handler rolls back.
                strTagType = Com.ExecuteScalar.ToString.Trim

                TmpTable = Create_RandomTableName()
                If TableExist(TmpTable, Con) = True Then
                    Com.CommandText = "DROP TABLE " & TmpTable & ""
                    Com.ExecuteNonQuery()
                End If
                Com.CommandText = "create table " & TmpTable & "(emp_id number)"
                Com.ExecuteNonQuery()

                ' tag_type "N", in any case, reads employees from ReportGroupEmpRelation by id;
                ' any other value reads tbl_team by App_id. No distinct is applied, so a
                ' duplicated emp_id gives duplicated period rows.
                If strTagType.ToUpper.Trim = "N" Then
                    Com.CommandText = "insert  into " & TmpTable & "(emp_id) select emp_id  from ReportGroupEmpRelation where id=" & intAppid.ToString & ""

                Else 'team
                    Com.CommandText = "insert into " & TmpTable & "(emp_id) select emp_id from tbl_team  where App_id =" & intAppid.ToString & " "

                End If
                Com.ExecuteNonQuery()
                Dim intWeekDayNo As Integer
                Dim Startdate As DateTime
                Dim enddate As DateTime
                Dim TmpCaltable As String
                Dim TmpreportTable, tmppayrollLogicTable, TmpMonthTable, TmpYearTable As String
                Com.CommandText = "(select top 1 weekdayno  from Report_Group_Tra where report_groupid =" & intReportGroupID.ToString & " )"

                ' Converted implicitly. A group with no Report_Group_Tra row yields 0, which
                ' matches no DATEPART weekday, so no weekly rows are made.
                intWeekDayNo = Com.ExecuteScalar

                ' An apply-from date in month 10 gives a range from day 1 of month 10 to day 31 of
                ' month 12. Earlier days of month 10 are included too.
                Startdate = New Date(dtApplyFrom.Year, dtApplyFrom.Month, 1)
                enddate = New Date(dtApplyFrom.Year, 12, 31)
                ' The group's rows from the first of the apply-from month on, its yearly row for
                ' that year and its 01/01/1900 calendar row are removed first so the inserts below
                ' replace them; earlier periods stay. The rollback in the handler restores them if
                ' a later step fails.
                Com.CommandText = "delete  from ReportGroupEmpTra where report_groupid =" & intReportGroupID.ToString & " and (fromdate >= @Startdate or year(fromdate)=1900 or (tag='yearly' and year(fromdate)=year(@Startdate)))"
                Com.Parameters.Add("@Startdate", OleDbType.Date).Value = Startdate
                Com.ExecuteNonQuery()
                ' The command is reused for every later statement, so the parameter is cleared to
                ' keep it from being sent with them.
                Com.Parameters.Clear()

                TmpCaltable = Create_RandomTableName()
                If TableExist(TmpCaltable, Con) = True Then
                    Com.CommandText = "DROP TABLE " & TmpCaltable & ""
                    Com.ExecuteNonQuery()
                End If


                Com.CommandText = "create TABLE " & TmpCaltable & "(cal_date date,days number)"
                Com.ExecuteNonQuery()
                'day
                Create_Calender(Con, Com, Startdate, enddate, TmpCaltable)
                ' Cross join of calendar rows and employees: 3 employees over a 92-day calendar
                ' give 276 daily rows. Unlike the other periods this has no year(cal_date)>1900
                ' filter, so any calendar row dated in 1900 also becomes a daily row.
                Com.CommandText = "insert into ReportGroupEmpTra select " & intReportGroupID.ToString & " as report_groupid,b.emp_id ,a.cal_date as fromdate,a.cal_date as todate,'daily' as tag,0 as status  from " & TmpCaltable & " a, " & TmpTable & " b "
                Com.ExecuteNonQuery()
                'end day
                'weekly
                tmppayrollLogicTable = Create_RandomTableName()
                If TableExist(tmppayrollLogicTable, Con) = True Then
                    Com.CommandText = "DROP TABLE " & tmppayrollLogicTable & ""
                    Com.ExecuteNonQuery()
                End If

                ' DATEPART 'w' numbers days 1 to 7 from Sunday under Access's default first day;
                ' weekdayno is compared with this numbering.
                Com.CommandText = "select cal_date as dt,DATEPART ('w',cal_date) as dayno    into   " & tmppayrollLogicTable & "  from " & TmpCaltable & " where year(cal_date)>1900"
                Com.ExecuteNonQuery()
                TmpreportTable = Create_RandomTableName()
                If TableExist(TmpreportTable, Con) = True Then
                    Com.CommandText = "DROP TABLE " & TmpreportTable & ""
                    Com.ExecuteNonQuery()
                End If
                ' Each day whose number equals the group's weekday starts a week ending six days
                ' later. With weekdayno 2, each Monday runs to the next Sunday, and the last week
                ' may end in the following year.
                Com.CommandText = "select *,DATEADD('d',6,dt) as todate into " & TmpreportTable & " from  " & tmppayrollLogicTable & " where dayno=" & intWeekDayNo.ToString & ""
                Com.ExecuteNonQuery()

                Com.CommandText = "insert into ReportGroupEmpTra select " & intReportGroupID.ToString & " as report_groupid,b.emp_id as emp_id ,a.dt as fromdate,a.todate as todate,'weekly' as tag,0 as status  from " & TmpreportTable & " a," & TmpTable & " b ;"
                Com.ExecuteNonQuery()
                'end weekly
                'month

                TmpMonthTable = Create_RandomTableName()
                If TableExist(TmpMonthTable, Con) = True Then
                    Com.CommandText = "DROP TABLE " & TmpMonthTable & ""
                    Com.ExecuteNonQuery()
                End If

                ' Day 0 of the next month is the last day of the current one. Month 2 of a leap
                ' year ends on day 29, and month 12 plus 1 rolls into the next year, whose day 0
                ' is December 31. Distinct leaves one row per month.
                Com.CommandText = "select distinct DateSerial(Year(cal_date), Month(cal_date), 1) as fromdate,DateSerial(Year(cal_date), Month(cal_date) + 1, 0) as todate into " & TmpMonthTable & " from " & TmpCaltable & " where year(cal_date)>1900"
                Com.ExecuteNonQuery()
                Com.CommandText = "insert into ReportGroupEmpTra select " & intReportGroupID.ToString & " as report_groupid,b.emp_id as emp_id ,a.fromdate,a.todate,'monthly' as tag,0 as status  from " & TmpMonthTable & " a, " & TmpTable & " b "
                Com.ExecuteNonQuery()


                TmpYearTable = Create_RandomTableName()
                If TableExist(TmpYearTable, Con) = True Then
                    Com.CommandText = "DROP TABLE " & TmpYearTable & ""
                    Com.ExecuteNonQuery()
                End If

                ' The yearly period is the apply-from year, the one year of the calendar, and
                ' yields one row.
                Com.CommandText = "select distinct DateSerial(Year(cal_date), 01, 01) as fromdate,DateSerial(Year(cal_date), 12, 31) as todate  into " & TmpYearTable & " from " & TmpCaltable & " where year(cal_date)>1900"
                Com.ExecuteNonQuery()
                ' One yearly row per employee.
                Com.CommandText = "insert into ReportGroupEmpTra select " & intReportGroupID.ToString & " as report_groupid,b.emp_id as emp_id ,a.fromdate,a.todate,'yearly' as tag,0 as status  from " & TmpYearTable & " a," & TmpTable & " b "
                Com.ExecuteNonQuery()






                ' The scratch tables are dropped before the commit, so a successful run leaves
                ' only the new ReportGroupEmpTra rows.
                Com.CommandText = "drop table " & TmpTable & ""
                Com.ExecuteNonQuery()
                Com.CommandText = "drop table " & TmpCaltable & ""
                Com.ExecuteNonQuery()
                Com.CommandText = "drop table " & tmppayrollLogicTable & ""
                Com.ExecuteNonQuery()
                Com.CommandText = "drop table " & TmpreportTable & ""
                Com.ExecuteNonQuery()
                Com.CommandText = "drop table " & TmpMonthTable & ""
                Com.ExecuteNonQuery()
                Com.CommandText = "drop table " & TmpYearTable & ""
                Com.ExecuteNonQuery()

                ' The delete and all four period inserts become visible together here.
                Tran.Commit()
            Catch ex As Exception
                If Tran IsNot Nothing Then Tran.Rollback()
                ' The error is passed on to the caller, which shows it.
                Throw
            End Try
        End Using

    End Function



End Module
