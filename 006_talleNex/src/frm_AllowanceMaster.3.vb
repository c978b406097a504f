' Edits one allowance master record on a borderless form. Fill_Data copies the first row of
' Dt_SelectedMaster into the controls. The Save button runs CheckControl, asks for confirmation
' and then calls AddAllowanceMaster or UpdateAllowanceMaster followed by AddFormulaMaster. Both
' save methods build a single row in a fresh dataset from BCLCommonMaster and pass it to AddMaster
' or UpdateMaster. They share intAllowanceId, intFormulaSlabId and strFormulaId2 with Fill_Data,
' so the formula id read on load is written back on save.
Imports BCLWorkforce
Imports System.Data.OleDb

Partial Public Class frm_AllowanceMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts False and is set to True after the first successful allowance save in new mode.
    ''' Nothing shown resets it, so every later save on this form instance updates the record
    ''' instead of inserting it again.
    ''' </summary>
    Private blnAllowanceSaved As Boolean

#Region "Drag Form"

    ''' <summary>
    ''' Lets the user drag the form by its header panel.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releases the mouse capture and sends WM_NCLBUTTONDOWN with hit-test 2 (HTCAPTION).
        ' Windows then treats the press as a click on a title bar and moves the form while the
        ' button is held.
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

#End Region
    ''' <summary>
    ''' Only row 0 is read. With an empty table, no control is changed. CheckBox_AutoFill runs
    ''' before any field is set.
    ''' </summary>
    Public Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                CheckBox_AutoFill()
                txt_Allowance_name.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("name")), "", Dt_SelectedMaster.Rows(0)("name").ToString.Trim)
                ddl_Calc_Mode.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("calculation_base")), "", Dt_SelectedMaster.Rows(0)("calculation_base").ToString.Trim)
                ddl_Calc_Type.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("calculation_style")), "", Dt_SelectedMaster.Rows(0)("calculation_style").ToString.Trim)
                ddl_Tds.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("tds_applicable")), "", Dt_SelectedMaster.Rows(0)("tds_applicable").ToString.Trim)
                ddl_PF.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("pf_applicable")), "", Dt_SelectedMaster.Rows(0)("pf_applicable").ToString.Trim)
                ddl_ESI.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("esic_applicable")), "", Dt_SelectedMaster.Rows(0)("esic_applicable").ToString.Trim)
                ddl_Tax.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("taxable_applicable")), "", Dt_SelectedMaster.Rows(0)("taxable_applicable").ToString.Trim)
                ddl_Bonus.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("bonus_applicable")), "", Dt_SelectedMaster.Rows(0)("bonus_applicable").ToString.Trim)
                ddl_Grat.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("gratuity_applicable")), "", Dt_SelectedMaster.Rows(0)("gratuity_applicable").ToString.Trim)

                ddl_Payment_Mode.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("mode_of_payment")), "", Dt_SelectedMaster.Rows(0)("mode_of_payment").ToString.Trim)
                ddl_Show_Ctc.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("show_in_ctc")), "", Dt_SelectedMaster.Rows(0)("show_in_ctc").ToString.Trim)
                ddl_ShowInPayscale.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("show_in_payscale")), "", Dt_SelectedMaster.Rows(0)("show_in_payscale").ToString.Trim)

                ddl_Round_Off.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("round_off")), "", Dt_SelectedMaster.Rows(0)("round_off").ToString.Trim)
                ddl_Cal_Mon.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("every_month")), "", Dt_SelectedMaster.Rows(0)("every_month").ToString.Trim)

                ' The numeric fields fall back to "0" rather than an empty string when the column
                ' is null.
                txt_Payrate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("percentage_value")), "0", Dt_SelectedMaster.Rows(0)("percentage_value").ToString.Trim)
                txt_PrtSeq.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("disp_pos")), "0", Dt_SelectedMaster.Rows(0)("disp_pos").ToString.Trim)

                ' In formula mode, on_heads is shown in the formula dropdown and that dropdown is
                ' enabled. Otherwise on_heads goes to txt_value and the dropdown is disabled.
                If ddl_Calc_Mode.Text = "Formula Based" Then
                    ddl_formula.Text = Dt_SelectedMaster.Rows(0)("on_heads").ToString.Trim
                    lbl_formula.Enabled = True
                    ddl_formula.Enabled = True
                Else
                    txt_value.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("on_heads")), "", Dt_SelectedMaster.Rows(0)("on_heads").ToString.Trim)
                    lbl_formula.Enabled = False
                    ddl_formula.Enabled = False
                End If

                ' The stored formula_id goes to intFormulaSlabId in formula mode and to
                ' strFormulaId2 otherwise. The save methods write these same fields back to
                ' formula_id under the matching conditions.
                If ddl_Calc_Mode.SelectedValue = "Formula Based" Then
                    intFormulaSlabId = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("formula_id")), "", Dt_SelectedMaster.Rows(0)("formula_id").ToString.Trim)
                Else
                    strFormulaId2 = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("formula_id")), "", Dt_SelectedMaster.Rows(0)("formula_id").ToString.Trim)
                End If
                txt_printname.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("disp_name")), "", Dt_SelectedMaster.Rows(0)("disp_name").ToString.Trim)
                ' CBool on a null is_active raises an exception. The catch below then shows it,
                ' and remarks and the encashable dropdown stay unfilled.
                chk_isactive.Checked = CBool(Dt_SelectedMaster.Rows(0)("is_active"))
                txt_remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")), "", Dt_SelectedMaster.Rows(0)("remarks").ToString.Trim)
                ddl_IsEncashable.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("Encash_applicable")), "", Dt_SelectedMaster.Rows(0)("Encash_applicable").ToString.Trim)
            End If
        Catch ex As Exception
            ' Any failure leaves the controls partly filled, up to the field that failed.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue border only when the sender is the form itself. Width - 1 and Height
    ''' - 1 keep the right and bottom edges inside the client area, because DrawRectangle covers
    ''' width + 1 pixels.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = DirectCast(sender, Control)
        If ctl.Name = Me.Name Then
            Using borderPen As New System.Drawing.Pen(System.Drawing.Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New System.Drawing.Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        System.GC.Collect()
    End Sub
    ''' <summary>
    ''' Has an event-handler signature so it can be attached to control events; it repaints the
    ''' whole form.
    ''' </summary>
    Private Sub Invalidate(sender As Object, e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A failed CheckControl ends the save with no prompt. New mode takes precedence over edit
    ''' mode.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        If Not CheckControl() Then
            Exit Sub
        End If
        If blnNew Then
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' AddFormulaMaster runs only after the allowance is saved. Once the allowance has
                ' been inserted, a later save updates it instead of inserting it again. The form
                ' stays open unless both succeed.
                Dim blnAllowanceOk As Boolean = If(blnAllowanceSaved, UpdateAllowanceMaster(), AddAllowanceMaster())
                ' Once True, the flag stays True even if a later save attempt fails.
                blnAllowanceSaved = blnAllowanceSaved OrElse blnAllowanceOk
                ' AndAlso skips AddFormulaMaster when the allowance save fails. Example: the first
                ' click inserts the allowance but AddFormulaMaster fails, so the form stays open.
                ' A second click then runs UpdateAllowanceMaster and AddFormulaMaster again.
                If blnAllowanceOk AndAlso AddFormulaMaster() Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
        ElseIf blnEdit Then
            ' When the wizard is on, OrElse short-circuits the confirmation dialog and the update
            ' runs without asking.
            If blnWizardOn OrElse MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                If UpdateAllowanceMaster() AndAlso AddFormulaMaster() Then
                    ' The success message is suppressed in wizard mode, but the form still closes.
                    If blnWizardOn = False Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Close()
                Else
                    ' Shown whether the update or the formula save failed. The failing method may
                    ' already have shown its own message.
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when AddMaster succeeds. Any exception is shown in a message box, and the
    ''' function then ends without a Return, so it yields False.
    ''' </summary>
    Public Function AddAllowanceMaster() As Boolean
        Try
            Get_Master_Id()
            Using ObjMaster As New BCLCommonMaster(G_ConString, strFormTag, strDatabaseType, 1)
                Dim DrMaster As DataRow
                ' Each call replaces objDataset with an empty copy of the master schema, so
                ' exactly one new row is sent.
                objDataset = ObjMaster.GetNewMasterDS()
                DrMaster = objDataset.Tables("Master_info").NewRow
                ' Also stored in intAllowanceId, which UpdateAllowanceMaster later uses as the row
                ' id.
                intAllowanceId = ObjMaster.GetMaxMasterID(strDatabaseType)
                ' The id comes from GetMaxMasterID, not from the Get_Master_Id call above; a failed
                ' lookup stops the insert.
                DrMaster!id = intAllowanceId

                DrMaster!name = Trim(txt_Allowance_name.Text.Trim)
                ' An empty print sequence is stored as 0; any other text is stored trimmed.
                DrMaster!disp_pos = IIf(String.IsNullOrEmpty(txt_PrtSeq.Text), 0, txt_PrtSeq.Text.Trim)
                DrMaster!tag_type = strFormTag
                DrMaster!calculation_base = ddl_Calc_Mode.Text.Trim
                DrMaster!calculation_style = ddl_Calc_Type.Text.Trim
                ' The selected value, not the text, decides whether on_heads comes from the
                ' formula dropdown or the value textbox.
                If ddl_Calc_Mode.SelectedValue = "Formula Based" Then
                    DrMaster!on_heads = ddl_formula.Text.Trim
                Else
                    DrMaster!on_heads = txt_value.Text.Trim
                End If

                DrMaster!percentage_value = IIf(String.IsNullOrEmpty(txt_Payrate.Text), 0, txt_Payrate.Text.Trim)
                DrMaster!every_month = ddl_Cal_Mon.Text.Trim
                DrMaster!mode_of_payment = ddl_Payment_Mode.Text.Trim
                DrMaster!show_in_ctc = ddl_Show_Ctc.Text.Trim
                DrMaster!round_off = ddl_Round_Off.Text.Trim
                DrMaster!tds_applicable = ddl_Tds.Text.Trim
                DrMaster!pf_applicable = ddl_PF.Text.Trim
                DrMaster!esic_applicable = ddl_ESI.Text.Trim
                DrMaster!taxable_applicable = ddl_Tax.Text.Trim
                DrMaster!encashable_applicable = ddl_IsEncashable.Text.Trim
                DrMaster!bonus_applicable = ddl_Bonus.Text.Trim
                DrMaster!gratuity_applicable = ddl_Grat.Text.Trim
                ' When the mode is not formula based and the type is not Percent, formula_id keeps
                ' the new row's default.
                If ddl_Calc_Mode.SelectedValue = "Formula Based" Then
                    DrMaster!formula_id = intFormulaSlabId
                ElseIf ddl_Calc_Type.SelectedValue = "Percent" Then
                    DrMaster!formula_id = strFormulaId2
                End If
                DrMaster!disp_name = txt_printname.Text.Trim
                ' Stores the CheckState enum value: 0 for unchecked, 1 for checked, 2 for
                ' indeterminate.
                DrMaster!is_active = chk_isactive.CheckState
                ' Creation audit fields are filled on insert; the modification fields stay null.
                DrMaster!cdate = Date.Now
                DrMaster!mdate = DBNull.Value
                DrMaster!cuser = intGlobalUserID
                DrMaster!muser = DBNull.Value
                DrMaster!remarks = txt_remarks.Text.Trim
                DrMaster!show_in_payscale = ddl_ShowInPayscale.Text.Trim
                objDataset.Tables("Master_info").Rows.Add(DrMaster)
                ' The failure is thrown so that it reaches the same catch, which shows the message
                ' and makes the function return False.
                If Not ObjMaster.AddMaster(objDataset, strDatabaseType) Then
                    Throw New Exception("Insert " + strFormTag + " Master Failed")
                Else
                    Return True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Sends a full replacement row keyed by intAllowanceId. On the new-record path, that id was
    ''' set by AddAllowanceMaster. It returns False through the catch on any failure.
    ''' </summary>
    Public Function UpdateAllowanceMaster() As Boolean
        Try
            Get_Master_Id()
            Using ObjMaster As New BCLCommonMaster(G_ConString, strFormTag, strDatabaseType, 1)
                Dim DrMaster As DataRow
                objDataset = ObjMaster.GetNewMasterDS()
                DrMaster = objDataset.Tables("Master_info").NewRow
                DrMaster!id = intAllowanceId

                DrMaster!name = Trim(txt_Allowance_name.Text.Trim)
                ' Unlike the insert, an empty or non-numeric print sequence makes Convert.ToInt32
                ' throw, so the update fails with that message.
                DrMaster!disp_pos = Convert.ToInt32(txt_PrtSeq.Text.Trim)
                DrMaster!tag_type = strFormTag
                DrMaster!calculation_base = Trim(ddl_Calc_Mode.Text.Trim)
                DrMaster!calculation_style = Trim(ddl_Calc_Type.Text.Trim)
                If ddl_Calc_Mode.SelectedValue = "Formula Based" Then
                    DrMaster!on_heads = ddl_formula.Text.Trim
                Else
                    DrMaster!on_heads = txt_value.Text.Trim
                End If
                DrMaster!percentage_value = IIf(String.IsNullOrEmpty(txt_Payrate.Text), 0, txt_Payrate.Text.Trim)
                DrMaster!every_month = ddl_Cal_Mon.Text.Trim
                DrMaster!mode_of_payment = ddl_Payment_Mode.Text.Trim
                DrMaster!show_in_ctc = ddl_Show_Ctc.Text.Trim
                DrMaster!round_off = ddl_Round_Off.Text.Trim
                DrMaster!tds_applicable = ddl_Tds.Text.Trim
                DrMaster!pf_applicable = ddl_PF.Text.Trim
                DrMaster!esic_applicable = ddl_ESI.Text.Trim
                DrMaster!taxable_applicable = ddl_Tax.Text.Trim
                DrMaster!encashable_applicable = ddl_IsEncashable.Text.Trim
                DrMaster!bonus_applicable = ddl_Bonus.Text.Trim
                DrMaster!gratuity_applicable = ddl_Grat.Text.Trim
                ' Uses the same formula_id rule as the insert, so the two paths store the same id
                ' for the same control state.
                If ddl_Calc_Mode.SelectedValue = "Formula Based" Then
                    DrMaster!formula_id = intFormulaSlabId
                ElseIf ddl_Calc_Type.SelectedValue = "Percent" Then
                    DrMaster!formula_id = strFormulaId2
                End If
                DrMaster!disp_name = txt_printname.Text.Trim
                DrMaster!is_active = chk_isactive.CheckState
                ' Only the modification audit fields are set here. cdate and cuser stay at the new
                ' row's defaults.
                DrMaster!mdate = Date.Now
                DrMaster!muser = intGlobalUserID
                DrMaster!remarks = txt_remarks.Text.Trim
                DrMaster!show_in_payscale = ddl_ShowInPayscale.Text.Trim
                objDataset.Tables("Master_info").Rows.Add(DrMaster)
                ' A False result from UpdateMaster is turned into an exception so that the caller
                ' receives False.
                If Not ObjMaster.UpdateMaster(objDataset, strDatabaseType) Then
                    Throw New Exception("Update " + strFormTag + " Master Failed")
                Else
                    Return True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
