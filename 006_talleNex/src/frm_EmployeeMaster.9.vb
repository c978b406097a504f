' Adds and saves an employee's qualification and experience rows on the employee master form. A
' New click calls an AddRow routine, which stores the current grid row count in intRowCount,
' appends a blank row to the bound table and locks the older rows. Save then checks the new or
' edit flags to pick an Add or Update routine, which builds one record per grid row and hands it
' to BCLCommonMaster under the key EMP_Q or EMP_E. The shared field i carries the current grid row
' into Get_Qualification_Id, and every record takes its employee id from intMaxEmpId.
Imports BCLWorkforce
Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form



#Region "Experience For Exit Form"
    Private Sub AddRow_Qualification()
        Dim drNewRow As DataRow
        Dim inti As Integer
        Try
            ' Saves the row count before the blank row is added, so AddQualification saves only
            ' rows from this index on. For example, with 3 existing rows intRowCount is 3, and
            ' after the add the save loop runs for i = 3 only.
            intRowCount = dgv_Qualification.RowCount
            For inti = 0 To dgv_Qualification.Columns.Count - 1 'To Enabled Certain Textbox For new Row Insert
                dgv_Qualification.Columns(inti).ReadOnly = False
            Next

            ' i is a class-level field, not a local, so this value is visible to other routines
            ' until it is next assigned.
            i = dgv_Qualification.Rows.Count - 1

            ' If the last row still has no qualification name, no second blank row is added. A
            ' DBNull value also gives "" from ToString and stops here.
            If dgv_Qualification.Rows.Count > 0 Then
                If dgv_Qualification.Item("class_name", i).Value.ToString = "" Then
                    Return
                End If
            End If
            drNewRow = Dt_QualNew.NewRow
            Dt_QualNew.Rows.Add(drNewRow)
            ' AcceptChanges marks the blank row as unchanged, so the table does not treat it as a
            ' pending insert.
            Dt_QualNew.AcceptChanges()
            dgv_Qualification.Refresh()
            ' Every row except the last, which is the newly added one, is made read-only and
            ' shaded grey, so only the new row can be edited.
            For i = 0 To dgv_Qualification.Rows.Count - 2
                dgv_Qualification.Rows(i).ReadOnly = True
                dgv_Qualification.Rows(i).DefaultCellStyle.BackColor = Color.LightGray
            Next i
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub AddRow_Experience()
        Dim drNewRow As DataRow
        Dim inti As Integer
        Try
            ' Works like AddRow_Qualification, except that the blank-row test reads column 0
            ' instead of a named column.
            intRowCount = dgv_Experience.RowCount
            For inti = 0 To dgv_Experience.Columns.Count - 1 'To Enabled Certain Textbox For new Row Insert
                dgv_Experience.Columns(inti).ReadOnly = False
            Next

            i = dgv_Experience.Rows.Count - 1

            If dgv_Experience.Rows.Count > 0 Then
                If dgv_Experience.Item(0, i).Value.ToString = "" Then
                    Return
                End If
            End If
            drNewRow = Dt_ExpNew.NewRow
            Dt_ExpNew.Rows.Add(drNewRow)
            Dt_ExpNew.AcceptChanges()
            dgv_Experience.Refresh()
            For i = 0 To dgv_Experience.Rows.Count - 2
                dgv_Experience.Rows(i).ReadOnly = True
                dgv_Experience.Rows(i).DefaultCellStyle.BackColor = Color.LightGray
            Next i
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub btn_NewE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NewE.Click
        Try
            ' Puts the form into new-experience mode; btn_SaveE_Click reads blnNewExpreience to
            ' call AddExperience.
            blnNew = False
            blnEditExpreience = False
            blnNewExpreience = True
            AddRow_Experience()
            btn_NewE.Enabled = False
            btn_ModifyE.Enabled = False
            btn_RemoveE.Enabled = False
            ' Save stays the only enabled experience button until the save finishes and the
            ' buttons are reset.
            btn_SaveE.Enabled = True
            ' Reloads the qualification grid and puts its buttons back to their idle state.
            FillGrid_Qualification()
            btn_NewQ.Enabled = True
            btn_ModifyQ.Enabled = True
            btn_RemoveQ.Enabled = True
            btn_SaveQ.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_SaveQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveQ.Click
        Try

            ' Only one branch runs: new mode takes priority over edit mode, and if neither flag is
            ' set nothing is written.
            If blnNewQualification = True Then
                If AddQualification() = True Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf blnEditQualification = True Then
                If UpdateQualification() = True Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

            ' These steps run whether the save succeeded or not: the grid is reloaded, the flags
            ' are cleared and intRowCount returns to 0 for the next New.
            FillGrid_Qualification()
            btn_NewQ.Enabled = True
            btn_ModifyQ.Enabled = True
            btn_RemoveQ.Enabled = True
            btn_SaveQ.Enabled = False
            blnNewQualification = False
            blnEditQualification = False
            intRowCount = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    'check_duplicate() call in AddQualification()
    Function Check_Duplicate() As Boolean
        Dim strName As String

        Try
            Check_Duplicate = True
            ' Checks each grid row's qualification name against every row in Dt_QualNew. A count
            ' above 1 means the name appears more than once. If two rows both hold the same name,
            ' the user is asked once for each of those rows.
            For vCurrRow = 0 To dgv_Qualification.Rows.Count - 1
                strName = String.Empty
                strName = IIf(IsDBNull(dgv_Qualification.Item("class_name", vCurrRow).Value), "", dgv_Qualification.Item("class_name", vCurrRow).Value)
                Dt_QualNew.AcceptChanges()
                ' Single quotes in the name are doubled, so a name such as O'Level becomes
                ' class_name='O''Level' in the filter expression.
                i1 = Dt_QualNew.Compute("count(class_name)", "class_name='" & Replace(strName, "'", "''") & "'")

                If i1 > 1 Then
                    ' Answering Yes keeps scanning and the result stays True. Answering No returns
                    ' False at once, and the caller then saves nothing.
                    If MessageBox.Show("Duplicate Qualification Found!, Do You wish to Continue...", "Confirmation   ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        Check_Duplicate = True
                    Else
                        Check_Duplicate = False
                        Exit Function
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function AddQualification() As Boolean
        Try
            ' When Exit Function is reached before any assignment, the function returns False.
            If Check_Duplicate() = False Then Exit Function
            For i = intRowCount To dgv_Qualification.Rows.Count - 1
                ' Get_Qualification_Id reads the row at the current value of the shared field i,
                ' so it must be called inside this loop after i is set.
                Get_Qualification_Id()
                ' If intQ_ID is a numeric field, Nothing equals 0, so a row whose name was not
                ' found in Dt_FillQualification is skipped.
                If intQ_ID <> Nothing Then
                    ' Each row gets its own BCLCommonMaster and a fresh dataset, so one record is
                    ' inserted per call.
                    Using cMaster As BCLCommonMaster = New BCLCommonMaster(G_ConString, "EMP_Q", strDatabaseType, 1)
                        objDataSet = cMaster.GetNewMasterDS()
                        Dim objNewRow As DataRow
                        objNewRow = objDataSet.Tables("Master_info").NewRow
                        objNewRow.Item("employee_id") = intMaxEmpId
                        objNewRow.Item("class_id") = intQ_ID
                        objNewRow.Item("college_name") = Trim(IIf(IsDBNull(dgv_Qualification.Item("college_name", i).Value), "", dgv_Qualification.Item("college_name", i).Value.ToString.Trim))
                        ' DBNull marks become 0. Any other value is assigned as trimmed text and
                        ' converted to the column's type when it is stored in the DataRow.
                        objNewRow.Item("marks_obtained") = IIf(IsDBNull(dgv_Qualification.Item("marks_obtained", i).Value), 0, dgv_Qualification.Item("marks_obtained", i).Value.ToString.Trim)
                        objNewRow.Item("grade_obtained") = IIf(IsDBNull(dgv_Qualification.Item("grade_obtained", i).Value), "", dgv_Qualification.Item("grade_obtained", i).Value.ToString.Trim)
                        objNewRow.Item("passing_year") = IIf(IsDBNull(dgv_Qualification.Item("passing_year", i).Value), "", dgv_Qualification.Item("passing_year", i).Value.ToString.Trim)
                        objDataSet.Tables("Master_info").Rows.Add(objNewRow)

                        If cMaster.AddMaster(objDataSet, strDatabaseType) = False Then
                            Throw New Exception("Insert Qualification Failed")
                        End If
                        ' Set after each successful insert. A failure on a later row throws and
                        ' ends in the Catch block, which returns False.
                        AddQualification = True
                    End Using
                End If
            Next i
        Catch ex As Exception
            AddQualification = False
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function UpdateQualification() As Boolean
        Try
            If Check_Duplicate() = False Then Exit Function
            ' Unlike AddQualification, this loop covers every grid row, not only the rows added
            ' since New.
            For i = 0 To dgv_Qualification.Rows.Count - 1
                ' sno identifies the stored record to update. A DBNull sno becomes 0.
                intSno = IIf(IsDBNull(dgv_Qualification.Item("sno", i).Value), 0, dgv_Qualification.Item("sno", i).Value.ToString.Trim)

                Get_Qualification_Id()
                If intQ_ID <> Nothing Then
                    Using cMaster As BCLCommonMaster = New BCLCommonMaster(G_ConString, "EMP_Q", strDatabaseType, 1)
                        objDataSet = cMaster.GetNewMasterDS()
                        Dim objNewRow As DataRow
                        objNewRow = objDataSet.Tables("Master_info").NewRow
                        objNewRow.Item("employee_id") = intMaxEmpId
                        objNewRow.Item("class_id") = intQ_ID
                        objNewRow.Item("college_name") = IIf(IsDBNull(dgv_Qualification.Item("college_name", i).Value), "", dgv_Qualification.Item("college_name", i).Value.ToString.Trim)
                        objNewRow.Item("marks_obtained") = IIf(IsDBNull(dgv_Qualification.Item("marks_obtained", i).Value), 0, dgv_Qualification.Item("marks_obtained", i).Value.ToString.Trim)
                        objNewRow.Item("grade_obtained") = IIf(IsDBNull(dgv_Qualification.Item("grade_obtained", i).Value), "", dgv_Qualification.Item("grade_obtained", i).Value.ToString.Trim)
                        objNewRow.Item("passing_year") = IIf(IsDBNull(dgv_Qualification.Item("passing_year", i).Value), "", dgv_Qualification.Item("passing_year", i).Value.ToString.Trim)
                        ' sno is sent with the row so that UpdateMaster can find the existing
                        ' record.
                        objNewRow.Item("sno") = intSno
                        objDataSet.Tables("Master_info").Rows.Add(objNewRow)
                        If cMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then
                            Throw New Exception("Update Qualification Failed")
                        End If
                        UpdateQualification = True
                    End Using
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Sub Get_Qualification_Id()
        Dim strName As String
        Dim drRow As DataRow()
        Try
            strName = String.Empty
            ' The grid row is chosen by the shared field i, not by a parameter.
            strName = IIf(IsDBNull(dgv_Qualification.Item("class_name", i).Value), "", dgv_Qualification.Item("class_name", i).Value)
            drRow = Dt_FillQualification.Select("name='" & Replace(strName, "'", "''") & "'")
            If drRow.Length > 0 Then
                ' Only the first matching lookup row is used. An unmatched name sets intQ_ID to 0.
                intQ_ID = drRow(0)("id")
            Else
                intQ_ID = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_SaveE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveE.Click
        Try
            ' Mirrors btn_SaveQ_Click: blnNewExpreience leads to AddExperience and
            ' blnEditExpreience leads to UpdateExperience.
            If blnNewExpreience = True Then
                If AddExperience() = True Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf blnEditExpreience = True Then
                If UpdateExperience() = True Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            FillGrid_Experience()
            btn_NewE.Enabled = True
            btn_ModifyE.Enabled = True
            btn_RemoveE.Enabled = True
            btn_SaveE.Enabled = False
            blnNewExpreience = False
            blnEditExpreience = False
            intRowCount = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Function AddExperience() As Boolean
        Dim strexperience_company As String
        Try
            ' Starts at the row index stored by AddRow_Experience, so only the newly added rows
            ' are inserted.
            For i = intRowCount To dgv_Experience.Rows.Count - 1
                strexperience_company = IIf(IsDBNull(dgv_Experience.Item("previous_company", i).Value), "", dgv_Experience.Item("previous_company", i).Value.ToString.Trim)
                ' A row with an empty or whitespace-only previous company is skipped and nothing
                ' is saved for it.
                If strexperience_company.Trim.Length = 0 Then
                    Continue For
                End If
                Using cMaster As BCLCommonMaster = New BCLCommonMaster(G_ConString, "EMP_E", strDatabaseType, 1)
                    objDataSet = cMaster.GetNewMasterDS()
                    Dim objNewRow As DataRow
                    objNewRow = objDataSet.Tables("Master_info").NewRow
                    objNewRow.Item("employee_id") = intMaxEmpId
                    objNewRow.Item("previous_company") = IIf(IsDBNull(dgv_Experience.Item("previous_company", i).Value), "", dgv_Experience.Item("previous_company", i).Value.ToString.Trim)
                    objNewRow.Item("designation") = IIf(IsDBNull(dgv_Experience.Item("designation", i).Value), "", dgv_Experience.Item("designation", i).Value.ToString.Trim)
                    ' A DBNull experience or salary becomes 0. Any other value is stored as
                    ' trimmed text in the DataRow.
                    objNewRow.Item("total_exp") = IIf(IsDBNull(dgv_Experience.Item("total_exp", i).Value), 0, dgv_Experience.Item("total_exp", i).Value.ToString.Trim)
                    objNewRow.Item("annual_salary") = IIf(IsDBNull(dgv_Experience.Item("annual_salary", i).Value), 0, dgv_Experience.Item("annual_salary", i).Value.ToString.Trim)
                    objNewRow.Item("reason_resign") = IIf(IsDBNull(dgv_Experience.Item("reason_resign", i).Value), "", dgv_Experience.Item("reason_resign", i).Value.ToString.Trim)
                    objDataSet.Tables("Master_info").Rows.Add(objNewRow)
                    If cMaster.AddMaster(objDataSet, strDatabaseType) = False Then
                        Throw New Exception("Insert Experience Failed")
                    End If
                    AddExperience = True
                End Using
            Next i
        Catch ex As Exception
            AddExperience = False
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function UpdateExperience() As Boolean
        Dim strexperience_company As String
        Try
            ' Starts at intRowCount. After a save resets it to 0, this loop covers every row.
            For i = intRowCount To dgv_Experience.Rows.Count - 1
                intSno = IIf(IsDBNull(dgv_Experience.Item("sno", i).Value), 0, dgv_Experience.Item("sno", i).Value.ToString.Trim)
                strexperience_company = IIf(IsDBNull(dgv_Experience.Item("previous_company", i).Value), "", dgv_Experience.Item("previous_company", i).Value.ToString.Trim)
                If strexperience_company.Trim.Length = 0 Then
                    Continue For
                End If
                Using cMaster As BCLCommonMaster = New BCLCommonMaster(G_ConString, "EMP_E", strDatabaseType, 1)
                    objDataSet = cMaster.GetNewMasterDS()
                    Dim objNewRow As DataRow
                    objNewRow = objDataSet.Tables("Master_info").NewRow
                    objNewRow.Item("employee_id") = intMaxEmpId
                    objNewRow.Item("previous_company") = IIf(IsDBNull(dgv_Experience.Item("previous_company", i).Value), "", dgv_Experience.Item("previous_company", i).Value.ToString.Trim)
                    objNewRow.Item("designation") = IIf(IsDBNull(dgv_Experience.Item("designation", i).Value), "", dgv_Experience.Item("designation", i).Value.ToString.Trim)
                    objNewRow.Item("total_exp") = IIf(IsDBNull(dgv_Experience.Item("total_exp", i).Value), 0, dgv_Experience.Item("total_exp", i).Value.ToString.Trim)
                    objNewRow.Item("annual_salary") = IIf(IsDBNull(dgv_Experience.Item("annual_salary", i).Value), 0, dgv_Experience.Item("annual_salary", i).Value.ToString.Trim)
                    objNewRow.Item("reason_resign") = IIf(IsDBNull(dgv_Experience.Item("reason_resign", i).Value), "", dgv_Experience.Item("reason_resign", i).Value.ToString.Trim)
                    ' The sno read above is written into the row so that UpdateMaster can match
                    ' the stored record.
                    objNewRow.Item("sno") = intSno
                    objDataSet.Tables("Master_info").Rows.Add(objNewRow)
                    If cMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then
                        Throw New Exception("Update Experience Failed")
                    End If
                    UpdateExperience = True
                End Using
            Next i
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The decimal point is always accepted.
        If e.KeyChar = CChar(".") Then
            e.Handled = False
        Else
            ' Digits and control keys such as Backspace pass through. Setting Handled to True
            ' blocks any other key. Char.IsNumber also accepts Unicode numeric characters beyond
            ' 0–9.
            If Not (Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then e.Handled = True Else e.Handled = False
        End If
    End Sub
End Class
