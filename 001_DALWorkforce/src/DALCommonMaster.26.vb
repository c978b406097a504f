' Imports the SQL Server, OLE DB and Oracle client types that func_ValidateLeaveEntry needs to
' check an uploaded sheet of leave entries against the database. For each sheet row, the method
' parses the dates, works out a duration from the duration type, and looks up the employee, the
' assigned leave and the approver. It then passes the results to
' func_ValidationsForEmpLeaveEntryImport. Errors are written into the caller's dt_IncorrectRecords
' table row by row, and one connection, chosen by pstrDatabaseType, stays open for the whole run
' and is closed in Finally.
Imports DALWorkforce.Connection
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Math

Partial Public Class DalCommonMaster : Inherits DALBase

#Region "Validations For Upload Calander Master"

    ''' <summary>
    ''' Returns True only when no row raised an error. Per-row messages go into the "Errors" and
    ''' "Error In Column" columns of dt_IncorrectRecords, which the caller must supply with those
    ''' columns. A normal finish leaves pErrorMessage empty; an exception sets it to the exception
    ''' message and returns False.
    ''' </summary>
    Public Function func_ValidateLeaveEntry(ByVal ds_ExlData As DataSet, ByVal pstrDatabaseType As String, ByRef pErrorMessage As String, ByRef dt_IncorrectRecords As DataTable) As Boolean
        Try
            Dim valid As Boolean = True
            ' Overall result; once any row fails, it is set False and stays False for the rest of
            ' the run.
            Dim br As Boolean
            Dim Sqlcmd As SqlCommand
            Dim cmdOle As OleDbCommand
            Dim OraCmd As OracleCommand
            ' Set when dt_IncorrectRecords does not yet hold one row per sheet row, so that each
            ' sheet row gets copied into it while the loop runs.
            Dim DelFlags As Boolean
            Dim da As OleDbDataAdapter
            Dim Sqlda As SqlDataAdapter
            Dim dt_CheckEmployee As DataTable
            ' Row index into dt_IncorrectRecords, moved in step with the sheet rows so that errors
            ' land on the matching row.
            Dim p As Integer
            Dim intMaxEntryId As Integer
            ' Candidate entry id for each row: one past the current maximum, then advanced by one
            ' for each row that reaches validation.
            Dim pintEntryId As Integer
            Dim strErrorColumn As String
            ' Approver id found by lookup; -1 when no approver was found or none was given.
            Dim num As Integer
            Dim Duration As Decimal
            Dim sErrormsg As String
            Dim strNegativeLeave As String
            Dim DaysPresent As Decimal
            Dim strEmployeeCode As String
            Dim strLeaveType As String
            Dim Leave_Category As String
            Dim strDurationType As String
            Dim strStartdate As String
            Dim strEndDate As String
            Dim strApprovedBy As String
            Dim dtLeaveApplyFrom As Date
            Dim dtLeaveApplyto As Date
            Dim strComments As String
            Dim strApprovalStatus As String
            Dim EmpID As Integer
            Dim LeaveID As Integer
            Dim strTagtypecode As String
            Dim strLeaveName As String
            Dim intLeaveGroupID As Integer
            Dim dataformats() As String

            'Container used for the lookups.
            dt_CheckEmployee = New DataTable

            'Declaring the format for Date.
            dataformats = New String(2) {"dd/MM/yyyy", "d/M/yyyy", "dd-MM-yyyy"}

            ' Only the row-count check below sets this to True.
            DelFlags = False

            'Initialsing to Zero.
            p = 0
            ' Starts True; any error in any row clears it.
            br = True
            'Getting Last Entry ID.
            If pstrDatabaseType.Trim.ToUpper = "SQL" Then
                ' Created once here and kept for the per-row lookups in the SQL branch, on the
                ' same open connection.
                Sqlcmd = New SqlCommand()
                'Getting Max id.
                Connection.Open()
                Sqlcmd.Connection = Connection
                Sqlcmd.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "
                ' MAX over an empty table gives DBNull, so numbering then starts at 1. The scalar
                ' query runs a second time to read the value.
                If Sqlcmd.ExecuteScalar() Is DBNull.Value Then
                    intMaxEntryId = 0
                Else
                    intMaxEntryId = CInt(Sqlcmd.ExecuteScalar())
                End If
            ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then
                cmdOle = New OleDbCommand()
                AccessConnection.Open()
                cmdOle.Connection = AccessConnection
                cmdOle.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "
                If cmdOle.ExecuteScalar() Is DBNull.Value Then
                    intMaxEntryId = 0
                Else
                    intMaxEntryId = CInt(cmdOle.ExecuteScalar())
                End If
            Else
                OraCmd = New OracleCommand()
                OraConnection.Open()
                OraCmd.Connection = OraConnection
                OraCmd.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "
                If OraCmd.ExecuteScalar() Is DBNull.Value Then
                    intMaxEntryId = 0
                Else
                    intMaxEntryId = CInt(OraCmd.ExecuteScalar())
                End If
            End If
            ' For example, with a current maximum of 40, the first sheet row is checked as entry
            ' 41 and the next as 42.
            pintEntryId = intMaxEntryId + 1

            ' When dt_IncorrectRecords starts empty, the copy added at the top of each pass sits
            ' at index p, so Rows(p) always refers to the current sheet row.
            If ds_ExlData.Tables(0).Rows.Count <> dt_IncorrectRecords.Rows.Count Then
                DelFlags = True
            End If
            ' Each pass resets the per-row state, so no lookup result can carry over from the
            ' previous row.
            For Each dr As DataRow In ds_ExlData.Tables(0).Rows
                If DelFlags = True Then
                    dt_IncorrectRecords.Rows.Add(dr.ItemArray)
                End If
                ' Duration = Nothing and DaysPresent = Nothing below give 0 for these Decimal
                ' values.
                valid = True
                strLeaveName = ""
                sErrormsg = ""
                dt_CheckEmployee.Clear()
                EmpID = 0
                intLeaveGroupID = 0
                LeaveID = 0
                dtLeaveApplyFrom = New Date()
                dtLeaveApplyto = New Date()
                Leave_Category = Nothing
                Duration = Nothing
                strComments = Nothing
                strApprovalStatus = Nothing
                strEmployeeCode = Nothing
                strLeaveType = Nothing
                strDurationType = Nothing
                strStartdate = Nothing
                strEndDate = Nothing
                strApprovedBy = Nothing

                ' Sheet columns are read by position: 1 employee code, 2 leave type, 3 and 4 start
                ' and end date, 5 duration type, 6 approver, 7 comments, 8 approval status. The
                ' error column codes used below (1, 2, 5, 6) match these positions.
                strEmployeeCode = dr(1).ToString
                strLeaveType = dr(2).ToString
                ' Only the text before the first space is kept, which drops any time part that
                ' follows the date.
                strStartdate = dr(3).ToString.Trim.Split(" "c)(0)
                strEndDate = dr(4).ToString.Trim.Split(" "c)(0)
                strDurationType = dr(5).ToString
                strApprovedBy = dr(6).ToString
                strComments = dr(7).ToString
                strApprovalStatus = dr(8).ToString
                strErrorColumn = ""
                pErrorMessage = ""
                strTagtypecode = ""
                num = -1
                strNegativeLeave = ""
                DaysPresent = Nothing

                ' If parsing fails, the out value is Date.MinValue and no error is raised here.
                ' Text that matches none of the three day-first formats is therefore left for the
                ' later validation to catch.
                DateTime.TryParseExact(strStartdate, dataformats, System.Globalization.DateTimeFormatInfo.InvariantInfo, Globalization.DateTimeStyles.None, dtLeaveApplyFrom)
                DateTime.TryParseExact(strEndDate, dataformats, System.Globalization.DateTimeFormatInfo.InvariantInfo, Globalization.DateTimeStyles.None, dtLeaveApplyto)


                ' The raw duration text is passed on as the category. For a type other than the
                ' three handled below, Duration stays 0.
                Leave_Category = strDurationType
                If strDurationType.ToUpper = "FULL DAY" Then
                    ' Counts both ends of the range. For example, the 1st to the 3rd of a month
                    ' gives 2 days + 1 = 3.
                    Duration = (dtLeaveApplyto - dtLeaveApplyFrom).Days + 1
                ElseIf strDurationType.ToUpper = "HALF DAY" Then
                    ' A half day must start and end on the same date. If it does not, the error is
                    ' recorded, but Duration is still set to 0.5 and the row goes on through the
                    ' lookups.
                    If dtLeaveApplyFrom = dtLeaveApplyto Then
                    Else
                        br = False
                        pErrorMessage = "Wrong duration entry"
                        ' Recording pattern used for every error: the first message fills both
                        ' columns, and a later, different message is appended after ", " together
                        ' with its column code. A message that is already present is not added
                        ' again.
                        If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                            dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                            dt_IncorrectRecords.Rows(p)("Error In Column") = 5

                        ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                            dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                            dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & 5
                        End If
                    End If
                    Duration = 0.5
                ElseIf strDurationType.ToUpper = "QTR DAY" Then
                    ' Same rule as for a half day, with a duration of 0.25.
                    If dtLeaveApplyFrom = dtLeaveApplyto Then
                    Else
                        br = False
                        pErrorMessage = "Wrong duration entry"
                        If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                            dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                            dt_IncorrectRecords.Rows(p)("Error In Column") = 5

                        ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                            dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                            dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & 5
                        End If
                    End If
                    Duration = 0.25
                End If
                'Checking for Employee Catgeory Code.
                Try
                    ' A fresh table, so the lookup below reads no rows left from an earlier pass.
                    dt_CheckEmployee = New DataTable


                    ' Lookups run only for "SQL" and "ACCESS". For any other database type, EmpID,
                    ' LeaveID and num keep their reset values when validation runs.
                    If pstrDatabaseType.Trim.ToUpper = "SQL" Then
                        'Checking for Employee to  Already in Database.
                        Sqlcmd.Parameters.Clear()
                        ' The employee's first matching row supplies both the employee id and the
                        ' leave group used by the leave queries.
                        Sqlcmd.CommandText = "SELECT EMPLOYEE_ID,LEAVE_GROUP FROM employees WHERE employee_code = @EmployeeCode "
                        Sqlcmd.Parameters.AddWithValue("@EmployeeCode", strEmployeeCode)
                        Sqlda = New SqlDataAdapter(Sqlcmd)
                        Sqlda.Fill(dt_CheckEmployee)
                        If dt_CheckEmployee.Rows.Count > 0 Then

                            EmpID = dt_CheckEmployee.Rows(0)(0)
                            intLeaveGroupID = dt_CheckEmployee.Rows(0)(1)
                            'Leavetypes
                            If strLeaveType.ToUpper = "OD" Then
                                ' An "OD" leave type skips the assignment lookup and uses fixed
                                ' ids. The negative-leave flag and the balance therefore stay
                                ' empty and 0.
                                intLeaveGroupID = 0
                                LeaveID = 1006
                            Else
                                Sqlcmd.Parameters.Clear()
                                ' Finds the leave whose display name equals the upper-cased sheet
                                ' value among the leaves assigned to this employee in this group.
                                ' The first row supplies the leave id and its balance.
                                Sqlcmd.CommandText = "SELECT LEAVE_ID,balance FROM EMP_LEAVE A, emp_common_master B WHERE A.leave_id=B.ID AND A.EMPLOYEE_ID = " & EmpID & "  AND  A.LEAVE_GROUP = " & intLeaveGroupID & " AND B.disp_name = @DispName "
                                Sqlcmd.Parameters.AddWithValue("@DispName", strLeaveType.ToUpper)
                                dt_CheckEmployee = New DataTable
                                Sqlda = New SqlDataAdapter(Sqlcmd)
                                Sqlda.Fill(dt_CheckEmployee)
                                If dt_CheckEmployee.Rows.Count > 0 Then
                                    LeaveID = dt_CheckEmployee.Rows(0)(0)
                                    DaysPresent = dt_CheckEmployee.Rows(0)(1)
                                End If
                                'LeaveGroup
                                If LeaveID > 0 Then
                                    ' Runs only when the leave was found. Without a found leave,
                                    ' the id would be 0 and the query would have nothing to match.
                                    Sqlcmd.Parameters.Clear()
                                    Sqlcmd.CommandText = "SELECT NEGATIVE_ALWD FROM LEAVEGROUP_MASTER WHERE ID=" & intLeaveGroupID & " AND LEAVE_ID= " & LeaveID & "  "
                                    ' The negative-allowed flag for this group and leave, passed
                                    ' to validation along with the balance.
                                    strNegativeLeave = Sqlcmd.ExecuteScalar
                                Else
                                    ' No assignment was found, so the error goes against the leave
                                    ' type column (2), and validation still runs with LeaveID 0.
                                    br = False
                                    pErrorMessage = "This leave is not assigned to this employee"
                                    If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                                        dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                                        dt_IncorrectRecords.Rows(p)("Error In Column") = 2

                                    ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                                        dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                                        dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & 2
                                    End If
                                End If

                            End If

                        Else
                            ' An unknown employee stops the checks for this row: p advances so the
                            ' next row's errors stay aligned, but the entry id does not advance
                            ' and validation is skipped.
                            br = False
                            pErrorMessage = "No records found for this employee code - " & strEmployeeCode
                            If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                                dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                                dt_IncorrectRecords.Rows(p)("Error In Column") = 1
                            ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                                dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                                dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & 1
                            End If
                            p = p + 1
                            Continue For
                        End If
                        ' An approver name is required. Only a name found under tag type
                        ' LEAVE_APPROVAL is accepted.
                        If String.IsNullOrEmpty(strApprovedBy.Trim) = False Then
                            strTagtypecode = "A"
                            Sqlcmd.Parameters.Clear()
                            Sqlcmd.CommandText = "SELECT ID FROM EMP_COMMON_MASTER WHERE TAG_TYPE = 'LEAVE_APPROVAL' AND NAME = @ApproverName "
                            Sqlcmd.Parameters.AddWithValue("@ApproverName", strApprovedBy)
                            ' When no row matches, the scalar is Nothing, which becomes 0 for the
                            ' Integer, so the check below treats it as not found.
                            num = Sqlcmd.ExecuteScalar
                            ' Any value that is not positive counts as not found.
                            If num <= 0 Or num = 0 Then
                                br = False
                                pErrorMessage = "No records found for this approver - " & strApprovedBy
                                If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                                    dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                                    dt_IncorrectRecords.Rows(p)("Error In Column") = 6
                                ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                                    dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                                    dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & 6
                                End If

                                ' The tag and id are cleared so that validation sees no approver.
                                strTagtypecode = ""
                                num = -1
                            End If
                        Else
                            ' A blank or whitespace-only approver is reported against column 6 and
                            ' gets the same cleared values as an unknown approver.
                            br = False
                            strTagtypecode = ""
                            num = -1
                            pErrorMessage = "Approved by is Required!"
                            If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                                dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                                dt_IncorrectRecords.Rows(p)("Error In Column") = 6
                            ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                                dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                                dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & 6
                            End If

                        End If
                    ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then
                        'Checking for Employee to  Already in Database.
                        cmdOle.Parameters.Clear()
                        ' Same steps as the SQL branch, but OLE DB binds parameters by position,
                        ' so each "?" takes the next added value.
                        cmdOle.CommandText = "SELECT EMPLOYEE_ID,LEAVE_GROUP FROM employees WHERE employee_code = ? "
                        cmdOle.Parameters.AddWithValue("?", strEmployeeCode)
                        da = New OleDbDataAdapter(cmdOle)
                        da.Fill(dt_CheckEmployee)
                        ' As with SQL, only the first matching employee row is used.
                        If dt_CheckEmployee.Rows.Count > 0 Then

                            EmpID = dt_CheckEmployee.Rows(0)(0)
                            intLeaveGroupID = dt_CheckEmployee.Rows(0)(1)
                            'Leavetypes
                            If strLeaveType.ToUpper = "OD" Then
                                intLeaveGroupID = 0
                                LeaveID = 1006
                            Else
                                cmdOle.Parameters.Clear()
                                cmdOle.CommandText = "SELECT LEAVE_ID,balance FROM EMP_LEAVE A, emp_common_master B WHERE A.leave_id=B.ID AND A.EMPLOYEE_ID = " & EmpID & "  AND  A.LEAVE_GROUP = " & intLeaveGroupID & " AND B.disp_name = ? "
                                cmdOle.Parameters.AddWithValue("?", strLeaveType.ToUpper)
                                dt_CheckEmployee = New DataTable
                                da = New OleDbDataAdapter(cmdOle)
                                da.Fill(dt_CheckEmployee)
                                If dt_CheckEmployee.Rows.Count > 0 Then
                                    LeaveID = dt_CheckEmployee.Rows(0)(0)
                                    DaysPresent = dt_CheckEmployee.Rows(0)(1)
                                End If
                                'LeaveGroup
                                If LeaveID > 0 Then
                                    cmdOle.Parameters.Clear()
                                    cmdOle.CommandText = "SELECT NEGATIVE_ALWD FROM LEAVEGROUP_MASTER WHERE ID=" & intLeaveGroupID & " AND LEAVE_ID= " & LeaveID & "  "
                                    strNegativeLeave = cmdOle.ExecuteScalar
                                Else
                                    br = False
                                    pErrorMessage = "This leave is not assigned to this employee"
                                    If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                                        dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                                        dt_IncorrectRecords.Rows(p)("Error In Column") = 2

                                    ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                                        dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                                        dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & 2
                                    End If
                                End If

                            End If

                        Else
                            br = False
                            pErrorMessage = "No records found for this employee code - " & strEmployeeCode
                            If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                                dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                                dt_IncorrectRecords.Rows(p)("Error In Column") = 1
                            ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                                dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                                dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & 1
                            End If
                            p = p + 1
                            Continue For
                        End If

                        If String.IsNullOrEmpty(strApprovedBy.Trim) = False Then


                            strTagtypecode = "A"
                            cmdOle.Parameters.Clear()
                            cmdOle.CommandText = "SELECT ID FROM EMP_COMMON_MASTER WHERE TAG_TYPE = 'LEAVE_APPROVAL' AND NAME = ? "
                            cmdOle.Parameters.AddWithValue("?", strApprovedBy)
                            ' The missing-row case is handled explicitly here, giving -1 before
                            ' the not-found check below.
                            If cmdOle.ExecuteScalar Is Nothing Then
                                num = -1
                            Else
                                num = Convert.ToInt32(cmdOle.ExecuteScalar.ToString)
                            End If
                            If num <= 0 Or num = 0 Then
                                br = False
                                pErrorMessage = "No records found for this approver - " & strApprovedBy
                                If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                                    dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                                    dt_IncorrectRecords.Rows(p)("Error In Column") = 6
                                ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                                    dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                                    dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & 6
                                End If

                                strTagtypecode = ""
                                num = -1
                            End If
                        Else
                            br = False
                            strTagtypecode = ""
                            num = -1
                            pErrorMessage = "Approved by is Required!"
                            If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                                dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                                dt_IncorrectRecords.Rows(p)("Error In Column") = 6
                            ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                                dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                                dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & 6
                            End If

                        End If
                    End If

                Catch ex As Exception
                    ' Rethrows to the outer handler, which ends the whole run rather than just
                    ' this row.
                    Throw
                End Try

                'Validation.
                If func_ValidationsForEmpLeaveEntryImport(pintEntryId, EmpID, intLeaveGroupID, LeaveID, dtLeaveApplyFrom, dtLeaveApplyto, Leave_Category, Duration, strApprovedBy, num, sErrormsg, pstrDatabaseType.ToUpper, strErrorColumn, strNegativeLeave, DaysPresent) = False Then

                    ' Called with the row's entry id, lookup results, dates, duration, approver
                    ' id, negative-leave flag and balance. It fills sErrormsg and strErrorColumn
                    ' on failure, and these are recorded with the same append rule.
                    br = False
                    pErrorMessage = sErrormsg

                    If dt_IncorrectRecords.Rows(p)("Errors").ToString = "" Then
                        dt_IncorrectRecords.Rows(p)("Errors") = pErrorMessage
                        dt_IncorrectRecords.Rows(p)("Error In Column") = strErrorColumn
                    ElseIf Not dt_IncorrectRecords.Rows(p)("Errors").ToString.Contains(pErrorMessage) = True Then
                        dt_IncorrectRecords.Rows(p)("Errors") = dt_IncorrectRecords.Rows(p)("Errors") & ", " & pErrorMessage
                        dt_IncorrectRecords.Rows(p)("Error In Column") = dt_IncorrectRecords.Rows(p)("Error In Column") & ", " & strErrorColumn
                    End If

                End If


                ' Reached by every row that was not skipped as an unknown employee.
                pintEntryId = pintEntryId + 1
                ' Keeps Rows(p) aligned with the next sheet row.
                p = p + 1
            Next
            ' Cleared so that a finished run reports its row errors only through
            ' dt_IncorrectRecords and the returned flag.
            pErrorMessage = ""
            ' False if any row recorded an error.
            Return br
        Catch ex As Exception
            ' Any exception here, including the lookup failures above, aborts the
            ' remaining rows and returns False with the message.
            pErrorMessage = ex.Message
            Return False
        Finally
            ' A null type would already have thrown at the first Trim and been caught, so no
            ' connection was opened. Otherwise the connection matching the type is closed,
            ' including after an exception.
            If pstrDatabaseType IsNot Nothing Then
                If pstrDatabaseType.Trim.ToUpper = "SQL" Then
                    Connection.Close()
                ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then
                    AccessConnection.Close()
                Else
                    OraConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region


End Class
