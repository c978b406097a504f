' Narrows an employee list for arrear calculation by letting the user tick rows in filter grids
' (company, branch, department, designation, shift group, shift, grade, employee group and pay
' group). Checkbox events on several of these grids commit the edit at once and call
' Filter_EmployeeList. That method rebuilds the id lists from every grid's ticks and turns them
' into a RowFilter on the employee table's default view, adding join-date and left-date limits
' taken from the paid-month picker. The shared blnLoad flag stops all handlers while the form is
' being filled, and the StringBuilder fields hold the id lists from the most recent filter pass.
#Region " Imports "

Imports System.Text
Imports BL = BCLWorkforce.BusinessLogic
Imports BCLWorkforce
Imports System.Data.SqlClient

Imports Microsoft.Office.Interop
Imports System.Data.Odbc

#End Region

#Region " Class "
Partial Public Class frm_ArrearCalculation
    Inherits System.Windows.Forms.Form

#Region " Decleration "
    Dim strBuildEmp As StringBuilder = New StringBuilder

    ''' <summary>
    ''' Each of these builders holds a comma-terminated id list such as "3,7,". Filter_EmployeeList
    ''' replaces them with new builders on every call, so they only ever reflect the latest pass.
    ''' </summary>
    Private strBranchID As StringBuilder = New StringBuilder
    Private strDeptID As StringBuilder = New StringBuilder
    Private strDesigId As StringBuilder = New StringBuilder
    Private strGradId As StringBuilder = New StringBuilder
    Private strCompID As StringBuilder = New StringBuilder
    Private strShiftGrpID As StringBuilder = New StringBuilder
    Private strShiftID As StringBuilder = New StringBuilder
    Private strEmpGroupID As StringBuilder = New StringBuilder
    Private strEmpGrpID As StringBuilder = New StringBuilder
    Private strPayGrpID As StringBuilder = New StringBuilder


    Dim Dt_TemplateData As DataTable = New DataTable
    Dim Dt_SearchCompany As DataTable = New DataTable
    Dim Dt_EmpGrp As DataTable = New DataTable
    Dim Dt_SearchEmpGrp As DataTable = New DataTable
    Dim Dt_SearchShiftGroup As DataTable = New DataTable
    Dim Dt_SearchDepartment As DataTable = New DataTable
    Dim Dt_SearchDesignation As DataTable = New DataTable
    Dim Dt_SearchShiftMst As DataTable = New DataTable
    Dim Dt_PayGrp As DataTable = New DataTable
    Dim Dt_SearchGrade As DataTable = New DataTable
    Dim Dt_SearchPayGrp As DataTable = New DataTable
    Dim Dt_SearchEmpList As DataTable = New DataTable
    Dim Dt_SearchBranch As DataTable = New DataTable
    Dim Dt_SearchPayAlwHead As DataTable = New DataTable

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Tag and database type are stored before InitializeComponent, so they are already set when
    ''' the designer code runs and when any event it raises fires.
    ''' </summary>
    Public Sub New(ByVal strTag As String, ByVal strDatabaseType As String)
        strFrmTag = strTag
        strDbType = strDatabaseType
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' A checkbox tick may reach here as well as through the dirty-state handler below. The filter
    ''' is rebuilt from scratch each time, so a repeated call gives the same result.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            ' While blnLoad is set, the grids are being filled in code, and refiltering on each
            ' programmatic change would be wasted or act on half-loaded data.
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox cell stays in edit mode after a click, so its value is not committed until focus
    ''' moves. Committing here as soon as the cell turns dirty lets the filter see the new tick
    ''' straight away.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' The form is closed before control returns to the home screen, so it must not be used
        ' after this line.
        Me.Close()
        myStartupForm.MYHome()
    End Sub

#Region " Filteration"

    ''' <summary>
    ''' Same commit-then-filter pattern as the shift grid, applied to employee-group ticks.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the employee-group checkbox as soon as it is clicked, so Filter_EmployeeList reads
    ''' the new value and not the one from before the click.
    ''' </summary>
    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit-then-filter pattern, applied to pay-group ticks.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the pay-group checkbox on the first dirty notification, so the employee list updates
    ''' without the user having to leave the cell.
    ''' </summary>
    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit-then-filter pattern, applied to grade ticks.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the grade checkbox immediately and refilters, the same as the other filter grids.
    ''' </summary>
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The employee grid is bound to the filtered default view, so ticking or clearing "all"
    ''' touches only the rows that currently pass the filter. Each value written here goes through
    ''' to the underlying DataRow's chk column.
    ''' </summary>
    Private Sub chk_EmpAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EmpAll.CheckedChanged
        Try
            If blnLoad Then Exit Sub

            If chk_EmpAll.Checked = True Then
                For IntI As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    Me.dgv_EmpList.Item("chk", IntI).Value = 1
                Next
            Else
                For IntI As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    Me.dgv_EmpList.Item("chk", IntI).Value = 0
                Next
            End If
            ' Repaints the grid so the bulk change shows at once.
            Me.dgv_EmpList.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the tab strip from nothing each time, so the tab order is fixed by the Add calls
    ''' below. Removed tab pages still exist as controls, and their grids keep their ticks.
    ''' Filter_EmployeeList reads those grids whether or not their tab is showing.
    ''' </summary>
    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad Then Exit Sub

            If chk_AllTabs.Checked = True Then
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Branch)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_EmpGrp)
                TC_Filteration.TabPages.Add(tp_PayGrp)
                TC_Filteration.TabPages.Add(tp_Employee)
            Else
                TC_Filteration.TabPages.Clear()
                ' With the box cleared, only the employee tab is left visible.
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one comma list of ids per filter grid, puts each list into an "in (...)" clause, ANDs
    ''' the clauses together with the date limits, and applies the result as the RowFilter on
    ''' Dt_EmpList's default view.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Try
            ' With no employees loaded there is nothing to filter, and the grid keeps whatever it
            ' had before.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            Dim strFilter As String
            Dim strLeftDateFilter As String
            Dim strJoinDAteFilter As String

            ' New builders stop ids from a previous pass from piling up in the lists.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strEmpGrpID = New StringBuilder
            strPayGrpID = New StringBuilder
            strBranchID = New StringBuilder

            ' A DBNull checkbox value counts as 0, and only a value equal to 1 adds the row's id
            ' with a trailing comma. Ticking ids 3 and 7 gives "3,7,".
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If Not intrec = 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' The same tick-collection loop is repeated for each remaining grid, each writing into
            ' its own builder.
            For intRow = 0 To dgv_Branch.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Branch.Item("chk", intRow).Value), 0, dgv_Branch.Item("chk", intRow).Value)
                If Not intrec = 0 Then
                    If dgv_Branch.Item("chk", intRow).Value = 1 Then
                        strBranchID.Append(dgv_Branch.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If Not intrec = 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If Not intrec = 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If Not intrec = 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                If Not intrec = 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If Not intrec = 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value), 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If Not intrec = 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value)
                If Not intrec = 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' A grid with no ticks gets "0,", so its clause becomes "in (0)" and never ends up as
            ' an empty "in ()", which would not parse. With no ticks, that clause matches only
            ' rows whose id is 0.
            If strDeptID.Length = 0 Then strDeptID.Append("0" & ",")
            If strCompID.Length = 0 Then strCompID.Append("0" & ",")
            If strDesigId.Length = 0 Then strDesigId.Append("0" & ",")
            If strGradId.Length = 0 Then strGradId.Append("0" & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append("0" & ",")
            If strShiftID.Length = 0 Then strShiftID.Append("0" & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append("0" & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append("0" & ",")
            If strBranchID.Length = 0 Then strBranchID.Append("0" & ",")

            ' DataColumn expressions need date literals in #month/day/year# form, so the invariant
            ' culture and the fixed MM/dd/yyyy pattern keep the format the same whatever the
            ' machine's regional settings. A row passes if its left date equals the fixed literal
            ' or falls on or after the paid-month date.
            strLeftDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", Me.dtp_Paid_Month.Value)
            ' Only employees who joined on or before the paid-month date are kept.
            strJoinDAteFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", Me.dtp_Paid_Month.Value)

            ' Mid(s, 1, Length - 1) drops the trailing comma, so "3,7," becomes "3,7". Every
            ' clause is ANDed, so a row must match at least one ticked id in every grid.
            strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") and " & strLeftDateFilter.Trim() & " and " & strJoinDAteFilter.Trim() & " "
            ' Setting RowFilter makes the view re-evaluate the filter right away. A bad expression
            ' throws here and is reported by the handler below.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            ' The count is read from the filtered view, so it shows how many employees passed the
            ' filter, not the size of the whole table.
            lbl_No_of_Emp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            ' Binding to the filtered view means the employee grid and chk_EmpAll both work only
            ' on the rows that passed the filter.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

End Class
#End Region
