' Maintains the nominee records of one employee: a grid lists existing nominees and a detail panel
' edits one at a time, including PF, ESIC and pension share percentages and optional guardian
' details. The form switches between a browse state and an edit state, driven by blnNew, blnEdit
' and the caption of btn_Exit. Load sets up the browse state and is called again after every save,
' delete or cancel to reset the form. Save runs CheckControl, then AddNominee or UpdateNominee;
' each of these builds one Master_info row and passes the dataset to BCLWorkforce.BCLCommonMaster.
' Delete and the duplicate-name check use the same class, keyed by the shared intSno and intEmpId
' fields.
Partial Public Class frm_EmpNomination
    Inherits System.Windows.Forms.Form


    Private Sub frm_EmpNomination_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' blnLoad stays True while the combos are filled, the grid is loaded and Enable_False
            ' runs. It is cleared only after that, so the whole setup counts as loading.
            blnLoad = True
            '***************Set Form Color Start
            Call ModTheme.Apply_theme(Me)
            '***************Set Form Color End
            btn_New.Enabled = True
            btn_Save.Enabled = False
            dgv_Nominee.Enabled = True
            btn_Exit.Text = "E&xit"

            ' The array has upper bound 1, so it holds two items. The same two item objects are
            ' added to both the nominee and guardian gender combos.
            Dim items1(1) As MTGCComboBoxItem

            items1(0) = New MTGCComboBoxItem("Male", "", "", "")
            items1(1) = New MTGCComboBoxItem("Female", "", "", "")

            ddl_Gender_N.Items.Clear()
            ddl_Gender_N.LoadingType = CustomComboBox.CaricamentoCombo.DropDown
            ddl_Gender_N.Items.AddRange(items1)
            ' SelectedIndex -1 leaves no gender chosen, so the gender checks in CheckControl apply
            ' until the user picks one.
            ddl_Gender_N.SelectedIndex = -1

            ddl_Gender_G.Items.Clear()
            ddl_Gender_G.LoadingType = CustomComboBox.CaricamentoCombo.DropDown
            ddl_Gender_G.Items.AddRange(items1)
            ddl_Gender_G.SelectedIndex = -1

            Dim items_Status(2) As MTGCComboBoxItem

            items_Status(0) = New MTGCComboBoxItem("Normal", "", "", "")
            items_Status(1) = New MTGCComboBoxItem("Minor", "", "", "")
            items_Status(2) = New MTGCComboBoxItem("Handicap", "", "", "")

            ddl_NomineeStatus.Items.Clear()
            ddl_NomineeStatus.LoadingType = CustomComboBox.CaricamentoCombo.DropDown
            ddl_NomineeStatus.Items.AddRange(items_Status)
            ' Unlike gender, the status combo starts on index 0, which is "Normal".
            ddl_NomineeStatus.SelectedIndex = 0

            ' Country, state and city data is fetched before the country combo is filled, and
            ' relationships are loaded before the grid.
            Call Get_CountryStateCity()
            Call Fill_CountryComboBox_DataTable()
            Call Fill_Relationship()

            Call Fill_Grid()
            lbl_EmpName.Text = strEmpName
            blnNew = False
            blnEdit = False

            ' The guardian group and all five check boxes start locked. New and Modify unlock the
            ' check boxes but not the guardian group.
            grp_GuardianDetails.Enabled = False
            chk_IsPf.Enabled = False
            chk_IsEsic.Enabled = False
            chk_IsPension.Enabled = False
            chk_IsActive.Enabled = False
            chk_IsNominee.Enabled = False

            ' Enable_False locks the form's inputs after the grid is filled. The button states
            ' below are set afterwards, so they override it.
            Call ModGeneral.Enable_False(Me)

            blnLoad = False

            ' Modify and Delete are offered only when the grid has at least one row.
            If dgv_Nominee.RowCount = 0 Then
                btn_Modify.Enabled = False
                btn_Delete.Enabled = False
            Else
                btn_Modify.Enabled = True
                btn_Delete.Enabled = True
            End If

            ' A "VIEW" call type overrides the button states set above and leaves the form
            ' read-only. The comparison is upper-cased, so "view" and "View" also match.
            If strCallType.ToUpper = "VIEW" Then
                btn_New.Enabled = False
                btn_Modify.Enabled = False
                btn_Save.Enabled = False
                btn_Delete.Enabled = False
                grp_Share.Enabled = False
            End If

            ' DropDownList style is applied last, so every combo accepts only its listed items.
            ddl_Gender_N.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Gender_G.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Relationship_N.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_NomineeStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Country_N.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_State_N.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_City_N.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Country_G.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_State_G.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_City_G.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            ' Paint draws the form border, and Resize invalidates the form so the border is
            ' redrawn at the new size.
            AddHandler Me.Paint, AddressOf Me.BorderPaint
            AddHandler Me.Resize, AddressOf Me.Invalidate
        Catch ex As Exception
            ' A setup exception is only shown to the user; the form keeps whatever state it had
            ' reached.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_New.Click
        Try
            ' blnNew True sends Save into the insert branch.
            blnNew = True
            blnEdit = False
            btn_New.Enabled = False
            btn_Delete.Enabled = False
            btn_Save.Enabled = True
            btn_Modify.Enabled = False

            ' Clear_Control and Enable_true act on the whole form, so the individual control
            ' settings below must come after them to take effect.
            ModGeneral.Clear_Control(Me)
            ModGeneral.Enable_true(Me)

            ' btn_Exit_Click reads this caption to choose between closing the form and cancelling
            ' the edit.
            btn_Exit.Text = "&Cancel"
            txt_Name_N.Focus()
            dgv_Nominee.Enabled = False
            chk_IsPf.Enabled = True
            chk_IsEsic.Enabled = True
            chk_IsPension.Enabled = True
            chk_IsActive.Enabled = True

            ' A new nominee starts active with no schemes ticked. Each share box is disabled to
            ' match its unticked check box.
            chk_IsActive.Checked = True

            chk_IsPf.Checked = False
            txt_SharePer_Pf.Enabled = False

            chk_IsEsic.Checked = False
            txt_SharePer_Esic.Enabled = False

            chk_IsPension.Checked = False
            txt_SharePer_Pension.Enabled = False
            ddl_NomineeStatus.SelectedIndex = 0

            ' Relationship defaults to its first entry, while the gender combos stay blank after
            ' Clear_Control.
            ddl_Relationship_N.SelectedIndex = 0

            chk_IsNominee.Enabled = True
            chk_IsNominee.Checked = False

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btn_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Modify.Click

        ' Modify needs a grid row whose details are already in the panel.
        If dgv_Nominee.Rows.Count <= 0 Then
            Exit Sub
        End If

        btn_Save.Enabled = True
        btn_Modify.Enabled = False
        btn_Delete.Enabled = False
        btn_New.Enabled = False
        ' The grid is disabled so a different row cannot be picked while editing.
        dgv_Nominee.Enabled = False

        ModGeneral.Enable_true(Me)
        btn_Exit.Text = "&Cancel"

        ' blnEdit True and blnNew False route Save into the update branch.
        blnLoad = False
        blnNew = False
        blnEdit = True

        chk_IsPf.Enabled = True
        chk_IsEsic.Enabled = True
        chk_IsPension.Enabled = True
        chk_IsActive.Enabled = True
        chk_IsNominee.Enabled = True


        ' Only schemes already ticked on the loaded record get an editable share box. IIf's Object
        ' result is converted back to Boolean.
        txt_SharePer_Pf.Enabled = IIf(chk_IsPf.Checked = True, True, False)
        txt_SharePer_Esic.Enabled = IIf(chk_IsEsic.Checked = True, True, False)
        txt_SharePer_Pension.Enabled = IIf(chk_IsPension.Checked = True, True, False)

    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        Try
            ' If CheckControl fails, it has already shown its own message or error, so Save just
            ' stops.
            If CheckControl() = False Then
                Exit Sub
            End If

            If blnNew = True Then
                ' Only Yes proceeds. No and Cancel both leave the form in edit mode unchanged.
                If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Save), _
                                    ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' AddNominee shows its own error text, so a False result adds no further
                    ' message here.
                    If AddNominee() Then
                        MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Save), _
                                     ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Call Fill_Grid()

                        dgv_Nominee.Focus()
                        ' Re-running Load restores the browse state, button states and the Exit
                        ' caption.
                        frm_EmpNomination_Load(sender, e)
                    End If
                    Exit Sub
                End If
            ElseIf blnNew = False Then
                If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Update), _
                                 ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    If UpdateNominee() = True Then
                        MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Update), _
                                        ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Call Fill_Grid()

                        dgv_Nominee.Focus()
                        frm_EmpNomination_Load(sender, e)

                    Else
                        ' UpdateNominee has already shown any exception message before this
                        ' generic error.
                        MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        Try
            If dgv_Nominee.RowCount = 0 Then
                Exit Sub
            End If
            ' Only Yes deletes. No closes the dialog without deleting.
            If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Delete), _
                                ModGeneral.GetCaption(m_Variable.Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' The "NOMINATION" key selects the master handled by this instance. The record is
                ' identified by intSno, with today's date and 0 as further arguments.
                Using bclMaster As BCLWorkforce.BCLCommonMaster = New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, _
                                                                                         "NOMINATION", _
                                                                                         strDatabaseType, 1)

                    bclMaster.DeleteMaster(intSno, System.DateTime.Now.Date, 0, strDatabaseType)


                End Using
            End If

            ' The grid refresh and form reset run whether or not the delete was confirmed.
            Fill_Grid()

            dgv_Nominee.Focus()
            frm_EmpNomination_Load(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' The caption set by New and Modify serves as the mode flag: "E&xit" closes the form and
        ' "&Cancel" abandons the edit.
        If btn_Exit.Text.ToUpper = "E&XIT" Then
            Me.Close()
        ElseIf btn_Exit.Text.ToUpper = "&CANCEL" Then
            ' Load restores the browse state first, then the detail controls are cleared.
            frm_EmpNomination_Load(sender, e)
            ModGeneral.Clear_Control(Me)

            dgv_Nominee.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each Exit Function returns Boolean's default
    ''' False.
    ''' </summary>
    Public Function CheckControl() As Boolean

        ' ep is the error provider that IsInvalidField is given for flagging a control.
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

        ' Validation stops at the first field for which IsInvalidField returns False.
        If Not ModGeneral.IsInvalidField(txt_Name_N, ep, "Nominee Name is Required !", "Require!") Then
            Exit Function
        End If

        txt_Name_N.Focus()

        If Not ModGeneral.IsInvalidField(ddl_Relationship_N, ep, "Please Select Relationship !", "Relationship Can't be blank") Then
            Exit Function
        End If

        ddl_Relationship_N.Focus()

        If Not ModGeneral.IsInvalidField(ddl_Gender_N, ep, "Please Select Nominee Gender !", "Gender Can't be blank") Then
            Exit Function
        End If

        ddl_Gender_N.Focus()

        ' Guardian name and gender are checked only while the guardian group is enabled.
        If grp_GuardianDetails.Enabled Then

            If Not ModGeneral.IsInvalidField(txt_Name_G, ep, "Guardian Name is Required !", "Require!") Then
                Exit Function
            End If

            txt_Name_G.Focus()

            If Not ModGeneral.IsInvalidField(ddl_Gender_G, ep, "Please Select Guardian Gender !", "Gender Can't be blank") Then
                Exit Function
            End If

            ddl_Gender_G.Focus()

        End If

        ' The duplicate check runs only after all required fields pass. It checks the trimmed
        ' nominee name for this employee.
        If IsAlreadyExistCommonMaster(txt_Name_N.Text.Trim(), intEmpId.ToString()) = True Then

            Call MessageBox.Show("Please Check, Name Already Exists...", _
                                        "Duplicate Nominee Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_Name_N.Focus()

            Exit Function
        End If

        ' Val turns blank or non-numeric text into 0. For example, PF "0" with ESIC and pension
        ' blank is rejected when the nominee box is ticked. The same values pass when it is
        ' unticked.
        If Val(txt_SharePer_Pf.Text.Trim) = 0 And _
            Val(txt_SharePer_Esic.Text.Trim) = 0 And _
            Val(txt_SharePer_Pension.Text.Trim) = 0 And _
            chk_IsNominee.Checked = True Then
            Call MessageBox.Show("Please Check, min. one share % require !, ", _
                                       "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
            grp_Share.Focus()
            Exit Function
        End If

        ' E-mail addresses are validated only when something is entered. A blank address is
        ' accepted.
        If txt_Email_N.Text.Trim.Length > 0 Then
            If ModGeneral.ValidateEmail(txt_Email_N, "") = False Then
                Exit Function
            End If
        End If

        If txt_Email_G.Text.Trim.Length > 0 Then
            If ModGeneral.ValidateEmail(txt_Email_G, "") = False Then
                Exit Function
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Delegates the name check to BCLCommonMaster, using the current nominee name, intEmpId and
    ''' intSno.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal NomineeNm As String, ByVal strcompcode As String) As Boolean


        ' Check duplicate 
        If blnNew = True Then
            ' For a new entry the shared intSno is set to 0 before the check. This also changes
            ' the value later used by delete and update.
            intSno = 0
        End If


        Using bclCommMaster As BCLWorkforce.BCLCommonMaster = New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "NOMINATION", strDatabaseType, 1)
            ' DateTime.MinValue is passed as the date argument.
            Dim Is_already_exist As Boolean = bclCommMaster.IsAlreadyMasterName(txt_Name_N.Text.Trim(), intEmpId, intSno, strDatabaseType, DateTime.MinValue)
            Return Is_already_exist
        End Using

    End Function

    ''' <summary>
    ''' Returns True only when AddMaster succeeds. Any exception, including the one thrown below, is
    ''' shown, and the function then falls through to return the default False.
    ''' </summary>
    Public Function AddNominee() As Boolean
        Try

            Get_MasterId_CSC_N()
            Get_MasterId_CSC_G()

            Using bclFG As BCLWorkforce.BCLCommonMaster = New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "NOMINEE_ADD", strDatabaseType, 1)

                ' Each call replaces the shared objDataSet with a fresh, empty schema and adds
                ' exactly one row to Master_info.
                objDataSet = bclFG.GetNewMasterDS()

                Dim drMaster As System.Data.DataRow
                drMaster = objDataSet.Tables("Master_info").NewRow()

                drMaster("emp_id") = intEmpId

                ' app_date takes the picker's displayed text, while dob takes the picker's Value
                ' truncated to the date.
                drMaster("app_date") = dtp_ApplicableDate.Text.Trim
                drMaster("name_n") = txt_Name_N.Text.Trim
                drMaster("gender_n") = ddl_Gender_N.Text.Trim
                drMaster("dob") = CDate(dtp_DOB_N.Value.Date)

                drMaster("relationship_id") = intRelationship

                drMaster("add_n") = txt_Address_N.Text.Trim
                drMaster("country_id_n") = intCountryId_n
                drMaster("state_id_n") = intStateId_n
                drMaster("city_id_n") = intCityId_n
                drMaster("pin_code_n") = txt_Pincode_N.Text.Trim
                drMaster("phone_no_n") = txt_Phone_N.Text.Trim
                drMaster("email_n") = txt_Email_N.Text.Trim
                drMaster("status") = ddl_NomineeStatus.Text.Trim
                drMaster("name_g") = txt_Name_G.Text.Trim
                drMaster("gender_g") = ddl_Gender_G.Text.Trim

                drMaster("add_g") = txt_Address_G.Text.Trim
                drMaster("country_id_g") = intCountryId_g
                drMaster("state_id_g") = intStateId_g
                drMaster("city_id_g") = intCityId_g
                drMaster("pin_code_g") = txt_Pincode_G.Text.Trim
                drMaster("phone_no_g") = txt_Phone_G.Text.Trim
                drMaster("email_g") = txt_Email_G.Text.Trim
                drMaster("is_pf") = IIf(chk_IsPf.Checked = True, 1, 0)
                ' Only an empty share box is replaced by 0; otherwise the raw text is stored. For
                ' example, "" becomes 0 and "50" stays "50".
                drMaster("pf_per") = IIf(String.IsNullOrEmpty(txt_SharePer_Pf.Text), 0, txt_SharePer_Pf.Text)
                drMaster("is_esic") = IIf(chk_IsEsic.Checked = True, 1, 0)
                drMaster("esic_per") = IIf(String.IsNullOrEmpty(txt_SharePer_Esic.Text), 0, txt_SharePer_Esic.Text)
                drMaster("is_pension") = IIf(chk_IsPension.Checked = True, 1, 0)
                drMaster("pension_per") = IIf(String.IsNullOrEmpty(txt_SharePer_Pension.Text), 0, txt_SharePer_Pension.Text)
                drMaster("is_active") = IIf(chk_IsActive.Checked = True, 1, 0)

                ' On insert, the creation time and user are set now, and the modification fields
                ' are left as DBNull.
                drMaster("cdate") = DateTime.Now
                drMaster("mdate") = DBNull.Value
                drMaster("cuser") = m_Variable.intGlobalUserID
                drMaster("muser") = DBNull.Value
                drMaster("remarks") = txt_Remarks.Text.Trim
                drMaster("is_nominee") = IIf(chk_IsNominee.Checked = True, 1, 0)

                objDataSet.Tables("Master_info").Rows.Add(drMaster)

                ' A False result is turned into an exception so it reaches the same Catch and
                ' message.
                If bclFG.AddMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert Nomination Master Failed")
                End If

                Return True
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds the same row as AddNominee but adds sno to identify the record and calls
    ''' UpdateMaster. It returns False after showing any exception.
    ''' </summary>
    Public Function UpdateNominee() As Boolean
        Try

            Get_MasterId_CSC_N()
            Get_MasterId_CSC_G()

            Using bclFG As BCLWorkforce.BCLCommonMaster = New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "NOMINEE_ADD", strDatabaseType, 1)

                objDataSet = bclFG.GetNewMasterDS()

                Dim drMaster As System.Data.DataRow
                drMaster = objDataSet.Tables("Master_info").NewRow()

                ' sno selects which nomination record UpdateMaster changes.
                drMaster("sno") = intSno
                drMaster("emp_id") = intEmpId

                drMaster("app_date") = dtp_ApplicableDate.Text.Trim
                drMaster("name_n") = txt_Name_N.Text.Trim
                drMaster("gender_n") = ddl_Gender_N.Text
                drMaster("dob") = CDate(dtp_DOB_N.Value.Date)

                drMaster("relationship_id") = intRelationship

                drMaster("add_n") = txt_Address_N.Text.Trim
                drMaster("country_id_n") = intCountryId_n
                drMaster("state_id_n") = intStateId_n
                drMaster("city_id_n") = intCityId_n
                drMaster("pin_code_n") = txt_Pincode_N.Text.Trim
                drMaster("phone_no_n") = txt_Phone_N.Text.Trim
                drMaster("email_n") = txt_Email_N.Text.Trim
                drMaster("status") = ddl_NomineeStatus.Text
                drMaster("name_g") = txt_Name_G.Text.Trim
                drMaster("gender_g") = ddl_Gender_G.Text

                drMaster("add_g") = txt_Address_G.Text.Trim
                drMaster("country_id_g") = intCountryId_g
                drMaster("state_id_g") = intStateId_g
                drMaster("city_id_g") = intCityId_g
                drMaster("pin_code_g") = txt_Pincode_G.Text.Trim
                drMaster("phone_no_g") = txt_Phone_G.Text.Trim
                drMaster("email_g") = txt_Email_G.Text.Trim
                drMaster("is_pf") = IIf(chk_IsPf.Checked = True, 1, 0)
                drMaster("pf_per") = IIf(String.IsNullOrEmpty(txt_SharePer_Pf.Text), 0, txt_SharePer_Pf.Text)
                drMaster("is_esic") = IIf(chk_IsEsic.Checked = True, 1, 0)
                drMaster("esic_per") = IIf(String.IsNullOrEmpty(txt_SharePer_Esic.Text), 0, txt_SharePer_Esic.Text)
                drMaster("is_pension") = IIf(chk_IsPension.Checked = True, 1, 0)
                drMaster("pension_per") = IIf(String.IsNullOrEmpty(txt_SharePer_Pension.Text), 0, txt_SharePer_Pension.Text)
                drMaster("is_active") = IIf(chk_IsActive.Checked = True, 1, 0)

                ' Creation date and user are copied from the date_Applicable and int_cuser fields,
                ' while mdate and muser take the current time and user.
                drMaster("cdate") = date_Applicable
                drMaster("mdate") = DateTime.Now
                drMaster("cuser") = int_cuser
                drMaster("muser") = m_Variable.intGlobalUserID
                drMaster("remarks") = txt_Remarks.Text.Trim
                drMaster("is_nominee") = IIf(chk_IsNominee.Checked = True, 1, 0)

                objDataSet.Tables("Master_info").Rows.Add(drMaster)

                ' As in AddNominee, a failed update is raised as an exception and caught below.
                If bclFG.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update Nomination Master Failed")
                End If

                Return True
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Fetches the highest nomination sno through the "NOMINATION_MAX_SNO" key. On an exception it
    ''' shows the message and returns Integer's default 0.
    ''' </summary>
    Public Function LoadMaxNomination_Sno() As Integer
        Using bclCostingMaint As BCLWorkforce.BCLCommonMaster = New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "NOMINATION_MAX_SNO", strDatabaseType, 1)

            Try
                Dim intmaxId As Integer = bclCostingMaint.GetMaxMasterID(strDatabaseType)
                Return intmaxId

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

End Class
