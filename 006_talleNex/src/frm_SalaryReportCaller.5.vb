' Lets the user pick companies, departments, designations, grades, shift groups, shifts, employee
' groups, pay groups, allowances and employees by ticking a "chk" column in one grid per category.
' Each "All" checkbox ticks (1) or clears (0) every row of its grid. Most of them then call
' Filter_EmployeeList; the allowance and employee ones do not. blnLoad is set True by the
' parameterised constructors, and while it stays True every "All" handler returns at once.
' Get_EmployeeID_List turns the ticked employee rows into a comma-separated strEmpID, and
' Validation checks the From/Till period.
Option Explicit On

Imports System.Text

Partial Public Class frm_SalaryReportCaller
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' blnLoad is set before InitializeComponent, so any CheckedChanged raised while the designer
    ''' sets up the checkboxes returns at once. _strDbType falls back to "SQL" when omitted.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Same setup as the two-argument overload, plus the Caller value, again assigned before
    ''' InitializeComponent runs.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Tables for the selection grids of each category.
    ''' </summary>
    Dim Dt_Company As New DataTable
    Dim Dt_Branch As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_AlwMst As New DataTable
    Dim Dt_CompImage As New DataTable
    Dim Dt_PrintOption As New DataTable


    ''' <summary>
    ''' Dt_Search* tables are replaced by reference assignment in some handlers, for example
    ''' Dt_SearchCompany = Dt_Company, so the two names then point at one table.
    ''' </summary>
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_SearchBranch As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SeacrhAlwMst As New DataTable
    Dim Dt_EmpGroup As New DataTable
    ''' <summary>
    ''' strBuildEmp is recreated on every call to Get_EmployeeID_List, so IDs never carry over
    ''' between calls.
    ''' </summary>
    Dim strBuildEmp As New StringBuilder
    Dim strBranchID As New StringBuilder
    Dim strDeptID As New StringBuilder
    Dim strDesigId As New StringBuilder
    Dim strGradId As New StringBuilder
    Dim strShiftGrpID As New StringBuilder
    Dim strShiftID As New StringBuilder
    Dim strCompID As New StringBuilder
    Dim strEmpGroupID As New StringBuilder
    Dim strEmpGrpID As New StringBuilder
    Dim strPayGrpID As New StringBuilder

    Dim TotalCheckBoxes As Integer = 0 ' Holds the total CheckBoxes in gridview
    Dim TotalCheckedCheckBoxes As Integer = 0 ' Holds the total Checked CheckBoxes in gridview
    Dim IsHeaderCheckBoxClicked As Boolean = False ' Determines if the CheckBox in the Header was clicked

    ''----------generates employee id list which is selected-----------------
    Private Sub Get_EmployeeID_List()
        Dim Ex As Exception
        Try
            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                ' A DBNull cell counts as 0 (unticked), so CInt never receives DBNull.
                intRec = CInt(IIf(IsDBNull(dgv_EmpList.Item("chk", intRow).Value) = True, 0, dgv_EmpList.Item("chk", intRow).Value))
                If intRec <> 0 Then
                    ' Only a value equal to 1 adds the row; other nonzero values pass the first
                    ' test but are still left out.
                    If dgv_EmpList.Item("chk", intRow).Value = 1 Then
                        ' Every ID is followed by a comma, and the last one is removed after the
                        ' loop.
                        strBuildEmp.Append(dgv_EmpList.Item("employee_id", intRow).Value & ",")
                    End If
                End If
            Next
            ' With no ticked rows the list becomes "0,", so strEmpID is "0" rather than empty, and
            ' the Mid call below never gets a length of zero.
            If strBuildEmp.Length = 0 Then strBuildEmp.Append("" & 0 & "" & ",")
            ' Drops the trailing comma: rows with IDs 12 and 15 ticked build "12,15," and give
            ' strEmpID "12,15".
            strEmpID = Mid((strBuildEmp.ToString), 1, strBuildEmp.Length - 1)
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try

    End Sub


    ''' <summary>
    ''' Returns True when the period is invalid (after warning the user and focusing Till) and False
    ''' when it passes. If an exception is caught, the return value is never set, so the result is
    ''' False.
    ''' </summary>
    Function Validation() As Boolean
        Dim dtRequired As Date
        Dim Ex As Exception
        Try
            ' Only the date parts are kept, so the time of day on the pickers does not affect the
            ' comparisons.
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date

            ' The last allowed Till date is one month after From, minus one day. For a From on the
            ' 15th it is the 14th of the next month. For a From on the 31st, where the next month
            ' has 30 days, the month step clamps to the 30th, so the limit is the 29th.
            dtRequired = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)

            ' The length check runs before the order check. When Till is before From, Till is
            ' still below the limit, so only the second message appears.
            If dt_Endval > dtRequired Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If

            If dt_Startval > dt_Endval Then
                MessageBox.Show("From Date can't be greater than Till Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            Return False
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Function

    Private Sub chk_AllComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Dim Ex As Exception
        Try
            ' Skipped during construction so the grids are not toggled while blnLoad is True.
            If blnLoad Then Exit Sub
            If chk_AllComp.Checked = True Then
                ' Sets each row's chk cell directly; the loop does nothing for an empty grid.
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If

            ' The new DataTable is replaced at once by Dt_Company, so after this Dt_SearchCompany
            ' and Dt_Company are the same table.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company
            ' Runs after every row is updated, so Filter_EmployeeList sees the whole company
            ' selection rather than a partial one.
            Filter_EmployeeList()
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Dim Ex As Exception
        Try
            If blnLoad Then Exit Sub
            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' As with the company grid, the filter runs only after all department rows are set.
            Filter_EmployeeList()
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Dim Ex As Exception
        Try
            If blnLoad Then Exit Sub
            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 1
                Next

            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' The filter is refreshed after all designation rows are set.
            Filter_EmployeeList()
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Dim Ex As Exception
        Try
            If blnLoad Then Exit Sub
            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 1
                Next

            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' The filter is refreshed after all grade rows are set.
            Filter_EmployeeList()
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Sub

    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Dim Ex As Exception
        Try
            If blnLoad Then Exit Sub
            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' The filter is refreshed after all shift group rows are set.
            Filter_EmployeeList()
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Dim Ex As Exception
        Try
            If blnLoad Then Exit Sub
            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' The filter is refreshed after all shift rows are set.
            Filter_EmployeeList()
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' No Handles clause is attached to this handler, unlike the other "All" handlers here.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ex As Exception
        Try
            If blnLoad Then Exit Sub
            ' blnCheckAll is True while the employee rows are being changed and is set back to
            ' False at the end. If an exception skips that step, it stays True.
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
            ' As in the company handler, the new table is discarded and Dt_SearchEmpList becomes
            ' the same table as Dt_EmpList.
            Dt_SearchEmpList = New DataTable
            ' Filter_EmployeeList is not called here, because this grid holds the employees
            ' themselves.
            Dt_SearchEmpList = Dt_EmpList
            blnCheckAll = False
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Sub

    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Dim Ex As Exception
        Try
            If blnLoad Then Exit Sub
            If chk_AllEmpGrp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' The filter is refreshed after all employee group rows are set.
            Filter_EmployeeList()
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Sub

    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Dim Ex As Exception
        Try
            If blnLoad Then Exit Sub
            If chk_AllPayGrp.Checked = True Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' The filter is refreshed after all pay group rows are set.
            Filter_EmployeeList()
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Sub

    Private Sub chk_AllAlw_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllAlw.CheckedChanged
        Dim Ex As Exception
        Try

            If blnLoad Then Exit Sub
            ' Only the allowance grid changes. The employee list is not filtered again, so ticking
            ' allowances never changes which employees are shown.
            If chk_AllAlw.Checked = True Then
                For intRowCheck = 0 To dgv_Alw.Rows.Count - 1
                    dgv_Alw.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Alw.Rows.Count - 1
                    dgv_Alw.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch exCaught As Exception
            Ex = exCaught
            ShowErrorMessage(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Employee-group and pay-group tables declared after the methods. Field order has no effect in
    ''' a VB class.
    ''' </summary>
    Dim Dt_EmpGrp As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable
    Dim Dt_PayGrp As New DataTable
    Dim Dt_SearchPayGrp As New DataTable


End Class
