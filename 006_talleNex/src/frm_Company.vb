' Windows Forms dialog that creates, edits or displays one company master record, along with its
' PF and ESI settings, a grid of company rules and, when editing, a logo image. The constructor
' stores the call type, record id and selected row, and the Load handler then sets up the controls
' for "NEW", "MODIFY" or "VIEW". Saving runs CheckControl first. It then writes the COMPMST row
' and afterwards the COMP_RULES rows, each through a BCLCommonMaster object built with a table tag
' and the database type. The company id in intMaxCompId is shared by every step: the record row,
' the rule rows, the duplicate checks and the logo storage all use it.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CustomTextBox
Imports CustomCombobox
Imports System.Collections
Public Class frm_Company


#Region "Database Connection Excel Connection String Declaration "
    ''' <summary>
    ''' Reassigned by each add or update method to a fresh dataset from GetNewMasterDS, so it only
    ''' holds the most recent write.
    ''' </summary>
    Private objDataSet As Data.DataSet     'The data set used by the form to retrieve and send data.
    Private strCallType As String         'Indicates how the form has been called : "New", "Modify", "Delete"
    Private strFormHeader As String        'Text to be shown in the header of the form
    Private strNewText As String          ' Text to be shown in the header of the form
    ''' <summary>
    ''' Path of a logo file picked in LinkLbl_Logo_LinkClicked. An empty value means no new logo is
    ''' waiting to be saved, and btn_Clear_Click resets it to empty.
    ''' </summary>
    Private strFile As String
#End Region
#Region "Function To fill Array"

    ''' <summary>
    ''' The caller's selected record. Fill_Data reads only its first row.
    ''' </summary>
    Private Dt_SelectedMaster As DataTable = New DataTable
    ''' <summary>
    ''' Users loaded by Fill_Combo. Get_User_Id searches it by login_name to find the id.
    ''' </summary>
    Private Dt_User As New DataTable
    Private Dt_Rules As New DataTable
#End Region

#Region "Classes And Declare Variables Used In Form"

    Dim objUser As BCLWorkforce.BCLUser
    ''' <summary>
    ''' intMaxCompId comes from the constructor for modify and view, and AddCompany replaces it with
    ''' a newly generated id. intApplied is the 0/1 flag written for each rule row.
    ''' </summary>
    Dim intMaxCompId, intUserID, intApplied As Integer
    ''' <summary>
    ''' Class-level loop counter used by Add_CompRules.
    ''' </summary>
    Dim i As Integer
    Dim df As MyProgress

#End Region
#Region "Form Level Variables Declaration"

    ''' <summary>
    ''' blnNew and blnEdit record the mode chosen in Load. blnVisible tracks whether the F8-toggled
    ''' user and visibility fields are shown.
    ''' </summary>
    Dim blnLoad, blnNew, blnEdit, blnVisible As Boolean
    Dim Arr As New ArrayList
    Dim OpenFileDialog1 As New OpenFileDialog

    Dim strDatabaseType As String
#End Region


    ''' <summary>
    ''' Sets up the form for its call type. blnLoad stays True while the controls are being
    ''' configured and is cleared at the end.
    ''' </summary>
    Private Sub frm_Company_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'applying theme 
            Dim coldgvbackcolor As Color
            Call Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, coldgvbackcolor, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)

            ' Only the company details tab is kept, even if the designer defined other pages.
            Tab_Company.TabPages.Clear()
            Tab_Company.TabPages.Add(tp_CompDtl)
           
            strFile = ""
            blnLoad = True
            Fill_ArrayList()
            ' The PF and ESI choices are upper-case "YES"/"NO". CheckControl and the
            ' SelectedIndexChanged handlers compare the text exactly, so values loaded from the
            ' database must use the same case.
            Dim CustCombo() As MTGCComboBoxItem = {New MTGCComboBoxItem("NO", "", "", ""), New MTGCComboBoxItem("YES", "", "", "")}
            ddl_PF.Items.Clear()
            ddl_PF.LoadingType = CustomCombobox.CaricamentoCombo.Manuale
            ddl_PF.Items.AddRange(CustCombo)
            ' Starts at "NO", which is the state in which ddl_PF_SelectedIndexChanged disables the
            ' PF number, date and office fields.
            ddl_PF.SelectedIndex = 0

            Dim CustComboESI() As MTGCComboBoxItem = {New MTGCComboBoxItem("NO", "", "", ""), New MTGCComboBoxItem("YES", "", "", "")}
            ddl_ESI.Items.Clear()
            ddl_ESI.LoadingType = CustomCombobox.CaricamentoCombo.Manuale
            ddl_ESI.Items.AddRange(CustComboESI)
            ddl_ESI.SelectedIndex = 0

            ' Without payroll the PF and ESIC panels are hidden and the form shrinks to 758 by 390
            ' pixels.
            If blnIsPayroll = False Then
                pnlPfConfig.Visible = False
                pnlEsicConfig.Visible = False
                Size = New Size(758, 390)
            End If
            ' New records start blank and get no logo controls, because the save path for new
            ' records stores no image.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Enable_true(Me)
                Clear_Control(Me)
                txt_CompName.Focus()
                LinkLbl_Logo.Visible = False
                pic_CompLogo.Visible = False
                btn_Clear.Visible = False
            ElseIf strCallType.ToUpper = "MODIFY" Then
                Fill_Data()
                blnNew = False
                blnEdit = True
                txt_CompName.Focus()
                LinkLbl_Logo.Visible = True
            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_Data()
                Enable_False(Me)
                dgv_CompRules.ReadOnly = True
                btn_Save.Enabled = False
                LinkLbl_Logo.Visible = False
                btn_Clear.Visible = False
            End If
            blnLoad = False
            ' In wizard mode the form draws no border and hides its own save and exit buttons. The
            ' update path in btn_Save_Click also skips its message boxes when blnWizardOn is set.
            If Not blnWizardOn Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If
            Dim tip = New ToolTip()
            tip.AutoPopDelay = 1000
            tip.InitialDelay = 1000
            tip.ReshowDelay = 500
            tip.ShowAlways = True
            tip.SetToolTip(btn_Clear, "Remove Logo")
            ddl_PF.DropDownStyle = 1
            ddl_ESI.DropDownStyle = 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only if every check passes. Each Exit Function returns the Boolean default,
    ''' False, and the checks run in order, so the first failing field is the one reported.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        ' A False result from IsInvalidField stops validation. The ep error provider is set to
        ' blink first so the flagged field stands out.
        If Not IsInvalidField(txt_CompCode, ep, "Company Code is Required !", "Require!") Then Return False
        If Not IsInvalidField(txt_CompName, ep, "Company Name is Required !", "Require!") Then Exit Function
        If Not IsInvalidField(txt_Address1, ep, "Address is Required!", "Require!") Then Exit Function
        If Not IsInvalidField(txt_Phone, ep, "Phone No is Required !", "Require!") Then Exit Function
        If Not IsInvalidField(txt_Email, ep, "Email Id is Required !", "Require!") Then Exit Function
        If Not IsInvalidField(ddl_PF, ep, "Please Select PF Applicable value !", "PF Applicable Can't be blank") Then Exit Function
        If Not IsInvalidField(ddl_ESI, ep, "Please Select ESI Applicable value !", "ESI Applicable Can't be blank") Then Exit Function
        ' The code and the name are checked for duplicates against the current intMaxCompId, which
        ' is the constructor's id, or 0 if none was passed.
        If IsAlreadyExistCompCode(txt_CompCode.Text.Trim, intMaxCompId.ToString) Then
            MessageBox.Show("Please Check, Company Code Already Exists...", "Duplicate Company Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_CompCode.Focus()
            Exit Function
        ElseIf IsAlreadyExistCommonMaster(txt_CompName.Text.Trim, intMaxCompId.ToString, "COMPMST") Then
            MessageBox.Show("Please Check, Company Name Already Exists...", "Duplicate Company Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_CompName.Focus()
            Exit Function
        End If
        ' The e-mail format is checked only when some text remains after trimming.
        If txt_Email.Text.Trim.Length > 0 Then
            If ValidateEmail(txt_Email, "") = False Then Exit Function
        End If
        ' The PF number is required and checked for duplicates only when PF is "YES". The ESI
        ' block below follows the same pattern with the COMPMST_ESIC tag.
        If ddl_PF.Text = "YES" Then
            If IsInvalidField(txt_PfNo, ep, "Please Enter PF Number !", "Reqire") = False Then Exit Function
            If IsAlreadyExistCommonMaster(txt_PfNo.Text.Trim, intMaxCompId.ToString, "COMPMST_PF") Then
                MessageBox.Show("Company PF number already alloted", "Duplicate PF Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_PfNo.Focus()
                Exit Function
            End If
        End If
        If ddl_ESI.Text = "YES" Then
            If IsInvalidField(txt_EsiNo, ep, "Please Enter ESI Number !", "Reqire") = False Then Exit Function
            If IsAlreadyExistCommonMaster(txt_EsiNo.Text.Trim, intMaxCompId.ToString, "COMPMST_ESIC") Then
                MessageBox.Show("Company ESIC number already alloted", "Duplicate ESIC Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_EsiNo.Focus()
                Exit Function
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' The strTag argument chooses the master table to search, so the same method checks company
    ''' names ("COMPMST"), PF numbers and ESIC numbers. It differs from IsAlreadyExistCompCode only
    ''' by passing 0 instead of 1 as the third argument.
    ''' </summary>
    Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String, Optional ByVal strTag As String = "") As Boolean
        Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, strTag, strDatabaseType, 1)
            IsAlreadyExistCommonMaster = objData.IsAlreadyMasterName(CompanyNm, strcompcode, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function
    ''' <summary>
    ''' If the call throws, the exception is passed on to the caller.
    ''' </summary>
    Function LoadMaxCompanyID() As Integer
        Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)
            Try
                Return (objData.GetMaxMasterID(strDatabaseType))
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Resolves the user picked in ddl_UserId to an id, and sets intUserID to 0 when no login_name
    ''' matches.
    ''' </summary>
    Private Sub Get_User_Id()
        ' Single quotes are doubled so the name can sit inside the Select filter literal. For
        ' example, O'Neil becomes login_name='O''Neil'.
        Dim dr As DataRow() = Dt_User.Select("login_name='" & ddl_UserId.Text.Trim.Replace("'", "''") & "'")
        If dr.Length > 0 Then
            intUserID = dr(0)("id")
            Exit Sub
        End If
        intUserID = 0
    End Sub


    ''' <summary>
    ''' Inserts one COMP_RULES row per grid row for intMaxCompId, using a new BCLCommonMaster and
    ''' dataset for each row. It must run after AddCompany or after the delete in Update_CompRules,
    ''' because both of those set up the id and the target rows.
    ''' </summary>
    Private Sub Add_CompRules()
        Dim strApplied As String
        Try
            For i = 0 To dgv_CompRules.Rows.Count - 1
                ' A null cell counts as "0". The applied flag is 1 only for the text "True" or
                ' "1", so a checked box gives 1 and an unchecked or empty one gives 0.
                strApplied = IIf(IsDBNull(dgv_CompRules.Item("chk", i).Value) = True, "0", dgv_CompRules.Item("chk", i).Value.ToString.Trim)
                If (strApplied = "True" Or (strApplied = "1")) Then
                    intApplied = 1
                Else
                    intApplied = 0
                End If
                Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMP_RULES", strDatabaseType, 1)
                    objDataSet = objData.GetNewMasterDS()
                    Dim objRow As DataRow = objDataSet.Tables("Master_info").NewRow()
                    objRow.Item("comp_id") = intMaxCompId
                    objRow.Item("rule_id") = IIf(IsDBNull(dgv_CompRules.Item("id", i).Value) = True, "0", dgv_CompRules.Item("id", i).Value.ToString.Trim)
                    objRow.Item("disp_pos") = IIf(IsDBNull(dgv_CompRules.Item("disp_pos", i).Value) = True, "0", dgv_CompRules.Item("disp_pos", i).Value.ToString.Trim)
                    objRow.Item("applied") = intApplied
                    ' Null cells default to "0" for rule_id and disp_pos and to "No" for value.
                    objRow.Item("value") = IIf(IsDBNull(dgv_CompRules.Item("value", i).Value) = True, "No", dgv_CompRules.Item("value", i).Value.ToString.Trim)
                    objDataSet.Tables("Master_info").Rows.Add(objRow)
                    ' A failed insert throws, and the Catch below reports it and stops the loop.
                    ' Rows inserted before the failure stay in the table.
                    If objData.AddMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Company Failed")
                End Using
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub
    ''' <summary>
    ''' Builds one COMPMST row from the form fields and inserts it. It returns True on success, and
    ''' any failure reaches btn_Save_Click as an exception.
    ''' </summary>
    Public Function AddCompany() As Boolean
        ' When the hidden user field has been shown with F8, the chosen user's id is used.
        ' Otherwise the id is fixed at 1.
        If ddl_UserId.Visible = True Then
            Get_User_Id()
        Else
            intUserID = 1
        End If

        Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)
            objDataSet = objData.GetNewMasterDS()
            Dim objRow As DataRow = objDataSet.Tables("Master_info").NewRow()
            ' The new id is fetched just before the row is built and is kept in intMaxCompId,
            ' which Add_CompRules then uses for the rule rows.
            intMaxCompId = LoadMaxCompanyID()
            objRow.Item("ID") = intMaxCompId
            objRow.Item("Code") = Trim(txt_CompCode.Text.Trim())
            objRow.Item("company_nm") = Trim(txt_CompName.Text.Trim())
            objRow.Item("addressL1") = Trim(txt_Address1.Text.Trim())
            objRow.Item("addressL2") = Trim(txt_Address2.Text.Trim())
            objRow.Item("country_nm") = Trim(txt_Country.Text.Trim())
            objRow.Item("state_nm") = Trim(txt_State.Text.Trim())
            objRow.Item("city_nm") = Trim(txt_City.Text.Trim())
            objRow.Item("pin_code") = Trim(txt_Pin.Text.Trim())
            objRow.Item("phone_no") = Trim(txt_Phone.Text.Trim())
            objRow.Item("email_id") = Trim(txt_Email.Text.Trim())
            objRow.Item("website") = Trim(txt_web.Text.Trim())
            objRow.Item("tin_no") = Trim(txt_TinNo.Text.Trim())
            objRow.Item("pan_no") = Trim(txt_PanNo.Text.Trim())
            ' An empty visibility choice is stored as "Yes".
            If ddl_IsVisible.Text.Trim.Length = 0 Then
                objRow.Item("comp_tag") = "Yes"
            Else
                objRow.Item("comp_tag") = Trim(ddl_IsVisible.Text.Trim())
            End If
            objRow.Item("user_id") = intUserID
            objRow.Item("pf_alwd") = ddl_PF.Text
            objRow.Item("pf_no") = Trim(txt_PfNo.Text.Trim())
            ' Only the date part of the pickers is stored. When PF or ESI is "NO", the handlers
            ' have already set these pickers to 1 January 1900.
            objRow.Item("pf_startfrom") = dtp_PfStartDate.Value.Date
            objRow.Item("pf_office") = Trim(txt_PfOffice.Text.Trim())
            objRow.Item("esic_alwd") = ddl_ESI.Text
            objRow.Item("esic_no") = Trim(txt_EsiNo.Text.Trim())
            objRow.Item("esic_startfrom") = dtp_EsiStartDate.Value.Date
            objRow.Item("esic_office") = Trim(txt_EsiOffice.Text.Trim())
            objRow.Item("emplr_name") = Trim(txt_EmplrNm.Text.Trim())
            objRow.Item("emplr_desig") = Trim(txt_EmplrDesig.Text.Trim())
            objRow.Item("emplr_addrs") = Trim(txt_EmplrAddrs.Text.Trim())

            objDataSet.Tables("Master_info").Rows.Add(objRow)
            If objData.AddMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Company Failed")
            Return True
        End Using
    End Function


    ''' <summary>
    ''' This replaces all rules for the company. Every COMP_RULES row for intMaxCompId is deleted
    ''' first and then the whole grid is re-inserted. Reversing the order would wipe the rows just
    ''' added. An empty grid leaves the stored rules as they are.
    ''' </summary>
    Private Sub Update_CompRules()
        Try
            If dgv_CompRules.Rows.Count = 0 Then Exit Sub
            Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMP_RULES", strDatabaseType, 1)
                objData.DeleteMaster(intMaxCompId.ToString, "01/01/1900", 0, strDatabaseType)
            End Using
            Add_CompRules()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds the same column set as AddCompany but keeps the existing intMaxCompId as the row ID,
    ''' then sends it through UpdateMaster. Failure reaches the caller as an exception.
    ''' </summary>
    Public Function UpdateCompany() As Boolean
        If ddl_UserId.Visible = True Then
            Get_User_Id()
        Else
            intUserID = 1
        End If

        Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)
            objDataSet = objData.GetNewMasterDS()
            Dim objRow As DataRow = objDataSet.Tables("Master_info").NewRow()
            objRow.Item("ID") = intMaxCompId
            objRow.Item("Code") = Trim(txt_CompCode.Text.Trim())
            objRow.Item("company_nm") = Trim(txt_CompName.Text.Trim())
            objRow.Item("addressL1") = Trim(txt_Address1.Text.Trim())
            objRow.Item("addressL2") = Trim(txt_Address2.Text.Trim())
            objRow.Item("country_nm") = Trim(txt_Country.Text.Trim())
            objRow.Item("state_nm") = Trim(txt_State.Text.Trim())
            objRow.Item("city_nm") = Trim(txt_City.Text.Trim())
            objRow.Item("pin_code") = Trim(txt_Pin.Text.Trim())
            objRow.Item("phone_no") = Trim(txt_Phone.Text.Trim())
            objRow.Item("email_id") = Trim(txt_Email.Text.Trim())
            objRow.Item("website") = Trim(txt_web.Text.Trim())
            objRow.Item("tin_no") = Trim(txt_TinNo.Text.Trim())
            objRow.Item("pan_no") = Trim(txt_PanNo.Text.Trim())
            If ddl_IsVisible.Text.Trim.Length = 0 Then
                objRow.Item("comp_tag") = "Yes"
            Else
                objRow.Item("comp_tag") = Trim(ddl_IsVisible.Text.Trim())
            End If
            objRow.Item("user_id") = intUserID
            objRow.Item("pf_alwd") = ddl_PF.Text
            objRow.Item("pf_no") = Trim(txt_PfNo.Text.Trim())
            objRow.Item("pf_startfrom") = dtp_PfStartDate.Value.Date
            objRow.Item("pf_office") = Trim(txt_PfOffice.Text.Trim())

            objRow.Item("esic_alwd") = ddl_ESI.Text
            objRow.Item("esic_no") = Trim(txt_EsiNo.Text.Trim())
            objRow.Item("esic_startfrom") = dtp_EsiStartDate.Value.Date
            objRow.Item("esic_office") = Trim(txt_EsiOffice.Text.Trim())

            objRow.Item("emplr_name") = Trim(txt_EmplrNm.Text.Trim())
            objRow.Item("emplr_desig") = Trim(txt_EmplrDesig.Text.Trim())
            objRow.Item("emplr_addrs") = Trim(txt_EmplrAddrs.Text.Trim())

            objDataSet.Tables("Master_info").Rows.Add(objRow)
            If objData.UpdateMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Update Company Failed")
            Return True

        End Using
    End Function

    ''' <summary>
    ''' Loads all users into ddl_UserId by login_name and fills the visibility combo with
    ''' "Yes"/"No". Only Visible_True_False calls it, so the lists are rebuilt each time the fields
    ''' are shown.
    ''' </summary>
    Private Sub Fill_Combo()
        Try
            Dt_User = New DataTable
            Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, "USER", strDatabaseType, 1)
                Dt_User = objData.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_UserId.SelectedIndex = -1
            ddl_UserId.Items.Clear()
            ddl_UserId.LoadingType = CaricamentoCombo.DaDatabase
            ddl_UserId.SourceDataString = New String(0) {"login_name"}
            ddl_UserId.SourceDataTable = Dt_User
            ' A default user is selected only for new records. In edit mode Fill_Data has already
            ' put the stored user name in the text.
            If blnNew And ddl_UserId.Items.Count > 0 Then ddl_UserId.SelectedIndex = 0

            Dim CustComboIsVisible() As MTGCComboBoxItem = {New MTGCComboBoxItem("Yes", "", "", ""), New MTGCComboBoxItem("No", "", "", "")}
            ddl_IsVisible.SelectedIndex = -1
            ddl_IsVisible.Items.Clear()
            ddl_IsVisible.LoadingType = CustomCombobox.CaricamentoCombo.Manuale
            ddl_IsVisible.Items.AddRange(CustComboIsVisible)

            ddl_IsVisible.SelectedIndex = 0
            If blnNew And ddl_IsVisible.Items.Count > 0 Then ddl_IsVisible.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the first row of Dt_SelectedMaster into the controls. Null text columns become "" and
    ''' null dates become 1 January 1900, and an empty table leaves the form unchanged.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_CompName.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("company_nm")) = True, "", Dt_SelectedMaster.Rows(0)("company_nm").ToString.Trim)
                txt_CompCode.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("code")) = True, "", Dt_SelectedMaster.Rows(0)("code").ToString.Trim)
                txt_Address1.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("AddressL1")) = True, "", Dt_SelectedMaster.Rows(0)("AddressL1").ToString.Trim)
                txt_Address2.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("AddressL2")) = True, "", Dt_SelectedMaster.Rows(0)("AddressL2").ToString.Trim)
                txt_Country.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("country_nm")) = True, "", Dt_SelectedMaster.Rows(0)("country_nm").ToString.Trim)
                txt_State.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("state_nm")) = True, "", Dt_SelectedMaster.Rows(0)("state_nm").ToString.Trim)
                txt_City.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("city_nm")) = True, "", Dt_SelectedMaster.Rows(0)("city_nm").ToString.Trim)
                txt_Pin.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("pin_code")) = True, "", Dt_SelectedMaster.Rows(0)("pin_code").ToString.Trim)
                txt_Email.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("email_id")) = True, "", Dt_SelectedMaster.Rows(0)("email_id").ToString.Trim)
                txt_web.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("website")) = True, "", Dt_SelectedMaster.Rows(0)("website").ToString.Trim)
                txt_Phone.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("phone_no")) = True, "", Dt_SelectedMaster.Rows(0)("phone_no").ToString.Trim)
                txt_TinNo.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("tin_no")) = True, "", Dt_SelectedMaster.Rows(0)("tin_no").ToString.Trim)
                txt_PanNo.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("pan_no")) = True, "", Dt_SelectedMaster.Rows(0)("pan_no").ToString.Trim)
                ddl_IsVisible.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("comp_tag")) = True, "", Dt_SelectedMaster.Rows(0)("comp_tag").ToString.Trim)
                ddl_UserId.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("user_name")) = True, "", Dt_SelectedMaster.Rows(0)("user_name").ToString.Trim)
                ' Setting the PF and ESI text here can fire the SelectedIndexChanged handlers,
                ' which enable or clear the related fields to match the stored "YES" or "NO".
                ddl_PF.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("pf_alwd")) = True, "", Dt_SelectedMaster.Rows(0)("pf_alwd").ToString.Trim)
                txt_PfNo.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("pf_no")) = True, "", Dt_SelectedMaster.Rows(0)("pf_no").ToString.Trim)
                dtp_PfStartDate.Value = If(IsDBNull(Dt_SelectedMaster.Rows(0)("pf_startfrom")) = True, New Date(1900, 1, 1), CDate(Dt_SelectedMaster.Rows(0)("pf_startfrom")))
                txt_PfOffice.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("pf_office")) = True, "", Dt_SelectedMaster.Rows(0)("pf_office").ToString.Trim)
                ddl_ESI.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("esic_alwd")) = True, "", Dt_SelectedMaster.Rows(0)("esic_alwd").ToString.Trim)
                txt_EsiNo.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("esic_no")) = True, "", Dt_SelectedMaster.Rows(0)("esic_no").ToString.Trim)
                dtp_EsiStartDate.Value = If(IsDBNull(Dt_SelectedMaster.Rows(0)("esic_startfrom")) = True, New Date(1900, 1, 1), CDate(Dt_SelectedMaster.Rows(0)("esic_startfrom")))
                txt_EsiOffice.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("esic_office")) = True, "", Dt_SelectedMaster.Rows(0)("esic_office").ToString.Trim)
                txt_EmplrNm.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("emplr_name")) = True, "", Dt_SelectedMaster.Rows(0)("emplr_name").ToString.Trim)
                txt_EmplrDesig.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("emplr_desig")) = True, "", Dt_SelectedMaster.Rows(0)("emplr_desig").ToString.Trim)
                txt_EmplrAddrs.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("emplr_addrs")) = True, "", Dt_SelectedMaster.Rows(0)("emplr_addrs").ToString.Trim)
                ' The logo is read from the Company_Logo store using the record id passed to the
                ' constructor.
                pic_CompLogo.Image = Fill_Image("Company_Logo", intMaxCompId, strDatabaseType)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Fill_ArrayList()
        Try
            Arr.Clear()
            Arr.Add("Yes")
            Arr.Add("No")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Validates, then adds or updates according to the mode. Any exception from the add, update or
    ''' validation is shown in one message box.
    ''' </summary>
    Public Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then Exit Sub
            If blnNew Then
                ' Declining the confirmation does nothing and leaves the form open with its data.
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddCompany() = True Then
                        ' Rules are inserted only after AddCompany has stored the new id in
                        ' intMaxCompId.
                        Add_CompRules()
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The form closes once the save succeeds.
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Exit Sub
                End If
            ElseIf blnEdit Then
                If Not blnWizardOn Then
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                End If
                If UpdateCompany() = True Then
                    Update_CompRules()
                    ' The stored logo is deleted when the picture box is empty, and a newly picked
                    ' file is saved afterwards. Because of this order, a replaced logo is stored,
                    ' and one cleared with btn_Clear is removed.
                    If pic_CompLogo.Image Is Nothing Then DeleteCompLogo(intMaxCompId, "Company_Logo", strDatabaseType)
                    If strFile.Length > 0 Then
                        Save_Image(strFile, intMaxCompId, "Company_Logo", "Logo for Company", strDatabaseType)
                    End If
                    If Not blnWizardOn Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Close()
                Else
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the stored image rows for one company under the given tag. Errors are shown here and
    ''' not passed to the caller, so the save continues.
    ''' </summary>
    Public Sub DeleteCompLogo(ByVal intCompId As Integer, ByVal strFrmTag As String, ByVal strDbType As String)
        Try
            Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, strFrmTag, strDbType, 1)
                objData.DeleteMaster(intCompId, Date.MinValue, 0, strDbType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Sub New()

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' The arguments are stored before InitializeComponent, so they are already set when the Load
    ''' handler reads them. The database type defaults to "SQL".
    ''' </summary>
    Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intMaxCompId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' F8 in the company name field shows or hides the user and visibility fields, but only in new
    ''' or edit mode.
    ''' </summary>
    Private Sub txt_CompName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_CompName.KeyDown
        Try
            If blnNew Or blnEdit = True Then
                If e.KeyCode = Keys.F8 Then
                    If blnVisible Then
                        Visible_True_False(False)
                    Else
                        Visible_True_False(True)
                    End If

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Showing the fields also reloads their combos. Hiding them leaves the values in place, but
    ''' AddCompany and UpdateCompany then fall back to user id 1 because ddl_UserId is no longer
    ''' visible.
    ''' </summary>
    Private Sub Visible_True_False(ByVal IsVisible As Boolean)
        Try
            If IsVisible = True Then
                Lbl_IsVisible.Visible = True
                Lbl_User.Visible = True
                ddl_IsVisible.Visible = True
                ddl_UserId.Visible = True
                ddl_IsVisible.Enabled = True
                ddl_UserId.Enabled = True
                Fill_Combo()
                blnVisible = True
            Else
                Lbl_IsVisible.Visible = False
                Lbl_User.Visible = False
                ddl_IsVisible.Visible = False
                ddl_UserId.Visible = False
                blnVisible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub LinkLbl_Logo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLbl_Logo.LinkClicked
        Try
            OpenFileDialog1.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The old image is disposed before the new file is checked, which frees its bitmap
                ' resources.
                If pic_CompLogo.Image IsNot Nothing Then pic_CompLogo.Image.Dispose()
                pic_CompLogo.Image = Nothing
                Dim df As System.IO.FileInfo
                df = New System.IO.FileInfo(OpenFileDialog1.FileName)
                ' Dividing by 1024 gives the size in KB as a Double, and files of 10 KB or more
                ' are rejected. The picture is
                ' already cleared at this point, so a rejected file leaves the box empty while
                ' strFile keeps its earlier value.
                Dim result As Double = df.Length / 1024
                If result >= 10 Then
                    MessageBox.Show("Image size should be less than 10 KB", "Size Is Too Large", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' The image is copied into a new Bitmap and the loaded one is disposed, because an
                ' image from Bitmap.FromFile keeps its file locked until it is disposed.
                Using img As Image = Bitmap.FromFile(OpenFileDialog1.FileName)
                    pic_CompLogo.Image = New Bitmap(img)
                End Using
                strFile = OpenFileDialog1.FileName
                pic_CompLogo.BorderStyle = BorderStyle.Fixed3D
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        Try
            ' Removal only updates the form. The stored logo is deleted in btn_Save_Click when it
            ' finds the picture box empty.
            If pic_CompLogo.Image Is Nothing Then Exit Sub
            If MessageBox.Show("Do you want to remove company logo ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                pic_CompLogo.Image.Dispose()
                pic_CompLogo.Image = Nothing
                ' Clearing strFile stops a file picked earlier from being saved again.
                strFile = ""
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Overflow Code"

    ''' <summary>
    ''' Draws a one-pixel blue frame around the form. Width - 1 and Height - 1 keep the right and
    ''' bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = DirectCast(sender, Control)
        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Blue), New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Wired to Resize so the whole form repaints and the frame follows the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

#End Region


#Region "Overflow Borders"
    ''' <summary>
    ''' Windows message and hit-test values. Sending a non-client left button down with the caption
    ''' hit-test makes Windows drag the window as if its title bar were pressed.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

#End Region

#Region "Form Moving Code"

    ''' <summary>
    ''' Lets the header panel move the borderless form. Mouse capture is released first so the
    ''' window manager can take over the drag, and dragging is turned off in wizard mode.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

#End Region
    ''' <summary>
    ''' "YES" enables the PF fields and restores normal colours. "NO" clears and disables them and
    ''' resets the date, and any other text leaves them unchanged.
    ''' </summary>
    Private Sub ddl_PF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_PF.SelectedIndexChanged
        If ddl_PF.Text = "YES" Then
            txt_PfNo.Enabled = True
            dtp_PfStartDate.Enabled = True
            txt_PfOffice.Enabled = True
            txt_PfNo.ForeColor = Color.Black
            txt_PfNo.BackColor = Color.White
            txt_PfOffice.ForeColor = Color.Black
            txt_PfOffice.BackColor = Color.White
        ElseIf ddl_PF.Text = "NO" Then
            txt_PfNo.Text = ""
            txt_PfOffice.Text = ""
            txt_PfNo.Enabled = False
            dtp_PfStartDate.Enabled = False
            txt_PfOffice.Enabled = False
            ' The date text has 1 for both day and month, so it reads as 1 January 1900 whether
            ' the culture puts the day or the month first.
            dtp_PfStartDate.Text = Convert.ToString("01/01/1900")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the PF handler, applied to the ESI number, start date and office.
    ''' </summary>
    Private Sub ddl_ESI_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_ESI.SelectedIndexChanged
        If ddl_ESI.Text = "YES" Then
            txt_EsiNo.Enabled = True
            dtp_EsiStartDate.Enabled = True
            txt_EsiOffice.Enabled = True
            txt_EsiNo.ForeColor = Color.Black
            txt_EsiNo.BackColor = Color.White
            txt_EsiOffice.ForeColor = Color.Black
            txt_EsiOffice.BackColor = Color.White
        ElseIf ddl_ESI.Text = "NO" Then
            txt_EsiNo.Text = ""
            txt_EsiOffice.Text = ""
            txt_EsiNo.Enabled = False
            dtp_EsiStartDate.Enabled = False
            txt_EsiOffice.Enabled = False
            dtp_EsiStartDate.Text = Convert.ToString("01/01/1900")
        End If
    End Sub

    ''' <summary>
    ''' Checks the company code against COMPMST along with the given id string, passing 1 as the
    ''' third argument where the name check passes 0.
    ''' </summary>
    Function IsAlreadyExistCompCode(ByVal strcompcode As String, ByVal strcompId As String) As Boolean
        Using objData As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)
            IsAlreadyExistCompCode = objData.IsAlreadyMasterName(strcompcode, strcompId, 1, strDatabaseType, Date.MinValue)
        End Using
    End Function
End Class
