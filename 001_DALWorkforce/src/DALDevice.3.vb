' Produces report data for an attendance, leave, payroll and statutory-deduction application as
' one DataSet of named tables, choosing a query by a numeric caller code and up to five condition
' strings. GetReport_DataSet first stretches the To date to 23:59, then branches on strDbtype. For
' SQL Server it escapes apostrophes with QuoteLiteral and builds EXEC or SELECT text. For Access
' it mostly delegates to per-report helpers that take the connection string. For any other value
' it calls Oracle procedures with bound parameters and a ref-cursor output. Every fill assigns
' SQL, calls InitializeCommand, then FillDataSet with the table name that tells results apart
' within the DataSet.
Imports Oracle.DataAccess.Client


Partial Public Class DALDevice
    Inherits DALBase

    ''' <summary>
    ''' Returns the data for report family intCaller. Cond1 to Cond5 either pick a variant within
    ''' the family or carry values forwarded to the procedure, and their meaning changes from case
    ''' to case. strEmpID is always forwarded as one string, never parsed here. No branch has a Case
    ''' Else. When neither the caller code nor the condition matches, the method returns the DataSet
    ''' created at the start with no tables, unless a helper replaced it.
    ''' </summary>
    Public Function GetReport_DataSet(ByVal intCaller As Integer, Optional ByVal strEmpID As String = "", Optional ByVal dtpFrom As DateTime = Nothing, Optional ByVal dtTo As DateTime = Nothing, Optional ByVal Cond1 As String = "", Optional ByVal Cond2 As String = "", Optional ByVal Cond3 As String = "", Optional ByVal Cond4 As String = "", Optional ByVal Cond5 As String = "", Optional ByVal strDbtype As String = "SQL") As DataSet
        Try
            ' Assigning the function name first means every path returns a DataSet. The SQL Server
            ' and Oracle branches add tables to this object. Most Access calls replace it with the
            ' DataSet their helper returns.
            GetReport_DataSet = New DataSet()
            Dim strF As String
            Dim strT As String
            Dim intWork As Integer
            Dim strS() As String
            ' The zero offsets leave dtpFrom at whatever time of day the caller passed, so a date
            ' at midnight starts the range at 00:00 of that day.
            dtpFrom = dtpFrom.AddHours(0)
            dtpFrom = dtpFrom.AddMinutes(0)
            dtpFrom = dtpFrom.AddSeconds(0)
            ' Moves the end of the range to 23:59 of the To day when the caller passes a date at
            ' midnight, so the last day is covered by the formats that carry a time. A To value
            ' that already has a time shifts as well: 10:00 becomes 09:59 on the next day. An
            ' omitted dtTo is DateTime.MinValue and ends up at 23:59 on the first day of year 1.
            dtTo = dtTo.AddHours(23)
            dtTo = dtTo.AddMinutes(59)
            dtTo = dtTo.AddSeconds(0)
            ' strDbtype is upper-cased before comparing, so "sql" also selects this branch.
            ' "ACCESS" selects the Access branch. Every other value, including an empty string,
            ' falls to the Oracle branch at the end.
            If strDbtype.ToUpper = "SQL" Then
                ' Each apostrophe is doubled so the value stays a single literal once it is
                ' spliced between single quotes: it's becomes it''s. The escaped copies exist only
                ' inside this branch; the Access and Oracle branches receive the originals. Cond5
                ' is not escaped, and in this branch it is read only through Convert.ToInt32. The
                ' keywords compared below contain no apostrophes, so matching is unaffected by the
                ' escaping.
                strEmpID = QuoteLiteral(strEmpID)
                Cond1 = QuoteLiteral(Cond1)
                Cond2 = QuoteLiteral(Cond2)
                Cond3 = QuoteLiteral(Cond3)
                Cond4 = QuoteLiteral(Cond4)

                ' Each Case is a report family. Cases whose result needs a table name other than
                ' the one shared at the end of the case fill their own tables and jump to
                ' Exitloop, which skips that shared fill. There is no Case 30, for example, so
                ' caller 30 returns an empty DataSet.
                Select Case intCaller
                    Case 1 'Proc_PresentAbsent
                        ' The match ignores case. PRESENT gives 1005, ONDUTY gives 1006, and
                        ' anything else, including the default empty string, gives 1004. The
                        ' number is spliced unquoted as the last procedure argument.
                        If Cond1.ToUpper = "PRESENT" Then
                            intWork = 1005
                        Else
                            If Cond1.ToUpper = "ONDUTY" Then
                                intWork = 1006
                            Else
                                intWork = 1004
                            End If
                        End If
                        ' The "/" and ":" in these custom format strings are the current culture's
                        ' date and time separators, so the text sent depends on the thread
                        ' culture. A From at midnight yields "MM/dd/yyyy 00:00" and the stretched
                        ' To yields "MM/dd/yyyy 23:59".
                        SQL = "Exec [MySP_PresentAbsent]  '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "', " & intWork.ToString & "  "
                        ' Every fill in this method keeps the same order: assign SQL, call
                        ' InitializeCommand, then call FillDataSet with the table name.
                        InitializeCommand(strDbtype)
                        ' The literal "SQL" is passed here instead of strDbtype. Inside this
                        ' branch the two differ at most in letter case.
                        FillDataSet(GetReport_DataSet, "Present_Absent", "SQL")
                    Case 2 'Proc_PunchReport
                        ' Cond2 is trimmed and upper-cased before matching, so " summary " selects
                        ' the summary procedure. Each GRP code builds exactly the same call as its
                        ' plain counterpart, so nothing here distinguishes them.
                        If Cond2.ToUpper.Trim = "SUMMARY" Or Cond2.ToUpper.Trim = "GRPSUMMARY" Then
                            ' Cond1 must hold an integer. Convert.ToInt32 on the default empty
                            ' string throws FormatException, which the Catch at the end rewraps.
                            ' The converted number is spliced unquoted as the first argument.
                            ' Cond3 and Cond4 follow strEmpID as quoted strings.
                            SQL = "Exec MySP_PunchSummary  " & Convert.ToInt32(Cond1).ToString() & ",'" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "DETAIL" Or Cond2.ToUpper.Trim = "GRPDETAIL" Then
                            SQL = "Exec MySP_PunchDetail  " & Convert.ToInt32(Cond1).ToString() & ",'" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "MATRIX" Or Cond2.ToUpper.Trim = "GRPBYDATE" Then
                            SQL = "Exec MySP_PunchMatrix  " & Convert.ToInt32(Cond1).ToString() & ",'" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "PUNCH_IMAGE" Or Cond2.ToUpper.Trim = "PUNCH_IMAGE_TEMP" Or Cond2.ToUpper.Trim = "PUNCH_IMAGE_TEMP_MANKIND" Then
                            SQL = "Exec MySP_PunchDetail_WithImage  " & Convert.ToInt32(Cond1).ToString() & ",'" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "RAW_PUNCH" Then
                            ' The raw, device-wise and in/out punch reports take no Cond1 number.
                            ' Cond1 is not converted for them, so it may be empty.
                            SQL = "Exec MySP_RawPunchDetail '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "DEVICE_PUNCH" Then
                            SQL = "Exec MySP_DevicewisePunch '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "IN_OUT" Then
                            ' IN_OUT sends only the range and the employee string; Cond3 and Cond4
                            ' are not passed.
                            SQL = "Exec MySP_MultiInOut '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "' "
                        End If

                        InitializeCommand(strDbtype)
                        ' Every punch variant lands in a table named Present_Absent. Callers 1 and
                        ' 25 use the same name, so consumers read the result under that name
                        ' whatever Cond2 was.
                        FillDataSet(GetReport_DataSet, "Present_Absent", strDbtype)
                    Case 3 'Proc_DailyAttendance, Proc_DailyAttendance_Session
                        ' Convert.ToString turns a Nothing Cond4 into an empty string before
                        ' ToUpper, so only HALFDAY, in any case, selects the session procedure.
                        ' The session procedure receives Cond1 to Cond3, while the full-day one
                        ' also receives Cond4. Both format the range with seconds, so the To bound
                        ' is sent as 23:59:00.
                        If Convert.ToString(Cond4).ToUpper = "HALFDAY" Then
                            SQL = "Exec MySP_DailyAttendance_Session '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Cond1 & "','" & Cond2 & "','" & Cond3 & "' "
                        Else
                            SQL = "Exec MySP_DailyAttendance '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Cond1 & "','" & Cond2 & "','" & Cond3 & "','" & Cond4 & "' "
                        End If
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Daily_Attendance", "SQL")

                    ' The monthly salary procedures read only the year and month of dtpFrom. dtTo
                    ' matters only for SAL_MONTHLY, the ex-gratia group and the reimbursement
                    ' group, which take a range. Cond1 is upper-cased for matching only; wherever
                    ' it is forwarded, the caller's original casing is sent.
                    Case 5 'Salary Data
                        If Cond1.ToUpper = "SUMMARY" Then
                            SQL = "Exec [MySP_SalarySummary]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'" & Cond2 & "' "
                        ElseIf Cond1.ToUpper = "PAIDMATRIX" Then
                            SQL = "Exec [MySP_SalaryPaidMatrix]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'" & Cond2 & "' "
                        ElseIf Cond1.ToUpper = "PAID_DTL" Then

                            SQL = "Exec [MySP_SalaryPaidMatrix_Dtl]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'" & Cond2 & "' "
                        ElseIf Cond1.ToUpper = "BRANCH_WISE_MATRIX" Or Cond1.ToUpper = "DEPT_WISE_MATRIX" Or Cond1.ToUpper = "COMP_WISE_MATRIX" Or Cond1.ToUpper = "BANK_TRANSFER" Then
                            ' One procedure serves four report codes, so Cond1 itself is passed as
                            ' the last argument to tell them apart. Year and month are quoted here
                            ' and appear as bare numbers: month 3 is sent as '3', not '03'.
                            SQL = "Exec [sp_Salary_BranchDeptWise]  '" & strEmpID & "','" & Cond2 & "','" & dtpFrom.Date.Year & "','" & dtpFrom.Date.Month & "','" & Cond1 & "' "
                        ElseIf Cond1.ToUpper = "EMP_WISE_SAL_STATEMENT" Then
                            SQL = "Exec [sp_Emp_Salary_Statement]  '" & strEmpID & "','" & Cond2 & "','" & dtpFrom.Date.Year & "','" & dtpFrom.Date.Month & "' "
                        ElseIf Cond1.ToUpper = "SAL_MONTHLY" Then
                            SQL = "Exec [sp_Salary_MonthWise]  '" & strEmpID & "','" & Cond2 & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "' "
                        ElseIf Cond1.ToUpper = "EX-GRATIA" Or Cond1.ToUpper = "GRATUITY_DETAILS" Or Cond1.ToUpper = "ARREAR_DETAILS" Or Cond1.ToUpper = "LEAVE_ENCASH" Then
                            SQL = "Exec [MySp_ExGratiaGratuity_Paid]  '" & strEmpID & "','" & Cond2 & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & Cond1 & "' "
                        ElseIf Cond1.ToUpper = "SAL_VARIANCE" Then
                            ' SAL_VARIANCE and the reimbursement codes need table names other than
                            ' Salary_Report. They fill those tables here and jump to Exitloop,
                            ' skipping the shared fill at the end of this case.
                            SQL = "exec sp_SalaryVariance '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & " "
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Emp_info_PaySlip", strDbtype)
                            GoTo Exitloop
                        ElseIf Cond1.ToUpper = "CLAIMREIMB" Or Cond1.ToUpper = "PAIDREIMB" Then
                            ' CLAIMREIMB and PAIDREIMB share one procedure, which receives Cond1
                            ' to tell them apart. Because .Date is used, only the day part of each
                            ' bound is sent.
                            SQL = "exec sp_PayReimbDetail  '" & dtpFrom.Date.ToString("MM/dd/yyyy") & "', '" & dtTo.Date.ToString("MM/dd/yyyy") & "','" & strEmpID & "','" & Cond1 & "' "
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Dt_LoanAdvance", strDbtype)
                            GoTo Exitloop
                        End If
                        ' This is the shared fill for every salary code that did not jump, and its
                        ' result goes into Salary_Report.
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)

                    ' The pay slip runs four procedures in sequence, each into its own table of
                    ' the same DataSet: Emp_info_PaySlip, Emp_att_summary, Emp_Earning and
                    ' Emp_Deduction. Each gets its own SQL and InitializeCommand. Only the year
                    ' and month of dtpFrom choose the period. Cond2 goes to the slip, earning and
                    ' deduction procedures, and Cond3 only to the slip.
                    Case 4
                        SQL = "exec MySP_PaySlip '" & strEmpID & "', " & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'" & Cond2 & "','" & Cond3 & "'   "
                        InitializeCommand(strDbtype)
                        FillDataSet(GetReport_DataSet, "Emp_info_PaySlip", strDbtype)
                        SQL = "Exec [MySP_EmpAttSummary]  " & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'" & strEmpID & "' "
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Emp_att_summary", strDbtype)
                        SQL = "Exec [MySP_EmpEarningPaySlip]  " & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'" & strEmpID & "','" & Cond2 & "'  "
                        InitializeCommand(strDbtype)
                        FillDataSet(GetReport_DataSet, "Emp_Earning", strDbtype)
                        SQL = "Exec [MySP_EmpDedPaySlip]  " & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'" & strEmpID & "','" & Cond2 & "'  "
                        InitializeCommand(strDbtype)
                        FillDataSet(GetReport_DataSet, "Emp_Deduction", strDbtype)
                    Case 6
                        ' Cond1 is matched case-sensitively here, with no ToUpper, so callers must
                        ' send the exact upper-case codes. The timing, percentage and summary
                        ' procedures also receive Cond1 so that one procedure can serve several
                        ' codes. For example, EARLY_ARR and LATE_DEP both call
                        ' MySP_PerformanceReg_Timing and differ only in that last argument.
                        If Cond1 = "SUMMARY" Then
                            SQL = "exec [MySP_MonthlySummary] '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "

                        ElseIf Cond1 = "DETAIL" Then
                            SQL = "exec [MySP_MonthlyDetail] '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "

                        ElseIf Cond1 = "MROLL" Then
                            SQL = "exec MySP_MusterRoll '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "

                        ElseIf Cond1 = "FORM25" Then
                            SQL = "exec [MySP_MusterForm_25] '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "

                        ElseIf Cond1 = "PR" Then
                            SQL = "exec [MySP_PerformanceReg]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "

                        ElseIf Cond1 = "PRS" Then
                            SQL = "exec [MySP_PerformanceReg_Summary]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "

                        ElseIf Cond1 = "EARLY_ARR" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "

                        ElseIf Cond1 = "LATE_ARR" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "

                        ElseIf Cond1 = "EARLY_DEP" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "

                        ElseIf Cond1 = "LATE_DEP" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "

                        ElseIf Cond1 = "OVERTIME" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "

                        ElseIf Cond1 = "ABSENT" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "E" Then
                            SQL = "exec [MySP_Performance_Percentage]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "

                        ElseIf Cond1 = "D" Then
                            SQL = "exec [MySP_Performance_Percentage]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "

                        ElseIf Cond1 = "EARLY_DEP_SUMM" Then
                            SQL = "exec [MySP_PerformanceReg_TimingSummery]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "

                        ElseIf Cond1 = "OVERTIME_SUMM" Then
                            SQL = "exec [MySP_PerformanceReg_TimingSummery]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "

                        ElseIf Cond1 = "EARLY_ARR_SUMM" Then
                            SQL = "exec [MySP_PerformanceReg_TimingSummery]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "

                        ElseIf Cond1 = "LATE_OVERSTAY" Then
                            SQL = "exec [MySP_PerformanceReg_TimingSummery]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "SHIFTWISEATT" Then
                            SQL = "exec [MySP_Performance_Shift]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "'"
                        ElseIf Cond1 = "TOTAL_LOSS" Then
                            SQL = "exec [MySP_PerformanceReg_TimingSummery]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "FORM12" Then
                            ' FORM12 needs two tables: the summary goes into Emp_Info_PaySlip and
                            ' the detail into Salary_Report. It fills both here and jumps past the
                            ' shared table selection below.
                            SQL = "exec [MySP_Form_12_Summary]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                            InitializeCommand("SQL")
                            FillDataSet(GetReport_DataSet, "Emp_Info_PaySlip", "SQL")
                            SQL = "exec [MySP_Form_12_Detail]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                            InitializeCommand("SQL")
                            FillDataSet(GetReport_DataSet, "Salary_Report", "SQL")
                            GoTo Exitloop

                        ElseIf Cond1 = "SUMMARY_FORMAT" Then
                            SQL = "exec [MySP_MonthlySummary_cust] '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        End If
                        ' One InitializeCommand serves all single-table codes, and the table name
                        ' is then chosen from the code. A Cond1 that matches none of the groups
                        ' below runs no fill, so the DataSet comes back without tables.
                        InitializeCommand("SQL")
                        ' The table follows the procedure family. Register, muster and plain
                        ' timing codes go to Salary_Report. E, D and SHIFTWISEATT go to
                        ' Dt_Percentage, and the three _SUMM codes go to Dt_Summery. LATE_OVERSTAY
                        ' and TOTAL_LOSS go to Dt_Late_Overstay, even though TOTAL_LOSS shares the
                        ' summary procedure with the _SUMM codes.
                        If Cond1 = "SUMMARY" Or Cond1 = "DETAIL" Or Cond1 = "MROLL" Or Cond1 = "FORM25" Or Cond1 = "PR" Or Cond1 = "EARLY_ARR" Or Cond1 = "LATE_ARR" Or Cond1 = "EARLY_DEP" Or Cond1 = "LATE_DEP" Or Cond1 = "OVERTIME" Or Cond1 = "ABSENT" Or Cond1 = "PRS" Or Cond1 = "SUMMARY_FORMAT" Then
                            FillDataSet(GetReport_DataSet, "Salary_Report", "SQL")
                        ElseIf Cond1 = "E" Or Cond1 = "D" Or Cond1 = "SHIFTWISEATT" Then
                            FillDataSet(GetReport_DataSet, "Dt_Percentage", "SQL")
                        ElseIf Cond1 = "EARLY_DEP_SUMM" Or Cond1 = "OVERTIME_SUMM" Or Cond1 = "EARLY_ARR_SUMM" Then
                            FillDataSet(GetReport_DataSet, "Dt_Summery", "SQL")
                        ElseIf Cond1 = "LATE_OVERSTAY" Or Cond1 = "TOTAL_LOSS" Then
                            FillDataSet(GetReport_DataSet, "Dt_Late_Overstay", "SQL")
                        End If

                    Case 7
                        ' Cond1 is passed directly as the second argument of the employee list
                        ' procedure.
                        SQL = "exec MySP_EmployeeInfoList '" & strEmpID & "','" & Cond1 & "' "
                        InitializeCommand(strDbtype)
                        FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)

                    Case 8
                        ' Leave dates are written as year-month-day without zero padding: day 5 of
                        ' month 3 becomes YYYY-3-5. No time is included, so the 23:59 added
                        ' earlier is dropped. Cond2 and then strEmpID follow the two dates.
                        If Cond1 = "LEAVECARD" Then
                            SQL = "exec sp_Leave_Detail_Summary '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "'"

                        ElseIf Cond1 = "PREVIOUSTAKEN" Then
                            ' PREVIOUSTAKEN and DETAIL pass Cond4 as the fifth argument. The
                            ' matrix, current-balance, encash and backup codes pass Cond3 in that
                            ' position.
                            SQL = "exec sp_Leave_Previous '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond4 & "'"

                        ElseIf Cond1 = "DETAIL" Then
                            SQL = "exec sp_Leave_Detail '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond4 & "'"

                        ElseIf Cond1 = "YEARLYMATRIX" Then
                            SQL = "exec sp_Leave_Detail_Matrix '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond3 & "'"

                        ElseIf Cond1 = "MATRIX" Then
                            SQL = "exec sp_Leave_Detail_Matrix '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond3 & "'"

                        ElseIf Cond1 = "LEAVEREGISTER" Then
                            ' Cond3 carries two employee strings separated by a comma. The part
                            ' before the first comma goes to sp_Leave_Detail and the part after it
                            ' to sp_Leave_Previous: "A,B" gives strS(0) = "A" and strS(1) = "B".
                            ' Without a comma strS has one element, and strS(1) throws
                            ' IndexOutOfRangeException. With more commas, only the first two
                            ' pieces are used.
                            strS = Cond3.Split(",")
                            SQL = "exec sp_Leave_Detail '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strS(0) & "','" & Cond4 & "'"
                            InitializeCommand("SQL")
                            ' The detail rows go into Emp_Leave_Detail and the previous-leave rows
                            ' into Emp_Leave. The jump then skips the shared Emp_Leave fill, which
                            ' would otherwise run the last SQL again into Emp_Leave.
                            FillDataSet(GetReport_DataSet, "Emp_Leave_Detail", "SQL")
                            SQL = "exec sp_Leave_Previous '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strS(1) & "','" & Cond4 & "'"
                            InitializeCommand("SQL")
                            FillDataSet(GetReport_DataSet, "Emp_Leave", "SQL")
                            GoTo Exitloop

                        ElseIf Cond1 = "CURRENTBALANCE" Then
                            SQL = "exec MySp_Leave_Detail_Currentbalance '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond3 & "'"

                        ElseIf Cond1 = "LEAVEENCASH" Then
                            SQL = "exec MySp_Leave_Encash_Detail '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond3 & "'"

                        ElseIf Cond1 = "LEAVEBACKUPEMP" Then
                            SQL = "exec MySp_Leave_BackupEmp_Detail '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond3 & "'"
                        End If
                        ' This is the shared fill for the remaining leave codes, and all of them
                        ' land in Emp_Leave.
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Emp_Leave", "SQL")

                    Case 9
                        If Cond1 = "YEARLYMATRIX" Then
                            ' The OD summary and detail take only the range and the employee
                            ' string. The parentheses only group the date concatenation and do not
                            ' change the text.
                            SQL = "exec sp_OD_Leave_Summary '" & (dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString) & "','" & (dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day) & "','" & strEmpID & "'"

                        ElseIf Cond1 = "OD_DETAIL" Then
                            SQL = "exec sp_OD_Leave_Detail '" & (dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString) & "','" & (dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day) & "','" & strEmpID & "'"

                        End If
                        InitializeCommand(strDbtype)
                        FillDataSet(GetReport_DataSet, "Emp_Leave", strDbtype)

                    Case 10
                        ' The shift schedule sends dates without a time, so the range is whole
                        ' days from dtpFrom to dtTo.
                        SQL = "Exec MySP_EmpShiftSchedule '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "'"
                        InitializeCommand(strDbtype)
                        FillDataSet(GetReport_DataSet, "Shift_Schedule", strDbtype)

                    Case 11
                        ' The general registers are fixed SELECT statements that use no caller
                        ' input, except the fallback, which passes Cond1 to sp_Get_Master. Every
                        ' result goes into one table named Master.
                        If Cond1 = "BRANCH" Then
                            ' The address column joins addressL1, addressL2, city, state, pin code
                            ' and country. Each CASE adds its part without a separator when all
                            ' earlier parts have zero length, and with ", " (or "-" for the pin
                            ' code) when the part itself is non-empty. Example: empty address
                            ' lines with city X and state Y give " X, Y", where the leading space
                            ' comes from space(1).
                            SQL = "select isnull(a.id,0) id,isnull(a.name,'') name, isnull(a.branch_phoneno,'') branch_phoneno,isnull(a.branch_mobileno,'') branch_mobileno,isnull(a.branch_email,'') branch_email, isnull(a.addressL1,'') + space(1) + isnull(a.addressL2,'') + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0) then isnull(b.name,'') when datalength(b.name)>0 then ', ' + isnull(b.name,'') else '' end + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0) then isnull(c.name,'') when datalength(c.name)>0 then ', ' + isnull(c.name,'') else '' end + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0 and datalength(c.name)=0) then isnull(a.pin_code,'') when datalength(a.pin_code)>0 then '-' + isnull(a.pin_code,'') else '' end + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0 and datalength(c.name)=0 and datalength(a.pin_code)=0) then isnull(d.name,'') when datalength(d.name)>0 then ', ' + isnull(d.name,'') else '' end address, isnull(a.remarks,'') remarks,isnull(a.addressL1,'') addressL1, isnull(a.addressL2,'') addressL2, isnull(d.name,'') country_id,isnull(c.name,'') state_id,isnull(b.name,'') city_id,isnull(a.pin_code,'') pin_code from branch_master a left outer join country_state_city b on a.city_id=b.id and b.tag_type='city' left outer join country_state_city c on a.state_id=c.id and c.tag_type='state' left outer join country_state_city d on a.country_id=d.id and d.tag_type='country' order by name"

                        ElseIf Cond1 = "SHIFTMASTER" Then
                            ' Shift start and end are shown as hh:mm:ss text (style 108). A
                            ' shift_status of N is shown as Night Shift, and every other value as
                            ' Day Shift. Rows with ids 101, 102 and 103 are left out.
                            SQL = "Select isnull(id,0) as id,isnull(name,'') as name,isnull(disp_name,'') as disp_name ,convert(varchar,shift_start,108)as shift_start,convert(varchar,shift_end,108)as shift_end,isnull(shift_minute,0) as shift_minute ,isnull(expected_minute,0) as expected_minute,isnull(totalbreak_no,0) as totalbreak_no ,apply_month,case shift_status when 'N' then 'Night Shift' else 'Day Shift' end as shift_status from shift_master where id not in(101,102,103) order by name"

                        ElseIf Cond1 = "SHIFTGROUP" Then
                            ' The join yields one row per assignment in grp_master_assign.
                            ' DISTINCT collapses rows that repeat with identical values, and
                            ' datename shows applicable_month as the month name.
                            SQL = "Select distinct isnull(id,0) as id, isnull(name,'') as name, isnull(disp_name,'') as disp_name,datename(mm,applicable_month)as applicable_month from emp_common_master a inner join  grp_master_assign b on a.id=b.grp_id and a.tag_type='SHIFTGROUP' order by  name"

                        ElseIf Cond1 = "ROSTERMASTER" Then
                            ' Start and end dates become dd/mm/yyyy text through style 103. Each
                            ' roster is joined to its category and to its shift group, which is
                            ' the emp_common_master row tagged shiftgroup.
                            SQL = "select distinct a.id,a.name,b.name as category_name,c.name as shift_grp_name,pattern_type,convert(varchar,start_date,103)start_date,convert(varchar,end_date,103)end_date,b.applicable_date,isnull(a.first_weekly_off,'') as first_weekly_off ,isnull(a.second_weekly_off,'') as second_weekly_off,isnull(on_days,'') as on_days,isnull(days_status,'') as days_status  from roster_master a inner join category_master_tra b on a.category_id=b.id inner join emp_common_master c on c.tag_type='shiftgroup' and c.id=a.shift_grp_id order by name"

                        ElseIf Cond1 = "COUNTRY" Then
                            SQL = "Select isnull(id,0) as id, isnull(name,'') as name,isnull(remarks,'') remarks from country_state_city where tag_type='COUNTRY' order by  name"

                        ElseIf Cond1 = "STATE" Then
                            SQL = "Select isnull(a.id,0) as id, isnull(a.name,'') as name, isnull(b.name,'') country, isnull(a.remarks,'') remarks from country_state_city a inner join country_state_city b on a.parent_id=b.id where a.tag_type='STATE' order by name"

                        ElseIf Cond1 = "CITY" Then
                            SQL = "Select isnull(a.id,0) as id, isnull(a.name,'') as name, isnull(a.pin_code,'') pin_code,isnull(a.std_code,'') std_code, isnull(b.name,'') state, isnull(c.name,'') country, isnull(a.remarks,'') remarks from country_state_city a inner join country_state_city b on a.parent_id=b.id inner join country_state_city c on b.parent_id=c.id where a.tag_type='CITY' order by name"

                        ElseIf Cond1 = "EMPGROUP" Then
                            ' A NULL applicable_date is shown as 01/01/1900 after the style 103
                            ' conversion, and missing weekly offs are shown as None.
                            SQL = "select distinct isnull(id,0) id,isnull(name,'') name, convert(varchar, isnull(applicable_date,'01/01/1900'),103) applicable_date, isnull(first_weekly_off,'None') first_weekly_off, isnull(second_weekly_off,'None') second_weekly_off, isnull(remarks,'') remarks from category_master_tra order by name"

                        ElseIf Cond1 = "COMPANY" Then
                            ' The company address is assembled like the branch one, but space(1)
                            ' is placed between every part whether or not that part is present.
                            ' user_name falls back to Any when no login row matches user_id.
                            SQL = "select a.id,isnull(code,'') code, isnull(company_nm,'')name,isnull(addressL1,'') + space(1) + isnull(addressL2,'') + space(1) + case when datalength(city_nm)>0 then ', ' + isnull(city_nm,'') else '' end + space(1) + case when datalength(state_nm)>0 then ', ' + isnull(state_nm,'') else '' end + space(1) + case when datalength(pin_code)>0 then '- ' + isnull(pin_code,'') else '' end + space(1) + case when datalength(country_nm)>0 then ', ' + isnull(country_nm,'') else '' end as address, isnull(addressL1,'') addressL1,isnull(addressL2,'') addressL2,isnull(country_nm,'') country_nm,isnull(state_nm,'')state_nm,isnull(city_nm,'')city_nm,isnull(pin_code,'') pin_code, isnull(phone_no,'')branch_phoneno ,isnull(email_id,'')branch_email,isnull(website,'')website,isnull(tin_no,'') tin_no, isnull(pan_no,'') pan_no, isnull(comp_tag,'') comp_tag, isnull(user_id,0) user_id, isnull(b.login_name,'Any') user_name  from company_detail a left outer join login_info b on a.user_id=b.id order by code"
                        ElseIf Cond1 = "EMPGROUPWITHRULE" Then
                            SQL = "select distinct isnull(a.id,0) group_id,isnull(a.name,'')name,convert(varchar, isnull(a.applicable_date,'01/01/1900'),103) applicable_date, isnull(a.first_weekly_off,'None') first_weekly_off, isnull(a.second_weekly_off,'None') second_weekly_off, isnull(a.remarks,'') remarks,a.rule_name as [rules],isnull(a.time_value,0)timevalue,isnull(a.deduct_value,0) deductvalue,a.rule_id as ID from category_master_tra a where a.applied=1 order by name,id"
                        ElseIf Cond1 = "RULES" Then
                            SQL = "select  isnull(name,'')name,isnull(time_value,0) as timevalue,isnull(deduct_value,0) as deductvalue,id from category_rules order by id"
                        ElseIf Cond1 = "PAY GROUP MASTER REPORT" Then
                            ' Each pay-group row labels its allowance Earning when tag_type is E
                            ' and Deduction otherwise. app_date is shown as the first three
                            ' letters of the month name, a slash, and the year.
                            SQL = "select a.id,ISNULL(a.grp_name,'') as grp_name,remarks=case when b.tag_type='E'then 'Earning' else 'Deduction'end ,CONVERT(varchar(3), DATENAME(MM, app_date ))+'/'+DATENAME(YY, app_date ) as app_date,isnull(a.amount,0) as amount,ISNULL(b.name,'') as name,isnull(b.calculation_base,'') as calculation_base, ISNULL(b.calculation_style,'') as calculation_style from paygroup_master as a left outer join allowance_master as b on a.alw_id=b.id order by id"
                        ElseIf Cond1 = "SLAB MASTER REPORT" Then
                            ' The right outer join keeps every slab_master_tra row, so a band
                            ' without a matching master row still appears with empty master
                            ' fields.
                            SQL = "select  a.id,ISNULL(a.name,'') name,isnull(a.max_amt,0) max_amt,ISNULL(a.calc_mode,'') calc_mode,isnull(a.calc_type,'') calc_type,ISNULL(a.ded_type,'') ded_type,isnull(a.formula_txt,'') formula_txt,ISNULL(b.min_salary,0) min_salary,ISNULL(b.max_salary,0) max_salary,ISNULL(b.per_amt,0) per_amt,isnull(b.ded_amt,0) ded_amt from slab_master as a right outer join  slab_master_tra as b on a.id=b.master_id  order by id"
                        ElseIf Cond1 = "NOMINATION REPORT" Then
                            ' row_num makes numeric employee codes sort by value. They are
                            ' left-padded with zeros to 49 characters, so code 9 becomes 48 zeros
                            ' then 9 and sorts before code 10, which becomes 47 zeros then 10.
                            ' Non-numeric codes are kept as they are, cut to 49 characters.
                            ' Nominee and guardian names, e-mails and phones are joined with " / "
                            ' when the guardian part is present.
                            SQL = "select isnull(b.employee_id,0) as employee_id,ISNULL(b.employee_code,0) AS employee_code , ISNULL(b.card_no,0) card_no,ISNULL(b.employee_fname,'')+' '+isnull(b.employee_lname,'')  Employee_name,isnull(a.name_n,'')+ case when datalength(a.name_g)>0 then' / ' else '' end +isnull(a.name_g,'') nominee_name,isnull(a.pf_per,0)  pf_per,isnull(a.esic_per,0) esic_per,isnull(a.pension_per,0) pension_per,isnull(a.email_n ,0)+  case when datalength (a.email_g)>0 then ' / ' else  '' end+isnull(a.email_g,'')contact_email,ISNULL(a.phone_no_n,'')+ case when DATALENGTH (a.phone_no_g)>0 then ' / ' else '' end+ISNULL(a.phone_no_g,'') contact_no,case when a.add_n ='' then d.name else a.add_n +' , '+d.name  end +case when DATALENGTH (d.name )>0 then ' , ' else '' end+ ISNULL(e.name,'')+case when DATALENGTH (f.name)>0  then ' , ' else '' end +isnull(f.name,'')+case when  DATALENGTH (a.pin_code_n )>0 then ' , ' else '' end+ISNULL(a.pin_code_n ,'')+ case when DATALENGTH(a.add_g )>0 Or datalength(i.name)>0 or (j.name )>0 or (k.name )>0 or (a.pin_code_g)>0 then ' / ' else '' end+isnull(a.add_g,'')+ case when datalength (a.add_g)>0 then ' , ' else '' end +isnull(i.name,'')+case when DATALENGTH (i.name)>0 then ' , ' else '' end+ISNULL(j.name,'')+case when DATALENGTH (j.name)>0  then ' , ' else '' end +isnull(k.name,'')+case when  DATALENGTH (k.name)>0 then ' , ' else '' end+ISNULL(a.pin_code_g ,'') as [address],isnull(c.name,'') relationship, (Case When IsNumeric(b.employee_code)=1 then Right(Replicate('0',50)+b.employee_code,49) else Left(b.employee_code + Replicate('',50),49) end) as row_num  from emp_nomination as a inner join employees as b  on a.emp_id=b.employee_id  left outer join emp_common_master as c on a.relationship_id=c.id and c.tag_type='RELATIONSHIP'  left outer join  country_state_city as d  on d.id=a.city_id_n and d.tag_type = 'city' left outer join country_state_city as e on e.id=a.state_id_n and e.tag_type = 'state'left outer join  country_state_city as f on f.id=a.country_id_n and f.tag_type = 'country'  left outer join  country_state_city  as i on i.id=a.city_id_g  and i.tag_type = 'city' left outer join country_state_city as j on j.id=a.state_id_g and j.tag_type = 'state' left outer join country_state_city as k on k.id=a.country_id_g and k.tag_type = 'country' order by row_num"
                        ElseIf Cond1 = "BONUS REPORT" Then
                            ' The bonus, overtime, bank, PF and ESIC configuration queries read
                            ' their settings tables directly. Their applicable dates are shown as
                            ' a three-letter month and the year.
                            SQL = "Select isnull(a.bon_id,0) as bon_id,isnull(a.bon_name,0) as bon_name,isnull(a.min_workdays,0) as min_workdays,isnull(a.bon_calcmode,0) as bon_calcmode,isnull(a.if_perc,0) as if_perc,isnull(a.wages_bon,0) as wages_bon,isnull(a.max_bon_amnt,0) as max_bon_amnt,convert(varchar(3),DATENAME(MM,app_date))+'/'+DATENAME(YY,app_date ) app_date from bonus_setting a"
                        ElseIf Cond1 = "OT CONFRIGURATION" Then
                            SQL = "Select isnull(ot_id,0) as ot_id,isnull(ot_name,0) as ot_name,convert(varchar(3),DATENAME(m,app_date))+'/'+DATENAME(YY,app_date) as app_date ,isnull(calc_mode,0) as calc_mode,isnull(pay_rate,0) as pay_rate,isnull(max_ot_alwd,0) as max_ot_alwd,isnull(round_off,0) as round_off,isnull(round_type,0) as round_type,isnull(formula,0) as formula  from ot_config"
                        ElseIf Cond1 = "BANK MASTER REPORT" Then
                            SQL = "Select isnull(a.id,0) as id, isnull(bank_name,'') as bank_name, isnull(disp_name,'') disp_name, isnull(ifsc_code,'') as ifsc_code,isnull(account_no,'') account_no,isnull(bank_add,'')+case when datalength (a.bank_add)>0 then ',' else '' end+isnull(b.name,'')+ case when datalength(b.name )>0 then ',' else '' end+isnull(c.name,'')+case when datalength(c.name)>0 then ',' else '' end+isnull(a.pin_code,'')+case when datalength(a.pin_code )>0 then ','  else '' end+isnull(d.name,'') as bank_address,isnull(bank_phone_no,'')+ case when datalength(bank_phone_no )>0 then ' / ' else '' end+isnull(bank_email,'') bank_phoneno,isnull(bank_website,'') bank_website,isnull(contact_name,'') contact_name,isnull(contact_mobile_no,'')+ case when datalength(contact_mobile_no )>0 then ' / ' else '' end+isnull(contact_email,'') contact_no from Bank_Master a left outer join country_state_city b on a.city_id=b.id and b.tag_type='city' left outer join country_state_city c on a.state_id=c.id and c.tag_type='state' left outer join country_state_city d on a.country_id=d.id and d.tag_type='country' order by id"
                        ElseIf Cond1 = "PF REPORT" Then
                            SQL = "Select isnull(a.pf_name,0) as pf_name,convert(varchar(3),DATENAME(mm,pf_appldate))+'/'+DATENAME (YY,pf_appldate )  pf_appldate,isnull(a.pf_office,0) as pf_office,isnull(a.pension_wages,0) as pension_wages,isnull(a.pension_amount,0) as pension_amount,isnull(a.ac01,0) as ac01,isnull(a.ac10,0) as ac10,isnull(a.ac2,0) ac2,isnull(a.emplr_contr,0) as emplr_contr,isnull(a.ac21,0) as ac21,isnull(a.ac22,0) as ac22,isnull(a.pf_roundoff,0) as pf_roundoff,isnull(a.wages_ac21,0) as wages_ac21,isnull(a.ac2_amt_base,0) as ac2_amt_base,isnull(a.ac22_amt_base,0) as ac22_amt_base,isnull(a.pf_emp_wages,0) as pf_emp_wages,isnull(a.pf_employer_wages,0) as pf_employer_wages,isnull(a.PF_FORM12A_DATA,'')PF_FORM12A_DATA from pf_setting as a"
                        ElseIf Cond1 = "ESIC REPORT" Then
                            SQL = "select  isnull(esic_name,0) as esic_name,convert(varchar(3),DATENAME(mm,app_date))+'/'+DATENAME (YY,app_date ) app_date,isnull(esic_wageslimit,0) as esic_wageslimit,isnull(employee_contr,0) as employee_contr,isnull(roundoff_ee,0) as roundoff_ee,isnull(employer_contr,0) as employer_contr,isnull(roundoff_er,0) as roundoff_er from  esic_config "

                        Else
                            ' Any other Cond1 is forwarded to sp_Get_Master as the only argument.
                            SQL = "exec sp_Get_Master '" & Cond1 & "'"
                        End If
                        InitializeCommand(strDbtype)
                        FillDataSet(GetReport_DataSet, "Master", strDbtype)

                    Case 12, 13, 14
                        ' Callers 12, 13 and 14 share Sp_memo and pass intCaller itself, so the
                        ' procedure can tell the three apart. Cond2 must parse as an integer. The
                        ' dates carry no time.
                        SQL = "Exec Sp_memo '" & strEmpID & "','" & Convert.ToInt32(Cond2) & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & intCaller & "'"
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Template", "SQL")
                    Case 15, 16, 17
                        ' This is the memo call plus Cond5, which must also parse as an integer.
                        ' The default empty string makes Convert.ToInt32 throw FormatException.
                        SQL = "Exec Sp_memoCon '" & strEmpID & "','" & Convert.ToInt32(Cond2) & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & intCaller & "','" & Convert.ToInt32(Cond5) & "'"
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Template", "SQL")
                    Case 18, 19, 20 'Employee Wise Trend Graph
                        ' The trend-graph callers 18 to 20 pass intCaller and the integer Cond2
                        ' after the range, so one procedure serves all three.
                        SQL = "Exec Sp_ConReport '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & intCaller & "','" & Convert.ToInt32(Cond2) & "'"
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Template", "SQL")
                    Case 21, 22 'Over Time Register
                        ' Cond2 goes to the procedure and also picks the table: TOTAL_LOSS fills
                        ' TimeLoss_Daily, and any other value fills Salary_Report.
                        SQL = "exec [MySP_OverTime_Register]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & Cond2 & "'"
                        InitializeCommand("SQL")
                        If Cond2 = "TOTAL_LOSS" Then
                            FillDataSet(GetReport_DataSet, "TimeLoss_Daily", "SQL")
                        Else
                            FillDataSet(GetReport_DataSet, "Salary_Report", "SQL")
                        End If
                    Case 23
                        ' The argument order differs from the other calls. The integer Cond2 comes
                        ' first, then Cond4 where most procedures take the employee string, then
                        ' the range, then Cond1; strEmpID is not used. With String operands, +
                        ' concatenates just like &.
                        SQL = "Exec SP_DailyAttendanceGraph " + Convert.ToInt32(Cond2).ToString() + ",'" + Cond4 + "','" + dtpFrom.ToString("MM/dd/yyyy") + "','" + dtTo.ToString("MM/dd/yyyy") + "','" + Cond1 + "' "
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "DAILYPERFORMANCEGRAPH", "SQL")
                    Case 24
                        ' LEFT_DATE and JOIN_DATE are matched in any case, and Cond1 is then
                        ' forwarded with the casing the caller sent.
                        If Cond1.ToUpper = "LEFT_DATE" Or Cond1.ToUpper = "JOIN_DATE" Then
                            SQL = "exec sp_Employees_Left_Join '" & Cond1 & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & strEmpID & "' "
                        End If
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Emp_Info_PaySlip", "SQL")
                    Case 25
                        ' Only the three listed codes build the GetImageData call. The result
                        ' shares the Present_Absent table name with the punch reports.
                        If Cond1 = "IMAGEDATA" Or Cond1 = "ALL" Or Cond1 = "WITHOUTIMAGE" Then
                            SQL = "exec [GetImageData]  '" & strEmpID & "', '" & Cond1 & "' "
                        End If
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Present_Absent", "SQL")
                    Case 26
                        ' Unlike caller 24, this case does not check Cond1. Cond1 goes straight to
                        ' the procedure ahead of the range, which is formatted with seconds.
                        SQL = "exec sp_Emp_Working_Left '" & Cond1 & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & strEmpID & "' "
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Emp_Info_PaySlip", "SQL")
                    Case 27
                        ' The employee count takes no dates; only Cond1 and the employee string
                        ' are sent.
                        SQL = "exec sp_Employee_Count '" & Cond1 & "','" & strEmpID & "' "
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Emp_Info_PaySlip", "SQL")
                    Case 28
                        Dim strLOANADVANCEPAYMENT As String = String.Empty
                        Dim strLOANADVANCETYPE As String = String.Empty
                        ' Cond2 is a two-letter code. A first letter of A gives ADVANCEPAYMENT and
                        ' L gives LOANPAYMENT, and the second letter S, O or D becomes the type.
                        ' For example, LO sends LOANPAYMENT and O, and AD sends ADVANCEPAYMENT and
                        ' D.
                        If Cond2 = "AS" Or Cond2 = "AO" Or Cond2 = "LS" Or Cond2 = "LO" Or Cond2 = "AD" Or Cond2 = "LD" Then
                            If Cond2 = "AS" Or Cond2 = "AO" Or Cond2 = "AD" Then
                                strLOANADVANCEPAYMENT = "ADVANCEPAYMENT"
                            Else
                                strLOANADVANCEPAYMENT = "LOANPAYMENT"
                            End If
                            If Cond2 = "AS" Or Cond2 = "LS" Then
                                strLOANADVANCETYPE = "S"
                            ElseIf Cond2 = "AO" Or Cond2 = "LO" Then
                                strLOANADVANCETYPE = "O"
                            ElseIf Cond2 = "AD" Or Cond2 = "LD" Then
                                strLOANADVANCETYPE = "D"
                            End If
                            SQL = "exec Sp_LoanAdvance_Report '" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & strEmpID & "' , '" & strLOANADVANCEPAYMENT & "','" & strLOANADVANCETYPE & "' "
                        End If

                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Dt_LoanAdvance", "SQL")

                    Case 29
                        ' PF codes: PF, BPF and DPF are matched case-sensitively, and the rest
                        ' through ToUpper. Every sub-branch fills its own table, so nothing runs
                        ' after this If.
                        If Cond2 = "PF" Or Cond2 = "BPF" Or Cond2 = "DPF" Then
                            SQL = "exec [sp_Pf_Report] '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & Cond2 & "' "
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Dt_Pf_Report", strDbtype)
                        ElseIf Cond2.ToUpper = "PF_FORM6A" Then
                            ' Form 6A runs the same procedure twice with a different last
                            ' argument. PF_FORM6A fills Salary_Report, then EMP_D fills
                            ' Dt_Pf_Report.
                            SQL = "exec [sp_pf_from6A] '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','PF_FORM6A'"
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)
                            SQL = "exec [sp_pf_from6A] '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','EMP_D'"
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Dt_Pf_Report", strDbtype)
                        ElseIf Cond2.ToUpper = "PF_FORM2" Then
                            ' Forms 2, 11 and 9 send empty strings for both dates, so their result
                            ' depends only on the employee string and the form code.
                            SQL = "exec [sp_pf_from6A] '" & strEmpID & "','','','PF_FORM2'"
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)
                        ElseIf Cond2.ToUpper = "PF_FORM11" Or Cond2.ToUpper = "PF_FORM9" Then
                            SQL = "exec [sp_pf_from6A] '" & strEmpID & "','','','" & Cond2 & "'"
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Dt_Pf_Report", strDbtype)
                        ElseIf Cond2.ToUpper = "PF_ER" Or Cond2.ToUpper = "BRANCH_WISE" Or Cond2.ToUpper = "DEPT_WISE" Or Cond2.ToUpper = "FORM3A" Or Cond2.ToUpper = "BRANCH_C" Or Cond2.ToUpper = "DEPT_C" Then
                            SQL = "exec [sp_pf_from6A] '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & Cond2 & "' "
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Dt_Pf_Report", strDbtype)
                        ElseIf Cond2.ToUpper = "PF CHALLAN" Or Cond2.ToUpper = "PF_R1" Or Cond2.ToUpper = "PF_BES" Or Cond2.ToUpper = "PF_DES" Or Cond2.ToUpper = "PF_FORM5" Or Cond2.ToUpper = "PF_FORM10" Or Cond2.ToUpper = "PF_FORM12A" Then
                            ' The challan and return codes send the month before the year, the
                            ' reverse of the other monthly calls in this method.
                            SQL = "exec [sp_pfchallan_report] '" & strEmpID & "'," & dtpFrom.Date.Month & ", " & dtpFrom.Date.Year & " ,'" & Cond2 & "' "
                            InitializeCommand("SQL")
                            FillDataSet(GetReport_DataSet, "Dt_Pf_Report", strDbtype)
                        ElseIf Cond1.ToUpper = "EMPLOYEEDATA" Or Cond1.ToUpper = "EPF_KYC" Or Cond1.ToUpper = "FORM10 DATA" Or Cond1.ToUpper = "FORM10_LEFT" Or Cond1.ToUpper = "ANNEX2" Or Cond1.ToUpper = "FORM_05" Then
                            If Cond1.ToUpper = "FORM_05" Then
                                SQL = "Exec [sp_Pf_EReturn]  '" & strEmpID & "','" & Cond1 & "','" & dtpFrom.ToString("MM/dd/yyyy") & "' "
                            Else
                                SQL = "Exec [sp_Pf_EReturn]  '" & strEmpID & "','" & Cond1 & "' "
                            End If
                            InitializeCommand("SQL")
                            FillDataSet(GetReport_DataSet, "Dt_Pf_Report", strDbtype)
                        End If

                    Case 31
                        ' The ESIC codes map to the short codes sent to sp_EsicRptMonthly:
                        ' EMP_ESIC to E, DEPT_ESIC to D, BRANCH_ESIC to B, COMP_ESIC to C, and
                        ' ESIC_CHALLAN to ESIC. ESIC_RETURN is passed through as the caller wrote
                        ' it.
                        If Cond1.ToUpper = "EMP_ESIC" Then
                            SQL = "Exec [sp_EsicRptMonthly]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'E' "
                        ElseIf Cond1.ToUpper = "ESIC_RETURN" Then
                            SQL = "Exec [sp_EsicRptMonthly]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'" & Cond1 & "' "
                        ElseIf Cond1.ToUpper = "DEPT_ESIC" Then
                            SQL = "Exec [sp_EsicRptMonthly]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'D' "
                        ElseIf Cond1.ToUpper = "BRANCH_ESIC" Then
                            SQL = "Exec [sp_EsicRptMonthly]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'B' "
                        ElseIf Cond1.ToUpper = "COMP_ESIC" Then
                            SQL = "Exec [sp_EsicRptMonthly]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'C' "
                        ElseIf Cond1.ToUpper = "ESIC_CHALLAN" Then
                            SQL = "Exec [sp_EsicRptMonthly]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & ",'ESIC' "
                        ElseIf Cond1.ToUpper = "ESIC_FORM3" Or Cond1.ToUpper = "ESIC_FORM53" Then
                            ' ESIC_FORM3 and ESIC_FORM53 both send ESIC_FORM3, so they receive the
                            ' same data.
                            SQL = "Exec [sp_EmpEsicDetails]  '" & strEmpID & "','ESIC_FORM3' "
                        ElseIf Cond1.ToUpper = "ESIC_FORM7" Then
                            SQL = "Exec [sp_Esic_Form7]  '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "' "
                        ElseIf Cond1.ToUpper = "ESIC_FORM1" Or Cond1.ToUpper = "ESIC_FORM2" Or Cond1.ToUpper = "ESIC_CARD" Then
                            ' Forms 1 and 2 and the card send only the employee string.
                            SQL = "Exec [sp_EmpEsicDetails]  '" & strEmpID & "' "
                        ElseIf Cond1.ToUpper = "ESIC_FORM5" Then
                            ' Form 5 takes two result sets from one procedure. FORM5_M fills
                            ' Salary_Report, and FORM5_E fills Daily_Attendance. The jump then
                            ' skips the shared Salary_Report fill below.
                            SQL = "Exec [sp_EmpEsicDetails]  '" & strEmpID & "','FORM5_M','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "' "
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)
                            SQL = "Exec [sp_EmpEsicDetails]  '" & strEmpID & "','FORM5_E','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "' "
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Daily_Attendance", strDbtype)
                            GoTo Exitloop
                        End If
                        ' This is the shared fill for the remaining ESIC codes. InitializeCommand
                        ' gets the literal "SQL" while FillDataSet gets strDbtype; both name the
                        ' SQL type here.
                        InitializeCommand("SQL")
                        FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)

                    Case 32
                        If Cond2 = "EMP_WISE" Or Cond2 = "BRANCH_WISE" Or Cond2 = "DEPT_WISE" Or Cond2 = "EMP_SUMMARY" Or Cond2 = "PT_CHALLAN" Then
                            ' These dates use dashes (MM-dd-yyyy) rather than the slash format
                            ' used elsewhere. A code outside the list runs nothing and leaves the
                            ' DataSet empty.
                            SQL = "exec [sp_PT_Report] '" & strEmpID & "','" & dtpFrom.ToString("MM-dd-yyyy") & "','" & dtTo.ToString("MM-dd-yyyy") & "','" & Cond2 & "'"
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Dt_Pf_Report", strDbtype)
                        End If
                    Case 33
                        ' Codes ending in _D call the transfer detail procedure, and the second
                        ' list calls the summary procedure. Both fill Daily_Attendance.
                        If Cond2 = "BRANCH_EMPTRAN_D" Or Cond2 = "COMP_EMPTRAN_D" Or Cond2 = "DEPT_EMPTRAN_D" Or Cond2 = "DESGN_EMPTRAN_D" Or Cond2 = "GRADE_EMPTRAN_D" Or Cond2 = "EMPGRP_EMPTRAN_D" Or Cond2 = "HOLIDAY_EMPTRAN_D" Or Cond2 = "SHIFT_EMPTRAN_D" Or Cond2 = "LEAVE_EMPTRAN_D" Then
                            SQL = "exec [Sp_EmpTransfer_Report]'" & strEmpID & "','" & dtpFrom.ToString("MM-dd-yyyy") & "','" & dtTo.ToString("MM-dd-yyyy") & "','" & Cond2 & "'"
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Daily_Attendance", strDbtype)
                        ElseIf Cond2 = "BRANCH_EMPTRAN" Or Cond2 = "COMP_EMPTRAN" Or Cond2 = "DEPT_EMPTRAN" Or Cond2 = "GRADE_EMPTRAN" Or Cond2 = "HOLIDAY_EMPTRAN" Or Cond2 = "DESIGN_EMPTRAN" Or Cond2 = "EMPGRP_EMPTRAN" Or Cond2 = "SHIFTGRP_EMPTRAN" Or Cond2 = "LEAVEGRP_EMPTRAN" Then
                            SQL = "exec [Sp_EmpTransfer_Summary]'" & strEmpID & "','" & dtpFrom.ToString("MM-dd-yyyy") & "','" & dtTo.ToString("MM-dd-yyyy") & "','" & Cond2 & "'"
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Daily_Attendance", strDbtype)
                        End If

                    Case 34
                        If Cond2 = "IN_OUT_TEMP_IMAGE" Or Cond2 = "IN_OUT_TEMP" Then
                            ' From is sent as a date only, while To keeps its time, so the 23:59
                            ' set at the top reaches the procedure as 23:59:00.
                            SQL = "Exec uspGetEmpTempReport '" & dtpFrom.ToString("yyyy-MM-dd") & "','" & dtTo.ToString("yyyy-MM-dd HH:mm:ss") & "','" & Cond2 & "','" & strEmpID & "'"
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Daily_Attendance", strDbtype)
                        End If
                End Select

' Jump target for cases that fill their own tables. It sits after End Select inside the SQL Server
' branch, so reaching it ends the strDbtype If and returns the DataSet as filled.
Exitloop:
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                ' Most Access cases call a helper with strConstring and let its DataSet replace
                ' the empty one. Callers 1 to 3, 8, 18 to 22 and the salary codes pass .Date,
                ' which drops the 23:59 set earlier; the other helpers get the full DateTime
                ' values. Callers 28, 29 and 31 to 33 have no entry here.
                Select Case intCaller
                    Case 1 'Proc_PresentAbsent
                        GetReport_DataSet = MySP_PresentAbsent(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, strDbtype)

                    Case 2
                        ' Six punch codes are handled here; PUNCH_IMAGE_TEMP_MANKIND and IN_OUT
                        ' have no entry. Cond1 goes through CInt, which throws on an empty or
                        ' non-numeric string.
                        If Cond2.ToUpper.Trim = "SUMMARY" Or Cond2.ToUpper.Trim = "GRPSUMMARY" Then
                            GetReport_DataSet = MySP_PunchSummary(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, CInt(Cond1), Cond3, Cond4, strDbtype)

                        ElseIf Cond2.ToUpper.Trim = "DETAIL" Or Cond2.ToUpper.Trim = "GRPDETAIL" Then
                            GetReport_DataSet = MySP_PunchDetail(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, CInt(Cond1), Cond3, Cond4, strDbtype)

                        ElseIf Cond2.ToUpper.Trim = "MATRIX" Or Cond2.ToUpper.Trim = "GRPBYDATE" Then
                            GetReport_DataSet = MySP_PunchMatrix(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, CInt(Cond1), Cond3, Cond4, strDbtype)

                        ElseIf Cond2.ToUpper.Trim = "PUNCH_IMAGE" Or Cond2.ToUpper.Trim = "PUNCH_IMAGE_TEMP" Then
                            GetReport_DataSet = MySP_PunchDetail_WithImage(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, CInt(Cond1), Cond3, Cond4, strDbtype)

                        ElseIf Cond2.ToUpper.Trim = "RAW_PUNCH" Then
                            ' The raw and device-wise helpers also receive CInt(Cond1) in this
                            ' branch, so Cond1 must be numeric here even though the SQL Server
                            ' calls omit it.
                            GetReport_DataSet = MySP_RawPunchDetail(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, CInt(Cond1), Cond3, Cond4, strDbtype)

                        ElseIf Cond2.ToUpper.Trim = "DEVICE_PUNCH" Then
                            GetReport_DataSet = MySP_DevicewisePunch(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, CInt(Cond1), Cond3, Cond4, strDbtype)

                        End If
                    Case 3 'Proc_DailyAttendance, Proc_DailyAttendance_Session
                        ' Both attendance helpers receive all four conditions in this branch. The
                        ' HALFDAY test alone picks the session variant.
                        If Cond4.ToUpper = "HALFDAY" Then
                            GetReport_DataSet = MySP_DailyAttendance_Session(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, Cond2, Cond3, Cond4, strDbtype)
                        Else
                            GetReport_DataSet = MySP_DailyAttendance(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, Cond2, Cond3, Cond4, strDbtype)
                        End If

                    ' The overtime register forwards Cond2 to the helper, the same value the SQL
                    ' Server branch uses to choose between TimeLoss_Daily and Salary_Report.
                    Case 21, 22 'Over Time Register
                        GetReport_DataSet = MySP_OverTime_Register(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond2, strDbtype)

                    Case 18, 19, 20 'Employee Wise Trend Graph
                        ' The trend graph passes intCaller and the integer Cond2, with the range
                        ' cut to whole days.
                        GetReport_DataSet = Sp_ConReport(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, intCaller, Convert.ToInt32(Cond2), strDbtype)

                    Case 26 ' joining/relieving
                        ' Here Cond1 comes before the employee string, and the dates keep their
                        ' time.
                        GetReport_DataSet = sp_Emp_Working_Left(strConstring, Cond1, strEmpID, dtpFrom, dtTo, strDbtype)

                    Case 27
                        GetReport_DataSet = sp_Employee_Count(strConstring, Cond1, strEmpID, strDbtype)

                    Case 24 ' joining/relieving

                        If Cond1.ToUpper = "LEFT_DATE" Or Cond1.ToUpper = "JOIN_DATE" Then
                            GetReport_DataSet = sp_Employees_Left_Join(strConstring, Cond1, strEmpID, dtpFrom, dtTo, strDbtype)
                        End If

                    Case 12, 13, 14 'memo

                        ' The memo and confirmation helpers take the integer Cond2 and the caller
                        ' code, mirroring the SQL Server calls. Confirmation also takes the
                        ' integer Cond5.
                        GetReport_DataSet = sp_memo(strConstring, strEmpID, Convert.ToInt32(Cond2), dtpFrom, dtTo, intCaller, strDbtype)

                    Case 15, 16, 17 'memo Confirmation
                        GetReport_DataSet = sp_memoCon(strConstring, strEmpID, Convert.ToInt32(Cond2), dtpFrom, dtTo, intCaller, Convert.ToInt32(Cond5), strDbtype)
                    Case 23
                        ' Cond4 is passed in the second position, matching the SQL Server graph
                        ' call. strEmpID is not used.
                        GetReport_DataSet = SP_DailyAttendanceGraph(strConstring, Convert.ToInt32(Cond2), Cond4, dtpFrom, dtTo, Cond1, strDbtype)

                    Case 25
                        If Cond1 = "IMAGEDATA" Or Cond1 = "ALL" Or Cond1 = "WITHOUTIMAGE" Then
                            GetReport_DataSet = GetImageData(strConstring, Cond1, strEmpID, strDbtype)
                        End If

                    Case 34
                        If Cond2 = "IN_OUT_TEMP_IMAGE" Or Cond2 = "IN_OUT_TEMP" Then
                            GetReport_DataSet = uspGetEmpTempReport(strConstring, strEmpID, dtpFrom, dtTo, Cond2, strDbtype)
                        End If

                    Case 4
                        ' Only the year and month of dtpFrom are passed. The Cond2 and Cond3 that
                        ' the SQL Server pay slip uses are not forwarded.
                        GetReport_DataSet = MySP_PaySlip(strConstring, strEmpID, dtpFrom.Date.Year, dtpFrom.Date.Month, strDbtype)

                    Case 7 'Registation Form
                        GetReport_DataSet = MySP_EmployeeInfoList(strConstring, strEmpID, Cond1, strDbtype)

                    Case 10
                        GetReport_DataSet = MySP_EmpShiftSchedule(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)

                    ' The Access register queries use Jet SQL. iif(isnull(x),d,x) replaces NULLs,
                    ' switch(test,value,...,true,default) takes the place of CASE, and trim
                    ' removes padding. Like the SQL Server ones, they run through
                    ' InitializeCommand and FillDataSet into Master.
                    Case 11
                        If Cond1 = "BRANCH" Then
                            ' The address is assembled as in the SQL Server branch, with len in
                            ' place of datalength. The joins are nested in parentheses because Jet
                            ' requires that form when a query has more than one join.
                            SQL = "select iif(isnull(a.id),0,a.id) as id,trim(iif(isnull(a.name),'',a.name)) as name,trim (iif(isnull(a.branch_phoneno),'',a.branch_phoneno) )as branch_phoneno,trim(iif(isnull(a.branch_mobileno),'',a.branch_mobileno)) as branch_mobileno,trim(iif(isnull(a.branch_email),'',a.branch_email)) as branch_email,trim(iif( isnull(a.addressL1),'',a.addressL1) + space(1) +iif( isnull(a.addressL2),'',a.addressL2) + switch ((len(a.addressL1)=0 and len(a.addressL2)= 0) ,iif(isnull(b.name),'',b.name) , len(b.name)>0 ,', ' + iif(isnull(b.name),'',b.name),true,'')  + switch ( (len(a.addressL1)=0 and (len(a.addressL2)= 0) and (len(b.name)=0)) ,iif( isnull(c.name),'',c.name) , len(c.name)>0 , ', ' + iif(isnull(c.name),'',c.name) ,true, '')+ switch ((len(a.addressL1)=0 and len(a.addressL2)= 0 and len(b.name)=0 and len(c.name)=0) ,iif(isnull(a.pin_code),'',a.pin_code) , len(a.pin_code)>0 , '-' + iif(isnull(a.pin_code),'',a.pin_code) , true,'') + switch ((len(a.addressL1)=0 and len(a.addressL2)= 0 and len(b.name)=0 and len(c.name)=0 and len(a.pin_code)=0) ,iif(isnull(d.name),'',d.name) ,len(d.name)>0 , ', ' + iif(isnull(d.name),'',d.name) ,true,'')) as address, trim(iif(isnull(a.remarks),'',a.remarks)) as remarks,trim(iif(isnull(a.addressL1),'',a.addressL1)) as  addressL1,trim( iif(isnull(a.addressL2),'',a.addressL2)) as  addressL2,trim(iif( isnull(d.name),'',d.name)) as  country_id,trim(iif(isnull(c.name),'',c.name)) as  state_id,trim(iif(isnull(b.name),'',b.name)) as city_id,trim(iif(isnull(a.pin_code),'',a.pin_code) )as pin_code from(( branch_master a left  join country_state_city b on (a.city_id=b.id and b.tag_type='city')) left  join country_state_city c on (a.state_id=c.id and c.tag_type='state')) left  join country_state_city d on (a.country_id=d.id and d.tag_type='country') order by trim(iif(isnull(a.name),'',a.name))"

                        ElseIf Cond1 = "SHIFTMASTER" Then
                            SQL = "Select iif(isnull(id),0,id) as id,trim( iif(isnull(name),'',name)) as name,trim(iif( isnull(disp_name),'',disp_name)) as disp_name ,format(shift_start,'short date') as shift_start,format(shift_end,'short date')as shift_end,iif(isnull(shift_minute),0,shift_minute) as shift_minute ,iif(isnull(expected_minute),0,expected_minute) as expected_minute,iif(isnull(totalbreak_no),0,totalbreak_no) as totalbreak_no ,apply_month,switch( shift_status = 'N' , 'Night Shift' ,true ,'Day Shift' ) as shift_status from shift_master where id not in(101,102,103) order by trim( iif(isnull(name),'',name) )"

                        ElseIf Cond1 = "SHIFTGROUP" Then
                            ' format with 'mmmm' gives the full month name, matching datename(mm)
                            ' in the SQL Server query.
                            SQL = "Select distinct iif(isnull(id),0,id) as id, trim( iif(isnull(name),'',name)) as name,trim( iif(isnull(disp_name),'',disp_name)) as disp_name,format(applicable_month,'mmmm')as applicable_month from emp_common_master a inner join  grp_master_assign b on (a.id=b.grp_id and a.tag_type='SHIFTGROUP' ) order by trim( iif(isnull(name),'',name) )"

                        ElseIf Cond1 = "ROSTERMASTER" Then
                            SQL = "select distinct a.id,trim(a.name) as name,trim(b.name) as category_name,trim(c.name) as shift_grp_name,trim(pattern_type),format(start_date,'short date') as start_date,format(end_date,'short date') as end_date,b.applicable_date,trim(iif(isnull(a.first_weekly_off),'',a.first_weekly_off) ) as first_weekly_off ,trim(iif(isnull(a.second_weekly_off),'',a.second_weekly_off)) as second_weekly_off,iif(isnull(on_days),'',on_days) as on_days,trim(iif(isnull(days_status),'',days_status) )as days_status  from (roster_master a inner join category_master_tra b on a.category_id=b.id )inner join emp_common_master c on (c.tag_type='shiftgroup' and c.id=a.shift_grp_id ) order by trim(a.name)"

                        ElseIf Cond1 = "COUNTRY" Then
                            SQL = "Select iif(isnull(id),0,id) as id, trim(iif(isnull(name),'',name)) as name, trim( iif(isnull(remarks),'',remarks) ) as remarks from country_state_city where tag_type='COUNTRY' order by trim(iif(isnull(name),'',name))"

                        ElseIf Cond1 = "STATE" Then
                            SQL = "Select iif(isnull(a.id),0,a.id) as id, trim( iif( isnull(a.name),'',a.name)) as name,  trim(iif( isnull(b.name),'',b.name) )as country, trim( iif( isnull(a.remarks),'',a.remarks)) as remarks from country_state_city a inner join country_state_city b on a.parent_id=b.id where a.tag_type='STATE' order by trim(iif(isnull(a.name),'',a.name))"

                        ElseIf Cond1 = "CITY" Then
                            SQL = "Select iif(isnull(a.id),0,a.id) as id, trim( iif( isnull(a.name),'',a.name) ) as name, trim(iif( isnull(a.pin_code),'',a.pin_code) ) as pin_code, trim (iif( isnull(a.std_code),'',a.std_code)) as std_code, trim( iif(isnull(b.name),'',b.name)) as state, trim( iif( isnull(c.name),'',c.name) ) as country ,trim( iif( isnull(a.remarks),'',a.remarks) ) as remarks from ( country_state_city a inner join country_state_city b on a.parent_id=b.id ) inner join country_state_city c on b.parent_id=c.id where a.tag_type='CITY' order by trim(iif(isnull(a.name),'',a.name))"

                        ElseIf Cond1 = "EMPGROUP" Then
                            ' A NULL applicable_date is replaced with the text 1900-01-01 before
                            ' formatting. This query has no ORDER BY clause.
                            SQL = "select distinct iif(isnull(id),0,id) as id, trim( iif( isnull(name),'',name)) as name, format( iif(isnull(applicable_date),'1900-01-01',applicable_date),'short date') as  applicable_date, trim( iif( isnull(first_weekly_off),'None',first_weekly_off) ) as first_weekly_off,     trim(iif(isnull(second_weekly_off),'None',second_weekly_off) ) as second_weekly_off, trim( iif( isnull(remarks),'',remarks) ) as remarks from category_master_tra"

                        ElseIf Cond1 = "COMPANY" Then
                            SQL = "select a.id, trim( iif( isnull(code),'',code)) as code, trim( iif(isnull(company_nm),'',company_nm)  ) as name, trim( iif( isnull(addressL1),'',addressL1) + space(1) + iif( isnull(addressL2),'',addressL2) + space(1) + switch ( len(city_nm)>0 , ', ' +  iif( isnull(city_nm),'',city_nm) ,true, '' ) + space(1) + switch( len(state_nm)>0 , ', ' + iif( isnull(state_nm),'',state_nm) ,true, '' ) + space(1) + switch( len(pin_code)>0 , '- ' + iif( isnull(pin_code),'',pin_code) ,true ,'' ) + space(1) + switch ( len(country_nm)>0 , ', ' + iif( isnull(country_nm),'',country_nm) ,true, '' ) ) as address, trim( iif( isnull(addressL1),'',addressL1) ) as addressL1, trim( iif( isnull(addressL2),'',addressL2) ) as addressL2, trim( iif( isnull(country_nm),'',country_nm)) as country_nm, trim( iif( isnull(state_nm),'',state_nm ) )as state_nm, trim (iif( isnull(city_nm),'',city_nm) )as city_nm, trim( iif( isnull(pin_code),'',pin_code) ) as pin_code, trim (iif( isnull(phone_no),'',phone_no)) as branch_phoneno ,trim( iif( isnull(email_id),'',email_id) ) as branch_email,trim(  iif(isnull(website),'',website) ) as  website,trim(iif(isnull(tin_no),'',tin_no)) as tin_no,trim( iif(isnull(pan_no),'',pan_no) )as pan_no,trim( iif(isnull(comp_tag),'',comp_tag) ) as comp_tag, iif( isnull(user_id),0,user_id) as user_id,trim( iif(isnull(b.login_name),'Any',b.login_name)) as user_name  from company_detail a left  join login_info b on a.user_id=b.id order by trim( iif( isnull(code),'',code))"

                        ElseIf Cond1 = "EMPGROUPWITHRULE" Then
                            SQL = "select distinct a.id as group_id, trim( iif(isnull(a.name),'',a.name) ) as name, format( iif(isnull(a.applicable_date),'1900-01-01',a.applicable_date),'short date') as  applicable_date, trim( iif( isnull(a.first_weekly_off),'None',a.first_weekly_off) )as first_weekly_off, trim( iif(isnull(a.second_weekly_off),'None',a.second_weekly_off) )as  second_weekly_off,trim( iif(isnull(a.remarks),'',a.remarks) ) as remarks, trim(a.rule_name) as rules, iif(isnull(a.time_value),0,a.time_value) as timevalue,trim( iif(isnull(a.deduct_value),0,a.deduct_value) ) as deductvalue,a.rule_id as ID from category_master_tra a where a.applied=1 order by trim( iif(isnull(a.name),'',a.name) ),a.rule_id"

                        ElseIf Cond1 = "RULES" Then
                            ' cint(ID) makes both the returned ID and the sort numeric.
                            SQL = "select cint(ID) as ID,trim( iif( isnull(name),'',name) ) as name,iif(isnull(time_value),0,time_value) as timevalue, trim( iif( isnull(deduct_value),0,deduct_value) ) as deductvalue from category_rules order by cint(ID)"

                        Else
                            ' Any other code uses the sp_Get_Master helper, which returns its own
                            ' DataSet. The jump to ExitAccess keeps the shared Master fill below
                            ' from running.
                            GetReport_DataSet = sp_Get_Master(strConstring, Cond1, strDbtype)
                            GoTo ExitAccess


                        End If
                        ' This is the shared fill for the listed register queries, all of which go
                        ' into Master.
                        InitializeCommand(strDbtype)
                        FillDataSet(GetReport_DataSet, "Master", strDbtype)
                    Case 8
                        If Cond1 = "LEAVECARD" Then
                            GetReport_DataSet = sp_Leave_Detail_Summary(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, strDbtype)
                        ElseIf Cond1 = "PREVIOUSTAKEN" Then
                            ' PREVIOUSTAKEN passes Cond3 and the literal ACCESS as the database
                            ' type, where the SQL Server call passes Cond4.
                            GetReport_DataSet = sp_Leave_Previous(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, Cond3, "ACCESS")
                        ElseIf Cond1 = "DETAIL" Then
                            GetReport_DataSet = sp_Leave_Detail(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, Cond3, strDbtype)

                        ElseIf Cond1 = "YEARLYMATRIX" Then
                            ' YEARLYMATRIX and MATRIX call the same helper with the same
                            ' arguments.
                            GetReport_DataSet = sp_Leave_Detail_Matrix(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, Cond3, strDbtype)

                        ElseIf Cond1 = "MATRIX" Then
                            GetReport_DataSet = sp_Leave_Detail_Matrix(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, Cond3, strDbtype)

                        ElseIf Cond1 = "LEAVEREGISTER" Then
                            ' Cond3 holds two employee strings split at the comma, as in the SQL
                            ' Server branch, and strS(1) throws when there is no comma. The whole
                            ' unsplit Cond3 is also passed as the sixth argument.
                            strS = Cond3.Split(",")
                            Dim dsLeave As DataSet
                            dsLeave = New DataSet()
                            dsLeave = sp_Leave_Detail(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strS(0), Cond3, strDbtype)
                            ' Copy gives a detached table, which is needed because a DataTable can
                            ' belong to only one DataSet. The table is added and then renamed from
                            ' Emp_Leave to Emp_Leave_Detail before the next Emp_Leave copy
                            ' arrives. Table names must be unique in a DataSet, so adding the
                            ' second copy first would throw DuplicateNameException.
                            GetReport_DataSet.Tables.Add(dsLeave.Tables("Emp_Leave").Copy)
                            GetReport_DataSet.Tables("Emp_Leave").TableName = "Emp_Leave_Detail"
                            ' The previous-leave table keeps the name Emp_Leave, matching the
                            ' table names of the SQL Server LEAVEREGISTER path.
                            GetReport_DataSet.Tables.Add(sp_Leave_Previous(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strS(1), Cond3, strDbtype).Tables("Emp_Leave").Copy)
                        ElseIf Cond1 = "CURRENTBALANCE" Then
                            ' The current balance takes only the employee string; the range and
                            ' Cond2 are not sent.
                            GetReport_DataSet = MySp_Leave_Detail_Currentbalance(strConstring, strEmpID, strDbtype)
                        ElseIf Cond1 = "LEAVEBACKUPEMP" Then
                            GetReport_DataSet = MySp_Leave_BackupEmp_Detail(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, strDbtype)
                        Else
                            InitializeCommand("SQL")
                            FillDataSet(GetReport_DataSet, "Emp_Leave", "SQL")
                        End If
                    Case 9
                        If Cond1 = "YEARLYMATRIX" Then
                            GetReport_DataSet = sp_OD_Leave_Summary(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                        ElseIf Cond1 = "OD_DETAIL" Then
                            GetReport_DataSet = sp_OD_Leave_Detail(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                        Else
                            InitializeCommand(strDbtype)
                            FillDataSet(GetReport_DataSet, "Emp_Leave", strDbtype)
                        End If
                    ' Access handles the SUMMARY, PAIDMATRIX and RATEMATRIX salary codes. Any
                    ' other code leaves the empty DataSet.
                    Case 5 'Salary

                        If Cond1.ToUpper = "SUMMARY" Then
                            ' These helpers take the year and month before the employee string.
                            GetReport_DataSet = MySP_SalarySummary(strConstring, dtpFrom.Date.Year, dtpFrom.Date.Month, strEmpID, strDbtype)

                        ElseIf Cond1.ToUpper = "PAIDMATRIX" Then
                            GetReport_DataSet = MySP_SalaryPaidMatrix(strConstring, dtpFrom.Date.Year, dtpFrom.Date.Month, strEmpID, strDbtype)

                        ElseIf Cond1.ToUpper = "RATEMATRIX" Then
                            GetReport_DataSet = MySP_SalaryRateMatrix(strConstring, dtpFrom.Date.Year, dtpFrom.Date.Month, strEmpID, strDbtype)
                        End If

                    ' Each monthly code calls its own helper. The timing, percentage and summary
                    ' helpers also receive Cond1, so one helper serves several codes, as on SQL
                    ' Server.
                    Case 6 'Monthly

                        If Cond1 = "SUMMARY" Then
                            GetReport_DataSet = MySP_MonthlySummary(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)

                        ElseIf Cond1 = "DETAIL" Then
                            GetReport_DataSet = MySP_MonthlyDetail(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)

                        ElseIf Cond1 = "MROLL" Then
                            GetReport_DataSet = MySP_MusterRoll(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)

                        ElseIf Cond1 = "FORM25" Then
                            GetReport_DataSet = MySP_MusterForm_25(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)

                        ElseIf Cond1 = "PR" Then
                            GetReport_DataSet = MySP_PerformanceReg(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)

                        ElseIf Cond1 = "PRS" Then
                            GetReport_DataSet = MySP_PerformanceReg_Summary(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)

                        ElseIf Cond1 = "EARLY_ARR" Then
                            GetReport_DataSet = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)

                        ElseIf Cond1 = "LATE_ARR" Then
                            GetReport_DataSet = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)

                        ElseIf Cond1 = "EARLY_DEP" Then
                            GetReport_DataSet = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)

                        ElseIf Cond1 = "LATE_DEP" Then
                            GetReport_DataSet = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)

                        ElseIf Cond1 = "OVERTIME" Then
                            GetReport_DataSet = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)

                        ElseIf Cond1 = "ABSENT" Then
                            GetReport_DataSet = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                        ElseIf Cond1 = "E" Then
                            GetReport_DataSet = MySP_Performance_Percentage(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                        ElseIf Cond1 = "D" Then
                            GetReport_DataSet = MySP_Performance_Percentage(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                        ElseIf Cond1 = "EARLY_DEP_SUMM" Then
                            GetReport_DataSet = MySP_PerformanceReg_TimingSummery(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)

                        ElseIf Cond1 = "OVERTIME_SUMM" Then
                            GetReport_DataSet = MySP_PerformanceReg_TimingSummery(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)

                        ElseIf Cond1 = "EARLY_ARR_SUMM" Then
                            GetReport_DataSet = MySP_PerformanceReg_TimingSummery(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)

                        ElseIf Cond1 = "LATE_OVERSTAY" Then
                            GetReport_DataSet = MySP_PerformanceReg_TimingSummery(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                        ElseIf Cond1 = "SHIFTWISEATT" Then
                            GetReport_DataSet = MySP_Performance_Shift(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                        ElseIf Cond1 = "TOTAL_LOSS" Then
                            GetReport_DataSet = MySP_PerformanceReg_TimingSummery(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                        ElseIf Cond1 = "FORM12" Then
                            ' Cond2 carries two employee strings separated by a comma. The first
                            ' goes to the Form 12 summary and the second to the detail: "A,B"
                            ' sends A, then B. Without a comma, str(1) throws
                            ' IndexOutOfRangeException.
                            Dim str() As String
                            str = Cond2.Split(",")
                            Dim ds As DataSet
                            ds = New DataSet()
                            ds = MySP_Form_12_Summary(strConstring, str(0), dtpFrom, dtTo, strDbtype)
                            ' The summary helper's Dt_Percentage table is copied in and renamed
                            ' Emp_Info_PaySlip, the name the SQL Server FORM12 path uses. The
                            ' detail's Salary_Report copy is added after the rename.
                            GetReport_DataSet.Tables.Add(ds.Tables("Dt_Percentage").Copy)
                            GetReport_DataSet.Tables("Dt_Percentage").TableName = "Emp_Info_PaySlip"
                            GetReport_DataSet.Tables.Add(MySP_Form_12_Detail(strConstring, str(1), dtpFrom, dtTo, strDbtype).Tables("Salary_Report").Copy)

                        Else
                            ' Every code listed in the tests below is already handled by an
                            ' earlier ElseIf. An unknown Cond1 therefore runs none of these fills,
                            ' and the DataSet stays empty.
                            InitializeCommand("SQL")
                            If Cond1 = "SUMMARY" Or Cond1 = "DETAIL" Or Cond1 = "MROLL" Or Cond1 = "FORM25" Or Cond1 = "PR" Or Cond1 = "EARLY_ARR" Or Cond1 = "LATE_ARR" Or Cond1 = "EARLY_DEP" Or Cond1 = "LATE_DEP" Or Cond1 = "OVERTIME" Or Cond1 = "ABSENT" Or Cond1 = "PRS" Then
                                FillDataSet(GetReport_DataSet, "Salary_Report", "SQL")
                            ElseIf Cond1 = "E" Or Cond1 = "D" Or Cond1 = "SHIFTWISEATT" Then
                                FillDataSet(GetReport_DataSet, "Dt_Percentage", "SQL")
                            ElseIf Cond1 = "EARLY_DEP_SUMM" Or Cond1 = "OVERTIME_SUMM" Or Cond1 = "EARLY_ARR_SUMM" Then
                                FillDataSet(GetReport_DataSet, "Dt_Summery", "SQL")
                            ElseIf Cond1 = "LATE_OVERSTAY" Or Cond1 = "TOTAL_LOSS" Then
                                FillDataSet(GetReport_DataSet, "Dt_Late_Overstay", "SQL")
                            End If
                        End If
                End Select
' Jump target for the sp_Get_Master path of caller 11, ending the Access branch.
ExitAccess:

            Else
                ' On the Oracle path the range is sent as day-month-year text without padding: day
                ' 5 of month 3 gives 5-3-YYYY. These strings are bound to parameters typed
                ' OracleDbType.Date. No time is included, so the 23:59 on dtTo is not sent.
                strF = dtpFrom.Day.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Year.ToString
                strT = dtTo.Day.ToString & "-" & dtTo.Month.ToString & "-" & dtTo.Year.ToString
                ' Each case sets SQL to a procedure name, calls InitializeCommand, adds its input
                ' parameters in a fixed sequence, and adds the RefCursor output :strCur last. The
                ' rows read through that cursor fill the named table. Any added or removed
                ' parameter must keep that sequence.
                Select Case intCaller
                    Case 1 'Proc_PresentAbsent
                        ' This is the same 1004/1005/1006 mapping as the SQL Server branch, bound
                        ' here as an Int32 parameter instead of being spliced into text.
                        If Cond1.ToUpper = "PRESENT" Then
                            intWork = 1005
                        Else
                            If Cond1.ToUpper = "ONDUTY" Then
                                intWork = 1006
                            Else
                                intWork = 1004
                            End If
                        End If
                        SQL = "MySP_PresentAbsent"
                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                        AddParameter(":strTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                        AddParameter(":intWork_id", OracleDbType.Int32, 32, intWork, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Present_Absent", strDbtype)
                    Case 2 'Proc_PunchReport
                        ' Only the plain PUNCH_IMAGE code is recognised here; the _TEMP variants
                        ' and IN_OUT are not.
                        If Cond2.ToUpper.Trim = "SUMMARY" Or Cond2.ToUpper.Trim = "GRPSUMMARY" Then
                            SQL = "MySP_PunchSummary"
                        ElseIf Cond2.ToUpper.Trim = "DETAIL" Or Cond2.ToUpper.Trim = "GRPDETAIL" Then
                            SQL = "MySP_PunchDetail"
                        ElseIf Cond2.ToUpper.Trim = "MATRIX" Or Cond2.ToUpper.Trim = "GRPBYDATE" Then
                            SQL = "MySP_PunchMatrix "
                        ElseIf Cond2.ToUpper.Trim = "PUNCH_IMAGE" Then
                            SQL = "MySP_PunchDetail_WithImage"
                        ElseIf Cond2.ToUpper.Trim = "RAW_PUNCH" Then
                            SQL = "MySP_RawPunchDetail"
                        ElseIf Cond2.ToUpper.Trim = "DEVICE_PUNCH" Then
                            SQL = "MySP_DevicewisePunch"
                        End If

                        InitializeCommand(strDbtype)
                        ' Every punch procedure here receives Cond1 as Int32, so Cond1 must be
                        ' numeric even for the raw and device-wise reports. Cond3 is declared with
                        ' size 20 and Cond4 with size 32.
                        AddParameter(":Cond1", OracleDbType.Int32, 32, Convert.ToInt32(Cond1), ParameterDirection.Input)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                        AddParameter(":strTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond3", OracleDbType.Varchar2, 20, Cond3, ParameterDirection.Input)
                        AddParameter(":Cond4", OracleDbType.Varchar2, 32, Cond4, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Present_Absent", strDbtype)
                    Case 3 'Proc_DailyAttendance, Proc_DailyAttendance_Session
                        ' The session procedure gets Cond1 and Cond2 only, while the full-day one
                        ' also gets Cond3 and Cond4.
                        If Convert.ToString(Cond4).ToUpper = "HALFDAY" Then
                            SQL = "MySP_DailyAttendance_Session"
                            InitializeCommand(strDbtype)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                            AddParameter(":Cond1", OracleDbType.Varchar2, 20, Cond1, ParameterDirection.Input)
                            AddParameter(":Cond2", OracleDbType.Varchar2, 32, Cond2, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            FillDataSet(GetReport_DataSet, "Daily_Attendance", strDbtype)
                        Else
                            SQL = "MySP_DailyAttendance"
                            InitializeCommand(strDbtype)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                            AddParameter(":Cond1", OracleDbType.Varchar2, 20, Cond1, ParameterDirection.Input)
                            AddParameter(":Cond2", OracleDbType.Varchar2, 32, Cond2, ParameterDirection.Input)
                            AddParameter(":Cond3", OracleDbType.Varchar2, 32, Cond3, ParameterDirection.Input)
                            AddParameter(":Cond4", OracleDbType.Varchar2, 32, Cond4, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            FillDataSet(GetReport_DataSet, "Daily_Attendance", strDbtype)
                        End If

                    Case 5 'Salary Data

                        ' RATEMATRIX is recognised here and in Access; the other SQL Server salary
                        ' codes are not. Year and month come from dtpFrom.
                        If Cond1.ToUpper = "SUMMARY" Then
                            SQL = "MySP_SalarySummary"
                        ElseIf Cond1.ToUpper = "PAIDMATRIX" Then
                            SQL = "MySP_SalaryPaidMatrix"
                        ElseIf Cond1.ToUpper = "RATEMATRIX" Then
                            SQL = "MySP_SalaryRateMatrix"
                        End If
                        InitializeCommand(strDbtype)
                        AddParameter(":year", OracleDbType.Int32, 30, dtpFrom.Date.Year, ParameterDirection.Input)
                        AddParameter(":month", OracleDbType.Int32, 30, dtpFrom.Date.Month, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)

                    Case 4
                        ' The pay slip fills the same four table names as on SQL Server. The
                        ' attendance summary is an inline query rather than a procedure.
                        SQL = "MySP_PaySlip"
                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":year", OracleDbType.Int32, 30, dtpFrom.Date.Year, ParameterDirection.Input)
                        AddParameter(":month", OracleDbType.Int32, 30, dtpFrom.Date.Month, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Emp_info_PaySlip", strDbtype)
                        ' Produces seven rows per employee for the month of dtpFrom, one per day
                        ' category. Each row is tagged with sno 1 to 7 so ORDER BY employee_id,
                        ' sno lists them in a fixed order. UNION drops rows identical in every
                        ' column. Year and month are spliced in as bare numbers. There is no
                        ' employee condition, so every employee with a row for that month is
                        ' returned.
                        SQL = "select month_date,employee_id,tot_present as days,'Working' as day_status,1 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'MM')=" & dtpFrom.Month & " union select month_date,employee_id,total_od as days,'On Duty' as day_status,2 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " union select month_date,employee_id,tot_holiday as days,'Holidays' as day_status,3 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " union select month_date,employee_id,tot_weeklyoff as days,'Weekly Off' as day_status,4 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " union select month_date,employee_id,tot_leave as days,'Leave' as day_status,5 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " union select month_date,employee_id,tot_absent as days,'Absent' as day_status,6 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " union select month_date,employee_id,tot_att_days as days,'Total Attendance' as day_status,7 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " order by employee_id,sno"
                        InitializeCommand(strDbtype)
                        FillDataSet(GetReport_DataSet, "Emp_att_summary", strDbtype)
                        SQL = "MySP_EmpEarningPaySlip"
                        InitializeCommand(strDbtype)
                        AddParameter(":year", OracleDbType.Int32, 30, dtpFrom.Date.Year, ParameterDirection.Input)
                        AddParameter(":month", OracleDbType.Int32, 30, dtpFrom.Date.Month, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Emp_Earning", strDbtype)
                        SQL = "MySP_EmpDedPaySlip"
                        InitializeCommand(strDbtype)
                        AddParameter(":year", OracleDbType.Int32, 30, dtpFrom.Date.Year, ParameterDirection.Input)
                        AddParameter(":month", OracleDbType.Int32, 30, dtpFrom.Date.Month, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Emp_Deduction", strDbtype)

                    Case 6
                        ' FORM12 runs the summary and detail procedures with the same three
                        ' inputs, filling Emp_Info_PaySlip and then Salary_Report.
                        If Cond1 = "FORM12" Then
                            SQL = "MySP_Form_12_Summary"
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            FillDataSet(GetReport_DataSet, "Emp_Info_PaySlip", strDbtype)
                            SQL = "MySP_Form_12_Detail"
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)
                        Else
                            If Cond1 = "SUMMARY" Then
                                SQL = "MySP_MonthlySummary"
                            ElseIf Cond1 = "DETAIL" Then
                                SQL = "MySP_MonthlyDetail"
                            ElseIf Cond1 = "MROLL" Then
                                SQL = "MySP_MusterRoll"
                            ElseIf Cond1 = "FORM25" Then
                                SQL = "MySP_MusterForm_25"
                            ElseIf Cond1 = "PR" Then
                                SQL = "MySP_PerformanceReg"
                            ElseIf Cond1 = "PRS" Then
                                SQL = "MySP_PerformanceReg_Summary"
                            ElseIf Cond1 = "EARLY_ARR" Or Cond1 = "LATE_ARR" Or Cond1 = "EARLY_DEP" Or Cond1 = "LATE_DEP" Or Cond1 = "OVERTIME" Or Cond1 = "ABSENT" Then
                                SQL = "MySP_PerformanceReg_Timing"
                            ElseIf Cond1 = "E" Or Cond1 = "D" Then
                                SQL = "MySP_Performance_Percentage"
                            ElseIf Cond1 = "EARLY_DEP_SUMM" Or Cond1 = "OVERTIME_SUMM" Or Cond1 = "EARLY_ARR_SUMM" Or Cond1 = "LATE_OVERSTAY" Or Cond1 = "TOTAL_LOSS" Then
                                ' The five summary codes share one procedure, called here by this
                                ' shorter name.
                                SQL = "MySP_PrformnceRg_TimngSmry"
                            ElseIf Cond1 = "SHIFTWISEATT" Then
                                SQL = "MySP_Performance_Shift"
                            End If
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            ' :Cond1 is added only for the codes whose procedure serves several
                            ' codes. It goes between :strEmpID and :strCur, so the procedure can
                            ' tell which code was asked for.
                            If Cond1 = "EARLY_ARR" Or Cond1 = "LATE_ARR" Or Cond1 = "EARLY_DEP" Or Cond1 = "LATE_DEP" Or Cond1 = "OVERTIME" Or Cond1 = "ABSENT" Or Cond1 = "E" Or Cond1 = "D" Or Cond1 = "EARLY_DEP_SUMM" Or Cond1 = "OVERTIME_SUMM" Or Cond1 = "EARLY_ARR_SUMM" Or Cond1 = "LATE_OVERSTAY" Or Cond1 = "TOTAL_LOSS" Then
                                AddParameter(":Cond1", OracleDbType.Varchar2, 30, Cond1, ParameterDirection.Input)
                            End If
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            ' The table chosen for each code matches the SQL Server branch.
                            If Cond1 = "SUMMARY" Or Cond1 = "DETAIL" Or Cond1 = "MROLL" Or Cond1 = "FORM25" Or Cond1 = "PR" Or Cond1 = "PRS" Or Cond1 = "EARLY_ARR" Or Cond1 = "LATE_ARR" Or Cond1 = "EARLY_DEP" Or Cond1 = "LATE_DEP" Or Cond1 = "OVERTIME" Or Cond1 = "ABSENT" Then
                                FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)
                            ElseIf Cond1 = "E" Or Cond1 = "D" Or Cond1 = "SHIFTWISEATT" Then
                                FillDataSet(GetReport_DataSet, "Dt_Percentage", strDbtype)
                            ElseIf Cond1 = "EARLY_DEP_SUMM" Or Cond1 = "OVERTIME_SUMM" Or Cond1 = "EARLY_ARR_SUMM" Then
                                FillDataSet(GetReport_DataSet, "Dt_Summery", strDbtype)
                            ElseIf Cond1 = "LATE_OVERSTAY" Or Cond1 = "TOTAL_LOSS" Then
                                FillDataSet(GetReport_DataSet, "Dt_Late_Overstay", strDbtype)
                            End If
                        End If
                    Case 7
                        'Registation Form
                        SQL = "MySP_EmployeeInfoList"
                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 300, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)

                    Case 8
                        ' LEAVEREGISTER splits Cond3 at the comma, as the other branches do. It
                        ' runs sp_Leave_Detail for the first part and sp_Leave_Previous for the
                        ' second, filling Emp_Leave_Detail and then Emp_Leave.
                        If Cond1 = "LEAVEREGISTER" Then
                            strS = Cond3.Split(",")

                            SQL = "sp_Leave_Detail"
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 30, strF, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 30, strT, ParameterDirection.Input)
                            AddParameter(":Cond2", OracleDbType.Varchar2, 300, Cond2, ParameterDirection.Input)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strS(0), ParameterDirection.Input)
                            AddParameter(":Cond4", OracleDbType.Varchar2, 300, Cond4, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            FillDataSet(GetReport_DataSet, "Emp_Leave_Detail", strDbtype)

                            SQL = "sp_Leave_Previous"
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 30, strF, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 30, strT, ParameterDirection.Input)
                            AddParameter(":Cond2", OracleDbType.Varchar2, 300, Cond2, ParameterDirection.Input)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strS(1), ParameterDirection.Input)
                            AddParameter(":Cond4", OracleDbType.Varchar2, 300, Cond4, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            FillDataSet(GetReport_DataSet, "Emp_Leave", strDbtype)

                        Else
                            If Cond1 = "LEAVECARD" Then
                                SQL = "sp_Leave_Detail_Summary"
                            ElseIf Cond1 = "PREVIOUSTAKEN" Then
                                SQL = "sp_Leave_Previous"
                            ElseIf Cond1 = "DETAIL" Then
                                SQL = "sp_Leave_Detail "
                            ElseIf Cond1 = "YEARLYMATRIX" Or Cond1 = "MATRIX" Then
                                SQL = "sp_Leave_Detail_Matrix"
                                ' The matrix procedure takes Cond3 in the position bound to
                                ' :Cond4, so Cond3 is copied into Cond4 before the parameter is
                                ' added below. This overwrites the caller's Cond4 for the rest of
                                ' the method.
                                Cond4 = Cond3
                            End If
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 30, strF, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 30, strT, ParameterDirection.Input)
                            AddParameter(":Cond2", OracleDbType.Varchar2, 300, Cond2, ParameterDirection.Input)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            ' LEAVECARD gets no :Cond4 parameter. The other codes add it right
                            ' after the employee string.
                            If Cond1 = "PREVIOUSTAKEN" Or Cond1 = "DETAIL" Or Cond1 = "YEARLYMATRIX" Or Cond1 = "MATRIX" Then
                                AddParameter(":Cond4", OracleDbType.Varchar2, 300, Cond4, ParameterDirection.Input)
                            End If
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            FillDataSet(GetReport_DataSet, "Emp_Leave", strDbtype)
                        End If

                    Case 9
                        If Cond1 = "YEARLYMATRIX" Then
                            SQL = "sp_OD_Leave_Summary"
                        ElseIf Cond1 = "OD_DETAIL" Then
                            SQL = "sp_OD_Leave_Detail "
                        End If
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 30, strF, ParameterDirection.Input)
                        AddParameter(":strTo", OracleDbType.Date, 30, strT, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Emp_Leave", strDbtype)


                    Case 10
                        SQL = "MySP_EmpShiftSchedule"
                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                        ' The To parameter is named :dtTo here and the From :strFrom; both receive
                        ' the day-month-year strings.
                        AddParameter(":dtTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Shift_Schedule", strDbtype)

                    Case 11 'General Register
                        ' These are the Oracle versions of the register queries. nvl replaces NULL
                        ' and || concatenates. ORDER BY initcap sorts by the name with each word
                        ' capitalised, so names that differ only in letter case sort together.
                        If Cond1 = "BRANCH" Then
                            SQL = "select nvl(a.id,0) id,nvl(a.name,'') name, nvl(a.branch_phoneno,'') branch_phoneno,nvl(a.branch_mobileno,'') branch_mobileno,nvl(a.branch_email,'') branch_email, nvl(a.addressL1,'') || ' ' || nvl(a.addressL2,'') || case when (length(a.addressL1)=0 and length(a.addressL2)= 0) then nvl(b.name,'') when length(b.name)>0 then ', ' || nvl(b.name,'') else null end || case when (length(a.addressL1)=0 and length(a.addressL2)= 0 and length(b.name)=0) then nvl(c.name,'') when length(c.name)>0 then ', ' || nvl(c.name,'') else null end || case when (length(a.addressL1)=0 and length(a.addressL2)= 0 and length(b.name)=0 and length(c.name)=0) then nvl(a.pin_code,'') when length(a.pin_code)>0 then '-' || nvl(a.pin_code,'') else null end || case when (length(a.addressL1)=0 and length(a.addressL2)= 0 and length(b.name)=0 and length(c.name)=0 and length(a.pin_code)=0) then nvl(d.name,'') when length(d.name)>0 then ', ' || nvl(d.name,'') else null end address, nvl(a.remarks,'') remarks,nvl(a.addressL1,'') addressL1, nvl(a.addressL2,'') addressL2, nvl(d.name,'') country_id,nvl(c.name,'') state_id,nvl(b.name,'') city_id,nvl(a.pin_code,'') pin_code from branch_master a left outer join country_state_city b on a.city_id=b.id and upper(b.tag_type)='CITY' left outer join country_state_city c on a.state_id=c.id and upper(c.tag_type)='STATE' left outer join country_state_city d on a.country_id=d.id and upper(d.tag_type)='COUNTRY' order by initcap(a.name)"

                        ElseIf Cond1 = "SHIFTMASTER" Then
                            SQL = "Select nvl(id,0) as id,nvl(name,'') as name,nvl(disp_name,'') as disp_name ,to_char(shift_start,'hh24:mi')as shift_start,to_char(shift_end,'hh24:mi')as shift_end,nvl(shift_minute,0) as shift_minute ,nvl(expected_minute,0) as expected_minute,nvl(totalbreak_no,0) as totalbreak_no ,apply_month,case shift_status when 'N' then 'Night Shift' else 'Day Shift' end as shift_status from shift_master where id not in(101,102,103) order by initcap(name)"

                        ElseIf Cond1 = "SHIFTGROUP" Then
                            SQL = "Select distinct nvl(id,0) as id, nvl(name,'') as name, nvl(disp_name,'') as disp_name,to_char(applicable_month,'Month')as applicable_month from emp_common_master a inner join  grp_master_assign b on a.id=b.grp_id and upper(a.tag_type)='SHIFTGROUP' order by initcap(name)"

                        ElseIf Cond1 = "ROSTERMASTER" Then
                            SQL = "select distinct a.id,a.name,b.name as category_name,c.name as shift_grp_name,pattern_type,to_char(start_date,'dd-mm-yyyy')start_date,to_char(end_date,'dd-mm-yyyy')end_date,b.applicable_date,nvl(a.first_weekly_off,'') as first_weekly_off ,nvl(a.second_weekly_off,'') as second_weekly_off,nvl(on_days,'') as on_days,nvl(days_status,'') as days_status  from roster_master a inner join category_master_tra b on a.category_id=b.id inner join emp_common_master c on upper(c.tag_type)='SHIFTGROUP' and c.id=a.shift_grp_id order by initcap(a.name)"

                        ElseIf Cond1 = "COUNTRY" Then
                            SQL = "Select nvl(id,0) as id, nvl(name,'') as name,nvl(remarks,'') remarks from country_state_city where tag_type='COUNTRY' order by initcap(name)"

                        ElseIf Cond1 = "STATE" Then
                            SQL = "Select nvl(a.id,0) as id, nvl(a.name,'') as name, nvl(b.name,'') country, nvl(a.remarks,'') remarks from country_state_city a inner join country_state_city b on a.parent_id=b.id where upper(a.tag_type)='STATE' order by initcap(a.name)"

                        ElseIf Cond1 = "CITY" Then
                            SQL = "Select nvl(a.id,0) as id, nvl(a.name,'') as name, nvl(a.pin_code,'') pin_code,nvl(a.std_code,'') std_code, nvl(b.name,'') state, nvl(c.name,'') country, nvl(a.remarks,'') remarks from country_state_city a inner join country_state_city b on a.parent_id=b.id inner join country_state_city c on b.parent_id=c.id where upper(a.tag_type)='CITY' order by initcap(a.name)"

                        ElseIf Cond1 = "EMPGROUP" Then
                            SQL = "select distinct nvl(id,0) id,nvl(name,'') name, to_char(applicable_date,'dd-mm-yyyy') applicable_date, nvl(first_weekly_off,'None') first_weekly_off, nvl(second_weekly_off,'None') second_weekly_off, nvl(remarks,'') remarks from category_master_tra"

                        ElseIf Cond1 = "COMPANY" Then
                            SQL = "select a.id,nvl(code,'') code, nvl(company_nm,'')name,nvl(addressL1,'') || ' ' || nvl(addressL2,'') || ' ' || case when length(city_nm)>0 then ', ' || nvl(city_nm,'') else null end || ' ' || case when length(state_nm)>0 then ', ' || nvl(state_nm,'') else null end || ' ' || case when length(pin_code)>0 then '- ' || nvl(pin_code,'') else null end || ' ' || case when length(country_nm)>0 then ', ' || nvl(country_nm,'') else null end as address, nvl(addressL1,'') addressL1,nvl(addressL2,'') addressL2,nvl(country_nm,'') country_nm,nvl(state_nm,'')state_nm,nvl(city_nm,'')city_nm,nvl(pin_code,'') pin_code, nvl(phone_no,'')branch_phoneno ,nvl(email_id,'')branch_email,nvl(website,'')website,nvl(tin_no,'') tin_no, nvl(pan_no,'') pan_no, nvl(comp_tag,'') comp_tag, nvl(user_id,0) user_id, nvl(b.login_name,'Any') user_name  from company_detail a left outer join login_info b on a.user_id=b.id order by initcap(code)"

                        ElseIf Cond1 = "EMPGROUPWITHRULE" Then
                            SQL = "SELECT DISTINCT nvl(A.ID,0) group_id,nvl(A.NAME,'')NAME, to_char(A.applicable_date,'dd-mm-yyyy') applicable_date, nvl(A.first_weekly_off,'None') first_weekly_off, nvl(A.second_weekly_off,'None') second_weekly_off, nvl(A.remarks,'') remarks,a.rule_name AS RULES,nvl(a.time_value,0)timevalue,nvl(a.deduct_value,0) deductvalue,a.rule_id as id from category_master_tra a where a.applied=1 order by initcap(nvl(A.NAME,'')),id"

                        ElseIf Cond1 = "RULES" Then
                            SQL = "select  nvl(name,'') as name,nvl(time_value,0) as timevalue,nvl(deduct_value,0) as deductvalue,id from category_rules order by id"

                        Else
                            SQL = "sp_Get_Master"
                            InitializeCommand(strDbtype)
                            AddParameter(":Cond1", OracleDbType.Varchar2, 300, Cond1, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        End If
                        InitializeCommand(strDbtype)
                        FillDataSet(GetReport_DataSet, "Master", strDbtype)
                    Case 12, 13, 14
                        ' The memo procedures take the range first, then the employee string, the
                        ' caller code and the integer Cond2. The confirmation procedure adds the
                        ' integer Cond5.
                        SQL = "Sp_Memo"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":intCaller", OracleDbType.Int32, 32, intCaller, ParameterDirection.Input)
                        AddParameter(":Cond2", OracleDbType.Int32, 32, Convert.ToInt32(Cond2), ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Template", strDbtype)
                    Case 15, 16, 17
                        SQL = "Sp_MemoCon"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":intCaller", OracleDbType.Int32, 32, intCaller, ParameterDirection.Input)
                        AddParameter(":Cond2", OracleDbType.Int32, 32, Convert.ToInt32(Cond2), ParameterDirection.Input)
                        AddParameter(":Cond5", OracleDbType.Int32, 32, Convert.ToInt32(Cond5), ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Template", strDbtype)
                    Case 18, 19, 20
                        SQL = "Sp_ConReport"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":intCaller", OracleDbType.Int32, 32, intCaller, ParameterDirection.Input)
                        AddParameter(":Cond2", OracleDbType.Int32, 32, Convert.ToInt32(Cond2), ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Template", strDbtype)
                    Case 21 'Over Time Register
                        SQL = "MySP_OverTime_Register"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond2", OracleDbType.Varchar2, 32, Cond2, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        ' As on SQL Server, TOTAL_LOSS selects TimeLoss_Daily and any other Cond2
                        ' selects Salary_Report.
                        If Cond2 = "TOTAL_LOSS" Then
                            FillDataSet(GetReport_DataSet, "TimeLoss_Daily", strDbtype)
                        Else
                            FillDataSet(GetReport_DataSet, "Salary_Report", strDbtype)
                        End If
                    Case 23
                        SQL = "SP_DAILYATTENDANCEGRAPH"
                        InitializeCommand(strDbtype)
                        AddParameter(":Cond2", OracleDbType.Int32, 32, Convert.ToInt32(Cond2), ParameterDirection.Input)
                        ' Cond4, not strEmpID, is bound to :strEmpID, matching the argument order
                        ' of the SQL Server graph call.
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, Cond4, ParameterDirection.Input)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 32, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "DAILYPERFORMANCEGRAPH", strDbtype)

                    Case 24
                        ' Cond1 is forwarded without the LEFT_DATE/JOIN_DATE check applied on SQL
                        ' Server and Access.
                        SQL = "sp_Employees_Left_Join"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 32, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Emp_Info_PaySlip", strDbtype)

                    Case 25
                        ' The image data is not limited to the three codes checked on the other
                        ' backends; Cond1 is bound as given.
                        SQL = "GetImageData"

                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 32, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Present_Absent", strDbtype)


                    Case 26
                        SQL = "sp_Emp_Working_Left"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strF, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strT, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 32, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Emp_Info_PaySlip", strDbtype)

                    Case 27
                        SQL = "sp_Employee_Count"
                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 32, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        FillDataSet(GetReport_DataSet, "Emp_Info_PaySlip", strDbtype)
                End Select
            End If
        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception carrying the original message. This
            ' includes FormatException from the integer conversions and IndexOutOfRangeException
            ' from the comma splits. The caught exception's InnerException is passed on, but the
            ' caught exception itself is not attached, so its type and stack trace do not reach
            ' the caller.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Doubles each apostrophe so the value can sit inside a single-quoted SQL Server literal: it's
    ''' becomes it''s. Nothing is returned unchanged, and the &amp; concatenations in
    ''' GetReport_DataSet treat Nothing as an empty string.
    ''' </summary>
    Private Shared Function QuoteLiteral(ByVal value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("'", "''")
    End Function

End Class
