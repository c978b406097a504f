' Handles the bonus and overtime sections of an employee master form. Bonus data is loaded from
' the employee's stored row into the controls, refilled from the bonus table when a bonus name is
' picked, and written back as one Master_info row through BCLCommonMaster, as either an insert or
' an update. Each write calls Get_BonusId first to set intBonId, and also reads the shared form
' state in intMaxEmpId, Dt_SelectedEmployee and intGlobalUserID. Overtime editing is toggled by a
' Modify/Cancel button. On save it validates the inputs, picks AddOt or UpdateOt depending on
' whether an EMP_OT record already exists for the employee, then reloads and locks the OT
' controls.
Imports BCLWorkforce
Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

#Region " Variable "

#Region "Common variable "
#End Region

#End Region

#Region "Bonus Detail"
    ''' <summary>
    ''' Builds an empty dataset schema from BCLCommonMaster, fills one row from the controls and
    ''' inserts it. It returns True only after AddMaster succeeds. Any exception is shown and the
    ''' function falls off its end, so the caller gets the Boolean default, False.
    ''' </summary>
    Public Function AddBonus() As Boolean
        Try
            Using objCommonMast As New BCLCommonMaster(G_ConString, "EMP_BONUS", strDatabaseType, 1)
                ' objDataSet is a form-level field, so this replaces whatever dataset it held
                ' before.
                objDataSet = objCommonMast.GetNewMasterDS()

                ' Must run before bon_id is written. If no bonus matches the typed name, intBonId
                ' keeps whatever value it had before.
                Call Get_BonusId()
                'add master Information 
                Dim objrowMast As DataRow
                objrowMast = objDataSet.Tables("Master_info").NewRow()
                objrowMast.Item("emp_id") = intMaxEmpId
                objrowMast.Item("bon_id") = intBonId
                objrowMast.Item("bon_name") = ddl_bonusname.Text.Trim
                objrowMast.Item("app_date") = IIf(String.IsNullOrEmpty(dpl_BonusDate.Value), "1900-01-01", dpl_BonusDate.Value)
                ' Val reads only the leading number, so "12abc" stores 12 and text with no leading
                ' digits stores 0.
                objrowMast.Item("min_workdays") = IIf(String.IsNullOrEmpty(txt_min.Text.Trim), 0, Val(txt_min.Text.Trim))
                objrowMast.Item("bon_calcmode") = IIf(String.IsNullOrEmpty(ddl_boncalc.Text.Trim), "No", ddl_boncalc.Text.Trim)
                ' Unlike the neighbouring numeric fields, this stores the trimmed text itself,
                ' without Val, so conversion is left to the column type.
                objrowMast.Item("if_perc") = IIf(String.IsNullOrEmpty(txt_enterval.Text.Trim), 0, txt_enterval.Text.Trim)
                objrowMast.Item("wages_bon") = IIf(String.IsNullOrEmpty(txt_wages.Text.Trim), 0, Val(txt_wages.Text.Trim))
                objrowMast.Item("max_bon_amnt") = IIf(String.IsNullOrEmpty(txt_bonamnt.Text.Trim), 0, Val(txt_bonamnt.Text.Trim))
                objrowMast.Item("bon_arrear") = IIf(chk_arrear.Checked = True, 1, 0)
                objrowMast.Item("cross_arrear") = IIf(chk_crsarrear.Checked = True, 1, 0)
                ' The bonus row copies the employee's active flag rather than keeping one of its
                ' own.
                objrowMast.Item("is_active") = Dt_SelectedEmployee.Rows(0).Item("is_active")
                objrowMast.Item("cdate") = Date.Now
                ' Modification fields stay null on insert. UpdateBonus fills them and never sets
                ' cdate or cuser.
                objrowMast.Item("mdate") = DBNull.Value
                objrowMast.Item("cuser") = intGlobalUserID
                objrowMast.Item("muser") = DBNull.Value
                objrowMast.Item("bonus_alwd") = ddl_bonusApplicable.Text.Trim
                ' The group id receives the same value as bon_id.
                objrowMast.Item("bonus_grp_id") = intBonId

                objDataSet.Tables("Master_info").Rows.Add(objrowMast)

                ' The Then branch is empty, so only a failed AddMaster acts, by throwing to the
                ' Catch below.
                If objCommonMast.AddMaster(objDataSet, strDatabaseType) Then
                Else
                    Throw New Exception("Insert Failed ")
                End If

                Return True
            End Using

        Catch ex As Exception

            ShowErrorMessage(ex)

        End Try
    End Function

    ''' <summary>
    ''' Finds the bonus by name in Dt_Bonus. Single quotes are doubled so a name containing an
    ''' apostrophe does not break the filter expression. Only the first match is used.
    ''' </summary>
    Public Sub Get_BonusId()
        Try
            Dim drBon() As DataRow = Dt_Bonus.Select("bon_name='" & ddl_bonusname.Text.Trim.Replace("'", "''") & "'")
            If drBon.Length > 0 Then
                intBonId = drBon(0).Item("bon_id")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same row shape as AddBonus but sends it through UpdateMaster. Here min_workdays,
    ''' wages_bon and max_bon_amnt are passed as raw trimmed text, not through Val. It returns True
    ''' only on success and otherwise falls through to the default, False.
    ''' </summary>
    Public Function UpdateBonus() As Boolean
        Try
            Using objCommonMast As New BCLCommonMaster(G_ConString, "EMP_BONUS", strDatabaseType, 1)
                objDataSet = objCommonMast.GetNewMasterDS()
                Get_BonusId()

                'add master Information 
                Dim objrowMast As DataRow
                objrowMast = objDataSet.Tables("Master_info").NewRow()

                objrowMast.Item("emp_id") = intMaxEmpId
                objrowMast.Item("bon_id") = intBonId
                objrowMast.Item("bon_name") = ddl_bonusname.Text.Trim
                objrowMast.Item("app_date") = IIf(String.IsNullOrEmpty(dpl_BonusDate.Value), "1900-01-01", dpl_BonusDate.Value)
                objrowMast.Item("min_workdays") = IIf(String.IsNullOrEmpty(txt_min.Text.Trim), 0, txt_min.Text.Trim)
                objrowMast.Item("bon_calcmode") = IIf(String.IsNullOrEmpty(ddl_boncalc.Text.Trim), "No", ddl_boncalc.Text.Trim)
                objrowMast.Item("if_perc") = IIf(String.IsNullOrEmpty(txt_enterval.Text.Trim), 0, txt_enterval.Text.Trim)
                objrowMast.Item("wages_bon") = IIf(String.IsNullOrEmpty(txt_wages.Text.Trim), 0, txt_wages.Text.Trim)
                objrowMast.Item("max_bon_amnt") = IIf(String.IsNullOrEmpty(txt_bonamnt.Text.Trim), 0, txt_bonamnt.Text.Trim)
                objrowMast.Item("bon_arrear") = IIf(chk_arrear.Checked = True, 1, 0)
                objrowMast.Item("cross_arrear") = IIf(chk_crsarrear.Checked = True, 1, 0)
                ' The active flag comes from the employee being edited, as on insert, so
                ' Dt_SelectedEmployee must hold at least one row.
                objrowMast.Item("is_active") = Dt_SelectedEmployee.Rows(0).Item("is_active")
                ' Stored as text from Date.Now.ToString(), whose format follows the current
                ' culture, whereas AddBonus stores cdate as a Date.
                objrowMast.Item("mdate") = Date.Now.ToString()
                objrowMast.Item("muser") = intGlobalUserID
                objrowMast.Item("bonus_alwd") = ddl_bonusApplicable.Text.Trim
                objrowMast.Item("bonus_grp_id") = intBonId
                objDataSet.Tables("Master_info").Rows.Add(objrowMast)

                If objCommonMast.UpdateMaster(objDataSet, strDatabaseType) Then
                Else
                    Throw New Exception("Insert Failed ")
                End If

                Return True
            End Using

        Catch ex As Exception

            ShowErrorMessage(ex)

        End Try
    End Function

    ''' <summary>
    ''' Choosing a bonus name reloads that bonus's default settings into the controls.
    ''' </summary>
    Private Sub ddl_bonusname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_bonusname.SelectedIndexChanged
        Try
            Call Get_Bonus_Setting()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the settings of the bonus with the chosen name from Dt_Bonus into the controls. Null
    ''' columns become empty text, the date becomes "1900-01-01" and check boxes end up unchecked.
    ''' It does nothing when no bonus has that name.
    ''' </summary>
    Public Sub Get_Bonus_Setting()
        Try
            Dim drBonus() As DataRow = Dt_Bonus.Select("bon_name='" & ddl_bonusname.Text.Trim.Replace("'", "''") & "'")

            If drBonus.Length = 0 Then Exit Sub
            dpl_BonusDate.Text = IIf(IsDBNull(drBonus(0).Item("app_date")), "1900-01-01", drBonus(0).Item("app_date"))
            txt_min.Text = IIf(IsDBNull(drBonus(0).Item("min_workdays")), "", drBonus(0).Item("min_workdays"))
            ddl_boncalc.Text = IIf(IsDBNull(drBonus(0).Item("bon_calcmode")), "", drBonus(0).Item("bon_calcmode"))
            txt_enterval.Text = IIf(IsDBNull(drBonus(0).Item("if_perc")), "", drBonus(0).Item("if_perc"))
            txt_wages.Text = IIf(IsDBNull(drBonus(0).Item("wages_bon")), "", drBonus(0).Item("wages_bon"))
            txt_bonamnt.Text = IIf(IsDBNull(drBonus(0).Item("max_bon_amnt")), "", drBonus(0).Item("max_bon_amnt"))
            ' The IIf result is converted to Boolean, so 0 unchecks the box and any nonzero value
            ' checks it.
            chk_arrear.Checked = IIf(IsDBNull(drBonus(0).Item("bon_arrrear")), 0, drBonus(0).Item("bon_arrrear"))
            chk_crsarrear.Checked = IIf(IsDBNull(drBonus(0).Item("cross_arrear")), 0, drBonus(0).Item("cross_arrear"))

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the employee's stored bonus through GetMaster, keyed by intMaxEmpId, keeps it in
    ''' Dt_Emp_Bonus and shows its first row. If no row comes back, the controls are left as they
    ''' were.
    ''' </summary>
    Public Sub Fill_Bonus()
        Try
            Using objBon As New BCLCommonMaster(G_ConString, "EMP_BONUS", strDatabaseType, 1)
                Dt_Emp_Bonus = objBon.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_info")
            End Using

            If Dt_Emp_Bonus.Rows.Count > 0 Then
                Dim drEmpBonsus() As DataRow
                drEmpBonsus = Dt_Bonus.Select("bon_id='" & Dt_Emp_Bonus.Rows(0).Item("bon_id") & "'")

                ' The applicable flag is set before the name. The detail fields come after the
                ' name, so if changing the name runs Get_Bonus_Setting, these lines still
                ' overwrite its values with the employee's own stored ones.
                ddl_bonusApplicable.Text = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("bonus_alwd")), "", Dt_Emp_Bonus.Rows(0).Item("bonus_alwd"))
                ddl_bonusname.Text = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("bon_name")), "", Dt_Emp_Bonus.Rows(0).Item("bon_name"))
                dpl_BonusDate.Text = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("app_date")), "1900-01-01", Dt_Emp_Bonus.Rows(0).Item("app_date"))
                txt_min.Text = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("min_workdays")), "", Dt_Emp_Bonus.Rows(0).Item("min_workdays"))
                ddl_boncalc.Text = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("bon_calcmode")), "", Dt_Emp_Bonus.Rows(0).Item("bon_calcmode"))
                txt_enterval.Text = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("if_perc")), "", Dt_Emp_Bonus.Rows(0).Item("if_perc"))
                txt_wages.Text = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("wages_bon")), "", Dt_Emp_Bonus.Rows(0).Item("wages_bon"))
                txt_bonamnt.Text = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("max_bon_amnt")), "", Dt_Emp_Bonus.Rows(0).Item("max_bon_amnt"))
                chk_arrear.Checked = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("bon_arrear")), 0, Dt_Emp_Bonus.Rows(0).Item("bon_arrear"))
                chk_crsarrear.Checked = IIf(IsDBNull(Dt_Emp_Bonus.Rows(0).Item("cross_arrear")), 0, Dt_Emp_Bonus.Rows(0).Item("cross_arrear"))
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ignored until blnDataLoad is True, which btn_modifyOt_Click sets. After that, "Yes" unlocks
    ''' the name dropdown and any other value locks all bonus inputs.
    ''' </summary>
    Private Sub ddl_bonusApplicable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_bonusApplicable.SelectedIndexChanged
        If blnDataLoad = False Then Exit Sub

        If ddl_bonusApplicable.SelectedValue = "Yes" Then
            Call Enable_Bonus()
        Else
            Call Disable_Bonus()
        End If
    End Sub

    ''' <summary>
    ''' Percentage mode clears the entered value, enables the wages box, shows the percent label and
    ''' switches the input to percentage entry. Any other mode clears both boxes, disables wages and
    ''' accepts integers only.
    ''' </summary>
    Private Sub ddl_boncalc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_boncalc.SelectedIndexChanged
        If ddl_boncalc.SelectedValue = "Percentage" Then
            txt_enterval.Text = ""
            txt_wages.Enabled = True
            txt_wages.Text = ""
            txt_wages.BackColor = Color.White
            txt_wages.ForeColor = Color.Black
            lbl_percentage.Visible = True
            txt_enterval.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Percentage_WithOut_UpDown
        Else

            txt_enterval.Text = ""
            txt_wages.Text = ""
            txt_wages.Enabled = False
            lbl_percentage.Visible = False
            txt_enterval.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Integer_WithOut_UpDown

        End If
    End Sub

    ''' <summary>
    ''' Locks every bonus input. Enable_Bonus below re-enables only the name dropdown, so the other
    ''' inputs keep their current state.
    ''' </summary>
    Public Sub Disable_Bonus()
        ddl_bonusname.Enabled = False
        ddl_boncalc.Enabled = False
        txt_min.ReadOnly = True
        txt_enterval.ReadOnly = True
        txt_wages.ReadOnly = True
        txt_bonamnt.ReadOnly = True
        chk_arrear.Enabled = False
        chk_crsarrear.Enabled = False
        dpl_BonusDate.Enabled = False
    End Sub

    Public Sub Enable_Bonus()
        ddl_bonusname.Enabled = True

    End Sub

#End Region

#Region "OT Details"

    ''' <summary>
    ''' The button caption acts as the mode. "&amp;Modify" unlocks OT editing, while "&amp;Cancel"
    ''' locks it again and reloads the stored OT data through Fill_Ot, discarding any edits.
    ''' </summary>
    Private Sub btn_modifyOt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_modifyOt.Click

        ' blnOt True means no OT row is loaded yet, so a save would be an insert. btn_saveOt_Click
        ' recomputes this from the database anyway.
        If Dt_Emp_Ot.Rows.Count > 0 Then
            blnOt = False
        Else
            blnOt = True
        End If

        ' Setting this flag also enables the bonus-applicable handler above.
        blnDataLoad = True
        If btn_modifyOt.Text = "&Modify" Then
            btn_modifyOt.Text = "&Cancel"
            ddl_otname.Enabled = True
            btn_saveOt.Enabled = True
            Grp_daysForOt.Enabled = True
        Else
            btn_modifyOt.Text = "&Modify"
            ddl_otname.Enabled = False
            btn_saveOt.Enabled = False
            Grp_daysForOt.Enabled = False
            Fill_Ot()
        End If
    End Sub

    ''' <summary>
    ''' "Yes" lets the user start editing. Any other value also turns off save and the OT name, so
    ''' no edit can stay open.
    ''' </summary>
    Private Sub ddl_OTApply_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_OTApply.SelectedIndexChanged
        If ddl_OTApply.SelectedValue = "Yes" Then
            btn_modifyOt.Enabled = True
        Else
            btn_modifyOt.Enabled = False
            btn_saveOt.Enabled = False
            ddl_otname.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: an OT name is given, a day basis is chosen, and for fixed days a
    ''' nonzero day count is entered. The first failure stops the save with a message.
    ''' </summary>
    Private Sub btn_saveOt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_saveOt.Click
        Try
            If Not ModGeneral.IsInvalidField(ddl_otname, ep, "OT Name.., Can't Blank", "Required ") Then
                Exit Sub
            End If
            If rbn_fxddays.Checked = False And rbn_calender.Checked = False Then
                MessageBox.Show("Please Select Days For OT Calc..", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                rbn_calender.Focus()
                Exit Sub
            End If
            If ddl_OTApply.SelectedValue = "Yes" And rbn_fxddays.Checked = True Then
                If Not ModGeneral.IsInvalidField(txt_fixedays, ep, "Please Enter Days For Calc..", "Required ") Then
                    Exit Sub
                End If
            End If
            If rbn_fxddays.Checked = True Then
                ' Compares text with an integer, so the text is converted to a number. "0" and
                ' "0.0" both count as zero, while non-numeric text throws and lands in the Catch.
                If txt_fixedays.Text = 0 Then
                    MessageBox.Show("Please Enter Days For Calc..", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txt_fixedays.Focus()
                    Exit Sub
                End If
            End If
            ' Whether a record exists for this employee in EMP_OT decides insert or update,
            ' overriding the flag set by the Modify button.
            If IsAlreadyExistEmpCodePF("EMP_OT", intMaxEmpId.ToString, "") Then
                blnOt = False
            Else
                blnOt = True
            End If
            ' A Yes answer runs AddOt when blnOt is True and UpdateOt when it is False. Success
            ' shows the result message.
            If blnOt Then
                If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddOt() = True Then
                        MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        blnOt = False
                    End If
                End If
            ElseIf Not blnOt Then
                If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If UpdateOt() = True Then
                        MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
            ' Runs even when the user answers No or the write fails, so every save attempt returns
            ' the OT section to read-only.
            btn_saveOt.Enabled = False
            btn_modifyOt.Enabled = True
            btn_modifyOt.Text = "&Modify"

            ' Reloads the stored OT data before locking, so the controls show what the database
            ' now holds.
            Fill_Ot()
            Disable_OT()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
