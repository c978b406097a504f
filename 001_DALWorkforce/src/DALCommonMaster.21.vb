Imports Oracle.DataAccess.Client
Imports System.Data.OleDb
Imports DALWorkforce.DALBase

Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "----------------- Allowance ---------------"


    ''' <summary>
    ''' Data-access routines for allowances, images, roster assignment, year bounds, ad-hoc queries
    ''' and deletion checks, each choosing its path from a database-type string. For "SQL" they set
    ''' Me.SQL to an exec statement with @-named parameters. For "ACCESS" they either build OleDb
    ''' text or hand the work to DalModuleFunction. Any other value takes the Oracle path, which
    ''' names the stored procedure alone with Oracle-typed parameters and, for reads, a RefCursor
    ''' output. Every command uses the same order on shared state: assign Me.SQL, call
    ''' InitializeCommand, add parameters in sequence, then execute or fill.
    ''' </summary>
    Public Function Delete_Allowance(ByVal intEmp_Id As Integer, ByVal strTag As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            If strDbType.Trim.ToUpper.Equals("SQL") Then
            Else 'strDbType.Equals("ORACLE") <ORACLE Cose>
                Me.SQL = "sp_Delete_Allowance"
                Me.InitializeCommand(strDbType)
                Me.AddParameter(":intEmp_Id", OracleDbType.Int32, 32, intEmp_Id, ParameterDirection.Input)
                Me.AddParameter(":strTag", OracleDbType.Char, 1, strTag, ParameterDirection.Input)
            End If
            Return ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            ' The caller gets a new Exception built from the caught message and the caught
            ' exception's inner exception, not the caught exception itself; the same pattern is
            ' used by every method here.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region " Image "

    ''' <summary>
    ''' Stores image bytes for an id with a type and optional remarks, returning the Boolean from
    ''' the procedure call or from the Access helper.
    ''' </summary>
    Public Function AddImage(ByVal intId As Integer, ByVal imageData() As Byte, ByVal strType As String, Optional ByVal strRemarks As String = "", Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            If strDbType.Trim().ToUpper().Equals("SQL") Then
                Me.SQL = "exec sp_addimage @intId,@imageData,@strType,@strRemarks"
                Me.InitializeCommand(strDbType)
                Me.AddParameter("@intId", SqlDbType.Int, 32, intId)
                ' The binary parameter is declared with size 8060 on both the SQL Server and
                ' Oracle paths.
                Me.AddParameter("@ImageData", SqlDbType.VarBinary, 8060, imageData)
                Me.AddParameter("@strType", SqlDbType.VarChar, 20, strType)
                Me.AddParameter("@strRemarks", SqlDbType.VarChar, 100, strRemarks)
            ElseIf strDbType.Trim().ToUpper().Equals("ACCESS") Then
                ' The Access path returns here, so this object's command and
                ' ExecuteStoredProcedure are never used for Access inserts.
                Return DalModuleFunction.InsertImage(DalModuleFunction.strConstring, intId, imageData, strType, strRemarks, strDbType)
            Else
                Me.SQL = "sp_addimage"
                Me.InitializeCommand(strDbType)
                Me.AddParameter(":intId", OracleDbType.Int32, 32, intId, ParameterDirection.Input)
                Me.AddParameter(":ImageData", OracleDbType.Blob, 8060, imageData, ParameterDirection.Input)
                Me.AddParameter(":strType", OracleDbType.Varchar2, 20, strType, ParameterDirection.Input)
                Me.AddParameter(":strRemarks", OracleDbType.Varchar2, 100, strRemarks, ParameterDirection.Input)
            End If
            Return ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns a DataSet whose table "Image" holds the rows for one master id and tag type, filled
    ''' by whichever provider the type string selects.
    ''' </summary>
    Public Function GetImage(ByVal intMasterId As Integer, ByVal strTag_Type As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim _ds As New DataSet
            If strDbType.Trim().ToUpper().Equals("SQL") Then
                Me.SQL = "exec [sp_GetImageByID] @intMasterId,@strTag_Type"
                Me.InitializeCommand(strDbType)
                Me.AddParameter("@intMasterId", SqlDbType.Int, 32, intMasterId)
                Me.AddParameter("@strTag_Type", SqlDbType.VarChar, 20, strTag_Type)
            ElseIf strDbType.Trim().ToUpper().Equals("ACCESS") Then
                ' OleDb binds "?" markers by position, not by name, so the two AddParameter calls
                ' below must stay in the same order as emp_id then img_tag.
                Me.SQL = "SELECT img_data FROM tbl_Image WHERE emp_id=? and img_tag=?"
                Me.InitializeCommand(strDbType)
                Me.AddParameter("@intMasterId", OleDb.OleDbType.Integer, 32, intMasterId)
                Me.AddParameter("@strTag_Type", OleDb.OleDbType.VarChar, 20, strTag_Type)
            Else
                Me.SQL = "sp_GetImageByID"
                Me.InitializeCommand(strDbType)
                Me.AddParameter("intMasterId", OracleDbType.Int32, 32, intMasterId, ParameterDirection.Input)
                Me.AddParameter("strTag_Type", OracleDbType.Varchar2, 20, strTag_Type, ParameterDirection.Input)
                ' Oracle procedures return rows through this output cursor; FillDataSet reads it
                ' to populate the "Image" table, so reads on this path need it.
                Me.AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
            End If
            Me.FillDataSet(_ds, "Image", strDbType)
            Return _ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Lists images for one tag type. Only "SQL" is tested, so every other type string, Access
    ''' included, takes the branch with Oracle parameter types.
    ''' </summary>
    Public Function GetImage_All(ByVal strTag_Type As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim _ds As New DataSet
            If strDbType.Trim().ToUpper().Equals("SQL") Then
                Me.SQL = "exec [sp_GetImageAll] @strTag_Type"
                Me.InitializeCommand(strDbType)
                Me.AddParameter("@strTag_Type", SqlDbType.VarChar, 20, strTag_Type)
            Else
                Me.SQL = "sp_GetImageAll"
                Me.InitializeCommand(strDbType)
                Me.AddParameter(":strTag_Type", OracleDbType.Varchar2, 20, strTag_Type, ParameterDirection.Input)
                Me.AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
            End If
            Me.FillDataSet(_ds, "Image", strDbType)
            Return _ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Computes text forms of a year's first and last day, returned through the ByRef strings. The
    ''' SQL Server form is year-month-day and every other type gets day-month-year. Parts are not
    ''' zero-padded, so the first day ends in "-1-1" for SQL and begins with "1-1-" otherwise, while
    ''' the last day gives "12-31" or "31-12".
    ''' </summary>
    Public Sub GetFirstandLastDateofYear(ByVal iyear As Integer, ByRef strdtStart As String, ByRef strdtEnd As String, Optional ByVal strDbtype As String = "SQL")
        Dim dtStart As New Date(iyear, 1, 1)
        Dim dtEnd As New Date(iyear, 12, 31)
        ' Unlike the other methods, the type string is not trimmed before comparing here, so
        ' surrounding spaces send it to the day-first branch.
        If strDbtype.ToUpper = "SQL" Then
            strdtStart = dtStart.Year.ToString + "-" + dtStart.Month.ToString + "-" + dtStart.Day.ToString
            strdtEnd = dtEnd.Year.ToString + "-" + dtEnd.Month.ToString + "-" + dtEnd.Day.ToString
        Else
            strdtStart = dtStart.Day.ToString + "-" + dtStart.Month.ToString + "-" + dtStart.Year.ToString
            strdtEnd = dtEnd.Day.ToString + "-" + dtEnd.Month.ToString + "-" + dtEnd.Year.ToString
        End If
    End Sub

#Region "Roster Assignment to Employees"

    ''' <summary>
    ''' Assigns a roster to the employees given in strEmpID. On the SQL and Oracle paths the
    ''' procedure's result is discarded and an empty DataSet is returned; only the Access path
    ''' returns data from the helper.
    ''' </summary>
    Public Function RosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim _ds As New DataSet
            If strDbType.Trim.ToUpper.Equals("SQL") Then
                Me.SQL = "exec sp_Insert_Roster_Assign @RosterID,@Emp_ID"
                Me.InitializeCommand(strDbType)
                Me.AddParameter("@RosterID", SqlDbType.Int, 32, iRosterID)
                ' strEmpID is declared at up to 8000 characters, on this path and on the Oracle
                ' path below.
                Me.AddParameter("@Emp_ID", SqlDbType.VarChar, 8000, strEmpID)
            ElseIf strDbType.Trim.ToUpper.Equals("ACCESS") Then
                _ds = DalModuleFunction.RosterAssignment_Data(DalModuleFunction.strConstring, iRosterID, strEmpID, strDbType)
                Return _ds
            Else
                Me.SQL = "sp_Insert_Roster_Assign"
                Me.InitializeCommand(strDbType)
                Me.AddParameter(":RosterID", OracleDbType.Int32, 32, iRosterID, ParameterDirection.Input)
                Me.AddParameter(":Emp_ID", OracleDbType.Varchar2, 8000, strEmpID, ParameterDirection.Input)
            End If
            Me.ExecuteStoredProcedure(strDbType)
            Return _ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns a DataTable from the roster-assignment check procedure, or the Access helper's table
    ''' directly, for the given roster and employee string.
    ''' </summary>
    Public Function CheckRosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataTable
        Try
            Dim _ds As New DataTable
            If strDbType.Trim.ToUpper.Equals("SQL") Then
                _ds = New DataTable
                Me.SQL = "exec sp_CheckRosterAssignment @RosterID,@Emp_ID"
                Me.InitializeCommand(strDbType)
                Me.AddParameter("@RosterID", SqlDbType.Int, 32, iRosterID)
                Me.AddParameter("@Emp_ID", SqlDbType.VarChar, 8000, strEmpID)
            ElseIf strDbType.Trim.ToUpper.Equals("ACCESS") Then
                _ds = DalModuleFunction.CheckRosterAssignment_Data(DalModuleFunction.strConstring, iRosterID, strEmpID, strDbType)
                Return _ds
            Else
                _ds = New DataTable
                Me.SQL = "sp_CheckRosterAssignment"
                Me.InitializeCommand(strDbType)
                Me.AddParameter("iRosterID", OracleDbType.Int32, 32, iRosterID, ParameterDirection.Input)
                ' On this path the employee string parameter is declared with size 100, while the
                ' SQL Server path uses 8000.
                Me.AddParameter("strEmpID", OracleDbType.Varchar2, 100, strEmpID, ParameterDirection.Input)
                Me.AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
            End If
            Me.FillDataTable(_ds, strDbType)
            Return _ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Removes a roster assignment and returns an empty DataSet on every path; the work happens
    ''' through the procedure or the Access statements.
    ''' </summary>
    Public Function DeleteRosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim _ds As New DataSet
            If strDbType.Trim.ToUpper.Equals("SQL") Then
                Me.SQL = "exec sp_DeleteRoster @RosterID,@Emp_ID"
                Me.InitializeCommand(strDbType)
                Me.AddParameter("@RosterID", SqlDbType.Int, 32, iRosterID)
                Me.AddParameter("@Emp_ID", SqlDbType.VarChar, 8000, strEmpID)

            ElseIf strDbType.Trim.ToUpper.Equals("ACCESS") Then
                Dim arrStr(1) As String
                ' On Access, strEmpID is used as the name of a table with an emp_id column. The
                ' schedule rows for this roster whose employee_id appears in that table are
                ' deleted, and then the table itself is dropped.
                arrStr(0) = "delete  from emp_shift_schedule  where  roster_id=" & iRosterID.ToString & " and employee_id in (select emp_id from " & strEmpID & ") "
                arrStr(1) = "drop table " & strEmpID & ""
                ' Both statements go to Execute_Multiple_Tran in array order. The delete must come
                ' first because it reads from the table the second statement drops.
                Me.Execute_Multiple_Tran(arrStr, strDbType)
                Return _ds
            Else
                Me.SQL = "sp_DeleteRoster"
                Me.InitializeCommand(strDbType)
                Me.AddParameter(":RosterID", OracleDbType.Int32, 32, iRosterID, ParameterDirection.Input)
                Me.AddParameter(":Emp_ID", OracleDbType.Varchar2, 8000, strEmpID, ParameterDirection.Input)
            End If
            Me.ExecuteStoredProcedure(strDbType)
            Return _ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Runs arbitrary query text into the caller's DataSet under the table name "GET". The DataSet
    ''' is cleared first so rows from an earlier call do not remain.
    ''' </summary>
    Public Sub ExecuteQuery(ByRef strQuery As String, ByRef strError As String, ByRef dS As DataSet, Optional ByVal strDbType As String = "SQL")
        Try
            dS.Clear()
            ' strError is reset to empty on entry. On failure it receives the message before the
            ' exception is rethrown, so a caller can read it after catching.
            strError = ""
            Me.SQL = strQuery
            Me.InitializeCommand(strDbType)
            Me.FillDataSet(dS, "GET", strDbType)
        Catch ex As Exception
            strError = ex.Message
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the database whether a master record can be deleted and returns the "Caption" column of
    ''' the first result row as text. The tag list below and strMasterTag, which is not a parameter,
    ''' decide which procedure runs. If the result has no rows, the row lookup fails and the failure
    ''' is rethrown.
    ''' </summary>
    Public Function Validate_Deletion(ByVal Master_Id As Integer, Optional ByVal strDbType As String = "SQL", Optional ByVal strTag As String = "", Optional ByVal dateApp As Date = Nothing) As String
        Try
            Dim m_ds As New DataSet
            ' The tags that SP_Validate_AllMaster checks, on SQL Server and on Oracle alike.
            Dim blnAllMaster As Boolean = strMasterTag.ToUpper = "CATEGORY" Or _
                    strMasterTag.ToUpper = "SHIFTMASTER" Or _
                    strMasterTag.ToUpper = "SHIFTGROUP" Or _
                    strMasterTag.ToUpper = "ROSTERMASTER" Or _
                    strMasterTag.ToUpper = "LEAVEGROUP" Or _
                    strMasterTag.ToUpper = "HOLIDAYGROUP" Or _
                    strMasterTag.ToUpper = "BRANCH" Or _
                    strMasterTag.ToUpper = "COMPMST" Or _
                    strMasterTag.ToUpper = "DEPARTMENT" Or _
                    strMasterTag.ToUpper = "DESIGNATION" Or _
                    strMasterTag.ToUpper = "GRADE" Or _
                    strMasterTag.ToUpper = "QUALIFICATION" Or _
                    strMasterTag.ToUpper = "LEAVETYPE" Or _
                    strMasterTag.ToUpper = "LEAVE_APPROVAL" Or _
                    strMasterTag.ToUpper = "HOLIDAYMST" Or _
                    strMasterTag.ToUpper = "BLOODGROUP" Or _
                    strMasterTag.ToUpper = "RELIGION" Or _
                    strMasterTag.ToUpper = "NATIONALITY" Or _
                    strMasterTag.ToUpper = "SOCIALSTATUS" Or _
                    strMasterTag.ToUpper = "COUNTRY" Or _
                    strMasterTag.ToUpper = "STATE" Or _
                    strMasterTag.ToUpper = "CITY" Or _
                    strMasterTag.ToUpper = "ROLE" Or _
                    strMasterTag.ToUpper = "USER" Or _
                    strMasterTag.ToUpper = "SHIFT_REMOVE_FROMGROUP" Or _
                    strMasterTag.ToUpper = "DEVICE" Or _
                    strMasterTag.ToUpper = "REPORTGROUPMASTER" Or _
                    strMasterTag.ToUpper = "REPORTCONFIGTRA" Or _
                    strMasterTag.ToUpper = "REPORTGROUPEMP" Or _
                    strMasterTag.ToUpper = "EMPMST" Or _
                    strMasterTag.ToUpper = "APPROVER" Or _
                    strMasterTag.ToUpper = "BANKMST" Or _
                    strMasterTag.ToUpper = "RELATIONSHIP" Or _
                    strMasterTag.ToUpper = "LOANTYPE" Or _
                    strMasterTag.ToUpper = "OTMST" Or _
                    strMasterTag.ToUpper = "BONUS" Or _
                    strMasterTag.ToUpper = "PAYGRPMST" Or _
                    strMasterTag.ToUpper = "REIMBURSE" Or _
                    strMasterTag.ToUpper = "SLABMST" Or _
                    strMasterTag.ToUpper = "D" Or _
                    strMasterTag.ToUpper = "E" Or _
                    strMasterTag.ToUpper = "CALC_MONTH"
            ' This comparison and the tag checks are case-insensitive, but the type string is not
            ' trimmed here.
            If strDbType.ToUpper = "SQL" Then
                If blnAllMaster Then
                    Me.SQL = "exec SP_Validate_AllMaster @strMasterTag,@Master_Id,@strTag"
                    Me.InitializeCommand(strDbType)
                    ' The SQL Server path passes the tag upper-cased, while the Oracle path below
                    ' passes strMasterTag as it stands.
                    Me.AddParameter("@strMasterTag", SqlDbType.VarChar, 8000, strMasterTag.ToUpper)
                    Me.AddParameter("@Master_Id", SqlDbType.Int, 32, Master_Id)
                    Me.AddParameter("@strTag", SqlDbType.VarChar, 8000, strTag)
                ElseIf strMasterTag.ToUpper = "SET_DATEFORMAT" Then
                    ' The SET_DATEFORMAT tag sends only strTag to the import procedure and ignores
                    ' Master_Id.
                    Me.SQL = "exec SP_TmpTxtImport @strTag"
                    Me.InitializeCommand(strDbType)
                    Me.AddParameter("@strTag", SqlDbType.VarChar, 8000, strTag)
                End If
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' Only the Access path passes dateApp. It reads table "Master_info" instead of
                ' "show_message" and does not trim the caption.
                Return DalModuleFunction.SP_Validate_AllMaster(DalModuleFunction.strConstring, strMasterTag, Master_Id, strTag, strDbType, dateApp).Tables("Master_info").Rows(0)("Caption").ToString()
            Else
                If blnAllMaster Then
                    Me.SQL = "SP_Validate_AllMaster"
                    Me.InitializeCommand(strDbType)
                    Me.AddParameter(":strMasterTag", OracleDbType.Varchar2, 8000, strMasterTag, ParameterDirection.Input)
                    Me.AddParameter(":Master_Id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                    Me.AddParameter(":strTag", OracleDbType.Varchar2, 8000, strTag, ParameterDirection.Input)
                    ' The cursor output supplies the rows that become the "show_message" table
                    ' read below.
                    Me.AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)

                ElseIf strMasterTag.ToUpper = "SET_DATEFORMAT" Then
                    Me.SQL = "SP_TmpTxtImport"
                    Me.InitializeCommand(strDbType)
                    Me.AddParameter(":strTag", OracleDbType.Varchar2, 8000, strTag, ParameterDirection.Input)
                    Me.AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                End If
            End If
            Me.FillDataSet(m_ds, "show_message", strDbType)
            ' The caption is trimmed before it is returned, so trailing padding from the procedure
            ' does not reach the caller.
            Return m_ds.Tables("show_message").Rows(0)("Caption").ToString.Trim
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


End Class
