' Handles the ESIC and bonus sections of the employee master form. ESIC data is read from and
' written to the EMP_ESIC master through BCLCommonMaster, with scheme-level values copied from the
' ESIC master for the employee in intMaxEmpId. Fill_Esic loads saved values into the controls,
' AddEsic inserts a record, UpdateEsic rewrites one, and Enable_Esic and Disable_Esic toggle
' editing. The bonus buttons form a Modify/Cancel then Save cycle: Modify sets blnBon and
' blnDataLoad, and Save chooses insert, update or delete from the applicable dropdown and a fresh
' existence check. Form-level fields such as Dt_GetEsic, objDataSet, blnBon and blnDataLoad carry
' state between these methods.
Imports BCLWorkforce
Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'ESIC Variables

#Region "ESIC"
    ''' <summary>
    ''' Returns True only when AddMaster succeeds. Any exception, including an empty ESIC lookup
    ''' that makes Rows(0) fail, is shown through ShowErrorMessage, and the function then ends with
    ''' its default False.
    ''' </summary>
    Public Function AddEsic() As Boolean
        Dim objRow As DataRow
        Dim strEsicStartDate As DateTime


        Try
            ' Scheme-level values (id, name, wage limit, rounding, active flag) are copied from
            ' the first row of this lookup; later rows are never read.
            Using objData = New BCLCommonMaster(m_Variable.G_ConString, "ESIC", strDatabaseType, 1)
                Dt_GetEsic = objData.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_info")
            End Using

            Using objData = New BCLCommonMaster(m_Variable.G_ConString, "EMP_ESIC", strDatabaseType, 1)

                ' The new row takes its columns from the blank Master_info table returned by
                ' GetNewMasterDS, which the Item assignments below fill by name.
                objDataSet = objData.GetNewMasterDS()
                objRow = objDataSet.Tables("Master_info").NewRow

                objRow.Item("emp_id") = intMaxEmpId
                objRow.Item("esic_id") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("esic_id")), 0, Dt_GetEsic.Rows(0).Item("esic_id"))


                objRow.Item("esic_name") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("esic_name")), "", Dt_GetEsic.Rows(0).Item("esic_name"))

                ' The start date is snapped to the first day of the picked month, e.g. a picker
                ' value on the 17th of a month stores the 1st of that month.
                strEsicStartDate = New Date(dtpEsicApp.Value.Year, dtpEsicApp.Value.Month, 1)
                objRow.Item("esic_start_date") = IIf(String.IsNullOrEmpty(strEsicStartDate), "1900-01-01", strEsicStartDate)
                ' Blank wage and contribution boxes are stored as 0; non-blank text is passed
                ' through as typed, so converting it to the column type is left to the data row.
                objRow.Item("ee_wages") = IIf(String.IsNullOrEmpty(txt_esicEewages.Text.Trim), 0, txt_esicEewages.Text.Trim)
                objRow.Item("er_wages") = IIf(String.IsNullOrEmpty(txt_esicErwages.Text.Trim), 0, txt_esicErwages.Text.Trim)
                objRow.Item("ee_contr") = IIf(String.IsNullOrEmpty(txt_empcontr.Text.Trim), 0, txt_empcontr.Text.Trim)
                objRow.Item("er_contr") = IIf(String.IsNullOrEmpty(txt_emplrcontr.Text.Trim), 0, txt_emplrcontr.Text.Trim)
                objRow.Item("esic_dispensary") = txt_esicDispencary.Text.Trim
                objRow.Item("esic_wageslimit") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("esic_wageslimit")), 0, Dt_GetEsic.Rows(0).Item("esic_wageslimit"))
                objRow.Item("roundoff_ee") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("roundoff_ee")), "", Dt_GetEsic.Rows(0).Item("roundoff_ee"))
                objRow.Item("roundoff_er") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("roundoff_er")), "", Dt_GetEsic.Rows(0).Item("roundoff_er"))
                objRow.Item("is_active") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("is_active")), 0, Dt_GetEsic.Rows(0).Item("is_active"))

                ' Creation stamps are set and modification stamps left null, which marks the row
                ' as newly inserted.
                objRow.Item("cdate") = Date.Now
                objRow.Item("mdate") = DBNull.Value
                objRow.Item("cuser") = m_Variable.intGlobalUserID

                objRow.Item("muser") = DBNull.Value
                objRow.Item("esi_alwd") = ddl_esicApplicable.Text.Trim
                objRow.Item("esi_no") = txt_esicno.Text.Trim

                objDataSet.Tables("Master_info").Rows.Add(objRow)
                ' A False result is turned into an exception so that the Catch reports it and
                ' AddEsic stays False.
                If (objData.AddMaster(objDataSet, strDatabaseType) = False) Then
                    Throw New Exception("Insert Failed ")
                End If

                AddEsic = True

            End Using

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Function
    ''' <summary>
    ''' Mirrors AddEsic but sends the row to UpdateMaster. It sets modification stamps and ValidUpto
    ''' instead of creation stamps, and reads the start date from dtEsiStart rather than the picker.
    ''' </summary>
    Public Function UpdateEsic() As Boolean
        Dim objRow As DataRow

        Try

            Using objData = New BCLCommonMaster(m_Variable.G_ConString, "ESIC", strDatabaseType, 1)
                Dt_GetEsic = objData.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_info")
            End Using

            Using objData = New BCLCommonMaster(m_Variable.G_ConString, "EMP_ESIC", strDatabaseType, 1)

                objDataSet = objData.GetNewMasterDS()
                objRow = objDataSet.Tables("Master_info").NewRow

                objRow.Item("emp_id") = intMaxEmpId
                objRow.Item("esic_id") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("esic_id")), 0, Dt_GetEsic.Rows(0).Item("esic_id"))

                objRow.Item("esic_name") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("esic_name")), "", Dt_GetEsic.Rows(0).Item("esic_name"))

                ' On update the start date is taken from dtEsiStart, which btn_saveEsic_Click sets
                ' to the first of the month picked in dtpEsicApp.
                objRow.Item("esic_start_date") = IIf(String.IsNullOrEmpty(dtEsiStart), "1900-01-01", dtEsiStart)
                objRow.Item("ee_wages") = IIf(String.IsNullOrEmpty(txt_esicEewages.Text.Trim), 0, txt_esicEewages.Text.Trim)
                objRow.Item("er_wages") = IIf(String.IsNullOrEmpty(txt_esicErwages.Text.Trim), 0, txt_esicErwages.Text.Trim)
                objRow.Item("ee_contr") = IIf(String.IsNullOrEmpty(txt_empcontr.Text.Trim), 0, txt_empcontr.Text.Trim)
                objRow.Item("er_contr") = IIf(String.IsNullOrEmpty(txt_emplrcontr.Text.Trim), 0, txt_emplrcontr.Text.Trim)
                objRow.Item("esic_dispensary") = txt_esicDispencary.Text.Trim
                objRow.Item("esic_wageslimit") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("esic_wageslimit")), 0, Dt_GetEsic.Rows(0).Item("esic_wageslimit"))
                objRow.Item("roundoff_ee") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("roundoff_ee")), "", Dt_GetEsic.Rows(0).Item("roundoff_ee"))
                objRow.Item("roundoff_er") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("roundoff_er")), "", Dt_GetEsic.Rows(0).Item("roundoff_er"))
                objRow.Item("is_active") = IIf(IsDBNull(Dt_GetEsic.Rows(0).Item("is_active")), 0, Dt_GetEsic.Rows(0).Item("is_active"))

                objRow.Item("mdate") = Date.Now
                objRow.Item("muser") = m_Variable.intGlobalUserID
                objRow.Item("esi_alwd") = ddl_esicApplicable.Text.Trim
                objRow.Item("esi_no") = txt_esicno.Text.Trim

                ' An empty dtEsiValidUpto is stored as 1900-01-01.
                objRow.Item("ValidUpto") = IIf(String.IsNullOrEmpty(dtEsiValidUpto), "1900-01-01", dtEsiValidUpto)

                objDataSet.Tables("Master_info").Rows.Add(objRow)
                If (objData.UpdateMaster(objDataSet, strDatabaseType) = False) Then
                    Throw New Exception("Insert Failed ")
                End If

                UpdateEsic = True

            End Using

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Function
    ''' <summary>
    ''' Copies the saved EMP_ESIC record into the ESIC controls. When the employee has no record,
    ''' the controls keep whatever they already show. Null dates fall back to 1900-01-01 and null
    ''' texts to blank.
    ''' </summary>
    Public Sub Fill_Esic()
        Try

            Using objData = New BCLCommonMaster(m_Variable.G_ConString, "EMP_ESIC", strDatabaseType, 1)
                Dt_Esic = objData.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_info")
            End Using

            If Dt_Esic.Rows.Count > 0 Then
                dtpEsicApp.Text = IIf(IsDBNull(Dt_Esic.Rows(0).Item("esic_start_date")), "1900-01-01", Dt_Esic.Rows(0).Item("esic_start_date"))
                txt_esicEewages.Text = IIf(IsDBNull(Dt_Esic.Rows(0).Item("ee_wages")), "", Dt_Esic.Rows(0).Item("ee_wages"))
                txt_esicErwages.Text = IIf(IsDBNull(Dt_Esic.Rows(0).Item("er_wages")), "", Dt_Esic.Rows(0).Item("er_wages"))
                txt_empcontr.Text = IIf(IsDBNull(Dt_Esic.Rows(0).Item("ee_contr")), "", Dt_Esic.Rows(0).Item("ee_contr"))
                txt_emplrcontr.Text = IIf(IsDBNull(Dt_Esic.Rows(0).Item("er_contr")), "", Dt_Esic.Rows(0).Item("er_contr"))
                txt_esicDispencary.Text = IIf(IsDBNull(Dt_Esic.Rows(0).Item("esic_dispensary")), "", Dt_Esic.Rows(0).Item("esic_dispensary"))
                ' The applicable flag and the ESI number come from Dt_SelectedEmployee, not from
                ' the EMP_ESIC row, so Dt_SelectedEmployee must already hold a row for this
                ' employee.
                ddl_esicApplicable.Text = IIf(IsDBNull(Dt_SelectedEmployee.Rows(0).Item("esi_alwd")), "", Dt_SelectedEmployee.Rows(0).Item("esi_alwd"))
                ' The label shows the stored esic_no followed by a slash, e.g. a value X shows as
                ' X/. It stays empty when the column is blank.
                lbl_esi.Text = IIf(Dt_Esic.Rows(0).Item("esic_no").ToString.Trim.Length = 0, "", Dt_Esic.Rows(0).Item("esic_no") & "/")
                txt_esicno.Text = IIf(IsDBNull(Dt_SelectedEmployee.Rows(0).Item("esi_no")), "", Dt_SelectedEmployee.Rows(0).Item("esi_no"))
                dtpEsicValidity.Text = IIf(IsDBNull(Dt_Esic.Rows(0).Item("ValidUpto")), "1900-01-01", Dt_Esic.Rows(0).Item("ValidUpto"))
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Changes are ignored until blnDataLoad is True. After that, Yes unlocks the ESIC fields and
    ''' any other value locks them.
    ''' </summary>
    Private Sub ddl_esicApplicable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_esicApplicable.SelectedIndexChanged
        If blnDataLoad = False Then Exit Sub
        If ddl_esicApplicable.SelectedValue = "Yes" Then
            Enable_Esic()
        Else
            Disable_Esic()
        End If
    End Sub
    ''' <summary>
    ''' Locks every ESIC entry field. The applicable dropdown itself is not touched, so its enabled
    ''' state is handled separately by the callers.
    ''' </summary>
    Public Sub Disable_Esic()
        txt_esicno.ReadOnly = True
        txt_esicEewages.ReadOnly = True
        txt_esicErwages.ReadOnly = True
        txt_empcontr.ReadOnly = True
        txt_emplrcontr.ReadOnly = True
        txt_esicDispencary.ReadOnly = True
        dtpEsicApp.Enabled = False
        dtpEsicValidity.Enabled = False
    End Sub
    ''' <summary>
    ''' Exact inverse of Disable_Esic over the same eight controls.
    ''' </summary>
    Public Sub Enable_Esic()
        txt_esicno.ReadOnly = False
        txt_esicEewages.ReadOnly = False
        txt_esicErwages.ReadOnly = False
        txt_empcontr.ReadOnly = False
        txt_emplrcontr.ReadOnly = False
        txt_esicDispencary.ReadOnly = False
        dtpEsicApp.Enabled = True
        dtpEsicValidity.Enabled = True
    End Sub
#End Region

    ''' <summary>
    ''' blnBon records whether the next save will insert (True, no bonus row loaded) or update
    ''' (False). Setting blnDataLoad here lets the dropdown change handlers react while editing.
    ''' </summary>
    Private Sub btn_modifyBonus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_modifyBonus.Click
        If Dt_Emp_Bonus.Rows.Count > 0 Then
            blnBon = False
        Else
            blnBon = True
        End If
        blnDataLoad = True
        ' The button toggles between Modify and Cancel by its own caption, so these strings must
        ' match exactly, including the ampersand.
        If btn_modifyBonus.Text = "&Modify" Then
            btn_modifyBonus.Text = "&Cancel"
            ddl_bonusApplicable.Enabled = True
            btn_saveBonus.Enabled = True
            If ddl_bonusApplicable.Text.Trim = "Yes" Then
                Enable_Bonus()

                ' Restores the dropdown to the saved bonus_alwd value when a bonus record is
                ' already loaded.
                If Dt_Emp_Bonus.Rows.Count > 0 Then
                    ddl_bonusApplicable.Text = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("bonus_alwd")), "", Dt_Emp_Bonus.Rows(0).Item("bonus_alwd"))
                End If

            End If
        Else
            ' Cancel discards edits by clearing the dropdown, reloading through Fill_Bonus and
            ' locking the fields again.
            btn_modifyBonus.Text = "&Modify"
            ddl_bonusApplicable.Text = ""
            ddl_bonusApplicable.Enabled = False
            btn_saveBonus.Enabled = False
            Call Fill_Bonus()
            Disable_Bonus()
        End If
    End Sub

    ''' <summary>
    ''' Validation failures and a rejected application date exit early, which leaves the Save button
    ''' and dropdown enabled so the user can correct the input and retry.
    ''' </summary>
    Private Sub btn_saveBonus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_saveBonus.Click
        Try
            If Not IsInvalidField(ddl_bonusApplicable, ep, "Bonus Applicable, Can't Blank", "Required ") Then Exit Sub

            If ddl_bonusApplicable.SelectedValue = "Yes" Then
                If Not IsInvalidField(ddl_bonusname, ep, "Bonus Name.., Can't Blank", "Required ") Then Exit Sub
            End If

            If ddl_bonusApplicable.Text.Trim = "Yes" Then
                ' blnBon is recomputed from the database here instead of relying on the value set
                ' by the Modify button.
                If IsAlreadyExistEmpCodePF("EMP_BONUS", intMaxEmpId.ToString, "") = True Then
                    blnBon = False
                Else
                    blnBon = True

                End If
                If blnBon = False Then
                    Dim dtApp As Date
                    ' When the picked month or year differs from the stored app_date, e.g. stored
                    ' in March and picked in April, Validate_AppDate must return an empty message
                    ' before saving continues. A change within the same month skips this check.
                    dtApp = Dt_Bonus.Rows(0).Item("app_date")
                    If dtApp.Month <> dpl_BonusDate.Value.Month Or dtApp.Year <> dpl_BonusDate.Value.Year Then
                        strShowMessage = Validate_AppDate(Val(Dt_Emp_Bonus.Rows(0).Item("bon_id").ToString), intMaxEmpId, Dt_Emp_Bonus.Rows(0).Item("bon_name").ToString, "BONUS", strDatabaseType)
                        If strShowMessage.Length > 0 Then
                            MessageBox.Show(strShowMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                End If

                If blnBon = True Then

                    If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, _
                              MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        If AddBonus() = True Then
                            MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, _
                               MessageBoxIcon.Information)
                            ' Marks the record as existing for later saves. The ElseIf branch
                            ' below is not reached during this click.
                            blnBon = False
                        End If
                    Else

                        ' Declining the insert clears both the dropdown and the bonus name.
                        ddl_bonusApplicable.Text = ""
                        ddl_bonusname.Text = ""
                    End If
                ElseIf blnBon = False Then
                    If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, _
                              MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        If UpdateBonus() = True Then
                            MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, _
                               MessageBoxIcon.Information)
                        End If
                    End If
                End If
            Else
                ' Any value other than Yes removes the bonus allowance through DeleteEmpAlw after
                ' confirmation, reusing the Update messages.
                If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, _
                          MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    DeleteEmpAlw("EMP_BONUS_DEL")
                    MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, _
                       MessageBoxIcon.Information)
                End If
            End If
            ' Every path that reaches here, confirmed or declined, returns the section to
            ' read-only view with freshly reloaded data.
            btn_saveBonus.Enabled = False
            btn_modifyBonus.Enabled = True
            btn_modifyBonus.Text = "&Modify"
            ddl_bonusApplicable.Enabled = False

            Call Fill_Bonus()
            Disable_Bonus()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
End Class
