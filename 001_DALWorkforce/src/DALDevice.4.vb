' Reads boundary dates and device counts from the workforce database through the inherited SQL
' field and FillDataSet. Each method assigns SQL first and then calls FillDataSet, which is given
' no query of its own, so the assignment must come before the fill. GetMax_MinDate picks a query
' by caller code, direction and database dialect, and Device_Count counts device rows. Both
' methods rethrow failures as a new Exception carrying the original message and inner exception.
Imports System.data
Imports System.data.sqlclient
Imports System.data.oledb

Partial Public Class DALDevice
    Inherits DALBase
    ''' <summary>
    ''' Returns the earliest or latest date for the data set chosen by intCaller, with 01/01/1900
    ''' standing for no data. strMaxMin is matched case-insensitively against "MIN" and "MAX".
    ''' strDbtype "SQL" or "ACCESS" picks that dialect, and any other value uses the Oracle-style
    ''' branch.
    ''' </summary>
    Public Function GetMax_MinDate(ByVal intCaller As Integer, ByVal strMaxMin As String, Optional ByVal strDbtype As String = "SQL") As Date
        Try
            Dim ds As New DataSet
            If strDbtype.ToUpper = "SQL" Then
                Select Case intCaller
                    ' Each caller code maps to one table and date column, and the same code can
                    ' map to a different table in another dialect.
                    Case 0, 1, 2, 3, 28, 33
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select isnull(Min(Att_Month),'01/01/1900') as GetDate from FinalDay_Attendance"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select isnull(Max(Att_Month),'01/01/1900') as GetDate from FinalDay_Attendance"
                        End If
                    Case 8, 9
                        If strMaxMin.ToUpper = "MIN" Then
                            ' Style 102 formats as yyyy.mm.dd, so casting back to datetime drops
                            ' the time: a leave_from of 2020-03-05 14:30 becomes 2020-03-05 00:00.
                            ' This pair has no isnull, so an empty table yields DBNull, which is
                            ' handled after the fill.
                            SQL = "Select cast(min(convert(varchar(10),leave_from,102)) as datetime) as GetDate from emp_leave_entry"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select cast(max(convert(varchar(10),leave_till,102)) as datetime) as GetDate from emp_leave_entry"
                        End If
                    Case 10
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select isnull(cast(min(convert(varchar(10),month_date,102)) as datetime),'01/01/1900') as GetDate from emp_shift_schedule"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select isnull(cast(max(convert(varchar(10),month_date,102)) as datetime),'01/01/1900') as GetDate from emp_shift_schedule"
                        End If
                    Case 24
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select isnull(cast(min(convert(varchar(10),join_date ,102)) as datetime),'01/01/1900') as GetDate from employees"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            ' For caller 24 the maximum is today's server date, not a value from
                            ' employees.
                            SQL = "Select isnull(cast(convert(varchar(10),GetDate(),102) as datetime),'01/01/1900') as GetDate"
                        End If
                    Case 25
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select isnull(cast(min(convert(varchar(10),tran_date,102)) as datetime),'01/01/1900') as GetDate from tbl_log_detail"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select isnull(cast(max(convert(varchar(10),tran_date,102)) as datetime),'01/01/1900') as GetDate from tbl_log_detail"
                        End If
                    Case 37
                        If strMaxMin.ToUpper = "MIN" Then
                            ' Caller 37 has only a MIN query.
                            SQL = "Select isnull(cast(min(convert(varchar(10),month_date,102)) as datetime),'01/01/1900') as GetDate from emp_allowance_tra"
                        End If
                    Case Else
                End Select
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                Select Case intCaller
                    Case 0, 1, 2, 3
                        If strMaxMin.ToUpper = "MIN" Then
                            ' iif with count=0 returns 1900-01-01 for an empty table, and format
                            ' 'short date' strips the time portion.
                            SQL = "Select iif(count(Punch_RawDate)=0,cdate('1900-01-01'),format(min(Punch_RawDate),'short date')) as GetDate from Tran_DeviceAttRec"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select iif(count(Punch_RawDate)=0,cdate('1900-01-01'),format(max(Punch_RawDate),'short date'))   as GetDate from Tran_DeviceAttRec"
                        End If
                    Case 8, 9
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select iif(count(leave_from)=0,cdate('1900-01-01'),format(min(leave_from),'short date'))  as GetDate from emp_leave_entry"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select iif(count(leave_till)=0,cdate('1900-01-01'),format(max(leave_till),'short date'))  as GetDate from emp_leave_entry"
                        End If
                    Case 10
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "select iif(count(month_date)=0,cdate('1900-01-01'),format(min(month_date),'short date')) as GetDate  from emp_shift_schedule"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "select iif(count(month_date)=0,cdate('1900-01-01'),format(max(month_date),'short date')) as GetDate  from emp_shift_schedule"
                        End If
                    Case 24
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select iif(count(join_date)=0,cdate('1900-01-01'),format(min(join_date),'short date')) as GetDate from employees"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            ' date() is Access's current date, matching the SQL branch's use of
                            ' today for caller 24.
                            SQL = "Select format(date(),'short date') as GetDate"
                        End If
                    Case Else
                End Select
            Else
                Select Case intCaller
                    ' Only this dialect lists caller 6, and it reads att_punchrecdate where the
                    ' SQL branch reads FinalDay_Attendance.
                    Case 0, 1, 2, 3, 6
                        If strMaxMin.ToUpper = "MIN" Then
                            ' Converting to a dd-mm-yyyy string and casting back to Date removes
                            ' the time, and nvl supplies the 1900 fallback when the table is
                            ' empty.
                            SQL = "Select nvl(cast(To_Char(min(att_punchrecdate),'dd-mm-yyyy') as Date),'01-01-1900') as GetDate from Tran_DeviceAttRec"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select nvl(cast(To_Char(Max(att_punchrecdate),'dd-mm-yyyy') as Date),'01-01-1900') as GetDate from Tran_DeviceAttRec"
                        End If
                    Case 8, 9
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select  nvl(cast(To_Char(min(leave_from),'dd-mm-yyyy') as Date),'01-01-1900') as GetDate from emp_leave_entry"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select  nvl(cast(To_Char(max(leave_till),'dd-mm-yyyy') as Date),'01-01-1900') as GetDate from emp_leave_entry"
                        End If
                    Case 10
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select  nvl(cast(To_Char(min(month_date),'dd-mm-yyyy') as Date),'01-01-1900')  as GetDate from emp_shift_schedule"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select nvl(cast(To_Char(max(month_date),'dd-mm-yyyy') as Date),'01-01-1900')  as GetDate from emp_shift_schedule"
                        End If
                    Case 24
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select nvl(cast(To_Char(min(join_date),'dd-mm-yyyy') as Date),'01/01/1900') as GetDate from employees"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            ' sysdate is selected from dual because an Oracle SELECT needs a FROM
                            ' clause.
                            SQL = "Select nvl(cast(To_Char(sysdate,'dd-mm-yyyy') as Date),'01/01/1900') as GetDate from dual"
                        End If
                    Case Else
                End Select
            End If
            ' The table is filled as "Date_Info" but read as "Date_info", which works because
            ' DataSet table lookup ignores case when only one name matches.
            FillDataSet(ds, "Date_Info", strDbtype)
            If ds.Tables("Date_info").Rows.Count > 0 Then
                ' A DBNull result becomes the string "01/01/1900", converted to Date on return. If
                ' no row comes back, the function ends without a Return and yields the default
                ' Date value.
                Return (IIf(IsDBNull(ds.Tables("Date_info").Rows(0).Item("GetDate")) = True, "01/01/1900", ds.Tables("Date_info").Rows(0).Item("GetDate")))
            End If
        Catch ex As Exception
            ' Only the message and the original inner exception are kept, so the stack trace of ex
            ' itself is not carried into the new exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the number of rows with a non-null Dev_Id in Device_info for the given database
    ''' type.
    ''' </summary>
    Public Function Device_Count(Optional ByVal strDbtype As String = "SQL") As Integer
        Try
            Dim ds As New DataSet

                SQL = "Select count(Dev_Id) as Dev_Count from Device_info"

            FillDataSet(ds, "Device", strDbtype)

            ' Val turns the count text into a number, giving 0 for non-numeric text, and CInt
            ' narrows it. Rows(0) relies on a COUNT query always returning one row.
            Return (CInt(Val(ds.Tables("Device").Rows(0).Item("Dev_Count").ToString)))
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
End Class
