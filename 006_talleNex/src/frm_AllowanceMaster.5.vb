' Adds keystroke filtering and layout helpers to the allowance master form. A KeyPress handler on
' the pay rate box accepts digits, one decimal point and control keys, and cancels keys that would
' leave non-numeric text or more than two decimal places. One routine hides the payment, tax and
' payscale options and packs the rest into a smaller form. Another locks fields when entry id 1 is
' being edited.
Partial Public Class frm_AllowanceMaster
    Inherits System.Windows.Forms.Form

    Private Sub txt_enterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Payrate.KeyPress
        e.Handled = False
        Dim obj As TextBox = DirectCast(sender, TextBox)

        '' determine current character value
        Dim chrCurr As Char = e.KeyChar
        Dim intIdxPos, intTotLen As Integer

        intIdxPos = 0 : intTotLen = 0

        If IsNumeric(e.KeyChar) And e.KeyChar <> "-" Then    '' determine if character is a number
            ' A digit is kept only if appending it still gives numeric text; setting Handled to
            ' True cancels the keystroke.
            e.Handled = Not IsNumeric(obj.Text + e.KeyChar)  '' (basically, don't ignore a number)

        ElseIf e.KeyChar = "." Then ' determine if character is "." and handle accordingly
            ' Appending to the current text lets a first point through, e.g. "12" becomes "12.",
            ' while "12.5" plus "." fails IsNumeric and is dropped.
            If obj.SelectedText = "." Or IsNumeric(obj.Text + e.KeyChar) Then ' "." IsNumeric, so don't ignore
            Else
                e.Handled = True ' ignore any other attempts to add "."
                Exit Sub
            End If

        ElseIf Char.IsControl(e.KeyChar) Then '' a control or editing key (e.g. backspace) goes through
        Else
            e.Handled = True ' ignore all other characters
        End If

        '' we'll check to see if no NEW number will follow a "." on ensuing passes
        intIdxPos = obj.Text.IndexOf(".")
        ' The substring starts at the point itself, so a length above 2 means two decimals already
        ' exist: for "12.34" the index is 2, ".34" has length 3, and further non-control keys are
        ' blocked.
        If intIdxPos > 0 AndAlso obj.Text.Substring(intIdxPos).Length > 2 _
          And Char.IsControl(e.KeyChar) = False Then

            e.Handled = True
        End If

        ' special: leading zeros check ~~~~~~
        If obj.Text.Length = 2 Then
            ' Text such as "5." has its point at index 1, so a digit or control key is allowed
            ' again, overriding the earlier result; for two characters without that, like "12", a
            ' digit is refused.
            If intIdxPos = 1 Then
                e.Handled = Not IsNumeric(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) ' let a digit or control key through
            ElseIf IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If

        ElseIf obj.Text.Length >= 3 Then
            ' With a selection, a typed digit replaces selected characters, so any earlier block
            ' is lifted.
            If IsNumeric(e.KeyChar) AndAlso obj.SelectionLength > 0 Then
                e.Handled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hides the payment, tax and payscale options and moves the calculation, value, pay rate and
    ''' print-sequence fields into two compact columns, then shrinks the group box and form to fit.
    ''' </summary>
    Private Sub Ded_master()
        ddl_Bonus.Visible = False
        ddl_ESI.Visible = False
        ddl_formula.Visible = False
        ddl_Grat.Visible = False
        ddl_Payment_Mode.Visible = False
        ddl_PF.Visible = False
        ddl_Show_Ctc.Visible = False
        ddl_ShowInPayscale.Visible = False
        ddl_Tax.Visible = False
        ddl_Tds.Visible = False
        lbl_Bonus.Visible = False
        lbl_ESI.Visible = False
        lbl_formula.Visible = False
        lbl_Grat.Visible = False
        lbl_Payment_Mode.Visible = False
        lbl_PF.Visible = False
        lbl_Show_Ctc.Visible = False
        lbl_Tax.Visible = False
        lbl_Tds.Visible = False
        LblPayScale.Visible = False
        lb_IsEncashable.Visible = False
        ddl_IsEncashable.Visible = False
        lbl_Calc_Mode.Location = New Point(12, 55)
        ddl_Calc_Mode.Location = New Point(111, 51)
        lbl_Calc_Type.Location = New Point(12, 84)
        ddl_Calc_Type.Location = New Point(111, 80)
        lbl_Round_Off.Location = New Point(12, 113)
        ddl_Round_Off.Location = New Point(111, 109)
        lbl_remarks.Location = New Point(12, 145)
        txt_remarks.Location = New Point(111, 140)
        chk_isactive.Location = New Point(12, 170)
        lbl_value.Location = New Point(283, 55)
        txt_value.Location = New Point(377, 51)
        lbl_Payrate.Location = New Point(283, 112)
        txt_Payrate.Location = New Point(377, 109)
        lbl_PrintSeq.Location = New Point(283, 142)
        txt_PrtSeq.Location = New Point(377, 138)
        btn_SelectAllowance.Location = New Point(590, 50)
        txt_remarks.Size = New Size(150, 22)
        GroupBox1.Size = New Size(615, 200)
        Me.Size = New Size(640, 260)


    End Sub
    Public Sub check_basic()

        ' Runs only when id 1 is being edited; other ids and new entries keep every control
        ' editable.
        If intMasterId = 1 And blnEdit = True Then 'If basic and editing then,

            ddl_Calc_Type.Enabled = False
            txt_Allowance_name.ReadOnly = True
            txt_printname.ReadOnly = True
            ' Removes whatever entry currently sits at index 4, so the list needs at least five
            ' items.
            ddl_Calc_Mode.Items.Remove(ddl_Calc_Mode.Items.Item(4))
            chk_isactive.Enabled = False
        End If

    End Sub
End Class
