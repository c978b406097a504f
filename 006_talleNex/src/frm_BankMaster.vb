''' <summary>
''' A WinForms dialog that creates, edits or shows one bank master record. The constructor only
''' stores the call mode, the selected record's table and the database type. Load then fetches one
''' combined country/state/city table and splits it by tag_type into the three combo sources. It
''' then branches on the mode, using blnLoad to keep the cascading combo handlers quiet during
''' setup. Save runs CheckControl, then AddBankMaster or UpdateBankMaster. Both first call
''' Get_Master_Id to turn the combo text into ids, then build a single row for BCLCommonMaster.
''' </summary>
Public Class frm_BankMaster

    ''' <summary>
    ''' strCallType is compared upper-cased with "NEW", "MODIFY" and "VIEW" in Load. strNewText
    ''' pre-fills the bank name in NEW mode. strDatabaseType is passed to every BCLCommonMaster
    ''' call.
    ''' </summary>
    Private strCallType, strFormName, strNewText, strDatabaseType As String
    ''' <summary>
    ''' intBankId comes from the constructor, is refreshed by LoadMaxBankID in NEW mode, and is read
    ''' again at insert time. The three location ids are written by the combo handlers (0 when no
    ''' name matches) and by Get_Master_Id (-1 when a level cannot be resolved).
    ''' </summary>
    Private intBankId, int_cuser, intCountryId, intStateId, intCityId As Integer
    ''' <summary>
    ''' While blnLoad is True, both SelectedIndexChanged handlers return at once, so filling the
    ''' combos does not start the cascade. Invalidate repaints only while blnSizeChange is False.
    ''' </summary>
    Private blnNew, blnEdit, blnLoad, blnSizeChange As Boolean
    Private date_cdate As DateTime
    ''' <summary>
    ''' Only the MODIFY and VIEW paths read row 0 of this table: Fill_Data for field values and
    ''' UpdateBankMaster for the original cdate and cuser. In NEW mode it may be Nothing.
    ''' </summary>
    Private Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' All fill methods and both combo handlers share the DefaultView.RowFilter of this table and
    ''' overwrite it. Each derived table is therefore copied with ToTable right after its filter is
    ''' set.
    ''' </summary>
    Private Dt_CountryStateCity As New DataTable
    Private Dt_Country, Dt_State, Dt_City As New DataTable
    Private objDataSet As DataSet

#Region "Form Event"

    ''' <summary>
    ''' Posting WM_NCLBUTTONDOWN with HT_CAPTION makes Windows act as if the title bar was pressed,
    ''' which starts a window move. The header drag handler relies on this.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    ''' <summary>
    ''' The order matters here. blnLoad is set first, and the combined table is loaded before any
    ''' combo is filled. In MODIFY, blnLoad is cleared before Fill_Data, so any selection change
    ''' raised by setting combo text runs the cascade handlers. In VIEW, it stays True until after
    ''' Fill_Data.
    ''' </summary>
    Private Sub frm_BankMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            Call ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)

            Call Get_CountryStateCity() 'fill datatable

            Call Fill_CountryComboBox_DataTable() 'fill Country master combo

            If strCallType.ToUpper = "NEW" Then
                blnNew = True : blnEdit = False
                Call ModGeneral.Clear_Control(Me)
                ' This id is used by the duplicate-name checks in CheckControl before the record
                ' exists. AddBankMaster asks for the max id again when it actually inserts.
                intBankId = LoadMaxBankID()
                txt_BankName.Text = strNewText
                txt_BankName.Focus()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                ' Unlike NEW, both lower combos get every STATE and CITY row here, whatever the
                ' parent. This lets the stored values appear before any country is chosen.
                Call Fill_StateComboBox_DataTable()
                Call Fill_CityComboBox_DataTable()
                blnLoad = False
                Call Fill_Data()
                blnNew = False : blnEdit = True
                txt_BankName.Focus()
            ElseIf strCallType.ToUpper = "VIEW" Then
                Call Fill_StateComboBox_DataTable()
                Call Fill_CityComboBox_DataTable()
                Call Fill_Data()
                ' The controls are disabled, and the Save button and the active check box are also
                ' switched off explicitly.
                Call ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
                chk_IsActive.Enabled = False
            End If
            ' Cleared after every branch, so later user changes in the combos drive the cascade.
            blnLoad = False

            ' In wizard mode, the border and resize handlers are not attached and Save and Exit
            ' are hidden. Otherwise, Paint draws the border and Resize forces a full repaint.
            If m_Variable.blnWizardOn = False Then
                AddHandler Me.Paint, AddressOf BorderPaint 'add event for border paint
                AddHandler Me.Resize, AddressOf Invalidate 'add event for form resizing
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If

            '------Change DropDownList style-----
            ddl_Country.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_State.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_City.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            '------------------------------------
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Validation runs first, and any failure leaves the form open. In NEW mode, a Yes on the
    ''' confirmation leads to an insert, then a success message and close. In edit mode, the wizard
    ''' skips both the confirmation and the success message but still closes after a successful
    ''' update. A failed update shows a generic error after the message UpdateBankMaster already
    ''' gave. When neither blnNew nor blnEdit is set, nothing happens.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then Exit Sub

            If blnNew Then
                If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddBankMaster() Then
                        MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Save), ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
            ElseIf blnEdit Then
                ' The wizard branch is empty, so the update goes ahead without asking.
                If m_Variable.blnWizardOn = True Then
                Else
                    If MessageBox.Show(ModGeneral.ConfirmationMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                End If
                If UpdateBankMaster() Then
                    If m_Variable.blnWizardOn = False Then MessageBox.Show(ModGeneral.ResultMessage(m_Variable.MessageBoxMessage.Update), ModGeneral.GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies row 0 of the selected table into the controls and does nothing when the table has no
    ''' rows. A missing column or a failed conversion ends the copy at that field, and the error
    ''' text is shown.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                'Populating the combos and Text property
                txt_BankName.Text = (Dt_SelectedMaster.Rows(0).Item("bank_name"))
                txt_DisplayName.Text = Dt_SelectedMaster.Rows(0).Item("disp_name").ToString
                txt_IfscCode.Text = Dt_SelectedMaster.Rows(0).Item("ifsc_code").ToString
                txt_IfscCode.Text = Dt_SelectedMaster.Rows(0).Item("ifsc_code").ToString
                txt_AccoutNo.Text = Dt_SelectedMaster.Rows(0).Item("account_no").ToString
                txt_BankAdd.Text = Dt_SelectedMaster.Rows(0).Item("bank_add").ToString

                'Country
                ddl_Country.Text = Dt_SelectedMaster.Rows(0).Item("country_id").ToString
                ddl_State.Text = Dt_SelectedMaster.Rows(0).Item("state_id").ToString

                'City
                ddl_City.Text = Dt_SelectedMaster.Rows(0).Item("city_id").ToString
                txt_Pincode.Text = Dt_SelectedMaster.Rows(0).Item("pin_code").ToString

                txt_BankPhone.Text = Dt_SelectedMaster.Rows(0).Item("bank_phone_no").ToString
                txt_BankEmail.Text = Dt_SelectedMaster.Rows(0).Item("bank_email").ToString
                txt_Website.Text = Dt_SelectedMaster.Rows(0).Item("bank_website").ToString

                txt_ContactPerson.Text = Dt_SelectedMaster.Rows(0).Item("contact_name").ToString
                txt_ContactAddr.Text = Dt_SelectedMaster.Rows(0).Item("contact_add").ToString
                txt_ContactPhone.Text = Dt_SelectedMaster.Rows(0).Item("contact_mobile_no").ToString
                txt_ContactEmail.Text = Dt_SelectedMaster.Rows(0).Item("contact_email").ToString

                txt_Remarks.Text = Dt_SelectedMaster.Rows(0).Item("remarks").ToString
                ' The stored is_active value is compared with True, and the IIf result becomes the
                ' check box state.
                chk_IsActive.Checked = IIf(Dt_SelectedMaster.Rows(0).Item("is_active") = True, True, False)
            End If

        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the "CSC" master through BCLCommonMaster and keeps the Master_info table. On an
    ''' exception, the field stays the freshly created empty table.
    ''' </summary>
    Private Sub Get_CountryStateCity()
        Try
            Dt_CountryStateCity = New DataTable
            Using objMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CSC", strDatabaseType, 1)
                Dt_CountryStateCity = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the combined table to COUNTRY rows and copies them into Dt_Country, which
    ''' Get_Master_Id and the country handler later search by name. The combo is cleared and
    ''' unselected before it is rebound, with "name" as the displayed column.
    ''' </summary>
    Private Sub Fill_CountryComboBox_DataTable()
        Try
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'COUNTRY' "
            Dt_Country = Dt_CountryStateCity.DefaultView.ToTable
            ddl_Country.SelectedIndex = -1
            ddl_Country.Items.Clear()
            ddl_Country.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Country.SourceDataString = New String(0) {"name"}
            ddl_Country.SourceDataTable = Dt_Country
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists every STATE row, not only those under one country. The country handler later replaces
    ''' Dt_State with rows filtered by parent_id.
    ''' </summary>
    Private Sub Fill_StateComboBox_DataTable()
        Try
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' "
            Dt_State = Dt_CountryStateCity.DefaultView.ToTable
            ddl_State.SelectedIndex = -1
            ddl_State.Items.Clear()
            ddl_State.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_State.SourceDataString = New String(0) {"name"}
            ddl_State.SourceDataTable = Dt_State
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lists every CITY row in the same way. The state handler narrows this list once a state is
    ''' selected.
    ''' </summary>
    Private Sub Fill_CityComboBox_DataTable()
        Try
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'CITY' "
            Dt_City = Dt_CountryStateCity.DefaultView.ToTable
            ddl_City.SelectedIndex = -1
            ddl_City.Items.Clear()
            ddl_City.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_City.SourceDataString = New String(0) {"name"}
            ddl_City.SourceDataTable = Dt_City
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the BANKMST master for its max id. If that call throws, the message is shown and the
    ''' function returns the Integer default, 0.
    ''' </summary>
    Function LoadMaxBankID() As Integer
        Using objMst As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "BANKMST", strDatabaseType, 1)
            Try
                Return objMst.GetMaxMasterID(strDatabaseType)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

#Region "USER DEFINED METHOD"

    ''' <summary>
    ''' The optional arguments default to id 0, no selected table, an empty pre-fill text and "SQL".
    ''' All loading is left to the Load event.
    ''' </summary>
    Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        InitializeComponent()
        strCallType = CallType : strNewText = strAddText : intBankId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record : strFormName = frmHeaderName
        strDatabaseType = strDbtype
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when AddMaster succeeds. A failed insert throws, the message is shown, and
    ''' the result stays False. GetNewMasterDS supplies the table layout, and a single new row is
    ''' added to it.
    ''' </summary>
    Public Function AddBankMaster() As Boolean
        Try
            Call Get_Master_Id()
            Using objMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "BANKMST", strDatabaseType, 1)
                objDataSet = objMaster.GetNewMasterDS()
                Dim objDataRow As DataRow = objDataSet.Tables("Master_info").NewRow

                ' The id is read again here rather than reusing the value from Load. So the
                ' inserted id reflects the max at save time, even if it changed while the form was
                ' open.
                intBankId = objMaster.GetMaxMasterID(strDatabaseType)
                objDataRow("id") = intBankId
                objDataRow("bank_name") = Trim(txt_BankName.Text.Trim())
                objDataRow("disp_name") = Trim(txt_DisplayName.Text.Trim())
                objDataRow("ifsc_code") = Trim(txt_IfscCode.Text.Trim())
                objDataRow("account_no") = Trim(txt_AccoutNo.Text.Trim())
                objDataRow("bank_add") = Trim(txt_BankAdd.Text.Trim())
                objDataRow("country_id") = intCountryId
                objDataRow("state_id") = intStateId
                objDataRow("city_id") = intCityId
                objDataRow("pin_code") = Trim(txt_Pincode.Text.Trim())
                objDataRow("bank_phone_no") = Trim(txt_BankPhone.Text.Trim())
                objDataRow("bank_email") = Trim(txt_BankEmail.Text.Trim())
                objDataRow("bank_website") = Trim(txt_Website.Text.Trim())

                objDataRow("contact_name") = Trim(txt_ContactPerson.Text.Trim())
                objDataRow("contact_add") = Trim(txt_ContactAddr.Text.Trim())
                objDataRow("contact_mobile_no") = Trim(txt_ContactPhone.Text.Trim())
                objDataRow("contact_email") = Trim(txt_ContactEmail.Text.Trim())

                objDataRow("remarks") = Trim(txt_Remarks.Text.Trim())
                ' is_active is given as 1 or 0, which a Yes/No field keeps as True or False.
                objDataRow("is_active") = IIf(Me.chk_IsActive.Checked = True, 1, 0)

                ' Creation fields get the current time and user, and the modification fields are
                ' set to DBNull for a new record.
                objDataRow("cdate") = DateTime.Now
                objDataRow("mdate") = DBNull.Value
                objDataRow("cuser") = m_Variable.intGlobalUserID
                objDataRow("muser") = DBNull.Value
                objDataSet.Tables("Master_info").Rows.Add(objDataRow)

                If Not objMaster.AddMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Insert Bank Master Failed")
                End If
                AddBankMaster = True
            End Using
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Sends the whole row with the id passed to the constructor, not just the changed columns. It
    ''' keeps the original creation time and user from the selected record, and stamps mdate and
    ''' muser with now and the current user. A DBNull in cdate or cuser throws, so the method
    ''' returns False after showing the message.
    ''' </summary>
    Public Function UpdateBankMaster() As Boolean
        Try
            Call Get_Master_Id()

            date_cdate = Dt_SelectedMaster.Rows(0).Item("cdate")
            int_cuser = Dt_SelectedMaster.Rows(0).Item("cuser")

            Using objMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "BANKMST", strDatabaseType, 1)
                objDataSet = objMaster.GetNewMasterDS()
                Dim objDataRow As DataRow = objDataSet.Tables("Master_info").NewRow

                objDataRow("id") = intBankId
                objDataRow("bank_name") = Trim(txt_BankName.Text.Trim())
                objDataRow("disp_name") = Trim(txt_DisplayName.Text.Trim())
                objDataRow("ifsc_code") = Trim(txt_IfscCode.Text.Trim())
                objDataRow("account_no") = Trim(txt_AccoutNo.Text.Trim())
                objDataRow("bank_add") = Trim(txt_BankAdd.Text.Trim())
                objDataRow("country_id") = intCountryId
                objDataRow("state_id") = intStateId
                objDataRow("city_id") = intCityId
                objDataRow("pin_code") = Trim(txt_Pincode.Text.Trim())
                objDataRow("bank_phone_no") = Trim(txt_BankPhone.Text.Trim())
                objDataRow("bank_email") = Trim(txt_BankEmail.Text.Trim())
                objDataRow("bank_website") = Trim(txt_Website.Text.Trim())

                objDataRow("contact_name") = Trim(txt_ContactPerson.Text.Trim())
                objDataRow("contact_add") = Trim(txt_ContactAddr.Text.Trim())
                objDataRow("contact_mobile_no") = Trim(txt_ContactPhone.Text.Trim())
                objDataRow("contact_email") = Trim(txt_ContactEmail.Text.Trim())

                objDataRow("remarks") = Trim(txt_Remarks.Text.Trim())
                objDataRow("is_active") = IIf(Me.chk_IsActive.Checked = True, 1, 0)

                objDataRow("cdate") = date_cdate
                objDataRow("mdate") = DateTime.Now
                objDataRow("cuser") = int_cuser
                objDataRow("muser") = m_Variable.intGlobalUserID
                objDataSet.Tables("Master_info").Rows.Add(objDataRow)

                If Not objMaster.UpdateMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Update Bank Master Failed")
                End If
                UpdateBankMaster = True
            End Using
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Checks run in a fixed order: bank name and display name must be present, and each email is
    ''' checked only when it is not blank. Then come three duplicate checks. The first failure ends
    ''' the function, and Exit Function returns the default False. True is set only in the final
    ''' Else.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

        ' A False result from IsInvalidField ends validation with False.
        If ModGeneral.IsInvalidField(txt_BankName, ep, "Please Enter Bank Name !", "Bank Name Can't Be Blank") = False Then Exit Function
        txt_BankName.Focus()

        If ModGeneral.IsInvalidField(txt_DisplayName, ep, "Please Enter Display Name !", "Bank Display Name Can't Be Blank") = False Then Exit Function
        txt_DisplayName.Focus()

        If txt_BankEmail.Text.Trim.Length > 0 Then
            If ModGeneral.ValidateEmail(txt_BankEmail, "") = False Then
                Exit Function
            End If
        End If

        If txt_ContactEmail.Text.Trim.Length > 0 Then
            If ModGeneral.ValidateEmail(txt_ContactEmail, "") = False Then
                Exit Function
            End If
        End If

        ' The duplicate checks pass the kind codes 1, 2 and 3 for name, display name and IFSC.
        ' Only the first duplicate found is reported, and focus moves to that field.
        If IsAlreadyExistEmpCode(txt_BankName.Text.Trim, intBankId.ToString, 1) Then
            MessageBox.Show("Please Check Bank Name....", "Duplicate Bank Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_BankName.Focus()
        ElseIf IsAlreadyExistEmpCode(txt_DisplayName.Text.Trim, intBankId.ToString, 2) Then
            MessageBox.Show("Please Check Bank Display Name....", "Duplicate Bank Display Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_DisplayName.Focus()
        ElseIf IsAlreadyExistEmpCode(txt_IfscCode.Text.Trim, intBankId.ToString, 3) Then
            MessageBox.Show("Please Check IFSC Code....", "Duplicate IFSC Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_IfscCode.Focus()
        Else
            CheckControl = True
        End If
    End Function

    ''' <summary>
    ''' Builds a BANKMST master object and returns IsAlreadyMasterName for the given text and kind
    ''' code. The id it sends is read from the intBankId field, and the date argument is
    ''' DateTime.MinValue.
    ''' </summary>
    Public Function IsAlreadyExistEmpCode(ByVal BankNm As String, ByVal strbankcode As String, Optional ByVal intParentId As Integer = 0) As Boolean
        Using Obj As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "BANKMST", strDatabaseType, 1)
            IsAlreadyExistEmpCode = Obj.IsAlreadyMasterName(BankNm, intBankId.ToString, intParentId, strDatabaseType, DateTime.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' Resolves the combo text to ids by an exact name match against the current derived tables.
    ''' Single quotes are doubled for the filter expression, so "O'Neil" becomes name='O''Neil'. If
    ''' no country matches, all three ids become -1 and the lookup stops. An empty state table sets
    ''' state and city to -1. A state or city name with no match keeps the id held from before.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            Dim dr() As DataRow

            dr = Dt_Country.Select("name='" & ddl_Country.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intCountryId = dr(0).Item("id").ToString
            Else
                intCountryId = -1 : intStateId = -1 : intCityId = -1
                Exit Sub
            End If

            If Dt_State.Rows.Count > 0 Then
                dr = Dt_State.Select("name='" & ddl_State.Text.Trim.Replace("'", "''") & "'")
                If dr.Length > 0 Then
                    intStateId = dr(0).Item("id").ToString
                End If
            Else
                intStateId = -1 : intCityId = -1
                Exit Sub
            End If

            If Dt_City.Rows.Count > 0 Then
                dr = Dt_City.Select("name='" & ddl_City.Text.Trim.Replace("'", "''") & "'")
                If dr.Length > 0 Then
                    intCityId = dr(0).Item("id").ToString
                End If
            Else
                intCityId = -1
            End If

        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Combo Events Code  Country/State/city"
    ''' <summary>
    ''' Skipped during load. The id of the chosen country is found by name, or 0 when nothing
    ''' matches. Then every row whose parent_id equals that id becomes the new state list. For
    ''' example, country id 3 gives the filter "parent_id = 3 ". The city combo is not touched here.
    ''' </summary>
    Private Sub ddl_Country_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Country.SelectedIndexChanged
        Dim dr() As DataRow
        If blnLoad Then Exit Sub

        Try
            dr = Dt_Country.Select("name='" & ddl_Country.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intCountryId = dr(0).Item("id").ToString
            Else
                intCountryId = 0
            End If

            Dt_CountryStateCity.DefaultView.RowFilter = "parent_id = " & intCountryId.ToString & " "
            Dt_State = Dt_CountryStateCity.DefaultView.ToTable
            ddl_State.SelectedIndex = -1
            ddl_State.Items.Clear()
            ddl_State.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_State.SourceDataString = New String(0) {"name"}
            ddl_State.SourceDataTable = Dt_State
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the state id the same way, with 0 when no name matches, and always sets the
    ''' parent_id filter. The city list is rebuilt only when a state is actually selected. So
    ''' clearing the state combo (index -1) leaves the current cities in place.
    ''' </summary>
    Private Sub ddl_State_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_State.SelectedIndexChanged
        Dim dr() As DataRow
        If blnLoad Then Exit Sub

        Try
            dr = Dt_State.Select("name='" & ddl_State.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intStateId = dr(0).Item("id").ToString
            Else
                intStateId = 0
            End If

            Dt_CountryStateCity.DefaultView.RowFilter = "parent_id = " & intStateId.ToString & "  "

            If ddl_State.SelectedIndex >= 0 Then
                Dt_City = Dt_CountryStateCity.DefaultView.ToTable
                ddl_City.SelectedIndex = -1
                ddl_City.Items.Clear()
                ddl_City.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_City.SourceDataString = New String(0) {"name"}
                ddl_City.SourceDataTable = Dt_City
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Border and Resize Paint"
    ''' <summary>
    ''' Draws a one-pixel blue frame, but only when the sender is the form itself. Width-1 and
    ''' Height-1 keep the right and bottom edges inside the drawable area, so all four sides show.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Attached to Resize, this calls the base Invalidate so the whole form repaints. Without it,
    ''' the border would stay at its old size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not blnSizeChange Then
            MyBase.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Lets the header panel drag the form, except in wizard mode. The mouse capture taken on mouse
    ''' down is released first, and then the caption press is sent, so Windows moves the window as
    ''' if its title bar were dragged.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

#End Region

End Class
