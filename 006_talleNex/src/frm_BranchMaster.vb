' Windows form that creates, edits or displays one branch record: name, address,
' country/state/city, contact details, a code series (prefix, suffix, start number, width, pad
' character) and optional PF and ESI registration details. The constructor fixes the mode and the
' selected row. Load then fetches one combined country/state/city table, fills the combos and,
' depending on the mode, clears the inputs, copies the row into them or disables them. Choosing a
' country or state narrows the next combo through a parent_id filter on that shared table's
' default view. Saving runs CheckControl, turns names back into ids in Get_Master_Id, then builds
' a fresh Master_info row and hands it to BCLCommonMaster for insert or update.
#Region "Imports"
Imports BCLWorkforce
Imports System.IO.Ports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic.FileIO
#End Region

Public Class frm_BranchMaster
#Region "Declarations"
    ''' <summary>
    ''' strCallType holds "NEW", "MODIFY" or "VIEW", compared case-insensitively in Load; strNewText
    ''' prefills the branch name in new mode; strDatabaseType is passed to every BCLCommonMaster
    ''' call.
    ''' </summary>
    Dim strCallType, strFormName, strNewText, strDatabaseType As String    'Different Type of Call Option 'New','Modify','View'
    ''' <summary>
    ''' intBranchId starts as the constructor's id and is replaced by the next id in new mode; the
    ''' other three are set by Get_Master_Id or the combo handlers and written into the saved row.
    ''' </summary>
    Dim intBranchId, intCountryId, intStateId, intCityId As Integer     'to store Max Id
    ''' <summary>
    ''' blnLoad makes the country and state handlers return early while Load fills combos;
    ''' blnSizeChange stops the resize handler from repainting during the expand/collapse toggle.
    ''' </summary>
    Dim blnNew, blnEdit, blnLoad, blnSizeChange As Boolean
    ''' <summary>
    ''' Holds the record passed in for modify and view modes; only row 0 is read.
    ''' </summary>
    Dim Dt_SelectedMaster As DataTable = New DataTable    'Used to store the selected record in Modify Mode
    ''' <summary>
    ''' Dt_CountryStateCity holds every row tagged COUNTRY, STATE or CITY; the other three are
    ''' copies of its default view taken under different row filters, and the name-to-id lookups
    ''' search them.
    ''' </summary>
    Dim Dt_CountryStateCity, Dt_Country, Dt_State, Dt_City As New DataTable 'Used to store ID of Country, State and City 
    ''' <summary>
    ''' Receives the empty schema from GetNewMasterDS on each save, and the new row is added to its
    ''' Master_info table.
    ''' </summary>
    Dim objDataSet As DataSet
    'Variable for Move Form
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, _
    ByVal Msg As Integer, ByVal wParam As Integer, _
    ByVal lParam As Integer) As Integer
    End Function
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
#End Region

#Region "Fill Data"
    ''' <summary>
    ''' Order matters here: the combined table must be fetched before any combo is filled, since
    ''' every fill filters its default view.
    ''' </summary>
    Private Sub frm_BranchMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set first so SelectedIndexChanged handlers raised while the combos are filled return
            ' at once instead of refiltering.
            blnLoad = True
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Color.Empty, gGridRowColor, gGridRowAltColor)
            Get_CountryStateCity() 'Get the Dt of Country State And City

            ''Fill Country Combo
            Fill_CountryComboBox_DataTable()

            ' PF and ESI combos get a fixed NO/YES list, and index 0 makes NO the starting choice.
            Dim flId1(1) As MTGCComboBoxItem
            flId1(0) = New MTGCComboBoxItem("NO", "", "", "")
            flId1(1) = New MTGCComboBoxItem("YES", "", "", "")
            With ddl_PF
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.Manuale
                .Items.AddRange(flId1)
                .SelectedIndex = 0
            End With
            Dim flId(1) As MTGCComboBoxItem
            flId(0) = New MTGCComboBoxItem("NO", "", "", "")
            flId(1) = New MTGCComboBoxItem("YES", "", "", "")
            With ddl_ESI
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.Manuale
                .Items.AddRange(flId)
                .SelectedIndex = 0
            End With

            ' Without payroll, the PF and ESI panels are hidden and the main panel shrinks to the
            ' fixed size.
            If Not m_Variable.blnIsPayroll Then
                pnlPfConfig.Visible = False
                pnlEsicConfig.Visible = False
                pnlMain.Size = New System.Drawing.Size(780, 223)
            End If
            ' New mode clears the inputs and fetches the next id, which the duplicate-name check
            ' in CheckControl then uses.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True : blnEdit = False
                Clear_Control(Me)    'Clears all the Input Controls
                intBranchId = LoadMaxEmpID()    'To Get the Id
                txt_Branch.Text = strNewText
                txt_Branch.Focus()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                ' In modify mode the state and city combos are loaded from their full tag lists,
                ' not from a parent filter, so the stored record's values can be shown.
                Fill_StateComboBox_DataTable()
                Fill_CityComboBox_DataTable()
                ' Cleared before Fill_Data here, unlike view mode, so the country and state
                ' handlers no longer return early when the record's values are set.
                blnLoad = False
                Fill_Data()
                blnNew = False : blnEdit = True
                txt_Branch.Focus()
            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_Data()
                ' View mode disables every input and the save button.
                Enable_False(Me)
                btn_Save.Enabled = False
            End If
            ' Cleared in every mode, so later user choices run the cascading handlers.
            blnLoad = False
            'Code for Set Border Color
            If Not m_Variable.blnWizardOn Then
                AddHandler Me.Paint, AddressOf Me.BorderPaint
                AddHandler Me.Resize, AddressOf Me.Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If

            ddl_Country.DropDownStyle = CustomComboBox.CustomDropDownStyle.ListDefault
            ddl_State.DropDownStyle = CustomComboBox.CustomDropDownStyle.ListDefault
            ddl_City.DropDownStyle = CustomComboBox.CustomDropDownStyle.ListDefault
            ddl_PF.DropDownStyle = CustomComboBox.CustomDropDownStyle.ListDefault
            ddl_ESI.DropDownStyle = CustomComboBox.CustomDropDownStyle.ListDefault

        Catch ex As Exception
            ' Any failure during load is shown, and the setup after it is skipped, including the
            ' border hooks.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies row 0 of the selected record into the inputs; with no rows nothing changes. A
    ''' conversion failure, such as CDate on an empty start date, stops the copy at that field and
    ''' shows the message, leaving later fields as they were.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_Branch.Text = Dt_SelectedMaster.Rows(0).Item("name").ToString.Trim
                txt_Add1.Text = Dt_SelectedMaster.Rows(0).Item("addressL1").ToString.Trim
                txt_Add2.Text = Dt_SelectedMaster.Rows(0).Item("addressL2").ToString.Trim
                ' The combos receive the stored id columns as their text, while Get_Master_Id
                ' later looks ids up by name.
                ddl_Country.Text = Dt_SelectedMaster.Rows(0).Item("country_id").ToString
                ddl_State.Text = Dt_SelectedMaster.Rows(0).Item("state_id").ToString
                ddl_City.Text = Dt_SelectedMaster.Rows(0).Item("city_id").ToString
                txt_Pincode.Text = Dt_SelectedMaster.Rows(0).Item("pin_code").ToString
                txt_PhoneNo.Text = Dt_SelectedMaster.Rows(0).Item("branch_phoneno").ToString
                txt_MobileNo.Text = Dt_SelectedMaster.Rows(0).Item("branch_mobileno").ToString.Trim
                txt_email.Text = Dt_SelectedMaster.Rows(0).Item("branch_email").ToString.Trim
                txt_Remarks.Text = Dt_SelectedMaster.Rows(0).Item("remarks").ToString.Trim
                txt_Prefix.Text = Dt_SelectedMaster.Rows(0).Item("prefix").ToString.Trim
                txt_Suffix.Text = Dt_SelectedMaster.Rows(0).Item("suffix").ToString.Trim
                txt_padChar.Text = Dt_SelectedMaster.Rows(0).Item("pad_char").ToString
                txt_NumericWidth.Text = Dt_SelectedMaster.Rows(0).Item("numeric_width").ToString
                ' CStr throws on a DBNull, unlike the ToString calls around it, so a null flag
                ' ends the copy at this point.
                ddl_PF.Text = CStr(Dt_SelectedMaster.Rows(0).Item("pf_alwd"))
                txt_PfNo.Text = Dt_SelectedMaster.Rows(0).Item("pf_no").ToString.Trim
                dtp_PfStartDate.Value = CDate(Dt_SelectedMaster.Rows(0).Item("pf_startfrom").ToString)
                txt_PfOffice.Text = Dt_SelectedMaster.Rows(0).Item("pf_office").ToString.Trim
                ddl_ESI.Text = CStr(Dt_SelectedMaster.Rows(0).Item("esic_alwd"))
                txt_EsiNo.Text = Dt_SelectedMaster.Rows(0).Item("esic_no").ToString.Trim
                dtp_EsiStartDate.Value = CDate(Dt_SelectedMaster.Rows(0).Item("esic_startfrom").ToString)
                txt_EsiOffice.Text = Dt_SelectedMaster.Rows(0).Item("esic_office").ToString.Trim
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches all country, state and city rows in one call; on failure the table stays empty and
    ''' every later filter yields no rows.
    ''' </summary>
    Private Sub Get_CountryStateCity()
        Try
            Dt_CountryStateCity = New DataTable
            Using Obj_DataLayer As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CSC", strDatabaseType, 1)
                Dt_CountryStateCity = Obj_DataLayer.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared view's RowFilter, copies the filtered rows with ToTable and binds the copy
    ''' to the combo by its name column. The filter stays set afterwards, so whichever fill or
    ''' handler ran last decides what the view shows.
    ''' </summary>
    Private Sub Fill_CountryComboBox_DataTable()
        Try
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'COUNTRY' "
            Dt_Country = Dt_CountryStateCity.DefaultView.ToTable
            With ddl_Country
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = Dt_Country
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps with the STATE tag; called only in modify mode, so the state list is not limited
    ''' to the record's country.
    ''' </summary>
    Private Sub Fill_StateComboBox_DataTable()
        Try
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' "
            Dt_State = Dt_CountryStateCity.DefaultView.ToTable
            With ddl_State
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = Dt_State
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps with the CITY tag, likewise unfiltered by state.
    ''' </summary>
    Private Sub Fill_CityComboBox_DataTable()
        Try
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'CITY' "
            Dt_City = Dt_CountryStateCity.DefaultView.ToTable
            With ddl_City
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = Dt_City
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the data layer for the next branch id; if that throws, a message is shown and the
    ''' function ends without Return, so it yields 0.
    ''' </summary>
    Public Function LoadMaxEmpID() As Integer
        Using ObjHdayMas As New BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, 1)
            Try
                Return ObjHdayMas.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Designer constructor; sets none of the mode fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the mode, header text, id, selected record, default branch text and database type
    ''' before the designer builds the controls; strDbtype defaults to "SQL".
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, _
                   Optional ByVal intMst_Id As Integer = 0, _
                   Optional ByVal Dt_Selected_Record As DataTable = Nothing, _
                   Optional ByVal strAddText As String = "", _
                   Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intBranchId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region

#Region "Exit"
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
#End Region

#Region "Save"

    ''' <summary>
    ''' Inserts a new branch. The id is fetched again right before the row is built, so it can
    ''' differ from the one fetched at load if another record was added meanwhile. A False from
    ''' AddMaster is turned into an exception so the same catch shows the message, and the function
    ''' then falls through to its default False.
    ''' </summary>
    Public Function AddBranchMaster() As Boolean
        Try
            ' Must run before the row is filled, since it sets the three location ids read below.
            Get_Master_Id()
            Using ObjData As New BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, 1)
                objDataSet = ObjData.GetNewMasterDS
                Dim NewRow As DataRow = objDataSet.Tables("Master_info").NewRow
                intBranchId = ObjData.GetMaxMasterID(strDatabaseType)
                NewRow.Item("id") = intBranchId
                NewRow.Item("name") = Trim(txt_Branch.Text.Trim)
                NewRow.Item("addressL1") = Trim(txt_Add1.Text.Trim)
                NewRow.Item("addressL2") = Trim(txt_Add2.Text.Trim)
                NewRow.Item("country_id") = intCountryId
                NewRow.Item("state_id") = intStateId
                NewRow.Item("city_id") = intCityId
                NewRow.Item("pin_code") = Trim(txt_Pincode.Text.Trim)
                NewRow.Item("branch_phoneno") = Trim(txt_PhoneNo.Text.Trim)
                NewRow.Item("branch_mobileno") = Trim(txt_MobileNo.Text.Trim)
                NewRow.Item("branch_email") = Trim(txt_email.Text.Trim)
                NewRow.Item("remarks") = Trim(txt_Remarks.Text.Trim)
                ' auto_series is stored as "Yes" whatever the inputs hold.
                NewRow.Item("auto_series") = "Yes"
                NewRow.Item("prefix") = Trim(txt_Prefix.Text.Trim)
                NewRow.Item("suffix") = Trim(txt_Suffix.Text.Trim)
                ' The comparison yields a Boolean, Trim turns it into "True" or "False", and IIf
                ' converts that back to a condition: empty text gives 1, and "25" gives Val("25")
                ' = 25.
                NewRow.Item("start_no") = Val(IIf(Trim(txt_StartingNo.Text.Trim = ""), 1, txt_StartingNo.Text.Trim))
                ' Val reads leading digits, so "4x" becomes 4 and empty text becomes 0.
                NewRow.Item("numeric_width") = Val(Trim(txt_NumericWidth.Text.Trim))
                NewRow.Item("pad_char") = Trim(txt_padChar.Text.Trim)
                NewRow.Item("pf_alwd") = ddl_PF.Text
                NewRow.Item("pf_no") = Trim(txt_PfNo.Text.Trim)
                ' Only the date part is kept; when the PF section is disabled, this is whatever
                ' the picker holds.
                NewRow.Item("pf_startfrom") = dtp_PfStartDate.Value.Date
                NewRow.Item("pf_office") = Trim(txt_PfOffice.Text.Trim)
                NewRow.Item("esic_alwd") = ddl_ESI.Text
                NewRow.Item("esic_no") = Trim(txt_EsiNo.Text.Trim)
                NewRow.Item("esic_startfrom") = dtp_EsiStartDate.Value.Date
                NewRow.Item("esic_office") = Trim(txt_EsiOffice.Text.Trim)
                objDataSet.Tables("Master_info").Rows.Add(NewRow)

                If Not ObjData.AddMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Insert Branch Master Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Uses the same row layout as AddBranchMaster, but the id is the one given to the constructor.
    ''' UpdateMaster receives a freshly built row, not an edited copy of the loaded one, so every
    ''' column is rewritten from the inputs.
    ''' </summary>
    Public Function UpdateBranchMaster() As Boolean
        Try
            Get_Master_Id()
            Using ObjData As New BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, 1)
                objDataSet = ObjData.GetNewMasterDS
                Dim NewRow As DataRow = objDataSet.Tables("Master_info").NewRow
                NewRow.Item("id") = intBranchId
                NewRow.Item("name") = Trim(txt_Branch.Text.Trim)
                NewRow.Item("addressL1") = Trim(txt_Add1.Text.Trim)
                NewRow.Item("addressL2") = Trim(txt_Add2.Text.Trim)
                NewRow.Item("country_id") = intCountryId
                NewRow.Item("state_id") = intStateId
                NewRow.Item("city_id") = intCityId
                NewRow.Item("pin_code") = Trim(txt_Pincode.Text.Trim)
                NewRow.Item("branch_phoneno") = Trim(txt_PhoneNo.Text.Trim)
                NewRow.Item("branch_mobileno") = Trim(txt_MobileNo.Text.Trim)
                NewRow.Item("branch_email") = Trim(txt_email.Text.Trim)
                NewRow.Item("remarks") = Trim(txt_Remarks.Text.Trim)
                NewRow.Item("auto_series") = "Yes"
                NewRow.Item("prefix") = Trim(txt_Prefix.Text.Trim)
                NewRow.Item("suffix") = Trim(txt_Suffix.Text.Trim)
                ' Same empty-to-1 rule as on insert, but a non-empty entry is stored as the text
                ' itself, without Val.
                NewRow.Item("start_no") = IIf(Trim(txt_StartingNo.Text.Trim = ""), 1, txt_StartingNo.Text.Trim)
                NewRow.Item("numeric_width") = Val(Trim(txt_NumericWidth.Text.Trim))
                NewRow.Item("pad_char") = Trim(txt_padChar.Text.Trim)
                NewRow.Item("pf_alwd") = ddl_PF.Text
                NewRow.Item("pf_no") = Trim(txt_PfNo.Text.Trim)
                NewRow.Item("pf_startfrom") = dtp_PfStartDate.Value.Date
                NewRow.Item("pf_office") = Trim(txt_PfOffice.Text.Trim)
                NewRow.Item("esic_alwd") = ddl_ESI.Text
                NewRow.Item("esic_no") = Trim(txt_EsiNo.Text.Trim)
                NewRow.Item("esic_startfrom") = dtp_EsiStartDate.Value.Date
                NewRow.Item("esic_office") = Trim(txt_EsiOffice.Text.Trim)
                objDataSet.Tables("Master_info").Rows.Add(NewRow)

                If Not ObjData.UpdateMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Update Branch Master Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when every check passes; each Exit Function leaves the default False. The
    ''' helper counts as passing when it returns True. The PF and ESI numbers are required only when
    ''' their combo reads "YES", and the email is validated only when one is entered.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        If Not IsInvalidField(txt_Branch, ep, "Please Enter Branch Name !", "Branch Name Can't be Blank") Then Exit Function
        If Not IsInvalidField(ddl_PF, ep, "Please Select PF Applicable value !", "PF Applicable Can't be blank") Then Exit Function
        ddl_PF.Focus()
        If ddl_PF.Text = "YES" Then
            If Not IsInvalidField(txt_PfNo, ep, "Please Enter PF Number !", "Reqire") Then Exit Function
        End If
        If Not IsInvalidField(ddl_ESI, ep, "Please Select ESI Applicable value !", "ESI Applicable Can't be blank") Then Exit Function
        ddl_ESI.Focus()
        If ddl_ESI.Text = "YES" Then
            If Not IsInvalidField(txt_EsiNo, ep, "Please Enter ESI Number !", "Reqire") Then Exit Function
        End If
        If txt_email.Text.Trim.Length > 0 Then
            If Not ValidateEmail(txt_email, "") Then Exit Function
        End If
        ' The duplicate check runs last and is the only step that queries the database; in new
        ' mode intBranchId is the id from LoadMaxEmpID.
        If IsAlreadyExistEmpCode(txt_Branch.Text.Trim, intBranchId.ToString) = True Then
            MessageBox.Show("Please Check Branch Name....", "Duplicate Branch Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_Branch.Focus()
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' The lookup reads the branch name and id straight from the form, and passes 0 and
    ''' DateTime.MinValue for the remaining arguments.
    ''' </summary>
    Public Function IsAlreadyExistEmpCode(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using ObjData As New BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, 1)
            Return ObjData.IsAlreadyMasterName(txt_Branch.Text.Trim, CInt(intBranchId.ToString), 0, strDatabaseType, DateTime.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' Turns the three combo texts back into ids by name. An unknown country sets all three to -1.
    ''' An empty state list sets state and city to -1, and an empty city list sets city to -1. A
    ''' name missing from a non-empty list leaves that id at its earlier value.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            ' Quotes are doubled for the Select filter: "St. John's" becomes name='St. John''s'.
            Dim rowIds() As DataRow = Dt_Country.Select("name='" & ddl_Country.Text.Trim.Replace("'", "''") & "'")
            If rowIds.Length > 0 Then
                intCountryId = CInt(rowIds(0).Item("id").ToString)
            Else
                intCountryId = -1
                intStateId = -1
                intCityId = -1
                Exit Sub
            End If
            If Dt_State.Rows.Count > 0 Then
                rowIds = Dt_State.Select("name='" & ddl_State.Text.Trim.Replace("'", "''") & "'")
                If rowIds.Length > 0 Then
                    intStateId = CInt(rowIds(0).Item("id").ToString)
                End If
            Else
                intStateId = -1
                intCityId = -1
                Exit Sub
            End If
            If Dt_City.Rows.Count > 0 Then
                rowIds = Dt_City.Select("name='" & ddl_City.Text.Trim.Replace("'", "''") & "'")
                If rowIds.Length > 0 Then
                    intCityId = CInt(rowIds(0).Item("id").ToString)
                End If
            Else
                intCityId = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The mode flags pick insert or update; view mode sets neither, so a save there does nothing
    ''' after validation.
    ''' </summary>
    Public Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddBranchMaster() = True Then
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The form closes only on a successful insert; a failed insert leaves it
                        ' open with the entries intact.
                        Me.Close()
                    End If
                Else
                    Exit Sub
                End If
            ElseIf blnEdit Then
                ' In the wizard the update confirmation is skipped; the empty branches fall
                ' through to the update.
                If m_Variable.blnWizardOn = True Then
                ElseIf MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), _
          MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Else
                    Exit Sub
                End If
                If UpdateBranchMaster() = True Then
                    If Not m_Variable.blnWizardOn Then
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), _
                  MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Close()
                Else
                    ' Shown on a False result, after UpdateBranchMaster has already shown its own
                    ' message.
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "ddl_Country_SelectedIndexChanged"
    ''' <summary>
    ''' Resolves the chosen country's id (0 when the name is not in Dt_Country) and rebinds the
    ''' state combo to rows whose parent_id equals it. For example, id 5 gives the filter "parent_id
    ''' = 5 ". The filter does not check the tag, so the parent id alone selects the rows.
    ''' </summary>
    Private Sub ddl_Country_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Country.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            Dim rowIds() As DataRow = Dt_Country.Select("name='" & ddl_Country.Text.Trim.Replace("'", "''") & "'")
            If rowIds.Length > 0 Then
                intCountryId = CInt(rowIds(0).Item("id").ToString)
            Else
                intCountryId = 0
            End If
            ' This replaces the view's filter, so later ToTable calls see only these rows until
            ' another filter is set.
            Dt_CountryStateCity.DefaultView.RowFilter = "parent_id = " & intCountryId.ToString & " "
            Dt_State = Dt_CountryStateCity.DefaultView.ToTable
            With ddl_State
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = Dt_State
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "ddl_State_SelectedIndexChanged"
    ''' <summary>
    ''' Same steps for states, rebinding the city combo. It searches Dt_State as last rebuilt, so it
    ''' depends on the country handler or the modify-mode fill having run first.
    ''' </summary>
    Private Sub ddl_State_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_State.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            Dim rowIds() As DataRow = Dt_State.Select("name='" & ddl_State.Text.Trim.Replace("'", "''") & "'")
            If rowIds.Length > 0 Then
                intStateId = CInt(rowIds(0).Item("id").ToString)
            Else
                intStateId = 0
            End If
            Dt_CountryStateCity.DefaultView.RowFilter = "parent_id = " & intStateId.ToString & "  "
            ' Only an index of 0 or above rebuilds the city list. Choosing no state leaves the
            ' previous cities in ddl_City, although the shared view filter has already
            ' changed.
            If ddl_State.SelectedIndex >= 0 Then
                Dt_City = Dt_CountryStateCity.DefaultView.ToTable
                With ddl_City
                    .SelectedIndex = -1
                    .Items.Clear()
                    .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    .SourceDataString = New String(0) {"name"}
                    .SourceDataTable = Dt_City
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Code for Set Border Color"

    ''' <summary>
    ''' Draws a one-pixel blue frame along the form's edge. Width - 1 and Height - 1 keep the right
    ''' and bottom lines visible, because DrawRectangle covers one pixel beyond the given size. The
    ''' name check limits the frame to the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctl As Control
        ctl = CType(sender, Control)
        If ctl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' Private handler named Invalidate, wired to Resize in Load. It repaints the whole form so the
    ''' border follows the new size, except while blnSizeChange is set.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub
        MyBase.Invalidate()
    End Sub

#End Region

#Region "Move Form"
    ''' <summary>
    ''' Lets the header panel drag the form, except in the wizard. ReleaseCapture drops the panel's
    ''' mouse capture so the caption message is handled like a real title-bar press.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region

#Region "chk_AutoEmpCode_CheckedChanged"
    ''' <summary>
    ''' Expands or collapses the check box's parent container. Checked sets AutoSize, shows "-" and
    ''' makes the form 350 high; unchecked shows "+" with a height of 302; the width is 804 in both.
    ''' blnSizeChange brackets the resize so the Resize handler skips repainting, and the Created
    ''' guard skips changes made while the form is being built.
    ''' </summary>
    Private Sub chk_AutoEmpCode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AutoEmpCode.CheckedChanged
        If Not Me.Created Then Exit Sub
        Dim ctrlInvoice As Windows.Forms.Control = DirectCast(sender, Control).Parent
        Dim chkInvoice As CheckBox = DirectCast(sender, CheckBox)
        blnSizeChange = True
        If chkInvoice.Checked Then
            ctrlInvoice.AutoSize = True
            chkInvoice.Text = "-"
            Me.Size = New Size(804, 350)
        Else
            Me.Size = New Size(804, 302)
            ctrlInvoice.AutoSize = False
            chkInvoice.Text = "+"

        End If
        blnSizeChange = False
    End Sub
#End Region
    ''' <summary>
    ''' YES enables the PF number, start date and office. NO clears the two texts, disables all
    ''' three fields and resets the picker to a fixed date string. Any other text leaves them
    ''' unchanged.
    ''' </summary>
    Private Sub cbo_PF_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_PF.SelectedIndexChanged
        If ddl_PF.Text = "YES" Then
            txt_PfNo.Enabled = True
            dtp_PfStartDate.Enabled = True
            txt_PfOffice.Enabled = True
        ElseIf ddl_PF.Text = "NO" Then
            txt_PfNo.Text = ""
            txt_PfOffice.Text = ""
            txt_PfNo.Enabled = False
            dtp_PfStartDate.Enabled = False
            txt_PfOffice.Enabled = False
            dtp_PfStartDate.Text = Convert.ToString("01/01/1900")
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the ESI number, start date and office.
    ''' </summary>
    Private Sub cbo_ESI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_ESI.SelectedIndexChanged
        If ddl_ESI.Text = "YES" Then
            txt_EsiNo.Enabled = True
            dtp_EsiStartDate.Enabled = True
            txt_EsiOffice.Enabled = True
        ElseIf ddl_ESI.Text = "NO" Then
            txt_EsiNo.Text = ""
            txt_EsiOffice.Text = ""
            txt_EsiNo.Enabled = False
            dtp_EsiStartDate.Enabled = False
            txt_EsiOffice.Enabled = False
            dtp_EsiStartDate.Text = Convert.ToString("01/01/1900")
        End If
    End Sub

End Class
