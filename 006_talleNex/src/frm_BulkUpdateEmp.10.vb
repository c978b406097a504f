' Writes one chosen value into every checked employee row of the grid on the active tab. Lookup
' fields are turned from a name into an id through cached DataTables, while dates and fixed
' choices are copied as text. UpdateBulkEmployee maps a field caption to a database column name
' and passes the employee id, column and value to BCLCommonMaster. The grid's editing-control
' handler sets up the cell editor for free-text fields. All of these read shared form state that
' must already be set elsewhere in the class: strFstFldNm, strSecFldNm, strGroupFieldDetail,
' strBulkGrpField, strFieldNm and blnLoad.
Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in this order: at least one row must be checked on the active grid, each
    ''' visible combo must have a selection, and the user must confirm. Only then are grid cells
    ''' edited. blnApplyClick goes back to False only when the method runs to its end.
    ''' </summary>
    Private Sub btn_ApplyAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ApplyAll.Click
        Try
            ''CHECK RECORD IS SELECTED OR NOT
            blnApplyClick = True
            ' Only the group tab validates dgv_EmpListGroup; every other tab validates
            ' dgv_EmpList.
            If TC_Filteration.SelectedTab.Equals(tp_Employee_Group) = True Then
                If Checked_Row(dgv_EmpListGroup) = False Then
                    MessageBox.Show("Please Select Record....", "Employee Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                If Checked_Row(dgv_EmpList) = False Then
                    MessageBox.Show("Please Select Record....", "Employee Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' A hidden combo is not required. A visible combo with no selection (-1) ends the
            ' click silently, with no message, unlike the unchecked-row case above.
            If ddl_FieldNameOfGroup.SelectedIndex = -1 And ddl_FieldNameOfGroup.Visible = True Then Exit Sub
            If ddl_GroupFieldDetail.SelectedIndex = -1 And ddl_GroupFieldDetail.Visible = True Then Exit Sub

            ' Answering No skips every write but still reaches the reset of blnApplyClick below.
            If MessageBox.Show("Are You Sure To Apply For All Employee....?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' This single id variable is reused across rows, and each lookup branch overwrites
                ' it before writing.
                Dim intGrdComboId As Integer = 0
                Dim FillDatarow(), FillDatarowNew() As DataRow
                ' The group branch below also requires strFstFldNm to be non-empty. This branch
                ' checks it per row instead, so an empty name skips every row.
                If TC_Filteration.SelectedTab.Equals(tp_Employee) = True Then

                    ''EMPLOYEE MASTER
                    For i As Integer = 0 To dgv_EmpList.Rows.Count - 1
                        ' A DBNull checkbox counts as unchecked (0). Any non-zero value marks the
                        ' row for writing.
                        intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", i).Value), 0, dgv_EmpList.Item("chk", i).Value)
                        If intRec = 0 Then Continue For
                        ' strFstFldNm is the grid column that receives the value. With no target
                        ' column there is nothing to write.
                        If strFstFldNm = String.Empty Then Continue For

                        ''GET COMBO ID
                        If strGroupFieldDetail.ToUpper = "COMPANY" Then
                            ' Single quotes are doubled so the DataTable.Select literal stays well
                            ' formed. For example, O'Neil becomes the filter company_nm='O''Neil'.
                            FillDatarow = Dt_Company.Select("company_nm='" & ddl_FieldNameOfGroup.Text.Trim.Replace("'", "''") & "'")
                            If FillDatarow.Length > 0 Then
                                intGrdComboId = FillDatarow(0)("id")
                            Else
                                ' When no cached row has that name, id 1 is written instead of
                                ' failing.
                                intGrdComboId = 1
                            End If
                            ' The grid cell gets the numeric id, not the displayed name.
                            dgv_EmpList.Item(strFstFldNm, i).Value = intGrdComboId

                        ElseIf strGroupFieldDetail.ToUpper = "DESIGNATION" Or strGroupFieldDetail.ToUpper = "BRANCH / LOCATION" Or strGroupFieldDetail.ToUpper = "DEPARTMENT" Or strGroupFieldDetail.ToUpper = "GRADE" Or strGroupFieldDetail.ToUpper = "BLOOD GROUP" Or strGroupFieldDetail.ToUpper = "RELIGION" Or strGroupFieldDetail.ToUpper = "SOCIAL STATUS" Or strGroupFieldDetail.ToUpper = "NATIONALITY" Then
                            If strGroupFieldDetail.ToUpper = "DESIGNATION" Then
                                FillDatarow = Dt_Designation.Select("name='" & ddl_FieldNameOfGroup.Text.Trim.Replace("'", "''") & "'")
                            ElseIf strGroupFieldDetail.ToUpper = "BRANCH / LOCATION" Then
                                FillDatarow = Dt_Branch.Select("name='" & ddl_FieldNameOfGroup.Text.Trim.Replace("'", "''") & "'")
                            ElseIf strGroupFieldDetail.ToUpper = "DEPARTMENT" Then
                                FillDatarow = Dt_Department.Select("name='" & ddl_FieldNameOfGroup.Text.Trim.Replace("'", "''") & "'")
                            ElseIf strGroupFieldDetail.ToUpper = "GRADE" Then
                                FillDatarow = Dt_Grade.Select("name='" & ddl_FieldNameOfGroup.Text.Trim.Replace("'", "''") & "'")
                            Else
                                FillDatarow = Dt_FillCombo.Select("name='" & ddl_FieldNameOfGroup.Text.Trim.Replace("'", "''") & "'")
                            End If
                            ' Same rule as for company: the first matching row's id is used,
                            ' otherwise 1.
                            If FillDatarow.Length > 0 Then
                                intGrdComboId = FillDatarow(0)("id")
                            Else
                                intGrdComboId = 1
                            End If
                            dgv_EmpList.Item(strFstFldNm, i).Value = intGrdComboId

                        ElseIf strGroupFieldDetail.ToUpper = "DATE OF BIRTH" Or strGroupFieldDetail.ToUpper = "JOINING DATE" Or strGroupFieldDetail.ToUpper = "CONFIRM DATE" Or strGroupFieldDetail.ToUpper = "RESIGNED DATE" Or strGroupFieldDetail.ToUpper = "LEFT DATE" Or strGroupFieldDetail.ToUpper = "MARRIAGE DATE" Or strGroupFieldDetail.ToUpper = "RETIRED DATE" Then
                            ' The column format makes the cell display day/month/year. The value
                            ' itself is the picker's Text string, so its shape follows the
                            ' picker's own format.
                            dgv_EmpList.Columns.Item(strFstFldNm).DefaultCellStyle.Format = "dd/MM/yyyy"
                            dgv_EmpList.Item(strFstFldNm, i).Value = dtp_FieldDate.Text
                            ' RefreshEdit and Refresh repaint the grid so the newly formatted date
                            ' shows at once.
                            dgv_EmpList.RefreshEdit()
                            dgv_EmpList.Refresh()
                        ElseIf strGroupFieldDetail.ToUpper = "GENDER" Or strGroupFieldDetail.ToUpper = "EMPLOYMENT TYPE" Or strGroupFieldDetail.ToUpper = "OT APPLICABLE" Or strGroupFieldDetail.ToUpper = "MARITAL STATUS" Or strGroupFieldDetail.ToUpper = "PHYSICAL STATUS" Or strGroupFieldDetail.ToUpper = "AUTOSHIFT APPLICABLE" Then
                            dgv_EmpList.Item(strFstFldNm, i).Value = ddl_FieldNameOfGroup.Text
                        End If
                        ' Commits the pending edit on every checked row. A field caption that
                        ' matches no branch writes nothing but still commits.
                        dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)

                    Next

                ElseIf TC_Filteration.SelectedTab.Equals(tp_Employee_Group) = True AndAlso strFstFldNm <> String.Empty Then

                    ''EMPLOYEE GROUP
                    ''CALCULATE FIELD ID
                    If ddl_GroupFieldDetail.SelectedIndex = -1 And ddl_GroupFieldDetail.Visible = True Then Exit Sub
                    ' On the group tab, as on the employee tab, only checked rows are written.
                    ' Checked_Row above only requires that at least one row is checked.
                    If strBulkGrpField.ToUpper = "EMPLOYEE GROUP" Or strBulkGrpField.ToUpper = "HOLIDAY GROUP" Then
                        ' Runs only for employee-group and holiday-group fields. Other group
                        ' fields fall through to the shift check or write nothing.
                        For i As Integer = 0 To dgv_EmpListGroup.Rows.Count - 1
                            intRec = IIf(IsDBNull(dgv_EmpListGroup.Item("chk", i).Value), 0, dgv_EmpListGroup.Item("chk", i).Value)
                            If intRec = 0 Then Continue For
                            ' The filter depends only on the combo text, so each pass finds the
                            ' same row and every checked employee gets the same id.
                            FillDatarow = Dt_FillCombo.Select("name='" & ddl_GroupFieldDetail.Text.Trim.Replace("'", "''") & "'")
                            ' Same fallback as the employee tab: no match writes id 1.
                            If FillDatarow.Length > 0 Then
                                intGrdComboId = FillDatarow(0)("id")
                            Else
                                intGrdComboId = 1
                            End If
                            dgv_EmpListGroup.Item(strFstFldNm, i).Value = intGrdComboId
                        Next
                    End If

                    ''SHIFT GROUP
                    If strBulkGrpField.ToUpper = "SHIFT GROUP" Then
                        ' The database column name shift_id is swapped for the grid's column
                        ' caption so the cell can be found. strSecFldNm is form state, so the swap
                        ' persists into later clicks.
                        If strSecFldNm = "shift_id" Then
                            strSecFldNm = "Shift Name"
                        End If

                        ' The shift name comes from ddl_FieldNameOfGroup, so a visible but empty
                        ' selection stops the shift write. Any ids written above in the same click
                        ' stay in the grid.
                        If ddl_FieldNameOfGroup.SelectedIndex = -1 And ddl_FieldNameOfGroup.Visible = True Then Exit Sub

                        For i As Integer = 0 To dgv_EmpListGroup.Rows.Count - 1
                            intRec = IIf(IsDBNull(dgv_EmpListGroup.Item("chk", i).Value), 0, dgv_EmpListGroup.Item("chk", i).Value)
                            If intRec = 0 Then Continue For
                            ' The shift name text is placed in the grid, not an id.
                            dgv_EmpListGroup.Item(strSecFldNm, i).Value = ddl_FieldNameOfGroup.Text
                            FillDatarowNew = Dt_ShiftMst.Select("name='" & ddl_FieldNameOfGroup.Text.Trim.Replace("'", "''") & "'")
                        Next
                    End If
                    ' One commit covers the current cell after both group loops.
                    dgv_EmpListGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                End If
            End If

            blnApplyClick = False

        Catch ex As Exception
            ' Any exception is shown to the user and swallowed, so the caller never sees a
            ' failure.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Translates a display caption into a column name, then asks BCLCommonMaster to update one
    ''' employee. strFldName is an Object so ids, dates or text can pass through. strColLstNm and
    ''' strLastFldName carry an optional second column and its value for paired first/last-name
    ''' fields.
    ''' </summary>
    Private Sub UpdateBulkEmployee(ByVal intEmpId As Integer, ByVal strColnNme As String, ByVal strFldName As Object, Optional ByVal strColLstNm As String = "", Optional ByVal strLastFldName As String = "")
        Try
            If TC_Filteration.SelectedTab.Equals(tp_Employee) = True Then
                ' A non-empty second caption means a two-column name update. Each pair is
                ' translated only when both captions match the expected pair. Otherwise both
                ' captions go through unchanged.
                If strColLstNm <> String.Empty Then
                    If strColnNme.ToUpper = "FIRST NAME" And strColLstNm.ToUpper = "LAST NAME" Then
                        strColnNme = "employee_fname" : strColLstNm = "employee_lname"
                    ElseIf strColnNme.ToUpper = "FATHER'S FIRST NAME" And strColLstNm.ToUpper = "FATHER'S LAST NAME" Then
                        strColnNme = "father_fname" : strColLstNm = "father_lname"
                    ElseIf strColnNme.ToUpper = "MOTHER'S FIRST NAME" And strColLstNm.ToUpper = "MOTHER'S LAST NAME" Then
                        strColnNme = "monther_fname" : strColLstNm = "monther_lname"
                    ElseIf strColnNme.ToUpper = "SPOUSE'S FIRST NAME" And strColLstNm.ToUpper = "SPOUSE'S LAST NAME" Then
                        strColnNme = "spouse_fname" : strColLstNm = "spouse_lname"
                    End If
                ElseIf strColLstNm = String.Empty Then
                    ' Single-column captions map to their column names, and a caption not listed
                    ' passes through unchanged. For example, "Ifsc Code" upper-cases to IFSC CODE
                    ' and becomes code_ifsc.
                    If strColnNme.ToUpper = "EMPLOYEE CODE" Then
                        strColnNme = "employee_code"
                    ElseIf strColnNme.ToUpper = "CARD NO" Then
                        strColnNme = "card_no"
                    ElseIf strColnNme.ToUpper = "RESIGN REASON" Then
                        strColnNme = "reason_resign"
                    ElseIf strColnNme.ToUpper = "BANK ACCOUNT NO" Then
                        strColnNme = "bank_account"
                    ElseIf strColnNme.ToUpper = "BANK NAME" Then
                        strColnNme = "bank_name"
                    ElseIf strColnNme.ToUpper = "BANK BRANCH NAME" Then
                        strColnNme = "bank_branch_name"
                    ElseIf strColnNme.ToUpper = "IFSC CODE" Then
                        strColnNme = "code_ifsc"
                    ElseIf strColnNme.ToUpper = "PHONE NO" Then
                        strColnNme = "res_phone_no"
                    ElseIf strColnNme.ToUpper = "MOBILE NO" Then
                        strColnNme = "res_mobile_no"
                    ElseIf strColnNme.ToUpper = "EXTENSION NO" Then
                        strColnNme = "extension_no"
                    ElseIf strColnNme.ToUpper = "EMERGENCY NO" Then
                        strColnNme = "Emergency_No"
                    ElseIf strColnNme.ToUpper = "EMAIL" Then
                        strColnNme = "email"
                    ElseIf strColnNme.ToUpper = "BIRTH PLACE" Then
                        strColnNme = "birth_Place"
                    ElseIf strColnNme.ToUpper = "BIRTH DATE" Then
                        strColnNme = "birth_date"
                    ElseIf strColnNme.ToUpper = "JOINING DATE" Then
                        strColnNme = "join_date"
                    ElseIf strColnNme.ToUpper = "CONFIRM DATE" Then
                        strColnNme = "confirm_date"
                    ElseIf strColnNme.ToUpper = "RESIGN DATE" Then
                        strColnNme = "resig_date"
                    ElseIf strColnNme.ToUpper = "LEFT DATE" Then
                        strColnNme = "left_date"
                    ElseIf strColnNme.ToUpper = "MARRIAGE DATE" Then
                        strColnNme = "Marriage_Date"
                    ElseIf strColnNme.ToUpper = "RETIRE DATE" Then
                        strColnNme = "retire_date"
                    ElseIf strColnNme.ToUpper = "EMPLOYMENT TYPE" Then
                        strColnNme = "employment_type"
                    ElseIf strColnNme.ToUpper = "OT APPLICABLE" Then
                        strColnNme = "ot_alwd"
                    ElseIf strColnNme.ToUpper = "AUTOSHIFT APPLICABLE" Then
                        strColnNme = "autoshift_alwd"
                    ElseIf strColnNme.ToUpper = "MARITAL STATUS" Then
                        strColnNme = "marital_status"
                    ElseIf strColnNme.ToUpper = "BLOOD GROUP" Then
                        strColnNme = "bloodgroup"
                    ElseIf strColnNme.ToUpper = "RELIGION" Then
                        strColnNme = "religion"
                    ElseIf strColnNme.ToUpper = "SOCIAL STATUS" Then
                        strColnNme = "social_status"
                    ElseIf strColnNme.ToUpper = "NATIONALITY" Then
                        strColnNme = "nationality"
                    ElseIf strColnNme.ToUpper = "PHYSICAL STATUS" Then
                        strColnNme = "Physical_status"
                    End If
                End If
            ElseIf TC_Filteration.SelectedTab.Equals(tp_Employee_Group) = True Then
                ' Both sides are upper-cased, so the match ignores case. A shift group update then
                ' also names shift_id as its second column.
                If strColnNme.ToUpper = "shift_groupid".ToUpper Then
                    strColLstNm = "shift_id"
                End If
            End If

            Dim blnFlag As Boolean
            ' The Using block disposes the master object after the single update call. strFstFldNm
            ' from form state is passed to its constructor along with the connection string and
            ' database type.
            Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, strFstFldNm, strDatabaseType, 1)
                blnFlag = obj.UpdateBulkEmployee(intEmpId, strColnNme, strFldName, strColLstNm, strLastFldName, strDatabaseType)
            End Using

        Catch ex As Exception
            ' Errors from the mapping or the update are shown in a message box and not rethrown.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs each time a dgv_EmpList cell enters edit mode. It does nothing while blnLoad is True,
    ''' so grid setup does not trigger editor customization.
    ''' </summary>
    Private Sub dgv_EmpList_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_EmpList.EditingControlShowing
        Try
            If blnLoad = True Then Exit Sub
            ' Only the listed free-text and date captions get a customized editor. Every other
            ' field keeps the grid's default editing control untouched.
            If Not (strFieldNm.ToUpper = "CARD NO" Or strFieldNm.ToUpper = "BANK ACCOUNT NO" Or strFieldNm.ToUpper = "RESIGN REASON" Or strFieldNm.ToUpper = "EMPLOYEE CODE" Or strFieldNm.ToUpper = "BANK BRANCH NAME" Or strFieldNm.ToUpper = "IFSC CODE" Or strFieldNm.ToUpper = "FIRST NAME" Or strFieldNm.ToUpper = "LAST NAME" Or strFieldNm.ToUpper = "BANK NAME" Or strFieldNm.ToUpper = "BIRTH PLACE" Or strFieldNm.ToUpper = "FATHER'S FIRST NAME" Or strFieldNm.ToUpper = "FATHER'S LAST NAME" Or strFieldNm.ToUpper = "MOTHER'S FIRST NAME" Or strFieldNm.ToUpper = "MOTHER'S LAST NAME" Or strFieldNm.ToUpper = "SPOUSE'S FIRST NAME" Or strFieldNm.ToUpper = "SPOUSE'S LAST NAME" Or strFieldNm.ToUpper = "PHONE NO" Or strFieldNm.ToUpper = "MOBILE NO" Or strFieldNm.ToUpper = "EXTENSION NO" Or strFieldNm.ToUpper = "EMERGENCY NO" Or strFieldNm.ToUpper = "BIRTH DATE" Or strFieldNm.ToUpper = "JOINING DATE" Or strFieldNm.ToUpper = "MARRIAGE DATE" Or strFieldNm.ToUpper = "CONFIRM DATE" Or strFieldNm.ToUpper = "RESIGN DATE" Or strFieldNm.ToUpper = "RETIRE DATE" Or strFieldNm.ToUpper = "LEFT DATE") Then
                Exit Sub
            End If

            Dim strColumnName As String = dgv_EmpList.Columns.Item(dgv_EmpList.CurrentCell.ColumnIndex).Name
            ' For date captions, DirectCast requires the editing control to be a DateTimePicker.
            ' If it is not, an InvalidCastException is raised and reported by the catch below.
            If strFieldNm.ToUpper = "BIRTH DATE" Or strFieldNm.ToUpper = "JOINING DATE" Or strFieldNm.ToUpper = "MARRIAGE DATE" Or strFieldNm.ToUpper = "CONFIRM DATE" Or strFieldNm.ToUpper = "RESIGN DATE" Or strFieldNm.ToUpper = "RETIRE DATE" Or strFieldNm.ToUpper = "LEFT DATE" Then
                dtp = New DateTimePicker()
                dtp.Format = DateTimePickerFormat.Custom
                dtp.CustomFormat = "dd/MM/yyyy"
                dtp = DirectCast(e.Control, DateTimePicker)
            Else
                ' For text captions the editing control must be a TextBox, or the catch reports
                ' the cast error.
                TxtBox = DirectCast(e.Control, TextBox)
                ' The grid reuses one editing TextBox across cells. Removing the handler before
                ' adding it keeps exactly one TextBox_KeyPress subscription instead of one more
                ' per edit.
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                ' Normal casing means typed characters are kept exactly as entered, with no upper-
                ' or lower-case conversion.
                TxtBox.CharacterCasing = CharacterCasing.Normal
                If strFieldNm.ToUpper = "CARD NO" Or strFieldNm.ToUpper = "BANK ACCOUNT NO" Or strFieldNm.ToUpper = "EMPLOYEE CODE" Or strFieldNm.ToUpper = "FIRST NAME" Or strFieldNm.ToUpper = "LAST NAME" Or strFieldNm.ToUpper = "FATHER'S FIRST NAME" Or strFieldNm.ToUpper = "FATHER'S LAST NAME" Or strFieldNm.ToUpper = "MOTHER'S FIRST NAME" Or strFieldNm.ToUpper = "MOTHER'S LAST NAME" Or strFieldNm.ToUpper = "SPOUSE'S FIRST NAME" Or strFieldNm.ToUpper = "SPOUSE'S LAST NAME" Or strFieldNm.ToUpper = "BANK NAME" Or strFieldNm.ToUpper = "BIRTH PLACE" Or strFieldNm.ToUpper = "PHONE NO" Or strFieldNm.ToUpper = "MOBILE NO" Or strFieldNm.ToUpper = "EMERGENCY NO" Then
                    ' Every text caption accepted above falls into one of these four groups. The
                    ' limit is reassigned on each edit, which replaces the one left by the
                    ' previous cell on the shared TextBox: 50 for codes, names and numbers, 100
                    ' for resign reason and bank branch, 30 for IFSC, 20 for extension.
                    TxtBox.MaxLength = 50
                ElseIf strFieldNm.ToUpper = "RESIGN REASON" Or strFieldNm.ToUpper = "BANK BRANCH NAME" Then
                    TxtBox.MaxLength = 100
                ElseIf strFieldNm.ToUpper = "IFSC CODE" Then
                    TxtBox.MaxLength = 30
                ElseIf strFieldNm.ToUpper = "EXTENSION NO" Then
                    TxtBox.MaxLength = 20
                End If
            End If


        Catch ex As Exception
            ' Cast or setup errors are shown to the user, and the cell keeps whatever editor state
            ' was reached.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
