' Drives the bulk employee update screen: it lets the borderless form be dragged by its header and
' chains combo boxes that decide which employee field or group is edited. On the employee tab,
' ddl_GroupField picks a section, ddl_GroupFieldDetail picks a field in it, and
' ddl_FieldNameOfGroup or dtp_FieldDate supplies the new value. On the group tab, ddl_BulkGrpFld
' plays the section role instead. Handlers pass choices along through form-level fields such as
' strBulkGrpField, strGroupFieldDetail, intShftId, Dt_ShiftMst and Ds_FieldsInfo. Each handler
' clears the lower-level selections first, then refills the lists and the grid for the new choice.
Imports Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing
Imports Oracle.DataAccess.Client
Imports System.Data

Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the header panel drag the window, except while blnWizardOn is set. Mouse capture is
    ''' released first so that the sent WM_NCLBUTTONDOWN, with hit-test 2 (HTCAPTION), makes Windows
    ''' treat the press as a title-bar drag.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then
            Exit Sub
        End If
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

    ''' <summary>
    ''' Employee tab, first level: resets the lower combos, then handles only the eight listed
    ''' section names. A matching section rebuilds the field list and refreshes the grid with
    ''' "UPDATE_BULK_EMP". Any other text leaves the field list as it was. Errors are shown in a
    ''' message box and not rethrown.
    ''' </summary>
    Private Sub ddl_GroupField_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_GroupField.SelectedIndexChanged
        Try
            Lbl_SelectShift.Visible = False
            ddl_GroupFieldDetail.SelectedIndex = -1
            ddl_FieldNameOfGroup.SelectedIndex = -1
            ddl_FieldNameOfGroup.Visible = False
            If ddl_GroupField.Text.Length > 0 Then
                ' Comparison is made on the upper-cased text, so only an exact section name,
                ' ignoring letter case, continues.
                If ddl_GroupField.Text.ToUpper = "PRIMARY DETAILS" Or ddl_GroupField.Text.ToUpper = "DATE DETAILS" Or ddl_GroupField.Text.ToUpper = "BANK DETAILS" Or ddl_GroupField.Text.ToUpper = "FAMILY DETAILS" Or ddl_GroupField.Text.ToUpper = "RESIDENTIAL ADDRESS" Or ddl_GroupField.Text.ToUpper = "PERMANENT ADDRESS" Or ddl_GroupField.Text.ToUpper = "CONTACT DETAILS" Or ddl_GroupField.Text.ToUpper = "OTHER DETAILS" Then
                    Dim Str_Value As String = ddl_GroupField.Text.ToUpper
                    ddl_GroupFieldDetail.Visible = True
                    ddl_GroupFieldDetail.Enabled = True
                    dtp_FieldDate.Enabled = False
                    dtp_FieldDate.Visible = False
                    ' Two columns with widths 121 and 0, so only the first column is visible in
                    ' the value combo.
                    ddl_FieldNameOfGroup.ColumnNum = 2
                    ddl_FieldNameOfGroup.ColumnWidth = "121;0"
                    Lbl_FieldName.Text = ddl_GroupField.Text
                    Bind_DDlFields(Str_Value)
                    FillGridEmp("UPDATE_BULK_EMP")

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Group tab, first level: stores the chosen group type in strBulkGrpField for the detail
    ''' handler, resets the field table, and loads the group names into ddl_GroupFieldDetail.
    ''' Employee and holiday groups fill an editable grid and show Save All at once. Shift group
    ''' hides Save All until a shift group is picked, and fills the grid with
    ''' "BULK_UPDATE_EMP_LIST".
    ''' </summary>
    Private Sub ddl_BulkGrpFld_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_BulkGrpFld.SelectedIndexChanged
        ddl_GroupFieldDetail.SelectedIndex = -1
        ddl_FieldNameOfGroup.SelectedIndex = -1
        ddl_FieldNameOfGroup.Visible = False
        Lbl_SelectShift.Visible = False

        If ddl_BulkGrpFld.Text.Length > 0 Then
            If ddl_BulkGrpFld.Text.ToUpper = "EMPLOYEE GROUP" Or ddl_BulkGrpFld.Text.ToUpper = "SHIFT GROUP" Or ddl_BulkGrpFld.Text.ToUpper = "HOLIDAY GROUP" Then
                strBulkGrpField = ddl_BulkGrpFld.Text
                ddl_GroupFieldDetail.Visible = True
                ddl_GroupFieldDetail.Enabled = True
                dtp_FieldDate.Enabled = False
                dtp_FieldDate.Visible = False
                Lbl_FieldName.Text = ddl_BulkGrpFld.Text

                ' Fill_Fields must run first because it replaces Ds_FieldsInfo with an empty
                ' table.
                Fill_Fields()
                Fill_FieldsValueCombo(strBulkGrpField)
                If ddl_BulkGrpFld.Text.ToUpper = "EMPLOYEE GROUP" Or ddl_BulkGrpFld.Text.ToUpper = "HOLIDAY GROUP" Then
                    strSecFldNm = ""
                    FillGridEmpGrp(strBulkGrpField)
                    dgv_EmpListGroup.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                    btn_SaveAll.Visible = True
                ElseIf ddl_BulkGrpFld.Text.ToUpper = "SHIFT GROUP" Then
                    btn_SaveAll.Visible = False
                    FillGridEmpGrp("BULK_UPDATE_EMP_LIST")

                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Second level: stores the upper-cased field or group name in strGroupFieldDetail and sets up
    ''' the editor for it. On the employee tab, lookup fields get the value combo and Apply All;
    ''' dates get the date picker and Apply All; free-text and name fields are typed directly into
    ''' grid cells without Apply All. A name in none of the lists only shows Save All and leaves the
    ''' grid unrefreshed.
    ''' </summary>
    Private Sub ddl_GroupFieldDetail_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_GroupFieldDetail.SelectedIndexChanged
        Try
            ddl_FieldNameOfGroup.SelectedIndex = -1
            ddl_FieldNameOfGroup.Enabled = True
            Lbl_SelectShift.Visible = False

            If ddl_GroupFieldDetail.Text.Length > 0 Then
                strGroupFieldDetail = ddl_GroupFieldDetail.Text.ToUpper
                ' The two tab checks are separate Ifs, but only one tab can be selected, so at
                ' most one block runs.
                If TC_Filteration.SelectedTab.Equals(tp_Employee) Then

                    btn_SaveAll.Visible = True

                    If strGroupFieldDetail = "COMPANY" Or strGroupFieldDetail = "BRANCH / LOCATION" Or strGroupFieldDetail = "DESIGNATION" Or strGroupFieldDetail = "DEPARTMENT" Or strGroupFieldDetail = "GRADE" Or strGroupFieldDetail = "GENDER" Or strGroupFieldDetail = "EMPLOYMENT TYPE" Or strGroupFieldDetail = "OT APPLICABLE" Or strGroupFieldDetail = "MARITAL STATUS" Or strGroupFieldDetail = "BLOOD GROUP" Or strGroupFieldDetail = "RELIGION" Or strGroupFieldDetail = "SOCIAL STATUS" Or strGroupFieldDetail = "NATIONALITY" Or strGroupFieldDetail = "PHYSICAL STATUS" Or strGroupFieldDetail = "AUTOSHIFT APPLICABLE" Then
                        ddl_FieldNameOfGroup.Visible = True
                        ddl_FieldNameOfGroup.Enabled = True
                        dtp_FieldDate.Visible = False
                        dtp_FieldDate.Enabled = False
                        btn_ApplyAll.Visible = True
                        Fill_FieldsValueCombo(strGroupFieldDetail)
                        FillGridEmp(strGroupFieldDetail)
                    ElseIf strGroupFieldDetail = "EMPLOYEE CODE" Or strGroupFieldDetail = "CARD NUMBER" Or strGroupFieldDetail = "RESIGN REASON" Or strGroupFieldDetail = "BANK ACCOUNT NO" Or strGroupFieldDetail = "BANK NAME" Or strGroupFieldDetail = "BANK BRANCH" Or strGroupFieldDetail = "IFSC CODE" Or strGroupFieldDetail = "PHONE NO" Or strGroupFieldDetail = "MOBILE NO" Or strGroupFieldDetail = "EXTN NO" Or strGroupFieldDetail = "EMERGENCY NO" Or strGroupFieldDetail = "EMAIL" Or strGroupFieldDetail = "BIRTH PLACE" Then
                        ddl_FieldNameOfGroup.Visible = False
                        ddl_FieldNameOfGroup.Enabled = False
                        dtp_FieldDate.Visible = False
                        dtp_FieldDate.Enabled = False
                        btn_ApplyAll.Visible = False
                        FillGridEmp(strGroupFieldDetail)
                        dgv_EmpList.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                    ElseIf strGroupFieldDetail = "DATE OF BIRTH" Or strGroupFieldDetail = "JOINING DATE" Or strGroupFieldDetail = "CONFIRM DATE" Or strGroupFieldDetail = "RESIGNED DATE" Or strGroupFieldDetail = "LEFT DATE" Or strGroupFieldDetail = "MARRIAGE DATE" Or strGroupFieldDetail = "RETIRED DATE" Then
                        dtp_FieldDate.Visible = True
                        dtp_FieldDate.Enabled = True
                        ddl_FieldNameOfGroup.Visible = False
                        ddl_FieldNameOfGroup.Enabled = False
                        btn_ApplyAll.Visible = True
                        FillGridEmp(strGroupFieldDetail)
                    ElseIf strGroupFieldDetail = "EMPLOYEE NAME" Or strGroupFieldDetail = "FATHER NAME" Or strGroupFieldDetail = "MOTHER NAME" Or strGroupFieldDetail = "SPOUSE NAME" Then
                        ddl_FieldNameOfGroup.Visible = False
                        ddl_FieldNameOfGroup.Enabled = False
                        dtp_FieldDate.Visible = False
                        dtp_FieldDate.Enabled = False
                        btn_ApplyAll.Visible = False
                        FillGridEmp(strGroupFieldDetail)
                        dgv_EmpList.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                    End If

                End If

                ' Group tab. For a shift group it resolves the group's id, loads its shifts into
                ' the value combo, then refreshes the group grid.
                If TC_Filteration.SelectedTab.Equals(tp_Employee_Group) Then
                    If ddl_BulkGrpFld.Text.ToUpper = "EMPLOYEE GROUP" Or ddl_BulkGrpFld.Text.ToUpper = "HOLIDAY GROUP" Then
                        dtp_FieldDate.Visible = False
                        dtp_FieldDate.Enabled = False
                        btn_ApplyAll.Visible = True
                        dgv_EmpListGroup.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                    ElseIf ddl_BulkGrpFld.Text.ToUpper = "SHIFT GROUP" Then
                        strBulkGrpField = ddl_BulkGrpFld.Text
                        ddl_FieldNameOfGroup.Visible = True
                        dtp_FieldDate.Visible = False
                        dtp_FieldDate.Enabled = False
                        btn_SaveAll.Visible = True
                        btn_ApplyAll.Visible = False
                        ' Four columns: name, a hidden id (width 0), start time and end time.
                        ddl_FieldNameOfGroup.ColumnNum = 4
                        ddl_FieldNameOfGroup.ColumnWidth = "100;0;70;70"

                        Try
                            Dim dr_a() As DataRow
                            ' Finds the selected shift group in Dt_ShiftGroup by name. Doubling
                            ' single quotes keeps a name containing an apostrophe a valid filter
                            ' literal.
                            dr_a = Dt_ShiftGroup.Select("name='" & ddl_GroupFieldDetail.Text.Trim().Replace("'", "''") & "'")
                            If dr_a.Length > 0 Then
                                ' intShftId is assigned only when a row matches. Otherwise it
                                ' keeps the value it already held.
                                intShftId = CInt(dr_a(0)("id"))
                            End If

                            ' Exit Sub leaves the whole handler, so an id of 0 also skips the grid
                            ' refresh at the end.
                            If intShftId = 0 Then Exit Sub

                            Dt_ShiftMst = New DataTable

                            Dim Dt_Temp As DataTable

                            Dt_Temp = New DataTable

                            ' The Using block disposes the master object once the "Master_info"
                            ' table for this shift group id has been read.
                            Using BCLMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
                                Dt_Temp = BCLMaster.GetMasterById(intShftId, CDate("01/01/1900"), strDatabaseType, 0).Tables("Master_info")
                            End Using

                            ' Drops rows whose grp_id is 0, and ToTable copies the remaining rows
                            ' into a new table for the combo.
                            Dt_Temp.DefaultView.RowFilter = "grp_id<>0"
                            Dt_ShiftMst = Dt_Temp.DefaultView.ToTable

                            ddl_FieldNameOfGroup.SelectedIndex = -1
                            ddl_FieldNameOfGroup.Items.Clear()
                            ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                            ddl_FieldNameOfGroup.SourceDataString = New String() {"name", "id", "start_time", "end_time"}
                            ddl_FieldNameOfGroup.SourceDataTable = Dt_ShiftMst
                            ' When shifts exist, the first one is preselected and the hint label
                            ' is shown at a fixed spot. With no shifts, the combo stays empty and
                            ' the label stays hidden.
                            If ddl_FieldNameOfGroup.Items.Count > 0 Then
                                ddl_FieldNameOfGroup.SelectedIndex = 0

                                Lbl_SelectShift.Visible = True
                                Lbl_SelectShift.Location = New Point(244, 38)
                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try


                        ' Runs even when the inner Try caught an error, so the grid is refreshed
                        ' with whatever shift data was loaded.
                        FillGridEmpGrp(strBulkGrpField)
                    End If


                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Ignores the -1 selection that the other handlers set while resetting. On the group tab,
    ''' picking a value reveals both Apply All and Save All.
    ''' </summary>
    Private Sub ddl_FieldNameOfGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_FieldNameOfGroup.SelectedIndexChanged
        Try
            If ddl_FieldNameOfGroup.SelectedIndex = -1 Then
                Exit Sub
            End If

            If TC_Filteration.SelectedTab.Equals(tp_Employee_Group) Then
                btn_ApplyAll.Visible = True
                btn_SaveAll.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces Ds_FieldsInfo with a new dataset holding one empty "fields" table (display name
    ''' plus field name). Earlier lists therefore never accumulate, and callers must add the rows
    ''' afterwards.
    ''' </summary>
    Private Sub Fill_Fields()
        Try
            Ds_FieldsInfo = New DataSet
            Dim tt As New DataTable("fields")
            tt.Columns.Add("Disp_Name", Type.GetType("System.String"))
            tt.Columns.Add("Fields_Name", Type.GetType("System.String"))
            Ds_FieldsInfo.Tables.Add(tt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Order matters here: Fill_Fields creates the empty table, Fill_FieldsValue fills it for the
    ''' section, and only then is the table bound to the combo after its old items are cleared.
    ''' </summary>
    Private Sub Bind_DDlFields(ByVal strFieldNme As String)
        Call Fill_Fields()
        Call Fill_FieldsValue(strFieldNme)
        ddl_GroupFieldDetail.Items.Clear()
        ddl_GroupFieldDetail.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
        ddl_GroupFieldDetail.SourceDataString = New String() {"Disp_Name", "Fields_Name"}
        ddl_GroupFieldDetail.SourceDataTable = Ds_FieldsInfo.Tables("fields")

        ' The combo is left with no selection, so the user must choose a field before any grid or
        ' editor setup happens.
        If Ds_FieldsInfo.Tables("fields").Rows.Count > 0 Then
            ddl_GroupFieldDetail.SelectedIndex = -1
        End If

    End Sub
End Class
