' Lets the attendance user control act on its date range and employee selection. The behaviour
' depends on the upper-cased strFrmTag, whether it is modifying punches, processing attendance or
' calculating salary. Each action follows the same path. It gathers the checked employee ids from
' Dt_FilterEmployee, passes them to CraeteStaticBulk_EmpTable, removes duplicate punches through
' BCLCommonMaster, optionally runs the attendance process, and then opens a modal form for that
' tag. Shared fields carry state between handlers: dt_From/dt_To hold the range, and blnLoad stops
' the date handlers from acting while it is True.
Imports System.Data
Imports System.Data.OleDb
Imports BCLWorkforce
Imports talleNex.ModGeneral
Imports talleNex.m_Variable
Imports talleNex.frmEmpMonthly_Working
Imports CustomComboBox.CustomComboBox
Partial Public Class UserControl_Attendance
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Picks one branch by strFrmTag. Every database step runs before the modal form opens, so the
    ''' form sees punches that have already been cleaned and, where applicable, processed. A tag
    ''' that matches no branch does nothing but reset blnLoad.
    ''' </summary>
    Private Sub btn_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Modify.Click
        Try
            If strFrmTag.ToUpper = "PUNCH" Then
                dt_From = dtp_From.Value.Date : dt_To = dtp_To.Value.Date
                ' For a single employee, duplicate punches are removed by employee id over the
                ' whole From–To range before the correction form loads the punches.
                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "DELETE_DUPLICATE_PUNCH_EMPWISE", strDbtype, 1)
                    obj.DML_Punch(intEmployee_Id, dt_From, dt_To, strDbtype, 0)
                End Using
                Dim frm As New frmPunch_Correction(intEmployee_Id, strSelectedEmployee, "MODIFY", dtp_From.Value.Date, dtp_To.Value.Date, strCardNo, intEmp_Company_Id, intReportType, "PUNCH_CORRECTION", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMP_WISE_PA" Then
                dt_From = dtp_From.Value.Date : dt_To = dtp_To.Value.Date
                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "DELETE_DUPLICATE_PUNCH_EMPWISE", strDbtype, 1)
                    obj.DML_Punch(intEmployee_Id, dt_From, dt_To, strDbtype, 0)
                End Using
                ' Wraps the one current employee in a one-column "ID" table, so the bulk helper
                ' used for multi-employee tags works here too.
                Dim Dtemp As New DataTable                                                                                        '----Create the DataTable
                Dtemp.Columns.Add("ID", GetType(Integer))
                Dtemp.Rows.Add(intEmployee_Id)
                ' Called with "TABLE" before strstaticTable is passed to the duplicate delete and
                ' to the attendance process. It is called again with "XML" before the form opens,
                ' so the order of these calls matters.
                Call CraeteStaticBulk_EmpTable(Dtemp, strDbtype, "TABLE", "Emp")
                dt_From = dtp_From.Value.Date : dt_To = dtp_To.Value.Date
                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                    obj.DML_Punch(strstaticTable, dt_From, dt_To, strDbtype, 0)
                End Using
                ' The command type argument is fixed to "SQL", while strDbtype is still passed to
                ' the procedure call itself.
                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "ATTENDANCE_PROCESS_ALL", "SQL", 1)
                    obj.Execute_StoredProcedure(strstaticTable, dt_From, dt_To, 0, strDbtype, 0, "")
                End Using
                Call CraeteStaticBulk_EmpTable(Dtemp, strDbtype, "XML", "Emp")
                Dim fr As New frm_EmpAttendance(intEmployee_Id, strSelectedEmployee, "MODIFY", dtp_From.Value.Date, dtp_To.Value.Date, strCardNo, intEmp_Company_Id, intReportType, "", strDbtype)
                fr.ShowInTaskbar = False
                fr.ShowDialog()
            ElseIf strFrmTag.ToUpper = "DATE_WISE_PA" Then
                ' Copies the currently filtered view, keeps only rows with chk=1, and projects the
                ' employee_id column. For example, five visible rows with two ticked give a
                ' two-row table of employee ids.
                Dim dt As New DataTable, Dtemp As New DataTable : Dtemp = Dt_FilterEmployee.DefaultView.ToTable
                Dim strColArray As String() = "chk,employee_id".Split(",")
                Dtemp.DefaultView.RowFilter = "chk=1"                                                                        '----Create the DataTable
                dt = Dtemp.DefaultView.ToTable(String.Empty, False, strColArray(1))
                ' An empty selection stops here with a warning, before any table is built or any
                ' punch is deleted.
                If dt.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                End If
                Call CraeteStaticBulk_EmpTable(dt, strDbtype, "TABLE", "Emp")

                ' Both bounds take the To date, so duplicate removal covers only that single day,
                ' matching the daily form opened below.
                dt_From = dtp_To.Value.Date : dt_To = dtp_To.Value.Date
                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                    obj.DML_Punch(strstaticTable, dt_From, dt_To, strDbtype, 0)
                End Using

                Call CraeteStaticBulk_EmpTable(dt, strDbtype, "XML", "Emp")                '----Create the DaTable
                Dim frm As New frm_EmpAttendanceDaily("MODIFY", dtp_To.Value.Date, strEmpId, 0, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Then
                Dim dt As New DataTable, Dtemp As New DataTable : Dtemp = Dt_FilterEmployee.DefaultView.ToTable
                Dim strColArray As String() = "chk,employee_id".Split(",")
                Dtemp.DefaultView.RowFilter = "chk=1"                                                                          '----Create the DataTable
                dt = Dtemp.DefaultView.ToTable(String.Empty, False, strColArray(1))
                If dt.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                End If
                Call CraeteStaticBulk_EmpTable(dt, strDbtype, "TABLE", "Emp")

                ' Uses the same one-day range as the daily branch; only dtp_To's date is used as
                ' the month reference for the monthly form.
                dt_From = dtp_To.Value.Date : dt_To = dtp_To.Value.Date
                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                    obj.DML_Punch(strstaticTable, dt_From, dt_To, strDbtype, 0)
                End Using

                Call CraeteStaticBulk_EmpTable(dt, strDbtype, "XML", "Emp")
                Dim frm As New frm_EmpMonthlyAttendance("MODIFY", dtp_To.Value.Date, strEmpId, 0, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Then
                Dim dt As New DataTable, Dtemp As New DataTable : Dtemp = Dt_FilterEmployee.DefaultView.ToTable
                Dim strColArray As String() = "chk,employee_id".Split(",")
                Dtemp.DefaultView.RowFilter = "chk=1"                                                                                '----Create the DataTable
                dt = Dtemp.DefaultView.ToTable(String.Empty, False, strColArray(1))
                If dt.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                End If
                Call CraeteStaticBulk_EmpTable(dt, strDbtype, "TABLE", "Emp")

                ' Unlike the single-day tags, this branch uses the full From–To range for both the
                ' duplicate delete and the attendance process.
                dt_From = dtp_From.Value.Date : dt_To = dtp_To.Value.Date
                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                    obj.DML_Punch(strstaticTable, dt_From, dt_To, strDbtype, 0)
                End Using
                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "ATTENDANCE_PROCESS_ALL", "SQL", 1)
                    obj.Execute_StoredProcedure(strstaticTable, dt_From, dt_To, 0, strDbtype, 0, "")
                End Using

                Call CraeteStaticBulk_EmpTable(dt, strDbtype, "XML", "Emp")
                Dim frm As New frm_EmpDateAttendance("MODIFY", dtp_From.Value.Date, dtp_To.Value.Date, strEmpId, 0, "", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "PUNCH_DAILY" Then
                Dim dt As New DataTable, Dtemp As New DataTable : Dtemp = Dt_FilterEmployee.DefaultView.ToTable
                Dim strColArray As String() = "chk,employee_id".Split(",")
                Dtemp.DefaultView.RowFilter = "chk=1"                                                                            '----Create the DataTable
                dt = Dtemp.DefaultView.ToTable(String.Empty, False, strColArray(1))
                If dt.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                End If
                Call CraeteStaticBulk_EmpTable(dt, strDbtype, "TABLE", "Emp")

                dt_From = dtp_To.Value.Date : dt_To = dtp_To.Value.Date
                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                    obj.DML_Punch(strstaticTable, dt_From, dt_To, strDbtype, 0)
                End Using


                ' No "XML" rebuild runs before this form, unlike the other multi-employee
                ' branches; the form gets strEmpId directly.
                Dim frm As New frmAddManual_Punch("MODIFY", dtp_To.Value.Date, strEmpId, 0, "PUNCH_CORRECTION", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Then
                Dim dt As New DataTable, Dtemp As New DataTable : Dtemp = Dt_FilterEmployee.DefaultView.ToTable
                Dim strColArray As String() = "chk,employee_id".Split(",")
                Dtemp.DefaultView.RowFilter = "chk=1"                                                                            '----Create the DataTable
                dt = Dtemp.DefaultView.ToTable(String.Empty, False, strColArray(1))
                If dt.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                End If
                Call CraeteStaticBulk_EmpTable(dt, strDbtype, "TABLE", "Emp")

                ' dt_From and dt_To are set to the To date, but no duplicate delete or process
                ' runs for this tag before the form opens.
                dt_From = dtp_To.Value.Date : dt_To = dtp_To.Value.Date


                Dim frm As New frmExGratiaProcess("MODIFY", dtp_To.Value.Date, strEmpId, 0, "GRATIA_PROCESS", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "PERQUISITES_DETAILS" Then

                ' Needs no checked-employee selection; it works on the current employee and passes
                ' "DATE_WISE_PA" as the form's tag argument.
                Dim frm As New frm_PerquisitesDetails("MODIFY", intEmployee_Id, strSelectedEmployee, "DATE_WISE_PA", 0, strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()

            End If
            ' Clears blnLoad so the date handlers react to later changes. This line is skipped if
            ' an exception reaches the Catch.
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' When From changes for the month-based tags, To is set to the day before the same day next
    ''' month. For example, the 15th gives the 14th of the following month.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged
        Try
            ' blnLoad being True means the values are being set by code, so the handler ignores
            ' the change.
            If blnLoad = True Then Exit Sub
            If strFrmTag.ToUpper = "PUNCH" Or strFrmTag.ToUpper = "EMP_WISE_PA" Then
                ' A date in year 1900 in either picker stops the handler before any field or
                ' picker is changed.
                If dtp_From.Value.Year = 1900 Or dtp_To.Value.Year = 1900 Then Exit Sub
            ElseIf strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "CALCULATE_SALARY" Or strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Then
                Dim DT_Temp As Date
                If dtp_From.Value.Year = 1900 Or dtp_To.Value.Year = 1900 Then Exit Sub
                ' MaxDate is set before Value, so the new To date never exceeds the picker's
                ' current maximum, which would throw. Assigning dtp_To.Value raises
                ' dtp_To_ValueChanged, which refills the grids.
                dt_From = dtp_From.Value.Date : DT_Temp = DateAdd(DateInterval.Month, 1, dt_From).AddDays(-1) : dtp_To.MaxDate = DT_Temp : dtp_To.Value = DT_Temp
            End If
            ' Overwrites dt_From with the full picker value, time included, for every tag that
            ' gets this far.
            dt_From = dtp_From.Value
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A change to To refreshes the employee grid, master grid and record filter. For the tags
    ''' listed below, it then re-applies the header checkbox so the selection matches the refreshed
    ''' rows.
    ''' </summary>
    Private Sub dtp_To_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_To.ValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If dtp_From.Value.Year = 1900 Or dtp_To.Value.Year = 1900 Then Exit Sub
            ' For single-day tags, From is forced to equal To. This raises dtp_From_ValueChanged,
            ' which for these tags only updates dt_From.
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "DATE_WISE_PA" Or strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Then dtp_From.Value = dtp_To.Value
            Fill_EmployeeGrid() : Filter_MasterGrid() : Filter_Record()

            ' This tag list differs from the one in the punch-type handler: it adds
            ' EMP_GRAITA_DETAILS.
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "DATE_WISE_PA" Or strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Or strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Or strFrmTag.ToUpper = "SPECIALHOLIDAY" Then HeaderCheckBoxClick(HeaderCheckBox)
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ddl_punchType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If blnLoad = True Then Exit Sub
            ' The selected index becomes intReportType, which is later passed to
            ' frmPunch_Correction, before the grids are refilled with it.
            intReportType = Me.ddl_punchType.SelectedIndex
            Fill_EmployeeGrid() : Filter_MasterGrid() : Filter_Record()
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "DATE_WISE_PA" Or strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Or strFrmTag.ToUpper = "SPECIALHOLIDAY" Then HeaderCheckBoxClick(HeaderCheckBox)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only PUNCH_DAILY opens anything. Get_EmployeeID_List runs first so strEmpId is current when
    ''' the form is built.
    ''' </summary>
    Private Sub btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If strFrmTag.ToUpper = "PUNCH_DAILY" Then
                Get_EmployeeID_List()
                Dim frm As New frmAddManual_Punch("NEW", dtp_To.Value.Date, strEmpId, 0, "PUNCH_CORRECTION", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_CalculateAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CalculateAtt.Click
        Try
            If strFrmTag.ToUpper = "PUNCH" Then
                ' Uses the dt_From/dt_To fields set by the date handlers rather than reading the
                ' pickers, and passes intCompany_Id rather than intEmp_Company_Id.
                Dim frm As New frmPunch_Correction(intEmployee_Id, strSelectedEmployee, "MODIFY", dt_From.Date, dt_To.Date, strCardNo, intCompany_Id, intReportType, "ATTENDANCE_PROCESS", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "PUNCH_DAILY" Then
                ' Commits pending edits in Dt_Filter_Record before the employee id list is rebuilt
                ' for the processing form.
                Dt_Filter_Record.AcceptChanges()
                dt_From = dtp_From.Value : dt_To = dtp_To.Value : Get_EmployeeID_List()
                Dim frm As New frmAddManual_Punch("MODIFY", dt_To.Date, strEmpId, 0, "ATTENDANCE_PROCESS", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                ' Builds the checked-employee table and clears duplicate punches over the full
                ' range. The monthly working form is then opened in ATTENDANCE_PROCESS mode.
                dt_To = dtp_To.Value
                Dim dt As New DataTable, Dtemp As New DataTable : Dtemp = Dt_FilterEmployee.DefaultView.ToTable
                Dim strColArray As String() = "chk,employee_id".Split(",")
                Dtemp.DefaultView.RowFilter = "chk=1"                                                                                  '----Create the DataTable
                dt = Dtemp.DefaultView.ToTable(String.Empty, False, strColArray(1))
                If dt.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                End If
                Call CraeteStaticBulk_EmpTable(dt, strDbtype, "TABLE", "Emp")

                dt_From = dtp_From.Value.Date : dt_To = dtp_To.Value.Date

                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                    obj.DML_Punch(strstaticTable, dt_From, dt_To, strDbtype, 0)
                End Using

                Dim frm As New frmEmpMonthly_Working("MODIFY", dt_From.Date, dt_To.Date, strEmpId, 0, "ATTENDANCE_PROCESS", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CALCULATE_SALARY" Then
                ' The progress form is created first, so the Catch block can dispose it if any
                ' later step throws.
                df = New MyProgress
                Dim dt As New DataTable, Dtemp As New DataTable : Dtemp = Dt_FilterEmployee.DefaultView.ToTable
                Dim strColArray As String() = "chk,employee_id".Split(",")
                Dtemp.DefaultView.RowFilter = "chk=1" : dt = Dtemp.DefaultView.ToTable(String.Empty, False, strColArray(1))
                If dt.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                End If
                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "EXIST_ATTENDANCE", strDbtype, 1)
                    ' Attendance existence is checked against the first day of the From month. For
                    ' example, the 17th of a month becomes the 1st of that month.
                    Dim dtStartDate As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                    If obj.IsAlreadyMasterName(0, 0, 0, strDbtype, dtStartDate) = False Then
                        MessageBox.Show("Attendance not found for selected month for salary calculation", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                    End If
                End Using

                Using obj As New BCLCommonMaster(m_Variable.G_ConString, "EXIST_SALARY", strDbtype, 1)
                    ' The salary check passes the full From value, not the month start. Answering
                    ' No, which is the default button, leaves existing salary data untouched.
                    If obj.IsAlreadyMasterName(0, 0, 0, strDbtype, dtp_From.Value) Then
                        If MessageBox.Show("Salary for selected month already Calculated,would you like to overwrite data", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
                    End If
                End Using

                df.show_data("Please Wait ...Loading")
                dt_To = dtp_To.Value
                ' This local variable shadows the shared strstaticTable. For ACCESS it takes the
                ' module value after the bulk table is built. Otherwise it holds the selected ids
                ' serialized as XML under the table name "emp_list".
                Dim strstaticTable As String
                If strDbtype = "ACCESS" Then
                    Call CraeteStaticBulk_EmpTable(dt, strDbtype, "TABLE", "Emp") : strstaticTable = m_Variable.strstaticTable
                Else
                    Using sw As New IO.StringWriter()
                        dt.TableName = "emp_list" : dt.WriteXml(sw) : strstaticTable = sw.ToString()
                    End Using
                End If
                ' Salary calculation runs before the monthly master insert, and both receive the
                ' same employee list string.
                Call Calaculate_Salary(strstaticTable)
                Call InsertMonthlyMasterProcess(strstaticTable)
                df.Dispose()
                MessageBox.Show("Salary Calculation Done !!!", "Confirmation...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The salary form is opened with dt_Startval for both dates and with strEmp_Id,
                ' not the picker values or strEmpId used elsewhere.
                Dim frm As New frm_EmpSalary("MODIFY", dt_Startval.Date, dt_Startval.Date, strEmp_Id, 0, "CALCULATE_SALARY", strDbtype)
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            End If
            blnLoad = False
        Catch ex As Exception
            ' The progress form is disposed only for the salary tag, since no other branch creates
            ' it.
            If strFrmTag.ToUpper = "CALCULATE_SALARY" AndAlso df IsNot Nothing Then df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
