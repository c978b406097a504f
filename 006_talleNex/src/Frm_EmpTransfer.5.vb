' Moves a chosen set of employees from one company, branch, department, group or other attribute
' value to a new one. Changing any filter dropdown re-runs Filter_MasterGrid over the
' current-employee grid, and picking a value in ddl_text rebinds the filter combo and locks the
' matching dropdown to that value. Ticking rows in dgv_CurrentEmpList rebuilds dgv_NewEmpList from
' the checked rows of DT_Employee, and once blnApply is set each copied row shows ddl_newtext's
' value in the chosen column. The shared flag blnLoad silences the grid handlers while data is
' loading. Save runs CheckControl and then AddEmployeeStatus, and only when blnEdit is set.
Partial Public Class Frm_EmpTransfer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the four filter dropdowns re-runs the master grid filter, and any exception is shown
    ''' to the user rather than passed on to the caller.
    ''' </summary>
    Private Sub ddl_company_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_company.SelectedIndexChanged
        Try
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_branch.SelectedIndexChanged
        Try
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_department_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_department.SelectedIndexChanged
        Try
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_EmpGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_EmpGroup.SelectedIndexChanged
        Try
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here: the filter combo is rebound first, then the dropdown matching the
    ''' category is locked to ddl_text, and only then is the grid filtered. Resetting SelectedIndex
    ''' inside checkvisiable_status also raises the dropdown handlers above whenever the index
    ''' really changes, so the grid may be filtered several times before this last call.
    ''' </summary>
    Private Sub ddl_text_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_text.SelectedIndexChanged
        Try
            Bind_FilterCombo()
            checkvisiable_status()
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Locks the dropdown whose category equals ddl_SelectText to ddl_text's value and disables it,
    ''' so the user can't contradict the chosen value. The other three are enabled and reset to
    ''' their first entry. Categories with no dropdown of their own, such as DESIGNATION or GRADE,
    ''' fall to the Else branch, which unlocks and resets all four.
    ''' </summary>
    Private Sub checkvisiable_status()
        Try
            If ddl_SelectText.Text = "COMPANY" Then
                ddl_company.Text = ddl_text.Text
                ddl_company.Enabled = False
                ddl_branch.SelectedIndex = 0
                ddl_EmpGroup.Enabled = True
                ddl_EmpGroup.SelectedIndex = 0
                ddl_branch.Enabled = True
                ddl_department.Enabled = True
                ddl_department.SelectedIndex = 0
            ElseIf ddl_SelectText.Text = "BRANCH" Then
                ddl_branch.Text = ddl_text.Text
                ddl_branch.Enabled = False
                ddl_company.Enabled = True
                ddl_company.SelectedIndex = 0
                ddl_department.SelectedIndex = 0
                ddl_EmpGroup.Enabled = True
                ddl_EmpGroup.SelectedIndex = 0
                ddl_department.Enabled = True
            ElseIf ddl_SelectText.Text = "DEPARTMENT" Then
                ddl_department.Text = ddl_text.Text
                ddl_department.Enabled = False
                ddl_company.Enabled = True
                ddl_branch.Enabled = True
                ddl_company.SelectedIndex = 0
                ddl_branch.SelectedIndex = 0
                ddl_EmpGroup.Enabled = True
                ddl_EmpGroup.SelectedIndex = 0
            ElseIf ddl_SelectText.Text = "EMPLOYEE GROUP" Then
                ddl_EmpGroup.Text = ddl_text.Text
                ddl_EmpGroup.Enabled = False
                ddl_company.Enabled = True
                ddl_branch.Enabled = True
                ddl_company.SelectedIndex = 0
                ddl_branch.SelectedIndex = 0
                ddl_department.Enabled = True
                ddl_department.SelectedIndex = 0
            Else
                ddl_company.SelectedText = 0
                ddl_branch.SelectedText = 0
                ddl_department.SelectedText = 0
                ddl_EmpGroup.SelectedText = 0
                ddl_company.Enabled = True
                ddl_branch.Enabled = True
                ddl_department.Enabled = True
                ddl_EmpGroup.Enabled = True
                ddl_company.SelectedIndex = 0
                ddl_branch.SelectedIndex = 0
                ddl_department.SelectedIndex = 0
                ddl_EmpGroup.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Skipped while loading. Otherwise it writes 1 or 0 into the chk cell of every row. Each write
    ''' raises CellValueChanged, which rebuilds the new list only when the current cell is a
    ''' checkbox cell, so making cell (0,0) current first decides whether that rebuild happens for
    ''' each row.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_All.Checked Then
                If dgv_CurrentEmpList.Rows.Count > 0 Then dgv_CurrentEmpList.Rows(0).Cells(0).Selected = True
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Commits the pending checkbox edit and rebuilds the new list from the checked rows. It acts
    ''' only when the current cell is a checkbox cell, so edits to other columns leave the new list
    ''' alone.
    ''' </summary>
    Private Sub dgv_CurrentEmpList_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_CurrentEmpList.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_CurrentEmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_CurrentEmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Fill_NewEmpList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The dirty-state event fires as soon as a checkbox is clicked, before the value is committed.
    ''' Committing here lets the change take effect at once instead of waiting for the user to leave
    ''' the cell. One click can therefore run Fill_NewEmpList from both this handler and
    ''' CellValueChanged.
    ''' </summary>
    Private Sub dgv_CurrentEmpList_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv_CurrentEmpList.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_CurrentEmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_CurrentEmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Fill_NewEmpList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds dgv_NewEmpList from scratch on every call. DT_Employee is committed and copied, the
    ''' copy is filtered to chk=1, and ToTable makes a separate table of just those rows. Values
    ''' written into dt_filterEmp1 therefore appear only in the new list, while DT_Employee keeps
    ''' the old values.
    ''' </summary>
    Private Sub Fill_NewEmpList()
        Dim intIndex As Integer
        Try
            dgv_CurrentEmpList.RefreshEdit()

            DT_Employee.AcceptChanges()
            dt_filterEmp = DT_Employee.Copy()
            dt_filterEmp.AcceptChanges()
            dt_filterEmp.DefaultView.RowFilter = "chk=1"
            dt_filterEmp1 = dt_filterEmp.DefaultView.ToTable
            dgv_NewEmpList.DataSource = dt_filterEmp1
            dgv_NewEmpList.Refresh()
            ' Once the new value has been applied, it is written into the column that matches the
            ' category. For example, EMPLOYEE GROUP writes ddl_newtext.Text into Category and
            ' COMPANY writes it into company_nm. Only these name columns change; the id columns
            ' keep their old values. The loop indexes table rows by grid row index, so it relies
            ' on the two matching one to one.
            If blnApply Then
                For intIndex = 0 To dgv_NewEmpList.Rows.Count - 1
                    If ddl_SelectText.Text = "BRANCH" Then
                        dt_filterEmp1.Rows(intIndex).Item("Branch") = ddl_newtext.Text
                    ElseIf ddl_SelectText.Text = "DEPARTMENT" Then
                        dt_filterEmp1.Rows(intIndex).Item("Department") = ddl_newtext.Text
                    ElseIf ddl_SelectText.Text = "DESIGNATION" Then
                        dt_filterEmp1.Rows(intIndex).Item("Designation") = ddl_newtext.Text
                    ElseIf ddl_SelectText.Text = "GRADE" Then
                        dt_filterEmp1.Rows(intIndex).Item("Grade") = ddl_newtext.Text
                    ElseIf ddl_SelectText.Text = "EMPLOYEE GROUP" Then
                        dt_filterEmp1.Rows(intIndex).Item("Category") = ddl_newtext.Text
                    ElseIf ddl_SelectText.Text = "SHIFT GROUP" Then
                        dt_filterEmp1.Rows(intIndex).Item("shiftgrp") = ddl_newtext.Text
                    ElseIf ddl_SelectText.Text = "LEAVE GROUP" Then
                        dt_filterEmp1.Rows(intIndex).Item("leavegrp") = ddl_newtext.Text
                    ElseIf ddl_SelectText.Text = "HOLIDAY GROUP" Then
                        dt_filterEmp1.Rows(intIndex).Item("holidaygrp") = ddl_newtext.Text
                    ElseIf ddl_SelectText.Text = "COMPANY" Then
                        dt_filterEmp1.Rows(intIndex).Item("company_nm") = ddl_newtext.Text
                    End If
                Next
            End If
            ' The column layout is applied again after each rebind, because setting DataSource
            ' regenerates the grid's columns.
            dgv_NewEmpList.CreateCheckBox("chk", "", 45, True, False, False, False)
            dgv_NewEmpList.CreateTextBox("Employee Code", "Employee Code", 120, True, True)
            dgv_NewEmpList.CreateTextBox("Card No", "Card No", 90, True, True)
            dgv_NewEmpList.CreateTextBox("Employee Name", "Name", 150, True, True)
            dgv_NewEmpList.CreateTextBox("company_nm", "Company Name", 150, True, True)
            dgv_NewEmpList.CreateTextBox("Branch", "Branch/Location", 100, True, True)
            dgv_NewEmpList.CreateTextBox("Department", "Department", 100, True, True)
            dgv_NewEmpList.CreateTextBox("Designation", "Designation", 100, True, True)
            dgv_NewEmpList.CreateTextBox("Category", "Emp Group", 100, True, True)
            dgv_NewEmpList.CreateTextBox("holidaygrp", "Holiday Group", 110, True, True)
            dgv_NewEmpList.CreateTextBox("leavegrp", "Leave Group", 110, True, True)
            dgv_NewEmpList.CreateTextBox("shiftgrp", "Shift group", 100, True, True)
            dgv_NewEmpList.CreateTextBox("Grade", "Grade", 90, True, True)
            dgv_NewEmpList.CreateTextBox("branch_id", "branch_id", 0, False, False)
            dgv_NewEmpList.CreateTextBox("department_id", "department_id", 0, False, False)
            dgv_NewEmpList.CreateTextBox("category_id", "category_id", 0, False, False)
            dgv_NewEmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_NewEmpList.CreateCheckBox("is_active", "Is Active ?", 100, True, False, False, False)

            dgv_NewEmpList.CreateCheckBox("comp_id", "comp_id", 0, False, False, False, False)
            dgv_NewEmpList.CreateTextBox("designation_id", "designation_id", 0, False, False)
            dgv_NewEmpList.CreateCheckBox("leave_group", "leave_group", 0, False, False, False, False)
            dgv_NewEmpList.CreateCheckBox("holiday_group", "holiday_group", 0, False, False, False, False)
            dgv_NewEmpList.CreateCheckBox("shift_groupid", "shift_groupid", 0, False, False, False, False)
            dgv_NewEmpList.CreateCheckBox("employee_id", "employee_id", 0, False, False, False, False)
            dgv_NewEmpList.CreateTextBox("row_num", "row_num", 50, False, False)
            dgv_NewEmpList.AllowUserToAddRows = False
            dgv_NewEmpList.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_NewEmpList.MultiSelect = False
            dgv_NewEmpList.AllowUserToResizeRows = False
            ' The chk column is made editable again after the layout is applied, so rows can still
            ' be unticked in the new list.
            dgv_NewEmpList.Columns("chk").ReadOnly = False
            dgv_NewEmpList.Columns("chk").DefaultCellStyle.BackColor = Color.White
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub dgv_CurrentEmpList_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_CurrentEmpList.CellClick
        Try

            ' Header cells report index -1, so clicks on them are ignored.
            If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
                Exit Sub
            End If
            ' Stores the clicked row's employee_id as a string. A DBNull id gives "1" and an id of
            ' 57 gives "57". IIf evaluates both branches, but the false branch only reads the
            ' cell, so a null id does not throw.
            intEmpID = IIf(IsDBNull(dgv_CurrentEmpList.Item("employee_id", e.RowIndex).Value) = True, 1, dgv_CurrentEmpList.Item("employee_id", e.RowIndex).Value).ToString


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each failed check shows its message and exits
    ''' with the default False, and an exception also leaves False after the error is shown. The
    ''' checks run in order: an employee is selected, the new value differs from the current one,
    ''' the applicable date is not after the server date (skipped for LEAVE GROUP), and the new
    ''' value has been applied.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Dim datCurrentdate As Date
        Dim dataApplyFromdate As Date
        Dim dt As DataTable
        Try
            If dgv_NewEmpList.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employees", "Validation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            Dim strvalidation1 As String = ddl_SelectText.Text.ToUpper

            ' Leave groups are compared by the Col3 value of the selected items, and all other
            ' categories by the visible text. Equal values are rejected at the next step.
            If ddl_SelectText.Text = "LEAVE GROUP" Then
                strcurr = ddl_CurrLeavegrp.SelectedItem.Col3
                strnew = ddl_NewLeavegrp.SelectedItem.Col3
            Else
                strcurr = ddl_text.Text
                strnew = ddl_newtext.Text
            End If


            If strcurr = strnew Then
                MessageBox.Show("Please Apply with different " & strvalidation1 & " ", "Validation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            ' The current date is read from the database with the GETDATE master query rather than
            ' the local clock, so every client checks against the server's time.
            Using common As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "GETDATE", strDatabaseType, 1)
                dt = common.GetMaster(0, strDatabaseType).Tables("Master_Info")

            End Using
            ' datCurrentdate keeps the server's time of day, but the picker value is cut to
            ' midnight. With a server time of 14:30, picking the same day gives 00:00 < 14:30 and
            ' passes, while picking the next day is rejected.
            datCurrentdate = dt.Rows(0).Item("Column1")
            dataApplyFromdate = dtp_ApplicableFrom.Value.Date
            If ddl_SelectText.Text <> "LEAVE GROUP" Then
                If datCurrentdate < dataApplyFromdate Then
                    MessageBox.Show("Applicable date should not be larger than current date", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End If
            ' If blnApply is False while Apply All is still enabled, the new value has not yet
            ' been written into the new list, so saving now would store unchanged rows.
            If blnApply = False And btn_ApplyAll.Enabled = True Then
                MessageBox.Show("Please Apply with selected " & strvalidation1 & " ", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            CheckControl = True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Nothing happens unless blnEdit is set. Otherwise the click validates, asks for confirmation,
    ''' and then saves through AddEmployeeStatus.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then
                Exit Sub
            End If

            If blnEdit = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                    If AddEmployeeStatus() = True Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The form is closed only after a successful save; on failure it stays
                        ' open with the selections kept.
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
