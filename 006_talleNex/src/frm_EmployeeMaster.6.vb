' Loads one combined country/state/city master table and slices it into cascading combo box
' sources for the permanent (Per) and residential (Res) address blocks. Call order matters:
' Get_CountryStateCity fills the shared table first, then Fill_Country_DataTable, then the state
' fill and then the city fill for each block. The state fill stores the country id that the city
' fill reads. All filters go through Dt_CountryStateCity.DefaultView, so each step overwrites the
' RowFilter left by the one before.
Imports BCLWorkforce
Imports BCLWorkforce.BCLCommonMaster
Imports BCLWorkforce.BCLEmployeeMaster
Imports BCLWorkforce.CommonFunctions
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Forms.SendKeys
Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    Dim Dt_Qualification As New DataTable, Dt_Experience As New DataTable
    Dim Dt_QualNew As New DataTable, Dt_ExpNew As New DataTable
    Dim Dt_SelectedEmployee As New DataTable

    ''' <summary>
    ''' Per-lookup tables; the country, state and city ones are filtered snapshots of
    ''' Dt_CountryStateCity rather than separate queries.
    ''' </summary>
    Dim Dt_Company As New DataTable, Dt_Branch As New DataTable, Dt_Department As New DataTable, _
    Dt_Desig As New DataTable, Dt_Grade As New DataTable, Dt_BloodGrp As New DataTable, _
    Dt_Nationality As New DataTable, Dt_Religion As New DataTable, Dt_Social_Status As New DataTable, _
    Dt_Country_Res As New DataTable, Dt_Country_Per As New DataTable, Dt_State_Res As New DataTable, _
    Dt_State_Per As New DataTable, Dt_City_Res As New DataTable, Dt_City_Per As New DataTable, _
    Dt_FillQualification As New DataTable, Dt_CountryStateCity As New DataTable, Dt_RosterScheduleCombo As New DataTable, Dt_GrandTotal As New DataTable, _
    Dt_ShiftGroup As New DataTable, Dt_PayGroup As New DataTable, Dt_ShiftRosterFill As New DataTable, Dt_ShiftRoster As New DataTable, _
    Dt_LeaveGroup As New DataTable, Dt_HolidayGroup As New DataTable, Dt_ShiftMst As New DataTable, Dt_EmpGroup As New DataTable, Dt_WeeklyOff As New DataTable, Dt_PTSetup As New DataTable, Dt_LoadEmpLeave As New DataTable, Dt_EmpLeave As New DataTable, Dt_Calender_Leave As New DataTable, Dt_Calender_Shift As New DataTable, Dt_Bank As New DataTable
    Dim df As New MyProgress
    Dim Arr As New ArrayList
    ''' <summary>
    ''' Pipe-separated list of accepted image extensions, each with its leading dot.
    ''' </summary>
    Dim myext As String = ".gif|.jpg|.jpeg|.bmp|.wmf|.png"
    Dim OpenFileDialog1 As New OpenFileDialog
    Dim Dt_Bonus As New DataTable, Dt_Ot As New DataTable, Dt_Pf As New DataTable, Dt_GetPf As New DataTable, _
    Dt_Esic As New DataTable, Dt_GetEsic As New DataTable, Dt_Emp_Bonus As New DataTable, Dt_Emp_Ot As New DataTable, _
    Dt_EmpKyc As New DataTable
    Dim dts As New DataTable
    Dim strCardNo_prev As Object = ""

    ''' <summary>
    ''' Every method here catches its own exceptions and shows them in a message box, so a failure
    ''' never reaches the caller and the caller cannot detect it.
    ''' </summary>
    Private Sub Get_CountryStateCity()
        Try
            ' The field is reset before the query, so if GetMaster throws the form keeps an empty
            ' table rather than the previously loaded rows.
            Dt_CountryStateCity = New DataTable
            Using objComm As New BCLCommonMaster(G_ConString, "CSC", strDatabaseType, 1)
                ' DataTableCollection.Item returns Nothing when no table is named "Master_info";
                ' the later Select calls would then throw and be caught by their own handlers.
                Dt_CountryStateCity = objComm.GetMaster(0, strDatabaseType).Tables.Item("Master_info")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub Fill_Country_DataTable()
        Try
            ' The RowFilter stays on the shared default view after this method returns, until the
            ' next fill method replaces it.
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'COUNTRY' "
            ' ToTable copies the filtered rows, so changing the filter later does not alter the
            ' combo sources.
            Dt_Country_Per = Dt_CountryStateCity.DefaultView.ToTable()
            ' Clearing the selection before the items keeps the combo from pointing at an index
            ' that no longer exists when it is rebound.
            ddl_Country_Per.SelectedIndex = -1
            ddl_Country_Per.Items.Clear()
            ddl_Country_Per.LoadingType = CustomComboBox.CaricamentoCombo.DaTabellaDB
            ' Country combos carry both name and parent_id; the state and city combos below bind
            ' only name.
            ddl_Country_Per.SourceDataString = New String(1) {"name", "parent_id"}
            ddl_Country_Per.SourceDataTable = Dt_Country_Per
            ' Both country combos share this one DataTable object, not two copies.
            Dt_Country_Res = Dt_Country_Per
            ddl_Country_Res.SelectedIndex = -1
            ddl_Country_Res.Items.Clear()
            ddl_Country_Res.LoadingType = CustomComboBox.CaricamentoCombo.DaTabellaDB
            ddl_Country_Res.SourceDataString = New String(1) {"name", "parent_id"}
            ddl_Country_Res.SourceDataTable = Dt_Country_Res
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Fill_statePer_Combo()
        Try
            Dim row() As DataRow
            ' The country id is found by matching the typed text. Quotes are doubled for the
            ' filter syntax, so a name like St. John's becomes St. John''s. If names are
            ' duplicated, only the first matching row is used.
            row = Dt_CountryStateCity.Select("name='" & ddl_Country_Per.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
            If row.Length > 0 Then
                ' Val gives 0 for a non-numeric id, which yields a state filter that matches only
                ' rows whose parent_id is 0.
                intCountryId_Per = Val(row(0)("id"))
                ' For example, country id 5 gives the filter "tag_type = 'STATE' and parent_id=5".
                Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' and parent_id=" & intCountryId_Per.ToString & "  "
                Dt_State_Per = Dt_CountryStateCity.DefaultView.ToTable()
                ddl_State_Per.SelectedIndex = -1
                ddl_State_Per.Items.Clear()
                ddl_State_Per.LoadingType = CustomComboBox.CaricamentoCombo.DaTabellaDB
                ddl_State_Per.SourceDataString = New String(0) {"name"}
                ddl_State_Per.SourceDataTable = Dt_State_Per
                ' A first state is preselected only for a new record, when states exist and the
                ' country was picked from the list, so that the city cascade has a value to
                ' follow.
                If blnNew = True And ddl_State_Per.Items.Count > 0 And ddl_Country_Per.SelectedIndex > -1 Then
                    ddl_State_Per.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub Fill_stateRes_Combo()
        Try
            Dim row() As DataRow
            ' Same lookup as the permanent block, but it writes intCountryId_Res, which
            ' Fill_CityRes_Combo reads.
            row = Dt_CountryStateCity.Select("name='" & ddl_Country_Res.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
            If row.Length > 0 Then
                intCountryId_Res = Val(row(0)("id"))
                Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' and parent_id=" & intCountryId_Res.ToString & ""
                Dt_State_Res = Dt_CountryStateCity.DefaultView.ToTable()
                ddl_State_Res.SelectedIndex = -1
                ddl_State_Res.Items.Clear()
                ddl_State_Res.LoadingType = CustomComboBox.CaricamentoCombo.DaTabellaDB
                ddl_State_Res.SourceDataString = New String(0) {"name"}
                ddl_State_Res.SourceDataTable = Dt_State_Res
                If blnNew = True And ddl_State_Res.Items.Count > 0 And ddl_Country_Res.SelectedIndex > -1 Then
                    ddl_State_Res.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Fill_CityPer_Combo()
        Try
            ' With no country text, the city list is left as it was.
            If ddl_Country_Per.Text.Trim.Length > 0 Then
                Dim row() As DataRow
                ' The state row is matched by name under the stored country id, not by tag_type.
                ' This depends on Fill_statePer_Combo having set intCountryId_Per for the same
                ' country.
                row = Dt_CountryStateCity.Select("name='" & ddl_State_Per.Text.Trim.Replace("'", "''") & "' and parent_id=" & intCountryId_Per.ToString & "")
                If row.Length > 0 Then
                    intStateId_Per = Val(row(0)("id"))
                    ' For example, state id 12 gives the filter "tag_type = 'CITY' and
                    ' parent_id=12".
                    Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'CITY' and parent_id=" & intStateId_Per.ToString & ""
                    Dt_City_Per = Dt_CountryStateCity.DefaultView.ToTable()
                    ddl_City_Per.SelectedIndex = -1
                    ddl_City_Per.Items.Clear()
                    ddl_City_Per.LoadingType = CustomComboBox.CaricamentoCombo.DaTabellaDB
                    ddl_City_Per.SourceDataString = New String(0) {"name"}
                    ddl_City_Per.SourceDataTable = Dt_City_Per
                    If blnNew = True And ddl_City_Per.Items.Count > 0 And ddl_State_Per.SelectedIndex > -1 Then
                        ddl_City_Per.SelectedIndex = 0
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Fill_CityRes_Combo()
        Try
            If ddl_Country_Res.Text.Trim.Length > 0 Then
                Dim row() As DataRow
                ' Uses intCountryId_Res, so Fill_stateRes_Combo must run first.
                row = Dt_CountryStateCity.Select("name='" & ddl_State_Res.Text.Trim.Replace("'", "''") & "' and parent_id=" & intCountryId_Res.ToString & "")
                If row.Length > 0 Then
                    intStateId_Res = Val(row(0)("id"))
                    Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'CITY' and  parent_id=" & intStateId_Res.ToString & ""
                    Dt_City_Res = Dt_CountryStateCity.DefaultView.ToTable()
                    ddl_City_Res.SelectedIndex = -1
                    ddl_City_Res.Items.Clear()
                    ddl_City_Res.LoadingType = CustomComboBox.CaricamentoCombo.DaTabellaDB
                    ddl_City_Res.SourceDataString = New String(0) {"name"}
                    ddl_City_Res.SourceDataTable = Dt_City_Res
                    If blnNew = True And ddl_City_Res.Items.Count > 0 And ddl_State_Res.SelectedIndex > -1 Then
                        ddl_City_Res.SelectedIndex = 0
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FillCombo_Gender()
        Try
            ' Each call adds both entries again without clearing the list, then selects Male.
            ddl_Gender.Items.Add("Male")
            ddl_Gender.Items.Add("Female")
            ddl_Gender.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The parameters are copied into form-level fields before InitializeComponent. Any handler the
    ''' designer code triggers can therefore already read the call type, employee id, name and
    ''' database type. blnFormLoad marks that loading is in progress.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, Optional ByVal intEmp_Id As Integer = 0, Optional ByVal strEmpName As String = "", Optional ByVal strDbtype As String = "SQL")

        strCallType = CallType
        ' The optional employee id defaults to 0 and is kept as intMaxEmpId.
        intMaxEmpId = intEmp_Id
        Dt_SelectedEmployee = Dt_Selected_Record
        strEmployeeName = strEmpName
        strDatabaseType = strDbtype
        blnFormLoad = True

        ' This call is required by the designer.
        InitializeComponent()

    End Sub


    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' Only a Yes answer closes the form; No leaves it open with its data intact.
        If MessageBox.Show("Are you sure to Exit ?", "Please Confirm to Exit.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
            ' Dispose runs after Close, so the form's controls and resources are released right
            ' away rather than waiting for collection.
            Me.Dispose()
        End If
    End Sub

End Class
