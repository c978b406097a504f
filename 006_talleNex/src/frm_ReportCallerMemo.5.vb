' Filters an employee list for a memo report and lets the user search it from a grid.
' Filter_EmployeeList turns the checked rows of several selection grids, the chosen branch and the
' From/Till dates into a RowFilter on Dt_EmpList's default view. It rebinds dgv_EmpList to that
' view and then re-runs the text search. CellEnter records the column to search in strFieldNm, and
' typing in the grid is forwarded to txt_Search. The blnLoad and blnCheckAll flags make handlers
' return early while the form loads or rows are checked in bulk, and the report radio buttons set
' Caller to 12 or 15.
Partial Public Class frm_ReportCallerMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searches the grid column recorded in strFieldNm. Filter_forSearch supplies the table, which
    ''' is passed in both table positions to Search_Master_TextChanged.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' The guard only applies when the grid has rows. A current cell with ColumnIndex -1 is
            ' a row header cell, which has no column to search, so the search is skipped.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub
            End If
            Dim dt As DataTable = Filter_forSearch()
            Search_Master_TextChanged(dt, dgv_EmpList, strFieldNm, txt_Search, dt)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs during loading too, as cells are entered while the grid binds, so blnLoad keeps
    ''' strFieldNm and the label from following those automatic moves. After that, whichever column
    ''' the user enters becomes the search column.
    ''' </summary>
    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try

            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Typing in the grid is passed to txt_Search through Data_Grid_KeyPress, so the user can
    ''' search without moving focus. Keys pressed in the first column are ignored.
    ''' </summary>
    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            End If
            ' A space typed while the search box is empty is dropped, so a search never starts
            ' with a blank.
            If txt_Search.Text.Length = 0 And e.KeyChar = Chr(Keys.Space) Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The clear buttons each empty one search text box and do nothing else.
    ''' </summary>
    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub


    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub

    Private Sub btn_ClearShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Changing the branch re-filters the list, except during loading.
    ''' </summary>
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox cell only raises CellValueChanged after its edit is committed. Committing as soon
    ''' as the cell turns dirty makes a click count at once rather than when the user leaves the
    ''' cell. Skipped during loading and check-all so bulk changes do not commit cell by cell.
    ''' </summary>
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try

            If blnLoad Or blnCheckAll Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits again after a value change in a checkbox cell, with the same load and check-all
    ''' guard.
    ''' </summary>
    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad Or blnCheckAll Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shows one message box with the exception message, the stack trace, the message again under
    ''' the Data label, and the source.
    ''' </summary>
    Public Sub ShowErrorMessage(ByVal ex As Exception)
        MsgBox("Application Error Exception Message : " + ex.Message.ToString & " StackTrace : " + ex.StackTrace.ToString & " Data : " + ex.Message.ToString & "' Source : " + ex.Source.ToString & "")
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being checked, so
    ''' MemoReport can run twice for one click. The result is the same either way.
    ''' </summary>
    Private Sub rbtn_LateArrivalMemo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtn_LateArrivalMemo.CheckedChanged
        MemoReport()
    End Sub

    Private Sub rb_EarlyDepartureMemo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_EarlyDepartureMemo.CheckedChanged
        MemoReport()
    End Sub
    Private Sub rb_AbsenteeismMemo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_AbsenteeismMemo.CheckedChanged
        MemoReport()
    End Sub
    ''' <summary>
    ''' Shared by the three single-memo radio buttons. It resets ddl_FilterBy to its first entry,
    ''' then empties and hides the continuous-days box and its label. Caller is set to 12. dtp_Till
    ''' is left as it is.
    ''' </summary>
    Private Sub MemoReport()
        Try
            ddl_FilterBy.SelectedIndex = 0
            txt_ContinueDays.Text = "" : txt_ContinueDays.Visible = False : Lbl_Continuous.Visible = False
            Caller = 12
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub rb_ContinousAbsenteeism_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_ContinousAbsenteeism.CheckedChanged
        ContinuousMemoReport()
    End Sub
    ''' <summary>
    ''' Shared by the three continuous radio buttons. It shows the days box and its label, enables
    ''' dtp_Till and sets Caller to 15. Unlike MemoReport, it keeps the box's text and ddl_FilterBy
    ''' unchanged.
    ''' </summary>
    Private Sub ContinuousMemoReport()
        Try
            txt_ContinueDays.Visible = True : Lbl_Continuous.Visible = True : dtp_Till.Enabled = True
            Caller = 15
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub rb_ContinousLateArrival_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_ContinousLateArrival.CheckedChanged
        ContinuousMemoReport()
    End Sub
    Private Sub rb_ContinousEarlyDeparture_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_ContinousEarlyDeparture.CheckedChanged
        ContinuousMemoReport()
    End Sub
    ''' <summary>
    ''' Only a click on the header of column index 1 sorts, and it always sorts by the row_num
    ''' column. blnSort holds the last direction. Starting from False, the first click sorts
    ''' descending and sets it True, and the next click sorts ascending.
    ''' </summary>
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            If e.ColumnIndex = 1 Then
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
    ''' Does nothing when Dt_EmpList has no rows. Every list is rebuilt from scratch on each call,
    ''' so earlier selections never pile up.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Try
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New System.Text.StringBuilder
            strShiftID = New System.Text.StringBuilder
            strEmpGroupID = New System.Text.StringBuilder
            strPayGrpID = New System.Text.StringBuilder
            strEmpGrpID = New System.Text.StringBuilder
            ' A row counts only when its chk cell equals 1, and a DBNull cell is read as 0. If
            ' rows with ids 3 and 7 are checked, strCompID becomes "3,7,".
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' Finds the branch id by name in Dt_Branch, with single quotes doubled so the Select
            ' expression stays valid. When no name matches, the id is 0, and the filter below then
            ' leaves out the branch condition.
            Dim dr() As DataRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intBranchID = CInt(dr(0)("id"))
            Else
                intBranchID = "0"
            End If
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
            ' Unlike the other lists, this one takes every id in Dt_EmpGroup, with no check test.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next
            ' An empty list gets "0," so each IN clause has at least one value. With nothing
            ' checked in a grid, its clause becomes "in (0)".
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")
            Dim strFilter, strDateFilter, StrLeftDate As String
            ' Keeps employees whose left_date is the 1900 placeholder or falls on or after the
            ' From date. The date is written MM/dd/yyyy in invariant culture between # marks, so
            ' day 5 of month 3 becomes #03/05/yyyy#. Only SQL, ACCESS and ORACLE are handled. For
            ' any other value StrLeftDate stays Nothing, and its .Trim call below throws into the
            ' Catch.
            Select Case strDbType.ToUpper
                Case Is = "SQL"
                    StrLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case Is = "ACCESS"
                    StrLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case Is = "ORACLE"
                    StrLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select
            ' Keeps only employees who joined on or before the Till date.
            strDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            ' Mid(s, 1, Length - 1) removes the trailing comma, turning "3,7," into "3,7". Both
            ' branches build the same filter, except that branch_id is added only when a branch
            ' was found.
            If intBranchID > 0 Then
                strFilter = "comp_id in (" + Mid(strCompID.ToString(), 1, strCompID.Length - 1) + ") and branch_id =" & intBranchID.ToString & " and department_id in (" + Mid(strDeptID.ToString(), 1, strDeptID.Length - 1) + ") and designation_id in (" + Mid(strDesigId.ToString, 1, strDesigId.Length - 1) + ") and grade_id in (" + Mid(strGradId.ToString, 1, strGradId.Length - 1) + ") and shift_groupid in (" + Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) + ") and shift_id in (" + Mid(strShiftID.ToString, 1, strShiftID.Length - 1) + ")  and category_id in (" + Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) + ") and paygroup_id in (" + Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) + ")  and " + StrLeftDate.Trim + " and " + strDateFilter.Trim + " "
            Else
                strFilter = "comp_id in (" + Mid(strCompID.ToString(), 1, strCompID.Length - 1) + ")  and department_id in (" + Mid(strDeptID.ToString(), 1, strDeptID.Length - 1) + ") and designation_id in (" + Mid(strDesigId.ToString, 1, strDesigId.Length - 1) + ") and grade_id in (" + Mid(strGradId.ToString, 1, strGradId.Length - 1) + ") and shift_groupid in (" + Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) + ") and shift_id in (" + Mid(strShiftID.ToString, 1, strShiftID.Length - 1) + ") and category_id in (" + Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) + ") and paygroup_id in (" + Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) + ")  and " + StrLeftDate.Trim + " and " + strDateFilter.Trim + " "
            End If
            ' Setting RowFilter narrows the default view in place, so the count label and the
            ' rebound grid both show the filtered rows.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            lblNoOfEmp.Refresh()
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            ' Rebinding shows the whole filtered view, so any text already in txt_Search is
            ' applied again by calling its handler directly.
            If txt_Search.Text.Trim.Length > 0 Then txt_Search_TextChanged(txt_Search, New System.EventArgs)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
