' On load, the form applies its theme, fills the combo and grid while blnLoad is True, then resets
' chk_AllTabs; any error goes to ShowErrorMessage.
Partial Public Class Frm_ApplyRateToAlw
    Inherits System.Windows.Forms.Form

    Private Sub Frm_ApplyAllowance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            Call Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)

            Call FillCombo()
            Call FillGrid()

            blnLoad = False
            chk_AllTabs.Checked = False
            ' Setting Checked does not raise Click, so the handler is called directly.
            chk_AllTabs_Click(sender, e)
            ' 0 is ComboBoxStyle.Simple.
            ddl_Allowance.DropDownStyle = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
