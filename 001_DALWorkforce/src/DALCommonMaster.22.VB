Option Explicit On
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "update date to employee"
    Public Function UpdateBulkEmployee(ByVal intEmpId As Integer, ByVal strColnNme As String, ByVal strFldName As Object, Optional ByVal strColLstName As String = "", Optional ByVal strLastNm As String = "", Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Dim strPrm As String = If(strDbType.ToUpper = "SQL" OrElse strDbType.ToUpper = "ACCESS", "@", ":")
            If strColLstName = "" Then
                If strColnNme = "birth_date" Or strColnNme = "join_date" Or strColnNme = "confirm_date" Or strColnNme = "resig_date" Or strColnNme = "left_date" Or strColnNme = "Marriage_Date" Or strColnNme = "retire_date" Then
                    If strDbType.ToUpper = "SQL" Then
                        SQL = "Update  employees Set " & strColnNme & " = '" & Convert.ToDateTime(strFldName).ToString("MM/dd/yyyy") & "' where employee_id =" & intEmpId
                        InitializeCommand(strDbType)
                    ElseIf strDbType.ToUpper = "ACCESS" Then
                        SQL = "Update  employees Set " & strColnNme & " =cdate(" & strPrm & "fldvalue) where employee_id =" & intEmpId
                        InitializeCommand(strDbType)
                        AddTextParameter(strPrm & "fldvalue", Convert.ToString(strFldName), strDbType)
                    Else
                        SQL = "Update  employees Set " & strColnNme & " = '" & Convert.ToDateTime(strFldName).ToString("dd/MM/yyyy") & "' where employee_id =" & intEmpId
                        InitializeCommand(strDbType)
                    End If
                Else
                    SQL = "Update  employees Set " & strColnNme & " = " & strPrm & "fldvalue where employee_id =" & intEmpId
                    InitializeCommand(strDbType)
                    AddTextParameter(strPrm & "fldvalue", Convert.ToString(strFldName), strDbType)
                End If
            ElseIf strColLstName <> String.Empty Then
                SQL = "Update  employees Set " & strColnNme & " = " & strPrm & "fldvalue , " & strColLstName & " = " & strPrm & "lastvalue where employee_id =" & intEmpId
                InitializeCommand(strDbType)
                AddTextParameter(strPrm & "fldvalue", Convert.ToString(strFldName), strDbType)
                AddTextParameter(strPrm & "lastvalue", Convert.ToString(strLastNm), strDbType)
            End If

            Return ExecuteStoredProcedure(strDbType) <> 0
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Private Sub AddTextParameter(ByVal strName As String, ByVal strValue As String, ByVal strDbType As String)
        Dim intSize As Integer = Math.Max(1, If(strValue Is Nothing, 0, strValue.Length))
        If strDbType.ToUpper = "SQL" Then
            AddParameter(strName, SqlDbType.VarChar, intSize, strValue)
        ElseIf strDbType.ToUpper = "ACCESS" Then
            AddParameter(strName, Data.OleDb.OleDbType.[Char], intSize, strValue)
        Else
            AddParameter(strName, OracleDbType.Varchar2, intSize, strValue, ParameterDirection.Input)
        End If
    End Sub

#End Region
#Region "Execute stored procedure report group tra"
    Public Function Execute_StoredProcedure(ByVal intReportID As Integer, ByVal dtApplyFrom As DateTime, ByVal strSaticTable As String, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            If strDbType.ToUpper = "SQL" Then
                If strMasterTag.ToUpper = "ARREAR_CALC" Then
                    SQL = "exec [sp_Arrear_Calc]  @xmlemp_id,@dt_start,@userID,@arrear_id"
                    InitializeCommand("SQL")
                    AddParameter("@xmlemp_id", SqlDbType.Xml, 0, strSaticTable.Split("~"c)(0))
                    AddParameter("@dt_start", SqlDbType.DateTime, 16, dtApplyFrom)
                    AddParameter("@userID", SqlDbType.Int, 32, Val(strSaticTable.Split("~"c)(1)))
                    AddParameter("@arrear_ID", SqlDbType.Int, 32, intReportID)
                ElseIf strMasterTag.ToUpper = "GRATUITY_CALC" Then
                    SQL = "exec [MySp_Gratuity_Calc]  @xmlemp_id,@userID,@gratuity_ID"
                    InitializeCommand("SQL")
                    AddParameter("@xmlemp_id", SqlDbType.Xml, 0, strSaticTable.Split("~"c)(1))
                    AddParameter("@userID", SqlDbType.Int, 32, strSaticTable.Split("~"c)(0))
                    AddParameter("@gratuity_ID", SqlDbType.Int, 32, intReportID)
                Else
                    SQL = "exec sp_ReportGroupEmpTra  @report_groupid,@withdate"
                    InitializeCommand("SQL")
                    AddParameter("@report_groupid", SqlDbType.Int, 32, intReportID)
                    AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                End If
            ElseIf strDbType.ToUpper = "ACCESS" Then
                Return sp_ReportGroupEmpTra(strConstring, intReportID, dtApplyFrom, strDbType)
            Else
                Dim strOraDt As String, intmonth As Integer, intYear As Integer
                intmonth = dtApplyFrom.Month
                intYear = dtApplyFrom.Year
                strOraDt = CStr(dtApplyFrom.Day) & "-" & intmonth.ToString & "-" & intYear.ToString
                SQL = "sp_ReportGroupEmpTra"
                InitializeCommand(strDbType)
                AddParameter("@report_groupid", OracleDbType.Int32, 32, intReportID, ParameterDirection.Input)
                AddParameter("@withdate", OracleDbType.Date, 16, strOraDt, ParameterDirection.Input)

            End If
            Return ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "execute stored procedure delete punches"
    Public Function Execute_StoredProcedure(ByVal dt_Start As DateTime, ByVal dt_End As DateTime, ByVal strEmpId As String, Optional ByVal strDbtype As String = "SQL") As Boolean
        Try
            If strDbtype.ToUpper = "SQL" Then
                If strMasterTag.ToUpper = "DELETE_PUNCH" Then
                    SQL = "exec sp_delete_punch @dt_Start,@dt_End, @strEmpId"
                    InitializeCommand(strDbtype)
                    AddParameter("@dt_Start", SqlDbType.[DateTime], 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.[DateTime], 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "SAL_INCR" Then
                    SQL = "exec sp_insert_increment @xmlemp_id,@xml_incr"
                    InitializeCommand(strDbtype)
                    Dim strid As String = strEmpId.Split(";"c)(0)
                    Dim strincre As String = strEmpId.Split(";"c)(1)
                    AddParameter("@xmlemp_id", SqlDbType.Xml, 0, strid)
                    AddParameter("@xml_incr", SqlDbType.Xml, 0, strincre)
                End If
            ElseIf strDbtype.ToUpper = "ACCESS" Then

                Dim stQry(1) As String
                stQry(0) = "delete    from Tran_DeviceAttRec   where emp_id in(select * from " & strEmpId & " ) and  cdate(format(Att_PunchRecDate,'yyyy/MM/dd'))  between cdate( format('" & dt_Start & "','yyyy/MM/dd'))  and cdate( format('" & dt_End & "','yyyy/MM/dd'))"
                stQry(1) = "drop table " & strEmpId & ""
                Return Insert_Multiple_Tran(strConstring, stQry, "ACCESS")
            Else
                Dim strDt_Start As String = String.Empty, strDt_End As String = String.Empty
                strDt_Start = dt_Start.Day.ToString & "-" & dt_Start.Month.ToString & "-" & dt_Start.Year.ToString
                strDt_End = dt_End.Day.ToString & "-" & dt_End.Month.ToString & "-" & dt_End.Year.ToString
                If strMasterTag.ToUpper = "DELETE_PUNCH" Then
                    SQL = "sp_delete_punch"
                    InitializeCommand(strDbtype)
                    AddParameter(":strdtStart", OracleDbType.Date, 32, strDt_Start, ParameterDirection.Input)
                    AddParameter(":strdtEnd", OracleDbType.Date, 32, strDt_End, ParameterDirection.Input)
                    AddParameter(":strEmpId", OracleDbType.Varchar2, 100, strEmpId, ParameterDirection.Input)
                End If

            End If
            Return ExecuteStoredProcedure(strDbtype) <> 0
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
#End Region
#Region "Execute Auto Report Caller"
    Public Function Execute_AutoReportCaller(ByVal intReportGroupID As Integer, ByVal dtApplyFrom As DateTime, ByVal strCaller As String, ByVal strTag As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim dsReportGGroup As New DataSet
            If strDbType.ToUpper = "SQL" Then
                Select Case strCaller.ToLower.Trim
                    Case "reportgrouptra"
                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)
                    Case "getemp"
                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)
                    Case "reportgroup"
                        SQL = "exec sp_getReportGroup @reportgroupid"
                        InitializeCommand("SQL")
                        AddParameter("@reportgroupid", SqlDbType.Int, 32, intReportGroupID)
                    Case "reportmaster"
                        SQL = "exec sp_getReportMaster"
                End Select
            ElseIf strDbType.ToUpper = "ACCESS" Then
                Select Case strCaller.ToLower.Trim
                    Case "reportgrouptra"
                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)
                    Case "getemp"
                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)
                    Case "reportgroup"
                        Return sp_getReportGroup(strConstring, intReportGroupID, dtApplyFrom, strCaller, strTag, strDbType)
                    Case "reportmaster"
                        SQL = "select distinct a.sno,a.id as report_id,a.header_id ,trim(a.report_name) as report_name ,trim(a.header) as header ,a.caller_id, a.daily as daily,  a.weekly as weekly, a.monthly   as monthly,  a.yearly  as yearly  from Report_Master a  order by a.id"
                        InitializeCommand("ACCESS")
                End Select
            Else
                Select Case strCaller.ToLower.Trim
                    Case "reportgrouptra"
                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)
                    Case "getemp"
                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)
                    Case "reportgroup"
                        SQL = "sp_getReportGroup"
                        InitializeCommand("ORACLE")
                        AddParameter("intReportGroupID", OracleDbType.Int32, 32, intReportGroupID, ParameterDirection.Input)
                        AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                    Case "reportmaster"
                        SQL = "select distinct a.sno,a.id as report_id,a.header_id ,trim(a.report_name) as report_name ,trim(a.header) as header ,a.caller_id, a.daily as daily,  a.weekly as weekly, a.monthly   as monthly,  a.yearly  as yearly  from Report_Master a  order by a.id"
                End Select
            End If
            FillDataSet(dsReportGGroup, "ReportGroupTra" & intReportGroupID.ToString, strDbType)
            Return dsReportGGroup
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "Execute stored procedure report group tra set status"
    Public Function Execute_SetStatus(ByVal intReportGroupID As Integer, ByVal withdate As DateTime, Optional ByVal strDbType As String = "SQL") As Integer
        Try

            SQL = "exec sp_setstatus @report_groupid,@withdate"
            InitializeCommand(strDbType)
            AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
            AddParameter("@withdate", SqlDbType.DateTime, 16, withdate)
            Return ExecuteStoredProcedure("SQL")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "insert with identity on"
    Public Function BulkInsert_tran_Without_KeepIdentity(ByRef oDataTable As DataTable, ByVal TableName As String, ByVal strQry As String) As Boolean

        Using con As New Data.SqlClient.SqlConnection(Connection.ConnectionString)
            con.Open()
            Using trans As SqlTransaction = con.BeginTransaction
                trans.Save("PositionBeforeDeletingData")

                Dim cmd As New Data.SqlClient.SqlCommand("SELECT COUNT(*) FROM " & TableName & ";", con)
                cmd.Transaction = trans

                Dim totalBeforeDel As Long = Convert.ToInt32(cmd.ExecuteScalar())

                Dim com As New Data.SqlClient.SqlCommand(strQry, con)
                com.Transaction = trans
                com.ExecuteNonQuery()


                Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(con, SqlBulkCopyOptions.Default, trans)

                    'Set the "Destination table" (not variable)
                    bulkCopy.DestinationTableName = TableName

                    Try
                        bulkCopy.WriteToServer(oDataTable)
                        bulkCopy.Close()
                        trans.Commit()

                        'Check the records in destination table
                        Dim totalAfterDel As Long = Convert.ToInt32(cmd.ExecuteScalar())
                        Return True
                    Catch ex As Exception
                        trans.Rollback("PositionBeforeDeletingData")
                        Return False
                    Finally
                        trans.Dispose()
                    End Try
                End Using

            End Using
        End Using
    End Function
#End Region
#Region "for excecute query"
    Public Sub ExecuteQuery(ByVal strQuery As String, Optional ByVal strDbtype As String = "SQL")
        Try
            SQL = strQuery
            InitializeCommand(strDbtype)
            ExecuteStoredProcedure(strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region
#Region "For is exists in scheduler"
    Public Function IsExistsScheduler(ByVal type As String, Optional ByVal strDbtype As String = "SQL") As Boolean
        Try
            Dim dt As New DataTable
            If strDbtype.ToUpper = "SQL" Then
                SQL = "select * from scheduler_master where type =@type"
                InitializeCommand(strDbtype)
                AddParameter("@type", SqlDbType.VarChar, 50, type)
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                SQL = "select * from scheduler_master where type =@type"
                InitializeCommand(strDbtype)
                AddParameter("@type", Data.OleDb.OleDbType.[Char], 50, type)
            Else
                SQL = "select * from scheduler_master where type =:type"
                InitializeCommand(strDbtype)
                AddParameter(":type", OracleDbType.Varchar2, 50, type, ParameterDirection.Input)
            End If

            FillDataTable(dt, strDbtype)
            If dt.Rows.Count = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
    Public Function Execute_Multiple_Tran(ByVal stQuery() As String, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Try
            Return Insert_Multiple_Tran(strConstring, stQuery, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#Region "execute DML_QRY"
    Public Function Execute_DML_Qry(ByVal strSql As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Dim bln As Boolean = False
        Try
            SQL = strSql
            InitializeCommand(strDbType)
            bln = Convert.ToBoolean(ExecuteStoredProcedure(strDbType))
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return bln

    End Function
#End Region

End Class
