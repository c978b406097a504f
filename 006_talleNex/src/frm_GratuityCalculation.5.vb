' Filters the gratuity form's employee list using the checked rows in the company, branch,
' department, designation, grade, shift group, shift, employee category and pay group grids. Each
' grid has a dirty-state handler and a value-changed handler. Both commit the checkbox edit, call
' Filter_EmployeeList, then pass the filtered snapshot in Dt_SearchEmpData to
' Search_Master_TextChanged so the txt_Search text applies only to that set. Filter_EmployeeList
' rebuilds the shared id StringBuilders and turns them into one DataView row filter on Dt_EmpList,
' adding conditions on joining and leaving dates. Every handler returns at once while blnLoad is
' True, which the constructor sets before the controls are built.
Imports System.Text

Partial Public Class frm_GratuityCalculation
    Inherits System.Windows.Forms.Form

    Dim strBuildEmp As New StringBuilder
    ''' <summary>
    ''' Each builder holds the ids of checked rows as a comma-terminated list such as "3,7,".
    ''' Filter_EmployeeList replaces them on every run, and the trailing comma is cut off with Mid
    ''' before the list is used in a filter.
    ''' </summary>
    Dim strBranchID As New StringBuilder
    Dim strDeptID As New StringBuilder                                 '// Global string builder for contains selected department ids                        
    Dim strDesigId As New StringBuilder                               '// Global string builder for contains selected designationids                      
    Dim strGradId As New StringBuilder                   '// globl string builder for constains selected grade id
    Dim strCompID As New StringBuilder                                 '// Global string builder for contains selected CompanyId                           
    Dim strShiftGrpID As New StringBuilder                 '// Global string builder for contains selected Shift group 
    Dim strShiftID As New StringBuilder                   '// Global string builder for contains selected Shift    
    Dim strEmpGroupID As New StringBuilder
    ''' <summary>
    ''' Feeds the category_id clause of the employee filter and is filled from the checked rows of
    ''' dgv_EmpGrp.
    ''' </summary>
    Dim strEmpGrpID As New StringBuilder               '// Global string builder for contains selected Employee Category
    ''' <summary>
    ''' Feeds the paygroup_id clause of the employee filter and is filled from the checked rows of
    ''' dgv_PayGrp.
    ''' </summary>
    Dim strPayGrpID As New StringBuilder

    ''' <summary>
    ''' Besides refiltering employees, this handler narrows the shift grid to the shifts belonging
    ''' to the checked shift groups.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If (TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell) Then
                ' Committing writes the clicked checkbox value into the cell now, so the loops in
                ' Filter_EmployeeList read the new state rather than the one before the click.
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' The length check matters when Filter_EmployeeList returned early because
                ' Dt_EmpList had no rows. In that case the builder keeps its previous content,
                ' which may be empty. When no group is checked the builder holds "0,", so the
                ' shift filter becomes grp_id in (0).
                If strShiftGrpID.Length > 0 Then Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" + Mid(strShiftGrpID.ToString(), 1, (strShiftGrpID.Length - 1)) + ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
                ' Reapplies the search box text over the snapshot just rebuilt by
                ' Filter_EmployeeList.
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This event fires as soon as the checkbox is clicked, before the cell loses focus. It runs
    ''' the same steps as the value-changed handler, so the shift and employee lists update right
    ''' away.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If (TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell) Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                If strShiftGrpID.Length > 0 Then Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" + Mid(strShiftGrpID.ToString(), 1, (strShiftGrpID.Length - 1)) + ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Changing a shift only refilters the employees; the shift grid itself is left unchanged.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If (TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell) Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If (TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell) Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit, refilter and re-search steps as the shift grid, driven by the employee category
    ''' checkboxes.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If (TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell) Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If (TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell) Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for the pay group checkboxes, which feed the paygroup_id clause.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If (TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell) Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If (TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell) Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for the grade checkboxes, which feed the grade_id clause.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If (TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell) Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If (TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell) Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Search_Master_TextChanged(Dt_SearchEmpData, dgv_EmpList, strFieldNm, txt_Search, Dt_SearchEmpData)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Dim Dt_TemplateData As New DataTable '// Datatable for binding the data from template exported
    Dim Dt_SearchCompany, Dt_EmpGrp, Dt_SearchEmpGrp, Dt_SearchShiftGroup, Dt_SearchDepartment, Dt_SearchDesignation, Dt_SearchShiftMst, Dt_PayGrp, Dt_SearchGrade, Dt_SearchPayGrp, Dt_SearchEmpList, Dt_SearchBranch, Dt_SearchPayAlwHead As New DataTable
    ''' <summary>
    ''' The tag and database type are stored before anything else. blnLoad is set to True before
    ''' InitializeComponent, so events raised while the designer creates the grids and checkboxes
    ''' are ignored by every handler.
    ''' </summary>
    Public Sub New(ByVal strTag As String, ByVal strDatabaseType As String)
        strFrmTag = strTag
        strDbType = strDatabaseType
        blnLoad = True
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    '// For Exit on Click Button
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' The form is closed before the home screen is shown.
        Me.Close()
        myStartupForm.MYHome()
    End Sub
    '//  on checked of Check All Employee 
    Private Sub chk_EmpAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EmpAll.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Sets the chk cell of every row in dgv_EmpList to 1 or 0. Rows hidden by the current
            ' row filter are not in dgv_EmpList.Rows, so they keep their old value.
            If chk_EmpAll.Checked = True Then
                For i As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", i).Value = 1
                Next
            Else
                For i As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", i).Value = 0
                Next
            End If
            dgv_EmpList.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    '//  on checked of all tab option 
    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' The tab set is cleared and rebuilt in a fixed order each time, so toggling never
            ' adds a page twice. When unchecked, only the employee tab is shown, but the hidden
            ' grids keep their checked rows and still take part in Filter_EmployeeList.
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
                TC_Filteration.TabPages.Add(tp_Employee)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    '// For Filter of Employee according to Filter selection
    Private Sub Filter_EmployeeList()
        ' Reads the checked rows of all nine filter grids into the id builders and combines them
        ' into one row filter on Dt_EmpList. It then rebinds dgv_EmpList, updates the employee
        ' count and stores a copy of the filtered rows for the text search.
        Try
            ' With no employees loaded, the method returns before the builders are reset, so they
            ' keep whatever the previous run left in them.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            ' New builders are created on every run so that ids of rows unchecked since the last
            ' run drop out of the filter.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strEmpGrpID = New StringBuilder
            strPayGrpID = New StringBuilder
            strBranchID = New StringBuilder
            ' Each loop walks one grid the same way. A DBNull chk value counts as 0. Only a chk
            ' value equal to 1 counts as checked, and then that row's id column value is appended
            ' with a trailing comma.
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Branch.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Branch.Item("chk", intRow).Value), 0, dgv_Branch.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Branch.Item("chk", intRow).Value = 1 Then
                        strBranchID.Append(dgv_Branch.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Ids gathered here also drive the grp_id filter on Dt_ShiftMst in the shift group
            ' handlers.
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value), 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Each empty list is given "0," so its clause reads "in (0)" instead of an empty "in
            ' ()". As a result, when nothing is checked in a grid, only employees whose id for
            ' that grid is 0 pass the filter.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",") '//If Create for search the blank Department ID that not any added in search box put 0 Values added 
            If strCompID.Length = 0 Then strCompID.Append(0 & ",") '//Create for search the blank CompId 
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",") '//Create for search the blank DesigId
            If strGradId.Length = 0 Then strGradId.Append(0 & ",") '//Create for search the blank GradId 
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",") '//Create for search the blank ShiftGrpID 
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",") '//Create for search the blank ShiftID 
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",") '//Create for search the blank EmpGrpID 
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",") '//Create for search the blank Paygroup id
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",") '//Create for search the blank BranchID

            Dim strLastDate, strDOJ As String
            ' Dates are written with the invariant culture inside # marks as MM/dd/yyyy, the
            ' literal form DataView filters read. This keeps the user's regional date format from
            ' changing the result. The leaving-date clause keeps rows whose left_date is after the
            ' 1900 marker or on or after the selected month date.
            strLastDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date> '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_Paid_Month.Value)
            strDOJ = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Paid_Month.Value) '// Which is Showing only that employees who v joining befor of from date
            ' All clauses are joined with "and", so an employee shows only if its id is in the
            ' checked list of every grid and it passes both date conditions. For example, with
            ' companies 2 and 5 checked, strCompID is "2,5,". Mid keeps the first Length minus 1
            ' characters, giving "comp_id in (2,5)".
            Dim strEmpFilter As String = "comp_id in (" + Mid(strCompID.ToString(), 1, (strCompID.Length - 1)) + ")  and branch_id in (" + Mid(strBranchID.ToString(), 1, (strBranchID.Length - 1)) + ") and department_id in (" + Mid(strDeptID.ToString(), 1, (strDeptID.Length - 1)) + ") and designation_id in (" + Mid(strDesigId.ToString(), 1, (strDesigId.Length - 1)) + ") and shift_groupid in (" + Mid(strShiftGrpID.ToString(), 1, (strShiftGrpID.Length - 1)) + ") and shift_id in (" + Mid(strShiftID.ToString(), 1, (strShiftID.Length - 1)) + ") and grade_id in (" + Mid(strGradId.ToString(), 1, (strGradId.Length - 1)) + ")  and category_id in (" + Mid(strEmpGrpID.ToString(), 1, (strEmpGrpID.Length - 1)) + ") and paygroup_id in (" + Mid(strPayGrpID.ToString(), 1, (strPayGrpID.Length - 1)) + ") and " + strLastDate.Trim() + " and " + strDOJ.Trim() + " "
            Dt_EmpList.DefaultView.RowFilter = strEmpFilter
            ' The count comes from the view after the filter, so it matches the rows shown in
            ' dgv_EmpList.
            lbl_No_of_Emp.Text = "No of Employees :  " + Dt_EmpList.DefaultView.Count.ToString
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            ' ToTable copies the filtered rows into a new table, which the text search then works
            ' on. The copy goes stale after any filter change, which is why each grid handler
            ' calls this method before Search_Master_TextChanged.
            Dt_SearchEmpData = Dt_EmpList.DefaultView.ToTable
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
