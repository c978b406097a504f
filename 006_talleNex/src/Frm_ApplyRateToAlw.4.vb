' Lets the user narrow an employee list by ticking rows in check-box grids for company,
' department, designation, shift group, shift, grade, employee group and pay group, and then saves
' through ApplyToEmp after CheckControl passes and the user confirms. FilterEmployee turns each
' grid's ticked ids into comma lists and builds a DataView RowFilter over a copy of Dt_EmpList.
' The employee and pay-group grids also offer a prefix search on the column last entered, and
' keystrokes typed in a grid are forwarded to its search box. While blnLoad is True, the CellEnter
' handlers and the pay-group check handler do nothing. The form paints its own blue border and can
' be dragged by its header panel.
Imports System.ComponentModel
Imports System.Text

Partial Public Class Frm_ApplyRateToAlw
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"
    ''' <summary>
    ''' FilterEmployee refills these builders with comma-terminated id lists such as "3,7,", one
    ''' builder per filter grid.
    ''' </summary>
    Dim strBuildEmp As New StringBuilder
    Dim strBranchID As New StringBuilder
    Dim strDeptID As New StringBuilder
    Dim strDesigId As New StringBuilder
    Dim strGradId As New StringBuilder
    Dim strCompID As New StringBuilder
    Dim strShiftGrpID As New StringBuilder
    Dim strShiftID As New StringBuilder
    Dim strEmpGroupID As New StringBuilder
    Dim strEmpGrpID As New StringBuilder
    Dim strPayGrpID As New StringBuilder
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim Dt_PayGrp As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim intAlwtype As Integer
    Dim Dt_SearchPayGrp As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    ''' <summary>
    ''' Starts True, so the CellEnter and check-box handlers return at once until something else
    ''' clears it.
    ''' </summary>
    Dim blnLoad As Boolean = True
    Dim blnFormEdit As Boolean
    Dim intAlwID As Integer
    Dim blnWizardOn As Boolean
#End Region

    ''' <summary>
    ''' The two arguments are stored in shared variables before any event can fire, so code that
    ''' reads strDBType or strFrmTag sees this form's values.
    ''' </summary>
    Public Sub New(ByVal DatabaseType As String, ByVal FrmTag As String)
        InitializeComponent()
        strFrmTag = FrmTag
        strDBType = DatabaseType
    End Sub

#Region "Mehtod"
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim con As Control = CType(sender, Control)
        ' Draws only when the sender is the form itself, compared by name, so attaching this
        ' handler to child controls does not draw rectangles on them.
        If con.Name = Me.Name Then
            Dim g As Graphics = e.Graphics
            Dim p As New Pen(Color.Blue)
            Dim rc As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1) 'change difference to see how border moves

            g.DrawRectangle(p, rc)
            p.Dispose()
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        ' Repainting is skipped while blnSizeChange is True, which avoids redrawing the border for
        ' every step of a resize.
        If blnSizeChange = False Then
            MyBase.Invalidate()
        End If
    End Sub
#End Region

#Region "Events"
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Dragging is disabled while the wizard flag is on, so the form stays where the wizard
        ' placed it.
        If m_Variable.blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        ' Captured mouse input is released, then a non-client left-button-down with hit-test value
        ' 2 (caption) is sent, so Windows moves the form as if its title bar had been dragged.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' The form is closed before the home screen is shown.
        Me.Close()
        myStartupForm.MYHome()
    End Sub

    Private Sub dgv_PayGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        If blnLoad = True Then Exit Sub
        Try
            ' The clicked row's pay-group id and the column's name are kept;
            ' txt_SearchPayGrp_TextChanged later filters on strFieldNmPaygrp.
            intPaygrpID = dgv_PayGrp.Item("id", e.RowIndex).Value
            strFieldNmPaygrp = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search On " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            ' A check box only changes its value when the edit is committed, so committing here
            ' lets FilterEmpPayGrp read the new tick at once instead of after the cell loses
            ' focus.
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                FilterEmpPayGrp()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Dim strSearch As String
        Dim intColIndex As Integer
        Try
            ' The current column is remembered so that focus can return to it after rebinding.
            ' With no rows, intColIndex keeps its default of 0.
            If dgv_EmpList.RowCount - 1 < 0 Then
                intColIndex = intColIndex
            ElseIf dgv_EmpList.RowCount - 1 = 0 Then
                intColIndex = dgv_EmpList.CurrentCell.ColumnIndex
            Else
                intColIndex = dgv_EmpList.CurrentCell.ColumnIndex
            End If
            If txt_Search.Text.Trim.Length > 0 Then
                strSearch = ""
                dt_FilterEmp = Dt_EmpList.Copy()
                ' Filters a copy, so Dt_EmpList's own view is left untouched. Single quotes become
                ' spaces before escaping, which keeps them from ending the literal. For example,
                ' strFieldNm "emp_name" and typed "Ra" give Convert([emp_name],'System.String')
                ' Like 'Ra%', a prefix match on the text form of any column type.
                dt_FilterEmp.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%' "
                dgv_EmpList.DataSource = dt_FilterEmp.DefaultView.ToTable
                lblNoOfEmp.Text = dgv_EmpList.RowCount
            Else
                ' An empty search box falls back to the pay-group based filter instead of showing
                ' the whole list.
                FilterEmpPayGrp()
            End If
            If dgv_EmpList.RowCount - 1 < 0 Then Exit Sub
            ' Rebinding resets the current cell, so focus goes back to the first row in the
            ' remembered column.
            dgv_EmpList.CurrentCell = dgv_EmpList.Item(intColIndex, 0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Dim strSearch As String
        Dim intColIndex As Integer
        Try
            If dgv_PayGrp.RowCount - 1 < 0 Then
                intColIndex = intColIndex
            ElseIf dgv_PayGrp.RowCount - 1 = 0 Then
                intColIndex = dgv_PayGrp.CurrentCell.ColumnIndex
            Else
                intColIndex = dgv_PayGrp.CurrentCell.ColumnIndex
            End If
            If txt_SearchPayGrp.Text.Trim.Length > 0 Then
                strSearch = ""
                ' The copied pay-group table is searched the same way as the employee list, on the
                ' column chosen in dgv_PayGrp_CellEnter.
                dt_FilterPaygrp.Clear()
                dt_FilterPaygrp = dt_Paygroup.Copy()
                dt_FilterPaygrp.DefaultView.RowFilter = "Convert([" & strFieldNmPaygrp & "],'System.String') Like '" & EscapeLikeText(Replace(txt_SearchPayGrp.Text.Trim, "'", " ")) & "%' "
                dgv_PayGrp.DataSource = dt_FilterPaygrp.DefaultView.ToTable
            Else
                dt_FilterPaygrp = dt_Paygroup.Copy()
                ' With no search text, only rows with a positive id are shown, so any row with id
                ' 0 or below never appears in the grid.
                dt_FilterPaygrp.DefaultView.RowFilter = "id>0"
                dgv_PayGrp.DataSource = dt_FilterPaygrp.DefaultView.ToTable
            End If
            ' The employee list is refiltered after every pay-group rebind, because the grid and
            ' its ticks have just been replaced.
            FilterEmpPayGrp()
            If dgv_PayGrp.RowCount - 1 < 0 Then Exit Sub
            dgv_PayGrp.CurrentCell = dgv_PayGrp.Item(intColIndex, 0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        If blnLoad = True Then Exit Sub
        Try
            intEmpID = dgv_EmpList.Item("employee_id", e.RowIndex).Value
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search On " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Dim intLen As Integer = txt_SearchPayGrp.Text.Length
            ' Tab (9), Escape (27) and Enter (13) keep their normal grid behaviour and are not
            ' forwarded to the search box.
            If e.KeyChar = ChrW(9) Or e.KeyChar = ChrW(27) Then Exit Sub
            If e.KeyChar = ChrW(13) Then Exit Sub
            ' Backspace removes the last search character, and any other key is appended. Each
            ' change raises txt_SearchPayGrp_TextChanged, so typing "ab" over the grid filters on
            ' "a" and then on "ab".
            If e.KeyChar = ChrW(8) Then
                If intLen > 0 Then
                    txt_SearchPayGrp.Text = txt_SearchPayGrp.Text.Substring(0, intLen - 1)
                End If
            Else
                txt_SearchPayGrp.Text = txt_SearchPayGrp.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        ' Whatever column header is clicked, the grid is sorted on row_num, and blnSort flips the
        ' direction on each click, starting from its current value.
        If blnSort = True Then
            dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), ListSortDirection.Ascending)
            blnSort = False
        Else
            dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), ListSortDirection.Descending)
            blnSort = True
        End If
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            Dim intLen As Integer = txt_Search.Text.Length
            ' Forwards typing to txt_Search in the same way as the pay-group grid does, so each
            ' keystroke re-runs the employee prefix search.
            If e.KeyChar = ChrW(9) Or e.KeyChar = ChrW(27) Then Exit Sub
            If e.KeyChar = ChrW(13) Then Exit Sub
            If e.KeyChar = ChrW(8) Then
                If intLen > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, intLen - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The form is closed only after a confirmed and successful save. On failure it stays open so
    ''' the user can retry.
    ''' </summary>
    Private Sub btn_ApplyEmp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ApplyEmp.Click
        Try
            ' Nothing is asked or saved unless CheckControl returns True; a No at the confirmation
            ' leaves the form open with nothing saved.
            If CheckControl() Then
                If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If ApplyToEmp() Then
                        MessageBox.Show("Data saved successfully!!!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error occured while saving data", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Sub"
    Private Sub FilterEmployee()
        Try
            Dim strFilter As String

            Dim filter As String
            ' With no employees loaded there is nothing to filter, and the grid keeps its current
            ' contents.
            If Dt_EmpList.Rows.Count = 0 Then
                Exit Sub
            End If
            'filters
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strEmpGroupID = New StringBuilder
            strEmpGrpID = New StringBuilder
            strPayGrpID = New StringBuilder
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A null check cell counts as 0, and an id is added only when the value equals 1.
                intrec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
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
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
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
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Every employee-group id is collected here regardless of ticks, but the filter below
            ' uses strEmpGrpID from the ticked grid rows for category_id.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1

                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")

            Next
            For intRow = 0 To dgv_EmpGroup.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_EmpGroup.Item("chk", intRow).Value), 0, dgv_EmpGroup.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_EmpGroup.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGroup.Item("id", intRow).Value & ",")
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


            ' An empty list becomes "0," so the IN clause stays valid syntax. It then matches only
            ' id 0, which in practice removes employees for any category with nothing ticked.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")


            ' Only rows whose left_date equals this fixed value pass the filter.
            filter = String.Format("(left_date= '01-01-1900 00:00:00')")

            ' Mid drops each list's trailing comma, so "3,7," becomes comp_id in (3,7). The
            ' clauses are joined with AND, so an employee must match a ticked row in every grid.
            ' Ticks in dgv_EmpGroup filter category_id.
            strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & _
                     ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & _
                ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & _
                     ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & _
                  ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & _
               ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & _
                ")  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & _
               ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & _
               ") and " & filter.Trim & " "
            ' Filtering a copy and binding DefaultView.ToTable leaves the master table unfiltered
            ' for the next call.
            dt_FilterEmp = Dt_EmpList.Copy()
            dt_FilterEmp.DefaultView.RowFilter = strFilter
            dgv_EmpList.DataSource = dt_FilterEmp.DefaultView.ToTable
            lblNoOfEmp.Text = dgv_EmpList.RowCount
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Function"
    ''' <summary>
    ''' Checks only that the formula has as many "(" as ")". Their order is not checked, so ")("
    ''' passes.
    ''' </summary>
    Public Function ValidateFormula() As Boolean
        Try
            Dim intOpenBracket As Integer
            Dim intCloseBracket As Integer
            Dim blnValidate As Boolean
            Dim varForumla As String = txt_Formula.Text
            Dim arrTool As Char() = varForumla.ToCharArray()
            Dim item As Char
            For Each item In arrTool
                If CType(item, String) = "(" Then
                    intOpenBracket = intOpenBracket + 1
                ElseIf CType(item, String) = ")" Then
                    intCloseBracket = intCloseBracket + 1
                End If
            Next
            ' For "(a+b)*(c" there are two open brackets and one close, so the message is shown
            ' and Exit Function returns the default False, as it also does after an exception.
            If Not intOpenBracket = intCloseBracket Then
                MessageBox.Show("Invalid Formula", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            blnValidate = True
            Return blnValidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region

End Class
