' Keeps the pay-group combo, the earning (allowance) grid and the deduction grid on the employee
' master form in step. The combo's text is looked up in Dt_PayGroup to set intPayGrpId, and
' Fill_AllowGrid and Fill_DedGrid pass it with intMaxEmpId to BCLCommonMaster to load each grid's
' "Master_info" table. The shared flag blnPgrp chooses the load path: False loads by employee id
' only, True also uses the selected pay group. The Modify/Cancel handlers set blnPgrp before
' refilling, so that order matters. The editing handlers attach key-press filters and length
' limits to the in-cell text box, and blnDataLoad turns that setup off while data loads.
Imports BCLWorkforce
Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'New Variable 

    Private Sub btn_PreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PreMonth.Click
        Try

            ' AddMonths clamps the day to the target month, so March 31 becomes the last day of
            ' February.
            dtp_CalenderMonth.Value = dtp_CalenderMonth.Value.AddMonths(-1)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Does nothing unless blnPgrp is True. In edit mode it turns the typed group name into
    ''' intPayGrpId. Otherwise it puts the stored paygroup_id from the first row of DtAlw back into
    ''' the combo, so the display follows the saved record. Both grids are then reloaded for the
    ''' resulting group.
    ''' </summary>
    Private Sub ddl_paygroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_paygroup.SelectedIndexChanged
        Dim Drow() As DataRow
        If blnPgrp Then
            If blnEdit = True Then
                Drow = Dt_PayGroup.Select("grp_name='" & ddl_paygroup.Text.Trim().Replace("'", "''") & "'")
                If Drow.Length > 0 Then
                    intPayGrpId = Drow(0).Item("id")
                End If
                blnPgrp = True
            Else
                ' DtAlw must hold at least one row when this branch runs, because Rows(0) is read
                ' with no check.
                Drow = Dt_PayGroup.Select("id='" & DtAlw.Rows(0).Item("paygroup_id") & "'")
                If Drow.Length > 0 Then
                    ddl_paygroup.Text = Drow(0).Item("grp_name")
                End If
            End If
            Fill_AllowGrid()
            Fill_DedGrid()
            Exit Sub

        End If
    End Sub


    Public Sub Get_PayGroupId()
        Dim Drow() As DataRow
        ' Single quotes in the name are doubled for the filter. When no row matches, intPayGrpId
        ' keeps its previous value.
        Drow = Dt_PayGroup.Select("grp_name='" & ddl_paygroup.Text.Trim().Replace("'", "''") & "'")
        If Drow.Length > 0 Then
            intPayGrpId = CType(Drow(0).Item("id"), Integer)
        End If
    End Sub


    ''' <summary>
    ''' Loads the earning grid. Unlike Get_PayGroupId, a group name with no match resets intPayGrpId
    ''' rather than keeping the old id.
    ''' </summary>
    Private Sub Fill_AllowGrid()

        Try
            Dim Dr() As DataRow
            Dr = Dt_PayGroup.Select("grp_name='" & ddl_paygroup.Text.Trim().Replace("'", "''") & "'")
            If Dr.Length > 0 Then
                intPayGrpId = CType(Dr(0).Item("id"), Integer)
            Else
                ' Assigning Nothing gives the field its type's default value, so a later by-name
                ' load receives that default and not a stale id.
                intPayGrpId = Nothing
            End If

            ' On an ACCESS database the flag is forced True. The by-name path below therefore
            ' always runs there, and the flag stays True for Fill_DedGrid and the combo handler.
            If strDatabaseType = "ACCESS" Then
                blnPgrp = True
            End If

            'New Version
            DsAlw = New DataSet
            ' When False, rows are fetched by employee id with a fixed 1900 date. When True,
            ' intPayGrpId is also passed, so the rows match the group now shown in the combo.
            If Not blnPgrp Then
                Using ObjAlw As BCLCommonMaster = New BCLCommonMaster(m_Variable.G_ConString, "FILL_EMPALW", strDatabaseType, 1)
                    DsAlw = ObjAlw.GetMasterById(intMaxEmpId.ToString(), CDate("01/01/1900"), strDatabaseType, 0)
                End Using
            Else
                Using ObjAlw As BCLCommonMaster = New BCLCommonMaster(m_Variable.G_ConString, "FILL_EMPALW", strDatabaseType, 1)
                    DsAlw = ObjAlw.GetMasterByName("1900-01-01", intMaxEmpId, intPayGrpId, strDatabaseType)
                End Using
            End If
            ' Clearing the source first makes the grid drop its binding to the previous table
            ' before it binds to the new one.
            dgv_Earning.DataSource = Nothing
            dgv_Earning.DataSource = DsAlw.Tables("Master_info")

            dgv_Earning.CreateTextBox("Paygroup_id", "", 0, False, False)
            dgv_Earning.CreateTextBox("disp_pos", "disp_pos", 0, True, False)
            dgv_Earning.CreateTextBox("month_date", "month_date", 0, True, False)
            dgv_Earning.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_Earning.CreateTextBox("alw_id", "alw_id", 0, True, False)
            dgv_Earning.CreateTextBox("alw_name", "Allowance", 300, True, True)
            dgv_Earning.CreateTextBox("alw_nature", "tag_type", 0, True, False)
            dgv_Earning.CreateTextBox("calc_type", "Calculation Base", 140, True, True)
            dgv_Earning.CreateTextBox("calculation_style", "Calculation Mode", 140, True, True)
            dgv_Earning.CreateTextBox("amount", "Max Allowed Amount", 150, True, True)
            ' The header text "Allowed Amount" is what dgv_Earning_EditingControlShowing matches
            ' to attach its key filter, so renaming it turns that filter off.
            dgv_Earning.CreateTextBox("alw_amount", "Allowed Amount", 140, False, True)
            dgv_Earning.CreateTextBox("alw_value", "alw_value", 0, False, False)

            ' The allowance name column takes whatever width the sized columns leave over.
            dgv_Earning.Columns("alw_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Earning.AllowUserToAddRows = False
            dgv_Earning.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_Earning.MultiSelect = False
            dgv_Earning.AllowUserToResizeRows = False
            dgv_Earning.DefaultCellStyle.ForeColor = Color.Black

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Reads both values from CurrentRow, not from e. The check therefore runs when editing ends in
    ''' any column of the row, not only in the amount being typed.
    ''' </summary>
    Private Sub dgv_Earning_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Earning.CellEndEdit
        Dim decMaxAlwAmt As Decimal
        Dim decAlwAmt As Decimal

        ' A DBNull cell counts as 0, so a row with no maximum rejects any positive entry.
        ' Both values are compared as Decimal, so a max of 100 with an entry of 100.4 shows
        ' the message and resets the entry to 0.
        decMaxAlwAmt = IIf(IsDBNull(dgv_Earning("amount", dgv_Earning.CurrentRow.Index).Value), 0, dgv_Earning("amount", dgv_Earning.CurrentRow.Index).Value)
        decAlwAmt = IIf(IsDBNull(dgv_Earning("alw_amount", dgv_Earning.CurrentRow.Index).Value), 0, dgv_Earning("alw_amount", dgv_Earning.CurrentRow.Index).Value)
        If decAlwAmt > decMaxAlwAmt Then
            MessageBox.Show("Allowed amount not more than max. allowed amount('" & dgv_Earning("amount", dgv_Earning.CurrentRow.Index).Value & "')", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgv_Earning("alw_amount", dgv_Earning.CurrentRow.Index).Value = 0
        End If
    End Sub


    ''' <summary>
    ''' Runs on the deduction grid alongside dgv_Deduction_EditingControlShowing. On a Percent row
    ''' whose column header is "Allowed Amount", it limits input to 5 characters and adds the
    ''' txt_enterval_KeyPress filter.
    ''' </summary>
    Private Sub dgv_Ded_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Deduction.EditingControlShowing
        Try

            If dgv_Deduction("calculation_style", dgv_Deduction.CurrentRow.Index).Value = "Percent" AndAlso dgv_Deduction.Columns(dgv_Deduction.CurrentCell.ColumnIndex).HeaderText = "Allowed Amount" Then

                TxtBox = CType(e.Control, TextBox)

                TxtBox.MaxLength = 5
                ' The grid reuses one editing TextBox, so the handler is removed before it is
                ' added. This keeps it attached once however many times editing starts.
                RemoveHandler TxtBox.KeyPress, AddressOf Me.txt_enterval_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf Me.txt_enterval_KeyPress
            End If
        Catch ex As Exception

            ShowErrorMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Commits a change as soon as the cell turns dirty, so CellValueChanged fires at once and does
    ''' not wait for the user to leave the cell.
    ''' </summary>
    Private Sub dgv_Deduction_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Deduction.CurrentCellDirtyStateChanged

        Try

            If dgv_Deduction.IsCurrentCellDirty Then
                dgv_Deduction.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex As Exception

            ShowErrorMessage(ex)

        End Try

    End Sub


    Public Sub dgv_Deduction_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_Deduction.CellValueChanged

        Try

            ' Commits again only for check box cells, which keeps a toggled box's value in the
            ' bound row straight away.
            If TypeOf dgv_Deduction.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Deduction.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex As Exception

            ShowErrorMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors Fill_AllowGrid with the FILL_EMPDED tag. It has no ACCESS override of its own, so it
    ''' relies on blnPgrp as set by Fill_AllowGrid or the Modify handlers before it runs.
    ''' </summary>
    Private Sub Fill_DedGrid()

        Try
            Dim dr() As DataRow
            dr = Dt_PayGroup.Select("grp_name='" & ddl_paygroup.Text.Trim().Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intPayGrpId = CType(dr(0).Item("id"), Integer)
            Else
                intPayGrpId = Nothing
            End If

            DsDed = New DataSet
            If Not blnPgrp Then
                Using ObjAlw As BCLCommonMaster = New BCLCommonMaster(m_Variable.G_ConString, "FILL_EMPDED", strDatabaseType, 1)
                    DsDed = ObjAlw.GetMasterById(intMaxEmpId.ToString(), CDate("01/01/1900"), strDatabaseType, 0)
                End Using
            Else
                Using ObjAlw As BCLCommonMaster = New BCLCommonMaster(m_Variable.G_ConString, "FILL_EMPDED", strDatabaseType, 1)
                    DsDed = ObjAlw.GetMasterByName("1900-01-01", intMaxEmpId, intPayGrpId, strDatabaseType)
                End Using
            End If
            dgv_Deduction.DataSource = Nothing
            dgv_Deduction.DataSource = DsDed.Tables("Master_info")

            dgv_Deduction.CreateTextBox("month_date", "month_date", 0, True, False)
            dgv_Deduction.CreateTextBox("disp_pos", "disp_pos", 0, False, False)
            dgv_Deduction.CreateTextBox("Amount", "Amt", 0, False, False)

            dgv_Deduction.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_Deduction.CreateTextBox("alw_id", "alw_id", 0, True, False)
            dgv_Deduction.CreateTextBox("alw_name", "Allowance", 300, True, True)
            dgv_Deduction.CreateTextBox("alw_nature", "tag_type", 0, True, False)
            dgv_Deduction.CreateTextBox("calc_type", "Calculation Base", 140, True, True)
            dgv_Deduction.CreateTextBox("calculation_style", "Calculation Mode", 140, True, True)

            ' Goes through every loaded row by index, so row i of the table is styled as grid row
            ' i. An alw_id that reads as an empty string makes CDbl throw, and the whole fill ends
            ' in the Catch below.
            For i As Integer = 0 To DsDed.Tables("Master_info").Rows.Count - 1
                Dim alwid As String
                alwid = DsDed.Tables("Master_info").Rows(i).Item("alw_id").ToString
                ' When alw_id is one of the listed values, for example 1004, and payroll mode is
                ' on, the row is shaded light gray. A value such as 1006 takes the other branch.
                ' Both branches set up the amount column the same way.
                If (CDbl(alwid) = 1001 Or CDbl(alwid) = 1002 Or CDbl(alwid) = 1003 Or CDbl(alwid) = 1008 Or CDbl(alwid) = 1004 Or CDbl(alwid) = 1005) Then
                    dgv_Deduction.CreateTextBox("alw_amount", "Amount", 140, False, True)
                    If m_Variable.blnIsPayroll Then
                        dgv_Deduction.Rows(i).DefaultCellStyle.BackColor = Color.LightGray
                    End If
                Else
                    dgv_Deduction.CreateTextBox("alw_amount", "Amount", 140, False, True)
                End If
            Next i
            ' With no rows the loop above never runs, so the amount column is set up here instead.
            If DsDed.Tables("Master_info").Rows.Count = 0 Then
                dgv_Deduction.CreateTextBox("alw_amount", "Amount", 140, False, True)
            End If

            dgv_Deduction.CreateTextBox("alw_value", "alw_value", 200, False, False)

            dgv_Deduction.Columns("alw_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Deduction.AllowUserToAddRows = False
            dgv_Deduction.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_Deduction.MultiSelect = False
            dgv_Deduction.AllowUserToResizeRows = False
            dgv_Deduction.DefaultCellStyle.ForeColor = Color.Black
            ' Sorting is turned off so rows stay in table order with their row shading. The
            ' index-based lookups in the editing handlers depend on that order.
            For Each Col As DataGridViewColumn In dgv_Deduction.Columns
                Col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next


        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' Skipped while blnDataLoad is True. It only acts on the column headed "Allowed Amount", where
    ''' it attaches TextBox_KeyPress and allows up to 8 characters.
    ''' </summary>
    Private Sub dgv_Earning_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Earning.EditingControlShowing
        Try

            If blnDataLoad = True Then Exit Sub

            If dgv_Earning.Columns(dgv_Earning.CurrentCell.ColumnIndex).HeaderText = "Allowed Amount" Then

                TxtBox = CType(e.Control, TextBox)

                RemoveHandler TxtBox.KeyPress, AddressOf Me.TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf Me.TextBox_KeyPress

                TxtBox.MaxLength = 8

            End If

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Finds the amount cell by position (column index 9), not by name, so it depends on the column
    ''' order Fill_DedGrid builds. Listed ids in payroll mode get a read-only, gray editor. An
    ''' "Amount" style allows 8 characters. Any other style allows 5.
    ''' </summary>
    Private Sub dgv_Deduction_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Deduction.EditingControlShowing
        Try

            If blnDataLoad = True Then Exit Sub
            Dim intAlwId As Integer
            ' A DBNull alw_id counts as 0, which matches none of the listed ids, so the row falls
            ' through to the style checks.
            intAlwId = IIf(IsDBNull(dgv_Deduction("alw_id", dgv_Deduction.CurrentRow.Index).Value), 0, dgv_Deduction("alw_id", dgv_Deduction.CurrentRow.Index).Value)
            If (intAlwId = 1001 Or intAlwId = 1002 Or intAlwId = 1003 Or intAlwId = 1008 Or intAlwId = 1004 Or intAlwId = 1005) And m_Variable.blnIsPayroll Then
                If dgv_Deduction.CurrentCell.ColumnIndex = 9 Then
                    TxtBox = CType(e.Control, TextBox)
                    TxtBox.ReadOnly = True
                    dgv_Deduction.CurrentRow.DefaultCellStyle.BackColor = Color.LightGray
                    RemoveHandler TxtBox.KeyPress, AddressOf Me.TextBox_KeyPress
                    AddHandler TxtBox.KeyPress, AddressOf Me.TextBox_KeyPress
                    TxtBox.MaxLength = 8

                End If

            ElseIf dgv_Deduction("calculation_style", dgv_Deduction.CurrentRow.Index).Value = "Amount" Then
                If dgv_Deduction.CurrentCell.ColumnIndex = 9 Then
                    TxtBox = CType(e.Control, TextBox)
                    ' ReadOnly is set back to False here because the shared editing TextBox keeps
                    ' the flag from the last read-only row.
                    TxtBox.ReadOnly = False
                    RemoveHandler TxtBox.KeyPress, AddressOf Me.TextBox_KeyPress
                    AddHandler TxtBox.KeyPress, AddressOf Me.TextBox_KeyPress
                    TxtBox.MaxLength = 8

                End If

            Else
                If dgv_Deduction.CurrentCell.ColumnIndex = 9 Then
                    TxtBox = CType(e.Control, TextBox)
                    TxtBox.ReadOnly = False
                    RemoveHandler TxtBox.KeyPress, AddressOf Me.TextBox_KeyPress
                    AddHandler TxtBox.KeyPress, AddressOf Me.TextBox_KeyPress
                    TxtBox.MaxLength = 5

                End If

            End If


        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' The button's own text holds the mode: "&amp;Modify" means the grids are locked, and the
    ''' other text means editing is open.
    ''' </summary>
    Private Sub btn_AlwModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AlwModify.Click

        Try

            If btn_AlwModify.Text = "&Modify" Then
                dgv_Earning.Enabled = True
                ' Either result enables the pay-group combo, so the salary check does not change
                ' what happens here.
                If IsAlreadyCalSalary(intMaxEmpId.ToString(), "EMP_SAL") Then
                    ddl_paygroup.Enabled = True
                Else
                    ddl_paygroup.Enabled = True
                End If
                btn_AlwModify.Text = "&Cancel"
                btn_AlwSave.Enabled = True
                btn_AlwModify.Enabled = True
                ' Set before the fills so they load by pay group and so combo changes made during
                ' editing are handled.
                blnPgrp = True

                Fill_AllowGrid()
                Fill_DedGrid()

            Else
                btn_AlwSave.Enabled = False
                dgv_Earning.Enabled = False
                btn_AlwModify.Enabled = True


                btn_AlwModify.Text = "&Modify"
                ddl_paygroup.Enabled = False
                ' Cleared before reloading, so both grids reload by employee id only. Any
                ' SelectedIndexChanged raised when the combo text is restored below is then
                ' ignored by the handler.
                blnPgrp = False
                Fill_AllowGrid()
                Fill_DedGrid()
                ' Puts the employee's saved group name back into the combo after the edit is
                ' cancelled.
                ddl_paygroup.Text = Trim(Dt_SelectedEmployee.Rows(0).Item("Pay_Grp").ToString())
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub



    ''' <summary>
    ''' Builds a BCLCommonMaster for the given tag and asks IsAlreadyMasterName about the employee
    ''' id with an empty name, 0 and DateTime.MinValue. Using disposes the object even though Return
    ''' leaves from inside the block.
    ''' </summary>
    Public Function IsAlreadyCalSalary(ByVal intEmpId As String, ByVal strTag As String) As Boolean

        Using ObjGwTran As BCLCommonMaster = New BCLCommonMaster(m_Variable.G_ConString, strTag, strDatabaseType, 1)

            Return ObjGwTran.IsAlreadyMasterName("", intEmpId, 0, strDatabaseType, DateTime.MinValue)

        End Using

    End Function

    ''' <summary>
    ''' Does nothing on an empty grid. Both modes refill the deductions with the current blnPgrp,
    ''' which this handler leaves unchanged, so cancelling throws away unsaved edits by reloading
    ''' them.
    ''' </summary>
    Private Sub btn_DedModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DedModify.Click

        Try

            If dgv_Deduction.Rows.Count <= 0 Then Exit Sub

            If btn_DedModify.Text = "M&odify" Then
                btn_DedModify.Text = "&Cancel"
                btnDedSave.Enabled = True
                dgv_Deduction.Enabled = True

                Fill_DedGrid()



            Else
                btn_DedModify.Text = "M&odify"
                btnDedSave.Enabled = False
                dgv_Deduction.Enabled = False
                Fill_DedGrid()

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
