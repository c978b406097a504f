' Sets up the employee master form in one of four modes chosen by strCallType (VIEW, NEW, MODIFY,
' ASSIGN), filling combos and grids and then enabling or disabling controls to suit that mode. In
' NEW mode the next employee id comes from LoadMaxEmpID and goes through EmpCodeGen, which builds
' the displayed employee code from the branch's prefix, padding and suffix settings in Dt_Branch.
' Order matters there: blnNew must already be True and intMaxEmpId already loaded before
' EmpCodeGen runs, or it either exits early or formats a stale id. Setup that does not depend on
' the mode runs after the mode branch.
Option Explicit On
Option Strict On
Imports talleNex.BCLWorkforce
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Oracle.DataAccess.Client
Imports System.Drawing.Printing
Imports CustomControls.CustomStatusStrip
Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

#Region "FormSub"
    ''' <summary>
    ''' The mode string is compared upper-cased, so "view" and "View" take the same branch. A value
    ''' matching none of the four branches still gets the theme, tooltip, combo styles and paint
    ''' handlers. Any exception shows its message and leaves the form only partly set up.
    ''' </summary>
    Private Sub frm_Employee_Master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' This flag is True while the controls are filled and reset at the end of the Try or
            ' in the catch.
            blnFormLoad = True

            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            lbl_SelectesEmp.ForeColor = Color.Lime
            ' Set after Apply_theme, so these colours are the ones that remain on these controls.
            btn_Nomination.BackColor = gHeadColor
            chk_GroupDtl.BackColor = gHeadColor
            chk_DateDetails.BackColor = gHeadColor
            ' The tab control starts with only the personal info page; the ASSIGN branch clears it
            ' again and shows only the leave page.
            tc_EmpDetails.TabPages.Clear()
            tc_EmpDetails.TabPages.Add(Tb_Personal_Info)
            Me.strFile = ""
            Me.btn_DedModify.Visible = True
            Me.btnDedSave.Visible = True
            If (strCallType.ToUpper() = "VIEW") Then
                ' chk_AllTabs is checked before the fill calls and unchecked at the end of this
                ' branch, the same bracketing MODIFY uses.
                chk_AllTabs.Checked = True
                Fill_All_Combo()
                Fill_Data()
                FillCombo_Qualification()
                FillGrid_Qualification()
                FillGrid_Experience()
                Fill_LeaveGrid()
                Fill_LeaveCalender()
                Fill_ShiftCalender()
                Fill_AllowGrid()
                Fill_DedGrid()
                ' The payroll tabs are filled only when payroll is enabled, as in modify.
                If m_Variable.blnIsPayroll = True Then
                    Fill_Pf()
                    Fill_Esic()
                    Fill_Bonus()
                    Fill_Ot()
                    Fill_KYC()
                End If
                ' Enable_False locks the form broadly; the lines after it adjust single controls,
                ' so anything that must stay usable in view mode has to be set after this call.
                Enable_False(Me)
                btn_Save.Enabled = False
                LinkLbl_EMPImage.Enabled = False
                LinkLbl_EMPImage.Visible = False
                lbl_SelectedEmpLbl.Visible = True
                lbl_SelectesEmp.Visible = True
                lbl_SelectesEmp.Text = strEmployeeName
                lbl_SelectesEmp.Refresh()
                ContextMenuStripLeave.Visible = False
                ' The shift scheduler is the one control turned back on after Enable_False, so it
                ' can still be used while everything else is read-only.
                Me.ddl_ShiftScheduler.Enabled = True
                Fill_Combo_ShiftSchedule()
                ddl_OTApply.Enabled = False
                ddl_AutoShift.Enabled = False
                Grp_Earning.Enabled = False
                Me.Grp_Deduction.Enabled = False
                Me.Grp_LeaveAssign.Enabled = False
                Me.Grp_LeaveDetails.Enabled = False
                Me.Grp_Qualification.Enabled = False
                Me.Grp_Experience.Enabled = False
                btn_Roster.Enabled = False
                chk_SameAddress.Enabled = False
                chk_Handicap.Enabled = False
                chk_IntlWrkr.Enabled = False
                btn_LoadDoc.Enabled = False
                btn_RemoveDoc.Enabled = False
                btn_SaveEmpDoc.Enabled = False
                btn_modifyPf.Enabled = False
                btn_savePf.Enabled = False
                btn_modifyEsic.Enabled = False
                btn_saveEsic.Enabled = False
                btn_modifyBonus.Enabled = False
                btn_saveBonus.Enabled = False
                btn_modifyOt.Enabled = False
                btn_saveOt.Enabled = False
                chk_arrear.Enabled = False
                chk_crsarrear.Enabled = False
                chk_OtinPslip.Enabled = False
                chk_calcOnEsic.Enabled = False
                btn_ClearLogo.Visible = False
                chk_AllTabs.Checked = False
            ElseIf (strCallType.ToUpper() = "NEW") Then
                ' blnNew must be True before EmpCodeGen at the end of this block, because
                ' EmpCodeGen exits at once when it is False.
                Me.blnNew = True
                Me.blnEdit = False
                Fill_All_Combo()
                Clear_Control(Me)
                ' Loaded before EmpCodeGen so the generated code and card number use this id; if
                ' LoadMaxEmpID throws, control jumps to the Catch and the rest of NEW setup is
                ' skipped.
                intMaxEmpId = LoadMaxEmpID()
                FillCombo_Qualification()
                FillGrid_Qualification()
                FillGrid_Experience()
                Disable_Buttons()
                Fill_LeaveGrid()
                Fill_ShiftCalender()
                Grp_Earning.Enabled = False
                Me.Grp_Deduction.Enabled = False
                Me.Grp_Qualification.Enabled = False
                Me.Grp_Experience.Enabled = False
                btn_SaveLeave.Enabled = False
                btn_ModifyLeave.Enabled = False
                Get_Master_Id()
                ' Uses intBranchId as it stands after Get_Master_Id; fills txt_EmpId and
                ' txt_CardNo.
                EmpCodeGen(intBranchId)
                Me.ddl_ShiftScheduler.Enabled = True
                ddl_OTApply.SelectedIndex = 0
                Me.ddl_AutoShift.SelectedIndex = 1
                ' Index 0 is selected only when the roster list has items.
                If Me.ddl_ShiftRoster.Items.Count > 0 Then
                    ddl_ShiftRoster.SelectedIndex = 0
                End If
                ddl_MaritalStatus.SelectedIndex = 1
                dtp_DOB.Text = "01/01/1900"
                dtp_Marriage.Text = "01/01/1900"
                dtp_Retired.Text = "01/01/1900"
                LinkLbl_EMPImage.Enabled = False
                LinkLbl_EMPImage.Visible = False
                pic_EmpImage.Visible = False
                ContextMenuStripLeave.Visible = False
                ddl_LeaveGroup.SelectedIndex = 0
                txt_CardNo.Focus()
                Me.ddl_ShiftScheduler.Enabled = False
                Me.Grp_ShiftDtl.Enabled = False
                Me.Grp_LeaveAssign.Enabled = False
                dtp_Left.Enabled = False
                dtp_ResignDate.Enabled = False
                txt_ReasonResign.Enabled = False
                chk_AllTabs.Visible = False
                ' A new employee always starts active, and the box is locked so that cannot be
                ' changed here.
                chk_EmpActive.Checked = True
                chk_EmpActive.Enabled = False

                btn_ClearLogo.Visible = False
            ElseIf (strCallType.ToUpper() = "MODIFY") Then
                blnNew = False : blnEdit = True : blnPgrp = False
                chk_AllTabs.Checked = True
                Fill_All_Combo()
                Fill_Data()
                FillCombo_Qualification()
                FillGrid_Qualification()
                FillGrid_Experience()
                Fill_LeaveGrid()
                Fill_LeaveCalender()
                Fill_ShiftCalender()
                Fill_AllowGrid()
                Fill_DedGrid()
                ' The Disable_* calls run whether or not payroll is on; the matching Fill_* calls
                ' below run only when it is.
                Disable_Combo()
                Disable_Pf()
                Disable_Esic()
                Disable_Bonus()
                Disable_OT()
                If m_Variable.blnIsPayroll = True Then
                    Fill_Pf()
                    Fill_Esic()
                    Fill_Bonus()
                    Fill_Ot()
                    Fill_KYC()
                End If
                ' Preselects the first roster only when the loaded employee shows no roster and
                ' the list is not empty, so a loaded value is never replaced.
                If Me.ddl_ShiftRoster.Text.Trim.Length = 0 And Me.ddl_ShiftRoster.Items.Count > 0 Then
                    ddl_ShiftRoster.SelectedIndex = 0
                End If
                btn_ModifyLeave.Enabled = True
                btn_SaveLeave.Enabled = False
                ddl_LeaveGroup.Enabled = False
                ddl_LeaveGroup.Enabled = False
                ddl_paygroup.Enabled = False
                ' Opening, previous balance and already availed leave columns are read-only in
                ' both MODIFY and ASSIGN.
                dgv_LeaveDetail.Columns("opening").ReadOnly = True
                dgv_LeaveDetail.Columns("Previous_Balance").ReadOnly = True
                dgv_LeaveDetail.Columns("Already_Availed").ReadOnly = True
                dtp_ForYear.Enabled = False
                btn_AlwModify.Enabled = True
                btn_AlwSave.Enabled = False
                dgv_Earning.Enabled = False
                btn_DedModify.Enabled = True
                btnDedSave.Enabled = False
                dgv_Deduction.Enabled = False
                btn_modifyBonus.Enabled = True
                btn_saveBonus.Enabled = False
                btn_modifyEsic.Enabled = True
                btn_saveEsic.Enabled = False
                btn_saveOt.Enabled = False
                btn_savePf.Enabled = False
                btn_modifyPf.Enabled = True
                ddl_Branch.Focus()
                LinkLbl_EMPImage.Enabled = True
                LinkLbl_EMPImage.Visible = True
                lbl_SelectedEmpLbl.Visible = True
                lbl_SelectesEmp.Visible = True
                lbl_SelectesEmp.Text = strEmployeeName
                Fill_Combo_ShiftSchedule()
                ' Calls the shift group change handler directly, passing the load's sender and e,
                ' so the state that depends on the loaded shift group is applied without a user
                ' selection.
                ddl_ShiftGroup_SelectedIndexChanged(sender, e)

                ' The leave calendar grid is enabled only when Dt_EmpLeave has at least one row.
                If Dt_EmpLeave.Rows.Count = 0 Then
                    dgv_LeaveCalender.Enabled = False
                Else
                    dgv_LeaveCalender.Enabled = True
                End If
                chk_AllTabs.Checked = False
                ' Runs after Fill_AllowGrid so the total is taken over the loaded allowance rows.
                GrandTotalAlwnace()
            ElseIf (strCallType.ToUpper() = "ASSIGN") Then
                ' ASSIGN shows only the leave tab and disables the main save.
                tc_EmpDetails.TabPages.Clear()
                tc_EmpDetails.TabPages.Add(tb_Leave)

                lbl_SelectedEmpLbl.Visible = True
                lbl_SelectesEmp.Visible = True
                lbl_SelectesEmp.Text = strEmployeeName
                btn_Save.Enabled = False
                ' Fill_All_Combo runs with blnNew and blnEdit both True; blnNew is then cleared so
                ' the form continues in edit state only.
                blnNew = True
                blnEdit = True
                Fill_All_Combo()
                blnNew = False
                Fill_LeaveGrid()
                Fill_LeaveCalender()
                btn_ModifyLeave.Enabled = True
                btn_SaveLeave.Enabled = False
                ddl_LeaveGroup.Enabled = False
                dgv_LeaveDetail.Columns("opening").ReadOnly = True
                dgv_LeaveDetail.Columns("Previous_Balance").ReadOnly = True
                dgv_LeaveDetail.Columns("Already_Availed").ReadOnly = True
                dtp_ForYear.Enabled = False
                If Dt_EmpLeave.Rows.Count = 0 Then
                    dgv_LeaveCalender.Enabled = False
                Else
                    dgv_LeaveCalender.Enabled = True
                End If
            End If


            Dim ToolTip1 As New System.Windows.Forms.ToolTip()
            ' The S suffix makes these Short literals, widened to the Integer millisecond
            ' properties: 1000 ms auto-pop, 1000 ms initial delay, 500 ms reshow.
            ToolTip1.AutoPopDelay = 1000S
            ToolTip1.InitialDelay = 1000S
            ToolTip1.ReshowDelay = 500S
            ' Force the ToolTip text to be displayed whether or not the form is active.
            ToolTip1.ShowAlways = True
            ' Set up the ToolTip text for the button.
            ToolTip1.SetToolTip(Me.btn_ClearLogo, "Remove photo")
            ' Every listed combo is set to DropDownList in all modes, so entries can only be
            ' picked from the list, not typed.
            ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Country_Res.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_State_Res.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_City_Res.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Country_Per.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_State_Per.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_City_Per.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_MaritalStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_EmploymentType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_ShiftGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_ShiftRoster.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_HolidayGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Gender.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_ShiftScheduler.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_DocType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_EduQual_KYC.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_HandicapCategry.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Rfl.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_BankName.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_paygroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_PTApplicable.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' Paint draws the border; Resize invalidates the form so the border is redrawn at the
            ' new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            blnFormLoad = False
        Catch ex As Exception
            blnFormLoad = False
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region



#Region "Employee Code Generation"
    ''' <summary>
    ''' Builds the code as prefix + id left-padded to numeric_width with pad_char + suffix, then
    ''' trims it. Example: prefix "EMP", width 5, pad "0", empty suffix, intMaxEmpId 42 gives
    ''' "EMP00042", and the card number is "42". PadLeft never shortens, so with width 4 an id of
    ''' 123456 stays "123456"; a null width gives 0, meaning no padding.
    ''' </summary>
    Private Sub EmpCodeGen(ByVal intBranch_Id As Integer)
        Try
            ' Only NEW mode generates a code, so view and modify never overwrite a loaded employee
            ' code.
            If Not blnNew Then Exit Sub
            Dim Dr_Row() As DataRow = Dt_Branch.Select("id=" & intBranch_Id.ToString & "")
            If Dr_Row.Length > 0 Then
                Dim intOutput, intToGen As Integer
                Dim strPadding, strPrefix, strSuffix As String
                ' Null settings fall back to pad "0", empty prefix and suffix, and width 0; CChar
                ' keeps only the first character of pad_char.
                strPadding = CStr(IIf(IsDBNull(Dr_Row(0)("pad_char")), "0", Dr_Row(0)("pad_char")))
                strPrefix = CStr(IIf(IsDBNull(Dr_Row(0)("prefix")), "", Dr_Row(0)("prefix")))
                strSuffix = CStr(IIf(IsDBNull(Dr_Row(0)("suffix")), "", Dr_Row(0)("suffix")))
                intOutput = CInt(Val(IIf(IsDBNull(Dr_Row(0)("numeric_width")), 0, Dr_Row(0)("numeric_width"))))
                intToGen = CInt(Val(IIf(IsDBNull(Dr_Row(0)("start_no")), "", Dr_Row(0)("start_no"))))
                txt_EmpId.Text = Trim(strPrefix & intMaxEmpId.ToString.PadLeft(intOutput, CChar(strPadding)) & strSuffix)
                txt_CardNo.Text = intMaxEmpId.ToString
            Else
                ' With no branch row found the id is padded to 8 digits, so 42 becomes "00000042".
                txt_EmpId.Text = intMaxEmpId.ToString.PadLeft(8, "0"c)
                txt_CardNo.Text = intMaxEmpId.ToString
                'Code to generate if no prefix and suffix has been defined
                'Here I hardcorded it as "eight" like in the earlier code 8 padding, if it will change 
                'code need to be modified 
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns off modify, remove and save for both the qualification and the experience sections;
    ''' NEW mode calls it.
    ''' </summary>
    Private Sub Disable_Buttons()
        btn_ModifyQ.Enabled = False
        btn_RemoveQ.Enabled = False
        btn_SaveQ.Enabled = False

        btn_ModifyE.Enabled = False
        btn_RemoveE.Enabled = False
        btn_SaveE.Enabled = False
    End Sub
#End Region

#Region "Get Master ID"

    ''' <summary>
    ''' Opens a BCLCommonMaster on "EMPMST" with the connection string and database type and returns
    ''' what GetMaxMasterID gives.
    ''' </summary>
    Public Function LoadMaxEmpID() As Integer
        Dim Objmaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPMST", strDatabaseType, 1)
        Try
            ' If GetMaxMasterID throws, the error passes to the caller, so no employee code is
            ' built from 0.
            LoadMaxEmpID = Objmaster.GetMaxMasterID(strDatabaseType)
        Catch ex As Exception
            Throw
        Finally
            ' Runs after both a normal return and the rethrow, so the master object is disposed
            ' either way.
            Objmaster.Dispose()
        End Try
    End Function
#End Region

End Class
