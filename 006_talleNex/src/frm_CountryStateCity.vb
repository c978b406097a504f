''' <summary>
''' Edits one country, state or city record of a shared master table, picked by the tag type given
''' to the constructor, in NEW, MODIFY or VIEW mode. The constructor only stores its arguments. Load
''' then shows the matching tab, reads the combined country/state/city table, binds the country and
''' state combos from filtered copies of it, and clears, fills or locks the fields for the call
''' type. Choosing a country narrows the state list and sets the parent id, and choosing a state
''' sets the state id. Save runs CheckControl, asks for confirmation, then calls AddCSC_Master or
''' UpdateCSC_Master, which resolve the parent id from the combo text and write one Master_info row
''' through BCLCommonMaster; the blnLoad flag keeps the combo handlers idle while Load binds the
''' lists.
''' </summary>
Public Class frm_CountryStateCity
    'Constructors
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Nothing is loaded here; all layout and data work waits for Load. strDbType defaults to "SQL"
    ''' and is handed to every BCLCommonMaster this form creates.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal TagType As String, ByVal formHeader As String, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal intMst_Id As Integer = 0, Optional ByVal strLblCSCName As String = "", Optional ByVal strLblCSName As String = "", Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")
        'CallType = Call Type i.e NEW,MODIFY,VIEW
        'TagType = Tag Type i.e Country,State,City
        '      formHeader  = Form Header 
        '      Dt_Selected_Record = Selected Record of Grid  if call type is modify or null if call type is New 
        '      intMst_Id = Master ID 
        '      strLblCSCName Labelname for CSC i.e  e.g for city it should be city 
        '      strAddText = Only For State 

        strCallType = CallType
        ' In MODIFY and VIEW this is the id of the record being edited, used by UpdateCSC_Master
        ' and the duplicate check; in NEW mode Load overwrites it.
        intCSC_Id = intMst_Id
        ' When the caller omits the table this field becomes Nothing, replacing the empty table
        ' from its initializer, so MODIFY and VIEW callers must supply a table with at least one
        ' row.
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = formHeader
        strTagType = TagType
        strLabelCSCName = strLblCSCName
        strLabelCSName = strLblCSName
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub
    'Declaration
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' Used with ReleaseCapture in the header MouseDown handler to hand a mouse press on the panel
    ''' to Windows as if it were on the title bar.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Dim strCallType As String
    Dim strFormHeader As String
    Dim strTagType As String
    Dim strLabelCSCName As String
    Dim strLabelCSName As String
    Dim intCSC_Id As Integer
    ''' <summary>
    ''' Holds the country id picked in the country combo until Get_Master_Id runs; for a city,
    ''' Get_Master_Id replaces it with the state id, so the stored parent of a city is its state.
    ''' </summary>
    Dim intParentID As Integer
    ''' <summary>
    ''' Set only by the state combo handler; 0 means no listed state is selected, and CheckControl
    ''' then rejects a city.
    ''' </summary>
    Dim intStateId As Integer
    Dim intCountryId As Integer
    Dim Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' Every country and state row read by Get_CountryStateCity; Dt_Country and Dt_State are
    ''' filtered copies of it.
    ''' </summary>
    Dim Dt_CountryStateCity As New DataTable
    Dim Dt_Country As New DataTable
    Dim Dt_State As New DataTable
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    ''' <summary>
    ''' True while Load binds the combos, so both SelectedIndexChanged handlers return at once
    ''' instead of recomputing ids from half-loaded lists.
    ''' </summary>
    Dim blnLoad As Boolean
    Dim objDataSet As DataSet
    Dim strDatabaseType As String
    Private Sub frm_CountryStateCity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            blnLoad = True
            '  ============ Apply theme  
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            Me.Text = strFormHeader
            lbl_Header.Text = strFormHeader
            Lbl_CSC.Text = strLabelCSCName

            ' Country mode never reads the combined table, hides both pickers, and moves the tab
            ' up and shrinks the form to close the gap. The city branch keeps the designer layout
            ' and loads every state, so the list is narrowed only once a country is chosen.
            If strTagType.ToUpper = "COUNTRY" Then
                tcMain.TabPages.Clear()
                tcMain.TabPages.Add(tpCountry)
                lbl_CountryState.Visible = False
                ddl_Country.Visible = False
                Lbl_State.Visible = False
                ddl_State.Visible = False
                tcMain.Location = New Point(1, 37)
                Me.Size = New Size(386, 234)
            ElseIf strTagType.ToUpper = "STATE" Then
                tcMain.TabPages.Clear()
                tcMain.TabPages.Add(tpState)
                lbl_CountryState.Visible = True
                ddl_Country.Visible = True
                Lbl_State.Visible = False
                ddl_State.Visible = False
                tcMain.Location = New Point(1, 68)
                Me.Size = New Size(386, 268)
                Get_CountryStateCity()
                Fill_Country_DataTable()
            ElseIf strTagType.ToUpper = "CITY" Then
                tcMain.TabPages.Clear()
                tcMain.TabPages.Add(tpCity)
                Get_CountryStateCity()
                Fill_Country_DataTable()
                Fill_State_DataTable()
            End If
            ' Cleared before the call-type step, so the combo handlers are live while Fill_Data
            ' writes the combo text in MODIFY and VIEW.
            blnLoad = False

            ' The call type is matched case-insensitively. Any other value leaves both blnNew and
            ' blnEdit False, so Save validates and then does nothing.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                ModGeneral.Clear_Control(Me)
                ' Only a first guess used by the duplicate check; AddCSC_Master fetches the max id
                ' again just before inserting.
                intCSC_Id = LoadMaxCSC_ID()
                txt_CSC_Name.Focus()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                Fill_Data()
                blnNew = False
                blnEdit = True
                txt_CSC_Name.Focus()
            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_Data()
                ' The Save button is also disabled explicitly after Enable_False runs on the form.
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False

            End If
            blnLoad = False
            ' Handlers are attached after setup, so the border is drawn on every paint and a
            ' resize repaints the whole form, letting the border follow the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_Data()
        Try
            ' With no rows, every field keeps its cleared or designer value.
            If Dt_SelectedMaster.Rows.Count > 0 Then
                ' The country fields are filled for every tag type, but only the country tab is
                ' shown when the tag is COUNTRY.
                txtCountry.Text = Dt_SelectedMaster.Rows(0)("name")
                txtContryRem.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")), "", Dt_SelectedMaster.Rows(0)("remarks"))
                ' These tag checks, like those in CheckControl, Get_Master_Id and the save
                ' methods, compare without ToUpper. They match only when the caller passed the tag
                ' in upper case.
                If strTagType = "STATE" Or strTagType = "CITY" Then
                    ' A state or city record must carry a "country" column, and a city record also
                    ' needs a "State" column (see below).
                    ddl_Country.Text = Dt_SelectedMaster.Rows(0)("country")
                End If
                If strTagType = "STATE" Then
                    txtState.Text = Dt_SelectedMaster.Rows(0)("name")
                    txtStateRem.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")), "", Dt_SelectedMaster.Rows(0)("remarks"))
                End If
                If strTagType = "CITY" Then
                    txt_CSC_Name.Text = Dt_SelectedMaster.Rows(0)("name")
                    ddl_State.Text = Dt_SelectedMaster.Rows(0)("State")
                    ' The pin, STD and remarks columns may be DBNull; each null becomes an empty
                    ' string.
                    txt_Pincode.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("pin_code")), "", Dt_SelectedMaster.Rows(0)("pin_code"))
                    txt_STDCode.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("std_code")), "", Dt_SelectedMaster.Rows(0)("std_code"))
                    txt_Remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")), "", Dt_SelectedMaster.Rows(0)("remarks"))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Any exception is shown and the function falls through to its end, returning 0.
    ''' </summary>
    Public Function LoadMaxCSC_ID() As Integer
        Using objMstCommon As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, strTagType, strDatabaseType, 1)

            Try
                Return objMstCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    Private Sub Get_CountryStateCity()
        Try

            ' Reset first, so a failed read leaves an empty table here rather than the rows of an
            ' earlier call.
            Dt_CountryStateCity = New DataTable()
            Using objMstCommon As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CSC", strDatabaseType, 1)

                ' Later filters on tag_type 'COUNTRY' and 'STATE' split this one table, so it must
                ' carry both kinds of rows and the tag_type, parent_id, name and id columns.
                Dt_CountryStateCity = objMstCommon.GetMaster(0, strDatabaseType).Tables("Master_info")

            End Using


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_Country_DataTable()
        Try
            ' The filter stays on the shared view afterwards. Fill_State_DataTable and the country
            ' handler each set their own filter before copying, so the order of these calls does
            ' not matter.
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'COUNTRY' "
            Dt_Country = Dt_CountryStateCity.DefaultView.ToTable
            ' The selection is reset before the items are cleared, so no stale index points into
            ' the old list.
            ddl_Country.SelectedIndex = -1
            ddl_Country.Items.Clear()
            ddl_Country.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDataTable
            ddl_Country.SourceDataString = New String(0) {"name"} '// setta la combo da dove prendere i dati
            ddl_Country.SourceDataTable = Dt_Country '// setta il datatable che le fa riferimento

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_State_DataTable()
        Try
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' "
            Dt_State = Dt_CountryStateCity.DefaultView.ToTable
            ddl_State.SelectedIndex = -1
            ddl_State.Items.Clear()
            ddl_State.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDataTable
            ddl_State.SourceDataString = New String(0) {"name"} '// setta la combo da dove prendere i dati
            ddl_State.SourceDataTable = Dt_State '// setta il datatable che le fa riferimento

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes. Each Exit Function returns the default False. A
    ''' tag other than the three upper-case values passes straight through.
    ''' </summary>
    Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If strTagType = "COUNTRY" Then
            If IsInvalidField(txtCountry, ep, "Please Enter Country Name !", "Country Name is Required") = False Then
                Exit Function
            End If
            If IsAlreadyExistCommonMaster(txtCountry.Text.Trim, intCSC_Id, 0) = True Then
                MessageBox.Show("Duplicate Country Name !", "Country Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txtCountry.Focus()
                Exit Function
            End If
        ElseIf strTagType = "STATE" Then
            ' A value of 0 means the country combo text matched no row in Dt_Country, or no
            ' country was ever chosen.
            If intParentID = 0 Then
                MessageBox.Show("Please Select Country..!", "Invalid Country", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Function
            End If
            If IsInvalidField(txtState, ep, "Please Enter State Name !", "State Name is Required") = False Then
                Exit Function
            End If
            If IsAlreadyExistCommonMaster(txtState.Text.Trim, intCSC_Id, 0) = True Then
                MessageBox.Show("Duplicate State Name !", "State Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txtState.Focus()
                Exit Function
            End If

        ElseIf strTagType = "CITY" Then
            ' For a city this field still holds the country id here; Get_Master_Id swaps in the
            ' state id only after validation.
            If intParentID = 0 Then
                MessageBox.Show("Please Select Country Name..!", "Invalid Country Name", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Function
            End If
            If intStateId = 0 Then
                MessageBox.Show("Please Select State Name..!", "Invalid State Name", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Function
            End If
            If IsInvalidField(txt_CSC_Name, ep, "Please Enter City Name !", "City Name is Required") = False Then
                Exit Function
            End If
            ' A city name is checked with the selected state id as parent, while country and state
            ' names are checked with parent 0.
            If IsAlreadyExistCommonMaster(txt_CSC_Name.Text.Trim, intCSC_Id, intStateId) = True Then
                MessageBox.Show("Duplicate City Name !", "City Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txt_CSC_Name.Focus()
                Exit Function
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' There is no Try here, so a failure reaches the handler in btn_Save_Click. The id arrives as
    ''' a String and is converted back with CInt before the call.
    ''' </summary>
    Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String, Optional ByVal intParentId As Integer = 0) As Boolean
        Using objMstCommon As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, strTagType, strDatabaseType, 1)

            Return (objMstCommon.IsAlreadyMasterName(CompanyNm, CInt(strcompcode), intParentId, strDatabaseType, Date.MinValue))
        End Using
    End Function
    ''' <summary>
    ''' Resolves the parent from the combo text rather than from the ids held by the handlers: the
    ''' country id for a state, the state id for a city, and 0 for a country.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            Dim foundrows_Country() As DataRow
            Dim foundrows_State() As DataRow

            If strTagType = "STATE" Then
                ' Single quotes are doubled so the name stays one literal in the Select filter;
                ' for example O'Brien becomes name='O''Brien'. If several rows share the name, the
                ' first one wins.
                foundrows_Country = Dt_Country.Select("name='" + ddl_Country.Text.Trim.Replace("'", "''") + "'")
                If foundrows_Country.Length > 0 Then
                    intParentID = foundrows_Country(0)("id")
                Else
                    intParentID = 0
                    Exit Sub
                End If
            ElseIf strTagType = "CITY" Then
                ' The search runs in whatever list the state combo now holds, which is all states
                ' until a country is chosen.
                foundrows_State = Dt_State.Select("name='" + ddl_State.Text.Trim.Replace("'", "''") + "'")
                If foundrows_State.Length > 0 Then
                    intParentID = foundrows_State(0)("id")
                Else
                    intParentID = 0
                    Exit Sub

                End If
            Else
                intParentID = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only after AddMaster reports success. A failed insert throws, its message is
    ''' shown in the Catch block, and the function returns the default False.
    ''' </summary>
    Function AddCSC_Master() As Boolean
        Try
            Get_Master_Id()
            Using objMstCommon As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, strTagType, strDatabaseType, 1)

                objDataSet = objMstCommon.GetNewMasterDS()
                Dim drNew1 As DataRow
                drNew1 = objDataSet.Tables("Master_info").NewRow
                ' This later value replaces the one fetched by LoadMaxCSC_ID and is the id that
                ' gets stored.
                intCSC_Id = objMstCommon.GetMaxMasterID(strDatabaseType)
                drNew1("id") = intCSC_Id
                If strTagType = "COUNTRY" Then
                    drNew1("name") = Trim(txtCountry.Text.Trim)
                ElseIf strTagType = "STATE" Then
                    drNew1("name") = Trim(txtState.Text.Trim)
                ElseIf strTagType = "CITY" Then
                    drNew1("name") = Trim(txt_CSC_Name.Text.Trim)
                End If
                drNew1("parent_id") = intParentID
                drNew1("tag_type") = strTagType
                If strTagType = "COUNTRY" Then
                    drNew1("remarks") = Trim(txtContryRem.Text.Trim)
                    ' Countries and states store "0" for the pin and STD codes; only cities take
                    ' them from the form.
                    drNew1("pin_code") = "0"
                    drNew1("std_code") = "0"
                ElseIf strTagType = "STATE" Then
                    drNew1("remarks") = Trim(txtStateRem.Text.Trim)
                    drNew1("pin_code") = "0"
                    drNew1("std_code") = "0"
                ElseIf strTagType = "CITY" Then
                    drNew1("remarks") = Trim(txt_Remarks.Text.Trim)
                    drNew1("pin_code") = Trim(txt_Pincode.Text.Trim)
                    drNew1("std_code") = Trim(txt_STDCode.Text.Trim)
                End If
                ' NewRow only builds a detached row with the table's schema. The row must be added
                ' to the table before the dataset is passed to AddMaster.
                objDataSet.Tables("Master_info").Rows.Add(drNew1)
                If objMstCommon.AddMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert " & strTagType & " Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds the same row as AddCSC_Master, but keeps the id from the constructor and calls
    ''' UpdateMaster. On failure it shows the message and returns False.
    ''' </summary>
    Function UpdateCSC_Master() As Boolean
        Try
            Get_Master_Id()
            Using objMstCommon As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, strTagType, strDatabaseType, 1)

                ' A fresh row is built instead of editing a fetched one, so every column is
                ' rewritten from the form, including the codes set to "0" for countries and
                ' states.
                objDataSet = objMstCommon.GetNewMasterDS()
                Dim drNew1 As DataRow
                drNew1 = objDataSet.Tables("Master_info").NewRow
                drNew1("id") = intCSC_Id
                If strTagType = "COUNTRY" Then
                    drNew1("name") = Trim(txtCountry.Text.Trim)
                ElseIf strTagType = "STATE" Then
                    drNew1("name") = Trim(txtState.Text.Trim)
                ElseIf strTagType = "CITY" Then
                    drNew1("name") = Trim(txt_CSC_Name.Text.Trim)
                End If
                drNew1("parent_id") = intParentID
                drNew1("tag_type") = strTagType
                If strTagType = "COUNTRY" Then
                    drNew1("remarks") = Trim(txtContryRem.Text.Trim)
                    drNew1("pin_code") = "0"
                    drNew1("std_code") = "0"
                ElseIf strTagType = "STATE" Then
                    drNew1("remarks") = Trim(txtStateRem.Text.Trim)
                    drNew1("pin_code") = "0"
                    drNew1("std_code") = "0"
                ElseIf strTagType = "CITY" Then
                    drNew1("remarks") = Trim(txt_Remarks.Text.Trim)
                    drNew1("pin_code") = Trim(txt_Pincode.Text.Trim)
                    drNew1("std_code") = Trim(txt_STDCode.Text.Trim)
                End If
                objDataSet.Tables("Master_info").Rows.Add(drNew1)
                If objMstCommon.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update " & strTagType & " Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then
                Exit Sub
            End If
            ' In VIEW mode neither flag is set, so nothing happens after validation even if Save
            ' is reached.
            If blnNew = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' A failed insert has already shown its error inside AddCSC_Master, so the
                    ' form simply stays open. A failed update shows the extra message below as
                    ' well.
                    If AddCSC_Master() = True Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If

            ElseIf blnEdit = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If UpdateCSC_Master() = True Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub ddl_Country_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_Country.SelectedIndexChanged
        Try
            ' Skipped while Load binds the combos, because the lists are still being set up.
            If blnLoad = True Then
                Exit Sub
            End If
            Dim foundrows_Country() As DataRow
            foundrows_Country = Dt_Country.Select("name='" + ddl_Country.Text.Trim.Replace("'", "''") + "'")
            If foundrows_Country.Length > 0 Then
                intParentID = foundrows_Country(0)("id")
            Else
                intParentID = 0
            End If
            ' Copies the country id found for the chosen name.
            intCountryId = intParentID
            ' The filter matches on parent_id and tag_type, so the state list holds only state rows
            ' whose parent is the chosen country. ToTable copies those rows, so a later RowFilter change
            ' on the shared view does not alter Dt_State.
            Dt_CountryStateCity.DefaultView.RowFilter = "parent_id = " + intParentID.ToString + " and tag_type = 'STATE' "
            Dt_State = Dt_CountryStateCity.DefaultView.ToTable

            ' The state combo is re-bound to the narrowed list with no state selected.
            ddl_State.SelectedIndex = -1
            ddl_State.Items.Clear()
            ddl_State.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDataTable
            ddl_State.SourceDataString = New String(0) {"name"} '// setta la combo da dove prendere i dati
            ddl_State.SourceDataTable = Dt_State '// setta il datatable che le fa riferimento 

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the id of the chosen state for CheckControl. A name not found in the current Dt_State
    ''' gives 0, which blocks saving a city.
    ''' </summary>
    Private Sub ddl_State_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_State.SelectedIndexChanged
        If blnLoad = True Then
            Exit Sub
        End If
        Dim foundrows_State() As DataRow
        foundrows_State = Dt_State.Select("name='" + ddl_State.Text.Trim.Replace("'", "''") + "'")
        If foundrows_State.Length > 0 Then
            intStateId = foundrows_State(0)("id")
        Else
            intStateId = 0
        End If
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame around the form, but only when the painted control is the form
    ''' itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim cs As Control = CType(sender, Control)
        If cs.Name = Me.Name Then
            ' GDI+ draws a rectangle one pixel wider and taller than its size, so Width - 1 and
            ' Height - 1 keep the right and bottom edges inside the client area.
            e.Graphics.DrawRectangle(System.Drawing.Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Matches the EventHandler signature so Resize can be wired to it, and repaints the whole form
    ''' through the base Invalidate.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Wired to the header panel's MouseDown. Releasing mouse capture and then sending
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the press as a title-bar drag, so
    ''' dragging the panel moves the form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)

    End Sub

End Class
