' Checks workforce master tables for duplicate or dependent records, and checks proposed leave
' dates for clashes. Each check picks a SQL text from the shared strMasterTag, and for dates also
' from the database kind, then assigns the shared SQL, calls InitializeCommand and adds parameters
' in that order. GetMasterByName_Oracle only prepares that Oracle command and returns nothing.
' GetExistDt also runs FillDataSet and returns the DataSet. QuoteColumnName wraps a
' caller-supplied column name before GetExistDt joins it into its SQL.
Imports Oracle.DataAccess.Client
Imports System.Data.SqlClient
Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Master Common"

    ''' <summary>
    ''' Most tags build a "does another row already use this value" query: MasterName is matched
    ''' against a name, code or card column, and the row whose id equals Master_Id is excluded so a
    ''' record being edited does not clash with itself. Tags such as COMPMST_DEL, EMP_LEAVE,
    ''' ROSTER_EXIST and USERPERMISSION instead select rows that reference Master_Id, with no name
    ''' test. If strMasterTag matches no branch, SQL keeps whatever value it already held.
    ''' </summary>
    Private Sub GetMasterByName_Oracle(ByVal MasterName As String, ByVal Master_Id As Integer, Optional ByVal intParentId As Integer = 0, Optional ByVal strDbtype As String = "ORACLE", Optional ByVal Date_App As Date = Nothing)
        Try
            ' Tells the binding step whether to add :MasterName and :Date_App. Branches whose SQL
            ' has no :MasterName placeholder set it False so that no unmatched parameter is added.
            Dim booprefixcmpcode As Boolean = True
            ' Every test upper-cases strMasterTag, so tags match in any letter case; a Nothing tag
            ' throws here and is rethrown by the Catch below.
            If strMasterTag.ToUpper() = "EMPMST" Then
                SQL = "Select * from employees where employee_code =:MasterName and employee_id<>:Master_Id"
            ElseIf (strMasterTag.ToUpper() = "EMPMST_CARDNO") Then
                SQL = "Select * from employees where card_no =:MasterName and employee_id<>:Master_Id"
            ElseIf (strMasterTag.ToUpper() = "DEPARTMENT" Or strMasterTag.ToUpper() = "DESIGNATION" Or strMasterTag.ToUpper() = "GRADE" Or strMasterTag.ToUpper() = "QUALIFICATION" Or strMasterTag.ToUpper() = "BLOODGROUP" Or strMasterTag.ToUpper() = "RELIGION" Or strMasterTag.ToUpper() = "NATIONALITY" Or strMasterTag.ToUpper() = "SOCIALSTATUS" Or strMasterTag.ToUpper() = "SHIFTGROUP" Or strMasterTag.ToUpper() = "LEAVETYPE" Or strMasterTag.ToUpper() = "LEAVE_APPROVAL" Or strMasterTag.ToUpper() = "ROLE") Then
                ' intParentId doubles as a switch here: the value 1 with LEAVETYPE checks
                ' disp_name, and any other combination checks name.
                If intParentId = 1 And strMasterTag.ToUpper() = "LEAVETYPE" Then
                    ' tag_type gets strMasterTag in the caller's own casing, not upper-cased, and
                    ' Oracle string comparison is case-sensitive, so the stored tag_type must
                    ' match that casing.
                    SQL = "Select * from emp_common_master where disp_name =:MasterName and id<>:Master_Id and  tag_type='" & strMasterTag & "'"
                Else
                    SQL = "Select * from emp_common_master where name =:MasterName and id<>:Master_Id and  tag_type='" & strMasterTag & "'"
                End If

            ElseIf (strMasterTag.ToUpper() = "BRANCH") Then
                SQL = "Select * from branch_master where name =:MasterName and id<>:Master_Id"
            ElseIf (strMasterTag.ToUpper() = "CITY") Then
                ' Only CITY also binds :PARENT_ID from intParentId, so a city name clashes only
                ' with a city under the same parent, not with one of the same name elsewhere.
                SQL = "Select * from country_state_city where tag_type='CITY' AND name =:MasterName and id<>:Master_Id AND PARENT_ID=:PARENT_ID"
            ElseIf (strMasterTag.ToUpper() = "COUNTRY") Then
                SQL = "Select * from country_state_city where tag_type='COUNTRY' AND name =:MasterName and id<>:Master_Id"
            ElseIf (strMasterTag.ToUpper() = "STATE") Then
                SQL = "Select * from country_state_city where tag_type='STATE' AND name =:MasterName and id<>:Master_Id"
            ElseIf (strMasterTag.ToUpper() = "SHIFTMASTER") Then
                ' intParentId 0 checks name and 1 checks disp_name; any other value leaves SQL
                ' unchanged for SHIFTMASTER.
                If intParentId = 0 Then
                    SQL = "Select * from shift_master where name=:MasterName and id<>:Master_Id"
                ElseIf intParentId = 1 Then
                    SQL = "Select * from shift_master where disp_name=:MasterName and id<>:Master_Id"
                End If
            ElseIf (strMasterTag.ToUpper() = "ROSTERMASTER") Then
                SQL = "Select * from roster_master where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP" Then
                SQL = "Select * from leavegroup_master where group_name =:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "HOLIDAYMST" Then
                ' A holiday name clashes only on the same holiday_date, and :Date_App is bound for
                ' this tag alone.
                SQL = "Select * from holiday_master where name =:MasterName and holiday_date=:Date_App and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "HOLIDAYGROUP" Then
                SQL = "Select * from holidaygroup_master where group_name =:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "CATEGORY" Then
                SQL = "Select * from category_master_tra where name =:MasterName and id<>:Master_Id"
            ElseIf (strMasterTag.ToUpper() = "COMPMST") Then
                ' intParentId 1 checks the company code; every other value checks company_nm.
                If intParentId = 1 Then
                    SQL = "Select * from company_detail where code=:MasterName and id<>:Master_Id"
                Else
                    SQL = "Select * from company_detail where company_nm=:MasterName and id<>:Master_Id"
                End If
            ElseIf strMasterTag.ToUpper() = "COMPMST_DEL" Then
                ' From here, the tags that set booprefixcmpcode to False look up rows linked to
                ' Master_Id, such as employees under a company or roster rows using a shift.
                SQL = "Select * from employees where comp_id=:Master_Id"
                booprefixcmpcode = False
            ElseIf strMasterTag.ToUpper() = "EMP_LEAVE" Then
                SQL = "Select * from emp_leave_entry where employee_id=:Master_Id and leave_id<>1006"
                booprefixcmpcode = False
            ElseIf strMasterTag.ToUpper() = "ROSTER_EXIST" Then
                SQL = "Select * from roster_tra where shift_id=:Master_Id"
                booprefixcmpcode = False
            ElseIf strMasterTag.ToUpper() = "DEFAULT_SHIFT" Then
                SQL = "Select * from employees where shift_id=:Master_Id"
                booprefixcmpcode = False
            ElseIf strMasterTag.ToUpper() = "ROSTER_SCHEDULE_EXIST" Then
                SQL = "select * from emp_shift_schedule where roster_id=:Master_Id"
                booprefixcmpcode = False
            ElseIf strMasterTag.ToUpper() = "SHIFTGROUP_USED" Then
                SQL = "select * from employees where shift_groupid=:Master_Id"
                booprefixcmpcode = False
            ElseIf strMasterTag.ToUpper() = "USERPERMISSION" Then
                SQL = "select * from user_app_permission where userid=:Master_Id"
                booprefixcmpcode = False
            ElseIf strMasterTag.ToUpper() = "TEMPLATE_MST" Then
                SQL = "select * from template_master where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "FIELDTYPE" Then
                ' REAL_TIME returns a fixed list of field names and binds no parameters at all:
                ' booprefixcmpcode is False, and the Master_Id step below skips this exact case.
                If MasterName.ToUpper() = "REAL_TIME" Then
                    SQL = "select distinct fieldname as ""Field Name"" from tbl_TemplateField_Master where fieldname in ('Employee Name','Employee Code','Card No.','Branch','Department','Designation','Punch Time')"
                    booprefixcmpcode = False
                Else

                    ' Here Master_Id acts as a lower bound on sno rather than an exclusion, and
                    ' rows tagged 'ALL' are returned whatever MasterName is.
                    SQL = "select fieldname as ""Field Name"" from tbl_TemplateField_Master where (tagtype=:MasterName or tagtype='ALL') and sno>:Master_Id"
                End If
            ElseIf strMasterTag.ToUpper() = "TEMPLATE" Then
                Dim ProcessTag As String
                ' intParentId 0 selects SMS templates and any other value selects Email. The
                ' literal is joined into the SQL, so TEMPLATE and TEMPLATESNAME bind only
                ' :MasterName and :Master_Id.
                If intParentId = 0 Then
                    ProcessTag = "SMS"
                Else
                    ProcessTag = "Email"
                End If
                SQL = "select * from tbl_TemplateConfig where name=:MasterName and process_tag='" & ProcessTag & "' and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "TEMPLATESNAME" Then
                Dim ProcessTag As String
                If intParentId = 0 Then
                    ProcessTag = "SMS"
                Else
                    ProcessTag = "Email"
                End If
                SQL = "select * from tbl_TemplateConfig where short_name=:MasterName and process_tag='" & ProcessTag & "' and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "SMSAPI" Then
                SQL = "Select * from tbl_sms_api where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "SMSAPISHORT" Then
                SQL = "Select * from tbl_sms_api where short_name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "REPORT_TEMPLATE" Then
                ' Master_Id is a lower bound on template_id here, so the query lists the report
                ' templates of one type above that id rather than testing for a clash.
                SQL = "select template_id as id,name,nvl(Header,'') as Header,nvl(Subheader,'') as Subheader from tbl_ReportTemplate where Report_type=:MasterName and template_id>:Master_Id "
            ElseIf strMasterTag.ToUpper() = "REPORTTEMPLATESHORT" Then
                SQL = "Select * from tbl_ReportTemplate where SortName=:MasterName and template_id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "REPORTTEMPLATENAME" Then
                SQL = "Select * from tbl_ReportTemplate where Name=:MasterName and template_id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "REPORTCONFIGTRA" Then
                SQL = "select distinct name from Report_Group_Tra where name=:MasterName and report_groupid<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "REPORTGROUPEMP" Then
                SQL = "select distinct name from ReportGroupEmpRelation where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "REPORTGROUPMAIN" Then
                SQL = "select name from ReportGroupMain where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "SCHEDULER" Then
                ' Unlike the other name checks, SCHEDULER matches id equal to Master_Id and so
                ' returns the scheduler row itself for that type.
                SQL = "select * from scheduler_master where type=:MasterName and id=:Master_Id"
            ElseIf strMasterTag.ToUpper() = "SCHEDULERCHECKCODE" Then
                SQL = "select name from scheduler_master where short_name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "SCHEDULERCHECKNAME" Then
                SQL = "select name from scheduler_master where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper() = "BANKMST" Then
                SQL = "Select * from bank_master where bank_name =:MasterName and id<>:Master_Id"
            End If
            ' An omitted Date_App arrives as Nothing, which for Date equals Date.MinValue, so an
            ' explicit MinValue is replaced as well. The string "01/01/1900" converts to the same
            ' day whether the culture reads day or month first, since both parts are 01.
            If Date_App = Nothing Then
                Date_App = "01/01/1900"
            End If
            InitializeCommand(strDbtype)
            If booprefixcmpcode = True Then
                ' Parameter names keep the colon prefix used in the SQL text, and MasterName is
                ' sent as NVarchar2 with size 100.
                AddParameter(":MasterName", OracleDbType.NVarchar2, 100, MasterName, ParameterDirection.Input)
                If strMasterTag.ToUpper() = "HOLIDAYMST" Then
                    AddParameter(":Date_App", OracleDbType.Date, 16, Date_App, ParameterDirection.Input)
                End If
            End If
            ' :Master_Id is bound for every tag except FIELDTYPE with REAL_TIME. This includes the
            ' dependency checks and tags that matched no branch.
            If Not (strMasterTag.ToUpper() = "FIELDTYPE" AndAlso MasterName.ToUpper() = "REAL_TIME") Then
                AddParameter(":Master_Id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
            End If
            If strMasterTag.ToUpper() = "CITY" Then
                AddParameter(":PARENT_ID", OracleDbType.Int32, 32, intParentId, ParameterDirection.Input)
            End If


        Catch ex As Exception
            ' The rethrow keeps only the message and the caught exception's own inner exception.
            ' The caught exception, its type and its stack trace are not carried into the new
            ' Exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region



    ''' <summary>
    ''' Returns the rows that clash with the proposed leave; an empty table means no clash. id
    ''' excludes the entry being edited. VALIDATE_FROM and VALIDATE_TILL test whether dtFrom or dtTo
    ''' falls inside an existing leave. VALIDATE_WO_HO checks week-offs and holidays, and ATT_MONTH
    ''' checks monthly processed attendance. Any other ColumnNm is a column tested between the two
    ''' dates. Access handles LEAVE_ENTRY, IMPORT_EMP_LEAVE_ENTRY and LEAVE_ENCASHMENT, and Oracle
    ''' handles only LEAVE_ENTRY.
    ''' </summary>
    Public Function GetExistDt(ByVal id As Integer, ByVal Emp_id As Integer, ByVal ColumnNm As String, ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal strDbType As String = "SQL", Optional ByVal leave_id As Integer = 0) As DataSet

        Try
            Dim ds As New DataSet
            Dim strsql, strFrom, strTo, strFromAcc, strToAcc, strFromOra, strToOra As String
            ' strDbType is trimmed and upper-cased before comparison. Any value other than SQL or
            ' ACCESS, including an empty one, takes the Oracle branch.
            If strDbType.Trim.ToUpper = "SQL" Then
                ' The date is built without zero padding, so month 3 and day 5 end in "/3/5". The
                ' longest form, a four-digit year with two-digit month and day, is exactly 10
                ' characters, which matches the NVarChar size of 10 used below.
                strFrom = dtFrom.Year.ToString & "/" & dtFrom.Month.ToString & "/" & dtFrom.Day.ToString
                strTo = dtTo.Year.ToString & "/" & dtTo.Month.ToString & "/" & dtTo.Day.ToString
                ' For any other tag nothing in this branch runs, and control goes straight to the
                ' FillDataSet call at the end.
                If strMasterTag.ToUpper = "LEAVE_ENTRY" Or strMasterTag.ToUpper = "IMPORT_EMP_LEAVE_ENTRY" Or strMasterTag.ToUpper = "LEAVE_ENCASHMENT" Then
                    ' VALIDATE_FROM finds another leave of the same employee whose range contains
                    ' the new start date; VALIDATE_TILL does the same for the end date.
                    If ColumnNm.ToUpper = "VALIDATE_FROM" Then
                        SQL = "select employee_id from emp_leave_entry where id <> @id " & _
                              "and Employee_id=@Emp_id and (@strFrom>=leave_from and @strFrom<=leave_till) "
                    ElseIf ColumnNm.ToUpper = "VALIDATE_TILL" Then
                        SQL = "select employee_id from emp_leave_entry where id <> @id " & _
                              "and Employee_id=@Emp_id and (@strTo>=leave_from and @strTo<=leave_till) "
                    ElseIf ColumnNm.ToUpper = "VALIDATE_WO_HO" Then
                        ' Runs the stored procedure with positional arguments. Its text has no
                        ' @id, which is why @Id is not added for this case.
                        SQL = "exec sp_Get_WO_Holiday  @Emp_id,@strFrom,@strTo"
                    ElseIf ColumnNm.ToUpper = "ATT_MONTH" Then
                        ' This branch runs only when ColumnNm equals ATT_MONTH in any casing, so
                        ' the joined text is always that fixed column name.
                        SQL = "select Emp_id from FinalDay_Attendance where Emp_id=@Emp_id and calc_mode='M' and (" & ColumnNm & " between @strFrom and @strTo)"
                    ElseIf (ColumnNm.ToUpper = "VALIDATE_ENCASH") Then
                        ' VALIDATE_ENCASH treats strFrom as the month key and finds another
                        ' encashment of the same leave type by the same employee in that month.
                        SQL = "select Emp_id from leave_encash_entry where sno_id <> @id and Emp_id=@Emp_id and  att_month=@strFrom and leave_id=@leave_id"
                    Else
                        ' Any other ColumnNm names a date column chosen by the caller.
                        ' QuoteColumnName brackets it, and throws ArgumentException if it is empty
                        ' or contains a bracket or a double quote.
                        SQL = "select employee_id from emp_leave_entry where id <> @id " & _
                               "and Employee_id=@Emp_id and (" & QuoteColumnName(ColumnNm, strDbType) & " between @strFrom and @strTo)"
                    End If
                    'Setting command and parameters for SQL
                    InitializeCommand(strDbType)
                    If ColumnNm.ToUpper <> "VALIDATE_WO_HO" Then
                        AddParameter("@Id", SqlDbType.Int, 32, id)
                    End If
                    ' @Emp_id, @strFrom, @strTo and @leave_id are added in every case, whether or
                    ' not the chosen SQL text refers to them.
                    AddParameter("@Emp_id", SqlDbType.Int, 32, Emp_id)
                    AddParameter("@strFrom", SqlDbType.NVarChar, 10, strFrom)
                    AddParameter("@strTo", SqlDbType.NVarChar, 10, strTo)
                    AddParameter("@leave_id", SqlDbType.Int, 32, leave_id)
                End If
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                ' Access dates use dashes in year-month-day order, also without zero padding.
                strFromAcc = dtFrom.Year.ToString & "-" & dtFrom.Month.ToString & "-" & dtFrom.Day.ToString
                strToAcc = dtTo.Year.ToString & "-" & dtTo.Month.ToString & "-" & dtTo.Day.ToString
                If strMasterTag.ToUpper = "LEAVE_ENTRY" Or strMasterTag.ToUpper = "IMPORT_EMP_LEAVE_ENTRY" Or strMasterTag.ToUpper = "LEAVE_ENCASHMENT" Then
                    If ColumnNm.ToUpper = "VALIDATE_FROM" Then
                        SQL = "select employee_id from emp_leave_entry where id <> @id " & _
                              "and Employee_id=@Emp_id and (@strFrom>=leave_from and @strFrom<=leave_till)"
                    ElseIf ColumnNm.ToUpper = "VALIDATE_TILL" Then
                        SQL = "select employee_id from emp_leave_entry where id <> @id " & _
                              "and Employee_id=@Emp_id and (@strTo>=leave_from and @strTo<=leave_till)"
                    ElseIf ColumnNm.ToUpper = "VALIDATE_WO_HO" Then
                        ' Access has no stored procedure call, so the week-off and holiday check
                        ' goes to the sp_Get_WO_Holiday helper. Its DataSet is returned at once
                        ' and FillDataSet is skipped.
                        ds = sp_Get_WO_Holiday(strConstring, dtFrom, dtTo, Emp_id, strDbType)
                        Return ds
                    ElseIf ColumnNm.ToUpper = "ATT_MONTH" Then
                        SQL = "select Emp_id from FinalDay_Attendance where Emp_id=@Emp_id and calc_mode='M' and (" & ColumnNm & " between @strFrom and @strTo)"
                    ElseIf (ColumnNm.ToUpper = "VALIDATE_ENCASH") Then
                        SQL = "select Emp_id from leave_encash_entry where sno_id <> @id and Emp_id=@Emp_id and  att_month=@strFrom and leave_id=@leave_id"
                    Else
                        SQL = "select employee_id from emp_leave_entry where id <> @id " & _
                              "and Employee_id=@Emp_id and (" & QuoteColumnName(ColumnNm, strDbType) & " between @strFrom and @strTo)"
                    End If
                    'Setting command and parameters for SQL
                    InitializeCommand(strDbType)
                    ' OleDb binds parameters by position, not by name, so each case adds only the
                    ' parameters its text uses, in order. ATT_MONTH drops @id, VALIDATE_TILL drops
                    ' @strFrom, and VALIDATE_ENCASH adds @leave_id in place of @strTo.
                    If ColumnNm.ToUpper <> "ATT_MONTH" Then
                        AddParameter("@id", OleDb.OleDbType.Integer, 32, id)
                    End If
                    AddParameter("@Emp_id", OleDb.OleDbType.Integer, 32, Emp_id)
                    If ColumnNm.ToUpper <> "VALIDATE_TILL" Then
                        AddParameter("@strFrom", OleDb.OleDbType.Char, 10, strFromAcc)
                    End If
                    If ColumnNm.ToUpper = "VALIDATE_ENCASH" Then
                        AddParameter("@leave_id", OleDb.OleDbType.Integer, 32, leave_id)
                    Else
                        AddParameter("@strTo", OleDb.OleDbType.Char, 10, strToAcc)
                    End If
                End If
            Else
                ' The Oracle strings are built in day-month-year order and bound with
                ' OracleDbType.Date; for example, day 5 and month 3 give a string starting "5-3-".
                strFromOra = dtFrom.Day.ToString & "-" & dtFrom.Month.ToString & "-" & dtFrom.Year.ToString
                strToOra = dtTo.Day.ToString & "-" & dtTo.Month.ToString & "-" & dtTo.Year.ToString
                If strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    If ColumnNm.ToUpper = "VALIDATE_FROM" Then
                        SQL = "select employee_id from emp_leave_entry where id <> :id " & _
                              "and Employee_id=:Emp_id and (:strFrom between leave_from and leave_till)"
                    ElseIf ColumnNm.ToUpper = "VALIDATE_TILL" Then
                        SQL = "select employee_id from emp_leave_entry where id <> :id " & _
                              "and Employee_id=:Emp_id and (:strTo between leave_from and leave_till)"
                    ElseIf ColumnNm.ToUpper = "VALIDATE_WO_HO" Then
                        ' For VALIDATE_WO_HO the SQL is just the procedure name. The procedure
                        ' receives :Emp_id, :strFrom, :strTo and the strCur output cursor, added
                        ' in that order below.
                        SQL = "sp_Get_WO_Holiday"
                    Else
                        SQL = "select employee_id from emp_leave_entry where id <> :id " & _
                                  "and Employee_id=:Emp_id and (" & QuoteColumnName(ColumnNm, strDbType) & " between :strFrom and :strTo)"
                    End If
                    'Setting command and parameters for SQL
                    InitializeCommand(strDbType)
                    If ColumnNm.ToUpper <> "VALIDATE_WO_HO" Then
                        AddParameter(":Id", OracleDbType.Int32, 32, id, ParameterDirection.Input)
                    End If
                    AddParameter(":Emp_id", OracleDbType.Int32, 32, Emp_id, ParameterDirection.Input)
                    ' VALIDATE_TILL omits :strFrom and VALIDATE_FROM omits :strTo, so each case
                    ' binds only the dates its SQL uses.
                    If ColumnNm.ToUpper <> "VALIDATE_TILL" Then
                        AddParameter(":strFrom", OracleDbType.Date, 16, strFromOra, ParameterDirection.Input)
                    End If
                    If ColumnNm.ToUpper <> "VALIDATE_FROM" Then
                        AddParameter(":strTo", OracleDbType.Date, 16, strToOra, ParameterDirection.Input)
                    End If

                    If ColumnNm.ToUpper = "VALIDATE_WO_HO" Then
                        ' The ref cursor is an output parameter through which the procedure
                        ' returns its rows.
                        AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                    End If

                End If
            End If

            ' All non-returning paths end here and fill one table named "Master_info". An empty
            ' table means nothing matched.
            FillDataSet(ds, "Master_info", strDbType)

            Return ds
        Catch ex As Exception
            ' As in GetMasterByName_Oracle, only the message and the inner exception survive the
            ' rethrow.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Quotes a column name for the target database. SQL and ACCESS use brackets, and every other
    ''' type gets double quotes with the name upper-cased, so " leave_from " becomes [leave_from] or
    ''' "LEAVE_FROM".
    ''' </summary>
    Private Function QuoteColumnName(ByVal ColumnNm As String, ByVal strDbType As String) As String
        Dim strName As String = ColumnNm.Trim()
        ' Names that are empty after trimming are rejected, as are names containing [, ] or ",
        ' because these characters would end the quoting early.
        If strName.Length = 0 Or strName.IndexOfAny(New Char() {"["c, "]"c, """"c}) >= 0 Then
            Throw New ArgumentException("Invalid column name.", "ColumnNm")
        End If
        If strDbType.Trim.ToUpper = "SQL" Or strDbType.Trim.ToUpper = "ACCESS" Then
            Return "[" & strName & "]"
        End If
        ' Upper-casing matches Oracle's storage of unquoted identifiers, so a quoted lower-case
        ' name still finds the usual upper-case column.
        Return """" & strName.ToUpper() & """"
    End Function
End Class
