' Collects the filter choices for a report: the constructors store the call type, header text,
' optional caller and database type, then build the controls. Each "all" check box writes 1 or 0
' into the chk column of its filter grid, and most then rerun Filter_EmployeeList so the employee
' grid follows the new selection. While blnLoad is True, every CheckedChanged handler here returns
' at once. Get_EmployeeID_List turns the checked employee rows into a comma-separated id string in
' strEmpID. Validation checks the From/Till period and returns True when it rejects it.
Imports CustomGridView.CustomGridView
Imports System.Text

Partial Public Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True, and every handler below exits at once while it stays True, so toggling a check
    ''' box then changes no grid and runs no filtering.
    ''' </summary>
    Private blnLoad As Boolean = True

    ''' <summary>
    ''' Rebuilt from scratch on each Get_EmployeeID_List call, so ids from an earlier call never
    ''' carry over.
    ''' </summary>
    Private strBuildEmp As New StringBuilder
    Private strBranchID As New StringBuilder
    Private strDeptID As New StringBuilder
    Private strDesigId As New StringBuilder
    Private strGradId As New StringBuilder
    Private strShiftGrpID As New StringBuilder
    Private strShiftID As New StringBuilder
    Private strCompID As New StringBuilder
    Private strEmpGroupID As New StringBuilder
    Private strEmpGrpID As New StringBuilder
    Private strPayGrpID As New StringBuilder

    Private TotalCheckBoxes As Integer = 0
    Private TotalCheckedCheckBoxes As Integer = 0

    ''' <summary>
    ''' The call type, header and database type are stored before InitializeComponent runs; the
    ''' database type is "SQL" unless given.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Same as the other constructor, but also records Caller.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Walks every employee row and keeps the employee_id of each row whose chk value is exactly 1.
    ''' The result goes into strEmpID without the trailing comma; for example, checked ids 12 and 15
    ''' build "12,15," and leave "12,15".
    ''' </summary>
    Private Sub Get_EmployeeID_List()
        Try
            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                ' A DBNull check value counts as 0, so an untouched row is skipped rather than
                ' raising on the comparison.
                intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", intRow).Value), 0, dgv_EmpList.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    ' Non-zero values other than 1 are also skipped; only 1 means selected.
                    If dgv_EmpList.Item("chk", intRow).Value = 1 Then
                        strBuildEmp.Append(dgv_EmpList.Item("employee_id", intRow).Value & ",")
                    End If
                End If
            Next
            ' With nothing checked the builder holds "0,", so strEmpID becomes "0" instead of an
            ' empty string, and the Mid call below never gets a length of -1.
            If strBuildEmp.Length = 0 Then
                strBuildEmp.Append(0 & ",")
            End If
            ' Mid is 1-based; taking Length - 1 characters drops only the final comma.
            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the period is rejected and False when it is accepted. If an exception is
    ''' caught, the error is shown and the function returns its default, False.
    ''' </summary>
    Public Function Validation() As Boolean
        Try
            dt_Startval = dtp_From.Value.Date
            ' Only Till's year and month are used; its day is replaced by 1 before Custom_Date
            ' derives dt_Endval from it.
            Dim tstartval As New Date(dtp_Till.Value.Year, dtp_Till.Value.Month, 1)
            dt_Endval = Custom_Date(tstartval, "M", "F")
            ' The latest end allowed is one month after From, less a day; From on the 10th of a
            ' month gives a limit on the 9th of the next month.
            Dim dtvaldate As Date = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)
            ' The length check comes first, so a period that is both too long and reversed shows
            ' only this warning.
            If dt_Endval > dtvaldate Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            ElseIf dt_Startval > dt_Endval Then
                MessageBox.Show("Till Date can't be greater than From Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            Else
                Validation = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Sets every company row's chk to match the box, points the company search table back at the
    ''' full company table, then refilters employees.
    ''' </summary>
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllComp.Checked = True Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' The new DataTable is replaced on the next line, so Dt_SearchCompany ends up
            ' referring to Dt_Company itself.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for departments: every row's chk follows the box, then the employee list is
    ''' refiltered.
    ''' </summary>
    Private Sub chk_AllDept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for designations.
    ''' </summary>
    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for grades.
    ''' </summary>
    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for shift groups.
    ''' </summary>
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for shifts.
    ''' </summary>
    Private Sub chk_AllShift_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, it carries no Handles clause and does not call
    ''' Filter_EmployeeList. It only sets the employee rows and resets the employee search table to
    ''' the full list.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' blnCheckAll is True only while the rows are being set, and it is cleared once the
            ' search table is reset.
            blnCheckAll = True
            If chk_AllEmp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Dt_SearchEmpList = New DataTable
            Dt_SearchEmpList = Dt_EmpList
            blnCheckAll = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for employee groups, followed by refiltering.
    ''' </summary>
    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllEmpGrp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for pay groups, followed by refiltering.
    ''' </summary>
    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllPayGrp.Checked = True Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
