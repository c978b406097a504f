' Sets up the gratuity calculation form and resolves the chosen gratuity master. On load, the form
' is themed, the grid is filled, and the gratuity masters are loaded into the combo. If no master
' rows exist, the user is told and the form closes. Get_Master_Id maps the combo's name back to
' the master's id and minimum eligible years.
Partial Public Class frm_GratuityCalculation
    Inherits System.Windows.Forms.Form

    Private Sub frm_GratuityCalculation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The flag stays raised while the grid, combo and checkbox are initialised, and is cleared
        ' only after all of them.
        blnLoad = True
        ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
        dtp_Paid_Month.CustomFormat = "MMM/yyyy"
        FillGrid()
        FillCombo()
        chk_AllTabs.Checked = False
        blnLoad = False
    End Sub
    Private Sub FillCombo()
        Try
            Dt_GratuityMaster = New DataTable
            Using objCommomMaster = New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRATUITY", strDbType, intGlobalUserID)
                Dt_GratuityMaster = objCommomMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            If (Dt_GratuityMaster.Rows.Count = 0) Then
                Call MessageBox.Show("Valid gratuity master not configured ", "Please configure valid gratuity master", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Close is posted to run after the Load handler returns, rather than being called
                ' inside it.
                Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                Exit Sub
            End If
            ddl_Gratuity.SelectedIndex = -1
            ddl_Gratuity.Items.Clear()
            ddl_Gratuity.LoadingType = CustomComboBox.CaricamentoCombo.DataSource
            ddl_Gratuity.SourceDataString = {"name", "id"}
            ddl_Gratuity.SourceDataTable = Dt_GratuityMaster
            ' The first master is preselected only when binding produced items.
            If ddl_Gratuity.Items.Count > 0 Then
                ddl_Gratuity.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Get_Master_Id()
        ' With empty combo text, intGratuity_ID and Eligible_Year keep their previous values.
        If (ddl_Gratuity.Text.Length > 0) Then
            Dim Dr As DataRow()
            ' Apostrophes are doubled so the text cannot break the quoted filter expression and
            ' still matches the name.
            Dr = Dt_GratuityMaster.Select("name='" & ddl_Gratuity.Text.Trim.Replace("'", "''") & "'")
            If Dr.Length > 0 Then
                intGratuity_ID = Dr(0)("id")
                Eligible_Year = Dr(0)("min_eligible")
            Else : intGratuity_ID = 0
                Eligible_Year = 0
            End If
        End If
    End Sub

End Class
