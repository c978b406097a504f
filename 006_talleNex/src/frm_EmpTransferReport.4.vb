' Narrows the employee list on the transfer report form to the rows that match the ticks in the
' company, department, designation, shift group, shift, grade, employee group and pay group grids,
' the chosen branch, and either a date range or a status. Filter_EmployeeList turns each grid's
' ticked ids into a comma list and pads any empty list with 0. It then sets one RowFilter on
' Dt_EmpList's default view, which feeds dgv_EmpList and the count label. The check-box handlers
' of the shift group, shift, employee group, pay group and grade grids commit each tick as soon as
' it is made and rerun that method, and each of them does nothing while blnLoad is True. The
' shift-group handlers also limit the shift grid to the ticked groups, using the id list the
' filter method has just left in strShiftGrpID.
Imports System.Math
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class frm_EmpTransferReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all nine id lists from scratch on each call, so they hold only the current ticks;
    ''' the lists are form-level fields that the shift-group handlers read after this returns. With
    ''' no employees loaded it returns before touching them, so the lists from the previous call
    ''' stay as they were.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Try
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub

            Dim strFilter, strDate1, strDate2 As String
            Dim Rows() As DataRow
            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New System.Text.StringBuilder
            strShiftID = New System.Text.StringBuilder
            strEmpGroupID = New System.Text.StringBuilder
            strEmpGrpID = New System.Text.StringBuilder
            strPayGrpID = New System.Text.StringBuilder

            ' A row counts as ticked only when its chk value is exactly 1, and a DBNull chk is
            ' read as 0 and skipped. Each ticked id is followed by a comma, so ids 4 and 9 give
            ' "4,9,"; the trailing comma is cut off when the filter is built.
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' The branch is found by the combo text, not by an index; single quotes in the name
            ' are doubled so the Select expression stays a valid literal. A name not found in
            ' Dt_Branch gives 0, which later leaves the branch clause out.
            Rows = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim().Replace("'", "''") & "'")
            If Rows.Length > 0 Then
                intBranchID = Rows(0)("id")
            Else
                intBranchID = "0"
            End If


            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next


            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next


            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Unlike the grids above, every row of Dt_EmpGroup goes into this list with no tick
            ' check; the employee filter below reads its category ids from strEmpGrpID instead.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow)("id").ToString + ",")
            Next

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next


            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next


            ' An empty list gets a single 0 so that every IN clause keeps at least one value once
            ' the trailing comma is removed; with nothing ticked in a grid the clause becomes, for
            ' example, department_id in (0).
            If strDeptID.Length = 0 Then
                strDeptID.Append(0.ToString & ",")
            End If

            If strCompID.Length = 0 Then
                strCompID.Append(0.ToString & ",")
            End If

            If strDesigId.Length = 0 Then
                strDesigId.Append(0.ToString & ",")
            End If

            If strGradId.Length = 0 Then
                strGradId.Append(0.ToString & ",")
            End If

            If strShiftGrpID.Length = 0 Then
                strShiftGrpID.Append(0.ToString & ",")
            End If

            If strShiftID.Length = 0 Then
                strShiftID.Append(0.ToString & ",")
            End If

            If strEmpGroupID.Length = 0 Then
                strEmpGroupID.Append(0.ToString & ",")
            End If

            If strEmpGrpID.Length = 0 Then
                strEmpGrpID.Append(0.ToString & ",")
            End If

            If strPayGrpID.Length = 0 Then
                strPayGrpID.Append(0.ToString & ",")
            End If

            ' The 1900 left date is the value this code treats as still working, as the Status
            ' path below shows, so an employee passes when still working or when they left on or
            ' after the From date. SQL and ORACLE build the same text, and only ACCESS writes the
            ' 1900 value with # delimiters. The picker value is formatted month first with the
            ' invariant culture inside #...#, so the literal does not depend on the machine's
            ' regional settings.
            Select Case strDbType.ToUpper
                Case "SQL"
                    strDate1 = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strDate1 = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strDate1 = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' Together with strDate1, this keeps employees whose service overlaps the From–Till
            ' period: they joined by Till and had not left before From.
            strDate2 = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' These nine report types use the date range and the branch; any other report type
            ' takes the Status path below, which uses neither.
            If rbtn_CompanyReport.Checked = True Or rbtn_BranchReport.Checked = True Or rbtn_DepartmentReport.Checked = True Or rbtn_DesignReport.Checked = True Or rbtn_GradeReport.Checked = True _
              Or rbtn_EmpGrpReport.Checked = True Or rbtn_ShiftGrpReport.Checked = True Or rbtn_HolidayGrpReport.Checked = True Or rbtn_LeaveReport.Checked = True Then

                ' A branch id of 0 drops the branch_id clause, so every branch passes; otherwise
                ' the two filters are identical.
                If intBranchID > 0 Then
                    ' Mid(s, 1, Length - 1) removes the final comma: "4,9," has length 4 and
                    ' yields "4,9".
                    strFilter = "comp_id in (" + Microsoft.VisualBasic.Strings.Mid(strCompID.ToString, 1, strCompID.Length - 1) + ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Microsoft.VisualBasic.Strings.Mid(strDeptID.ToString, 1, strDeptID.Length - 1) + _
                        ") and designation_id in (" + Microsoft.VisualBasic.Strings.Mid(strDesigId.ToString, 1, strDesigId.Length - 1) + ")  and shift_groupid in (" + Microsoft.VisualBasic.Strings.Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) + ") and shift_id in (" + _
                        Microsoft.VisualBasic.Strings.Mid(strShiftID.ToString, 1, strShiftID.Length - 1) + ") and grade_id in (" + Microsoft.VisualBasic.Strings.Mid(strGradId.ToString, 1, strGradId.Length - 1) + ") and category_id in (" + Microsoft.VisualBasic.Strings.Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) + _
                        ") and paygroup_id in (" + Microsoft.VisualBasic.Strings.Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) + ")  and " & strDate1.Trim & " and " & strDate2.Trim & " "
                Else
                    strFilter = "comp_id in (" + Microsoft.VisualBasic.Strings.Mid(strCompID.ToString, 1, strCompID.Length - 1) + ")  and department_id in (" & Microsoft.VisualBasic.Strings.Mid(strDeptID.ToString, 1, strDeptID.Length - 1) + _
                        ") and designation_id in (" + Microsoft.VisualBasic.Strings.Mid(strDesigId.ToString, 1, strDesigId.Length - 1) + ") and shift_groupid in (" + Microsoft.VisualBasic.Strings.Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) + ") and shift_id in (" + _
                        Microsoft.VisualBasic.Strings.Mid(strShiftID.ToString, 1, strShiftID.Length - 1) + ") and grade_id in (" + Microsoft.VisualBasic.Strings.Mid(strGradId.ToString, 1, strGradId.Length - 1) + ")  and category_id in (" + Microsoft.VisualBasic.Strings.Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) + _
                        ") and paygroup_id in (" + Microsoft.VisualBasic.Strings.Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) + ") and " & strDate1.Trim & " and " & strDate2.Trim & " "
                End If

                ' Setting RowFilter replaces any earlier filter on the default view, and the grid
                ' is bound to that same view, so the count and the rows shown come from one
                ' filter. Refresh repaints the label at once instead of waiting for the next
                ' paint.
                Dt_EmpList.DefaultView.RowFilter = strFilter
                lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString()
                lblNoOfEmp.Refresh()
                dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            Else
                ' This path tests the column [Left Date] against the quoted 1900 value: LEFT keeps
                ' rows that differ from it, WORKING keeps rows equal to it, and any other status
                ' accepts either.
                strDt = "01/01/1900"
                If ddl_Status.Text.Trim.ToUpper = "LEFT" Then
                    strDate1 = " ( [Left Date]<>'" & strDt & "')"
                ElseIf ddl_Status.Text.Trim.ToUpper = "WORKING" Then
                    strDate1 = "  ([Left Date]='" & strDt & "')"
                Else
                    strDate1 = "(([Left Date]='" & strDt & "') or ( [Left Date]<>'" & strDt & "')) "
                End If

                ' The id clauses are the same as above, but there is no branch or join-date
                ' condition; only the status test limits by date.
                strFilter = "comp_id in (" + Microsoft.VisualBasic.Strings.Mid(strCompID.ToString, 1, strCompID.Length - 1) + ")  and department_id in (" & Microsoft.VisualBasic.Strings.Mid(strDeptID.ToString, 1, strDeptID.Length - 1) + _
                        ") and designation_id in (" + Microsoft.VisualBasic.Strings.Mid(strDesigId.ToString, 1, strDesigId.Length - 1) + ") and shift_groupid in (" + Microsoft.VisualBasic.Strings.Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) + ") and shift_id in (" + _
                        Microsoft.VisualBasic.Strings.Mid(strShiftID.ToString, 1, strShiftID.Length - 1) + ") and grade_id in (" + Microsoft.VisualBasic.Strings.Mid(strGradId.ToString, 1, strGradId.Length - 1) + ")  and category_id in (" + Microsoft.VisualBasic.Strings.Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) + _
                        ") and paygroup_id in (" + Microsoft.VisualBasic.Strings.Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) + ") and " & strDate1.Trim & "  "

                Dt_EmpList.DefaultView.RowFilter = strFilter
                lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString()
                lblNoOfEmp.Refresh()
                dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            End If

            ' The search box's handler is called again with its current text, so a typed search
            ' runs after the new RowFilter has been set.
            If txt_Search.Text.Trim.Length > 0 Then
                txt_Search_TextChanged(txt_Search, New System.EventArgs)
            End If

        Catch ex As Exception
            ' Any failure, a bad filter expression included, is shown to the user; whatever was
            ' set before the failure stays in place.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles a committed tick in the shift-group grid: it refilters the employees, then limits
    ''' the shift grid to the groups just ticked.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub

            ' Only check-box edits matter; edits to other columns pass through without
            ' refiltering.
            If TypeOf (dgv_ShiftGroup.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' Filter_EmployeeList normally leaves at least "0," here; this guard keeps the IN
                ' list non-empty if that method stopped before padding.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' Only shifts whose grp_id is among the ticked groups stay visible, so groups 2
                ' and 5 give grp_id in (2,5), and with none ticked it becomes grp_id in (0). The
                ' employee filter above read the shift ticks before this rebinding.
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" + Microsoft.VisualBasic.Strings.Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) + ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Check-box cells raise CellValueChanged only once the edit is committed, so committing on the
    ''' dirty-state event makes a tick take effect at once. The commit can in turn raise
    ''' CellValueChanged, whose handler repeats the same work.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_ShiftGroup.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" + Microsoft.VisualBasic.Strings.Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) + ")"

                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refilters the employees after a shift tick; the shift grid itself is not refiltered here, so
    ''' its rows still follow the shift-group ticks.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Shift.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits a shift tick as soon as the cell turns dirty, so the employee list follows without
    ''' the user leaving the cell.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Shift.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refilters on a committed employee-group tick; these ticks feed the category_id clause.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_EmpGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' A tick is committed at once and the list refiltered.
    ''' </summary>
    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_EmpGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                ' Committing pushes the tick into the cell value that Filter_EmployeeList reads
                ' through the chk column.
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pay-group ticks feed the paygroup_id clause of the filter.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_PayGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A tick is committed at once and the list refiltered.
    ''' </summary>
    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_PayGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                ' Without this commit the cell would still hold its previous value when
                ' Filter_EmployeeList reads chk, and the list would lag one tick behind.
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Grade ticks feed the grade_id clause.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Grade.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A tick is committed at once and the list refiltered.
    ''' </summary>
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Grade.CurrentCell) Is DataGridViewCheckBoxCell Then
                ' A tick in any grid rebuilds all nine id lists, not only the grade list, so every
                ' clause reflects the grids as they stand now.
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
