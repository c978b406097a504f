' Code behind part of the report scheduler form. It drives a report grid in which row 0 is a root
' row, group header rows have report_id 0 and report rows share their header's header_id. Column 0
' holds "+", "-" or " " markers that expand or collapse groups, and checkbox edits are committed
' at once and then synced onto the group headers. It also loads the employee and print-option
' grids and copies a saved record into the edit controls. These methods share form fields such as
' blnLoad, intRowPos and intColPos, and every dgv_Report handler here exits early while blnLoad is
' True.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text
Imports BCLWorkforce
Partial Public Class frmReportScheduler
    Inherits System.Windows.Forms.Form

    'Employee


#Region "Select use checkbox"

    ''' <summary>
    ''' Makes each group header's checkbox in column intCol follow its report rows, in two passes
    ''' over rows 1 onward. Values are read as integers, with DBNull counted as 0. Example: header
    ''' at row 3 with header_id 5 and report rows 4 and 5. Unchecking row 5 unchecks row 3, and
    ''' checking both rows 4 and 5 checks row 3.
    ''' </summary>
    Private Sub Check_Parent_Form(ByVal intRow As Integer, ByVal intCol As Integer)
        Dim strHeader As Integer
        Dim intRec As Integer

        Dim intChild, intParrent As Integer

        Try

            ' Commits the pending edit so the values read below include the checkbox the user just
            ' toggled.
            Me.dgv_Report.CommitEdit(CType(-1, DataGridViewDataErrorContexts))
            intColPos = intCol

            ' First pass: for every unchecked cell not shaded LightGray, find the row with the
            ' same header_id and report_id 0 (its header) and uncheck it.
            For intRowPos = 1 To dgv_Report.Rows.Count - 1
                strHeader = IIf(IsDBNull(Me.dgv_Report.Item(intColPos, intRowPos).Value), 0, Me.dgv_Report.Item(intColPos, intRowPos).Value).ToString

                intHederId = IIf(IsDBNull(Me.dgv_Report.Item("header_id", intRowPos).Value), 0, Me.dgv_Report.Item("header_id", intRowPos).Value).ToString
                If strHeader = 0 And dgv_Report.Item(intColPos, intRowPos).Style.BackColor <> Color.LightGray Then

                    For intChild = 1 To dgv_Report.Rows.Count - 1

                        intReportId = IIf(IsDBNull(Me.dgv_Report.Item("report_id", intChild).Value), 0, Me.dgv_Report.Item("report_id", intChild).Value).ToString
                        intParrent = IIf(IsDBNull(Me.dgv_Report.Item("header_id", intChild).Value), 0, Me.dgv_Report.Item("header_id", intChild).Value).ToString

                        If intHederId = intParrent And intReportId = 0 Then

                            Me.dgv_Report.Item(intColPos, intChild).Value = 0
                            Exit For
                        End If
                    Next
                End If

            Next

            ' Second pass: for each unchecked header row, scan the rows below it while they share
            ' its header_id, and stop at the first unchecked one.
            For intRowPos = 1 To dgv_Report.Rows.Count - 1

                strHeader = IIf(IsDBNull(Me.dgv_Report.Item(intColPos, intRowPos).Value), 0, Me.dgv_Report.Item(intColPos, intRowPos).Value).ToString
                intHederId = IIf(IsDBNull(Me.dgv_Report.Item("header_id", intRowPos).Value), 0, Me.dgv_Report.Item("header_id", intRowPos).Value).ToString
                intReportId = IIf(IsDBNull(Me.dgv_Report.Item("report_id", intRowPos).Value), 0, Me.dgv_Report.Item("report_id", intRowPos).Value).ToString

                If strHeader = 0 And intReportId = 0 Then

                    intRec = intRowPos
                    For intChild = intRowPos + 1 To dgv_Report.Rows.Count - 1

                        intParrent = IIf(IsDBNull(Me.dgv_Report.Item("header_id", intChild).Value), 0, Me.dgv_Report.Item("header_id", intChild).Value).ToString
                        If intHederId = intParrent Then

                            strHeader = IIf(IsDBNull(Me.dgv_Report.Item(intColPos, intChild).Value), 0, Me.dgv_Report.Item(intColPos, intChild).Value).ToString
                            If strHeader = 0 Then Exit For

                        End If
                        ' Groups are contiguous, so the first row with another header_id ends this
                        ' group's scan.
                        If intHederId <> intParrent Then Exit For
                    Next
                    ' strHeader now holds the last report row value read. It is 1 only if the scan
                    ' found no unchecked row, and it stays 0 for a header with no report rows
                    ' below it.
                    If intReportId = 0 And strHeader = 1 Then

                        Me.dgv_Report.Item(intColPos, intRec).Value = 1
                    End If
                    ' Moves the outer loop to the row where the scan stopped (Next adds one), so
                    ' report rows already scanned are not scanned again as headers.
                    intRowPos = intChild - 1

                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' DataGridView leaves a toggled checkbox dirty until the cell loses focus, so this handler
    ''' commits it right away and then runs the dependent updates.
    ''' </summary>
    Private Sub dgv_Report_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv_Report.CurrentCellDirtyStateChanged

        Try

            ' Skipped while grids are being bound, so loading data does not trigger the updates.
            If blnLoad = True Then Exit Sub

            intCurrRow = dgv_Report.CurrentCell.RowIndex
            intCurrCol = dgv_Report.CurrentCell.ColumnIndex

            If dgv_Report.IsCurrentCellDirty Then
                dgv_Report.CommitEdit(DataGridViewDataErrorContexts.Commit)

            End If
            If TypeOf dgv_Report.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Report.CommitEdit(DataGridViewDataErrorContexts.Commit)

                ' Select_Full_Control runs first, so Check_Parent_Form syncs headers against
                ' whatever values it leaves.
                Select_Full_Control(intCurrRow, intCurrCol)
                Check_Parent_Form(intCurrRow, intCurrCol)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Expands or collapses a group when its column-0 marker is clicked. Clicking the root row
    ''' (header_id 0) acts on the header rows, and clicking a header acts on the rows sharing its
    ''' header_id.
    ''' </summary>
    Private Sub dgv_Report_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Report.CellClick
        Try

            'New Report Design .

            If blnLoad = True Then Exit Sub
            ' Only clicks on column 0 of a data row are handled.
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Or e.ColumnIndex > 0 Then Exit Sub
            ' A " " marker is set on rows that cannot be expanded.
            If dgv_Report.Rows(e.RowIndex).Cells(0).Value.ToString = " " Then Exit Sub

            Dim btn As DataGridViewButtonCell
            Dim intGroupId As Integer
            Dim strhide, strvisible As String


            If dgv_Report.CurrentCell.ColumnIndex = 0 Then


                If dgv_Report.Rows(e.RowIndex).Cells(0).Value.ToString = "+" Then


                    intRowPos = 1
                    intGroupId = dgv_Report.Rows(e.RowIndex).Cells("header_id").Value
                    ' Root row: shows only the header rows, which are the rows whose report_id is
                    ' 0.
                    If intGroupId = 0 Then
                        dgv_Report.Rows(0).Cells(0).Value = "-"

                        For intRowPos = 1 To dgv_Report.Rows.Count - 1


                            If dgv_Report.Rows(intRowPos).Cells("report_id").Value.ToString = intGroupId.ToString Then
                                ' The current cell is cleared before a row's visibility changes,
                                ' so the row holding it does not block the change.
                                dgv_Report.CurrentCell = Nothing
                                dgv_Report.Rows(intRowPos).Visible = True


                            End If

                        Next

                    Else
                        For intRowPos = 1 To dgv_Report.Rows.Count - 1


                            ' This match also includes the clicked header itself. It briefly gets
                            ' " " and is then given the "-" button below.
                            If dgv_Report.Rows(intRowPos).Cells("header_id").Value.ToString = intGroupId.ToString Then
                                dgv_Report.CurrentCell = Nothing
                                dgv_Report.Rows(intRowPos).Visible = True


                                strvisible = dgv_Report.Rows(intRowPos).Cells(0).Value
                                dgv_Report.Rows(intRowPos).Cells(0).Value = " "
                                strhide = dgv_Report.Rows(intRowPos).Cells(0).Value

                            End If

                        Next
                    End If

                    ' The button cell is swapped in after the loop, so the loop's " " does not
                    ' overwrite the new "-" marker.
                    btn = New DataGridViewButtonCell
                    btn.Value = "-"
                    dgv_Report.Rows(e.RowIndex).Cells(0) = btn ' Replace original cell 

                ElseIf dgv_Report.Rows(e.RowIndex).Cells(0).Value.ToString = "-" Then


                    intRowPos = 1
                    intRowFrom = e.RowIndex

                    intGroupId = dgv_Report.Rows(e.RowIndex).Cells("header_id").Value
                    If intGroupId = 0 Then

                        ' Root collapse hides every row from 1 and resets each header's marker to
                        ' "+". The markers on report rows keep their " ".
                        For intRowPos = 1 To dgv_Report.Rows.Count - 1


                            If dgv_Report.Rows(intRowPos).Cells("report_id").Value.ToString = intGroupId.ToString Then
                                dgv_Report.Rows(intRowPos).Cells(0).Value = "+"

                            End If
                            dgv_Report.Rows(intRowPos).Visible = False

                        Next
                        dgv_Report.Rows(0).Cells(0).Value = "+"


                    Else

                        ' Starts below the clicked header so the header itself stays visible.
                        For intRowPos = intRowFrom + 1 To dgv_Report.Rows.Count - 1


                            If dgv_Report.Rows(intRowPos).Cells("header_id").Value.ToString = intGroupId.ToString Then


                                dgv_Report.CurrentCell = Nothing
                                dgv_Report.Rows(intRowPos).Visible = False


                            End If

                        Next


                        btn = New DataGridViewButtonCell
                        btn.Value = "+"
                        dgv_Report.Rows(e.RowIndex).Cells(0) = btn ' Replace original cell 
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Puts the current cell on row 0's report_name and focuses the grid before Fill_Color runs.
    ''' </summary>
    Private Sub chk_ExpandAll_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ExpandAll.CheckedChanged
        Try
            dgv_Report.CurrentCell = dgv_Report("report_name", 0)
            dgv_Report.Rows(0).Selected = True
            dgv_Report.Focus()
            Fill_Color()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


#Region "Employee"

    ''' <summary>
    ''' Loads the employee list, keeps only rows whose branch_id is among Dt_Branch's ids, and
    ''' rebinds dgv_EmpList with a fixed column layout.
    ''' </summary>
    Private Sub Fill_GridEmployee()

        Dim Dr() As DataRow

        Try


            ' Single quotes are doubled so the branch name stays a valid literal in the
            ' DataTable.Select expression. If no branch matches, intBranchID is set to 0.
            Dr = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If Dr.Length > 0 Then
                intBranchID = Dr(0)("id")
            Else

                intBranchID = 0
            End If

            Using ObjCommon = New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "REP_EMP_LIST", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_EmpList = ObjCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ' Builds a comma-separated list of every nonzero id in Dt_Branch, not just the
            ' selected branch. Example: ids 1, 0, 3 give "1,3," and the filter "branch_id in (1,3)
            ' ".
            strBranchID = New StringBuilder
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow)("id").ToString), 0, Dt_Branch.Rows(intRow)("id").ToString)
                If intRec <> 0 Then
                    strBranchID.Append(Dt_Branch.Rows(intRow)("id").ToString & ",")

                End If
            Next
            ' Adds "0," when no ids were found, so the IN list is never empty and the
            ' trailing-comma trim below still leaves a value.
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If

            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable()

            ' The grid is unbound before chk is moved to ordinal 0, so on rebinding the checkbox
            ' comes first.
            dgv_EmpList.DataSource = Nothing

            Dt_EmpList.Columns("chk").SetOrdinal(0)


            dgv_EmpList.DataSource = Dt_EmpList

            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"

            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 80, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' Id and helper columns are set up with width 0.
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)
            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)

            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            ' Keeps a separate copy of the filtered rows, so later changes to Dt_EmpList do not
            ' change it.
            Dt_SearchEmpList = Dt_EmpList.Copy()

            ' Checkbox counters are reset to match the newly bound rows.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Binds the print-option fields to dgv_PrintOption. Unlike the employee load, it passes "SQL"
    ''' and 1 instead of strDatabaseType and the global user ID.
    ''' </summary>
    Private Sub FillGrid_PrintOption()
        Try
            ' blnLoad is set for the duration of the binding and cleared at the end of the Try
            ' block.
            blnLoad = True


            Using ObjCommon = New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "PRINT_OPTION", "SQL", 1)
                Dt_PrintOption = ObjCommon.GetMaster(0, "SQL").Tables("Master_info")
            End Using

            dgv_PrintOption.DataSource = Nothing

            dgv_PrintOption.DataSource = Dt_PrintOption

            dgv_PrintOption.CreateCheckBox("chk", "", 25, False, True, False, False)
            dgv_PrintOption.CreateTextBox("field_name", "Field Name", 120, True, True)
            dgv_PrintOption.CreateTextBox("disp_pos", "disp_pos", 0, True, False)

            dgv_PrintOption.Columns("field_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dgv_PrintOption.MultiSelect = False
            dgv_PrintOption.AllowUserToResizeRows = False
            dgv_PrintOption.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_PrintOption.DefaultCellStyle.ForeColor = Color.Black

            ' The first option's checkbox cannot be toggled by the user.
            dgv_PrintOption.Item("chk", 0).ReadOnly = True
            Dim C As DataGridViewColumn
            ' Column sorting is turned off so rows stay in the order they were loaded.
            For Each C In dgv_PrintOption.Columns
                C.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Copies the first row of DtSelectedRecord into the edit controls and does nothing when the
    ''' table is empty. Most combo boxes are set through Text. If any line throws, the fields after
    ''' it are left unfilled.
    ''' </summary>
    Private Sub FillData()

        Try
            If DtSelectedRecord.Rows.Count > 0 Then

                txtName.Text = DtSelectedRecord.Rows(0).Item("name").ToString
                txtShortName.Text = DtSelectedRecord.Rows(0).Item("shortname").ToString

                ' The week days' values are text ("2" for Monday): Mono's combo box finds the saved
                ' number only as text (.NET's converts it to the list's type).
                ddlWeekDay.SelectedValue = DtSelectedRecord.Rows(0).Item("weekdayno").ToString
                ' Unlike its neighbours, tag_type is assigned without ToString, so it relies on
                ' VB's implicit conversion to strTagType's type.
                strTagType = DtSelectedRecord.Rows(0).Item("tag_type")

                ddl_FilterBy.Text = DtSelectedRecord.Rows(0).Item("filterby").ToString
                ddl_GroupBy.Text = DtSelectedRecord.Rows(0).Item("groupby").ToString

                ddl_Leave.Text = DtSelectedRecord.Rows(0).Item("leavetype").ToString
                ddl_MachineNo.Text = DtSelectedRecord.Rows(0).Item("attdevice").ToString
                ddl_PunchFrom.Text = DtSelectedRecord.Rows(0).Item("punchfrom").ToString
                ddl_PunchType.Text = DtSelectedRecord.Rows(0).Item("punchstatus").ToString

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
