' Checks and prepares one master record on the form, where strFormTag 'E' or another value decides
' which lists, layout and lookups are used. CheckControl runs field checks in screen order, then
' database checks for duplicate names and priorities, and fill_combo loads the fixed choice lists
' that those checks read. The calculation mode and type handlers turn the dependent inputs on or
' off and clear them. For percent items, CheckBox_AutoFill loads the other allowances into a grid
' once, the user ticks them in a pop-up panel, fill_chkBox turns the ticks into formula text and
' an id list, and AddFormulaMaster replaces the stored formula rows. These steps share form fields
' such as Dt_Allowance, blnFill, blnApplyChange and blnOk.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports BCLWorkforce
Partial Public Class frm_AllowanceMaster
    ''' <summary>
    ''' Returns True only when every check passes or the user accepts a duplicate priority. Each
    ''' Exit Function, and each duplicate or invalid short-name branch, leaves the default False, so
    ''' callers should treat False as staying on the form. The first failing check stops the run, so
    ''' only one problem is flagged at a time.
    ''' </summary>
    Function CheckControl() As Boolean
        ' Makes the markers that IsInvalidField sets on ep during this run blink until cleared.
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If IsInvalidField(txt_Allowance_name, ep, "Please Enter Name !", "Name Can't be Blank") = False Then Exit Function
        If IsInvalidField(ddl_Calc_Mode, ep, "Calculation Mode Can't be Blank!", "Can't be Blank") = False Then Exit Function
        If IsInvalidField(ddl_Calc_Type, ep, "Calculation Type Can't be Blank!", "Can't be Blank") = False Then Exit Function
        'Add New field (Provident Fund,ESIC,Bonus,Payment Mode,Round off)

        If IsInvalidField(ddl_ESI, ep, "ESIC, Can't be Blank!", "Can't be Blank") = False Then Exit Function

        If IsInvalidField(ddl_Bonus, ep, "Bonus, Can't be Blank !", "Can't be Blank") = False Then Exit Function

        If IsInvalidField(ddl_Cal_Mon, ep, "Calc. Every Month, Can't be Blank !", "Can't be Blank") = False Then Exit Function

        If IsInvalidField(ddl_Grat, ep, "Gratuity, Can't be Blank!", "Can't be Blank") = False Then Exit Function

        If IsInvalidField(ddl_Payment_Mode, ep, "Payment Mode, Can't be Blank!", "Can't be Blank") = False Then Exit Function

        If IsInvalidField(ddl_PF, ep, "PF, Can't be Blank!", "Can't be Blank") = False Then Exit Function

        If IsInvalidField(ddl_Round_Off, ep, "Round Off, Can't be Blank!", "Can't be Blank") = False Then Exit Function

        If IsInvalidField(txt_printname, ep, "Short Name Can't be Blank!", "Can't be Blank") = False Then Exit Function

        If IsInvalidField(ddl_Tax, ep, "Tax, Can't be Blank !", "Can't be Blank") = False Then Exit Function

        If IsInvalidField(ddl_Tds, ep, "TDS, Can't be Blank!", "Can't be Blank") = False Then Exit Function

        If IsInvalidField(ddl_Show_Ctc, ep, "Show CTC, Can't be Blank!", "Can't be Blank") = False Then Exit Function
        If IsInvalidField(ddl_ShowInPayscale, ep, "Show Payscale, Can't be Blank!", "Can't be Blank") = False Then Exit Function
        ' A formula is required only in formula-based mode, because the mode handler disables and
        ' empties ddl_formula in every other mode.
        If ddl_Calc_Mode.SelectedValue = "Formula Based" Then
            If IsInvalidField(ddl_formula, ep, "Formula Can't be Blank!", "Can't be Blank") = False Then Exit Function
        End If
        ' This uses the same condition that ddl_Calc_Type_SelectedIndexChanged uses to enable
        ' txt_Payrate and the selection button, so the value and pay rate are required only when
        ' the user can fill them.
        If (ddl_Calc_Type.SelectedValue = "Percent" And ddl_Calc_Mode.SelectedValue <> "Formula Based") Then
            With Me
                If IsInvalidField(txt_value, ep, "Please Enter Value % !", "Can't be Blank") = False Then Exit Function
                If IsInvalidField(txt_Payrate, ep, "Please Enter Pay Rate !", "Can't be Blank") = False Then Exit Function

            End With
        End If


        ' The name and the short name go through the same lookup. The third argument, left at 0
        ' here and set to 1 on the next branch, switches it from the full name to the short name.
        If IsAlreadyExistEmpCode(txt_Allowance_name.Text.Trim, intAllowanceId.ToString()) Then
            MessageBox.Show("Please Check Name....", "Duplicate Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_Allowance_name.Focus()

        ElseIf IsAlreadyExistEmpCode(txt_printname.Text.Trim, intAllowanceId.ToString(), 1) Then
            MessageBox.Show("Please Check Short Name....", "Duplicate Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_printname.Focus()
        ElseIf (intAllowanceId = 1001 And txt_printname.Text.ToUpper.Contains("PF") = False) Or (intAllowanceId = 1002 And txt_printname.Text.ToUpper.Contains("ESI") = False) Or (intAllowanceId = 1003 And txt_printname.Text.ToUpper.Contains("PF") = False) _
            Or (intAllowanceId = 1004 And txt_printname.Text.ToUpper.Contains("ADVANCE") = False) Or (intAllowanceId = 1005 And txt_printname.Text.ToUpper.Contains("LOAN") = False) Or (intAllowanceId = 1006 And txt_printname.Text.ToUpper.Contains("O") = False) _
            Or (intAllowanceId = 1007 And txt_printname.Text.ToUpper.Contains("BONUS") = False) Or (intAllowanceId = 1008 And txt_printname.Text.ToUpper.Contains("P") = False) Then
            ' Ids 1001 to 1008 must keep a short name that contains a set piece of text, compared
            ' in upper case. For id 1004, 'Staff Advance' passes because 'STAFF ADVANCE' contains
            ' 'ADVANCE', while 'Adv' fails. Ids 1006 and 1008 only need an 'O' or a 'P' somewhere
            ' in the short name.
            MessageBox.Show("Invalid Short Name for (" & txt_Allowance_name.Text & ")...", "Please Check Short Name", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txt_printname.Focus()
        ElseIf Val(txt_PrtSeq.Text) = 0 Then
            ' A priority of zero, or one that is empty or not a number, is refused. A priority
            ' already in use is just a warning the user may accept.
            MessageBox.Show("Priority Number should be greater than Zero", "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txt_PrtSeq.Focus()

        ElseIf IsAlreadyExistPrintseq(txt_PrtSeq.Text.Trim, intAllowanceId.ToString()) Then

            ' Answering No returns focus to the priority box and leaves with False. Answering Yes
            ' falls through to Return True, so the record can be saved with a priority it shares
            ' with another.
            If MessageBox.Show("Duplicate Priority Number, Do you want continue ?", "Duplicate Priority", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                txt_PrtSeq.Focus()
                Exit Function
            End If
            Return True
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Asks the shared master helper whether AlLowNm already exists under the form's tag.
    ''' CheckControl passes 0 for the full name and 1 for the short name. The helper is disposed in
    ''' Finally even when the lookup throws, and the exception still reaches the caller.
    ''' </summary>
    Function IsAlreadyExistEmpCode(ByVal AlLowNm As String, ByVal strallowcode As String, Optional ByVal intParentId As Integer = 0) As Boolean
        Dim objBCL As BCLCommonMaster = New BCLCommonMaster(G_ConString, strFormTag, strDatabaseType, BCLCommonMaster.ReadMaster_Steps.BULK)
        Try
            IsAlreadyExistEmpCode = objBCL.IsAlreadyMasterName(AlLowNm, intAllowanceId.ToString(), intParentId, strDatabaseType, Date.MinValue)
        Finally
            If Not objBCL Is Nothing Then
                objBCL.Dispose()
            End If
        End Try

    End Function

    Function IsAlreadyExistPrintseq(ByVal printsq As String, ByVal strallowcode As String) As Boolean
        ' Building the helper with the form tag plus 'F' reuses the same IsAlreadyMasterName
        ' lookup for priority numbers, so the priority text is checked where a name would be.
        Dim objtag As String = strFormTag & "F"

        Dim objBCL As BCLCommonMaster = New BCLCommonMaster(G_ConString, objtag, strDatabaseType, BCLCommonMaster.ReadMaster_Steps.BULK)
        Try
            IsAlreadyExistPrintseq = objBCL.IsAlreadyMasterName(printsq, intAllowanceId.ToString(), 0, strDatabaseType, Date.MinValue)
        Finally
            If Not objBCL Is Nothing Then
                objBCL.Dispose()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Every list is cleared before AddRange, so calling this again resets the choices and their
    ''' defaults without duplicating items.
    ''' </summary>
    Sub fill_combo()

        ' Nine lists share this one No/Yes array. Index 0 is No, so each of them starts at No
        ' except ddl_Cal_Mon, which starts at Yes.
        Dim ddlfpf() As MTGCComboBoxItem = New MTGCComboBoxItem(1) {}
        ddlfpf(0) = New MTGCComboBoxItem("No", "", "", "")
        ddlfpf(1) = New MTGCComboBoxItem("Yes", "", "", "")
        ddl_PF.SelectedIndex = -1
        ddl_PF.Items.Clear()
        ddl_PF.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_PF.Items.AddRange(ddlfpf)
        ddl_PF.SelectedIndex = 0

        ddl_ESI.SelectedIndex = -1
        ddl_ESI.Items.Clear()
        ddl_ESI.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_ESI.Items.AddRange(ddlfpf)
        ddl_ESI.SelectedIndex = 0

        ddl_Tax.SelectedIndex = -1
        ddl_Tax.Items.Clear()
        ddl_Tax.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_Tax.Items.AddRange(ddlfpf)
        ddl_Tax.SelectedIndex = 0

        ddl_Bonus.SelectedIndex = -1
        ddl_Bonus.Items.Clear()
        ddl_Bonus.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_Bonus.Items.AddRange(ddlfpf)
        ddl_Bonus.SelectedIndex = 0

        ddl_Grat.SelectedIndex = -1
        ddl_Grat.Items.Clear()
        ddl_Grat.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_Grat.Items.AddRange(ddlfpf)
        ddl_Grat.SelectedIndex = 0

        ddl_Cal_Mon.SelectedIndex = -1
        ddl_Cal_Mon.Items.Clear()
        ddl_Cal_Mon.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_Cal_Mon.Items.AddRange(ddlfpf)
        ' Index 1 is Yes, so calculation every month is on by default.
        ddl_Cal_Mon.SelectedIndex = 1

        ddl_Show_Ctc.SelectedIndex = -1
        ddl_Show_Ctc.Items.Clear()
        ddl_Show_Ctc.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_Show_Ctc.Items.AddRange(ddlfpf)
        ddl_Show_Ctc.SelectedIndex = 0

        ddl_ShowInPayscale.SelectedIndex = -1
        ddl_ShowInPayscale.Items.Clear()
        ddl_ShowInPayscale.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_ShowInPayscale.Items.AddRange(ddlfpf)
        ddl_ShowInPayscale.SelectedIndex = 0

        ddl_IsEncashable.SelectedIndex = -1
        ddl_IsEncashable.Items.Clear()
        ddl_IsEncashable.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_IsEncashable.Items.AddRange(ddlfpf)
        ddl_IsEncashable.SelectedIndex = 0


        Dim ddlfcal() As MTGCComboBoxItem = New MTGCComboBoxItem(1) {}
        ddlfcal(0) = New MTGCComboBoxItem("Amount", "", "", "")
        ddlfcal(1) = New MTGCComboBoxItem("Percent", "", "", "")
        ddl_Calc_Type.SelectedIndex = -1
        ddl_Calc_Type.Items.Clear()
        ddl_Calc_Type.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_Calc_Type.Items.AddRange(ddlfcal)
        ddl_Calc_Type.SelectedIndex = 0

        ' There are five modes, and Formula Based sits at index 4, which the removal for tag 'D'
        ' below depends on.
        Dim ddlfmod() As MTGCComboBoxItem = New MTGCComboBoxItem(4) {}
        ddlfmod(0) = New MTGCComboBoxItem("Monthly", "", "", "")
        ddlfmod(1) = New MTGCComboBoxItem("Fixed", "", "", "")
        ddlfmod(2) = New MTGCComboBoxItem("Hourly", "", "", "")
        ddlfmod(3) = New MTGCComboBoxItem("Per Day", "", "", "")
        ddlfmod(4) = New MTGCComboBoxItem("Formula Based", "", "", "")

        ddl_Calc_Mode.Items.Clear()
        ddl_Calc_Mode.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_Calc_Mode.Items.AddRange(ddlfmod)
        ddl_Calc_Mode.SelectedIndex = 0

        ' With tag 'D' the Formula Based entry is removed by position, so reordering ddlfmod would
        ' remove a different mode. The selection made just before stays on Monthly at index 0.
        If (strFormTag = "D") Then
            ddl_Calc_Mode.Items.Remove(ddl_Calc_Mode.Items(4))
        End If

        ' The list ends with 'None', but the default selection is index 0, 'Basic'.
        Dim ddlfTDS() As MTGCComboBoxItem = New MTGCComboBoxItem(9) {}
        ddlfTDS(0) = New MTGCComboBoxItem("Basic", "", "", "")
        ddlfTDS(1) = New MTGCComboBoxItem("HRA", "", "", "")
        ddlfTDS(2) = New MTGCComboBoxItem("DA", "", "", "")
        ddlfTDS(3) = New MTGCComboBoxItem("Education", "", "", "")
        ddlfTDS(4) = New MTGCComboBoxItem("Entertainment", "", "", "")
        ddlfTDS(5) = New MTGCComboBoxItem("Conveyance", "", "", "")
        ddlfTDS(6) = New MTGCComboBoxItem("Hostel", "", "", "")
        ddlfTDS(7) = New MTGCComboBoxItem("Medical", "", "", "")
        ddlfTDS(8) = New MTGCComboBoxItem("Washing", "", "", "")
        ddlfTDS(9) = New MTGCComboBoxItem("None", "", "", "")
        ddl_Tds.SelectedIndex = -1
        ddl_Tds.Items.Clear()
        ddl_Tds.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_Tds.Items.AddRange(ddlfTDS)
        ddl_Tds.SelectedIndex = 0

        'Add New field Payment Mode

        Dim ddlPm() As MTGCComboBoxItem = New MTGCComboBoxItem(3) {}
        ddlPm(0) = New MTGCComboBoxItem("Cash", "", "", "")
        ddlPm(1) = New MTGCComboBoxItem("Cheque", "", "", "")
        ddlPm(2) = New MTGCComboBoxItem("NEFT/RTGS", "", "", "")
        ddlPm(3) = New MTGCComboBoxItem("Transfer", "", "", "")
        ddl_Payment_Mode.SelectedIndex = -1
        ddl_Payment_Mode.Items.Clear()
        ddl_Payment_Mode.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_Payment_Mode.Items.AddRange(ddlPm)
        ddl_Payment_Mode.SelectedIndex = 0

        Dim ddlroff() As MTGCComboBoxItem = New MTGCComboBoxItem(2) {}
        ddlroff(0) = New MTGCComboBoxItem("Normal", "", "", "")
        ddlroff(1) = New MTGCComboBoxItem("Upper", "", "", "")
        ddlroff(2) = New MTGCComboBoxItem("Lower", "", "", "")
        ddl_Round_Off.SelectedIndex = -1
        ddl_Round_Off.Items.Clear()
        ddl_Round_Off.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        ddl_Round_Off.Items.AddRange(ddlroff)
        ddl_Round_Off.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Formula-based items are always amounts. Forcing the type to Amount and locking it keeps the
    ''' percent-only checks in CheckControl and fill_chkBox from applying. Any other mode clears
    ''' ddl_formula, so a formula chosen earlier is not kept.
    ''' </summary>
    Private Sub ddl_Calc_Mode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Calc_Mode.SelectedIndexChanged
        If ddl_Calc_Mode.SelectedValue = "Formula Based" Then
            ddl_Calc_Type.Text = "Amount"
            ddl_Calc_Type.Enabled = False
            lbl_formula.Enabled = True
            ddl_formula.Enabled = True
            ddl_formula.Focus()
        Else
            ddl_formula.Text = ""
            lbl_formula.Enabled = False
            ddl_formula.Enabled = False
            ddl_Calc_Type.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Percent items need a pay rate and a set of allowances to take the percent of, picked through
    ''' btn_SelectAllowance. Any other case hides the button and wipes the value and pay rate, so no
    ''' percent data survives a switch back to Amount.
    ''' </summary>
    Private Sub ddl_Calc_Type_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Calc_Type.SelectedIndexChanged
        If (ddl_Calc_Type.SelectedValue = "Percent" And ddl_Calc_Mode.SelectedValue <> "Formula Based") Then
            txt_Payrate.Enabled = True
            txt_Payrate.BackColor = Color.White
            txt_Payrate.ForeColor = Color.Black
            txt_value.BackColor = Color.White
            txt_value.ForeColor = Color.Black
            btn_SelectAllowance.Visible = True
            btn_SelectAllowance.Focus()
        Else
            txt_Payrate.Enabled = False
            btn_SelectAllowance.Visible = False
            txt_value.Text = String.Empty
            txt_Payrate.Text = String.Empty

        End If
    End Sub
    ''' <summary>
    ''' Maps the formula name in ddl_formula to its id in Dt_Slab. Single quotes are doubled so a
    ''' name like O'Time stays a valid Select expression. When no row matches or the lookup fails,
    ''' intFormulaSlabId keeps its previous value and no error is shown.
    ''' </summary>
    Sub Get_Master_Id()
        Try


            Dim r As DataRow()
            r = Dt_Slab.Select("name='" & ddl_formula.Text.Trim.Replace("'", "''") & "'")
            If r.Length > 0 Then
                intFormulaSlabId = r(0)("id").ToString
            End If


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The reverse of Get_Master_Id: it reads formula_id from the first row of Dt_SelectedMaster
    ''' and looks up the slab name. Dt_SelectedMaster must hold at least one row, because an empty
    ''' table raises an error to the caller. strSlabName is left unchanged when nothing matches.
    ''' </summary>
    Sub Get_MasterName()

        Dim r As DataRow()
        r = Dt_Slab.Select("id='" & Dt_SelectedMaster.Rows(0)("formula_id").ToString.Trim & "'")
        If r.Length > 0 Then
            strSlabName = r(0)("name")
        End If


    End Sub

    ''' <summary>
    ''' The button text '+' or '-' doubles as the panel's open state, which the grid edit handler
    ''' reads. If ticks changed while the panel was open, Yes applies them through btn_ok_Click. No
    ''' hides the panel and RejectChanges reverts the ticks to the last AcceptChanges. The pending
    ''' flag is cleared either way.
    ''' </summary>
    Private Sub btn_SelectAllowance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SelectAllowance.Click
        Try

            If btn_SelectAllowance.Text = "+" Then
                pnl_Formula.Visible = True
                btn_SelectAllowance.Text = "-"
            Else
                pnl_Formula.Visible = False
                btn_SelectAllowance.Text = "+"
            End If

            If blnApplyChange = True Then
                If MessageBox.Show("Do you want to apply changes ?", "Confirmation !", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    btn_ok_Click(sender, e)
                Else
                    pnl_Formula.Visible = False
                    Dt_Allowance.RejectChanges()

                End If
            End If
            blnApplyChange = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only edits made while the panel is open ('-') and in column index 1 mark the change as
    ''' pending. Other edits never trigger the apply prompt when the panel closes.
    ''' </summary>
    Private Sub dgv_Allowance_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Allowance.CellEndEdit

        Try

            If btn_SelectAllowance.Text.Trim() = "+" Then
                Exit Sub
            End If

            If dgv_Allowance.CurrentCell.ColumnIndex = 1 Then
                blnApplyChange = True
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the grid only while blnFill is True and sets it False after a successful load, so
    ''' later calls keep the same Dt_Allowance and its ticks. If GetMaster throws, blnFill stays
    ''' True and the next call tries again.
    ''' </summary>
    Sub CheckBox_AutoFill()
        Try


            ' Tag 'E' reads the FILL_E list and any other tag reads FILL_D.
            If strFormTag.ToUpper = "E" Then
                strAllDed = "FILL_E"
            Else
                strAllDed = "FILL_D"
            End If
            If blnFill = True Then

                Using objBCL As New BCLCommonMaster(G_ConString, strAllDed, strDatabaseType, BCLCommonMaster.ReadMaster_Steps.BULK)
                    Dt_Allowance = objBCL.GetMaster(intAllowanceId, strDatabaseType).Tables("Master_info")
                    dgv_Allowance.DataSource = Nothing
                    dgv_Allowance.DataSource = Dt_Allowance

                    ' Only status and alw_name are given a width here. The id and tag columns are
                    ' created with 0, yet they stay in Dt_Allowance, which is what
                    ' AddFormulaMaster later copies and saves.
                    dgv_Allowance.CreateCheckBox("status", "", 40, False, True, False, False)
                    dgv_Allowance.CreateTextBox("sno", "", 0, True, False)
                    dgv_Allowance.CreateTextBox("master_id", "Slab Id", 0, True, False)
                    dgv_Allowance.CreateTextBox("alw_id", " Allowance Id", 0, True, False)

                    dgv_Allowance.CreateTextBox("master_tag", "Tag", 0, True, False)
                    dgv_Allowance.CreateTextBox("id", "ID", 0, True, False)
                    dgv_Allowance.CreateTextBox("alw_name", "Allowance Name", 180, True, True)

                    dgv_Allowance.Columns("alw_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgv_Allowance.Columns("alw_name").SortMode = DataGridViewColumnSortMode.NotSortable
                    ' The panel is placed by tag, and for 'E' it is taller, 200 rather than 122.
                    If strFormTag.ToUpper = "E" Then
                        pnl_Formula.Location = New Point(376, 105)
                        pnl_Formula.Size = New Size(194, 200)

                    Else
                        pnl_Formula.Location = New Point(378, 75)
                        pnl_Formula.Size = New Size(194, 122)
                    End If
                    pnl_Formula.BringToFront()
                    dgv_Allowance.DefaultCellStyle.BackColor = Color.White
                    dgv_Allowance.BackgroundColor = Color.SeaShell

                    dgv_Allowance.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                    dgv_Allowance.SelectionMode = DataGridViewSelectionMode.CellSelect
                    dgv_Allowance.MultiSelect = False
                End Using
                blnFill = False

            End If


        Catch ex As Exception
            Dim exmessage As String = ex.Message
            MsgBox(exmessage)
        End Try

    End Sub
    ''' <summary>
    ''' Setting blnOk makes fill_chkBox close the panel and clear the pending flag after it rebuilds
    ''' the formula.
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        blnOk = True
        fill_chkBox()
    End Sub

    ''' <summary>
    ''' For percent items, AcceptChanges first commits the grid's ticks, so a later RejectChanges
    ''' cannot undo them. A status of 1 or -1 counts as ticked and a null counts as unticked. For
    ''' example, ticking Basic (alw_id 3) and DA (alw_id 7) gives 'Basic' and '3' after the first
    ''' row, then 'Basic+DA' and '3,7'. The trailing separator is trimmed on every pass, so the text
    ''' is complete after the last ticked row. With nothing ticked, txt_value stays empty and
    ''' strFormulaId2 keeps its earlier value.
    ''' </summary>
    Sub fill_chkBox()
        Try
            If ddl_Calc_Type.Text = "Percent" Then
                Dim intCheckedCnt As Integer = 0
                strformulaID = String.Empty
                strallowformula = String.Empty
                txt_value.Text = ""
                Dim intstatus As Integer = 0
                Dt_Allowance.AcceptChanges()
                For intRowCnt As Integer = 0 To Dt_Allowance.Rows.Count - 1
                    intstatus = IIf(IsDBNull(Dt_Allowance.Rows(intRowCnt)("status")) = True, 0, Dt_Allowance.Rows(intRowCnt)("status")).ToString
                    If intstatus = 1 Or intstatus = -1 Then
                        intCheckedCnt = intCheckedCnt + 1
                        If (intCheckedCnt > 0) Then
                            strallowformula = strallowformula + Dt_Allowance.Rows(intRowCnt)("alw_name").ToString + "+"
                            strformulaID = strformulaID + Dt_Allowance.Rows(intRowCnt)("alw_id").ToString + ","
                            strFormulaId2 = strformulaID.Substring(0, strformulaID.Length - 1)
                            txt_value.Text = strallowformula.Substring(0, strallowformula.Length - 1)
                        Else
                            Exit Sub
                        End If
                    End If
                Next
            End If
            ' The panel is closed and reset to '+' only when the call came from the OK path, which
            ' sets blnOk.
            If blnOk = True Then
                pnl_Formula.Visible = False
                blnApplyChange = False
                btn_SelectAllowance.Text = "+"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Percent items outside formula mode keep the rows with status=1, and every other combination
    ''' keeps status=2. The nested Amount-or-Percent test is only reached when the type is already
    ''' Percent. Returns True only when the bulk write reports success.
    ''' </summary>
    Function AddFormulaMaster() As Boolean

        Try
            '' Update Master Changes

            If ddl_Calc_Type.SelectedValue <> "Percent" Then
                Dt_Allowance.DefaultView.RowFilter = "status=2"
            Else
                If ddl_Calc_Mode.SelectedValue = "Formula Based" Then
                    If ddl_Calc_Type.SelectedValue = "Amount" Or ddl_Calc_Type.SelectedValue = "Percent" Then
                        Dt_Allowance.DefaultView.RowFilter = "status=2"
                    End If
                Else
                    Dt_Allowance.DefaultView.RowFilter = "status=1"
                End If

            End If

            ' ToTable takes a snapshot of the filtered rows. The filter is then cleared at once so
            ' the grid shows all rows again. The status and alw_name columns are dropped because
            ' they only serve the display, and the remaining columns are what gets written to
            ' mstformula_tra.
            Dt_Filter = Dt_Allowance.DefaultView.ToTable()
            Dt_Allowance.DefaultView.RowFilter = String.Empty
            Dt_Filter.Columns.Remove("status")
            Dt_Filter.Columns.Remove("alw_name")
            Dt_Filter.AcceptChanges()

            ' The delete query travels with the new rows into BulkInsert_tran, so existing formula
            ' rows for this id and tag are replaced. For example, id 12 with tag 'E' replaces the
            ' rows where master_id is 12 and master_tag is 'E'. A False result becomes an
            ' exception, which the Catch shows, and the function then returns the default False.
            strQuery = "Delete from mstformula_tra where master_id=" & intAllowanceId & " and master_tag='" & strFormTag & "' "
            Using objBCL As BCLDevice = New BCLDevice(G_ConString, 0, strDatabaseType)

                If objBCL.BulkInsert_tran(Dt_Filter, "mstformula_tra", strQuery, strDatabaseType) = False Then
                    Throw New Exception("Update Master Failed")
                Else
                    Return True
                End If
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

End Class
