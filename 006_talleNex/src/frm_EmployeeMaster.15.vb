' Handles the employee master form's leave-grid edits, the nomination dialog, the fixed-days radio
' buttons and the provident fund section. Editing an opening, previous-balance or already-availed
' cell re-checks that cell and recomputes the row's balance in place. The PF Modify button
' switches the section between editable and read-only, restoring values from Dt_SelectedEmployee
' and Dt_Pf on cancel. AddPf reads the PF master and writes one new EMP_PF row for intMaxEmpId.
' Every handler sends exceptions to ShowErrorMessage instead of letting them escape.
#Region "NameSpace Added"
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.ComponentModel
#End Region

Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"

#End Region

#Region "Grid Events"
    ''' <summary>
    ''' Runs after any leave-grid cell edit, but only columns 5, 6 and 7 trigger work. All four
    ''' leave values for the row are reread from the grid, so the balance reflects the other cells
    ''' as well as the edited one.
    ''' </summary>
    Private Sub dgv_LeaveDetail_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_LeaveDetail.CellEndEdit
        Dim decMaxallwd, decopening, decpreviousbal, decavailed As Decimal
        Dim intColumn, intRow As Integer
        Try
            intColumn = dgv_LeaveDetail.CurrentCell.ColumnIndex
            intRow = dgv_LeaveDetail.CurrentCell.RowIndex
            If intColumn = 5 Or intColumn = 6 Or intColumn = 7 Then

                ' DBNull counts as 0, so an empty cell never breaks the balance sum. IIf evaluates
                ' both branches, so each cell is read twice.
                decMaxallwd = IIf(IsDBNull(dgv_LeaveDetail.Item("max_alwd", intRow).Value), 0, dgv_LeaveDetail.Item("max_alwd", intRow).Value)
                decopening = IIf(IsDBNull(dgv_LeaveDetail.Item("opening", intRow).Value), 0, dgv_LeaveDetail.Item("opening", intRow).Value)
                decpreviousbal = IIf(IsDBNull(dgv_LeaveDetail.Item("previous_balance", intRow).Value), 0, dgv_LeaveDetail.Item("previous_balance", intRow).Value)
                decavailed = IIf(IsDBNull(dgv_LeaveDetail.Item("already_availed", intRow).Value), 0, dgv_LeaveDetail.Item("already_availed", intRow).Value)

                ' The digit check counts the characters of the truncated integer. 999.5 passes
                ' because it becomes 999, while 1234.5 fails because 1234 has four characters; a
                ' minus sign counts too, so -100 fails. A value beyond Int32 range makes
                ' Convert.ToInt32 throw, which ends in the Catch without updating the balance.
                ' Because of the ElseIf chain, only the edited column's value is checked.
                If intColumn = 5 And Convert.ToInt32(Decimal.Truncate(decopening)).ToString.Length > 3 Then
                    MessageBox.Show("Please check Opening Leave, Allowed upto 3 digit ", "Validation   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' The rejected cell is reset to intOpening and the local copy is updated too,
                    ' so the balance below uses the restored value rather than the rejected one.
                    dgv_LeaveDetail.Item("opening", intRow).Value = intOpening
                    decopening = intOpening
                ElseIf intColumn = 6 And Convert.ToInt32(Decimal.Truncate(decpreviousbal)).ToString.Length > 3 Then
                    MessageBox.Show("Please check Previous Balance, Allowed upto 3 digit ", "Validation   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Same restore for the previous-balance column, using decPreAlwd for both the
                    ' cell and the local value.
                    dgv_LeaveDetail.Item("previous_balance", intRow).Value = decPreAlwd
                    decpreviousbal = decPreAlwd
                ElseIf intColumn = 7 And Convert.ToInt32(Decimal.Truncate(decavailed)).ToString.Length > 3 Then
                    MessageBox.Show("Please check Already Availed, Allowed upto 3 digit ", "Validation   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Same restore for the already-availed column, using decAlreadyAvld for both
                    ' the cell and the local value.
                    dgv_LeaveDetail.Item("already_availed", intRow).Value = decAlreadyAvld
                    decavailed = decAlreadyAvld
                End If
                ' Balance = (opening + previous balance) - (decTaken + decavailed). For
                ' example, (12 + 3) - (5 + 2) = 8.
                dgv_LeaveDetail.Item("balance", intRow).Value = (decopening + decpreviousbal) - (decTaken + decavailed)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Nomination Configuration"
    ''' <summary>
    ''' Opens the nomination dialog with the first and last name joined by two spaces, plus
    ''' strCallType, intMaxEmpId and strDatabaseType held by this form.
    ''' </summary>
    Private Sub btn_Nomination_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Nomination.Click
        Dim objNom As frm_EmpNomination
        Dim strName As String = txt_EmpFName.Text.Trim & "  " & txt_EmpLName_2.Text.Trim

        objNom = New frm_EmpNomination(strCallType, strName, "Nomination Configuration", intMaxEmpId, strDatabaseType)
        objNom.ShowInTaskbar = False
        ' ShowDialog blocks here until the nomination form closes.
        objNom.ShowDialog()
    End Sub
#End Region

#Region "Sahi Ho gaya"
    ''' <summary>
    ''' One handler serves both radio buttons, since checking one unchecks the other and both raise
    ''' CheckedChanged; the state is read from rbn_calender alone.
    ''' </summary>
    Private Sub rbn_calender_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbn_fxddays.CheckedChanged, rbn_calender.CheckedChanged
        Try
            If rbn_calender.Checked Then
                txt_fixedays.Enabled = False
                ' Clearing the text when the calendar option is chosen leaves no old fixed-day
                ' count behind.
                txt_fixedays.Text = ""
            Else
                txt_fixedays.Enabled = True
                ' Colours are reset when the box is enabled so it looks editable again.
                txt_fixedays.BackColor = Color.White
                txt_fixedays.ForeColor = Color.Black
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Code For Pf"
    ''' <summary>
    ''' Works as a two-state toggle keyed on the button caption: "&amp;Modify" enters edit mode and
    ''' "&amp;Cancel" leaves it. The ampersand is the accelerator marker, so the comparison must
    ''' include it.
    ''' </summary>
    Private Sub btn_modifyPf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_modifyPf.Click
        Try
            ' blnPf is reset on every click, entering or cancelling. It is False when Dt_Pf
            ' already has rows and True when it has none.
            If Dt_Pf.Rows.Count > 0 Then
                blnPf = False   'Indicates only to Modify PF details
            Else
                blnPf = True   'Indicates to add new PF details
            End If
            blnDataLoad = True
            If btn_modifyPf.Text = "&Modify" Then
                btn_modifyPf.Text = "&Cancel"
                ddl_pfapplicable.Enabled = True
                ' Only a "Yes" PF selection unlocks the date and PF fields; with any other value,
                ' only the dropdown and the save button become editable.
                If ddl_pfapplicable.Text.Trim = "Yes" Then
                    dtp_PfDate.Enabled = True
                    Enable_Pf()
                    If Dt_Pf.Rows.Count > 0 Then
                        ' The pension dropdown is refilled from the first Dt_Pf row, and DBNull is
                        ' shown as blank.
                        ddl_pensionApplicable.Text = IIf(IsDBNull(Dt_Pf.Rows(0).Item("pension_status")), "", Dt_Pf.Rows(0).Item("pension_status"))
                    End If
                End If
                btn_savePf.Enabled = True
            Else
                btn_modifyPf.Text = "&Modify"
                ' Cancelling restores pf_alwd from the first Dt_SelectedEmployee row, which must
                ' exist or the Catch reports the error. Fill_Pf and Disable_Pf then run in that
                ' order.
                ddl_pfapplicable.Text = IIf(IsDBNull(Dt_SelectedEmployee.Rows(0).Item("pf_alwd")), "", Dt_SelectedEmployee.Rows(0).Item("pf_alwd"))
                ddl_pfapplicable.Enabled = False
                btn_savePf.Enabled = False
                Fill_Pf()
                Disable_Pf()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once one EMP_PF row is added. Any failure, including an empty PF master or
    ''' AddMaster returning False, is shown by ShowErrorMessage, and the function then ends with
    ''' Visual Basic's default of False.
    ''' </summary>
    Public Function AddPf() As Boolean
        Dim rowMasterInfo As DataRow
        Try
            'Fetch mapped pf for  Selected Salary Category 
            Using objCommon = New BCLWorkforce.BCLCommonMaster(G_ConString, "PF", strDatabaseType, 1)
                Dt_GetPf = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            Using objCommon = New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_PF", strDatabaseType, 1)
                ' GetNewMasterDS supplies the dataset whose Master_info table the new row is built
                ' from and added to.
                objDataSet = objCommon.GetNewMasterDS()

                rowMasterInfo = objDataSet.Tables("Master_info").NewRow()
                rowMasterInfo("emp_id") = intMaxEmpId
                ' A master field that is null or DBNull becomes an empty string through
                ' Convert.ToString and is stored as 0; any other value is copied as is.
                rowMasterInfo("pf_id") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("pf_id"))), 0, Dt_GetPf.Rows(0).Item("pf_id"))
                ' An empty pension selection is stored as "No".
                rowMasterInfo("pension_status") = IIf(String.IsNullOrEmpty(ddl_pensionApplicable.Text.Trim), "No", ddl_pensionApplicable.Text.Trim)
                rowMasterInfo("app_date") = dtp_PfDate.Text.Trim
                rowMasterInfo("pf_name") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("pf_name"))), 0, Dt_GetPf.Rows(0).Item("pf_name"))
                ' VPF and employee wages default to 0 when their boxes are empty, while employer
                ' wages and the account boxes are stored exactly as typed.
                rowMasterInfo("vpf") = IIf(String.IsNullOrEmpty(txt_vpf.Text), 0, txt_vpf.Text.Trim)
                rowMasterInfo("pension_wages") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("pension_wages"))), 0, Dt_GetPf.Rows(0).Item("pension_wages"))
                rowMasterInfo("pf_emp_wages") = IIf(String.IsNullOrEmpty(txt_emplwages.Text), 0, txt_emplwages.Text.Trim)
                rowMasterInfo("pf_employer_wages") = txt_emplrwages.Text.Trim
                rowMasterInfo("pension_amount") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("pension_amount"))), 0, Dt_GetPf.Rows(0).Item("pension_amount"))
                rowMasterInfo("ac01") = txt_emplac1.Text.Trim
                rowMasterInfo("ac10") = txt_pensac10.Text.Trim
                rowMasterInfo("ac2") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("ac2"))), 0, Dt_GetPf.Rows(0).Item("ac2"))
                rowMasterInfo("emplr_contr_ac01") = txt_emplrac1.Text.Trim
                rowMasterInfo("ac21") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("ac21"))), 0, Dt_GetPf.Rows(0).Item("ac21"))
                rowMasterInfo("ac22") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("ac22"))), 0, Dt_GetPf.Rows(0).Item("ac22"))
                rowMasterInfo("pf_roundoff") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("pf_roundoff"))), 0, Dt_GetPf.Rows(0).Item("pf_roundoff"))
                rowMasterInfo("wages_ac21") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("wages_ac21"))), 0, Dt_GetPf.Rows(0).Item("wages_ac21"))
                rowMasterInfo("ac2_amt_base") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("ac2_amt_base"))), 0, Dt_GetPf.Rows(0).Item("ac2_amt_base"))
                rowMasterInfo("ac22_amt_base") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("ac22_amt_base"))), 0, Dt_GetPf.Rows(0).Item("ac22_amt_base"))
                rowMasterInfo("PF_Form12A_Data") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("PF_Form12A_Data"))), 0, Dt_GetPf.Rows(0).Item("PF_Form12A_Data"))
                rowMasterInfo("MIN_AMT_AC2") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("MIN_AMT_AC2"))), 0, Dt_GetPf.Rows(0).Item("MIN_AMT_AC2"))
                rowMasterInfo("MIN_AMT_AC22") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("MIN_AMT_AC22"))), 0, Dt_GetPf.Rows(0).Item("MIN_AMT_AC22"))
                rowMasterInfo("epf_calc") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("epf_calc"))), 0, Dt_GetPf.Rows(0).Item("epf_calc"))
                rowMasterInfo("is_active") = IIf(String.IsNullOrEmpty(Convert.ToString(Dt_GetPf.Rows(0).Item("is_active"))), 0, Dt_GetPf.Rows(0).Item("is_active"))
                ' The creation time and user are set now; the modification time and user stay
                ' DBNull for a new row.
                rowMasterInfo("cdate") = Date.Now
                rowMasterInfo("mdate") = System.DBNull.Value
                rowMasterInfo("cuser") = intGlobalUserID
                rowMasterInfo("muser") = System.DBNull.Value
                rowMasterInfo("pf_alwd") = ddl_pfapplicable.Text.Trim
                rowMasterInfo("pf_no") = txt_pfno.Text.Trim
                rowMasterInfo("app_date_pension") = dtp_PensionAppl.Text.Trim
                rowMasterInfo("uan_no") = txt_UanNo.Text.Trim
                objDataSet.Tables("Master_info").Rows.Add(rowMasterInfo)

                ' A False result is turned into an exception so it shares the single error path in
                ' the Catch.
                If objCommon.AddMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert Failed ")
                End If

                ' Returning inside the Using block still disposes objCommon.
                Return True

            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region

End Class
