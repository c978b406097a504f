' Configures a scheduled report group: a name and short name, a set of report filters, and an
' employee selection made either through company, department, designation, grade and shift grids
' or through a team grid. Saving validates the form and resolves the employee selection into
' strFinalEmployee. It takes a new id from LoadMaxID for new groups, rejects a duplicate name,
' then turns each usable report row of Dt_Reports_Clone into a row of a table passed to
' BulkInsert_tran along with a delete statement for the group. Form fields such as blnLoad,
' strFieldNm, blnSort and the id string builders carry state between the handlers, and blnLoad
' makes most handlers do nothing while the form is being filled.
Imports System.Text
Imports System.ComponentModel
Partial Public Class frmReportScheduler
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"
#End Region

#Region "Save Button"
    ''' <summary>
    ''' Save handler; every validation failure shows a message and returns without writing anything,
    ''' so the checks must stay ahead of the table build and the database call.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        Try
            'Validate the text fields
            If txtName.Text.Trim = String.Empty Then
                ' Both names are compared after Trim, so a value of only spaces counts as empty.
                MsgBox("Please fill Name !", MsgBoxStyle.Exclamation)
                txtName.Focus()
                Exit Sub
            ElseIf txtShortName.Text.Trim = String.Empty Then
                MsgBox("Please fill Short Name !", MsgBoxStyle.Exclamation)
                txtShortName.Focus()
                Exit Sub
            End If

            ' strFinalEmployee is read right after this call, so this call must run before the
            ' employee check and before the rows are built, because each saved row copies
            ' strFinalEmployee.
            Filter_EmployeeList()

            ''Validate the Employee
            If strFinalEmployee.ToUpper.Trim = "NA" Then
                ' "NA" in strFinalEmployee, compared case-insensitively, is taken to mean no
                ' employee is selected.
                MsgBox("Please select at least one employee", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If strCallType.ToUpper = "NEW" Then
                ' The id is assigned before the duplicate check, so for a new group
                ' IsAlreadyExistCommonMaster already receives the new id, not the id left from any
                ' earlier group.
                intReportGroupID = LoadMaxID()
            End If

            If IsAlreadyExistCommonMaster() Then
                MsgBox("Duplicate Name !", MsgBoxStyle.Critical)
                Exit Sub
            End If


            Dim Dt_UpdateReportGroup As DataTable
            ' The column names and types make up the row layout handed to the bulk insert for
            ' report_group_tra, so a change here must still match that target table.
            Dt_UpdateReportGroup = New DataTable

            Dt_UpdateReportGroup.Columns.Add("sno", GetType(Integer))
            Dt_UpdateReportGroup.Columns.Add("report_groupid", GetType(Integer))
            Dt_UpdateReportGroup.Columns.Add("name", GetType(String))
            Dt_UpdateReportGroup.Columns.Add("shortname", GetType(String))
            Dt_UpdateReportGroup.Columns.Add("report_id", GetType(Integer))
            Dt_UpdateReportGroup.Columns.Add("daily", GetType(Boolean))
            Dt_UpdateReportGroup.Columns.Add("weekly", GetType(Boolean))
            Dt_UpdateReportGroup.Columns.Add("monthly", GetType(Boolean))
            Dt_UpdateReportGroup.Columns.Add("yearly", GetType(Boolean))
            Dt_UpdateReportGroup.Columns.Add("filterby", GetType(String))
            Dt_UpdateReportGroup.Columns.Add("leavetype", GetType(String))
            Dt_UpdateReportGroup.Columns.Add("groupby", GetType(String))
            Dt_UpdateReportGroup.Columns.Add("attdevice", GetType(String))
            Dt_UpdateReportGroup.Columns.Add("punchstatus", GetType(String))
            Dt_UpdateReportGroup.Columns.Add("punchfrom", GetType(String))
            Dt_UpdateReportGroup.Columns.Add("selectedemp", GetType(String))
            Dt_UpdateReportGroup.Columns.Add("weekdayno", GetType(Integer))
            Dt_UpdateReportGroup.Columns.Add("dtfilter", GetType(String))
            ' caller holds the caller_id of the source report row.
            Dt_UpdateReportGroup.Columns.Add("caller", GetType(Integer)) 'Config Scheduler or Direct Report
            Dt_UpdateReportGroup.Columns.Add("tag_type", GetType(String))

            Dim dr_Row As DataRow

            ' One output row is made for each source report row that passes the zero-id check, and
            ' every row repeats the same header values taken from the form controls.
            For introwgrid As Integer = 0 To Dt_Reports_Clone.Rows.Count - 1

                ' Rows whose report_groupid, header_id or report_id is 0 are skipped, so
                ' unconfigured report lines never reach the table.
                If Dt_Reports_Clone.Rows(introwgrid).Item("report_groupid") = 0 Or Dt_Reports_Clone.Rows(introwgrid).Item("header_id") = 0 Or Dt_Reports_Clone.Rows(introwgrid).Item("report_id") = 0 Then Continue For

                dr_Row = Dt_UpdateReportGroup.NewRow

                ' sno keeps the source row index, so skipped rows leave gaps: if rows 0 to 3 exist
                ' and row 1 has a zero id, the saved sno values are 0, 2 and 3.
                dr_Row("sno") = introwgrid
                dr_Row("report_groupid") = Dt_Reports_Clone.Rows(introwgrid).Item("report_groupid")
                dr_Row("name") = txtName.Text.Trim
                dr_Row("shortname") = txtShortName.Text.Trim
                dr_Row("report_id") = Dt_Reports_Clone.Rows(introwgrid).Item("report_id")
                dr_Row("daily") = Dt_Reports_Clone.Rows(introwgrid).Item("daily")
                dr_Row("weekly") = Dt_Reports_Clone.Rows(introwgrid).Item("weekly")
                dr_Row("monthly") = Dt_Reports_Clone.Rows(introwgrid).Item("monthly")
                dr_Row("yearly") = Dt_Reports_Clone.Rows(introwgrid).Item("yearly")
                dr_Row("filterby") = ddl_FilterBy.Text
                dr_Row("leavetype") = ddl_Leave.Text
                dr_Row("groupby") = ddl_GroupBy.Text
                dr_Row("attdevice") = ddl_MachineNo.Text
                dr_Row("punchstatus") = ddl_PunchType.Text
                dr_Row("punchfrom") = ddl_PunchFrom.Text
                dr_Row("selectedemp") = strFinalEmployee
                ' SelectedValue is stored as the week day number, so the combo's value member must
                ' convert to Integer.
                dr_Row("weekdayno") = ddlWeekDay.SelectedValue
                dr_Row("dtfilter") = strFilter
                dr_Row("caller") = Dt_Reports_Clone.Rows(introwgrid).Item("caller_id") 'Department Wise Report Scheduler
                ' tag_type records the selection mode: "N" when the normal filter tabs are used,
                ' "T" when the team mode is chosen.
                If rdNormal.Checked Then
                    dr_Row("tag_type") = "N"
                Else
                    dr_Row("tag_type") = "T"
                End If

                Dt_UpdateReportGroup.Rows.Add(dr_Row)

            Next

            ' AcceptChanges marks the built rows as unchanged before the table is passed on.
            Dt_UpdateReportGroup.AcceptChanges()

            Using dboperation As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                Dim sql As String
                ' The delete statement targets the current group id and is passed with the table,
                ' so saving the same group again goes through this delete for its existing
                ' report_group_tra rows.
                sql = "delete from report_group_tra where report_groupid= " & intReportGroupID.ToString & ""

                'Save Group Report using bulk insert
                If strDatabaseType.ToUpper = "SQL" Then
                    If dboperation.BulkInsert_tran(Dt_UpdateReportGroup, "dbo.report_group_tra", sql, strDatabaseType) Then
                        MessageBox.Show("Report Transaction Successfully Saved", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' On failure the handler returns before Me.Close.
                        MessageBox.Show("Report Transaction Successfully not Saved", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                    If dboperation.BulkInsert_tran(Dt_UpdateReportGroup, "report_group_tra", sql, strDatabaseType) Then
                        MessageBox.Show("Report Transaction Successfully Saved", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Report Transaction Successfully not Saved", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Else
                    If dboperation.BulkInsert_tran(Dt_UpdateReportGroup, "report_group_tra", sql, strDatabaseType) Then
                        MessageBox.Show("Report Transaction Successfully Saved", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Report Transaction Successfully not Saved", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
                ' The form closes only after a successful save; a failed save keeps the screen open.
                Me.Close()
            End Using


        Catch ex As Exception
            ' Any exception during validation, row building or saving is shown through
            ' ShowErrorMessage, and the form stays open.
            ShowErrorMessage(ex)

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Builds a DataView row filter on Dt_EmpList from the checked rows of the company, department,
    ''' designation, grade, shift group and shift grids plus the branch chosen in ddl_Branch, then
    ''' binds dgv_EmpList to that view.
    ''' </summary>
    Private Sub Filter_EmployeeList1()
        Try


            ' With an empty employee table the method returns before the builders are reset and
            ' before the grid is rebound.
            If Dt_EmpList.Rows.Count = 0 Then
                Exit Sub
            End If

            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder

            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull checkbox value counts as 0, and only a value equal to 1 adds the row id
                ' followed by a comma.
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Company.Item("chk", intRow).Value = 1 Then
                    strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                End If
            Next


            ' Single quotes in the branch name are doubled so the name stays a valid string
            ' literal in the DataTable.Select expression.
            Dim row As DataRow() = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If row.Length > 0 Then
                ' When no branch row matches the name, the branch id falls back to 0, and the
                ' branch condition is then left out of the filter.
                intBranchID = row(0).Item("id")
            Else
                intBranchID = "0"
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Department.Item("chk", intRow).Value = 1 Then
                    strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Designation.Item("chk", intRow).Value = 1 Then
                    strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Grade.Item("chk", intRow).Value = 1 Then
                    strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                    strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec = 0 Then Continue For
                If dgv_Shift.Item("chk", intRow).Value = 1 Then
                    strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                End If
            Next

            ' An empty list gets "0," so each IN clause always has a value; such a clause then
            ' keeps only employees whose id in that column is 0.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")

            ' Mid drops the trailing comma: checked ids 3 and 7 build "3,7," of length 4, and
            ' Mid(s, 1, 3) gives "3,7" for the IN list.
            If intBranchID > 0 Then
                Dt_EmpList.DefaultView.RowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") "
            Else
                Dt_EmpList.DefaultView.RowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") "
            End If

            ' The grid shows the filtered DefaultView rather than the whole table.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Team"

    ''' <summary>
    ''' Switches the filter tabs between the two modes: team mode removes the six normal tabs and
    ''' adds the team tab, and normal mode adds the six back in their usual order and removes the
    ''' team tab.
    ''' </summary>
    Private Sub rdNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdNormal.CheckedChanged

        If blnLoad = True Then Exit Sub

        If rdNormal.Checked = False Then
            TC_Filteration.TabPages.Remove(tp_Company)
            TC_Filteration.TabPages.Remove(tp_Department)
            TC_Filteration.TabPages.Remove(tp_Designation)
            TC_Filteration.TabPages.Remove(tp_Grade)
            TC_Filteration.TabPages.Remove(tp_Shift)
            TC_Filteration.TabPages.Remove(tp_Employee)
            TC_Filteration.TabPages.Add(tcTeam)
        Else
            TC_Filteration.TabPages.Add(tp_Company)
            TC_Filteration.TabPages.Add(tp_Department)
            TC_Filteration.TabPages.Add(tp_Designation)
            TC_Filteration.TabPages.Add(tp_Grade)
            TC_Filteration.TabPages.Add(tp_Shift)
            TC_Filteration.TabPages.Add(tp_Employee)
            TC_Filteration.TabPages.Remove(tcTeam)
        End If
    End Sub
    Private Sub chkAllTeam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllTeam.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Sets the chk cell of every team row to 1 or 0 to match the select-all box.
            If chkAllTeam.Checked = True Then
                For intRowCheck = 0 To dgvTeam.Rows.Count - 1
                    dgvTeam.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgvTeam.Rows.Count - 1
                    dgvTeam.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txtTeamSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTeamSearch.TextChanged
        Try
            ' When the current cell is in the first column, typed text is not used as a search.
            If dgvTeam.RowCount > 0 AndAlso dgvTeam.CurrentCell.ColumnIndex = 0 Then Exit Sub
            ' strFieldNm, set in dgvTeam_CellEnter, picks the column that
            ' Search_Master_TextChanged searches in Dt_Team.
            Search_Master_TextChanged(Dt_Team, dgvTeam, strFieldNm, txtTeamSearch, Dt_Team)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgvTeam_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTeam.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            ' Records the entered column as the search field and names it in the search label, so
            ' later typing searches that column.
            strFieldNm = dgvTeam.Columns(e.ColumnIndex).Name
            lblSearchTeam.Text = "Search " & dgvTeam.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgvTeam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvTeam.KeyPress
        Try
            If dgvTeam.RowCount > 0 AndAlso dgvTeam.CurrentCell.ColumnIndex = 0 Then Exit Sub

            ' A space typed while the search box is empty is ignored, so a search cannot start
            ' with a blank.
            If txtTeamSearch.Text.Length = 0 And e.KeyChar = ChrW(32) Then Exit Sub
            ' Other keys pressed in the grid go to Data_Grid_KeyPress with the team search box, so
            ' typing in the grid feeds the search.
            Data_Grid_KeyPress(txtTeamSearch, e.KeyChar)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub rdTeam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTeam.CheckedChanged

    End Sub
#End Region

#Region "Employee List"
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Only a click on the header of column index 1 is handled, and it sorts by row_num.
            If e.ColumnIndex = 1 Then
                ' blnSort alternates the direction: with blnSort False a click sorts descending
                ' and sets it True, and the next click sorts ascending and sets it False again.
                If blnSort = True Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

    'Check Duplicate Name
    Public Function IsAlreadyExistCommonMaster() As Boolean
        ' The master check opens BCLCommonMaster with the "REPORTCONFIGTRA" key, and the Using
        ' block disposes it after the call returns.
        Using dbcom As New BCLWorkforce.BCLCommonMaster(G_ConString, "REPORTCONFIGTRA", strDatabaseType, 1)

            ' The trimmed name and the current group id are passed with 0 and Date.MinValue, so
            ' the Save handler must set intReportGroupID before calling this.
            Return dbcom.IsAlreadyMasterName(txtName.Text.Trim, intReportGroupID, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

End Class
