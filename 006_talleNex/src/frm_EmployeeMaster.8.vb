' Handles part of the employee master form: lookup validation for six master combos, loading of
' the qualification and experience grids, copying of the address, and the New Qualification
' button. Each combo's Leave handler looks up the typed name in a cached master DataTable. If the
' name is missing, it checks creation rights and offers to open frm_CommonMaster in NEW mode, then
' reloads that DataTable from BCLCommonMaster and rebinds the combo. The grid loaders read the
' whole EMP_Q or EMP_E master and keep only the rows whose employee_id equals intMaxEmpId.
' FillCombo_Qualification must fill Arr before FillGrid_Qualification builds the qualification
' combo column from it.
#Region "Imports"
Imports System
Imports System.Media
Imports System.Data
Imports BCLWorkforce
Imports CustomTextBox
Imports CustomGridView
Imports CustomGridView.CustomGridView
Imports System.Windows
#End Region

Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"
#End Region

#Region "Controls"
#End Region

#Region "Supporting Subroutines"

#Region "Common Master New Entry"
    ''' <summary>
    ''' Runs when focus leaves the designation combo. The trimmed text is matched exactly against
    ''' the name column of Dt_Desig, with single quotes doubled so the filter expression stays
    ''' valid: typing O'Neil produces name='O''Neil'. If a match is found, or the text is blank,
    ''' nothing happens, so an empty designation is allowed through.
    ''' </summary>
    Private Sub ddl_Designation_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Designation.Leave
        Try
            Dim drCheck() As DataRow = Dt_Desig.Select("name='" & ddl_Designation.Text.Trim.Replace("'", "''") & "'")

            If drCheck.Length = 0 And ddl_Designation.Text.Trim <> "" Then
                ' Get_FormId runs with the master key before UserAccess is built, because the
                ' constructor and the restriction check on the next lines both take intFormID.
                Get_FormId("DESIGNATION")
                Dim U_A As New UserAccess(intFormID, m_Variable.intGlobalUserID, strDatabaseType)
                U_A.Check_Master_Restriction(intFormID, m_Variable.intGlobalUserID)
                ' The restriction check is followed directly by a read of
                ' m_Variable.blnMasterCreationDisable. When it is True, the unknown text is
                ' cleared and focus is put back, so the combo cannot keep a name that has no
                ' master row.
                If m_Variable.blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Designation Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_Designation.Text = ""
                    ddl_Designation.Focus()
                    Exit Sub
                End If
                If MessageBox.Show("Do You Wish To Create New Designation ?", "Designation Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The dialog opens in NEW mode, prefilled with the trimmed typed name.
                    ' ShowDialog blocks until it closes, so the reload below runs whether the user
                    ' saved or cancelled.
                    Dim ref_obj As New frm_CommonMaster("NEW", "Designation Master (New)", "Name", "DESIGNATION", 0, Nothing, ddl_Designation.Text.Trim, strDatabaseType)
                    ref_obj.ShowInTaskbar = False
                    ref_obj.ShowDialog()

                    ' The whole designation master is fetched again, so a row just saved in the
                    ' dialog becomes part of the cached table. The BCLCommonMaster object is
                    ' disposed at End Using, after its table has been taken.
                    Dt_Desig = New DataTable
                    Using desig_obj As New BCLCommonMaster(G_ConString, "DESIGNATION", strDatabaseType, intGlobalUserID)
                        Dt_Desig = desig_obj.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ' The selection and the existing items are cleared before the new table is
                    ' assigned, so the combo is rebuilt only from the reloaded rows, using the
                    ' single column name.
                    ddl_Designation.SelectedIndex = -1
                    ddl_Designation.Items.Clear()
                    ddl_Designation.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddl_Designation.SourceDataString = New String(0) {"name"}
                    ddl_Designation.SourceDataTable = Dt_Desig
                    ' Focus goes back to the combo, so its next Leave runs this check again. If
                    ' the dialog was cancelled, the name is still missing and the prompt appears
                    ' once more.
                    ddl_Designation.Focus()
                Else
                    ' When the user declines to create the designation, the unmatched text is
                    ' discarded rather than kept.
                    ddl_Designation.Text = ""
                End If
            End If
        Catch ex As Exception
            ' Any failure in the lookup, the access check, the dialog or the reload is shown as
            ' its message and swallowed. The combo keeps whatever state it had reached.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same check, create and reload sequence as the designation handler, against Dt_Grade
    ''' and the GRADE master. The lookup uses trimmed text, but the dialog receives ddl_Grade.Text
    ''' untrimmed. The reload passes 1 as the last BCLCommonMaster argument, where the designation
    ''' reload passes intGlobalUserID.
    ''' </summary>
    Private Sub ddl_Grade_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Grade.Leave
        Try
            Dim drCheck() As DataRow = Dt_Grade.Select("name='" & ddl_Grade.Text.Trim.Replace("'", "''") & "'")

            If drCheck.Length = 0 And ddl_Grade.Text.Trim <> "" Then
                Get_FormId("GRADE")
                Dim U_A As New UserAccess(intFormID, m_Variable.intGlobalUserID, strDatabaseType)
                U_A.Check_Master_Restriction(intFormID, m_Variable.intGlobalUserID)
                If m_Variable.blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Grade Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_Grade.Text = ""
                    ddl_Grade.Focus()
                    Exit Sub
                End If
                If MessageBox.Show("Do You Wish To Create New Employee Grade ?", "Grade Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim ref_obj As New frm_CommonMaster("NEW", "Grade Master (New)", "Name", "GRADE", 0, Nothing, ddl_Grade.Text, strDatabaseType)
                    ref_obj.ShowInTaskbar = False
                    ref_obj.ShowDialog()

                    Dt_Grade = New DataTable
                    Using desig_obj As New BCLCommonMaster(G_ConString, "GRADE", strDatabaseType, 1)
                        Dt_Grade = desig_obj.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ddl_Grade.SelectedIndex = -1
                    ddl_Grade.Items.Clear()
                    ddl_Grade.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddl_Grade.SourceDataString = New String(0) {"name"}
                    ddl_Grade.SourceDataTable = Dt_Grade
                    ddl_Grade.Focus()
                Else
                    ddl_Grade.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same sequence for blood group, against Dt_BloodGrp and the BLOODGROUP master. As
    ''' with grade, the dialog is prefilled with the untrimmed combo text.
    ''' </summary>
    Private Sub ddl_Blood_Grp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Blood_Grp.Leave
        Try
            Dim drCheck() As DataRow = Dt_BloodGrp.Select("name='" & ddl_Blood_Grp.Text.Trim.Replace("'", "''") & "'")

            If drCheck.Length = 0 And ddl_Blood_Grp.Text.Trim <> "" Then
                Get_FormId("BLOODGROUP")
                Dim U_A As New UserAccess(intFormID, m_Variable.intGlobalUserID, strDatabaseType)
                U_A.Check_Master_Restriction(intFormID, m_Variable.intGlobalUserID)
                If m_Variable.blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Blood Group Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_Blood_Grp.Text = ""
                    ddl_Blood_Grp.Focus()
                    Exit Sub
                End If
                If MessageBox.Show("Do You Wish To Create New Blood Group ?", "Blood Group Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim ref_obj As New frm_CommonMaster("NEW", "Blood Group Master (New)", "Name", "BLOODGROUP", 0, Nothing, ddl_Blood_Grp.Text, strDatabaseType)
                    ref_obj.ShowInTaskbar = False
                    ref_obj.ShowDialog()

                    Dt_BloodGrp = New DataTable
                    Using desig_obj As New BCLCommonMaster(G_ConString, "BLOODGROUP", strDatabaseType, 1)
                        Dt_BloodGrp = desig_obj.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ddl_Blood_Grp.SelectedIndex = -1
                    ddl_Blood_Grp.Items.Clear()
                    ddl_Blood_Grp.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddl_Blood_Grp.SourceDataString = New String(0) {"name"}
                    ddl_Blood_Grp.SourceDataTable = Dt_BloodGrp
                    ddl_Blood_Grp.Focus()
                Else
                    ddl_Blood_Grp.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same sequence for social status, against Dt_Social_Status and the SOCIALSTATUS
    ''' master. A name that was created is found on the next Leave, because the combo is rebound to
    ''' the reloaded table.
    ''' </summary>
    Private Sub ddl_Social_Status_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Social_Status.Leave
        Try
            Dim drCheck() As DataRow = Dt_Social_Status.Select("name='" & ddl_Social_Status.Text.Trim.Replace("'", "''") & "'")

            If drCheck.Length = 0 And ddl_Social_Status.Text.Trim <> "" Then
                Get_FormId("SOCIALSTATUS")
                Dim U_A As New UserAccess(intFormID, m_Variable.intGlobalUserID, strDatabaseType)
                U_A.Check_Master_Restriction(intFormID, m_Variable.intGlobalUserID)
                If m_Variable.blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Social Status Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_Social_Status.Text = ""
                    ddl_Social_Status.Focus()
                    Exit Sub
                End If
                If MessageBox.Show("Do You Wish To Create New Social Status ?", "Social Status Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim ref_obj As New frm_CommonMaster("NEW", "Social Status Master (New)", "Name", "SOCIALSTATUS", 0, Nothing, ddl_Social_Status.Text, strDatabaseType)
                    ref_obj.ShowInTaskbar = False
                    ref_obj.ShowDialog()

                    Dt_Social_Status = New DataTable
                    Using desig_obj As New BCLCommonMaster(G_ConString, "SOCIALSTATUS", strDatabaseType, 1)
                        Dt_Social_Status = desig_obj.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ddl_Social_Status.SelectedIndex = -1
                    ddl_Social_Status.Items.Clear()
                    ddl_Social_Status.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddl_Social_Status.SourceDataString = New String(0) {"name"}
                    ddl_Social_Status.SourceDataTable = Dt_Social_Status
                    ddl_Social_Status.Focus()
                Else
                    ddl_Social_Status.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same sequence for religion, against Dt_Religion and the RELIGION master. A blank
    ''' entry skips the lookup and the prompts entirely.
    ''' </summary>
    Private Sub ddl_Religion_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Religion.Leave
        Try
            Dim drCheck() As DataRow = Dt_Religion.Select("name='" & ddl_Religion.Text.Trim.Replace("'", "''") & "'")

            If drCheck.Length = 0 And ddl_Religion.Text.Trim <> "" Then
                Get_FormId("RELIGION")
                Dim U_A As New UserAccess(intFormID, m_Variable.intGlobalUserID, strDatabaseType)
                U_A.Check_Master_Restriction(intFormID, m_Variable.intGlobalUserID)
                If m_Variable.blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Religion Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_Religion.Text = ""
                    ddl_Religion.Focus()
                    Exit Sub
                End If
                If MessageBox.Show("Do You Wish To Create New Religion Name ?", "Religion Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim ref_obj As New frm_CommonMaster("NEW", "Religion Master (New)", "Name", "RELIGION", 0, Nothing, ddl_Religion.Text, strDatabaseType)
                    ref_obj.ShowInTaskbar = False
                    ref_obj.ShowDialog()

                    Dt_Religion = New DataTable
                    Using desig_obj As New BCLCommonMaster(G_ConString, "RELIGION", strDatabaseType, 1)
                        Dt_Religion = desig_obj.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ddl_Religion.SelectedIndex = -1
                    ddl_Religion.Items.Clear()
                    ddl_Religion.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddl_Religion.SourceDataString = New String(0) {"name"}
                    ddl_Religion.SourceDataTable = Dt_Religion
                    ddl_Religion.Focus()
                Else
                    ddl_Religion.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same sequence for nationality, against Dt_Nationality and the NATIONALITY master.
    ''' The handler and the combo use the spelling ddl_Natinality, while the table is
    ''' Dt_Nationality.
    ''' </summary>
    Private Sub ddl_Natinality_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Natinality.Leave
        Try
            Dim drCheck() As DataRow = Dt_Nationality.Select("name='" & ddl_Natinality.Text.Trim.Replace("'", "''") & "'")

            If drCheck.Length = 0 And ddl_Natinality.Text.Trim <> "" Then
                Get_FormId("NATIONALITY")
                Dim U_A As New UserAccess(intFormID, m_Variable.intGlobalUserID, strDatabaseType)
                U_A.Check_Master_Restriction(intFormID, m_Variable.intGlobalUserID)
                If m_Variable.blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Nationality Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_Natinality.Text = ""
                    ddl_Natinality.Focus()
                    Exit Sub
                End If
                If MessageBox.Show("Do You Wish To Create New Nationality Name ?", "Nationality Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim ref_obj As New frm_CommonMaster("NEW", "Nationality Master (New)", "Name", "NATIONALITY", 0, Nothing, ddl_Natinality.Text, strDatabaseType)
                    ref_obj.ShowInTaskbar = False
                    ref_obj.ShowDialog()

                    Dt_Nationality = New DataTable
                    Using desig_obj As New BCLCommonMaster(G_ConString, "NATIONALITY", strDatabaseType, 1)
                        Dt_Nationality = desig_obj.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ddl_Natinality.SelectedIndex = -1
                    ddl_Natinality.Items.Clear()
                    ddl_Natinality.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddl_Natinality.SourceDataString = New String(0) {"name"}
                    ddl_Natinality.SourceDataTable = Dt_Nationality
                    ddl_Natinality.Focus()
                Else
                    ddl_Natinality.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region

#Region "Qualification Grid"
    ''' <summary>
    ''' Loads the QUALIFICATION master and appends every row's name to Arr, which
    ''' FillGrid_Qualification uses as the item list for its Qualification combo column. Arr is only
    ''' appended to here, never cleared, so each extra call adds the full set of names again.
    ''' </summary>
    Private Sub FillCombo_Qualification()
        Try
            Dt_FillQualification = New DataTable
            Using desig_obj As New BCLCommonMaster(G_ConString, "QUALIFICATION", strDatabaseType, 1)
                Dt_FillQualification = desig_obj.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            For i = 0 To Dt_FillQualification.Rows.Count - 1
                Arr.Add(Dt_FillQualification.Rows(i).Item("name"))
            Next i
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub FillGrid_Qualification()
        Try
            ' blnDataLoad is raised while the grid is rebound and its columns are rebuilt, and it
            ' is lowered at the end of the Using block. Other handlers can read it to tell loading
            ' apart from user edits.
            blnDataLoad = True
            Using G_QualiInfo As New BCLCommonMaster(G_ConString, "EMP_Q", strDatabaseType, 1)
                Dt_Qualification = G_QualiInfo.GetMaster(0, strDatabaseType).Tables("Master_info")
                ' The full EMP_Q table is narrowed through its DefaultView: with intMaxEmpId = 42
                ' the filter reads employee_id=42. ToTable then copies only those rows into
                ' Dt_QualNew, which is what the grid edits, while Dt_Qualification keeps every
                ' row.
                Dt_Qualification.DefaultView.RowFilter = "employee_id=" & intMaxEmpId.ToString & ""
                Dt_QualNew = Dt_Qualification.DefaultView.ToTable
                ' Setting DataSource to Nothing before rebinding makes the grid drop the previous
                ' binding, so the columns created below start from the new table.
                dgv_Qualification.DataSource = Nothing
                dgv_Qualification.DataSource = Dt_QualNew

                ' The Qualification column is a combo filled from Arr, so it is empty unless
                ' FillCombo_Qualification has run first. The employee_id and sno columns are
                ' created with width 0 and False in the last argument, while the display columns
                ' pass True.
                dgv_Qualification.CreateCombo("class_name", "Qualification", Arr, 140, True, True)
                dgv_Qualification.CreateTextBox("college_name", "Board/College", 200, True, True)
                dgv_Qualification.CreateTextBox("marks_obtained", "Marks %", 90, True, True)
                dgv_Qualification.CreateTextBox("grade_obtained", "Grade", 90, True, True)
                dgv_Qualification.CreateTextBox("passing_year", "Year", 90, True, True)
                dgv_Qualification.CreateTextBox("employee_id", "employee_id", 0, True, False)
                dgv_Qualification.CreateTextBox("sno", "sno", 0, True, False)

                ' College name fills the width left over from the fixed-width columns. Adding rows
                ' through the grid is switched off, so new rows come only from code such as
                ' AddRow_Qualification.
                dgv_Qualification.Columns("college_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Qualification.AllowUserToAddRows = False
                dgv_Qualification.SelectionMode = DataGridViewSelectionMode.CellSelect
                dgv_Qualification.MultiSelect = False
                dgv_Qualification.DefaultCellStyle.ForeColor = Color.Black

                ' Every column is made not sortable, so clicking a header never reorders the rows
                ' relative to Dt_QualNew.
                For Each col As DataGridViewColumn In dgv_Qualification.Columns
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End Using
            blnDataLoad = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the residential address into the permanent address fields, but only while
    ''' chk_SameAddress is checked. An unchecked box leaves the permanent fields as they are. The
    ''' three combos are set through Text, not SelectedIndex.
    ''' </summary>
    Private Sub Fill_Same_Address()
        Try
            If chk_SameAddress.Checked = True Then
                txt_PerAdd1.Text = txt_ResAdd1.Text
                txt_PerAdd2.Text = txt_ResAdd2.Text
                ddl_Country_Per.Text = ddl_Country_Res.Text
                ddl_State_Per.Text = ddl_State_Res.Text
                ddl_City_Per.Text = ddl_City_Res.Text
                txt_PerPincode.Text = txt_ResPincode.Text
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Experience Grid"
    ''' <summary>
    ''' Rebuilds the experience grid the same way the qualification grid is rebuilt. The EMP_E
    ''' master is filtered to employee_id = intMaxEmpId, copied into Dt_ExpNew and bound. Each call
    ''' fetches fresh from the database, so rows in Dt_ExpNew that were not saved are replaced.
    ''' Unlike the qualification loader, it does not touch blnDataLoad.
    ''' </summary>
    Private Sub FillGrid_Experience()
        Try
            Using G_ExperInfo As New BCLCommonMaster(G_ConString, "EMP_E", strDatabaseType, 1)
                ' The filtering and the DataSource reset follow the same steps as
                ' FillGrid_Qualification. For example, intMaxEmpId = 7 keeps only rows where
                ' employee_id is 7.
                Dt_Experience = G_ExperInfo.GetMaster(0, strDatabaseType).Tables("Master_info")
                Dt_Experience.DefaultView.RowFilter = "employee_id=" & intMaxEmpId.ToString & ""
                Dt_ExpNew = Dt_Experience.DefaultView.ToTable
                dgv_Experience.DataSource = Nothing
                dgv_Experience.DataSource = Dt_ExpNew

                ' The experience columns are all text boxes; no lookup list is needed. The
                ' employee_id and sno columns get width 0 and False in the last argument, matching
                ' the qualification grid.
                dgv_Experience.CreateTextBox("previous_company", "Previous Company", 120, True, True)
                dgv_Experience.CreateTextBox("designation", "Designation", 150, True, True)
                dgv_Experience.CreateTextBox("total_exp", "Worked Year", 110, True, True)
                dgv_Experience.CreateTextBox("annual_salary", "Annual Salary", 120, True, True)
                dgv_Experience.CreateTextBox("reason_resign", "Reason to Resign", 170, True, True)
                dgv_Experience.CreateTextBox("employee_id", "employee_id", 0, True, False)
                dgv_Experience.CreateTextBox("sno", "sno", 0, True, False)

                ' Previous company takes the remaining width. Row adding, multi-select and header
                ' sorting are switched off, as on the qualification grid.
                dgv_Experience.Columns("previous_company").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Experience.AllowUserToAddRows = False
                dgv_Experience.SelectionMode = DataGridViewSelectionMode.CellSelect
                dgv_Experience.MultiSelect = False
                dgv_Experience.DefaultCellStyle.ForeColor = Color.Black

                For Each col As DataGridViewColumn In dgv_Experience.Columns
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts entry of a new qualification row. The flags are set before AddRow_Qualification is
    ''' called, so that call runs with blnNewQualification True and blnEditQualification False.
    ''' </summary>
    Private Sub btn_NewQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NewQ.Click
        Try
            blnNew = False
            blnNewQualification = True
            blnEditQualification = False
            AddRow_Qualification()

            ' Only Save stays enabled on the qualification side, so the new row must be saved
            ' before New, Modify or Remove can be used again.
            btn_NewQ.Enabled = False
            btn_ModifyQ.Enabled = False
            btn_RemoveQ.Enabled = False
            btn_SaveQ.Enabled = True

            ' The experience grid is reloaded from the database, and its buttons are returned to
            ' the idle state: New, Modify and Remove enabled, Save disabled.
            FillGrid_Experience()
            btn_NewE.Enabled = True
            btn_ModifyE.Enabled = True
            btn_RemoveE.Enabled = True
            btn_SaveE.Enabled = False
        Catch ex As Exception
            ' Any failure while adding the row, setting the buttons or reloading experience is
            ' shown as its message. The button states stay as far as they were set when the
            ' failure occurred.
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#End Region

End Class
