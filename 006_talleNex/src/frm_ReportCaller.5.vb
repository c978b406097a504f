' The form part holds the selection state for a report filter screen: grids of companies,
' departments, designations, grades, shift groups, shifts, employees and print fields, each with a
' "chk" column. The constructors store the call type, header name, optional caller and database
' type, and set blnLoad so the "all" check box handlers do nothing while it stays True. Each "all"
' handler writes 1 or 0 into every row's chk cell of its grid. The six organisation and shift
' handlers then call Filter_EmployeeList. Get_EmployeeID_List later turns the checked employee
' rows into the comma-separated id string kept in strEmpID.
Imports System.Text
Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These DataTables belong to the form instance and are shared by its handlers. A Dt_Search*
    ''' table can be pointed at its matching source table, as the company and employee handlers do.
    ''' </summary>
    Dim Dt_Company As New DataTable, Dt_Branch As New DataTable, Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable, Dt_Grade As New DataTable
    Dim Dt_EmpList As New DataTable, Dt_ShiftGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable, Dt_CompImage As New DataTable
    Dim Dt_Device As New DataTable, Dt_PrintOption As New DataTable
    Dim Dt_SearchCompany As New DataTable, Dt_SearchBranch As New DataTable
    Dim Dt_SearchDepartment As New DataTable, Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable, Dt_SearchEmpList As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim Dt_EmpGroup As New DataTable, Dt_EmpGrp As New DataTable, Dt_SearchEmpGrp As New DataTable
    Dim Dt_PayGrp As New DataTable, Dt_SearchPayGrp As New DataTable
    Dim strBuildEmp As New StringBuilder   '' To Store Multiple Row Variable Value into strEmpID 
    ''' <summary>
    ''' These builders are fields, so their contents persist between calls unless a method replaces
    ''' them, as Get_EmployeeID_List does with strBuildEmp.
    ''' </summary>
    Dim strBranchID As New StringBuilder, strDeptID As New StringBuilder
    Dim strDesigId As New StringBuilder, strGradId As New StringBuilder
    Dim strCompID As New StringBuilder
    Dim strEmpGrpID As New StringBuilder, strShiftGrpID As New StringBuilder
    Dim strPayGrpID As New StringBuilder, strShiftID As New StringBuilder, strEmpGroupID As New StringBuilder
    Dim TotalCheckBoxes As Int32 = 0, TotalCheckedCheckBoxes As Int32 = 0
    Dim HeaderCheckBox As CheckBox = Nothing, IsHeaderCheckBoxClicked As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' blnLoad is set before InitializeComponent, so CheckedChanged events raised while the
    ''' designer code sets the check boxes exit at once. _strDbType defaults to "SQL".
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")

        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Same as the two-argument constructor, and it also records Caller.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")

        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Gathers the employee_id of every row whose chk cell is exactly 1. For example, checked ids 5
    ''' and 9 give "5,9," and then strEmpID = "5,9". On an exception the message is shown and
    ''' strEmpID keeps its previous value.
    ''' </summary>
    Private Sub Get_EmployeeID_List()

        Try
            ' A fresh builder on each call keeps ids from an earlier selection from piling up.
            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1

                ' A DBNull chk cell counts as 0, meaning unchecked.
                intRec = IIf(IsDBNull(dgv_EmpList("chk", intRow).Value), 0, dgv_EmpList("chk", intRow).Value)
                If intRec <> 0 Then
                    ' Only a value of 1 selects the row. Any other non-zero value is skipped.
                    If dgv_EmpList("chk", intRow).Value = 1 Then
                        strBuildEmp.Append(dgv_EmpList("employee_id", intRow).Value & ",")
                    End If
                End If
            Next
            ' With nothing checked the builder gets "0,", so strEmpID becomes "0" rather than an
            ' empty string.
            If strBuildEmp.Length = 0 Then strBuildEmp.Append(0 & ",")
            ' Mid is 1-based. A length of Length - 1 drops the trailing comma.
            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Checks or clears every company row to match chk_AllComp, then calls Filter_EmployeeList.
    ''' </summary>
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            ' Skipped while blnLoad is True, so that setting the box during load does not
            ' overwrite row selections.
            If blnLoad = True Then Exit Sub
            If chk_AllComp.Checked = True Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company("chk", intRowCheck).Value = 0
                Next
            End If
            ' The new DataTable is replaced on the next line. Dt_SearchCompany ends up referring
            ' to the same object as Dt_Company, not a copy.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the company handler, applied to the department grid.
    ''' </summary>
    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the company handler, applied to the designation grid.
    ''' </summary>
    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the company handler, applied to the grade grid.
    ''' </summary>
    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the company handler, applied to the shift group grid.
    ''' </summary>
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the company handler, applied to the shift grid.
    ''' </summary>
    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets or clears every employee row. Unlike the other grid handlers, it does not call
    ''' Filter_EmployeeList.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' blnCheckAll stays True only while the bulk update runs and is cleared at the end.
            blnCheckAll = True
            If chk_AllEmp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", intRowCheck).Value = 0
                Next
            End If
            ' Dt_SearchEmpList ends up as a reference to Dt_EmpList itself, because the new table
            ' is replaced at once.
            Dt_SearchEmpList = New DataTable
            Dt_SearchEmpList = Dt_EmpList
            blnCheckAll = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Checking the box marks every print field and rebuilds txt_DispFields from the field names.
    ''' Unchecking clears rows from index 1 on and resets the text.
    ''' </summary>
    Private Sub chk_AllField_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllField.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' blnAllChecked marks that a bulk update of the print field rows is in progress.
            blnAllChecked = True
            If chk_AllField.Checked = True Then
                txt_DispFields.Text = ""
                For intRow = 0 To dgv_PrintOption.Rows.Count - 1
                    dgv_PrintOption("chk", intRow).Value = 1
                    ' A DBNull field_name adds an empty entry. For example, fields A and B give
                    ' "A, B".
                    strFld = IIf(IsDBNull(dgv_PrintOption("field_name", intRow).Value), "", dgv_PrintOption("field_name", intRow).Value)
                    ' The first name goes in without a leading separator, and later names are
                    ' appended with ", ".
                    If txt_DispFields.Text.Trim.Length = 0 Then
                        txt_DispFields.Text = strFld
                    Else
                        txt_DispFields.Text += ", " & strFld
                    End If
                Next
            Else
                ' The loop starts at 1, so row 0 keeps its chk value when the rest are cleared.
                For intRow = 1 To dgv_PrintOption.Rows.Count - 1
                    dgv_PrintOption("chk", intRow).Value = 0
                Next
                txt_DispFields.Text = "Employee Code"
            End If
            blnAllChecked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
