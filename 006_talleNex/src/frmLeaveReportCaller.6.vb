' Narrows the employee table Dt_EmpList to the rows ticked in several checkbox grids, the chosen
' branch and a left/join date window, and keeps the grids and search boxes in step with those
' ticks. Filter_forSearch collects the ticked "id" values of each grid into comma-terminated
' StringBuilder fields. It pads any empty list with "0", builds a DataView RowFilter expression
' from them, and returns a copy of the matching rows. The grid handlers do nothing while blnLoad
' is True; otherwise they commit a checkbox edit at once and call Filter_EmployeeList. The
' shift-group handlers also re-filter the shift grid from strShiftGrpID, one of the same fields
' Filter_forSearch fills. The search boxes filter their grid through Search_Master_TextChanged on
' the column named in strFieldNm, which dgv_Company_CellEnter sets.
Partial Public Class frmLeaveReportCaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the filtered employee rows as a new DataTable. When Dt_EmpList has no rows, or when
    ''' an exception is caught and shown, the function result is never assigned, so the caller gets
    ''' Nothing.
    ''' </summary>
    Public Function Filter_forSearch() As DataTable
        Dim GetSearchCriteriaStr, StartDtStr, EndDateStr As String
        Dim splitRows() As DataRow
        Dim Dt_Filter As DataTable
        Try
            If Not Dt_EmpList.Rows.Count = 0 Then
                ' The builders are fields, not locals, and are recreated on every call so ids from
                ' an earlier search do not pile up. The shift-group handlers read strShiftGrpID
                ' afterwards, so it must hold only the current ticks.
                strDeptID = New System.Text.StringBuilder
                strDesigId = New System.Text.StringBuilder
                strGradId = New System.Text.StringBuilder
                strCompID = New System.Text.StringBuilder
                strShiftGrpID = New System.Text.StringBuilder
                strShiftID = New System.Text.StringBuilder
                strEmpGroupID = New System.Text.StringBuilder
                strPayGrpID = New System.Text.StringBuilder
                strEmpGrpID = New System.Text.StringBuilder

                For intRow = 0 To dgv_Company.Rows.Count - 1
                    ' A checkbox cell that was never set holds DBNull, which is read as 0 here;
                    ' rows with 0 are skipped and only a value of exactly 1 adds the row's id.
                    ' With ids 3 and 7 ticked, strCompID becomes "3,7,".
                    intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                    If intRec = 0 Then Continue For
                    If dgv_Company.Item("chk", intRow).Value = 1 Then strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                Next

                ' Finds the branch by the text shown in ddl_Branch. Doubling single quotes keeps a
                ' name that contains an apostrophe from ending the quoted string in the Select
                ' expression early. With no match the id becomes "0", which later drops the branch
                ' condition.
                splitRows = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
                If splitRows.Length > 0 Then
                    intBranchID = splitRows(0)("id")
                Else
                    intBranchID = "0"
                End If

                ' The department, designation, grade, shift-group, shift, category and pay-group
                ' grids are read the same way, each into its own builder.
                For intRow = 0 To dgv_Department.Rows.Count - 1
                    intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                    If intRec = 0 Then Continue For
                    If dgv_Department.Item("chk", intRow).Value = 1 Then strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                Next

                For intRow = 0 To dgv_Designation.Rows.Count - 1
                    intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                    If intRec = 0 Then Continue For
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                Next

                For intRow = 0 To dgv_Grade.Rows.Count - 1
                    intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                    If intRec = 0 Then Continue For
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                Next

                For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                    intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                    If intRec = 0 Then Continue For
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                Next

                For intRow = 0 To dgv_Shift.Rows.Count - 1
                    intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                    If intRec = 0 Then Continue For
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                Next

                ' Every row of Dt_EmpGroup is appended, whether or not anything is ticked, so this
                ' list is never left empty by this loop.
                For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                    strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow)("id").ToString & ",")
                Next

                For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                    intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value), 0, dgv_EmpGrp.Item("chk", intRow).Value)
                    If intRec = 0 Then Continue For
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                Next

                For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                    intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value)
                    If intRec = 0 Then Continue For
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                Next

                ' An empty list becomes "0," so the IN clause reads "(0)" instead of "()", which
                ' the filter expression could not parse. With nothing ticked in a grid, only rows
                ' whose id for that field is 0 can match. This also guarantees each builder is at
                ' least two characters long, so the Mid calls below never ask for a negative
                ' length.
                If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
                If strCompID.Length = 0 Then strCompID.Append(0 & ",")
                If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
                If strGradId.Length = 0 Then strGradId.Append(0 & ",")
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
                If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
                If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
                If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")
                ' Builds the left_date test: a row passes if left_date equals the 1900-01-01 value
                ' stored for that database type, or if it falls on or after the From date. The
                ' filter runs on a DataView, so the From date is written as a #MM/dd/yyyy# literal
                ' with the invariant culture in every branch, keeping month and day in a fixed
                ' order whatever the user's regional settings are.
                Select Case strDbType.ToUpper
                    Case "SQL"
                        StartDtStr = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    Case "ACCESS"
                        StartDtStr = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    Case "ORACLE"
                        StartDtStr = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                End Select
                ' Keeps only employees whose join_date is on or before the Till date. Together
                ' with the left_date test, this selects people employed at some point in the
                ' chosen range.
                EndDateStr = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
                ' The branch condition is added only when a branch name matched a row with a
                ' positive id. Otherwise every branch passes.
                If intBranchID > 0 Then
                    ' Mid(s, 1, Length - 1) drops the trailing comma: "3,7," becomes "3,7", giving
                    ' "comp_id in (3,7)". The department, designation, grade, shift group, shift,
                    ' category and pay group conditions are joined with "and", so a row must match
                    ' every list.
                    GetSearchCriteriaStr = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" _
                                         & " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") " _
                                         & " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " _
                                         & " and " & StartDtStr.Trim & " and " & EndDateStr.Trim & " "
                Else
                    ' Identical to the branch case except for the branch_id condition.
                    GetSearchCriteriaStr = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " _
                                            & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" _
                                         & " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" _
                                         & " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " _
                                         & " and " & StartDtStr.Trim & " and " & EndDateStr.Trim & " "
                End If


                Dt_Filter = New DataTable
                ' The filter is set on the table's DefaultView, which is shared, so any control
                ' bound to Dt_EmpList.DefaultView shows the same narrowed rows. ToTable then
                ' copies only the visible rows into a new table, and the caller receives that
                ' copy.
                Dt_EmpList.DefaultView.RowFilter = GetSearchCriteriaStr
                Dt_Filter = Dt_EmpList.DefaultView.ToTable
                Filter_forSearch = Dt_Filter
            End If
        Catch ex As Exception
            ' After the message is shown, the function returns Nothing because it was never
            ' assigned.
            ShowErrorMessage(ex)
        End Try
    End Function



    ''' <summary>
    ''' Runs when a company checkbox value has changed. It is skipped while blnLoad is True, so
    ''' filling the grids does not trigger a filter for each row.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fires as soon as a checkbox is clicked, before the value is committed. CommitEdit pushes the
    ''' new tick into the cell so the filter sees it, and the commit can also raise
    ''' CellValueChanged, so one click may reach Filter_EmployeeList through both handlers.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The department, designation, grade and shift handlers below follow the same pattern as the
    ''' company pair: a load guard, a commit of the checkbox edit, then re-filtering.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Besides re-filtering employees, this handler limits the shift grid to the shifts that belong
    ''' to the ticked shift groups.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' Pads an empty list to "0," so the expression below stays valid and Mid receives
                ' a positive length.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' With groups 2 and 5 ticked, strShiftGrpID "2,5," gives "grp_id in (2,5)". With
                ' none ticked it gives "grp_id in (0)".
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                ' Rebinding to the filtered default view makes dgv_Shift show only the matching
                ' shift rows.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the CellValueChanged version. It handles the click before the commit so the shift
    ''' grid updates at once.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Empties only txt_Search; the company and department search boxes keep their text.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub txt_SearchComp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' Filters the company grid on the column held in strFieldNm, the one last entered in
            ' the grid. Dt_SearchCompany is handed over as well.
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Company_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' The column the user enters decides which field the company search box filters on;
            ' each search box takes its own grid's current column.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            ' The label shows the entered column's header so the user can see which field the
            ' search box matches against.
            Lbl_SearchComp.Text = "Search " + dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            ' Hands each character typed while the company grid has focus to Data_Grid_KeyPress
            ' along with the company search box.
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub txt_SearchDept_TextChanged(sender As Object, e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ' Department search works the same way, on the department grid's current column.
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
