' Event handlers for the employee transfer form keep the current-group, new-group and shift
' selections in step. Changing the current leave group stores its value in strcurr and calls
' GetComboId. In "LEAVE GROUP" mode it also clears the grid checks and reloads the new-group list,
' then refreshes visibility and the master grid filter. Choosing a new leave group sets strnew and
' the applicable-from date. Changing ddl_newtext reloads the shift list and resolves intshift_id.
Imports System
Imports System.data
Imports BCLWorkforce


Partial Public Class Frm_EmpTransfer
    Inherits System.Windows.Forms.Form

    Private Sub ddl_CurrLeavegrp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_CurrLeavegrp.SelectedIndexChanged
        Try
            strcurr = ddl_CurrLeavegrp.SelectedItem.Col3
            GetComboId()
            If ddl_SelectText.Text = "LEAVE GROUP" Then
                ' Clears the chk cell on every row, so no employee stays ticked after the current
                ' group changes.
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList("chk", intRowCheck).Value = 0
                Next
                ddl_NewLeavegrp.Items.Clear()
                ddl_NewLeavegrp.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_NewLeavegrp.SourceDataString = New String(2) {"group_name", "start_month", "Name"}

                ddl_NewLeavegrp.SourceDataTable = Dt_leavegrp2
                ' An empty list keeps SelectedIndex at -1, so nothing is preselected.
                If ddl_NewLeavegrp.Items.Count > 0 Then
                    ddl_NewLeavegrp.SelectedIndex = 0
                End If
            End If
            checkvisiable_status()
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_NewLeavegrp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_NewLeavegrp.SelectedIndexChanged
        Try
            strnew = ddl_NewLeavegrp.SelectedItem.Col3
            ' CDate on the second column throws if the value is not a date; the catch reports it
            ' and the date stays as it was.
            dtp_ApplicableFrom.Value = CDate(ddl_NewLeavegrp.SelectedItem.Col2)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_newtext_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_newtext.SelectedIndexChanged
        Try
            GetComboId()
            ' The shift master is fetched for intNewId and read from its Master_info table.
            Using Obj_comm As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTMASTER", strDatabaseType, intGlobalUserID)
                Dt_shift = Obj_comm.GetMaster(intNewId, strDatabaseType).Tables("Master_info")
            End Using

            ddl_shift.SelectedIndex = -1
            ddl_shift.Items.Clear()

            ddl_shift.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_shift.SourceDataString = New String(1) {"name", "id"}
            ddl_shift.SourceDataTable = Dt_shift
            If ddl_shift.Items.Count > 0 Then ddl_shift.SelectedIndex = 0
            ' With empty ddl_newtext the lookup is skipped and intshift_id keeps its previous
            ' value.
            If ddl_newtext.Text.Length > 0 Then 'datacheck
                Dim dr() As DataRow
                ' Single quotes are doubled so the filter expression stays valid and a shift name
                ' containing a quote still matches its row.
                dr = Dt_shift.Select("name='" & ddl_shift.Text.Trim.Replace("'", "''") & "'")
                ' Takes master_id from the first matching row; no match, including an empty shift
                ' list, gives 0.
                If dr.Length > 0 Then
                    intshift_id = dr(0).Item("master_id")
                Else
                    intshift_id = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
