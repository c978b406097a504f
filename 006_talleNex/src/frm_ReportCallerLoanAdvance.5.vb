' Part of an employee report selection form. It narrows the employee list to the rows that match
' the boxes ticked in the company, department, designation, grade, shift group, shift, employee
' group and pay group grids, the chosen branch, and the two date pickers. Branch changes and
' company tick changes re-run the employee filtering, and date changes replay the filter-by
' selection. Key presses in the grids are routed into their search boxes, and the last-entered
' column is kept in the shared strFieldNm for searching. blnLoad is checked by most handlers so
' that loading the form does not trigger filtering or label updates.
Imports System.Data.OleDb
Partial Public Class frm_ReportCallerLoanAdvance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a copy of the employee rows that pass every selected criterion. It does this by
    ''' building one DataView RowFilter expression and applying it to Dt_EmpList's default view. It
    ''' returns Nothing when the list is empty or when any step raises.
    ''' </summary>
    Public Function Filter_forSearch() As DataTable
        Try
            ' Exit Try skips the Return, so the function ends with its default value, Nothing.
            If (Dt_EmpList.Rows.Count = 0) Then
                Exit Try
            End If

            ' The ID builders are recreated on each call so that ticks from an earlier run do not
            ' build up.
            strDeptID = New Text.StringBuilder()
            strDesigId = New Text.StringBuilder()
            strCompID = New Text.StringBuilder()
            strShiftGrpID = New Text.StringBuilder()
            strShiftID = New Text.StringBuilder()
            strEmpGroupID = New Text.StringBuilder()
            strGradId = New Text.StringBuilder()
            strEmpGrpID = New Text.StringBuilder()
            strPayGrpID = New Text.StringBuilder()

            ' A grid cell that is DBNull counts as 0, and only a value of exactly 1 adds the row.
            ' Each id gets a trailing comma, so ticking ids 3 and 7 gives "3,7,".
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            Dim dr_Branch() As DataRow
            ' Single quotes in the branch name are doubled so the name stays one string literal
            ' inside the Select expression.
            dr_Branch = dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr_Branch.Length > 0 Then
                intBranchID = dr_Branch(0).Item("id")
            Else
                ' A branch id of 0 means no branch was matched, and the branch condition is then
                ' left out of the filter below.
                intBranchID = "0"
            End If


            ' The same tick-collection pattern is used for departments, designations, grades,
            ' shift groups, shifts, employee groups and pay groups.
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

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_ShiftGrp.Item("chk", intRow).Value), 0, dgv_ShiftGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_ShiftGrp.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGrp.Item("id", intRow).Value & ",")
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

            ' Unlike the grids above, this takes the id of every row in Dt_EmpGroup, whether or
            ' not it was ticked.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next

            ' An empty list becomes "0,". That yields "in (0)", which matches only rows whose id
            ' is 0 rather than producing invalid syntax.
            If strBranchID.Length = 0 Then strBranchID.Append(CStr(0) & ",")
            If strDeptID.Length = 0 Then strDeptID.Append(CStr(0) & ",")
            If strCompID.Length = 0 Then strCompID.Append(CStr(0) & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(CStr(0) & ",")
            If strGradId.Length = 0 Then strGradId.Append(CStr(0) & ",")

            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(CStr(0) & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(CStr(0) & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(CStr(0) & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(CStr(0) & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(CStr(0) & ",")


            Dim strLeftDate As String
            ' All three branches produce a DataView expression, where # delimits dates and the
            ' invariant culture fixes the MM/dd/yyyy order. strDbType must be one of these three
            ' values; otherwise strLeftDate stays Nothing and the Trim call below raises, which
            ' the Catch reports.
            Select Case strDbType.ToUpper
                Case "SQL"
                    strLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strLeftDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select
            ' Keeps employees who joined on or before the Till date. Together with the left-date
            ' clause, this selects people employed at some point in the chosen period.
            Dim strjoindate As String = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            Dim strFilter As String
            ' Mid removes the last character, which is the trailing comma. For example, "3,7,"
            ' with length 4 becomes "3,7", giving "comp_id in (3,7)". Only a positive branch id
            ' adds "branch_id =".
            If intBranchID > 0 Then
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & _
                                ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & _
                                        ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & _
                                        ")  and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & _
                                        ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & _
                                        ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & _
                                        ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & _
                                       ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & _
                                        ")  and " & strLeftDate.Trim & " and " & strjoindate.Trim & " "
            Else
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & _
                         ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & _
                        ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & _
                        ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & _
                                        ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & _
                        ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & _
                         ")  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & _
                          ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & _
                         ") and " & strLeftDate.Trim & " and " & strjoindate.Trim & " "
            End If
            Dim dtEmp As New DataTable
            ' The filter stays set on Dt_EmpList's default view after this call, so anything bound
            ' to that view sees the same rows. ToTable copies them into a new table.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            dtEmp = Dt_EmpList.DefaultView.ToTable
            Return dtEmp
        Catch ex As Exception
            ' After the error is shown, the function returns Nothing.
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Re-runs the employee filtering whenever the branch changes, but not while the form is
    ''' loading.
    ''' </summary>
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged

        Try
            If blnLoad Then Exit Try
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Employee_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try

            ' AndAlso means CurrentCell is read only when rows exist. Key presses on the first
            ' column are not sent to the search box.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Try
            If txt_Search.Text.Length = 0 And e.KeyChar = Chr(32) Then Exit Try     'If first key press is space bar return
            ' A leading space is ignored. Any other key is handed to the search text box, so
            ' typing on the grid starts a search.
            Data_Grid_KeyPress(txt_Search, e.KeyChar)       'Calling KeyPress

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Re-filters when a company tick changes. The type check ensures edits in other cell types do
    ''' not trigger it.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad Then Exit Try
            If TypeOf (dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A check box cell keeps its new value pending until committed. Committing as soon as it
    ''' becomes dirty applies the tick at once, and that commit also raises CellValueChanged, whose
    ''' handler filters again.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged

        Try
            If blnLoad Then Exit Try
            If TypeOf (dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both date pickers. It does nothing while blnDtp_To is set or when no filter-by
    ''' option is chosen; otherwise it replays that option's handler with the new dates.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged

        Try
            If blnDtp_To Or ddl_FilterBy.Text.Trim = "" Then Exit Try
            ddl_FilterBy_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Employee_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter

        Try
            If blnLoad Then Exit Try
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' strFieldNm is passed as the field, and every CellEnter handler in this form overwrites it.
    ''' Its value is the column last entered in any of these grids.
    ''' </summary>
    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged

        Try
            ' This searches the employee group grid's current column.
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad Then Exit Try
            ' Overwrites the shared field name and shows the entered column's header on the
            ' employee group search label.
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            ' Unlike the employee grid, this grid has no first-column or leading-space check, so
            ' every key is forwarded.
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)       'Calling KeyPress

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged

        Try
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad Then Exit Try
            ' Same shared field name update as the other CellEnter handlers, here for the pay
            ' group grid.
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)       'Calling KeyPress

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also handles btn_ClearGrade.TextChanged, so changing that button's text re-runs the grade
    ''' search as well.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged, btn_ClearGrade.TextChanged

        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad Then Exit Try
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)       'Calling KeyPress

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Paint handler that outlines the form in blue. The control-name check limits drawing to the
    ''' form itself when the handler is attached to other controls.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Windows.Forms.Control

        ctrl = CType(sender, Control)


        If ctrl.Name = Me.Name Then
            Dim grfx As Graphics = e.Graphics
            ' Pens.Blue is a shared stock pen, so it is not disposed here.
            Dim pen As Pen = Pens.Blue
            Dim rectBorder As Rectangle

            'Create Rectangle surrounding the control

            rectBorder = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            'draw rectangle

            grfx.DrawRectangle(pen, rectBorder)
        End If
        ' Forces a full garbage collection on every paint call, whether or not a border was drawn.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Event-style overload that repaints the whole form, unless blnSizeChange is set.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        'This procedure  invalidates the specified region of the control polygon

        If blnSizeChange Then
            Exit Sub
        End If
        ' Invalidating the whole form raises Paint again, which lets BorderPaint redraw the border
        ' at the current size.
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Lets the user drag the form by its header panel, except while wizard mode is on.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown

        If m_Variable.blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        ' Capture is released first so the window manager can take the mouse. Sending a non-client
        ' button-down with hit-test code 2 (the caption) starts a standard window move.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

    ''' <summary>
    ''' Setting Text raises the box's TextChanged, so a search handler attached to it runs again
    ''' with empty text.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Also handles clicks on the department tab page, so clicking that tab empties the department
    ''' search box.
    ''' </summary>
    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click, tp_Department.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesign.Text = String.Empty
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
    Private Sub btn_ClearEmpGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub
    Private Sub btn_ClearPayGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub


End Class
