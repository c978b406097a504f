''' <summary>
''' The handlers of UserControlMain, as UserControl_Attendance and the
''' device lists have them: typing in the list goes to the search box, which keeps the rows whose
''' value in the current column (strFieldNm) starts with the text; export, refresh, the leave
''' carry forward, the device ticks and the Assigned/Unassigned choice.
''' </summary>
Partial Public Class UserControlMain
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Search.TextChanged
        Try
            If blnLoad Then Exit Sub
            ' Each new filter makes the grid enter its first column, which CellEnter takes as the
            ' column searched: the column searched is kept, and its cell in the first row entered again.
            Dim strSearchField As String = strFieldNm
            Filter_MasterGrid()
            Dim dvList As DataView = TryCast(DgvMain.DataSource, DataView)
            If dvList Is Nothing AndAlso TypeOf DgvMain.DataSource Is DataTable Then dvList = CType(DgvMain.DataSource, DataTable).DefaultView
            If dvList IsNot Nothing AndAlso Not String.IsNullOrEmpty(strSearchField) AndAlso txt_Search.Text.Trim <> "" Then
                Dim strSearch As String = "Convert([" & strSearchField & "],'System.String') Like '" & EscapeLikeText(txt_Search.Text.Trim.Replace("'", "''")) & "%'"
                dvList.RowFilter = If(dvList.RowFilter = "", strSearch, "(" & dvList.RowFilter & ") and " & strSearch)
            End If
            strFieldNm = strSearchField
            If DgvMain.Columns.Contains(strFieldNm) Then
                lbl_Search.Text = "Search On " & DgvMain.Columns(strFieldNm).HeaderText
                If DgvMain.RowCount > 0 Then DgvMain.CurrentCell = DgvMain(strFieldNm, 0)
            End If
            lbl_TotalRecord.Text = DgvMain.RowCount
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_Search.KeyDown
        GridCol_TextSerch(txt_Search, DgvMain, e)
    End Sub

    Private Sub DgvMain_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DgvMain.KeyPress
        Data_Grid_KeyPress(txt_Search, e.KeyChar)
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
    ''' Reads the list again and applies the filters, as the screen does after a dialog closes.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshToolStripMenuItem.Click
        Fill_MasterGrid()
        Filter_MasterGrid()
    End Sub

    ''' <summary>
    ''' The leave carry forward of frmLeaveProcess (its LEAVE_ENTRY mode) for the leave group on
    ''' screen; the list is read again once it closes.
    ''' </summary>
    Private Sub btn_LeaveProcess_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_LeaveProcess.Click
        Try
            Dim frmProcess As New frmLeaveProcess("LEAVE_ENTRY", "All", "All", "All", "All", ddl_LeaveGroup.Text, date_Applicable, date_Applicable, strDbtype)
            frmProcess.ShowInTaskbar = False
            frmProcess.ShowDialog()
            frmProcess.Dispose()
            Fill_MasterGrid()
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ticks or clears every device of the list for the status check (fill_color).
    ''' </summary>
    Private Sub chk_AllDev_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_AllDev.CheckedChanged
        Try
            For Each Drow As DataGridViewRow In DgvMain.Rows
                Drow.Cells("chk").Value = chk_AllDev.Checked
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A click on a device's tick box is committed at once, so the Device table that fill_color
    ''' selects from holds it.
    ''' </summary>
    Private Sub DgvMain_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvMain.CellClick
        If TypeOf DgvMain.CurrentCell Is DataGridViewCheckBoxCell Then DgvMain.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>
    ''' The Role list's Assign Rights and View Rights links open frmUserAccess for the role clicked,
    ''' to give its rights or to view them, as Modify and View open it on the USERACCESS list.
    ''' </summary>
    Private Sub DgvMain_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvMain.CellContentClick
        Try
            If strFrmTag.ToUpper <> "ROLE" OrElse e.RowIndex < 0 OrElse Not TypeOf DgvMain.Columns(e.ColumnIndex) Is DataGridViewLinkColumn Then Exit Sub
            ShowUserAccess(If(DgvMain.Columns(e.ColumnIndex).Name = "assign", "MODIFY", "VIEW"))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmUserAccess in the mode given for the record selected. The id and login name are set
    ''' after construction but before ShowDialog, so the form's Load code, which runs inside
    ''' ShowDialog, already sees them. Both are read from the first filtered row.
    ''' </summary>
    Private Sub ShowUserAccess(ByVal strMode As String)
        Filter_Record()
        Dim frmUseraccess As New frmUserAccess(strMode, strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
        frmUseraccess.intUserid = Dt_Filter_Record.Rows(0).Item("id")
        frmUseraccess.strLoginName = Dt_Filter_Record.Rows(0).Item("name")
        frmUseraccess.ShowInTaskbar = False
        frmUseraccess.ShowDialog()
    End Sub

    ''' <summary>
    ''' Filters the list like the other combos; on the leave lists the choice is kept in
    ''' blnAssignNot, which Fill_MasterGrid reads to select it again after a reload.
    ''' </summary>
    Private Sub ddl_Show_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_Show.SelectedIndexChanged
        If Not blnLoad Then blnAssignNot = (ddl_Show.Text.Trim.ToUpper = "UNASSIGNED")
        ddl_Master_2_TextChanged(sender, e)
    End Sub
End Class
