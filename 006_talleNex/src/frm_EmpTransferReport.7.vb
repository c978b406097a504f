' Filters the loaded employee list down to the rows matching the user's current selections and
' returns them as a new table. Checked rows in each selection grid give comma-separated id lists,
' the branch combo gives one branch id, and the two date pickers give join and leaving bounds.
' These parts are joined into one DataView row-filter expression. The function reuses form-level
' fields (the id builders, intRow, intRec and intBranchID), so it depends on Dt_EmpList,
' Dt_Branch, Dt_EmpGroup and the grids being filled before it runs.
Imports System.Text

Partial Public Class frm_EmpTransferReport
    Inherits System.Windows.Forms.Form

#Region "Data Member"

#End Region

    ''' <summary>
    ''' Returns Nothing when Dt_EmpList has no rows, because Exit Function leaves the return value
    ''' unset, and also after an error; callers must allow for a missing table.
    ''' </summary>
    Function Filter_forSearch() As DataTable
        Try
            If Dt_EmpList.Rows.Count = 0 Then Exit Function
            ' New builders on every call stop ids from an earlier search from adding up in the
            ' form-level fields.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strCompID = New StringBuilder
            strEmpGroupID = New StringBuilder
            strEmpGrpID = New StringBuilder
            strPayGrpID = New StringBuilder

            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull cell counts as 0, that is unchecked; IIf evaluates both branches, but
                ' reading the cell twice has no side effect.
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    ' Only a cell equal to 1 adds the row's id, always followed by a comma, which
                    ' is removed when the clause is built.
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            Dim fnd() As DataRow
            ' Finds the branch by its shown name; apostrophes are doubled so a name such as O'Neil
            ' stays a valid Select literal.
            fnd = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            ' With no matching name intBranchID becomes 0, and the branch condition is then left
            ' out of the filter.
            If fnd.Length > 0 Then intBranchID = fnd(0).Item("id") Else intBranchID = "0"
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'shift

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                ' This list takes the id of every Dt_EmpGroup row, with no checkbox test, unlike
                ' the grid loops.
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next
            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value), 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' An empty list becomes "0," so each IN clause stays valid; with nothing checked, only
            ' rows whose id is 0 pass that condition.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")

            Dim strFinal As String
            Dim strFilter As String
            Dim strLftFilter As String
            Dim strJoinFilter As String
            ' Keeps employees who have the 1900-01-01 leaving date or who left on or after the
            ' From date; only the form of the 1900 literal differs by database type.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' The #MM/dd/yyyy# form under the invariant culture is the date literal that
                    ' DataView expressions expect, whatever the machine's locale.
                    strLftFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strLftFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strLftFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select
            ' Requires joining on or before the Till date, so with the leaving rule a row passes
            ' when the employee was on the roll at some point in the range.
            strJoinFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) drops the trailing comma. For example, departments 3 and 7
                ' checked give "3,7," and then "department_id in (3,7)".
                strFinal = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString(), 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") " & " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " & " and " & strLftFilter.Trim & " and " & strJoinFilter.Trim & " "
            Else
                strFinal = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " & " and " & strLftFilter.Trim & " and " & strJoinFilter.Trim & " "
            End If
            Dim DtTemp As New DataTable
            ' The filter stays on Dt_EmpList.DefaultView after the call, so any other reader of
            ' that view sees the filtered rows.
            Dt_EmpList.DefaultView.RowFilter = strFinal
            ' ToTable copies only the rows that pass the filter, with all columns, into a new
            ' DataTable, so the caller can change it without touching Dt_EmpList.
            DtTemp = Dt_EmpList.DefaultView.ToTable()
            Return DtTemp
        Catch ex As Exception
            ' The error is shown to the user and the function then returns Nothing.
            ShowErrorMessage(ex)
        End Try
    End Function

End Class
