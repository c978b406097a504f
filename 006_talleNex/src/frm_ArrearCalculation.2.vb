' Loads the form by applying the theme, setting the month picker's display format, filling the
' grid and then the arrear combo, with blnLoad held True throughout. FillCombo keeps the fetched
' master rows in Dt_ArrearMaster, and Get_Master_Id later searches that table by the combo's text
' to set intArrear_ID, so FillCombo must run first.
Partial Public Class frm_ArrearCalculation
    Inherits System.Windows.Forms.Form

    Private Sub frm_ArrearCalculation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnLoad = True

        Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

        dtp_Paid_Month.CustomFormat = "MMM/yyyy"
        FillGrid()
        FillCombo()
        chk_AllTabs.Checked = False
        blnLoad = False
    End Sub

    Private Sub FillCombo()
        Try
            ' A fresh empty table replaces the old one before the fetch, so a failed query leaves
            ' nothing for Get_Master_Id to match.
            Dt_ArrearMaster = New DataTable

            Using GetData As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_ARREAR", strDbType, intGlobalUserID)
                Dt_ArrearMaster = GetData.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            With ddl_Arrear
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTabella
                .SourceDataString = {"name", "id"}
                .SourceDataTable = Dt_ArrearMaster
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Get_Master_Id()
        ' Blank text leaves intArrear_ID unchanged, while a name that matches no row resets it to
        ' 0.
        If ddl_Arrear.Text.Length > 0 Then
            ' Apostrophes in the typed text are doubled so the quoted filter expression stays
            ' well-formed; when several rows share the name, only the first row's id is used.
            Dim DR_Arrear As DataRow() = Dt_ArrearMaster.Select("name='" & ddl_Arrear.Text.Trim.Replace("'", "''") & "'")
            If DR_Arrear.Length > 0 Then
                intArrear_ID = CInt(DR_Arrear(0)("id"))
            Else
                intArrear_ID = 0
            End If
        End If
    End Sub
End Class
