' Imports rows from the first table of a DataSet into the leave entry table and checks single
' leave entries against overlap and balance rules. It also copies a table between two SQL Server
' databases, lists user tables, reads a table's column names and sorts a DataTable in place. The
' import opens one connection chosen by the database type string and reads the highest existing
' entry ID once. For each row it parses the cells, looks up the employee, leave and approval IDs,
' inserts the entry and lowers the matching balance, and it closes the connection in a Finally
' block. The validation method stands apart from the import and reports failures through ByRef
' message and column strings.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Text
Partial Public Class DalCommonMaster : Inherits DALBase


    ''' <summary>
    ''' Returns True only when every row was inserted and its balance updated. A row that fails
    ''' lookup or insert is skipped and the loop goes on, so a partial import can happen.
    ''' pstrDatabaseType is compared after Trim and ToUpper: "SQL" and "ACCESS" pick those
    ''' providers, and any other text goes to the Oracle branch. The chosen base-class connection
    ''' must be closed on entry, because Open is called on it.
    ''' </summary>
    Public Function func_SaveExlDataInDB(ByVal ds_ExlData As DataSet, ByVal pstrDatabaseType As String, ByRef pErrorMessage As String, ByRef dt_IncorrectRecords As DataTable) As Boolean
        Dim Blnstatus As Boolean = True
        Dim sqlCmd As SqlCommand
        Dim AccessCmd As OleDbCommand
        Dim OraCmd As OracleCommand
        Dim strSql As String
        Dim myadapter As OleDbDataAdapter
        Dim sqlAdapter As SqlDataAdapter
        Dim dec_Temp As Decimal
        Dim dec_Taken As Decimal
        Dim leaveFrom As DateTime
        Dim leave_Till As DateTime

        Dim Dt_Emp_Id_Group_Id As New DataTable
        Dim intEmp_Id As Integer
        Dim intGroup_Id As Integer
        Dim int_Leave_type As Integer
        Dim intEmp_Leave_Entry As Integer
        Dim intLastId As Integer
        Dim int_Approval_id As Integer

        Dim str_emp_code As String
        Dim str_status As String
        Dim str_leave_date_from As String
        Dim str_leave_date_till As String
        Dim str_leaves_type As String
        Dim str_approval As String
        Dim str_is_approved As String
        Dim str_reason As String
        Dim str_remarks As String
        Dim objDbRow As DataRow
        Dim str_Taken As String
        Dim arrDateFormatsFrom() As String = {"dd/MM/yyyy", "d/M/yyyy", "dd-MM-yyyy"}

        Dim CheckDBType As String
        ' Set to False by any failed row and never set back, so it reports the whole run, while
        ' Blnstatus is reset for each row.
        Dim blnAllSaved As Boolean = True
        Try
        If pstrDatabaseType.Trim.ToUpper = "SQL" Then
            sqlCmd = New SqlCommand
            Connection.Open()
            sqlCmd.Connection = Connection
            sqlCmd.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "
            ' MAX over an empty table gives DBNull, so numbering starts from 0 and the first new
            ' ID is 1. When a value exists, the scalar query runs a second time to read it.
            If sqlCmd.ExecuteScalar Is DBNull.Value Then
                intLastId = 0
            Else
                intLastId = sqlCmd.ExecuteScalar
            End If
        ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then
            AccessCmd = New OleDbCommand
            AccessConnection.Open()
            AccessCmd.Connection = AccessConnection
            AccessCmd.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "
            If AccessCmd.ExecuteScalar Is DBNull.Value Then
                intLastId = 0
            Else
                intLastId = AccessCmd.ExecuteScalar
            End If
        Else
            OraCmd = New OracleCommand
            OraConnection.Open()
            OraCmd.Connection = OraConnection
            OraCmd.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "
            If OraCmd.ExecuteScalar Is DBNull.Value Then
                intLastId = 0
            Else
                intLastId = OraCmd.ExecuteScalar
            End If

        End If

        ' IDs for new rows are assigned here rather than by the database: with MAX(ID) = 57 the
        ' first imported row gets 58, the next successful one 59, and so on.
        intEmp_Leave_Entry = intLastId + 1

        For Each objDbRow In ds_ExlData.Tables(0).Rows

            ' Each row starts as valid; only a failure in the lookup block below turns this off
            ' and so blocks the insert.
            Blnstatus = True
            CheckDBType = ""
            ' Emptied for each row because Fill appends to an existing table; without this,
            ' Rows(0) would still hold the first employee read.
            Dt_Emp_Id_Group_Id.Clear()
            intEmp_Id = 0
            intGroup_Id = 0
            int_Leave_type = 0

            leaveFrom = Nothing
            leave_Till = Nothing
            str_Taken = Nothing
            dec_Taken = 0
            str_is_approved = Nothing
            int_Approval_id = -1
            str_reason = Nothing
            str_remarks = Nothing
            str_emp_code = Nothing
            str_leaves_type = Nothing
            str_status = Nothing
            str_leave_date_from = Nothing
            str_leave_date_till = Nothing
            str_approval = Nothing
            ' Cells are read by position: 1 employee code, 2 leave type, 3 and 4 from and till
            ' dates, 5 duration status, 6 approval name, 7 reason, 8 remarks. Column 0 is not
            ' read.
            str_emp_code = objDbRow(1).ToString
            str_leaves_type = objDbRow(2).ToString
            ' Keeps only the first ten characters, the "dd/MM/yyyy" part, and drops any time part
            ' in the cell's text. A cell shorter than ten characters is kept whole.
            str_leave_date_from = Microsoft.VisualBasic.Left(objDbRow(3).ToString, 10)
            str_leave_date_till = Microsoft.VisualBasic.Left(objDbRow(4).ToString, 10)
            str_status = objDbRow(5).ToString
            str_approval = objDbRow(6).ToString
            str_reason = objDbRow(7).ToString
            str_remarks = objDbRow(8).ToString
            dec_Temp = 0

            ' check date format
            Date.TryParseExact(str_leave_date_from, arrDateFormatsFrom, System.Globalization.DateTimeFormatInfo.InvariantInfo, System.Globalization.DateTimeStyles.None, leaveFrom)
            ' Both parses ignore the Boolean result. When the text fits none of the formats,
            ' TryParseExact sets the output to DateTime.MinValue and the row continues with that
            ' value.
            Date.TryParseExact(str_leave_date_till, arrDateFormatsFrom, System.Globalization.DateTimeFormatInfo.InvariantInfo, System.Globalization.DateTimeStyles.None, leave_Till)


            'CALC
            str_Taken = str_status

            ' Only full-day rows count calendar days, with both ends included: day 10 to day 12 of
            ' one month gives 2 + 1 = 3. Half and quarter days are fixed at 0.5 and 0.25 whatever
            ' the date span. Matching ignores case; any other status leaves dec_Taken at 0 while
            ' the status text is still stored.
            If str_status.ToUpper = "FULL DAY" Then
                dec_Taken = (leave_Till.Date - leaveFrom.Date).Days + 1
            ElseIf str_status.ToUpper = "HALF DAY" Then
                dec_Taken = 0.5D
            ElseIf str_status.ToUpper = "QTR DAY" Then
                dec_Taken = 0.25D
            End If

            Try
                ' Lookups run only for SQL and Access; for any other type this block does nothing
                ' and the IDs keep their reset values.
                If pstrDatabaseType.Trim.ToUpper = "SQL" Then
                    sqlCmd.Parameters.Clear()
                    sqlCmd.CommandText = "SELECT EMPLOYEE_ID,LEAVE_GROUP FROM employees WHERE employee_code = @s_Emp_Code "
                    sqlCmd.Parameters.AddWithValue("@s_Emp_Code", str_emp_code)
                    sqlAdapter = New SqlDataAdapter(sqlCmd)
                    sqlAdapter.Fill(Dt_Emp_Id_Group_Id)
                    sqlCmd.Parameters.Clear()
                    ' If the employee code is not found, Rows(0) throws, and the Catch below marks
                    ' the row as failed so it is not inserted. When codes repeat, only the first
                    ' match is used.
                    intEmp_Id = Dt_Emp_Id_Group_Id.Rows(0).Item(0)
                    intGroup_Id = Dt_Emp_Id_Group_Id.Rows(0).Item(1)


                    ' Rows of type OD skip the EMP_LEAVE lookup and are stored with leave group 0
                    ' and the fixed leave id 1006. The balance update after the insert uses these
                    ' same values.
                    If str_leaves_type.ToUpper = "OD" Then
                        intGroup_Id = 0
                        int_Leave_type = 1006

                    Else


                        ' get leave id type
                        sqlCmd.CommandText = "SELECT LEAVE_ID FROM EMP_LEAVE A, emp_common_master B WHERE A.leave_id=B.ID AND A.EMPLOYEE_ID = " & intEmp_Id & _
                                                             "  AND A.LEAVE_GROUP = " & intGroup_Id & _
                                                             " AND B.disp_name = @s_Disp_Name "
                        sqlCmd.Parameters.AddWithValue("@s_Disp_Name", str_leaves_type.ToUpper)

                        ' If no EMP_LEAVE row links this employee and group to that display name,
                        ' ExecuteScalar returns Nothing, which converts to 0 for the Integer.
                        int_Leave_type = sqlCmd.ExecuteScalar
                        sqlCmd.Parameters.Clear()
                    End If


                    ' A non-blank approval cell marks the entry approved with "A" and resolves the
                    ' name to an ID. A blank cell leaves the flag Nothing and the ID -1, and the
                    ' insert stores both as NULL.
                    If Not String.IsNullOrEmpty(str_approval.Trim) Then
                    ' get approval id
                    str_is_approved = "A"
                    sqlCmd.CommandText = "SELECT ID FROM EMP_COMMON_MASTER WHERE TAG_TYPE = 'LEAVE_APPROVAL' AND NAME = @s_Name "
                    sqlCmd.Parameters.AddWithValue("@s_Name", str_approval)
                    ' A name with no match gives Nothing and so 0, which is stored as approval ID
                    ' 0 rather than NULL, since only -1 maps to NULL.
                    int_Approval_id = sqlCmd.ExecuteScalar
                    sqlCmd.Parameters.Clear()
                    End If


                ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then

                    AccessCmd.Parameters.Clear()
                    ' OleDb binds ? placeholders by position, so the name passed to AddWithValue
                    ' is only a label and the order of the Add calls is what matters.
                    AccessCmd.CommandText = "SELECT EMPLOYEE_ID,LEAVE_GROUP FROM employees WHERE employee_code = ? "
                    AccessCmd.Parameters.AddWithValue("@s_Emp_Code", str_emp_code)
                    myadapter = New OleDbDataAdapter(AccessCmd)
                    myadapter.Fill(Dt_Emp_Id_Group_Id)
                    AccessCmd.Parameters.Clear()
                    intEmp_Id = Dt_Emp_Id_Group_Id.Rows(0).Item(0)
                    intGroup_Id = Dt_Emp_Id_Group_Id.Rows(0).Item(1)


                    If str_leaves_type.ToUpper = "OD" Then
                        intGroup_Id = 0
                        int_Leave_type = 1006

                    Else


                        ' get leave id type
                        AccessCmd.CommandText = "SELECT LEAVE_ID FROM EMP_LEAVE A, emp_common_master B WHERE A.leave_id=B.ID AND A.EMPLOYEE_ID = " & intEmp_Id & _
                                                            "  AND  A.LEAVE_GROUP = " & intGroup_Id & _
                                                             " AND B.disp_name = ? "
                        AccessCmd.Parameters.AddWithValue("@s_Disp_Name", str_leaves_type.ToUpper)

                        int_Leave_type = AccessCmd.ExecuteScalar
                        AccessCmd.Parameters.Clear()
                    End If

                    If Not String.IsNullOrEmpty(str_approval.Trim) Then

                        ' get approval id
                        str_is_approved = "A"
                        AccessCmd.CommandText = "SELECT ID FROM EMP_COMMON_MASTER WHERE TAG_TYPE = 'LEAVE_APPROVAL' AND NAME = ? "
                        AccessCmd.Parameters.AddWithValue("@s_Name", str_approval)
                        ' Convert.ToInt32 turns a missing match (Nothing) into 0, as in the SQL
                        ' branch.
                        int_Approval_id = Convert.ToInt32(AccessCmd.ExecuteScalar)
                        AccessCmd.Parameters.Clear()

                    End If
                End If

            Catch ex As Exception
                ' A lookup failure skips only this row: its status blocks the insert, the run is
                ' marked as failed, and the message replaces any earlier one. Parameters are
                ' cleared so the next row's command starts empty.
                Blnstatus = False
                blnAllSaved = False
                pErrorMessage = ex.Message
                If sqlCmd IsNot Nothing Then sqlCmd.Parameters.Clear()
                If AccessCmd IsNot Nothing Then AccessCmd.Parameters.Clear()
            End Try

            If Blnstatus Then
                'insert data
                Try

                    If pstrDatabaseType.Trim.ToUpper = "SQL" Then
                        strSql = "INSERT INTO EMP_LEAVE_ENTRY(ID,EMPLOYEE_ID,LEAVE_GROUP,LEAVE_ID,LEAVE_FROM,LEAVE_TILL, " & _
                                  "LEAVE_STATUS,TAKEN,IS_APPROVED,APPROVAL_ID,REASON,REMARKS)  " & _
                                  "VALUES(@i_Id, @i_Employee_Id , @i_Leave_Group , @i_Leave_Id , @dt_Leave_From , @dt_Leave_Till ,  " & _
                                  "@s_Leave_Status , @i_Taken , @s_Is_Approved , @i_Approval_Id , @s_Reason , @s_Remarks )"

                        sqlCmd.Parameters.Add("@i_Id", SqlDbType.Int, 4).Value = intEmp_Leave_Entry
                        sqlCmd.Parameters.Add("@i_Employee_Id", SqlDbType.Int, 4).Value = intEmp_Id
                        sqlCmd.Parameters.Add("@i_Leave_Group", SqlDbType.Int, 4).Value = intGroup_Id
                        sqlCmd.Parameters.Add("@i_Leave_Id", SqlDbType.Int, 4).Value = int_Leave_type
                        sqlCmd.Parameters.Add("@dt_Leave_From", SqlDbType.DateTime, 8).Value = leaveFrom.Date
                        sqlCmd.Parameters.Add("@dt_Leave_Till", SqlDbType.DateTime, 8).Value = leave_Till.Date
                        sqlCmd.Parameters.Add("@s_Leave_Status", SqlDbType.NVarChar, 40).Value = str_Taken
                        ' Sent as Decimal so fractional days such as 0.5 or 0.25 are kept.
                        sqlCmd.Parameters.Add("@i_Taken", SqlDbType.Decimal, 9).Value = dec_Taken
                        sqlCmd.Parameters.Add("@s_Is_Approved", SqlDbType.NVarChar, 6).Value = IIf(str_is_approved Is Nothing, DBNull.Value, str_is_approved)
                        sqlCmd.Parameters.Add("@i_Approval_Id", SqlDbType.Int, 4).Value = IIf(int_Approval_id = -1, DBNull.Value, int_Approval_id)
                        ' Reason and remarks come from ToString on the cells, so a blank cell
                        ' arrives as an empty string, not Nothing, and is stored as text rather
                        ' than NULL.
                        sqlCmd.Parameters.Add("@s_Reason", SqlDbType.NVarChar, 200).Value = IIf(str_reason Is Nothing, DBNull.Value, str_reason)
                        sqlCmd.Parameters.Add("@s_Remarks", SqlDbType.NVarChar, 400).Value = IIf(str_remarks Is Nothing, DBNull.Value, str_remarks)


                        sqlCmd.CommandText = strSql
                        sqlCmd.ExecuteNonQuery()
                        sqlCmd.Parameters.Clear()
                        intEmp_Leave_Entry = intEmp_Leave_Entry + 1

                        ' deduct this leave number from balance
                        strSql = "UPDATE EMP_LEAVE SET balance = balance - " & dec_Taken.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                                                            "  WHERE EMPLOYEE_ID = " & intEmp_Id & _
                                                            "  AND  LEAVE_GROUP = " & intGroup_Id & _
                                                            " AND LEAVE_ID = " & int_Leave_type & " "
                        ' The amount is written into the SQL text with invariant culture, so 0.5
                        ' appears as "0.5" and not "0,5" on comma-decimal systems. This update
                        ' lowers every EMP_LEAVE row for the employee, group and leave id, while
                        ' the Access branch limits it to the highest FOR_YEAR. A status outside
                        ' the three known values subtracts 0.
                        sqlCmd.CommandText = strSql
                        sqlCmd.ExecuteNonQuery()
                        sqlCmd.Parameters.Clear()

                    ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then
                        strSql = "INSERT INTO EMP_LEAVE_ENTRY(ID,EMPLOYEE_ID,LEAVE_GROUP,LEAVE_ID,LEAVE_FROM,LEAVE_TILL, " & _
                                                          "LEAVE_STATUS,TAKEN,IS_APPROVED,APPROVAL_ID,REASON,REMARKS)  " & _
                                                          "VALUES(@i_Id, @i_Employee_Id , @i_Leave_Group , @i_Leave_Id , @dt_Leave_From , @dt_Leave_Till ,  " & _
                                                          "@s_Leave_Status , @i_Taken , @s_Is_Approved , @i_Approval_Id , @s_Reason , @s_Remarks )"

                        ' Named markers appear in the text, but OleDb fills them in the order the
                        ' parameters are added, so this Add order must follow the VALUES list
                        ' exactly.
                        AccessCmd.Parameters.Add("@i_Id", OleDbType.Numeric, 4).Value = intEmp_Leave_Entry
                        AccessCmd.Parameters.Add("@i_Employee_Id", OleDbType.Numeric, 4).Value = intEmp_Id
                        AccessCmd.Parameters.Add("@i_Leave_Group", OleDbType.Numeric, 4).Value = intGroup_Id
                        AccessCmd.Parameters.Add("@i_Leave_Id", OleDbType.Numeric, 4).Value = int_Leave_type
                        AccessCmd.Parameters.Add("@dt_Leave_From", OleDbType.Date, 8).Value = leaveFrom.Date
                        AccessCmd.Parameters.Add("@dt_Leave_Till", OleDbType.Date, 8).Value = leave_Till.Date
                        AccessCmd.Parameters.Add("@s_Leave_Status", OleDbType.VarChar, 40).Value = str_Taken
                        AccessCmd.Parameters.Add("@i_Taken", OleDbType.Decimal, 9).Value = dec_Taken
                        AccessCmd.Parameters.Add("@s_Is_Approved", OleDbType.VarChar, 6).Value = IIf(str_is_approved Is Nothing, DBNull.Value, str_is_approved)
                        AccessCmd.Parameters.Add("@i_Approval_Id", OleDbType.Numeric, 4).Value = IIf(int_Approval_id = -1, DBNull.Value, int_Approval_id)
                        AccessCmd.Parameters.Add("@s_Reason", OleDbType.VarChar, 200).Value = IIf(str_reason Is Nothing, DBNull.Value, str_reason)
                        AccessCmd.Parameters.Add("@s_Remarks", OleDbType.VarChar, 400).Value = IIf(str_remarks Is Nothing, DBNull.Value, str_remarks)

                        AccessCmd.CommandText = strSql
                        AccessCmd.ExecuteNonQuery()
                        AccessCmd.Parameters.Clear()
                        intEmp_Leave_Entry = intEmp_Leave_Entry + 1

                        ' deduct this leave number from balance
                        strSql = "UPDATE EMP_LEAVE SET balance = balance - " & dec_Taken.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                                                            "  WHERE EMPLOYEE_ID = " & intEmp_Id & _
                                                            "  AND  LEAVE_GROUP = " & intGroup_Id & _
                                                            " AND LEAVE_ID = " & int_Leave_type & " AND FOR_YEAR = (SELECT MAX(X.FOR_YEAR) FROM EMP_LEAVE X WHERE X.EMPLOYEE_ID = EMP_LEAVE.EMPLOYEE_ID AND X.LEAVE_GROUP = EMP_LEAVE.LEAVE_GROUP AND X.LEAVE_ID = EMP_LEAVE.LEAVE_ID) "
                        ' The correlated subquery picks the latest FOR_YEAR for the same employee,
                        ' group and leave. With balance rows for two years, only the higher year
                        ' is lowered.
                        AccessCmd.CommandText = strSql
                        AccessCmd.ExecuteNonQuery()
                        AccessCmd.Parameters.Clear()

                    Else

                        OraCmd.CommandText = strSql
                        OraCmd.ExecuteNonQuery()
                        intEmp_Leave_Entry = intEmp_Leave_Entry + 1

                    End If
                    ' The counter advances in each branch right after a successful insert.

                Catch ex As Exception
                    ' An insert or balance failure is written to the console and recorded, and the
                    ' loop moves to the next row. Anything already written for this row stays in
                    ' place.
                    Console.WriteLine(ex.Message)
                    blnAllSaved = False
                    pErrorMessage = ex.Message
                End Try
            End If
        Next

        Finally
        ' Runs even when an early step throws, and closes only the connection that the type string
        ' selected. There is no outer Catch, so an error in the MAX(ID) query or in reading a cell
        ' reaches the caller after this cleanup.
        If pstrDatabaseType.Trim.ToUpper = "SQL" Then
            Connection.Close()
        ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then
            AccessConnection.Close()

        Else

            OraConnection.Close()
        End If
        End Try

        ' Returns False when any row is not saved; pErrorMessage then holds the last error.
        ' dt_IncorrectRecords is not assigned here.
        Return blnAllSaved

    End Function


    ''' <summary>
    ''' Checks one leave entry for required duration, date order, overlapping entries, negative
    ''' balance and weekly off or holiday dates, and returns False if any check fails. Every check
    ''' runs even after a failure, so one call can report several problems. Messages are joined with
    ''' commas in pValidationErr and the matching sheet column numbers in ps_Error_InCol. A blank
    ''' duration plus a from date after the till date gives "Duration is Required !,Sorry... Invalid
    ''' date selection" and columns "5,3,4".
    ''' </summary>
    Public Function func_ValidationsForEmpLeaveEntryImport(ByVal i_Id As Integer,
                                                     ByVal i_Employee_Id As Integer,
                                                      ByVal i_Leave_Group As Integer,
                                                      ByVal i_Leave_Id As Integer,
                                                      ByVal dt_Leave_From As DateTime,
                                                      ByVal dt_Leave_Till As DateTime,
                                                      ByVal s_Leave_Status As String,
                                                      ByVal i_Taken As Decimal,
                                                      ByVal s_Is_Approved As String,
                                                      ByVal i_Approval_Id As Integer,
                                                          ByRef pValidationErr As String,
                                                          ByVal strDbType As String,
                                                      ByRef ps_Error_InCol As String,
                                                      ByVal ps_NegativeAllwd As String,
                                                      ByVal pDec_LeaveBal As Decimal) As Boolean

        Dim dsTemp As New DataSet
        Dim blnStatus As Boolean
        ' The message is reset on each call but ps_Error_InCol is not. The first failing check
        ' overwrites it, so the caller's value survives only when every check passes.
        pValidationErr = ""
        blnStatus = True

        Try
            ' In Visual Basic, a string compared with = to Nothing is treated as empty, so both
            ' tests accept Nothing and empty text. Text made only of spaces passes.
            If s_Leave_Status = "" Or s_Leave_Status = Nothing Then

                If pValidationErr = "" Then
                    pValidationErr = "Duration is Required !"
                    ' The Integer column number is assigned to a String, so it becomes text such
                    ' as "5".
                    ps_Error_InCol = 5
                Else
                    If Not pValidationErr.Contains("Duration is Required !") Then
                        pValidationErr = pValidationErr & ",Duration is Required !"
                        ps_Error_InCol = ps_Error_InCol & "," & 5
                    End If
                End If
                blnStatus = False
            End If

            ' Only the date parts are compared, so two times on the same day pass.
            If dt_Leave_From.Date > dt_Leave_Till.Date Then

                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Invalid date selection"
                    ps_Error_InCol = "3,4"
                Else
                    If Not pValidationErr.Contains("Sorry... Invalid date selection") Then
                        pValidationErr = pValidationErr & ",Sorry... Invalid date selection"
                        ps_Error_InCol = ps_Error_InCol & ",3,4"
                    End If
                End If
                blnStatus = False
            End If

            ' 1. IF SAME LEAVE WAS ASSIGNED IN SAME DATE RANGE 
            dsTemp = GetExistDt(i_Id, i_Employee_Id, "leave_from", dt_Leave_From, dt_Leave_Till, strDbType, 0)

            ' Any row in the Master_info table that GetExistDt returns counts as a clash. All four
            ' overlap checks share one message, and the column is appended only when that message
            ' is new. So only the first clash found reports a column: hits on both leave_from and
            ' leave_till give column 3 alone.
            If dsTemp.Tables("Master_info").Rows.Count > 0 Then

                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Employee Already Leave or On Duty have assigned in this date"
                    ps_Error_InCol = 3
                Else
                    If Not pValidationErr.Contains("Sorry... Employee Already Leave or On Duty have assigned in this date") Then
                        pValidationErr = pValidationErr & ",Sorry... Employee Already Leave or On Duty have assigned in this date"
                        ps_Error_InCol = ps_Error_InCol & "," & 3
                    End If
                End If
                blnStatus = False
            End If

            ' Same test keyed on the till date. It reports column 4 only when no earlier overlap
            ' check has already added the shared message.
            dsTemp = GetExistDt(i_Id, i_Employee_Id, "leave_till", dt_Leave_From, dt_Leave_Till, strDbType, 0)
            If dsTemp.Tables("Master_info").Rows.Count > 0 Then
                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Employee Already Leave or On Duty have assigned in this date"
                    ps_Error_InCol = 4
                Else
                    If Not pValidationErr.Contains("Sorry... Employee Already Leave or On Duty have assigned in this date") Then
                        pValidationErr = pValidationErr & ",Sorry... Employee Already Leave or On Duty have assigned in this date"
                        ps_Error_InCol = ps_Error_InCol & "," & 4
                    End If
                End If
                blnStatus = False
            End If

            ' The validate_ modes reuse the overlap message, so they add nothing once a leave_from
            ' or leave_till clash has been found.
            dsTemp = GetExistDt(i_Id, i_Employee_Id, "validate_from", dt_Leave_From, dt_Leave_Till, strDbType, 0)
            If dsTemp.Tables("Master_info").Rows.Count > 0 Then
                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Employee Already Leave or On Duty have assigned in this date"
                    ps_Error_InCol = 3
                Else
                    If Not pValidationErr.Contains("Sorry... Employee Already Leave or On Duty have assigned in this date") Then
                        pValidationErr = pValidationErr & ",Sorry... Employee Already Leave or On Duty have assigned in this date"
                        ps_Error_InCol = ps_Error_InCol & "," & 3
                    End If
                End If
                blnStatus = False
            End If

            dsTemp = GetExistDt(i_Id, i_Employee_Id, "validate_till", dt_Leave_From, dt_Leave_Till, strDbType, 0)
            If dsTemp.Tables("Master_info").Rows.Count > 0 Then
                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Employee Already Leave or On Duty have assigned in this date"
                    ps_Error_InCol = 4
                Else
                    If Not pValidationErr.Contains("Sorry... Employee Already Leave or On Duty have assigned in this date") Then
                        pValidationErr = pValidationErr & ",Sorry... Employee Already Leave or On Duty have assigned in this date"
                        ps_Error_InCol = ps_Error_InCol & "," & 4
                    End If
                End If
                blnStatus = False
            End If


            ' Applies only when ps_NegativeAllwd is "NO" in any letter case, and then the balance
            ' after this entry must not drop below zero. Balance 1 and taken 1.5 give -0.5 and
            ' fail; taken 1 gives 0 and passes. And evaluates both sides, so a Nothing
            ' ps_NegativeAllwd throws and ends the checks through the Catch.
            If ps_NegativeAllwd.ToUpper = "NO" And pDec_LeaveBal - i_Taken < 0 Then

                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Negative Leave not allowed"
                    ps_Error_InCol = 2
                Else
                    If Not pValidationErr.Contains("Sorry... Negative Leave not allowed") Then
                        pValidationErr = pValidationErr & ",Sorry... Negative Leave not allowed"
                        ps_Error_InCol = ps_Error_InCol & "," & 2
                    End If
                End If
                blnStatus = False
            End If

            ' Runs last; a failure here points at both date columns, 3 and 4.
            dsTemp = GetExistDt(i_Id, i_Employee_Id, "VALIDATE_WO_HO", dt_Leave_From, dt_Leave_Till, strDbType, 0)
            If dsTemp.Tables("Master_info").Rows.Count > 0 Then

                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Leave is not allowed on Weekly Off or Holiday"
                    ps_Error_InCol = "3,4"
                Else
                    If Not pValidationErr.Contains("Sorry... Leave is not allowed on Weekly Off or Holiday") Then
                        pValidationErr = pValidationErr & ",Sorry... Leave is not allowed on Weekly Off or Holiday"
                        ps_Error_InCol = ps_Error_InCol & ",3,4"
                    End If
                End If
                blnStatus = False
            End If

        Catch ex As Exception
        End Try

        ' Exceptions are swallowed by the empty Catch, so the result is whatever blnStatus held
        ' when the throw happened.
        Return blnStatus
    End Function

    ''' <summary>
    ''' Lists user tables (sys.objects type U) with their schema names. The adapter opens the
    ''' connection if it is closed, and the connection is left closed after a successful call, so
    ''' the caller must reopen it before further use.
    ''' </summary>
    Public Function sub_Gettableschema(ByVal sqlConn As SqlConnection) As DataTable
        Dim sqlComm As New SqlCommand("SELECT SCHEMA_NAME(schema_id) As SchemaName ,name As TableName FROM sys.objects WHERE type = 'U'", sqlConn)
        Dim sqlAdapter As SqlDataAdapter = New SqlDataAdapter(sqlComm)
        Dim dt As DataTable = New DataTable()
        sqlAdapter.Fill(dt)
        sqlConn.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Copies all rows of one table from sourceConnection into the same-named table on the class
    ''' Connection, moving only the columns that both databases have, matched by name without regard
    ''' to case. DT5 holds the source column names and DT6 the names read through sqlConn. Returns
    ''' True once WriteToServer succeeds and False on any error, closing the connections it used.
    ''' </summary>
    Private Function PerformImportSqlToSql(ByVal sourceConnection As SqlConnection, ByVal sqlConn As SqlConnection, ByVal pTableName As String, ByVal transaction As SqlTransaction) As Boolean
        Dim dt1 As New DataTable
        Dim strtablename As String

        strtablename = pTableName
        Dim strColumnNameWithData As New StringBuilder
        Try
            Dim command5 As New SqlCommand("select c.name as columns from sys.tables t inner join sys.columns c on t.object_id=c.object_id where t.name=@s_TableName ", sourceConnection)
            command5.Parameters.AddWithValue("@s_TableName", strtablename)
            Dim adapter5 As SqlDataAdapter = New SqlDataAdapter(command5)
            Dim DT5 As New DataTable
            adapter5.Fill(DT5)
            Dim command6 As New SqlCommand("select c.name from sys.tables t inner join sys.columns c on t.object_id=c.object_id where t.name=@s_TableName ", sqlConn)
            command6.Parameters.AddWithValue("@s_TableName", strtablename)
            Dim adapter6 As SqlDataAdapter = New SqlDataAdapter(command6)
            Dim DT6 As New DataTable
            adapter6.Fill(DT6)
            Dim i As Integer
            Dim k As Integer
            Dim p_str_col As String
            Dim p_str_col2 As String
            For i = 0 To DT5.Rows.Count - 1
                p_str_col = DT5.Rows(i)("columns").ToString
                For k = 0 To DT6.Rows.Count - 1
                    p_str_col2 = DT6.Rows(k)("name").ToString
                    If p_str_col.ToUpper = p_str_col2.ToUpper Then
                        ' In EMPLOYEES the source paygroup_id values are not copied. Each row gets
                        ' the constant 1 instead, aliased to the column name so the mapping still
                        ' finds it.
                        If strtablename.ToUpper = "EMPLOYEES" And p_str_col.ToUpper = "paygroup_id".ToUpper Then
                            strColumnNameWithData.Append("1" & " as [" & p_str_col & "],")
                        Else
                            strColumnNameWithData.Append("[" & p_str_col & "],")
                        End If

                        ' Stops at the first destination match, so each source column appears once
                        ' in the select list.
                        Exit For
                    End If
                Next
            Next
            Dim strColumnName As String
            strColumnName = "select " & strColumnNameWithData.ToString
            ' Cuts the trailing comma: with shared columns ID and NAME, "select [ID],[NAME],"
            ' becomes "select [ID],[NAME]". With no shared column it only cuts the space after
            ' select, the query fails, and the outer Catch returns False.
            strColumnName = strColumnName.Substring(0, strColumnName.Length - 1)
            Dim command As New SqlCommand(strColumnName & " FROM " & strtablename & "", sourceConnection)
            ' Closing and then opening gives the reader an open connection, whatever state the
            ' schema queries left it in.
            sourceConnection.Close()
            sourceConnection.Open()
            Dim dt As New DataTable
            Dim Reader As SqlDataReader = command.ExecuteReader
            dt.Load(Reader)

            ' ColumnMappings below match each selected column to the destination column of the
            ' same name, so column order does not matter. The rows go to the class Connection, not
            ' to sqlConn.
            Connection.Close()
            Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(Connection)
                Connection.Open()
                bulkCopy.DestinationTableName = strtablename
                For Each col As DataColumn In dt.Columns
                    For Each destRow As DataRow In DT6.Rows
                        If destRow("name").ToString.ToUpper = col.ColumnName.ToUpper Then bulkCopy.ColumnMappings.Add(col.ColumnName, destRow("name").ToString)
                    Next
                Next
                ' The timeout is in seconds, so a single write may run for up to an hour.
                bulkCopy.BulkCopyTimeout = 3600
                Try


                    bulkCopy.WriteToServer(dt)
                    Connection.Close()
                    Return (True)
                Catch ex As Exception
                    Connection.Close()
                    sourceConnection.Close()
                    Return (False)
                End Try
            End Using
        Catch ex As Exception
            Connection.Close()
            sourceConnection.Close()
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Sorts mytable in place by one column in ascending order. The rows are copied aside, the
    ''' table is emptied, and the copy's rows are imported back in sorted order. column goes
    ''' straight into the sort expression, so "NAME" becomes "NAME asc".
    ''' </summary>
    Public Function AccessDbSortTable(ByRef mytable As DataTable, ByVal column As String)
        Dim dtnew As New DataTable
        Dim dr As DataRow
        dtnew = mytable.Copy
        mytable.Clear()
        ' Select with an empty filter returns every row, ordered by the sort string.
        Dim drs() As DataRow = dtnew.Select("", column & " asc")
        For Each dr In drs
            mytable.ImportRow(dr)
        Next
        dtnew.Clear()
    End Function

    ''' <summary>
    ''' Returns the column names of one table from sys.columns. The command is built on sqlConn but
    ''' is then moved to the class Connection and the given transaction, so the query runs there.
    ''' SqlCommand needs that transaction to belong to Connection, or it will not execute.
    ''' </summary>
    Private Function GetsysdbColumn(ByVal sqlConn As SqlConnection, ByVal s_TableName As String, ByVal transaction As SqlTransaction) As DataTable

        Dim sqlComm As New SqlCommand("select c.name from sys.tables t inner join sys.columns c on t.object_id=c.object_id where t.name=@s_TableName ", sqlConn)
        sqlComm.Parameters.AddWithValue("@s_TableName", s_TableName)

        sqlComm.Connection = Connection
        sqlComm.Transaction = transaction
        Dim sqlAdapter As SqlDataAdapter = New SqlDataAdapter(sqlComm)
        Dim dt As DataTable = New DataTable()
        sqlAdapter.Fill(dt)
        Return dt
    End Function

End Class
