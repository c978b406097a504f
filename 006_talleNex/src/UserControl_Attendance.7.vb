' Calculates monthly salary, runs month-change processing and deletes punches, special holidays or
' ex-gratia entries for employees checked in the grid, with separate paths chosen by strDbtype for
' SQL, Access and other databases. Employees are gathered by filtering Dt_FilterEmployee on chk=1
' and written out through CraeteStaticBulk_EmpTable, and the later database calls refer to them by
' the static table name held in strstaticTable. Month navigation and group selection move dtp_To
' and dtp_From, while salary work reads the shared dt_Startval and dt_Endval. The grid's sort
' order and the action buttons' enabled state also depend on shared fields, blnSort and
' strPermissionTag.
Imports System
Imports System.Management
Imports System.Windows.Forms

Imports System.ComponentModel.ByteConverter
Imports System.ComponentModel
Imports System.Data

Imports System.Drawing.Printing
Imports BCLWorkforce
Partial Public Class UserControl_Attendance
    Inherits System.Windows.Forms.UserControl

    Private Sub Calaculate_Salary(ByVal strEmployee_Id As Object)
        Try

            ' Moves the start value back to the first of its month, so a start on the 17th gives
            ' the 1st of that month; this date is passed to the procedures as both the start and
            ' the end of the range.
            Dim DT_Month As DateTime = New DateTime(dt_Startval.Year, dt_Startval.Month, 01)

            Dim iTotalDays As Integer
            ' The day part of the Custom_Date result is used only as the divisor when earnings are
            ' prorated in the Access branch.
            iTotalDays = Custom_Date(DT_Month, "M", "F").Day

            ' ToUpper makes the database type match regardless of case.
            If strDbtype.ToUpper = "SQL" Then
                Using objManageSalary As New BCLCommonMaster(G_ConString, "SALARY_PROCESS_ALL", strDbtype, 1)
                    Try
                        Ds_salary = objManageSalary.Execute_StoredProcedure(strEmployee_Id, DT_Month, DT_Month, intGlobalUserID, strDbtype, 0, "")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                Dim strsql(2) As String
                ' In Access, strEmployee_Id is used as a table name, not as an id. This statement
                ' moves each listed employee's month_date back by DAY-1 days, so day 17 loses 16
                ' days and lands on the 1st.
                strsql(0) = "update emp_allowance_tra" _
                                  & " set month_date=cdate(format(DATEADD('d',-(DAY('" & dt_Startval.ToString("yyyy-MM-dd") & "')-1),'" & dt_Startval.ToString("yyyy-MM-dd") & "'),'Short Date') )  where employee_id in (select * from  " & strEmployee_Id & ")"
                ' Earnings rows (alw_nature 'E') are prorated by attendance for the same month and
                ' year: an alw_amount of 3000 with a divisor of 30 and tot_att_days of 20 gives an
                ' alw_value of 2000.
                strsql(1) = "update (emp_allowance_tra  " & _
                                " inner join emp_working_tra " & _
                                " on (emp_allowance_tra.employee_id=emp_working_tra.employee_id " & _
                                " and alw_nature='E' and month(emp_allowance_tra.month_date)=month(emp_working_tra.month_date)" & _
                                " and year(emp_allowance_tra.month_date)=year(emp_working_tra.month_date)))" & _
                                " inner join " & strEmployee_Id & " on  emp_allowance_tra.employee_id=  " & strEmployee_Id & ".emp_id " & _
                    "    set emp_allowance_tra.alw_value= (emp_allowance_tra.alw_amount/" & iTotalDays.ToString & " ) * emp_working_tra.tot_att_days " & _
                    "  where month(emp_allowance_tra.month_date)=" & dt_Startval.Month & " and year(emp_allowance_tra.month_date)=" & dt_Startval.Year & " "

                ' Deduction rows (alw_nature 'D') are not prorated; alw_value simply takes the
                ' full alw_amount.
                strsql(2) = "update (emp_allowance_tra  " & _
                                " inner join emp_working_tra " & _
                                " on (emp_allowance_tra.employee_id=emp_working_tra.employee_id " & _
                                " and alw_nature='D' and month(emp_allowance_tra.month_date)=month(emp_working_tra.month_date)" & _
                                " and year(emp_allowance_tra.month_date)=year(emp_working_tra.month_date)))" & _
                                " inner join " & strEmployee_Id & " on  emp_allowance_tra.employee_id = " & strEmployee_Id & ".emp_id " & _
                                "    set emp_allowance_tra.alw_value= (emp_allowance_tra.alw_amount)" & _
                                "  where month(emp_allowance_tra.month_date)=" & dt_Startval.Month & " and year(emp_allowance_tra.month_date)=" & dt_Startval.Year & " "

                Using objCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SALARY_PROCESS_ALL", strDbtype, 1)
                    Try
                        ' The three updates run in array order before the procedure is called, so
                        ' the procedure sees the new alw_value figures.
                        objCommonMaster.Execute_Multiple_Tran(strsql, strDbtype)
                        ' Unlike the SQL branch, this call passes 0 where the SQL branch passes
                        ' intGlobalUserID.
                        Ds_salary = objCommonMaster.Execute_StoredProcedure(strEmployee_Id, DT_Month, DT_Month, 0, strDbtype, 0, "")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using

            Else
                ' Any other database type uses the CALCULATE_SALARY command through DML_Punch,
                ' with the connection string from m_Variable and the raw dt_Startval rather than
                ' the first of the month.
                Using objManageSalary As New BCLCommonMaster(m_Variable.G_ConString, "CALCULATE_SALARY", strDbtype, 1)
                    Try
                        objManageSalary.DML_Punch(strEmployee_Id, dt_Startval, dt_Startval, strDbtype, 0)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            End If
        Catch ex As Exception
            ' Catches failures outside the inner handlers, such as errors from Custom_Date or
            ' while building the SQL text.
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub InsertMonthlyMasterProcess(ByVal strEmployeeId As String)
        Try
            ' Runs MONTH_CHANGE_PROCESS over the dt_Startval to dt_Endval range; the returned
            ' result is not used.
            Using objManageSalary As New BCLCommonMaster(G_ConString, "MONTH_CHANGE_PROCESS", strDbtype, 1)
                Try
                    objManageSalary.Execute_StoredProcedure(strEmployeeId, dt_Startval, dt_Endval, 0, strDbtype, 0, "")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub dtp_Month_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_Month.ValueChanged
        Try
            ' While blnLoad is True the handler does nothing, so setting the picker during loading
            ' does not reset dtp_From.
            If blnLoad = True Then Exit Sub
            If strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "CALCULATE_SALARY" Or strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Then
                ' Stops if either picker's year is 1900.
                If dtp_From.Value.Year = 1900 Or dtp_To.Value.Year = 1900 Then Exit Sub
                ' Apostrophes are doubled so the filter expression stays well formed and the
                ' stored group name is found.
                Dim AttStartDate() As DataRow = Dt_EmpGroup.Select("name='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'")
                If AttStartDate.Length > 0 Then
                    Dim AttDate As Integer
                    ' A group with a positive id uses its own attendance start day; otherwise the
                    ' start day comes from the second row (index 1) of Dt_EmpGroup.
                    If AttStartDate(0).Item("id") > 0 Then
                        AttDate = AttStartDate(0).Item("att_start_date")
                    Else
                        AttDate = Dt_EmpGroup.Rows(1).Item("att_start_date")
                    End If
                    ' With a start day of 21, dtp_From becomes the 21st of the month picked in
                    ' dtp_Month. A start day past the month's length makes the DateTime
                    ' constructor throw, and ShowErrorMessage reports it.
                    Dim dtFrom As Date = New DateTime(dtp_Month.Value.Year, dtp_Month.Value.Month, AttDate)
                    dtp_From.Value = dtFrom
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ddl_EmpGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_EmpGroup.SelectedIndexChanged
        If strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Or strFrmTag.ToUpper = "CALCULATE_SALARY" Then
            ' For these tags, a new group first recalculates the From date from that group's start
            ' day, and then both grids are filtered again.
            dtp_Month_ValueChanged(sender, e)
        End If
        Filter_MasterGrid()
        Filter_Record()
    End Sub
    Private Sub btn_MonthPre_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_MonthPre.Click
        ' AddMonths clamps the day, so the 31st moves to the last day of a shorter month.
        dtp_To.Value = dtp_To.Value.AddMonths(-1)
    End Sub
    Private Sub btn_MonthNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_MonthNext.Click
        Try
            ' Advances only when the result stays within MaxDate, because setting a value above
            ' MaxDate would throw.
            If dtp_To.MaxDate >= dtp_To.Value.AddMonths(1) Then dtp_To.Value = dtp_To.Value.AddMonths(1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Delete_Punch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Delete.Click
        Try
            Dim strDate As String
            strDate = dtp_To.Value.Date.Day.ToString & " " & MonthName(dtp_To.Value.Month) & " " & dtp_To.Value.Date.Year.ToString
            ' Ex-gratia and special-holiday modes skip this prompt; special holidays ask for
            ' confirmation further down.
            If strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Or strFrmTag.ToUpper = "SPECIALHOLIDAY" Then
            Else
                If MessageBox.Show("Are you sure to delete selected employee puch for Date: " & strDate, "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            End If
            Dim Dt_Empcode As New DataTable
            Dim Dt_Employee As New DataTable
            Dim splitcheck() As String
            ' Works on a copy of the current view, keeps only checked rows and keeps just the
            ' employee_id column for the static table.
            Dt_Employee = Dt_FilterEmployee.DefaultView.ToTable
            splitcheck = "chk,employee_id".Split(",")
            Dt_Employee.DefaultView.RowFilter = "chk=1"
            Dt_Empcode = Dt_Employee.DefaultView.ToTable(String.Empty, False, New String() {splitcheck(1)})
            ' If no employee is checked, the user is warned and nothing is written or deleted.
            If Dt_Empcode.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            CraeteStaticBulk_EmpTable(Dt_Empcode, strDbtype, "TABLE", "Emp")

            ' Both range fields are set to the single day shown in dtp_To.
            dt_From = dtp_To.Value.Date
            dt_To = dtp_To.Value.Date
            If strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Then
                ' The ex-gratia dialog gets strEmpId and the date, not the table of checked
                ' employees built above.
                Dim frm_object As New frmExGratiaProcess("DELETE", dtp_To.Value.Date, strEmpId, 0, "GRATIA_PROCESS", strDbtype)
                frm_object.ShowInTaskbar = False
                frm_object.ShowDialog()
                frm_object.Dispose()
            ElseIf strFrmTag.ToUpper = "SPECIALHOLIDAY" Then
                Get_Master_Id()
                Dim Dt_EmpcodeHoliday As New DataTable
                Dim Dt_EmployeeHoliday As Object = New DataTable
                Dim SplitcheckHoliday() As String
                Dt_EmployeeHoliday = Dt_FilterEmployee.DefaultView.ToTable
                SplitcheckHoliday = "chk,employee_id".Split(",")
                Dt_EmployeeHoliday.DefaultView.RowFilter = "chk=1"
                ' Rebuilds the same checked list. Access receives it in TABLE form and other
                ' databases in XML form, and the delete calls below then use strstaticTable and
                ' intHolidayId.
                Dt_EmpcodeHoliday = Dt_EmployeeHoliday.DefaultView.ToTable(String.Empty, False, SplitcheckHoliday(1))

                If strDbtype = "ACCESS" Then
                    CraeteStaticBulk_EmpTable(Dt_EmpcodeHoliday, strDbtype, "TABLE", "Emp")
                Else
                    CraeteStaticBulk_EmpTable(Dt_EmpcodeHoliday, strDbtype, "XML", "Emp")
                End If

                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If strDbtype = "SQL" Then
                        Dim DS_DeleteSpecialHoliday As New DataSet
                        Using objAttendence As New BCLCommonMaster(G_ConString, "DELETESPECIALHOLIDAY", strDbtype, 1)
                            DS_DeleteSpecialHoliday = objAttendence.Execute_StoredProcedure(strstaticTable, Now.Date, Now.Date, intHolidayId, strDbtype, 0, "")
                        End Using
                        ' Success is judged by the procedure returning no rows in its
                        ' Attendance_info table.
                        If DS_DeleteSpecialHoliday.Tables("Attendance_info").Rows.Count = 0 Then
                            MessageBox.Show("Delete successfully....", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Else
                            MessageBox.Show(" Deletion Not Completed", "Delete Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Else
                        Dim strSqlSpecialHoliday As Object = ""
                        Using objAttendence1 As New BCLDevice(G_ConString, 0, strDbtype)
                            ' In Access, rows are deleted directly for the holiday id and for
                            ' every employee listed in the static table.
                            strSqlSpecialHoliday = "delete from SpecialHolidayEntry" & _
                                        " where employee_id in (select * from " & strstaticTable & ")" & _
                                        " and holiday_id=" & intHolidayId.ToString & " "

                            objAttendence1.DeleteBackup(strSqlSpecialHoliday, strDbtype)

                        End Using

                    End If
                End If
            Else
                Dim blnDeleted As Boolean
                Using objAttendence As New BCLCommonMaster(G_ConString, "DELETE_PUNCH", strDbtype, 1)
                    ' The delete covers one day, passed as both from and to, and the returned
                    ' Boolean decides which message is shown.
                    blnDeleted = objAttendence.Execute_StoredProcedure(dtp_To.Value.Date, dtp_To.Value.Date, strstaticTable, strDbtype)
                End Using
                If blnDeleted = True Then
                    MessageBox.Show("Employee Punch Deleted successfully....", "Delete Punch", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Else
                    MessageBox.Show("Employee Punch Deletion Not Completed", "Delete Punch Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub dgvMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMain.ColumnHeaderMouseClick
        Try
            If dgvMain.Columns(e.ColumnIndex).HeaderText.ToUpper = "EMPLOYEE CODE" Then
                ' Each click on the Employee Code header reverses the order. Sorting uses the
                ' row_num column instead of the clicked column, and blnSort records which
                ' direction comes next.
                If blnSort = True Then
                    dgvMain.Sort(dgvMain.Columns("row_num"), ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgvMain.Sort(dgvMain.Columns("row_num"), ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub CheckUserPermission()
        Try
            Dim DtUser, DTN As New DataTable
            Using objUserM As New BCLWorkforce.BCLUser(G_ConString, strDbtype)
                DtUser = objUserM.Execute_SP_User("ASSIGN_PERMISSION", strDbtype, 0, intGlobalUserID, strDbtype).Tables("User_info")
            End Using
            DtUser.DefaultView.RowFilter = "TreeNodeName='" & strPermissionTag & "' "
            DTN = DtUser.DefaultView.ToTable()

            If DTN.Rows.Count > 0 Then
                ' The four buttons take their enabled state from the New, Modify, Delete and View
                ' flags of the row matching the permission tag; if there is no matching row, all
                ' four are disabled.
                If DTN.Rows(0).Item("TreeNodeName") = strPermissionTag Then
                    btn_CalculateAtt.Enabled = DTN.Rows(0).Item("New")
                    btn_Modify.Enabled = DTN.Rows(0).Item("Modify")
                    btn_Delete.Enabled = DTN.Rows(0).Item("Delete")
                    btn_View.Enabled = DTN.Rows(0).Item("View")
                Else
                    btn_CalculateAtt.Enabled = False
                    btn_Modify.Enabled = False
                    btn_Delete.Enabled = False
                    btn_View.Enabled = False
                End If
            Else
                btn_CalculateAtt.Enabled = False
                btn_Modify.Enabled = False
                btn_Delete.Enabled = False
                btn_View.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
End Class
