' Shows an employee's nominee records in dgv_Nominee and copies the entered row into the nominee
' and guardian edit controls. It also fills the relationship, country, state and city combo boxes
' from master tables, and turns the combo texts back into ids. Fill_Grid and the CellEnter handler
' share the blnLoad flag, so rows are not read while the grid is being rebound. All country, state
' and city lists come from the one table that Get_CountryStateCity fetches, so that call must run
' before the three Fill_*ComboBox_DataTable methods and before Get_MasterId_CSC_N.
Imports CustomTextBox
Imports CustomGridView
Imports CustomCombobox
Imports System.Data.SqlClient
Imports BCLWorkforce
Partial Public Class frm_EmpNomination
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Rows of the relationship master. The combo shows the "name" column, and Get_RelationshipId_N
    ''' maps the chosen name back to its "id".
    ''' </summary>
    Private Dt_Relationship As New DataTable()
    ''' <summary>
    ''' Holds every country, state and city row at once. Rows are told apart by tag_type and are
    ''' linked to their parent by parent_id, which Get_MasterId_CSC_N uses to narrow states to a
    ''' country and cities to a state.
    ''' </summary>
    Private Dt_CountryStateCity As New DataTable()
    ''' <summary>
    ''' Dt_Country, Dt_State and Dt_City are copies made with DefaultView.ToTable, so they keep
    ''' their rows after the shared RowFilter is changed for another level.
    ''' </summary>
    Private Dt_Country As New DataTable()
    Private Dt_State As New DataTable()
    Private Dt_City As New DataTable()
#Region " Form Events "
    Private Sub Fill_Grid()
        Try
            ' While blnLoad is True the CellEnter handler exits at once, so cell events raised
            ' while the grid is rebound do not read half-built rows into the controls.
            blnLoad = True
            blnNew = True
            Using objCommonMaster As New BCLCommonMaster(G_ConString, "NOMINATION_FILL_GRID", strDatabaseType, 1)
                Dt_FillGrid = New DataTable()
                ' The master call receives intEmpId, which the constructor set, and returns a set
                ' whose "Master_info" table holds that employee's nominee rows.
                Dt_FillGrid = objCommonMaster.GetMaster(intEmpId, strDatabaseType).Tables("Master_info")
                ' With AutoGenerateColumns off, only the columns created below exist. The
                ' CellEnter handler reads cells by these exact names, so any name it reads must be
                ' created here.
                dgv_Nominee.AutoGenerateColumns = False
                ' Clearing DataSource first detaches the grid from the previous table before the
                ' new one is bound.
                dgv_Nominee.DataSource = Nothing
                dgv_Nominee.DataSource = Dt_FillGrid
                ' Most columns get width 0 and exist only to carry values for the CellEnter
                ' handler. Nonzero widths are given only to name_n, gender_n, relationship_id, the
                ' three share columns and is_esic.
                dgv_Nominee.CreateTextBox("sno", "sno", 0, True, False)
                dgv_Nominee.CreateTextBox("emp_id", "emp_id", 0, True, False)
                dgv_Nominee.CreateTextBox("app_date", "", 0, True, False)
                dgv_Nominee.CreateTextBox("name_n", "Nominee Name", 350, True, True)
                dgv_Nominee.CreateTextBox("gender_n", "Gender", 100, True, True)
                dgv_Nominee.CreateTextBox("dob", "dob", 0, False, False)
                dgv_Nominee.CreateTextBox("relationship_id", "Relationship", 130, False, True)
                dgv_Nominee.CreateTextBox("add_n", "add_n", 0, False, False)
                dgv_Nominee.CreateTextBox("country_id_n", "country_id_n", 0, False, False)
                dgv_Nominee.CreateTextBox("state_id_n", "state_id_n", 0, False, False)
                dgv_Nominee.CreateTextBox("city_id_n", "city_id_n", 0, False, False)
                dgv_Nominee.CreateTextBox("pin_code_n", "pin_code_n", 0, False, False)
                dgv_Nominee.CreateTextBox("phone_no_n", "phone_no_n", 0, False, False)
                dgv_Nominee.CreateTextBox("email_n", "email_n", 0, False, False)
                dgv_Nominee.CreateTextBox("gender_g", "gender_g", 0, False, False)
                dgv_Nominee.CreateTextBox("add_g", "add_g", 0, False, False)
                dgv_Nominee.CreateTextBox("country_id_g", "country_id_g", 0, False, False)
                dgv_Nominee.CreateTextBox("state_id_g", "state_id_g", 0, False, False)
                dgv_Nominee.CreateTextBox("city_id_g", "city_id_g", 0, False, False)
                dgv_Nominee.CreateTextBox("pin_code_g", "pin_code_g", 0, False, False)
                dgv_Nominee.CreateTextBox("phone_no_g", "phone_no_g", 0, False, False)
                dgv_Nominee.CreateTextBox("email_g", "email_g", 0, False, False)
                dgv_Nominee.CreateTextBox("is_pf", "is_pf", 0, False, False)
                dgv_Nominee.CreateTextBox("pf_per", "PF Share %", 110, False, True)
                dgv_Nominee.CreateTextBox("is_esic", "is_esic", 50, False, False)
                dgv_Nominee.CreateTextBox("esic_per", "ESIC Share %", 110, False, True)
                dgv_Nominee.CreateTextBox("is_pension", "is_pension", 0, False, False)
                dgv_Nominee.CreateTextBox("pension_per", "Pension Share %", 110, False, True)
                dgv_Nominee.CreateTextBox("is_active", "", 0, True, False)
                dgv_Nominee.CreateTextBox("cdate", "", 0, True, False)
                dgv_Nominee.CreateTextBox("mdate", "", 0, True, False)
                dgv_Nominee.CreateTextBox("cuser", "", 0, True, False)
                dgv_Nominee.CreateTextBox("muser", "", 0, True, False)
                dgv_Nominee.CreateTextBox("remarks", "remarks", 0, False, False)
                dgv_Nominee.CreateTextBox("status", "Status", 0, False, False)
                dgv_Nominee.CreateTextBox("name_g", "Guardian Name", 0, False, False)
                dgv_Nominee.CreateTextBox("is_nominee", "is_nominee", 0, False, False)
                ' The nominee name column takes whatever width the fixed-width columns leave over.
                dgv_Nominee.Columns("name_n").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End Using
            ' Both flags are reset only when the load succeeds. The catch block resets blnLoad but
            ' leaves blnNew True.
            blnLoad = False
            blnNew = False
        Catch ex As Exception
            blnLoad = False
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies every cell of the entered row into the edit controls and keeps sno in intSno. An
    ''' empty text cell clears its control (Nothing). An empty date cell sets the picker's MinDate,
    ''' an empty relationship sets "", and an empty cuser sets 0. A DBNull cell gives "" from
    ''' ToString and so counts as empty.
    ''' </summary>
    Private Sub dgvSalRange_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Nominee.CellEnter
        Try
            ' Skips rows while Fill_Grid is rebinding or while an earlier load has left blnLoad
            ' set.
            If blnLoad Then Exit Sub
            ' intSno keeps the serial number of the entered row.
            intSno = dgv_Nominee("sno", e.RowIndex).Value
            ' IIf evaluates both branches, so ToString runs on the cell in either case. A cell
            ' whose Value is Nothing throws here, and the catch shows the error, leaving the
            ' controls below unchanged. A non-empty string is converted to Date through late
            ' binding.
            dtp_ApplicableDate.Value = IIf(String.IsNullOrEmpty(dgv_Nominee("app_date", e.RowIndex).Value.ToString()), dtp_ApplicableDate.MinDate, dgv_Nominee("app_date", e.RowIndex).Value.ToString())
            txt_Name_N.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("name_n", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("name_n", e.RowIndex).Value.ToString())
            ddl_Gender_N.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("gender_n", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("gender_n", e.RowIndex).Value.ToString())
            dtp_DOB_N.Value = IIf(String.IsNullOrEmpty(dgv_Nominee("dob", e.RowIndex).Value.ToString()), dtp_DOB_N.MinDate, dgv_Nominee("dob", e.RowIndex).Value.ToString())
            ' The relationship combo is set by text. Get_RelationshipId_N finds an id only if this
            ' text equals a "name" in Dt_Relationship; otherwise it yields -1.
            ddl_Relationship_N.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("relationship_id", e.RowIndex).Value.ToString()), "", dgv_Nominee("relationship_id", e.RowIndex).Value.ToString())
            txt_Address_N.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("add_n", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("add_n", e.RowIndex).Value.ToString())
            ' Country, state and city combos for both nominee and guardian are set by text.
            ' Get_MasterId_CSC_N later resolves these texts back to ids by matching names.
            ddl_Country_N.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("country_id_n", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("country_id_n", e.RowIndex).Value.ToString())
            ddl_State_N.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("state_id_n", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("state_id_n", e.RowIndex).Value.ToString())
            ddl_City_N.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("city_id_n", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("city_id_n", e.RowIndex).Value.ToString())
            txt_Pincode_N.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("pin_code_n", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("pin_code_n", e.RowIndex).Value.ToString())
            txt_Phone_N.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("phone_no_n", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("phone_no_n", e.RowIndex).Value.ToString())
            txt_Email_N.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("email_n", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("email_n", e.RowIndex).Value.ToString())
            ddl_NomineeStatus.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("status", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("status", e.RowIndex).Value.ToString())
            txt_Name_G.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("name_g", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("name_g", e.RowIndex).Value.ToString())
            ddl_Gender_G.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("gender_g", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("gender_g", e.RowIndex).Value.ToString())
            txt_Address_G.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("add_g", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("add_g", e.RowIndex).Value.ToString())
            ddl_Country_G.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("country_id_g", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("country_id_g", e.RowIndex).Value.ToString())
            ddl_State_G.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("state_id_g", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("state_id_g", e.RowIndex).Value.ToString())
            ddl_City_G.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("city_id_g", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("city_id_g", e.RowIndex).Value.ToString())
            txt_Pincode_G.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("pin_code_g", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("pin_code_g", e.RowIndex).Value.ToString())
            txt_Phone_G.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("phone_no_g", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("phone_no_g", e.RowIndex).Value.ToString())
            txt_Email_G.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("email_g", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("email_g", e.RowIndex).Value.ToString())
            ' Flag cells are compared with True, so any value that does not equal True leaves the
            ' box unchecked.
            chk_IsPf.Checked = IIf(dgv_Nominee("is_pf", e.RowIndex).Value = True, True, False)
            txt_SharePer_Pf.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("pf_per", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("pf_per", e.RowIndex).Value.ToString())
            chk_IsEsic.Checked = IIf(dgv_Nominee("is_esic", e.RowIndex).Value = True, True, False)
            txt_SharePer_Esic.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("esic_per", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("esic_per", e.RowIndex).Value.ToString())
            chk_IsPension.Checked = IIf(dgv_Nominee("is_pension", e.RowIndex).Value = True, True, False)
            txt_SharePer_Pension.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("pension_per", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("pension_per", e.RowIndex).Value.ToString())
            chk_IsActive.Checked = IIf(dgv_Nominee("is_active", e.RowIndex).Value = True, True, False)
            ' The creation date (cdate) and creating user (cuser) of the entered row are kept in
            ' fields, separate from the applicable date shown in the picker. An empty cuser
            ' becomes 0.
            date_Applicable = IIf(String.IsNullOrEmpty(dgv_Nominee("cdate", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("cdate", e.RowIndex).Value.ToString())
            int_cuser = IIf(String.IsNullOrEmpty(dgv_Nominee("cuser", e.RowIndex).Value.ToString()), 0, dgv_Nominee("cuser", e.RowIndex).Value.ToString())
            txt_Remarks.Text = IIf(String.IsNullOrEmpty(dgv_Nominee("remarks", e.RowIndex).Value.ToString()), Nothing, dgv_Nominee("remarks", e.RowIndex).Value.ToString())
            chk_IsNominee.Checked = IIf(dgv_Nominee("is_nominee", e.RowIndex).Value = True, True, False)
            ' Ends with blnLoad False, so the next CellEnter is not skipped.
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the relationship master (key 0) and rebinds ddl_Relationship_N to show its "name"
    ''' column. Clearing the selection before the items ensures no stale entry stays selected.
    ''' </summary>
    Private Sub Fill_Relationship()
        Try
            Dt_Relationship = New DataTable()
            Using objCommonMaster As New BCLCommonMaster(G_ConString, "RELATIONSHIP", strDatabaseType, 1)
                Dt_Relationship = objCommonMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ddl_Relationship_N.SelectedIndex = -1
            ddl_Relationship_N.Items.Clear()
            ddl_Relationship_N.LoadingType = CaricamentoCombo.DataTable
            ddl_Relationship_N.SourceDataString = {"name"}
            ddl_Relationship_N.SourceDataTable = Dt_Relationship
        Catch ex As Exception
            ' On failure only a message box is shown. Dt_Relationship stays the empty table
            ' created above, so later name lookups find nothing.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the combined country/state/city master (key 0) once. If the call fails, the table
    ''' stays an empty DataTable with no tag_type column. The RowFilter in the Fill methods then
    ''' raises an error, which those methods show in a message box.
    ''' </summary>
    Private Sub Get_CountryStateCity()
        Try
            Dt_CountryStateCity = New DataTable()
            Using objCommon As New BCLCommonMaster(G_ConString, "CSC", strDatabaseType, 1)
                Dt_CountryStateCity = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_CountryComboBox_DataTable()
        Try
            ' The filter is set on the table's shared DefaultView and stays set after this method,
            ' so the last Fill method called decides what the view shows. DataTable.Select, used
            ' by the id lookups, ignores the view and searches all rows.
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'COUNTRY' "
            ' ToTable copies only the rows the filter currently passes, so Dt_Country stays a
            ' fixed list of countries.
            Dt_Country = Dt_CountryStateCity.DefaultView.ToTable()
            ddl_Country_N.SelectedIndex = -1
            ddl_Country_N.Items.Clear()
            ddl_Country_N.LoadingType = CaricamentoCombo.DataTable
            ddl_Country_N.SourceDataString = {"name"}
            ddl_Country_N.SourceDataTable = Dt_Country

            ' The guardian country combo is bound to the same Dt_Country table as the nominee
            ' combo.
            ddl_Country_G.SelectedIndex = -1
            ddl_Country_G.Items.Clear()
            ddl_Country_G.LoadingType = CaricamentoCombo.DataTable
            ddl_Country_G.SourceDataString = {"name"}
            ddl_Country_G.SourceDataTable = Dt_Country
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_StateComboBox_DataTable()
        Try
            ' Dt_State holds the states of every country. Narrowing to one country happens only in
            ' Get_MasterId_CSC_N, through parent_id.
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' "
            Dt_State = Dt_CountryStateCity.DefaultView.ToTable()
            ddl_State_N.SelectedIndex = -1
            ddl_State_N.Items.Clear()
            ddl_State_N.LoadingType = CaricamentoCombo.DataTable
            ddl_State_N.SourceDataString = {"name"}
            ddl_State_N.SourceDataTable = Dt_State
            ddl_State_G.SelectedIndex = -1
            ddl_State_G.Items.Clear()
            ddl_State_G.LoadingType = CaricamentoCombo.DataTable
            ddl_State_G.SourceDataString = {"name"}
            ddl_State_G.SourceDataTable = Dt_State
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_CityComboBox_DataTable()
        Try
            ' Dt_City likewise holds all cities. A city's state is checked only through parent_id
            ' during id resolution.
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'CITY' "
            Dt_City = Dt_CountryStateCity.DefaultView.ToTable()
            ddl_City_N.SelectedIndex = -1
            ddl_City_N.Items.Clear()
            ddl_City_N.LoadingType = CaricamentoCombo.DataTable
            ddl_City_N.SourceDataString = {"name"}
            ddl_City_N.SourceDataTable = Dt_City
            ddl_City_G.SelectedIndex = -1
            ddl_City_G.Items.Clear()
            ddl_City_G.LoadingType = CaricamentoCombo.DataTable
            ddl_City_G.SourceDataString = {"name"}
            ddl_City_G.SourceDataTable = Dt_City
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
#Region " Form Constructor "
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores the caller's arguments in the form's shared fields before InitializeComponent.
    ''' intMst_Id becomes intEmpId, which Fill_Grid passes to the master call. When omitted it is 0,
    ''' and strDbtype defaults to "SQL".
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal empName As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strEmpName = empName
        strFormName = frmHeaderName
        intEmpId = intMst_Id
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
#End Region
    Private Sub Get_RelationshipId_N()
        Try
            ' Trims the combo text and doubles any single quote so the name parses inside the
            ' quoted filter literal; for example O'Brien becomes name='O''Brien'. When several
            ' rows match, the first one is used.
            Dim ar_Relationship() As DataRow = Dt_Relationship.Select("name='" & ddl_Relationship_N.Text.Trim().Replace("'", "''") & "'")
            If ar_Relationship.Length > 0 Then
                intRelationship = ar_Relationship(0)("id").ToString()
            Else
                ' -1 marks a relationship whose text matched no master name, including an empty
                ' combo.
                intRelationship = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves the nominee's country, state and city combo texts to ids: the country from
    ''' Dt_Country, the state among that country's states and the city among that state's cities in
    ''' Dt_CountryStateCity. An unknown country sets all three ids to -1 and stops, and a country
    ''' with no states sets state and city to -1.
    ''' </summary>
    Private Sub Get_MasterId_CSC_N()
        Try
            ' The nominee country is matched by name in the Dt_Country copy, using the same quote
            ' doubling as the relationship lookup.
            Dim ar_Country() As DataRow = Dt_Country.Select("name='" & ddl_Country_N.Text.Trim().Replace("'", "''") & "'")
            If ar_Country.Length > 0 Then
                intCountryId_n = ar_Country(0)("id").ToString()
            Else
                intCountryId_n = -1
                intStateId_n = -1
                intCityId_n = -1
                ' Without a country id, state and city cannot be narrowed, so all three ids are
                ' set to -1 and the method returns.
                Exit Sub
            End If
            ' The state is looked up among the chosen country's states, not in Dt_State, which the
            ' guardian's country also refills. If no name matches, intStateId_n is set to -1.
            If Dt_CountryStateCity.Select("parent_id = " & intCountryId_n.ToString).Length > 0 Then
                ' The filter combines parent and name. For example, country id 5 and state text X
                ' give "parent_id = 5 AND name='X'", so a state with the same name under another
                ' country is not picked.
                ar_Country = Dt_CountryStateCity.Select("parent_id = " & intCountryId_n.ToString & " AND name='" & ddl_State_N.Text.Trim().Replace("'", "''") & "'")
                If ar_Country.Length > 0 Then
                    intStateId_n = ar_Country(0)("id").ToString()
                Else
                    intStateId_n = -1
                End If
            Else
                intStateId_n = -1
                intCityId_n = -1
                Exit Sub
            End If
            ' The city is looked up among the state's cities. If no city name matches, or the state
            ' has none, intCityId_n is set to -1.
            If Dt_CountryStateCity.Select("parent_id = " & intStateId_n.ToString).Length > 0 Then
                ar_Country = Dt_CountryStateCity.Select("parent_id = " & intStateId_n.ToString & " AND name='" & ddl_City_N.Text.Trim().Replace("'", "''") & "'")
                If ar_Country.Length > 0 Then
                    intCityId_n = ar_Country(0)("id").ToString()
                Else
                    intCityId_n = -1
                End If
            Else
                intCityId_n = -1
            End If
        Catch ex As Exception
            ' On an error the message is shown, and any ids not yet assigned in this call keep
            ' their earlier values.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
