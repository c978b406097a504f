' Turns the New, Modify and Delete check boxes of three log sections into a comma-separated code
' list in Parameter5, and connects each section's search box, clear button and grid to the shared
' search helper. Each check-box routine rebuilds Parameter5 from scratch, so its value reflects
' whichever section's routine ran last. Entering a grid cell stores that column's name in
' strFieldNm, and the search boxes filter on it. All three grids write the same field, so the
' column used is the one last entered on any grid. A blank search box reloads the whole report
' through FetchReport instead of filtering.
Partial Public Class frm_logReport
    Inherits System.Windows.Forms.Form

    Private Sub ML_CheckedUnchecked()
        Try
            ' The reset comes first because no branch matches when all three boxes are unchecked.
            ' Parameter5 then stays empty instead of keeping codes from an earlier call.
            Parameter5 = ""
            ' New maps to 1, Modify to 2 and Delete to 3, and the codes are listed in ascending
            ' order. For example, New unchecked with Modify and Delete checked fails the first two
            ' tests and matches the third, giving "2,3".
            If chk_Rpt_New_ML.Checked = False And chk_Rpt_Modify_ML.Checked = False And chk_Rpt_Delete_ML.Checked = True Then
                Parameter5 = "3"
            ElseIf chk_Rpt_New_ML.Checked = False And chk_Rpt_Modify_ML.Checked = True And chk_Rpt_Delete_ML.Checked = False Then
                Parameter5 = "2"
            ElseIf chk_Rpt_New_ML.Checked = False And chk_Rpt_Modify_ML.Checked = True And chk_Rpt_Delete_ML.Checked = True Then
                Parameter5 = "2,3"
            ElseIf chk_Rpt_New_ML.Checked = True And chk_Rpt_Modify_ML.Checked = False And chk_Rpt_Delete_ML.Checked = False Then
                Parameter5 = "1"
            ElseIf chk_Rpt_New_ML.Checked = True And chk_Rpt_Modify_ML.Checked = False And chk_Rpt_Delete_ML.Checked = True Then
                Parameter5 = "1,3"
            ElseIf chk_Rpt_New_ML.Checked = True And chk_Rpt_Modify_ML.Checked = True And chk_Rpt_Delete_ML.Checked = False Then
                Parameter5 = "1,2"
            ElseIf chk_Rpt_New_ML.Checked = True And chk_Rpt_Modify_ML.Checked = True And chk_Rpt_Delete_ML.Checked = True Then
                Parameter5 = "1,2,3"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TL_CheckedUnchecked()
        Try
            ' This uses the same 1/2/3 mapping and empty-when-none-checked rule as the master-log
            ' routine, but reads the transaction-log boxes.
            Parameter5 = ""
            If chk_Rpt_New_TL.Checked = False And chk_Rpt_Modify_TL.Checked = False And chk_Rpt_Delete_TL.Checked = True Then
                Parameter5 = "3"
            ElseIf chk_Rpt_New_TL.Checked = False And chk_Rpt_Modify_TL.Checked = True And chk_Rpt_Delete_TL.Checked = False Then
                Parameter5 = "2"
            ElseIf chk_Rpt_New_TL.Checked = False And chk_Rpt_Modify_TL.Checked = True And chk_Rpt_Delete_TL.Checked = True Then
                Parameter5 = "2,3"
            ElseIf chk_Rpt_New_TL.Checked = True And chk_Rpt_Modify_TL.Checked = False And chk_Rpt_Delete_TL.Checked = False Then
                Parameter5 = "1"
            ElseIf chk_Rpt_New_TL.Checked = True And chk_Rpt_Modify_TL.Checked = False And chk_Rpt_Delete_TL.Checked = True Then
                Parameter5 = "1,3"
            ElseIf chk_Rpt_New_TL.Checked = True And chk_Rpt_Modify_TL.Checked = True And chk_Rpt_Delete_TL.Checked = False Then
                Parameter5 = "1,2"
            ElseIf chk_Rpt_New_TL.Checked = True And chk_Rpt_Modify_TL.Checked = True And chk_Rpt_Delete_TL.Checked = True Then
                Parameter5 = "1,2,3"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub UWL_CheckedUnchecked()
        Try
            ' This uses the same mapping for the user-wise boxes. With all three checked, only the
            ' last branch matches and gives "1,2,3".
            Parameter5 = ""
            If chk_New_UWL.Checked = False And chk_Modify_UWL.Checked = False And chk_Delete_UWL.Checked = True Then
                Parameter5 = "3"
            ElseIf chk_New_UWL.Checked = False And chk_Modify_UWL.Checked = True And chk_Delete_UWL.Checked = False Then
                Parameter5 = "2"
            ElseIf chk_New_UWL.Checked = False And chk_Modify_UWL.Checked = True And chk_Delete_UWL.Checked = True Then
                Parameter5 = "2,3"
            ElseIf chk_New_UWL.Checked = True And chk_Modify_UWL.Checked = False And chk_Delete_UWL.Checked = False Then
                Parameter5 = "1"
            ElseIf chk_New_UWL.Checked = True And chk_Modify_UWL.Checked = False And chk_Delete_UWL.Checked = True Then
                Parameter5 = "1,3"
            ElseIf chk_New_UWL.Checked = True And chk_Modify_UWL.Checked = True And chk_Delete_UWL.Checked = False Then
                Parameter5 = "1,2"
            ElseIf chk_New_UWL.Checked = True And chk_Modify_UWL.Checked = True And chk_Delete_UWL.Checked = True Then
                Parameter5 = "1,2,3"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''Master Log
    Private Sub btn_ClearMasterLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearMasterLog.Click
        Try
            ' Setting Text fires TextChanged. With the box now empty, that handler calls
            ' FetchReport, so clearing also reloads the report.
            txt_SearchMasterLog.Text = String.Empty
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub txt_SearchMasterLog_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchMasterLog.TextChanged
        Try
            ' Whitespace-only text counts as empty after Trim. Upper-casing cannot turn non-empty
            ' text into an empty string, so it does not change this test.
            If txt_SearchMasterLog.Text.Trim.ToUpper = "" Then
                FetchReport()
            Else
                ' With no rows there is nothing to filter, so typed text is ignored until the grid
                ' holds data.
                If dgv_MasterLog.Rows.Count = 0 Then
                    Exit Sub
                Else
                    ' The search filters on this grid's current column.
                    Search_Master_TextChanged(Dt_Master_Grid, dgv_MasterLog, strFieldNm, txt_SearchMasterLog, Nothing)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_MasterLog_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_MasterLog.CellEnter
        Try
            ' While blnLoad is True, cell-enter events raised as the grid fills are ignored. They
            ' cannot overwrite the chosen search column or its label.
            If blnLoad = True Then Exit Sub
            ' The column's Name is what the search helper receives. The HeaderText is used only to
            ' label the search box.
            strFieldNm = dgv_MasterLog.Columns(e.ColumnIndex).Name
            Lbl_SearchMasterLog.Text = "Search " & dgv_MasterLog.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''Transaction Log
    Private Sub btn_ClearTransactionLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearTransactionLog.Click
        Try
            txt_SearchTransactionLog.Text = String.Empty
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub txt_SearchTransactionLog_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchTransactionLog.TextChanged
        Try
            ' A blank box reloads the full report. Non-blank text filters the transaction grid on
            ' the column last stored in strFieldNm.
            If txt_SearchTransactionLog.Text.Trim.ToUpper = "" Then
                FetchReport()
            Else
                ' An empty grid leaves nothing to filter, so the handler returns without calling
                ' the search helper.
                If dgv_TransactionLog.Rows.Count = 0 Then
                    Exit Sub
                Else
                    ' The search filters on this grid's current column.
                    Search_Master_TextChanged(Dt_Master_Grid, dgv_TransactionLog, strFieldNm, txt_SearchTransactionLog, Nothing)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_TransactionLog_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_TransactionLog.CellEnter
        Try
            ' Entries during loading are skipped for the same reason as in the master-log grid:
            ' they would replace strFieldNm with whatever cell the load happens to select.
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_TransactionLog.Columns(e.ColumnIndex).Name
            Lbl_SearchTransactionLog.Text = "Search " & dgv_TransactionLog.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''User Wise Log
    Private Sub btn_ClearUserWiseLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearUserWiseLog.Click
        Try
            txt_SearchUserWiseLog.Text = String.Empty
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub txt_SearchUserWiseLog_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchUserWiseLog.TextChanged
        Try
            ' This follows the same rule as the other sections: an empty or blank search reloads
            ' everything through FetchReport.
            If txt_SearchUserWiseLog.Text.Trim.ToUpper = "" Then
                FetchReport()
            Else
                ' Filtering runs only when the user-wise grid already has rows.
                If dgv_UserWiseLog.Rows.Count = 0 Then
                    Exit Sub
                Else
                    ' The search filters on this grid's current column.
                    Search_Master_TextChanged(Dt_Master_Grid, dgv_UserWiseLog, strFieldNm, txt_SearchUserWiseLog, Nothing)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_UserWiseLog_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_UserWiseLog.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' The stored field is shared with the other two grids. Entering a cell here changes
            ' the column that any section's search box filters on next.
            strFieldNm = dgv_UserWiseLog.Columns(e.ColumnIndex).Name
            Lbl_SearchUserWiseLog.Text = "Search " & dgv_UserWiseLog.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
