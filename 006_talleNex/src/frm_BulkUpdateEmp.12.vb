' Saves bulk edits made in two employee grids back to the employee records, and controls which of
' the two grids is visible. A pair of radio buttons swaps the tab control between the
' individual-field tab and the group-field tab. The save button picks its branch from whichever
' tab is selected. Each save walks the grid rows, acts only on ticked rows, checks the field being
' edited, calls UpdateBulkEmployee once per row and then reloads the grid. Form fields such as
' strFstFldNm, strSecFldNm, intRowSelct and the loaded DataTables carry the current field choice
' and lookup data between these handlers.
Imports System.Data
Imports Common = BCLWorkforce.BCLCommonMaster
Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

#Region "Private Variable"

#End Region

    ''' <summary>
    ''' Asks for confirmation, shows a progress form while it works, then saves each ticked row of
    ''' the visible grid. A failed check shows a message or selects the bad cell, then leaves with
    ''' Exit Sub. By then the earlier rows in the loop have already been passed to
    ''' UpdateBulkEmployee. The grid is not reloaded on that path, so the user's remaining edits
    ''' stay on screen.
    ''' </summary>
    Private Sub btn_SaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveAll.Click
        Dim RowNo As Integer
        Dim sqlRow() As DataRow
        Dim sqlRowShift() As DataRow
        Dim intValueId As Integer
        Dim intValueName As Integer
        Dim value As DateTime
        Dim StrShift As String
        Try
            If MessageBox.Show("Are You Sure To Save For Selected Employees....?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' df is a form-level field. The inner Finally disposes it on every path out of
                ' this block, including the Exit Sub exits inside the loops.
                df = New MyProgress
                df.show_data("Please Wait ...Saving")
                Try
                    If TC_Filteration.SelectedTab.Equals(tp_Employee) Then
                        ' Name fields are saved as a pair. strFstFldNm names one column and
                        ' strSecFldNm the other, and both trimmed values go in a single call.
                        If (strSecFldNm <> String.Empty And strGroupFieldDetail = "EMPLOYEE NAME" Or strGroupFieldDetail = "FATHER NAME" Or strGroupFieldDetail = "MOTHER NAME" Or strGroupFieldDetail = "SPOUSE NAME") Then
                            ' The loop counter is the form field intRowSelct rather than a local,
                            ' so its value stays on the form after the handler ends.
                            For Me.intRowSelct = 0 To dgv_EmpList.Rows.Count - 1
                                ' IIf evaluates both branches before choosing, and a DBNull tick
                                ' becomes 0. A ticked check cell converts to -1 (True) or 1, which
                                ' is why both values count as selected below.
                                intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", intRowSelct).Value) = True, 0, dgv_EmpList.Item("chk", intRowSelct).Value)

                                If intRec <> 0 Then
                                    ' A row passes only when its first name cell is non-null and
                                    ' not blank after trimming. An empty one stops the whole save
                                    ' at that row.
                                    strChkFld = IIf(IsDBNull(dgv_EmpList.Item(strFstFldNm, intRowSelct).Value) Or dgv_EmpList.Item(strFstFldNm, intRowSelct).Value.ToString.Trim = "", False, True)
                                    If (intRec = 1 Or intRec = -1) And strChkFld Then
                                        intEmpId = dgv_EmpList.Item("employee_id", intRowSelct).Value
                                        strFldName = IIf(IsDBNull(dgv_EmpList.Item(strFstFldNm, intRowSelct).Value), "", dgv_EmpList.Item(strFstFldNm, intRowSelct).Value).ToString.Trim
                                        strFldLstName = IIf(IsDBNull(dgv_EmpList.Item(strSecFldNm, intRowSelct).Value), "", dgv_EmpList.Item(strSecFldNm, intRowSelct).Value).ToString.Trim

                                        UpdateBulkEmployee(intEmpId, strFstFldNm, strFldName, strSecFldNm, strFldLstName)
                                    ElseIf (intRec = 1 Or intRec = -1) And strChkFld = False Then
                                        MessageBox.Show("Please Enter " & strFstFldNm, "Cannot be Empty ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        RowNo = intRowSelct
                                        ' Moving CurrentCell to the offending cell puts the user
                                        ' straight on the value to fix.
                                        dgv_EmpList.CurrentCell = dgv_EmpList.Item(strFstFldNm, RowNo)
                                        Exit Sub
                                    End If
                                End If
                            Next
                        ElseIf Me.strSecFldNm = String.Empty Then

                            ' The listed date columns are compared case-insensitively through
                            ' ToUpper. Every other single-column field falls through to the later
                            ' branches.
                            If (strFstFldNm.ToUpper = "BIRTH DATE" Or strFstFldNm.ToUpper = "JOINING DATE" Or strFstFldNm.ToUpper = "RETIRE DATE" Or strFstFldNm.ToUpper = "CONFIRM DATE" Or strFstFldNm.ToUpper = "RESIGN DATE" Or strFstFldNm.ToUpper = "LEFT DATE" Or strFstFldNm.ToUpper = "MARRIAGE DATE") Then
                                For Me.intRowSelct = 0 To dgv_EmpList.Rows.Count - 1
                                    intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", intRowSelct).Value) = True, 0, dgv_EmpList.Item("chk", intRowSelct).Value)
                                    If intRec <> 0 Then
                                        If (intRec = 1 Or intRec = -1) Then
                                            intEmpId = dgv_EmpList.Item("employee_id", intRowSelct).Value
                                            ' .Date strips the time of day. For example, a cell
                                            ' holding 5 March at 14:30 is checked and saved as 5
                                            ' March at midnight.
                                            value = Convert.ToDateTime(dgv_EmpList.Item(strFstFldNm, intRowSelct).Value).Date()
                                            ' ChkDateFrmGrid decides whether the date is
                                            ' acceptable for this employee. On False the cell is
                                            ' selected and the save stops, with no message raised
                                            ' by this method.
                                            If ChkDateFrmGrid(intEmpId, value, strFstFldNm) = False Then
                                                RowNo = intRowSelct
                                                dgv_EmpList.Item(strFstFldNm, RowNo).Selected = True
                                                Exit Sub
                                            Else
                                                UpdateBulkEmployee(intEmpId, strFstFldNm, value, "", "")
                                            End If
                                        End If
                                    End If
                                Next
                            ElseIf strFstFldNm.ToUpper = "EMAIL" Then
                                For Me.intRowSelct = 0 To dgv_EmpList.Rows.Count - 1
                                    ' Unlike the other loops, this one saves any non-zero tick
                                    ' value, not just 1 or -1.
                                    intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", intRowSelct).Value) = True, 0, dgv_EmpList.Item("chk", intRowSelct).Value)
                                    If intRec <> 0 Then
                                        intEmpId = dgv_EmpList.Item("employee_id", intRowSelct).Value
                                        strFldName = CStr(IIf(IsDBNull(dgv_EmpList.Item(strFstFldNm, intRowSelct).Value), "", dgv_EmpList.Item(strFstFldNm, intRowSelct).Value))
                                        ' A blank email is saved as a blank, which clears the
                                        ' stored address. Only a non-blank value goes through
                                        ' vldEmail.
                                        If strFldName <> "" Then
                                            If vldEmail(strFldName) Then
                                                UpdateBulkEmployee(intEmpId, strFstFldNm, strFldName, "", "")
                                            Else
                                                ' The rejected address is wiped from the cell before
                                                ' the message, so the user retypes it rather than
                                                ' editing it.
                                                dgv_EmpList.Item(strFstFldNm, intRowSelct).Value = ""
                                                MessageBox.Show("Please Enter Valid Email ID", "Incorrect Email ID ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                                RowNo = intRowSelct
                                                dgv_EmpList.CurrentCell = dgv_EmpList.Item(strFstFldNm, RowNo)
                                                Exit Sub
                                            End If
                                        Else
                                            UpdateBulkEmployee(intEmpId, strFstFldNm, strFldName, "", "")
                                        End If
                                    End If
                                Next
                            ElseIf strFstFldNm.ToUpper = "EMPLOYEE CODE" Or strFstFldNm.ToUpper = "CARD NO" Then
                                For Me.intRowSelct = 0 To dgv_EmpList.Rows.Count - 1
                                    intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", intRowSelct).Value) = True, 0, dgv_EmpList.Item("chk", intRowSelct).Value)
                                    If intRec <> 0 Then
                                        ' Only DBNull counts as missing here. A cell holding an
                                        ' empty string passes this test and goes on to the
                                        ' duplicate check.
                                        strChkFld = IIf(IsDBNull(dgv_EmpList.Item(strFstFldNm, intRowSelct).Value), False, True)
                                        If (intRec = 1 Or intRec = -1) And strChkFld Then
                                            intEmpId = dgv_EmpList.Item("employee_id", intRowSelct).Value
                                            strFldName = dgv_EmpList.Item(strFstFldNm, intRowSelct).Value
                                            If strFstFldNm.ToUpper = "EMPLOYEE CODE" Then
                                                ' Both duplicate checks pass the row's own employee
                                                ' id along with the value. An exception in either
                                                ' check returns True, so a failed lookup blocks the
                                                ' save just as a real duplicate does.
                                                If (IsAlreadyExistEmpCode(strFldName, intEmpId)) Then
                                                    MessageBox.Show("Please Check Employee Code....", "Duplicate Employee Code", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                                    RowNo = intRowSelct
                                                    dgv_EmpList.CurrentCell = dgv_EmpList.Item(strFstFldNm, RowNo)
                                                    Exit Sub
                                                End If
                                            ElseIf strFstFldNm.ToUpper = "CARD NO" Then
                                                If (IsAlreadyExistEmpCardNo(strFldName, intEmpId)) Then
                                                    MessageBox.Show("Please Check Employee Card Number....", "Duplicate Employee Card Number", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                                    RowNo = intRowSelct
                                                    dgv_EmpList.CurrentCell = dgv_EmpList.Item(strFstFldNm, RowNo)
                                                    Exit Sub
                                                End If
                                            End If
                                            ' Reached only when the code or card number has passed
                                            ' its duplicate check.
                                            UpdateBulkEmployee(intEmpId, strFstFldNm, strFldName, "", "")
                                        ElseIf (intRec = 1 Or intRec = -1) And strChkFld = False Then
                                            MessageBox.Show("Please Enter " & strFstFldNm, "Cannot be Empty ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            RowNo = intRowSelct
                                            dgv_EmpList.CurrentCell = dgv_EmpList.Item(strFstFldNm, RowNo)
                                            Exit Sub
                                        End If
                                    End If
                                Next
                            Else
                                For Me.intRowSelct = 0 To dgv_EmpList.Rows.Count - 1
                                    intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", intRowSelct).Value) = True, 0, dgv_EmpList.Item("chk", intRowSelct).Value)
                                    If intRec <> 0 Then
                                        If (intRec = 1 Or intRec = -1) Then
                                            intEmpId = dgv_EmpList.Item("employee_id", intRowSelct).Value
                                            ' Any other field is saved as shown, with DBNull sent
                                            ' as an empty string.
                                            strFldName = IIf(IsDBNull(dgv_EmpList.Item(strFstFldNm, intRowSelct).Value), "", dgv_EmpList.Item(strFstFldNm, intRowSelct).Value)
                                            UpdateBulkEmployee(intEmpId, strFstFldNm, strFldName, "", "")
                                        End If
                                    End If
                                Next
                            End If
                        End If
                        ' Reloads the grid for the current group choice, so the saved values come
                        ' back from the store.
                        FillGridEmp(ddl_GroupFieldDetail.Text.Trim.ToUpper)

                    ElseIf TC_Filteration.SelectedTab.Equals(tp_Employee_Group) Then
                        ' Group fields with no second column are saved as one value per row.
                        If Me.strSecFldNm = String.Empty Then
                            For Me.intRowSelct = 0 To dgv_EmpListGroup.Rows.Count - 1
                                intRec = IIf(IsDBNull(dgv_EmpListGroup.Item("chk", intRowSelct).Value) = True, 0, dgv_EmpListGroup.Item("chk", intRowSelct).Value)
                                If intRec <> 0 Then
                                    If (intRec = 1 Or intRec = -1) Then
                                        intEmpId = dgv_EmpListGroup.Item("employee_id", intRowSelct).Value
                                        strFldName = IIf(IsDBNull(dgv_EmpListGroup.Item(strFstFldNm, intRowSelct).Value), "", dgv_EmpListGroup.Item(strFstFldNm, intRowSelct).Value)
                                        ' A blank group value is sent as "0", so clearing a cell
                                        ' stores 0 rather than an empty string.
                                        If strFldName.Trim = String.Empty Then
                                            strFldName = "0"
                                        End If
                                        UpdateBulkEmployee(intEmpId, strFstFldNm, strFldName, "", "")
                                    End If
                                End If
                            Next
                        ElseIf strSecFldNm <> String.Empty And strBulkGrpField.ToUpper = "SHIFT GROUP" Then
                            For Me.intRowSelct = 0 To dgv_EmpListGroup.Rows.Count - 1
                                intRec = IIf(IsDBNull(dgv_EmpListGroup.Item("chk", intRowSelct).Value) = True, 0, dgv_EmpListGroup.Item("chk", intRowSelct).Value)
                                If intRec = 1 Or intRec = -1 Then
                                    ' DataTable.Select takes a filter expression, so single quotes
                                    ' in the name are doubled. For example, A'B becomes
                                    ' name='A''B'.
                                    sqlRow = Dt_FillCombo.Select("name='" & ddl_GroupFieldDetail.Text.Trim.Replace("'", "''") & "'")
                                    sqlRowShift = Dt_ShiftMst.Select("name='" & ddl_FieldNameOfGroup.Text.Trim.Replace("'", "''") & "'")
                                    ' Both names must resolve. If either one is missing, both ids
                                    ' fall back to 1.
                                    If sqlRow.Length > 0 And sqlRowShift.Length > 0 Then
                                        intValueId = sqlRow(0).Item("id")
                                        intValueName = sqlRowShift(0).Item("id")
                                    Else
                                        intValueId = 1
                                        intValueName = 1
                                    End If
                                    StrShift = CStr(dgv_EmpListGroup.Item(strSecFldNm, intRowSelct).Value)
                                    ' The row's default shift in the grid must match the chosen
                                    ' shift text exactly. One mismatch stops the save, and earlier
                                    ' rows stay saved.
                                    If StrShift <> ddl_FieldNameOfGroup.Text.Trim Then
                                        MessageBox.Show("Default Shift value in Grid and Selected Shift must be same", "Different Selection ", MessageBoxButtons.OK, MessageBoxIcon.None)
                                        Exit Sub
                                    End If
                                    intEmpId = dgv_EmpListGroup.Item("employee_id", intRowSelct).Value
                                    strFldName = intValueId.ToString
                                    strFldLstName = intValueName.ToString
                                    ' The group id goes in as the value and the shift id as the
                                    ' second value.
                                    UpdateBulkEmployee(intEmpId, strFstFldNm, intValueId, strSecFldNm, strFldLstName)
                                End If
                            Next
                        End If
                        ' After the refill, the header checkbox and the all-employees checkbox are
                        ' reset to unticked.
                        FillGridEmpGrp(strBulkGrpField.ToUpper)
                        HeaderCheckBox.Checked = False
                        chk_AllEmp.Checked = False
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    df.Dispose()
                End Try
            End If
        Catch ex As Exception
            ' Catches failures outside the inner block, such as creating or showing the progress
            ' form.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On an exception the message is shown and the function returns True. The
    ''' caller then treats the value as in use and does not save the row.
    ''' </summary>
    Public Function IsAlreadyExistEmpCardNo(ByVal cardNo As String, ByVal empid As String) As Boolean
        Try
            ' Each check creates its own Common for "EMPMST_CARDNO", and the Using block disposes
            ' it after the single call.
            Using objComm As New Common(G_ConString, "EMPMST_CARDNO", Me.strDatabaseType, 1)
                Return objComm.IsAlreadyMasterName(cardNo, empid, 0, Me.strDatabaseType, DateTime.MinValue)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' As with the card number check, an exception shows a message and returns True. That means
    ''' "already in use" to the caller.
    ''' </summary>
    Public Function IsAlreadyExistEmpCode(ByVal empCode As String, ByVal empId As String) As Boolean
        Try
            ' Same pattern as the card number check, run against "EMPMST".
            Using objComm As New Common(G_ConString, "EMPMST", Me.strDatabaseType, 1)
                Return objComm.IsAlreadyMasterName(empCode, empId, 0, Me.strDatabaseType, DateTime.MinValue)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Wired to both radio buttons. blnLoad suppresses it while the form is still loading.
    ''' </summary>
    Private Sub rbtn_General_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_General_Info.Click, rbtn_EmpGroupInfo.Click
        Try
            If blnLoad Then
                Exit Sub
            End If
            If rbtn_General_Info.Checked = True Then
                ' Both pages are removed and only one is added back, so just the chosen tab is
                ' visible and selected. btn_SaveAll_Click relies on SelectedTab to pick its
                ' branch.
                Me.TC_Filteration.TabPages.Remove(Me.tp_Employee)
                Me.TC_Filteration.TabPages.Remove(Me.tp_Employee_Group)
                Me.TC_Filteration.TabPages.Add(Me.tp_Employee)
                Me.TC_Filteration.SelectedTab = tp_Employee
                FillGridEmp("UPDATE_BULK_EMP")
            Else
                Me.TC_Filteration.TabPages.Remove(Me.tp_Employee)
                Me.TC_Filteration.TabPages.Remove(Me.tp_Employee_Group)
                Me.TC_Filteration.TabPages.Add(Me.tp_Employee_Group)
                Me.TC_Filteration.SelectedTab = tp_Employee_Group
                FillGridEmpGrp("BULK_UPDATE_EMP_LIST")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' A checkbox edit is not committed until the cell loses focus. Committing here lets
            ' Filter_EmployeeList see the new tick at once.
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub dgv_EmpList_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEndEdit
        Try
            ' When the status filter is WORKING and strLeftDate passes the comparison,
            ' RejectChanges rolls back every uncommitted change in Dt_EmpList, not just this cell.
            ' Any error in this handler is ignored silently.
            If ddl_EmpStatus.Text.Trim.ToUpper = "WORKING" Then
                If strLeftDate >= "01/01/1900" Then
                    Dt_EmpList.RejectChanges()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgv_EmpList_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv_EmpList.DataError
        ' Handling the event stops the grid's default error dialog, and Cancel keeps the bad value
        ' from being committed.
        e.Cancel = True

    End Sub

    Private Sub dgv_EmpListGroup_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv_EmpListGroup.DataError
        ' Same handling for the group grid, so bad values there are not committed and no dialog
        ' appears.
        e.Cancel = True
    End Sub

End Class
