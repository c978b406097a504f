' Event handlers for the report-caller form's filter panel. A "select all" box ticks or clears
' every pay-group row and then reruns the employee filter. The clear buttons empty their search
' boxes. A checkbox rebuilds which filter tabs are shown. A helper copies the state name of the
' selected pt type into strPtState. Each handler that acts on data first checks blnLoad and does
' nothing while it is True.
Partial Public Class frm_ReportCallerPT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the "chk" cell of every pay-group row to 1 when checked or 0 when unchecked, then calls
    ''' Filter_EmployeeList so the employee list follows the new selection.
    ''' </summary>
    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            ' Returning here while blnLoad is True keeps checkbox state set during loading from
            ' rewriting the grid or refiltering employees.
            If blnLoad = True Then Exit Sub
            If chk_AllPayGrp.Checked = True Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp("chk", intRowCheck).Value = 0
                Next
            End If
            ' Runs once after all rows are set, not once per row, so the filter sees the final
            ' selection.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Also handles tp_Department.Click, so clicking the department tab page clears its search text
    ''' as well.
    ''' </summary>
    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_Department.Click, btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub
    Private Sub btn_ClearShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty

    End Sub

    Private Sub btn_ClearShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub

    Private Sub btn_ClearEmpGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearPayGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub

    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllTabs.Checked = True Then
                ' Clearing and re-adding fixes the tab order to the sequence below, and avoids
                ' duplicate pages if the box is toggled repeatedly.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_EmpGrp)
                TC_Filteration.TabPages.Add(tp_PayGrp)
                TC_Filteration.TabPages.Add(tp_Employee)
            Else
                ' When unchecked, only the main and employee tabs stay visible.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Finds the Dt_ptname row whose pt_name equals the selected ddl_pt_type value and stores that
    ''' row's state_nm in strPtState.
    ''' </summary>
    Private Sub state_nm()
        Try
            If blnLoad = True Then Exit Sub
            Dim dr2() As DataRow
            ' Single quotes are doubled for the DataTable.Select filter syntax, so a value A'B
            ' becomes 'A''B' inside the expression.
            dr2 = Dt_ptname.Select("pt_name='" & ddl_pt_type.SelectedValue.ToString.Replace("'", "''") & "' ")
            ' If no row matches, strPtState keeps its previous value. If several rows match, the
            ' first one is used.
            If dr2.Length > 0 Then
                strPtState = dr2(0)("state_nm").ToString
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub ddl_pt_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_pt_type.SelectedIndexChanged
    End Sub
End Class
