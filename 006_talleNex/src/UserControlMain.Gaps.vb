''' <summary>
''' The handlers of UserControlMain's search row, export and refresh that the first commit lacks,
''' as UserControl_Attendance has them: typing in the list goes to the search box, which keeps
''' the rows whose value in the current column (strFieldNm) starts with the text.
''' </summary>
Partial Public Class UserControlMain
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Search.TextChanged
        Try
            If blnLoad Then Exit Sub
            Filter_MasterGrid()
            Dim dvList As DataView = TryCast(DgvMain.DataSource, DataView)
            If dvList Is Nothing AndAlso TypeOf DgvMain.DataSource Is DataTable Then dvList = CType(DgvMain.DataSource, DataTable).DefaultView
            If dvList Is Nothing OrElse String.IsNullOrEmpty(strFieldNm) OrElse txt_Search.Text.Trim = "" Then Exit Sub
            Dim strSearch As String = "Convert([" & strFieldNm & "],'System.String') Like '" & txt_Search.Text.Trim.Replace("'", "''") & "%'"
            dvList.RowFilter = If(dvList.RowFilter = "", strSearch, "(" & dvList.RowFilter & ") and " & strSearch)
            lbl_TotalRecord.Text = DgvMain.RowCount
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_Search.KeyDown
        GridCol_TextSerch(txt_Search, DgvMain, e)
    End Sub

    Private Sub DgvMain_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DgvMain.KeyPress
        If e.KeyChar = ChrW(Keys.Tab) Or e.KeyChar = ChrW(Keys.Escape) Or e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        If e.KeyChar = ChrW(Keys.Back) Then
            If txt_Search.Text.Length > 0 Then txt_Search.Text = txt_Search.Text.Substring(0, txt_Search.Text.Length - 1)
        Else
            txt_Search.Text &= e.KeyChar
        End If
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub btn_Export_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Export.Click, ExportToolStripMenuItem.Click
        Try
            ExportData_FromGrid(DgvMain, lblFrmHeader.Text, lbl_proPer, pro_Export, pnl_Export)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the list again, as a change of location does.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshToolStripMenuItem.Click
        ddl_Master_1_TextChanged(sender, e)
    End Sub
End Class
