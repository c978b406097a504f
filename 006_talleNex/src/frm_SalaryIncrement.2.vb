' Sets up the salary increment form when it opens: it applies the theme colours, starts both month
' pickers at the first of the current month, fills the grid and loads the increment-type dropdown.
' The blnLoad flag stays True through this setup and is reset just before chk_AllTabs is
' unchecked.
Partial Public Class frm_SalaryIncrement
    Inherits System.Windows.Forms.Form

    Private Sub frm_SalaryIncrement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            dtp_Appl_Month.CustomFormat = "MMM/yyyy"
            dtp_Paid_Month.CustomFormat = "MMM/yyyy"
            ' Both pickers get day 1 of today's month, so the 17th becomes the 1st, matching the
            ' month-only display.
            Dim Date_Val As Date = New Date(Today.Year, Today.Month, 1)
            dt_Startval = Date_Val
            Dim Date_Val1 As Date = New Date(Today.Year, Today.Month, 1)
            dt_Endval = Date_Val1
            dtp_Appl_Month.Value = dt_Startval.Date
            dtp_Paid_Month.Value = dt_Endval.Date
            FillGrid()
            FillCombo()
            blnLoad = False
            chk_AllTabs.Checked = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub FillCombo()
        Try
            Dim ctlDataSource(1) As MTGCComboBoxItem
            ctlDataSource(0) = New MTGCComboBoxItem("Fixed Amount", "", "", "")
            ctlDataSource(1) = New MTGCComboBoxItem("Percentage Base", "", "", "")

            ' The selection is cleared before the items are replaced; afterwards index 0 means
            ' Fixed Amount and index 1 means Percentage Base.
            ddl_IncrementType.SelectedIndex = -1
            ddl_IncrementType.Items.Clear()
            ddl_IncrementType.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
            ddl_IncrementType.Items.AddRange(ctlDataSource)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
