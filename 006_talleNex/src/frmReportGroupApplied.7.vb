' Narrows the employee list grid to rows that match the items ticked in six selection grids and
' the branch picked in a combo box, and lets the user flip the grid's sort on row_num from its
' second column header. Filter_EmployeeList1 collects the ticked ids into comma-separated
' builders, turns the branch name into an id, then applies one DataView RowFilter to Dt_EmpList
' and rebinds dgv_EmpList to that view. The header handler and the filter share the grid: sorting
' acts on whatever filtered view is bound at the time. blnSort carries the sort direction from one
' click to the next.
Imports System.Data.OleDb
Partial Public Class frmReportGroupApplied
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only a click on column index 1 re-sorts, always by row_num. Clicks on any other header do
    ''' nothing here.
    ''' </summary>
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            If e.ColumnIndex = 1 Then
                ' When blnSort is True the grid sorts ascending and the flag is cleared, so the
                ' next click sorts descending and sets it again.
                If blnSort = True Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False

                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True

                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the filter from scratch on each call from the current state of the grids and combo
    ''' box.
    ''' </summary>
    Private Sub Filter_EmployeeList1()
        ' Filter by the selected Comp, Dept, Desig, Grade, ShiftGroup and Shift
        Try
            ' An empty table returns early, which leaves the old filter and binding as they were.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            Dim dtrow() As DataRow
            ' New builders drop the ids gathered by the previous call, so selections never pile up
            ' across calls.
            strDeptID = New Text.StringBuilder
            strDesigId = New Text.StringBuilder
            strGradId = New Text.StringBuilder
            strCompID = New Text.StringBuilder
            strShiftGrpID = New Text.StringBuilder
            strShiftID = New Text.StringBuilder

            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull checkbox counts as 0. A row is kept only when its chk value also equals
                ' 1, and its id is added with a trailing comma, e.g. ids 3 and 7 give "3,7,".
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Finds the branch by its shown name, with single quotes doubled so the Select
            ' expression stays valid. No match sets the id to 0, and the filter then leaves branch
            ' out.
            dtrow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dtrow.Length > 0 Then
                intBranchID = dtrow(0)("id")
            Else
                intBranchID = "0"
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next


            'use 0 where nothing is selected in Comp, Dept, Desig, Grade, ShiftGroup or Shift
            If strDeptID.Length = 0 Then strDeptID.Append(CStr(0) & ",")
            ' The "0," placeholder keeps each IN list non-empty so the filter expression parses.
            ' It then matches only rows whose id in that column is 0.
            If strCompID.Length = 0 Then strCompID.Append(CStr(0) & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(CStr(0) & ",")
            If strGradId.Length = 0 Then strGradId.Append(CStr(0) & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(CStr(0) & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(CStr(0) & ",")

            'if branch id selected in combobox 
            If intBranchID > 0 Then
                ' Mid with length Length-1 cuts the trailing comma, e.g. "3,7," becomes "3,7". A
                ' row passes only if every one of the conditions holds.
                Dt_EmpList.DefaultView.RowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") "
            Else
                'if branch id not selected in combobox 
                Dt_EmpList.DefaultView.RowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") "
            End If
            ' Binding the DefaultView makes the grid show just the filtered rows.
            Me.dgv_EmpList.DataSource = Dt_EmpList.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
