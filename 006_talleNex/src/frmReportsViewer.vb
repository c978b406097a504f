' Shows one of many Crystal Reports in a viewer form. The report is chosen at construction by an
' integer caller code plus up to six condition strings. The constructor only stores these values.
' The Load handler fetches a DataSet through LoadEmployee, and if the relevant table is empty it
' shows a message and closes the form; otherwise it builds a ReportDocument, binds tables, sets
' positional parameters and hands the report to the crReports viewer. The one live report is kept
' in rd and released by ReleaseReport before the summary or detail buttons replace it and when the
' form closes. Export uses the viewer's own dialog, Export_Custom (which fills rd.ExportOptions
' through ExportCrystolReport and then writes the file), or, for payslips, ExportPdfPayslip, which
' writes one PDF per employee.
Imports BCLWorkforce
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Data.OleDb
Imports System.IO

Public Class frmReportsViewer
    Public Shared ReportIndex As Byte
    Private objEmp As BCLCommonMaster
    ''' <summary>
    ''' Result of the last LoadEmployee call. Load reads it both by index and by table name.
    ''' btn_Summary, btn_detail and ExportPdfPayslip later read this same instance without querying
    ''' again, so it has to stay populated for as long as the form is open.
    ''' </summary>
    Private objEmpDataSet As DataSet
    Private Dt_Image As DataTable
    ''' <summary>
    ''' Report family code set by the constructor. Load switches on it to pick the query, table and
    ''' report class. btnExport switches on it again to choose between the viewer's export dialog
    ''' and Export_Custom. A value that no Case lists shows nothing and exports nothing.
    ''' </summary>
    Private intCaller As Integer
    ''' <summary>
    ''' Passed to the loader only by cases 4, 5, 12 to 23, 28, 29 and 31 to 34. Most other cases
    ''' pass m_Variable.strstaticTable in that argument slot instead, and case 11 passes an empty
    ''' string.
    ''' </summary>
    Private strEmpID As String
    ''' <summary>
    ''' Start of the report period. Besides going to the loader, cases 12 to 14 turn it into date
    ''' text with the weekday added, and ExportPdfPayslip uses its month and year to name the output
    ''' folder.
    ''' </summary>
    Private dtpFrom As Date
    ''' <summary>
    ''' End of the period. When the constructor's optional date_To is omitted, Nothing converts to
    ''' the Date default value, DateTime.MinValue, and that is what the loader receives.
    ''' </summary>
    Private dtpTo As Date
    ''' <summary>
    ''' Progress window shown while a report is built. It is created here and again at the start of
    ''' Load, and the Finally block of Load closes and disposes the instance created there.
    ''' </summary>
    Dim df As New MyProgress
    ''' <summary>
    ''' Company name and address are used only as report parameters, and their parameter positions
    ''' differ from one report class to another.
    ''' </summary>
    Private strCompName As String
    Private strCompAddress As String
    ''' <summary>
    ''' Caller-defined strings whose meaning depends on intCaller. The same ConditionN can be a
    ''' loader filter in one case, a report parameter in another, and the value that selects the
    ''' report class in a third. Condition2 or Condition4 usually selects the class. Condition4 is
    ''' also overwritten by the FORM12 branches so that btnExport can tell the summary view from the
    ''' detail view.
    ''' </summary>
    Private Condition1 As String
    Private Condition2 As String
    Private Condition3 As String
    Private Condition4 As String
    Private Condition5 As String
    Private Condition6 As String
    ''' <summary>
    ''' Passed both to the BCLDevice constructor and to GetReport_DataSet. The parameterized
    ''' constructor defaults it to "SQL".
    ''' </summary>
    Private strDatabaseType As String
    Private Str_FullFromDate As String
    Private Str_FullToDate As String
    ''' <summary>
    ''' The single report currently built for the viewer. Every branch that shows a report assigns a
    ''' new instance here. ReleaseReport and btnExit close and dispose it. Both Export_Custom and
    ''' ExportPdfPayslip read it, so a report must already have been built before either is used.
    ''' </summary>
    Dim rd As CrystalDecisions.CrystalReports.Engine.ReportDocument


    ''' <summary>
    ''' Page navigation, search and printing delegate straight to the viewer control and act on
    ''' whatever report is assigned to its ReportSource at that moment.
    ''' </summary>
    Private Sub btnFst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFst.Click
        crReports.ShowFirstPage()
    End Sub

    Private Sub btnNxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxt.Click
        crReports.ShowNextPage()
    End Sub

    Private Sub btnPrv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrv.Click
        crReports.ShowPreviousPage()
    End Sub

    Private Sub btnLst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLst.Click
        crReports.ShowLastPage()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' An empty search box is rejected before the viewer is asked, so SearchForText only
        ' receives non-empty text.
        If txtSearch.Text = "" Then
            MessageBox.Show("Please Enter Value to Search !", "Search Field is Blank", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            crReports.SearchForText(txtSearch.Text)
        End If
    End Sub

    Private Sub cboZoom_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZoom.SelectedIndexChanged
        Dim zi As Integer
        ' The combo text must convert to an Integer, so "150" passes 150 to Zoom. Text that does
        ' not convert raises an exception that this handler does not catch.
        zi = CType(cboZoom.Text, Integer)
        crReports.Zoom(zi)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        crReports.PrintReport()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Releasing the report here, before Close, means the FormClosed handler's ReleaseReport
        ' later finds rd already Nothing and does nothing.
        If rd IsNot Nothing Then
            rd.Close()
            rd.Dispose()
            rd = Nothing
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the query for a caller code through a BCLDevice and stores the returned DataSet in
    ''' objEmpDataSet. Its parameters shadow the fields of the same names, so only the values passed
    ''' in are used. Cond1 to Cond5 are positional, and callers skip slots with empty commas or "",
    ''' so the argument position, not the field name, decides what the query receives.
    ''' </summary>
    Private Sub LoadEmployee(ByVal intCaller As Integer, Optional ByVal strEmpID As String = "", Optional ByVal dtpFrom As Date = Nothing, Optional ByVal dtTo As Date = Nothing, Optional ByVal Cond1 As String = "", Optional ByVal Cond2 As String = "", Optional ByVal Cond3 As String = "", Optional ByVal Cond4 As String = "", Optional ByVal Cond5 As String = "")
        ' The device is built from the global connection string, the caller code and the database
        ' type. The Using block disposes it after the query, whether or not the query succeeds. A
        ' failure in the constructor itself is outside the Try and propagates to Load's outer
        ' handler.
        Using Provider As BCLDevice = New BCLDevice(m_Variable.G_ConString, intCaller, strDatabaseType)
            Try
                ' The field is reset to an empty DataSet first. If the query then throws, the
                ' message is shown and objEmpDataSet has no tables, so the caller's Tables(0)
                ' check throws into that case's Catch instead of showing data from an earlier
                ' query.
                objEmpDataSet = New DataSet
                objEmpDataSet = Provider.GetReport_DataSet(intCaller, strEmpID, dtpFrom, dtTo, Cond1, Cond2, Cond3, Cond4, Cond5, strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Each caller value picks which query runs, which table feeds the report, which report class
    ''' is shown and which parameters it gets. An empty result shows a message and closes the
    ''' form.
    ''' </summary>
    Private Sub frmReportsViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A fresh progress window replaces the one created with the field, and this instance
            ' is the one the Finally block closes.
            df = New MyProgress

            df.show_data("Please Wait ...")

            ' Each branch follows the same pattern: load data, check for an empty result, create
            ' the report class, bind tables, set parameters by index and assign the viewer's
            ' ReportSource. The indexes must follow each report's own parameter order, so changing
            ' a report's parameters means changing the matching SetParameterValue calls here.
            Select Case intCaller
                Case 1, 2

                    Try
                        ' Case 1 gives the loader only Condition1, while case 2 also passes
                        ' Condition4 to Condition6. In both cases Condition4 still picks the
                        ' report class below.
                        If intCaller = 1 Then
                            LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition1)
                        ElseIf intCaller = 2 Then
                            LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition1, Condition4, Condition5, Condition6)
                        End If

                        ' Only the first table is checked. An empty result shows the message,
                        ' closes the form and leaves. The Finally below still closes the
                        ' progress form.
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Record not Found")
                            Close()
                            Exit Sub
                        End If

                        ' The comparison is case-insensitive through ToUpper, so "raw_punch" also
                        ' selects the image report. All three branches bind the Present_Absent
                        ' table but set different parameters: three for the image report, four for
                        ' the device punch report, and five, including company name and address,
                        ' for the present/absent report.
                        If Condition4.ToUpper = "PUNCH_IMAGE" Or Condition4.ToUpper = "RAW_PUNCH" Or Condition4.ToUpper = "PUNCH_IMAGE_TEMP" Or Condition4.ToUpper = "PUNCH_IMAGE_TEMP_MANKIND" Then
                            rd = New rpt_Punch_WithImage

                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Present_Absent"))
                            Me.Text = "Report"
                            Me.Cursor = Cursors.Default

                            rd.SetParameterValue(0, Condition2)
                            rd.SetParameterValue(1, Condition3)

                            rd.SetParameterValue(2, Condition4)
                            crReports.ReportSource = rd

                        ElseIf Condition4.ToUpper = "DEVICE_PUNCH" Or Condition4.ToUpper = "IN_OUT" Then

                            rd = New rpt_DevicePunch

                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Present_Absent"))
                            Me.Text = "Report"
                            Me.Cursor = Cursors.Default

                            rd.SetParameterValue(0, Condition2)
                            rd.SetParameterValue(1, Condition3)

                            rd.SetParameterValue(2, Condition4)
                            rd.SetParameterValue(3, Condition5)
                            crReports.ReportSource = rd

                        Else

                            ' Any other Condition4 value, including an empty string, falls through
                            ' to the present/absent report.
                            rd = New rpt_PresentAbsent

                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Present_Absent"))
                            Me.Text = "Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition2)
                            rd.SetParameterValue(1, strCompName)
                            rd.SetParameterValue(2, Condition3)
                            rd.SetParameterValue(3, Condition4)
                            rd.SetParameterValue(4, strCompAddress)
                            crReports.ReportSource = rd
                        End If

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 3
                    Try
                        ' Condition4, Condition5, Condition6 and Condition3 fill the loader's
                        ' first four condition slots, while the report parameters use Condition1
                        ' to Condition3, so the same strings play different roles in the query and
                        ' in the report.
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition4, Condition5, Condition6, Condition3)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If

                        rd = New rpt_DailyAttendance

                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Daily_Attendance"))
                        Me.Text = "Daily Attendance Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, strCompName)
                        rd.SetParameterValue(1, strCompAddress)
                        rd.SetParameterValue(2, Condition1)
                        rd.SetParameterValue(3, Condition2)
                        rd.SetParameterValue(4, Condition3)
                        crReports.ReportSource = rd
                    Catch Err As Exception
                        MessageBox.Show("Error Occur !" & Err.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 4

                    Try
                        ' The loader receives Condition1, Condition3 and Condition5. Condition5 is
                        ' also the payslip template name tested below.
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, Condition1, Condition3, Condition5)

                        ' Emptiness is judged on the named table Emp_Earning rather than
                        ' Tables(0). If the DataSet has no table of that name, the name indexer
                        ' returns Nothing and the Rows access throws into this case's Catch.
                        If objEmpDataSet.Tables("Emp_Earning").Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        ' Template1 and Template2 have their own report classes, Template7 and
                        ' Template8 share one, and every other name, including Template3 and
                        ' Template4, uses rptPayslipTemp2.
                        If Condition5 = "Template1" Then
                            rd = New rptPaySlip
                        ElseIf Condition5 = "Template2" Then
                            rd = New rptPayslipTemp1
                        ElseIf Condition5 = "Template7" Or Condition5 = "Template8" Then
                            rd = New rptPayslipTemp3
                        Else
                            rd = New rptPayslipTemp2
                        End If

                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Emp_info_PaySlip"))
                        ' Subreports are bound only when the chosen class has any.
                        ' Attendance_Detail is bound for Templates 1, 2, 7 and 8. Earning_Detail
                        ' and Deduction_Detail are bound for every template. Earning_Details and
                        ' Deduction are added for Templates 3 and 4, and Earning_Detail1 for
                        ' Templates 7 and 8.
                        If rd.Subreports.Count > 0 Then
                            If Condition5 = "Template1" Or Condition5 = "Template2" Or Condition5 = "Template7" Or Condition5 = "Template8" Then
                                rd.Subreports("Attendance_Detail").SetDataSource(objEmpDataSet.Tables("Emp_Att_summary"))
                            End If

                            Dim vw_Payscale As DataTable
                            Dim dt_Payscale_No, dt_Payscale_Yes As DataTable

                            ' Both variables refer to the same Emp_Earning table, so the two
                            ' RowFilter assignments act on one shared DefaultView. ToTable copies
                            ' the filtered rows at the moment it is called, which is why the 'No'
                            ' copy is taken before the filter changes to 'Yes'; the view stays
                            ' filtered to 'Yes' afterwards. For example, rows with PayScale No,
                            ' Yes, Yes give one row in dt_Payscale_No and two rows in
                            ' dt_Payscale_Yes.
                            vw_Payscale = objEmpDataSet.Tables("Emp_Earning")
                            vw_Payscale.DefaultView.RowFilter = "PayScale ='No'"
                            dt_Payscale_No = vw_Payscale.DefaultView.ToTable

                            Dim vw_Payscale_Yes As DataTable
                            vw_Payscale_Yes = objEmpDataSet.Tables("Emp_Earning")
                            vw_Payscale_Yes.DefaultView.RowFilter = "PayScale ='Yes'"
                            dt_Payscale_Yes = vw_Payscale_Yes.DefaultView.ToTable


                            ' Templates 7 and 8 split earnings: PayScale Yes rows go to
                            ' Earning_Detail, and No rows go to Earning_Detail1 further down.
                            ' Every other template gets the whole Emp_Earning table.
                            If Condition5 = "Template7" Or Condition5 = "Template8" Then
                                rd.Subreports("Earning_Detail").SetDataSource(dt_Payscale_Yes)
                            Else
                                rd.Subreports("Earning_Detail").SetDataSource(objEmpDataSet.Tables("Emp_Earning"))

                            End If
                            rd.Subreports("Deduction_Detail").SetDataSource(objEmpDataSet.Tables("Emp_Deduction"))

                            If Condition5 = "Template3" Or Condition5 = "Template4" Then
                                rd.Subreports("Earning_Details").SetDataSource(objEmpDataSet.Tables("Emp_Earning"))
                                rd.Subreports("Deduction").SetDataSource(objEmpDataSet.Tables("Emp_Deduction"))
                            ElseIf Condition5 = "Template7" Or Condition5 = "Template8" Then
                                rd.Subreports("Earning_Detail1").SetDataSource(dt_Payscale_No)

                            End If
                        End If
                        ' Drill-down is switched off for payslips. The seven parameters include
                        ' Condition4 and Condition6, which also serve as the export flags tested
                        ' next.
                        crReports.EnableDrillDown = False
                        Me.Text = "Salary Slip Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, strCompName)
                        rd.SetParameterValue(1, strCompAddress)
                        rd.SetParameterValue(2, Condition1)
                        rd.SetParameterValue(3, Condition2)
                        rd.SetParameterValue(4, Condition5)
                        rd.SetParameterValue(5, Condition4)
                        rd.SetParameterValue(6, Condition6)

                        ' Condition6 and Condition4 are strings compared with the Boolean True,
                        ' which relies on VB's implicit conversion. The export path runs only when
                        ' both compare equal to True, as the text "True" does. Any other value
                        ' shows the report in the viewer.
                        If Condition6 = True And Condition4 = True Then
                            ' In export mode the report is never given to the viewer. After a
                            ' successful save the form is closed. If the save fails, the form
                            ' stays open with an empty viewer.
                            If ExportPdfPayslip() Then
                                df.Close()
                                df.Dispose()
                                MessageBox.Show("Payslip Save Successfully", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Me.Close()
                            End If
                        Else
                            crReports.ReportSource = rd
                        End If

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 5
                    Try
                        ' Condition2 is both the report kind and the loader's first condition, and
                        ' Condition4 goes only to the loader.
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, Condition2, Condition4)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If

                        ' SAL_VARIANCE and the two reimbursement kinds each bind their own table.
                        ' Every other kind binds Salary_Report: the ex-gratia, gratuity, arrear
                        ' and leave-encashment kinds, compared case-insensitively, get
                        ' rptExGratia_Gratuity, and anything else gets the salary matrix.
                        If Condition2 = "SAL_VARIANCE" Then
                            rd = New rpt_SalaryVarianceReport

                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_info_PaySlip"))
                            Me.Text = "Salary Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition2)
                            rd.SetParameterValue(2, Condition3)
                            crReports.ReportSource = rd
                        ElseIf Condition2 = "CLAIMREIMB" Or Condition2 = "PAIDREIMB" Then

                            rd = New rpt_PayReimb
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_LoanAdvance"))
                            Me.Text = "Reimbursment Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition3)
                            rd.SetParameterValue(2, Condition2)
                            crReports.ReportSource = rd

                        Else
                            If Condition2.ToUpper = "EX-GRATIA" Or Condition2.ToUpper = "GRATUITY_DETAILS" Or Condition2.ToUpper = "ARREAR_DETAILS" Or Condition2.ToUpper = "LEAVE_ENCASH" Then
                                rd = New rptExGratia_Gratuity
                            Else
                                rd = New rptSalary_Matrix
                            End If

                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                            Me.Text = "Salary Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, strCompName)
                            rd.SetParameterValue(1, strCompAddress)
                            rd.SetParameterValue(2, Condition1)
                            rd.SetParameterValue(3, Condition2)
                            rd.SetParameterValue(4, Condition3)
                            crReports.ReportSource = rd

                        End If

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 6
                    Try
                        ' The report-kind blocks below are separate If statements rather than an
                        ' ElseIf chain, but their Condition2 lists do not overlap, so at most one
                        ' of them builds a report. A kind that none of them lists leaves the
                        ' viewer empty with no message. The FORM12 block does not check for an
                        ' empty result.
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2, Condition5)
                        If Condition2 = "SUMMARY" Or Condition2 = "DETAIL" Or Condition2 = "MROLL" Or Condition2 = "PR" Or Condition2 = "FORM25" Or Condition2 = "PRS" Or Condition2 = "LATE_ARR" Or Condition2 = "LATE_DEP" Or Condition2 = "EARLY_DEP" Or Condition2 = "OVERTIME" Or Condition2 = "ABSENT" Or Condition2 = "EARLY_ARR" Or Condition2 = "SUMMARY_FORMAT" Then

                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Close()
                                Exit Sub
                            End If


                            rd = New rpt_MonthlyAttendance

                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                            Me.Text = "Monthly Attendance Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, strCompName)
                            rd.SetParameterValue(1, strCompAddress)
                            rd.SetParameterValue(2, Condition1)
                            rd.SetParameterValue(3, Condition2)
                            rd.SetParameterValue(4, Condition3)
                            crReports.ReportSource = rd
                        End If

                        If Condition2 = "E" Or Condition2 = "D" Or Condition2 = "SHIFTWISEATT" Then

                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Close()
                                Exit Sub
                            End If


                            rd = New rpt_percentage_summery

                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Percentage"))
                            Me.Text = "Monthly Attendance Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            rd.SetParameterValue(2, Condition5)
                            crReports.ReportSource = rd
                        End If

                        If Condition2 = "EARLY_DEP_SUMM" Or Condition2 = "OVERTIME_SUMM" Or Condition2 = "EARLY_ARR_SUMM" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Close()
                                Exit Sub
                            End If

                            rd = New rpt_Summary

                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Summery"))
                            Me.Text = "Monthly Attendance Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            rd.SetParameterValue(2, Condition2)
                            crReports.ReportSource = rd
                        End If

                        If Condition2 = "LATE_OVERSTAY" Or Condition2 = "TOTAL_LOSS" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Close()
                                Exit Sub
                            End If

                            rd = New rpt_LateOverStay

                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Late_Overstay"))
                            Me.Text = "Monthly Attendance Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            rd.SetParameterValue(2, Condition5)
                            crReports.ReportSource = rd
                        End If

                        ' FORM12 also shows the summary and detail buttons, which rebuild their
                        ' report from the same DataSet. Setting Condition4 to FORM12_SUMMARY makes
                        ' btnExport use the viewer's export for this view; btn_detail later
                        ' changes it to FORM12_DTL.
                        If Condition2 = "FORM12" Then
                            btn_Summary.Visible = True
                            btn_detail.Visible = True
                            Condition4 = "FORM12_SUMMARY"
                            rd = New rpt_Form_Summary12
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_Payslip"))
                            Me.Text = "Monthly Attendance Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition2)
                            rd.SetParameterValue(2, Condition3)
                            crReports.ReportSource = rd
                        End If


                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 7
                    Try
                        ' Case 7 passes Nothing for both dates, so the loader receives Date
                        ' default values whatever dates were given to the constructor.
                        LoadEmployee(intCaller, m_Variable.strstaticTable, Nothing, Nothing, Condition3)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If

                        rd = New rptEmployee_Info

                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                        Me.Text = "Employee Information Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, strCompAddress)
                        rd.SetParameterValue(1, strCompName)
                        rd.SetParameterValue(2, Condition1)
                        rd.SetParameterValue(3, Condition2)
                        crReports.ReportSource = rd
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 8
                    Try
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2, Condition4, Condition5, Condition6)

                        ' As in case 4, emptiness is checked on a named table. A missing Emp_Leave
                        ' table gives Nothing, and the Rows access throws into the Catch.
                        If objEmpDataSet.Tables("Emp_Leave").Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        If Condition2.ToUpper = "LEAVEREGISTER" Then
                            ' The leave register binds two report tables separately by name
                            ' through the report's Database, pairing each with the DataSet table
                            ' of the same name. The other leave reports bind only Emp_Leave
                            ' through SetDataSource.
                            rd = New rpt_LeaveRegister
                            rd.Database.Tables("Emp_Leave").SetDataSource(objEmpDataSet.Tables("Emp_Leave"))
                            rd.Database.Tables("Emp_Leave_Detail").SetDataSource(objEmpDataSet.Tables("Emp_Leave_Detail"))

                        ElseIf Condition2.ToUpper = "LEAVEENCASH" Or Condition2.ToUpper = "LEAVEBACKUPEMP" Then
                            rd = New rpt_LeaveEncashReport
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_Leave"))
                        Else
                            rd = New rpt_LeaveReport
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_Leave"))
                        End If
                        Me.Cursor = Cursors.WaitCursor
                        Me.Text = "Employee Leave Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition1)
                        rd.SetParameterValue(1, Condition3)
                        rd.SetParameterValue(2, Condition2)
                        crReports.ReportSource = rd
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 9
                    Try

                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        rd = New rpt_LeaveReport


                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Emp_Leave"))
                        Me.Text = "Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition1)
                        rd.SetParameterValue(1, Condition3)
                        rd.SetParameterValue(2, Condition2)
                        crReports.ReportSource = rd
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 10
                    Try
                        ' No conditions go to the loader here; Condition1 to Condition3 are used
                        ' only as report parameters.
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If

                        rd = New rpt_ShiftSchedule

                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Shift_Schedule"))
                        Me.Text = "Employee Shift Scheduler"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition3)
                        rd.SetParameterValue(1, Condition1)
                        rd.SetParameterValue(2, Condition2)
                        crReports.ReportSource = rd
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 11

                    Try
                        ' The employee argument is empty. Condition1 is both the loader's
                        ' condition and the name that picks the master report class below.
                        LoadEmployee(intCaller, "", dtpFrom, dtpTo, Condition1)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If

                        ' Each matching branch ends with Exit Sub, which still runs the outer
                        ' Finally, so the progress window is closed. A Condition1 that matches
                        ' none of the names reaches the generic rpt_MasterReport at the end. Every
                        ' branch binds the Master table and passes Condition1 as its only
                        ' parameter.
                        If Condition1 = "ROSTERMASTER" Or Condition1 = "COMPANY" Then

                            rd = New rpt_MasterReportLandscape
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Master"))
                            Me.Text = "Master Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            crReports.ReportSource = rd
                            Exit Sub
                        End If
                        If Condition1 = "PAY GROUP MASTER REPORT" Then
                            rd = New rpt_PayGroupMaster
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Master"))
                            Me.Text = "Master Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            crReports.ReportSource = rd
                            Exit Sub
                        End If
                        If Condition1 = "SLAB MASTER REPORT" Then
                            rd = New rpt_SlabMaster
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Master"))
                            Me.Text = "Master Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            crReports.ReportSource = rd
                            Exit Sub
                        End If
                        If Condition1 = "NOMINATION REPORT" Then
                            rd = New rpt_NominationReport
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Master"))
                            Me.Text = "Master Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            crReports.ReportSource = rd
                            Exit Sub
                        End If
                        If Condition1 = "BONUS REPORT" Then
                            rd = New rpt_BonusReport
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Master"))
                            Me.Text = "Master Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            crReports.ReportSource = rd
                            Exit Sub
                        End If
                        If Condition1 = "OT CONFRIGURATION" Then
                            rd = New rpt_OtConfig
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Master"))
                            Me.Text = "Master Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            crReports.ReportSource = rd
                            Exit Sub
                        End If
                        If Condition1 = "BANK MASTER REPORT" Then
                            rd = New rpt_BankmasterLandscape
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Master"))
                            Me.Text = "Master Report"
                            Me.Cursor = Cursors.Default

                            rd.SetParameterValue(0, Condition1)
                            crReports.ReportSource = rd
                            Exit Sub
                        End If

                        If Condition1 = "PF REPORT" Or Condition1 = "ESIC REPORT" Then
                            rd = New rpt_pfEsic
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Master"))
                            Me.Text = "Master Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            crReports.ReportSource = rd
                            Exit Sub
                        End If

                        rd = New rpt_MasterReport
                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Master"))
                        Me.Text = "Master Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition1)
                        crReports.ReportSource = rd

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 12, 13, 14
                    Try
                        Dim strFromDt, strToDt As String

                        ' Assigning a Date to a String produces VB's culture-dependent date text,
                        ' and the weekday name is appended in parentheses, so a Friday gives the
                        ' date text followed by "(Friday)". These strings are only report
                        ' parameters; the loader still receives the original dates.
                        strFromDt = dtpFrom.Date
                        strFromDt += "(" & dtpFrom.DayOfWeek.ToString & ")"

                        strToDt = dtpTo.Date
                        strToDt += "(" & dtpTo.DayOfWeek.ToString & ")"


                        ' The empty comma skips Cond1, so Condition2 lands in the loader's Cond2
                        ' slot. Cases 18 to 22, 28, 29 and 32 to 34 use the same pattern.
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        rd = New rpt_Memo

                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Template"))
                        Me.Text = "Memo"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition3)
                        rd.SetParameterValue(1, Condition1)
                        rd.SetParameterValue(2, strFromDt)
                        rd.SetParameterValue(3, strToDt)
                        rd.SetParameterValue(4, Condition4)
                        crReports.ReportSource = rd

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 15, 16, 17
                    Try
                        ' Condition2 and Condition5 go into the second and fifth condition slots,
                        ' and empty strings fill the others.
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, "", Condition2, "", "", Condition5)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        rd = New rpt_memoCont

                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Template"))
                        Me.Text = "Memo"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition3)
                        rd.SetParameterValue(1, Condition1)
                        rd.SetParameterValue(2, Condition4)
                        crReports.ReportSource = rd

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 18, 19, 20
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        rd = New rpt_ContLate
                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Template"))
                        Me.Text = "Continuous Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition3)
                        rd.SetParameterValue(1, Condition1)
                        crReports.ReportSource = rd

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 21, 22
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)

                        ' TOTAL_LOSS reads the TimeLoss_Daily table and any other kind reads
                        ' Salary_Report. Both branches decide emptiness on Tables(0).
                        If Condition2 = "TOTAL_LOSS" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !", MsgBoxStyle.Exclamation, "Record not Found")
                                Close()
                                Exit Sub
                            End If
                            rd = New rpt_TimeLossDaily
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("TimeLoss_Daily"))
                            Me.Text = "Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition3)
                            crReports.ReportSource = rd
                        Else
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !", MsgBoxStyle.Exclamation, "Record not Found")
                                Close()
                                Exit Sub
                            End If
                            rd = New rpt_OverTime
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                            Me.Text = "Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition3)
                            rd.SetParameterValue(2, Condition2)
                            crReports.ReportSource = rd
                        End If

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 23
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, Condition1, Condition2, Condition3, Condition4)

                        ' This empty-result path does not close the progress window itself; the
                        ' outer Finally closes it.
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            MsgBox("Sorry... No Record Found ! ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If

                        Dim DataArr() As String
                        ' Condition5 carries three values joined by "~", so "A~B~C" sets
                        ' parameters 2, 3 and 4 to A, B and C. With fewer than three parts, the
                        ' DataArr index throws into the Catch after rd has already been created.
                        DataArr = Condition5.Split("~")
                        rd = New PerformanceGraph
                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("DAILYPERFORMANCEGRAPH"))
                        Me.Text = "Graph Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition1)
                        rd.SetParameterValue(1, Condition3)
                        rd.SetParameterValue(2, DataArr(0))
                        rd.SetParameterValue(3, DataArr(1))
                        rd.SetParameterValue(4, DataArr(2))
                        crReports.ReportSource = rd
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 24

                    Try
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        rd = New rptLeftJoinEmp
                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_PaySlip"))
                        Me.Text = "Employee Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition1)
                        rd.SetParameterValue(1, Condition3)
                        crReports.ReportSource = rd

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 25

                    ' Case 25 has no Try of its own, so a failure here is reported by the outer
                    ' Catch. Only IMAGEDATA, ALL and WITHOUTIMAGE build a report; any other kind
                    ' loads data and shows nothing.
                    LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)
                    If Condition2 = "IMAGEDATA" Or Condition2 = "ALL" Or Condition2 = "WITHOUTIMAGE" Then
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        rd = New rpt_emp_image
                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Present_Absent"))
                        Me.Text = "Employee Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition3)
                        rd.SetParameterValue(1, Condition1)
                        rd.SetParameterValue(2, Condition2)
                        crReports.ReportSource = rd
                    End If

                Case 26
                    Try
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        rd = New rpt_Emp_Working_Left
                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_PaySlip"))
                        Me.Text = " Employees Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition1)
                        rd.SetParameterValue(1, Condition3)
                        crReports.ReportSource = rd
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 27
                    Try
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)


                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub

                        End If
                        rd = New rpt_Count_Employee
                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_PaySlip"))
                        Me.Text = "Employees Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition2)
                        rd.SetParameterValue(1, Condition3)
                        crReports.ReportSource = rd

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 28
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        rd = New rpt_LoanAdvance
                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Dt_LoanAdvance"))
                        Me.Text = "Loan  Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition1)
                        rd.SetParameterValue(1, Condition3)
                        rd.SetParameterValue(2, Condition2)
                        crReports.ReportSource = rd
                    Catch ex As Exception
                        ShowErrorMessage(ex)
                    End Try

                Case 29
                    Try
                        ' PF_FORM10C and PF_FORM19 skip the loader entirely, so objEmpDataSet is
                        ' not refreshed for them. Neither branch below binds a table, and
                        ' PF_FORM19 sets no parameters either.
                        If Condition2 = "PF_FORM10C" Or Condition2 = "PF_FORM19" Then
                        Else
                            LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)

                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !   ", MsgBoxStyle.Exclamation, "Record not Found")
                                Close()
                                Exit Sub
                            End If
                        End If

                        If Condition2 = "PF_FORM19" Then
                            rd = New rpt_Form19
                            Me.Cursor = Cursors.WaitCursor
                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            crReports.ReportSource = rd
                        ElseIf Condition2 = "PF_FORM10C" Then
                            rd = New rpt_PF_Form10_C
                            Me.Cursor = Cursors.WaitCursor
                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition2)
                            crReports.ReportSource = rd

                        ElseIf Condition2 = "PF_FORM6A" Then
                            ' Shows the summary and detail buttons. The three-argument
                            ' SetParameterValue names the subreport "pf", so p_date is set on that
                            ' subreport rather than on the main report.
                            btn_Summary.Visible = True
                            btn_detail.Visible = True

                            rd = New rpt_PF_Form6A_2
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                            Me.Cursor = Cursors.WaitCursor
                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, "PF_FORM6A")
                            rd.SetParameterValue(1, Condition4)
                            rd.SetParameterValue("p_date", Condition3, "pf")
                            crReports.ReportSource = rd

                        ElseIf Condition2 = "PF_FORM2" Then
                            rd = New rpt_PF_Form2
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))

                            If rd.Subreports.Count > 0 Then

                                ' Renames the DataSet's second table to Dt_Pf_Report so the name
                                ' lookup on the next line finds it. This requires the loader to
                                ' have returned at least two tables whenever the report class has
                                ' subreports. The Frm2 subreport is given the same Salary_Report
                                ' table as the main report.
                                objEmpDataSet.Tables(1).TableName = "Dt_Pf_Report"

                                rd.Subreports("Form2").SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                                rd.Subreports("Frm2").SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                            End If

                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition2)
                            crReports.ReportSource = rd

                        ElseIf Condition2 = "PF CHALLAN" Then
                            rd = New rpt_PFChallan
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, strCompName)
                            rd.SetParameterValue(1, strCompAddress)
                            rd.SetParameterValue(2, Condition1)
                            rd.SetParameterValue(3, Condition3)
                            rd.SetParameterValue(4, Condition2)
                            rd.SetParameterValue(5, Condition4)
                            rd.SetParameterValue(6, Condition5)
                            rd.SetParameterValue(7, Condition6)
                            crReports.ReportSource = rd

                        ElseIf Condition2 = "PF_FORM5" Or Condition2 = "PF_FORM10" Or Condition2 = "PF_FORM11" Then
                            ' PF_FORM5, PF_FORM10 and PF_FORM11 reuse the rpt_PF_Form10_C class
                            ' but, unlike PF_FORM10C, bind Dt_Pf_Report.
                            rd = New rpt_PF_Form10_C
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition2)
                            crReports.ReportSource = rd

                        ElseIf Condition2 = "PF_R1" Or Condition2 = "PF_FORM12A" Then
                            rd = New rpt_PFR1
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition2)
                            rd.SetParameterValue(2, Condition4)
                            rd.SetParameterValue(3, Condition5)
                            crReports.ReportSource = rd
                        ElseIf Condition2 = "BRANCH_WISE" Or Condition2 = "DEPT_WISE" Or Condition2 = "BRANCH_C" Or Condition2 = "DEPT_C" Then

                            rd = New rpt_pf_AnnuallyReport
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            rd.SetParameterValue(2, Condition2)
                            crReports.ReportSource = rd
                        ElseIf Condition2 = "FORM3A" Then
                            rd = New rpt_pf_Form3AReport
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition2)
                            rd.SetParameterValue(1, Condition3)
                            crReports.ReportSource = rd
                        ElseIf Condition2 = "PF_DES" Or Condition2 = "PF_BES" Or Condition2 = "PF_ER" Or Condition2 = "PF_FORM9" Then
                            rd = New rpt_PF_MonthlyBranchDept
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition2)
                            rd.SetParameterValue(2, Condition1)
                            crReports.ReportSource = rd
                        Else

                            ' Any other Condition2, such as the PF, BPF and DPF kinds that
                            ' btnExport lists, uses the per-employee PF report.
                            rd = New rpt_PF_EmpReport
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                            Me.Text = "PF Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition3)
                            rd.SetParameterValue(2, Condition2)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        ShowErrorMessage(ex)
                    End Try
                Case 31
                    Try
                        ' Unlike most cases, Condition2 goes into the loader's first condition
                        ' slot here.
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, Condition2)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If


                        If Condition2.ToUpper = "ESIC_FORM3" Or Condition2.ToUpper = "ESIC_FORM53" Then
                            rd = New rpt_EsicForm
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                            Me.Text = "Salary Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition2)
                            crReports.ReportSource = rd

                        ElseIf Condition2.ToUpper = "ESIC_FORM1" Or Condition2.ToUpper = "ESIC_FORM2" Or Condition2.ToUpper = "ESIC_CARD" Then
                            rd = New rpt_EsicForm1
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                            ' And evaluates both sides, which does no harm here. For ESIC_FORM1
                            ' and ESIC_CARD, when the class has subreports, table index 1 is
                            ' renamed Dt_Summery and bound to the family-detail subreport;
                            ' ESIC_FORM2 is excluded.
                            If rd.Subreports.Count > 0 And Condition2.ToUpper <> "ESIC_FORM2" Then
                                objEmpDataSet.Tables(1).TableName = "Dt_Summery"
                                rd.Subreports("F1_FamilyDtl").SetDataSource(objEmpDataSet.Tables("Dt_Summery"))
                            End If
                            crReports.EnableDrillDown = False
                            Me.Text = "Salary Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition2)
                            crReports.ReportSource = rd

                        ElseIf Condition2.ToUpper = "ESIC_FORM5" Then
                            ' ESIC_FORM5 shows the summary and detail buttons, whose handlers
                            ' rebuild rpt_EsicForm from the same Salary_Report table.
                            btn_detail.Visible = True
                            btn_Summary.Visible = True
                            rd = New rpt_EsicForm
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                            Me.Text = "Salary Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition2)
                            crReports.ReportSource = rd
                        Else
                            ' Any other ESIC kind uses rpt_Esic, with company name, company
                            ' address and all six conditions as eight parameters.
                            rd = New rpt_Esic
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                            Me.Text = "Salary Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, strCompName)
                            rd.SetParameterValue(1, strCompAddress)
                            rd.SetParameterValue(2, Condition1)
                            rd.SetParameterValue(3, Condition2)
                            rd.SetParameterValue(4, Condition3)
                            rd.SetParameterValue(5, Condition4)
                            rd.SetParameterValue(6, Condition5)
                            rd.SetParameterValue(7, Condition6)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try

                Case 32
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !   ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        ' Both PT report classes bind Dt_Pf_Report. EMP_SUMMARY and PT_CHALLAN get
                        ' a fourth parameter, Condition4.
                        If Condition2 = "EMP_SUMMARY" Or Condition2 = "PT_CHALLAN" Then
                            rd = New rpt_PTReport
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                            Me.Text = "PT Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            rd.SetParameterValue(2, Condition2)
                            rd.SetParameterValue(3, Condition4)
                            crReports.ReportSource = rd

                        Else
                            rd = New rpt_PT
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                            Me.Text = "PT Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            rd.SetParameterValue(2, Condition2)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        ShowErrorMessage(ex)
                    End Try

                Case 33
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !   ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If

                        ' Cases 33 and 34 call the loader the same way as case 32 but bind the
                        ' Daily_Attendance table.
                        rd = New Rpt_EmpTrsn
                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Daily_Attendance"))
                        Me.Text = "Employee Transfer Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition3)
                        rd.SetParameterValue(1, Condition2)
                        rd.SetParameterValue(2, Condition1)
                        crReports.ReportSource = rd

                    Catch ex As Exception
                        ShowErrorMessage(ex)
                    End Try

                Case 34
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !   ", MsgBoxStyle.Exclamation, "Record not Found")
                            Close()
                            Exit Sub
                        End If
                        rd = New rptEmpTemperature
                        Me.Cursor = Cursors.WaitCursor
                        rd.SetDataSource(objEmpDataSet.Tables("Daily_Attendance"))
                        Me.Text = "Employee In/Out Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition3)
                        rd.SetParameterValue(1, Condition1)
                        rd.SetParameterValue(2, Condition2)
                        crReports.ReportSource = rd

                    Catch ex As Exception
                        ShowErrorMessage(ex)
                    End Try


            End Select
        Catch Err As Exception
            ' Errors not caught inside a case reach this handler, for example those from case 25
            ' or from creating the BCLDevice. The form stays open after the message.
            MessageBox.Show("Error Occur !" & Err.Message.ToString(), "Report Error")
            df.Close()

            df.Dispose()
        Finally
            ' Runs on every exit, including the Exit Sub paths inside the cases, so the progress
            ' window opened at the start of Load is closed once building ends.
            df.Close()

            df.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' With this constructor no fields are set, so intCaller stays 0 and Load matches no case,
    ''' leaving the viewer empty.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only stores the caller code, period, company details and conditions for Load; nothing is
    ''' queried here. Optional strings default to empty and strDbtype defaults to "SQL". A failure
    ''' is shown in a message box and not rethrown.
    ''' </summary>
    Public Sub New(ByVal caller As Integer, ByVal strEmployeeID As String, ByVal date_From As Date, Optional ByVal date_To As Date = Nothing, Optional ByVal CompNm As String = "", Optional ByVal CmpAddress As String = "", Optional ByVal Cond1 As String = "", Optional ByVal Cond2 As String = "", Optional ByVal Cond3 As String = "", Optional ByVal Cond4 As String = "", Optional ByVal Cond5 As String = "", Optional ByVal Dt_CompLogo As DataTable = Nothing, Optional ByVal Cond6 As String = "", Optional ByVal strDbtype As String = "SQL")
        Try
            intCaller = caller
            strEmpID = strEmployeeID
            dtpFrom = date_From
            dtpTo = date_To
            Condition1 = Cond1
            Condition2 = Cond2
            Condition3 = Cond3
            Condition4 = Cond4
            Condition5 = Cond5
            Condition6 = Cond6
            strCompName = CompNm
            strCompAddress = CmpAddress
            Dt_Image = Dt_CompLogo
            strDatabaseType = strDbtype
            InitializeComponent()
        Catch ex As Exception
            MessageBox.Show("Error Occur !" & ex.Message.ToString(), "Call Report Viewer   ")
        End Try
    End Sub


    Private Sub btn_Summary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Summary.Click
        Try
            ' ReleaseReport detaches and disposes the current report before a new one is created,
            ' so the viewer never holds a disposed document. The branches match the three kinds
            ' that make these buttons visible: ESIC_FORM5, PF_FORM6A and, through the Else,
            ' FORM12.
            ReleaseReport()

            If Condition2 = "ESIC_FORM5" Then
                rd = New rpt_EsicForm
                Me.Cursor = Cursors.WaitCursor
                rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                crReports.EnableDrillDown = False
                Me.Text = "Salary Report"
                Me.Cursor = Cursors.Default
                rd.SetParameterValue(0, "ESIC_FORM5")
                crReports.ReportSource = rd
            ElseIf Condition2 = "PF_FORM6A" Then
                rd = New rpt_PF_Form6A_2


                Me.Cursor = Cursors.WaitCursor
                rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                crReports.EnableDrillDown = False
                Me.Text = "PF Report"
                Me.Cursor = Cursors.Default
                rd.SetParameterValue(0, "PF_FORM6A")
                rd.SetParameterValue(1, Condition4)
                rd.SetParameterValue("p_date", Condition3, "pf")
                crReports.ReportSource = rd
            Else
                ' Marks the view as the summary so that btnExport in case 6 uses the viewer's
                ' export. btn_detail sets FORM12_DTL instead, which routes export to
                ' Export_Custom.
                Condition4 = "FORM12_SUMMARY"
                rd = New rpt_Form_Summary12
                Me.Cursor = Cursors.WaitCursor
                rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_Payslip"))
                Me.Text = "Monthly Attendance Report"
                Me.Cursor = Cursors.Default
                rd.SetParameterValue(0, Condition1)
                rd.SetParameterValue(1, Condition2)
                rd.SetParameterValue(2, Condition3)
                crReports.ReportSource = rd
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btn_detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_detail.Click
        Try
            ' Rebuilds from the cached DataSet without querying again; each branch is the detail
            ' counterpart of the matching branch in btn_Summary.
            ReleaseReport()
            If Condition2 = "ESIC_FORM5" Then
                rd = New rpt_EsicForm
                Me.Cursor = Cursors.WaitCursor
                rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                ' The detail variant binds EsicForm5Detail to Daily_Attendance and passes
                ' "ESIC_FORM5t" as its first parameter.
                If rd.Subreports.Count > 0 Then
                    rd.Subreports("EsicForm5Detail").SetDataSource(objEmpDataSet.Tables("Daily_Attendance"))
                End If
                crReports.EnableDrillDown = False
                Me.Text = "Salary Report"
                Me.Cursor = Cursors.Default
                rd.SetParameterValue(0, "ESIC_FORM5t")
                crReports.ReportSource = rd
            ElseIf Condition2 = "PF_FORM6A" Then
                rd = New rpt_PF_Form6A_2
                Me.Cursor = Cursors.WaitCursor
                rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                ' The pf subreport and its p_date parameter are set only when the class has
                ' subreports. The main report gets PF_FORM6A_DTL as its first parameter.
                If rd.Subreports.Count > 0 Then
                    rd.Subreports("pf").SetDataSource(objEmpDataSet.Tables("Dt_Pf_Report"))
                    rd.SetParameterValue("p_date", Condition3, "pf")

                End If

                crReports.EnableDrillDown = False
                Me.Text = "PF Report"
                Me.Cursor = Cursors.Default
                rd.SetParameterValue(0, "PF_FORM6A_DTL")
                rd.SetParameterValue(1, Condition4)
                crReports.ReportSource = rd

            Else
                Condition4 = "FORM12_DTL"
                rd = New rpt_Form_Detail12
                Me.Cursor = Cursors.WaitCursor
                ' Unlike the summary, which binds Emp_Info_Payslip, the FORM12 detail binds
                ' Salary_Report.
                rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                Me.Text = "Monthly Attendance Report"
                Me.Cursor = Cursors.Default
                rd.SetParameterValue(0, Condition1)
                rd.SetParameterValue(1, Condition2)
                rd.SetParameterValue(2, Condition3)
                crReports.ReportSource = rd
            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Detaches the report from the viewer, then closes and disposes it and clears rd. A second
    ''' call, such as FormClosed after btnExit, therefore does nothing.
    ''' </summary>
    Private Sub ReleaseReport()
        If rd IsNot Nothing Then
            crReports.ReportSource = Nothing
            rd.Close()
            rd.Dispose()
            rd = Nothing
        End If
    End Sub

    Private Sub frmReportsViewer_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ReleaseReport()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try

            ' ExportReport opens the viewer's own export dialog for the report it displays.
            ' Export_Custom writes rd through a SaveFileDialog and offers to open the file. The
            ' route depends on intCaller and, in several cases, on Condition2 or Condition4.
            ' Combinations not listed, such as case 2 with a Condition4 not named below, export
            ' nothing.
            Select Case intCaller
                Case 1, 3, 4, 11, 18, 19, 20, 21, 22, 23, 24, 25, 27, 28
                    crReports.ExportReport()
                Case 31, 32, 33, 34
                    crReports.ExportReport()
                Case 2
                    If Condition4 = "GRPDETAIL" Or Condition4 = "PUNCH_IMAGE" Or Condition4 = "GRPSUMMARY" Or Condition4 = "RAW_PUNCH" Or Condition4 = "DEVICE_PUNCH" Or Condition4 = "PUNCH_IMAGE_TEMP" Then
                        crReports.ExportReport()

                    ElseIf Condition4 = "MATRIX" Or Condition4 = "GRPBYDATE" Then
                        Export_Custom()

                    End If

                Case 6
                    ' Condition4 is tested here so that a FORM12 summary uses the viewer export.
                    ' FORM12 detail and monthly kinds such as SUMMARY fall through to
                    ' Export_Custom.
                    If Condition2 = "E" Or Condition2 = "D" Or Condition2 = "SHIFTWISEATT" Or Condition2 = "EARLY_DEP_SUMM" Or Condition2 = "TOTAL_LOSS" Or Condition2 = "LATE_OVERSTAY" Or Condition2 = "EARLY_ARR_SUMM" Or Condition2 = "EARLY_DEP_SUMM" Or Condition2 = "OVERTIME_SUMM" Or Condition4 = "FORM12_SUMMARY" Then
                        crReports.ExportReport()
                    Else
                        Export_Custom()
                    End If

                Case 5
                    If Condition2 = "SUMMARY" Or Condition2 = "EMP_WISE_SAL_STATEMENT" Or Condition2 = "BANK_TRANSFER" Or Condition2 = "SAL_VARIANCE" Or Condition2 = "CLAIMREIMB" Or Condition2 = "PAIDREIMB" Or Condition2 = "EX-GRATIA" Or Condition2 = "ARREAR_DETAILS" Or Condition2 = "LEAVE_ENCASH" Or Condition2 = "GRATUITY_DETAILS" Then
                        crReports.ExportReport()

                    ElseIf Condition2 = "PAIDMATRIX" Or Condition2 = "RATEMATRIX" Or Condition2 = "COMP_WISE_MATRIX" Or Condition2 = "BRANCH_WISE_MATRIX" Or Condition2 = "DEPT_WISE_MATRIX" Or Condition2 = "SAL_MONTHLY" Then
                        Export_Custom()
                    End If

                Case 8, 9
                    If Condition2 = "PREVIOUSTAKEN" Or Condition2 = "DETAIL" Or Condition2 = "LEAVECARD" Or Condition2 = "LEAVEREGISTER" Or Condition2 = "LEAVEBACKUPEMP" Or Condition2 = "LEAVEENCASH" Or Condition2 = "OD_DETAIL" Then
                        crReports.ExportReport()
                    ElseIf Condition2 = "YEARLYMATRIX" Or Condition2 = "MATRIX" Or Condition2 = "CURRENTBALANCE" Then
                        Export_Custom()
                    End If

                Case 7, 10, 12, 13, 14, 15, 16, 17, 26
                    Export_Custom()
                Case 29
                    If Condition2 = "PF" Or Condition2 = "BPF" Or Condition2 = "DPF" Or Condition2 = "PF_BES" Or Condition2 = "PF_DES" Or Condition2 = "PF_FORM12A" Or Condition2 = "PF_FORM5" Or Condition2 = "PF_FORM10" Or Condition2 = "PF_R1" Or Condition2 = "PF CHALLAN" Or Condition2 = "PF_FORM6A" Or Condition2 = "FORM3A" Or Condition2 = "BRANCH_WISE" Or Condition2 = "DEPT_WISE" Or Condition2 = "BRANCH_C" Or Condition2 = "DEPT_C" Or Condition2 = "PF_FORM19" Or Condition2 = "PF_FORM2" Or Condition2 = "PF_FORM11" Or Condition2 = "PF_ER" Or Condition2 = "PF_FORM9" Or Condition2 = "PF_FORM10C" Then
                        crReports.ExportReport()
                    ElseIf Condition2 = "YEARLYMATRIX" Or Condition2 = "MATRIX" Then
                        Export_Custom()

                    End If
            End Select

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Export_Custom()

        Try
            ' FilterIndex is 1-based and follows the order of the filter string: 1 Excel, 2 PDF, 3
            ' Word, 4 CSV, 5 text. Choosing the PDF entry gives index 2 and PortableDocFormat.
            Dim Ds As New DiskFileDestinationOptions
            Dim crExportOptions As ExportOptions
            Dim CrFrmXlFrmtOptions As New ExcelFormatOptions
            CrFrmXlFrmtOptions = New ExcelFormatOptions
            Dim CrFrmRtfFrmtOptions As New PdfRtfWordFormatOptions
            Dim CrFrmTxFrmtOptions As New PdfRtfWordFormatOptions
            Dim CrFrmHtmlFrmtOptions As HTMLFormatOptions
            CrFrmHtmlFrmtOptions = New HTMLFormatOptions
            crExportOptions = New ExportOptions
            Dim objSfd As New SaveFileDialog
            Dim Path As String = ""
            objSfd.InitialDirectory = "c:\"
            objSfd.Filter = "Excel files (*.xls)|*.xls|PDF files (*.pdf)|*.pdf|Window Word files (*.doc)|*.doc|Comma Separated Value files (*.csv)|*.csv|Text files (*.txt)|*.txt"
            objSfd.FilterIndex = 1
            objSfd.RestoreDirectory = True
            objSfd.Title = "Export Report"

            ' Cancelling returns before rd's export settings are touched.
            If objSfd.ShowDialog = DialogResult.Cancel Then Exit Sub
            Path = objSfd.FileName

            If objSfd.FilterIndex = 1 Then  'Excel
                crExportOptions.ExportFormatType = ExportFormatType.Excel
                ExportCrystolReport(Path, CrFrmXlFrmtOptions, crExportOptions)
            ElseIf objSfd.FilterIndex = 2 Then  'Pdf
                crExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
                ExportCrystolReport(Path, CrFrmRtfFrmtOptions, crExportOptions)
            ElseIf objSfd.FilterIndex = 3 Then  'Window Word
                crExportOptions.ExportFormatType = ExportFormatType.WordForWindows
                ExportCrystolReport(Path, CrFrmTxFrmtOptions, crExportOptions)
            ElseIf objSfd.FilterIndex = 4 Then  'CSV
                crExportOptions.ExportFormatType = ExportFormatType.CharacterSeparatedValues
                ExportCrystolReport(Path, New CharacterSeparatedValuesFormatOptions, crExportOptions)
            ElseIf objSfd.FilterIndex = 5 Then  'Text
                crExportOptions.ExportFormatType = ExportFormatType.Text
                ExportCrystolReport(Path, New TextFormatOptions, crExportOptions)
            End If

            ' The file is written only here; ExportCrystolReport just fills rd.ExportOptions. Each
            ' choice above sets those options before this call.
            rd.Export()
            Dim objResult As New System.Windows.Forms.DialogResult
            objResult = MessageBox.Show("Do You Wish To Open File Now ?", "Record Exported Successfully !!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If objResult = System.Windows.Forms.DialogResult.Yes Then
                ' Process.Start hands the path to the shell, which opens the file with the program
                ' associated with its extension.
                System.Diagnostics.Process.Start(Path)
            End If
        Catch Err As Exception
            ShowErrorMessage(Err)
        End Try

    End Sub
    ''' <summary>
    ''' Copies only the format type from crExportType, and always sets the destination to a disk
    ''' file at Path. Errors are shown but not rethrown, so Export_Custom still calls rd.Export with
    ''' whatever options rd already held.
    ''' </summary>
    Private Sub ExportCrystolReport(ByVal Path As String, ByVal Format As ExportFormatOptions, ByVal crExportType As ExportOptions)
        Try
            Dim CrDestFileOptions As New DiskFileDestinationOptions
            CrDestFileOptions.DiskFileName = Path
            With rd.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = crExportType.ExportFormatType
                .DestinationOptions = CrDestFileOptions
                .FormatOptions = Format
            End With
        Catch Err As Exception
            ShowErrorMessage(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one PDF per row of Emp_info_PaySlip by exporting page N of rd for row N, which relies
    ''' on each payslip filling exactly one page in row order. Files go under
    ''' StartupPath\SalaryReport in a folder named after dtpFrom's month and year. Returns True once
    ''' every page is written. On an error it shows the message and returns False, the Boolean
    ''' default, and files already written stay in place.
    ''' </summary>
    Function ExportPdfPayslip() As Boolean
        Try
            Dim Ds As DiskFileDestinationOptions
            Dim CrFrmPdfFrmtOptions As CrystalDecisions.Shared.PdfRtfWordFormatOptions
            Dim crExportOptions As New ExportOptions
            CrFrmPdfFrmtOptions = CrystalDecisions.Shared.ExportOptions.CreatePdfRtfWordFormatOptions
            Ds = CrystalDecisions.Shared.ExportOptions.CreateDiskFileDestinationOptions()

            Dim dtDistinctTable, dtEmployee As DataTable
            dtDistinctTable = objEmpDataSet.Tables("Emp_info_PaySlip")
            ' ToTable with distinct set to False copies every row and column of the current view,
            ' giving a row list that lines up with the page numbers.
            dtEmployee = dtDistinctTable.DefaultView.ToTable(String.Empty, False)
            dtEmployee.TableName = "Employee"

            ' The loop is 1-based to match page numbers, and Rows(count1 - 1) converts to the
            ' 0-based row. With three payslip rows, page 2 is exported for the row at index 1.
            For count1 As Integer = 1 To objEmpDataSet.Tables("Emp_info_PaySlip").Rows.Count

                CrFrmPdfFrmtOptions.FirstPageNumber = count1
                CrFrmPdfFrmtOptions.LastPageNumber = count1
                CrFrmPdfFrmtOptions.UsePageRange = True
                crExportOptions.ExportFormatOptions = CrFrmPdfFrmtOptions
                crExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
                ' The directory checks run on every pass but create each folder only the first
                ' time. MonthName with False gives the full month name, so a period starting in
                ' March writes to a folder named "March_" followed by the year.
                Dim path As String = Application.StartupPath + "\SalaryReport"
                If Not System.IO.Directory.Exists(path) Then
                    System.IO.Directory.CreateDirectory(path)
                End If

                Dim MonthPath As String = System.IO.Path.Combine(path, MonthName(dtpFrom.Month, False) + "_" & dtpFrom.Year)
                If Not System.IO.Directory.Exists(MonthPath) Then
                    System.IO.Directory.CreateDirectory(MonthPath)
                End If

                Dim ecode, EmpName As String
                ecode = dtEmployee.Rows(count1 - 1)("Employee_code")
                EmpName = dtEmployee.Rows(count1 - 1)("Employee Name")

                ' The file name is built from the Employee_code and Employee Name columns, so two
                ' rows with the same code and name write to the same file.
                Ds.DiskFileName = "" + MonthPath + "\" + ecode + "_" + EmpName + ".pdf"
                crExportOptions.ExportDestinationOptions = Ds
                crExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
                ' The same options object is reused on every pass; only the page range and file
                ' name change between rows.
                rd.Export(crExportOptions)
            Next
            Return True
        Catch Err As Exception
            ShowErrorMessage(Err)
        End Try
    End Function

End Class
