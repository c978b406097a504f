' Part of the employee master form, covering an employee's overtime setting, input rules for
' several PF contribution boxes, and control toggles driven by marital status, pay type, document
' type and disability. The overtime flow runs through the shared table Dt_Ot of overtime
' definitions and the shared ids intOtId and intMaxEmpId. Get_OtId resolves the chosen overtime
' name to intOtId. AddOt or UpdateOt then build one EMP_OT row from the form plus the matching
' Dt_Ot row. Fill_Ot and Get_OT_Setting go the other way, loading stored or default values back
' into the controls.
Imports BCLWorkforce
Imports CustomTextBox.CustomTextBox

Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the insert succeeds. Any exception, including a failed insert or no
    ''' Dt_Ot row for the resolved id, is shown and the function falls through to its default False.
    ''' Blank numeric boxes are stored as 0. Round type, formula, active flag, wages and shift-hours
    ''' come from the overtime definition rather than the form.
    ''' </summary>
    Public Function AddOt() As Boolean
        Try
            Get_OtId()
            ' The filter stays applied to Dt_Ot's default view after this method returns, so other
            ' code that reads that view sees only this overtime type.
            Dt_Ot.DefaultView.RowFilter = "ot_id=" & intOtId & ""
            Dim dt As DataTable = Dt_Ot.DefaultView.ToTable
            Using ObjEmp As New BCLCommonMaster(G_ConString, "EMP_OT", strDatabaseType, 1)
                objDataSet = ObjEmp.GetNewMasterDS()
                Dim objDataRow = objDataSet.Tables("Master_info").NewRow
                objDataRow("emp_id") = intMaxEmpId
                objDataRow("ot_id") = intOtId
                objDataRow("ot_name") = Trim(ddl_otname.Text.Trim)
                objDataRow("app_date") = dpl_ApplDate.Value.Date
                objDataRow("calc_mode") = ddl_Calc_Mode.Text.Trim
                objDataRow("pay_rate") = IIf(String.IsNullOrEmpty(txt_Payrate.Text.Trim()), 0, txt_Payrate.Text.Trim)
                objDataRow("max_ot_alwd") = IIf(String.IsNullOrEmpty(txt_maxot.Text.Trim()), 0, txt_maxot.Text.Trim)
                objDataRow("round_off") = IIf(String.IsNullOrEmpty(txt_roundoff.Text.Trim()), 0, txt_roundoff.Text.Trim)
                ' Rows(0) raises if the filter matched nothing, for example when the typed name is
                ' not in Dt_Ot; the catch below then reports it.
                objDataRow("round_type") = dt.Rows(0).Item("round_type")
                objDataRow("formula") = dt.Rows(0).Item("formula")
                objDataRow("formula_id") = dt.Rows(0).Item("formula_id")
                objDataRow("is_show") = chk_OtinPslip.CheckState
                objDataRow("is_esic") = chk_calcOnEsic.CheckState
                objDataRow("is_calday") = IIf(rbn_calender.Checked, 1, 0)
                objDataRow("is_fxd") = IIf(rbn_fxddays.Checked, 1, 0)
                ' Fixed days are only kept when the fixed-days option is chosen; with calendar
                ' days the column gets 0.
                objDataRow("fxd_days") = IIf(rbn_fxddays.Checked, txt_fixedays.Text.Trim, 0)
                objDataRow("is_active") = dt.Rows(0).Item("is_active")
                objDataRow("cdate") = DateTime.Now
                objDataRow("mdate") = DBNull.Value
                objDataRow("cuser") = intGlobalUserID
                objDataRow("muser") = DBNull.Value
                objDataRow("ot_wages") = Val(dt.Rows(0).Item("ot_wages"))
                objDataRow("ot_grp_id") = intOtId
                objDataRow("ot_as_shift_hrs") = Val(dt.Rows(0).Item("ot_as_shift_hrs"))
                objDataSet.Tables("Master_info").Rows.Add(objDataRow)
                If Not ObjEmp.AddMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Insert Failed ")
                End If
                Return True
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Single quotes in the name are doubled so the DataTable.Select expression stays valid, e.g.
    ''' O'Time becomes ot_name='O''Time'. With no match intOtId is left unchanged, so it keeps
    ''' whatever id an earlier call set.
    ''' </summary>
    Public Sub Get_OtId()
        Try
            Dim dr() As DataRow
            dr = Dt_Ot.Select("ot_name='" & ddl_otname.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intOtId = dr(0).Item("ot_id")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors AddOt but sets the modified date and user instead of the creation ones. It also
    ''' takes ot_wages from the wages box instead of the overtime definition. The result is True on
    ''' success; the function falls through to False after showing any error.
    ''' </summary>
    Public Function UpdateOt() As Boolean
        Try
            Get_OtId()
            Dt_Ot.DefaultView.RowFilter = "ot_id=" & intOtId & ""
            Dim dt As DataTable = Dt_Ot.DefaultView.ToTable
            Using ObjEmp As New BCLCommonMaster(G_ConString, "EMP_OT", strDatabaseType, 1)
                objDataSet = ObjEmp.GetNewMasterDS()
                Dim objDataRow = objDataSet.Tables("Master_info").NewRow
                objDataRow("emp_id") = intMaxEmpId
                objDataRow("ot_id") = intOtId
                objDataRow("ot_name") = Trim(ddl_otname.Text.Trim)
                objDataRow("app_date") = dpl_ApplDate.Value.Date
                objDataRow("calc_mode") = ddl_Calc_Mode.Text.Trim
                objDataRow("pay_rate") = IIf(String.IsNullOrEmpty(txt_Payrate.Text.Trim()), 0, txt_Payrate.Text.Trim)
                objDataRow("max_ot_alwd") = IIf(String.IsNullOrEmpty(txt_maxot.Text.Trim()), 0, txt_maxot.Text.Trim)
                objDataRow("round_off") = IIf(String.IsNullOrEmpty(txt_roundoff.Text.Trim()), 0, txt_roundoff.Text.Trim)
                objDataRow("round_type") = dt.Rows(0).Item("round_type")
                objDataRow("formula") = dt.Rows(0).Item("formula")
                objDataRow("formula_id") = dt.Rows(0).Item("formula_id")
                objDataRow("is_show") = chk_OtinPslip.CheckState
                objDataRow("is_esic") = chk_calcOnEsic.CheckState
                objDataRow("is_calday") = IIf(rbn_calender.Checked, 1, 0)
                objDataRow("is_fxd") = IIf(rbn_fxddays.Checked, 1, 0)
                objDataRow("fxd_days") = IIf(rbn_fxddays.Checked, txt_fixedays.Text.Trim, 0)
                objDataRow("is_active") = dt.Rows(0).Item("is_active")
                objDataRow("mdate") = DateTime.Now
                objDataRow("muser") = intGlobalUserID
                objDataRow("ot_grp_id") = intOtId
                objDataRow("ot_wages") = IIf(String.IsNullOrEmpty(txt_otwages.Text.Trim()), 0, txt_otwages.Text.Trim)
                objDataRow("ot_as_shift_hrs") = Val(dt.Rows(0).Item("ot_as_shift_hrs"))
                objDataSet.Tables("Master_info").Rows.Add(objDataRow)
                If Not ObjEmp.UpdateMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Insert Failed ")
                End If
                Return True
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Locks every overtime control. Enable_OT below unlocks only the name dropdown, so the other
    ''' fields stay read-only until code elsewhere re-enables them.
    ''' </summary>
    Public Sub Disable_OT()
        ddl_otname.Enabled = False
        ddl_Calc_Mode.Enabled = False
        txt_Payrate.ReadOnly = True
        txt_roundoff.ReadOnly = True
        txt_maxot.ReadOnly = True
        txt_otwages.ReadOnly = True
        chk_OtinPslip.Enabled = False
        chk_calcOnEsic.Enabled = False
        dpl_ApplDate.Enabled = False
        Grp_daysForOt.Enabled = False
    End Sub
    Public Sub Enable_OT()
        ddl_otname.Enabled = True
    End Sub
    ''' <summary>
    ''' Picking a different overtime type reloads its default settings from Dt_Ot into the form.
    ''' </summary>
    Private Sub ddl_otname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_otname.SelectedIndexChanged
        Try
            Get_OT_Setting()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies defaults for the chosen name from Dt_Ot, turning DBNull into blank text or unchecked
    ''' boxes. An unknown name leaves the form as it is. The day-basis options and fixed days are
    ''' not touched here; only Fill_Ot sets them.
    ''' </summary>
    Public Sub Get_OT_Setting()
        Try
            Dim dr() As DataRow
            dr = Dt_Ot.Select("ot_name='" & ddl_otname.Text.Trim.Replace("'", "''") & "'")
            If dr.Length = 0 Then Exit Sub
            dpl_ApplDate.Text = IIf(IsDBNull(dr(0).Item("app_date")), "1900-01-01", dr(0).Item("app_date"))
            ddl_Calc_Mode.Text = IIf(IsDBNull(dr(0).Item("calc_mode")), "", dr(0).Item("calc_mode"))
            txt_Payrate.Text = IIf(IsDBNull(dr(0).Item("pay_rate")), "", dr(0).Item("pay_rate"))
            txt_maxot.Text = IIf(IsDBNull(dr(0).Item("max_ot_alwd")), "", dr(0).Item("max_ot_alwd"))
            txt_roundoff.Text = IIf(IsDBNull(dr(0).Item("round_off")), "", dr(0).Item("round_off"))
            chk_OtinPslip.Checked = IIf(IsDBNull(dr(0).Item("is_show")), 0, dr(0).Item("is_show"))
            chk_calcOnEsic.Checked = IIf(IsDBNull(dr(0).Item("is_esic")), 0, dr(0).Item("is_esic"))
            txt_otwages.Text = IIf(IsDBNull(dr(0).Item("ot_wages")), "", dr(0).Item("ot_wages"))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads this employee's stored overtime rows and shows only the first one. Nothing is changed
    ''' when the employee has none.
    ''' </summary>
    Public Sub Fill_Ot()
        Try
            Using ObjEmp As New BCLCommonMaster(G_ConString, "EMP_OT", strDatabaseType, 1)
                Dt_Emp_Ot = ObjEmp.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_info")
            End Using
            If Dt_Emp_Ot.Rows.Count <= 0 Then Exit Sub
            Dim drr As DataRow() = Dt_Ot.Select("ot_id='" & Dt_Emp_Ot.Rows(0).Item("ot_id") & "'")
            ' The name is set before the other fields, so any defaults loaded by the name
            ' dropdown's change handler are then overwritten with the employee's own values.
            ' drr(0) raises if the stored ot_id no longer exists in Dt_Ot, and the catch reports
            ' it.
            ddl_otname.Text = IIf(IsDBNull(drr(0).Item("ot_name")), "", drr(0).Item("ot_name"))
            dpl_ApplDate.Text = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("app_date")), "1900-01-01", Dt_Emp_Ot.Rows(0).Item("app_date"))
            txt_Payrate.Text = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("pay_rate")), "", Dt_Emp_Ot.Rows(0).Item("pay_rate"))
            ddl_Calc_Mode.Text = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("calc_mode")), "", Dt_Emp_Ot.Rows(0).Item("calc_mode"))
            txt_maxot.Text = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("max_ot_alwd")), "", Dt_Emp_Ot.Rows(0).Item("max_ot_alwd"))
            txt_roundoff.Text = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("round_off")), "", Dt_Emp_Ot.Rows(0).Item("round_off"))
            chk_OtinPslip.Checked = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("is_show")), "", Dt_Emp_Ot.Rows(0).Item("is_show"))
            chk_calcOnEsic.Checked = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("is_esic")), "", Dt_Emp_Ot.Rows(0).Item("is_esic"))
            rbn_calender.Checked = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("is_calday")), "", Dt_Emp_Ot.Rows(0).Item("is_calday"))
            rbn_fxddays.Checked = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("is_fxd")), "", Dt_Emp_Ot.Rows(0).Item("is_fxd"))
            txt_fixedays.Text = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("fxd_days")), "", Dt_Emp_Ot.Rows(0).Item("fxd_days"))
            txt_otwages.Text = IIf(IsDBNull(Dt_Emp_Ot.Rows(0).Item("OT_wages")), "", Dt_Emp_Ot.Rows(0).Item("OT_wages"))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Delegates the duplicate check to a BCLCommonMaster opened on the given tag, passing the text
    ''' and employee code through unchanged.
    ''' </summary>
    Public Function IsAlreadyExistEmpCodePF(ByVal strTag As String, ByVal strempcode As String, Optional ByVal strText As String = "") As Boolean
        Using objEmp As New BCLCommonMaster(G_ConString, strTag, strDatabaseType, 1)
            Return objEmp.IsAlreadyMasterName(strText, strempcode, 0, strDatabaseType, DateTime.MinValue)
        End Using
    End Function
    ''' <summary>
    ''' Limits the PF boxes to numbers with at most two digits before the point and two after. The
    ''' check treats the key as appended at the end of the text, whatever the caret position. Typed
    ''' in order: "12" then "3" is blocked, "12" then "." gives "12.", and "12.34" then "5" is
    ''' blocked.
    ''' </summary>
    Private Sub txt_enterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_emplrac1.KeyPress, txt_emplac1.KeyPress, txt_empcontr.KeyPress, txt_emplrcontr.KeyPress, txt_pensac10.KeyPress
        e.Handled = False
        Dim CurrTextBox As TextBox = CType(sender, TextBox)
        Dim CurrChar As Char = e.KeyChar
        Dim Dotindex As Integer = 0
        ' A digit is accepted only if the text plus the digit still parses as a number.
        If IsNumeric(e.KeyChar) And CStr(e.KeyChar) <> "-" Then
            e.Handled = Not IsNumeric(CurrTextBox.Text + CStr(e.KeyChar))
        ElseIf CStr(e.KeyChar) = "." Then
            ' A point is allowed when it replaces a selected point or still leaves a valid number;
            ' otherwise it is rejected at once.
            If CurrTextBox.SelectedText = "." Or IsNumeric(CurrTextBox.Text + CStr(e.KeyChar)) Then
            Else
                e.Handled = True
                Exit Sub
            End If
        Else
            ' Control keys such as Backspace pass through; any other character is blocked.
            If Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            End If
        End If

        Dotindex = CurrTextBox.Text.IndexOf(".")
        ' Substring includes the point, so a length above 2 means two decimals are already there.
        ' A point at index 0 is not covered by this rule.
        If Dotindex > 0 Then
            If CurrTextBox.Text.Substring(Dotindex).Length > 2 And Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            End If
        End If

        ' With two characters, a point at index 1 (e.g. "5.") still allows digits, while two
        ' integer digits block a third.
        If CurrTextBox.Text.Length = 2 Then
            If Dotindex = 1 Then
                e.Handled = Not IsNumeric(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)
            Else
                If IsNumeric(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        ElseIf CurrTextBox.Text.Length >= 3 Then
            ' From three characters on, a digit that replaces selected text is let through again,
            ' overriding the blocks above.
            If IsNumeric(e.KeyChar) AndAlso CurrTextBox.SelectionLength > 0 Then
                e.Handled = False
            End If
        End If
    End Sub

    Private Sub ddl_MaritalStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_MaritalStatus.SelectedIndexChanged
        ' An unmarried status clears and locks both spouse name boxes. Any other status unlocks
        ' them but leaves their text as is.
        If ddl_MaritalStatus.SelectedValue = "U-Unmarried" Then
            txt_SpouFName.Text = ""
            txt_SpouLName.Text = ""
            txt_SpouFName.ReadOnly = True
            txt_SpouLName.ReadOnly = True
        Else
            txt_SpouFName.ReadOnly = False
            txt_SpouLName.ReadOnly = False
        End If
    End Sub

    Private Sub ddl_PayType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_PayType.SelectedIndexChanged
        ' Cash pay clears and locks all bank fields, including deselecting the bank. Other pay
        ' types unlock them without restoring earlier values.
        If ddl_PayType.SelectedValue = "Cash" Then
            txt_BankAC.Text = ""
            txt_BankBranch.Text = ""
            txt_IfscCode.Text = ""
            txt_BankAC.ReadOnly = True
            txt_BankBranch.ReadOnly = True
            txt_IfscCode.ReadOnly = True
            ddl_BankName.SelectedIndex = -1
            ddl_BankName.Enabled = False
        Else
            txt_BankAC.ReadOnly = False
            txt_BankBranch.ReadOnly = False
            txt_IfscCode.ReadOnly = False
            ddl_BankName.Enabled = True
        End If
    End Sub

    Private Sub Tb_Personal_Info_Click(sender As Object, e As EventArgs) Handles Tb_Personal_Info.Click

    End Sub

    Private Sub tc_EmpDetails_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tc_EmpDetails.SelectedIndexChanged

    End Sub

    Private Sub ddl_DocType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_DocType.SelectedIndexChanged
        Try
            ' The IFSC box is enabled only for document type index 3 and is cleared otherwise. The
            ' expiry date is editable only for indices 4 and 5.
            If ddl_DocType.SelectedIndex = 3 Then
                txt_IfscCode_KYC.Enabled = True
            Else
                txt_IfscCode_KYC.Text = ""
                txt_IfscCode_KYC.Enabled = False
            End If
            If ddl_DocType.SelectedIndex = 4 Or ddl_DocType.SelectedIndex = 5 Then
                dtp_DocExpire.Enabled = True
            Else
                ' The string is converted to a Date by VB, so the result depends on the current
                ' culture's date format.
                dtp_DocExpire.Value = "01/01/1900"
                dtp_DocExpire.Enabled = False
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_Handicap_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Handicap.CheckedChanged
        Try
            ' Ticking the box enables the category list with no selection. Unticking only disables
            ' it and keeps any category already chosen.
            If chk_Handicap.Checked Then
                ddl_HandicapCategry.Enabled = True
                ddl_HandicapCategry.SelectedIndex = -1
            Else
                ddl_HandicapCategry.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
End Class
