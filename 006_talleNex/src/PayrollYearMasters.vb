Imports BCLWorkforce

''' <summary>
''' The payroll masters kept per financial year and opened from the Payroll menu: TDS slabs,
''' saving and investment sections and perquisites. One editable grid of the master's rows for the
''' year chosen: new rows are added, changed rows updated and a selected row deleted through the
''' master's form tag (BCLCommonMaster AddMaster, UpdateMaster, DeleteMaster). These masters live
''' on SQL Server; the Access database holds none of their tables.
''' </summary>
Public MustInherit Class PayrollYearMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tag of the master's own table. Fill_Grid uses it for the empty row schema (GetNewMasterDS),
    ''' and Save and Delete use it to get the next id, add, update and delete.
    ''' </summary>
    Protected ReadOnly strFrmTag As String
    ''' <summary>
    ''' Tag of the query that lists one year's rows. Fill_Grid calls GetMaster with the chosen
    ''' year's id and reads its results, whose column names and shown values can differ from the
    ''' master's own columns.
    ''' </summary>
    Protected ReadOnly strListTag As String
    ''' <summary>
    ''' Passed unchanged to every BCLCommonMaster call on this form.
    ''' </summary>
    Protected ReadOnly strDatabaseType As String
    ''' <summary>Schema column to the list query's column, where the names differ.</summary>
    Protected ReadOnly dicAlias As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>Schema column to (shown text to stored code), where the list query shows text.</summary>
    Protected ReadOnly dicCodes As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' All financial years, read once in Load and bound to ddl_FinYear.
    ''' </summary>
    Private Dt_FinYear As DataTable
    ''' <summary>
    ''' The grid's table, rebuilt by each Fill_Grid. It stays Nothing until a year has been shown,
    ''' which btn_Save_Click checks before doing anything.
    ''' </summary>
    Private Dt_Rows As DataTable
    Private WithEvents pnl_Header As New Panel With {.Name = "pnl_Header", .Dock = DockStyle.Top, .Height = 30}
    Private WithEvents lbl_Header As New Label With {.Name = "lbl_Header", .AutoSize = True, .Location = New Point(5, 6), .Font = New Font("Tahoma", 11.25!, FontStyle.Bold)}
    Private WithEvents btn_Save As New Button With {.Name = "btn_Save", .Text = "Save", .Dock = DockStyle.Right, .Width = 70, .FlatStyle = FlatStyle.Flat}
    Private WithEvents btn_Delete As New Button With {.Name = "btn_Delete", .Text = "Delete", .Dock = DockStyle.Right, .Width = 70, .FlatStyle = FlatStyle.Flat}
    Private WithEvents btn_Exit As New Button With {.Name = "btn_Exit", .Text = "Exit", .Dock = DockStyle.Right, .Width = 70, .FlatStyle = FlatStyle.Flat}
    Private WithEvents pnl_Year As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 28}
    Private WithEvents ddl_FinYear As New ComboBox With {.Name = "ddl_FinYear", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 150}
    Private WithEvents dgv_Master As New DataGridView With {.Name = "dgv_Master", .Dock = DockStyle.Fill}

    ''' <summary>
    ''' Docking follows reverse add order. Controls added last dock first, so pnl_Header takes the
    ''' top, pnl_Year sits under it and dgv_Master fills the rest. Inside pnl_Header, btn_Exit docks
    ''' rightmost, then btn_Save, then btn_Delete.
    ''' </summary>
    Protected Sub New(ByVal strTag As String, ByVal strHeader As String, ByVal strListQueryTag As String, ByVal strDbtype As String)
        strFrmTag = strTag
        strListTag = strListQueryTag
        strDatabaseType = strDbtype
        lbl_Header.Text = strHeader
        Text = strHeader
        Name = Me.GetType.Name
        FormBorderStyle = FormBorderStyle.None
        Size = New Size(900, 500)
        pnl_Header.Controls.AddRange(New Control() {lbl_Header, btn_Delete, btn_Save, btn_Exit})
        pnl_Year.Controls.AddRange(New Control() {New Label With {.Text = "Financial Year", .AutoSize = True, .Padding = New Padding(0, 5, 0, 0)}, ddl_FinYear})
        Controls.AddRange(New Control() {dgv_Master, pnl_Year, pnl_Header})
    End Sub

    Private Sub PayrollYearMaster_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            ' Id 0 with the FIN_YEAR tag reads every year, not one year's rows.
            Using objMaster As New BCLCommonMaster(G_ConString, "FIN_YEAR", strDatabaseType, intGlobalUserID)
                Dt_FinYear = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ddl_FinYear.DisplayMember = "year_name"
            ddl_FinYear.ValueMember = "id"
            ' DataSource is set after DisplayMember and ValueMember. Binding raises
            ' SelectedIndexChanged, so Fill_Grid runs for the first year, and SelectedValue must
            ' already be the id for intFinYear's CInt to work.
            ddl_FinYear.DataSource = Dt_FinYear
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Protected ReadOnly Property intFinYear As Integer
        Get
            ' Gives 0 when no year is selected; Fill_Grid treats 0 as nothing to show.
            Return If(ddl_FinYear.SelectedValue Is Nothing, 0, CInt(ddl_FinYear.SelectedValue))
        End Get
    End Property

    ''' <summary>
    ''' Shows the rows of the year chosen, in the master's own columns (GetNewMasterDS).
    ''' </summary>
    Private Sub Fill_Grid() Handles ddl_FinYear.SelectedIndexChanged
        Try
            ' Two reads follow. The list query gives the year's rows as shown, and GetNewMasterDS
            ' gives an empty table in the master's own schema. Each list row is copied column by
            ' column into a new row of that schema.
            If intFinYear = 0 Then Exit Sub
            Dim dtList As DataTable
            Using objMaster As New BCLCommonMaster(G_ConString, strListTag, strDatabaseType, intGlobalUserID)
                dtList = objMaster.GetMaster(intFinYear, strDatabaseType).Tables("Master_info")
            End Using
            Using objMaster As New BCLCommonMaster(G_ConString, strFrmTag, strDatabaseType, intGlobalUserID)
                Dt_Rows = objMaster.GetNewMasterDS.Tables("Master_info")
            End Using
            For Each drList As DataRow In dtList.Rows
                Dim drNew As DataRow = Dt_Rows.NewRow
                For Each col As DataColumn In Dt_Rows.Columns
                    ' The subclass's alias decides the source column. For saving and investment
                    ' sections, grid column p_id is read from list column Parent_id.
                    Dim strFrom As String = If(dicAlias.ContainsKey(col.ColumnName), dicAlias(col.ColumnName), col.ColumnName)
                    ' A column missing from the list, or null there, keeps the new row's default.
                    If Not dtList.Columns.Contains(strFrom) OrElse IsDBNull(drList(strFrom)) Then Continue For
                    Dim objValue As Object = drList(strFrom)
                    ' Trimmed shown text is turned back into its stored code. For example,
                    ' "Amount" in MinCacMode becomes "A"; text with no entry in the map is copied
                    ' unchanged.
                    If dicCodes.ContainsKey(col.ColumnName) AndAlso dicCodes(col.ColumnName).ContainsKey(objValue.ToString.Trim) Then objValue = dicCodes(col.ColumnName)(objValue.ToString.Trim)
                    drNew(col) = objValue
                Next
                ' Rows whose fin_year differs from the chosen year are left out of the grid.
                If Dt_Rows.Columns.Contains("fin_year") AndAlso CInt(drNew("fin_year")) <> intFinYear Then Continue For
                Dt_Rows.Rows.Add(drNew)
            Next
            ' Marks every loaded row Unchanged. Save then sends only rows the user adds or edits
            ' afterwards.
            Dt_Rows.AcceptChanges()
            dgv_Master.DataSource = Dt_Rows
            ' Key and audit columns are hidden in the grid but kept in Dt_Rows, so Save still
            ' copies them.
            For Each strCol As String In New String() {"id", "fin_year", "cdate", "mdate", "cuser", "muser"}
                If dgv_Master.Columns.Contains(strCol) Then dgv_Master.Columns(strCol).Visible = False
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the new rows and updates the changed ones, a row at a time, then shows the year again.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Save.Click
        Try
            If Dt_Rows Is Nothing Then Exit Sub
            ' Commits the cell still being edited, so its row is Added or Modified before the
            ' states are checked.
            dgv_Master.EndEdit()
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Using objMaster As New BCLCommonMaster(G_ConString, strFrmTag, strDatabaseType, intGlobalUserID)
                ' The id is read once and then counted up for each added row. If it returns 41 and
                ' two rows were added, they get 41 and 42.
                Dim intId As Integer = objMaster.GetMaxMasterID(strDatabaseType)
                For Each drRow As DataRow In Dt_Rows.Rows
                    If drRow.RowState <> DataRowState.Added And drRow.RowState <> DataRowState.Modified Then Continue For
                    ' Each row goes in its own new dataset through one call. A failure throws and
                    ' ends the loop, leaving earlier rows saved and the grid not reloaded.
                    Dim dsRow As DataSet = objMaster.GetNewMasterDS
                    Dim drSave As DataRow = dsRow.Tables("Master_info").NewRow
                    For Each col As DataColumn In Dt_Rows.Columns
                        If IsDBNull(drRow(col)) Then
                            ' Empty cells are filled by type: String becomes "", Date becomes
                            ' today, other columns that allow null stay null, and the rest become
                            ' 0.
                            drSave(col.ColumnName) = If(col.DataType Is GetType(String), CObj(""), If(col.DataType Is GetType(Date), CObj(Date.Today), If(col.AllowDBNull, DBNull.Value, CObj(0))))
                        Else
                            drSave(col.ColumnName) = drRow(col)
                        End If
                    Next
                    ' The year comes from the selection, not from the row, so added rows belong to
                    ' the chosen year.
                    If drSave.Table.Columns.Contains("fin_year") Then drSave("fin_year") = intFinYear
                    If drRow.RowState = DataRowState.Added Then
                        drSave("id") = intId : intId += 1
                        If drSave.Table.Columns.Contains("cdate") Then drSave("cdate") = Date.Now : drSave("cuser") = intGlobalUserID
                        dsRow.Tables("Master_info").Rows.Add(drSave)
                        If Not objMaster.AddMaster(dsRow, strDatabaseType) Then Throw New Exception("Insert " & lbl_Header.Text & " Failed")
                    Else
                        If drSave.Table.Columns.Contains("mdate") Then drSave("mdate") = Date.Now : drSave("muser") = intGlobalUserID
                        dsRow.Tables("Master_info").Rows.Add(drSave)
                        If Not objMaster.UpdateMaster(dsRow, strDatabaseType) Then Throw New Exception("Update " & lbl_Header.Text & " Failed")
                    End If
                Next
            End Using
            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloading resets row states, so a second Save does not send the same rows again.
            Fill_Grid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The tag and second id that the data layer's DeleteMaster takes for this master.
    ''' </summary>
    Protected Overridable Sub DeleteRow(ByVal intId As Integer)
        Using objMaster As New BCLCommonMaster(G_ConString, strFrmTag, strDatabaseType, intGlobalUserID)
            objMaster.DeleteMaster(intId, Nothing, 0, strDatabaseType)
        End Using
    End Sub

    Private Sub btn_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Delete.Click
        Try
            ' The grid's blank new-row line has no data row behind it.
            If dgv_Master.CurrentRow Is Nothing OrElse dgv_Master.CurrentRow.IsNewRow Then Exit Sub
            If MessageBox.Show("Are you sure to delete selected record", "Delete Selected Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Dim drRow As DataRow = CType(dgv_Master.CurrentRow.DataBoundItem, DataRowView).Row
            ' A row added but not saved has no stored record, so nothing is sent. The reload that
            ' follows discards it, together with any other unsaved edits in the grid.
            If drRow.RowState <> DataRowState.Added Then DeleteRow(CInt(drRow("id")))
            Fill_Grid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
End Class

''' <summary>Income tax slabs: rates, base tax, surcharge and cess by tax category (G, F, S, V).</summary>
Public Class frm_Tds_slab
    Inherits PayrollYearMaster
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal strDbtype As String = "SQL")
        ' A blank or all-space header falls back to "TDS Slab Master".
        MyBase.New(CallType, If(frmHeaderName.Trim = "", "TDS Slab Master", frmHeaderName), "TDS_SLAB_GRID", strDbtype)
    End Sub
    ' TDS_SLAB has no delete in the data layer.
    Protected Overrides Sub DeleteRow(ByVal intId As Integer)
        ' Nothing is removed; btn_Delete_Click still reloads the grid afterwards.
        MessageBox.Show("A TDS slab can't be deleted; set it inactive instead.", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class

''' <summary>Saving and investment sections (deductions, exemptions, other income) and their limits.</summary>
Public Class frm_SavingAndInvestment
    Inherits PayrollYearMaster
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, ByVal strDbtype As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType2 As String = "SQL")
        MyBase.New(CallType, frmHeaderName, "SAVING_INVESTMENT", strDbtype)
        ' The list query names the parent column Parent_id and shows text for these columns. These
        ' maps let Fill_Grid put stored codes back into the grid.
        dicAlias("p_id") = "Parent_id"
        ' One map serves both mode columns, so MinCacMode and MaxCacMode take the same codes.
        Dim dicMode As New Dictionary(Of String, String) From {{"Amount", "A"}, {"Percent", "P"}}
        dicCodes("MinCacMode") = dicMode
        dicCodes("MaxCacMode") = dicMode
        dicCodes("LeastMost") = New Dictionary(Of String, String) From {{"Least", "L"}, {"Most", "M"}}
        dicCodes("parent_type") = New Dictionary(Of String, String) From {{"Yes", "Y"}, {"No", "N"}}
    End Sub
    Protected Overrides Sub DeleteRow(ByVal intId As Integer)
        Using objMaster As New BCLCommonMaster(G_ConString, "SAVING_INVESTMENT_DELETE", strDatabaseType, intGlobalUserID)
            ' The first cell of the result, read with the section's id, is compared with 0. When
            ' it is larger, only the message is shown and nothing is deleted.
            If objMaster.GetMaster(intId, strDatabaseType).Tables("Master_info").Rows(0)(0) > 0 Then
                MessageBox.Show("This section has sub-sections; delete those first.", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End Using
        Using objMaster As New BCLCommonMaster(G_ConString, "SAVING_INVESTMENT_DELETE", strDatabaseType, intGlobalUserID)
            ' Unlike the base delete, the chosen year is passed along with the id.
            objMaster.DeleteMaster(intId, Nothing, intFinYear, strDatabaseType)
        End Using
    End Sub
End Class

''' <summary>Perquisites (perks) and how their value is calculated.</summary>
Public Class frm_Perqusits_Master
    Inherits PayrollYearMaster
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal strDbtype As String = "SQL")
        ' Uses the base DeleteRow, deleting by id with no year.
        MyBase.New(CallType, frmHeaderName, "PERQUSITIS_MASTER", strDbtype)
    End Sub
End Class
