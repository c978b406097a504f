' Narrows an employee grid on a report-scheduling form to the people who match the companies,
' branch, departments, designations, grades, shift groups and shifts the user has ticked, and
' works out which employees or team members the report is for. The "select all" checkboxes and the
' checkbox cells of each criteria grid feed into Filter_EmployeeList. That method rebuilds the
' filter from the current ticks, applies it to Dt_EmpList's default view, and leaves its results
' in strFilter and strFinalEmployee. Every handler returns at once while blnLoad is True, so grids
' can be filled without triggering filtering. Errors in any handler are caught and shown through
' ShowErrorMessage instead of propagating.
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports system.Data.SqlClient



Partial Public Class frmReportScheduler
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ticks or clears every shift-group row to match the header checkbox, then re-filters the
    ''' employee grid because shift groups are part of the filter.
    ''' </summary>
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            ' Ticks are written as 1 and 0 because Filter_EmployeeList picks up only rows whose
            ' chk value is 1.
            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1 Step +1
                    dgv_ShiftGroup("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1 Step +1
                    dgv_ShiftGroup("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the shift-group handler, applied to the shift grid and the shift_id part of the
    ''' filter.
    ''' </summary>
    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1 Step +1
                    dgv_Shift("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1 Step +1
                    dgv_Shift("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ticks or clears every visible employee row. Unlike the other select-all handlers it does not
    ''' re-filter, since it changes the selection rather than the criteria.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' blnCheckAll stays True only while the rows are being set, and is reset below once
            ' the loop ends.
            blnCheckAll = True
            If chk_AllEmp.Checked = True Then
                ' When dgv_EmpList is bound to Dt_EmpList.DefaultView, as Filter_EmployeeList
                ' leaves it, these writes go into the chk column of Dt_EmpList that the chk=1
                ' filter later reads.
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1 Step +1
                    dgv_EmpList("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1 Step +1
                    dgv_EmpList("chk", intRowCheck).Value = 0
                Next

            End If

            ' The new table is replaced at once. After the next line Dt_SearchEmpList and
            ' Dt_EmpList name the same DataTable object, so changes made through either are seen
            ' by both.
            Dt_SearchEmpList = New DataTable
            Dt_SearchEmpList = Dt_EmpList
            blnCheckAll = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ticks every field row in dgv_PrintOption and lists their names in txt_DispFields, or clears
    ''' the ticks and resets that list.
    ''' </summary>
    Private Sub chk_AllField_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllField.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' blnAllChecked is True only while the rows are being changed here.
            blnAllChecked = True
            If chk_AllField.Checked = True Then
                txt_DispFields.Text = ""
                For intRow = 0 To dgv_PrintOption.Rows.Count - 1 Step +1
                    dgv_PrintOption("chk", intRow).Value = 1
                    ' A null field name becomes an empty string. For rows named "Code" and "Name",
                    ' the text becomes "Code" and then "Code, Name".
                    strFld = IIf(IsDBNull(dgv_PrintOption("field_name", intRow).Value) = True, "", dgv_PrintOption("field_name", intRow).Value)
                    If txt_DispFields.Text.Trim.Length = 0 Then
                        txt_DispFields.Text = strFld
                    Else
                        txt_DispFields.Text = txt_DispFields.Text + ", " + strFld
                    End If

                Next
            Else

                ' This loop starts at row 1, so the first row's tick is left as it is.
                For intRow = 1 To dgv_PrintOption.Rows.Count - 1 Step +1

                    dgv_PrintOption("chk", intRow).Value = 0
                Next

                ' The display text is reset to the single name "Employee Code" rather than
                ' emptied.
                txt_DispFields.Text = "Employee Code"
            End If

            blnAllChecked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the employee filter from the ticks in the criteria grids and the branch drop-down,
    ''' binds the filtered view to dgv_EmpList, and sets strFinalEmployee to the chosen employees or
    ''' team members. Each criteria grid becomes a comma-separated id list with a trailing comma,
    ''' which Mid(..., 1, Length - 1) cuts off when the IN clause is built.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Dim strEmp() As String
        Try
            Dim r1() As DataRow
            ' With no employees loaded nothing is rebuilt, so strFilter, strFinalEmployee and the
            ' builders keep their previous values.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub

            ' The builders are fresh on each call, so ids from an earlier run never carry over.
            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New System.Text.StringBuilder
            strShiftID = New System.Text.StringBuilder
            strSelectedEmp = New System.Text.StringBuilder
            strTeam = New System.Text.StringBuilder


            ' A row counts only when its chk value is not null, not zero and equal to 1. For
            ' example, ticked rows with ids 2 and 5 give "2,5,".
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Company("chk", intRow).Value) = True, 0, dgv_Company("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' The branch is matched by its display name. Single quotes are doubled so that a name
            ' containing one does not break the Select expression.
            r1 = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")

            If r1.Length > 0 Then
                intBranchID = r1(0).Item("id")
            Else
                ' When no branch matches, the id is 0, and the filter below then leaves out the
                ' branch condition.
                intBranchID = "0"
            End If


            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department("chk", intRow).Value) = True, 0, dgv_Department("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation("chk", intRow).Value) = True, 0, dgv_Designation("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation("id", intRow).Value & ",")
                    End If
                End If
            Next


            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade("chk", intRow).Value) = True, 0, dgv_Grade("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup("chk", intRow).Value) = True, 0, dgv_ShiftGroup("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift("chk", intRow).Value) = True, 0, dgv_Shift("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' An empty list becomes "0," so every IN clause gets at least one value. That clause
            ' then matches only rows whose column is 0.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")

            ' With a branch, the filter adds branch_id equal to its id; otherwise the branch is
            ' not restricted. For companies 1 and 3, branch 4 and nothing else ticked, it reads
            ' "comp_id in (1,3) and branch_id =4 and department_id in (0) ...".
            If intBranchID > 0 Then
                    ' strFilter holds the same expression that the next line applies to the view.
                    strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") "
                Dt_EmpList.DefaultView.RowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") "
                Else
                    strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") "
                Dt_EmpList.DefaultView.RowFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") "
                End If

                ' Binding the filtered view means the grid shows only matching employees, and its
                ' chk edits write back to Dt_EmpList.
                dgv_EmpList.DataSource = Dt_EmpList.DefaultView

                Dim dt As New DataTable
                Dim dt1 As New DataTable

                ' ToTable copies only the rows that pass the current filter, so the chk=1 filter
                ' below selects ticked employees among those still visible.
                dt1 = Dt_EmpList.DefaultView.ToTable
                strEmp = "chk,employee_id".Split(","c)
                dt1.DefaultView.RowFilter = "chk=1"
                ' strEmp(1) is "employee_id", so dt holds just that column for the ticked rows.
                ' Passing False keeps duplicate ids.
                dt = dt1.DefaultView.ToTable(String.Empty, False, strEmp(1))


            ' In normal mode the report is for individual employees; otherwise it is for the team
            ' members ticked in dgvTeam.
            If rdNormal.Checked = True Then

                    ' A ticked header box stands for every employee and yields "ALL" instead of a
                    ' list of ids.
                    If HeaderCheckBox.Checked = True Then
                        strSelectedEmp.Append("ALL,")
                    Else

                        If dt.Rows.Count > 0 Then

                            For intEmpRow As Integer = 0 To dt.Rows.Count - 1
                                strSelectedEmp.Append(dt.Rows(intEmpRow).Item(0).ToString() + ",")
                            Next
                        Else
                            ' "NA" marks that no visible employee is ticked.
                            strSelectedEmp.Append("NA,")
                        End If
                    End If

                    If strSelectedEmp.Length = 0 Then strSelectedEmp.Append(0 & ",")

                    ' The trailing comma is dropped here. Ids 10 and 12 become "10,12", and "ALL,"
                    ' becomes "ALL".
                    strFinalEmployee = Mid(strSelectedEmp.ToString, 1, strSelectedEmp.Length - 1)

                Else

                    ' A ticked chkAllTeam gives "ALL"; otherwise the emp_userid of each ticked
                    ' team row is collected, using the same null, zero and 1 test as the criteria
                    ' grids.
                    If chkAllTeam.Checked = True Then
                        strTeam.Append("ALL,")
                    Else

                        If dgvTeam.Rows.Count > 0 Then

                            For intTeamRow As Integer = 0 To dgvTeam.Rows.Count - 1
                                intRec = IIf(IsDBNull(dgvTeam("chk", intTeamRow).Value) = True, 0, dgvTeam("chk", intTeamRow).Value)
                                If intRec <> 0 Then
                                    If dgvTeam("chk", intTeamRow).Value = 1 Then
                                        strTeam.Append(dgvTeam("emp_userid", intTeamRow).Value & ",")
                                    End If
                                End If
                            Next
                        Else
                            ' An empty team grid gives "NA". A grid with rows but none ticked
                            ' leaves the builder empty, and the next check turns it into "0".
                            strTeam.Append("NA,")
                        End If
                    End If

                    If strTeam.Length = 0 Then strTeam.Append(0 & ",")

                    ' strFinalEmployee ends as "ALL", "NA", "0" or a comma-separated list of
                    ' emp_userid values from dgvTeam.
                    strFinalEmployee = Mid(strTeam.ToString, 1, strTeam.Length - 1)
                End If




        Catch ex As Exception
            ShowErrorMessage(ex)


        End Try
    End Sub


    ''' <summary>
    ''' Re-filters the employees whenever a company checkbox value changes; changes in other cell
    ''' types are ignored.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub

            If TypeOf (Me.dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                ' Committing makes the new tick readable by Filter_EmployeeList, which reads the
                ' cell values rather than the pending edit.
                Me.dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()


            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fires as soon as a checkbox is clicked, before the cell loses focus. Committing here pushes
    ''' the value at once, which also raises CellValueChanged, so the filter runs from both
    ''' handlers.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub

            If TypeOf (Me.dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The branch grid gets the same commit-then-filter handling, though the branch condition
    ''' itself comes from ddl_Branch.
    ''' </summary>
    Private Sub dgv_Branch_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub

            If TypeOf (Me.dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()


            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub

            If TypeOf (Me.dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Department checkbox clicks are committed and re-filtered the same way as in the company
    ''' grid.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub

            If TypeOf (Me.dgv_Department.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reacts to the committed department value; changes in other cell types are ignored.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub

            If TypeOf (Me.dgv_Department.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Designation changes are committed and the employee list re-filtered, as for companies.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (Me.dgv_Designation.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits a designation tick on click, so the designation_id list is rebuilt without waiting
    ''' for the cell to lose focus.
    ''' </summary>
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (Me.dgv_Designation.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
