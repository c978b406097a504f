' Captures an employee's KYC document image, validates the KYC fields, and saves or updates one
' KYC record for the current employee. It then reloads that record into the controls. The file
' path in strFile_Pf_Kyc is set when a file is loaded, cleared when it is removed, and read again
' at save time. Every database call is keyed by the shared intMaxEmpId and goes through
' BCLCommonMaster under a form tag, except the PT deduction rows, which are written as raw SQL.
' The rest of the file toggles related controls and shows the employee's allowance total.
Imports System.IO
Imports BCLWorkforce

Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

#Region "KYC"
    'Load Document For KYC
    Private Sub btn_LoadDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadDoc.Click
        Try
            OpenFileDialog1.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The old preview is cleared before the size check, so a rejected file leaves the
                ' picture box blank.
                pic_LoadDoc.Image = Nothing
                Dim x As New IO.FileInfo(OpenFileDialog1.FileName)
                Dim filelength = x.Length
                ' Dividing a Long by an Integer with / gives a Double, and storing it in a Long
                ' rounds it. For example, 10,700 bytes is 10.45 KB and rounds to 10, so it passes,
                ' while 10,800 bytes is 10.55 KB, rounds to 11 and is rejected.
                Dim finalLength As Long = (filelength / 1024)
                If finalLength > 10 Then
                    MessageBox.Show("Image size should be less than 10 KB", "Size Is Too Large", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' The file is read into memory, so it is not kept open while the image is in use.
                pic_LoadDoc.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(OpenFileDialog1.FileName)))
                ' Only the path is kept. Add_KYC and Update_KYC read the file again through
                ' ReadImageFile when the record is saved.
                strFile_Pf_Kyc = OpenFileDialog1.FileName
                pic_LoadDoc.BorderStyle = BorderStyle.Fixed3D
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    'Remove Document of KYC
    Private Sub btn_RemoveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoveDoc.Click
        pic_LoadDoc.Image = Nothing
        ' An empty path makes Add_KYC and Update_KYC leave doc_image unset in the row they build.
        strFile_Pf_Kyc = ""

    End Sub
    'Save And Update Employee Kyc 
    Private Sub btn_SaveEmpDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveEmpDoc.Click
        Try
            ' From its use here, IsInvalidField returns True when the field passes. A False result
            ' moves focus to that control and stops the save.
            If Not IsInvalidField(ddl_DocType, ep, "Please select document type", "Required") Then ddl_DocType.Focus() : Exit Sub
            If Not IsInvalidField(txt_DocNo, ep, "Please enter document number", "Required") Then txt_DocNo.Focus() : Exit Sub
            If Not IsInvalidField(txt_NameOnDoc, ep, "Please enter name that appears on document", "Required") Then txt_NameOnDoc.Focus() : Exit Sub
            ' Doc type index 3 also requires an IFSC code. The indexes depend on the item order in
            ' ddl_DocType.
            If ddl_DocType.SelectedIndex = 3 And txt_IfscCode_KYC.Text = "" Then
                MessageBox.Show("IFSC code for bank account number must be specified", "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txt_IfscCode_KYC.Focus() : Exit Sub
            End If
            ' Only the date parts are compared, so an expiry of today is accepted for index 4 or
            ' 5.
            If (ddl_DocType.SelectedIndex = 4 Or ddl_DocType.SelectedIndex = 5) And dtp_DocExpire.Value.Date < DateTime.Now.Date Then
                MessageBox.Show("Document expiry date must be more than current date", "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
                dtp_DocExpire.Focus() : Exit Sub
            End If
            If chk_Handicap.Checked = True And ddl_HandicapCategry.Text = "" Then
                MessageBox.Show("Handicap category for emplolyee must be specified", "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ddl_HandicapCategry.Focus() : Exit Sub
            End If
            ' The existence check with an empty name and the current employee id decides between
            ' update and insert.
            If IsAlreadyExistEmpKyc("", intMaxEmpId) Then
                If MessageBox.Show("Do you want to update employee PF KYC details", GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If Update_KYC() = True Then
                        MessageBox.Show("Employee PF KYC details updated successfully", GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Only the update path reloads the controls from the database afterwards.
                        Fill_KYC()
                    End If
                End If
            Else
                If MessageBox.Show("Do you want to save employee PF KYC details", GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If Add_KYC() = True Then
                        MessageBox.Show("Employee PF KYC details saved successfully", GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    'Check For Already Exit PK_KYC
    Public Function IsAlreadyExistEmpKyc(ByVal CompanyNm As String, ByVal intEmpId As Integer) As Boolean
        Using oBclCommon As New BCLCommonMaster(G_ConString, "EMP_KYC", strDatabaseType, 1)
            Return oBclCommon.IsAlreadyMasterName(CompanyNm, intEmpId, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function
    'Save KYC
    Private Function Add_KYC() As Boolean
        Try
            Dim arrImageArray As Byte()
            ' A Nothing path is turned into an empty string so the Length checks below cannot
            ' throw.
            If strFile_Pf_Kyc Is Nothing Then strFile_Pf_Kyc = ""
            If strFile_Pf_Kyc.Length > 0 Then
                arrImageArray = ReadImageFile(strFile_Pf_Kyc)
            End If
            Using oBclCommon As New BCLCommonMaster(G_ConString, "EMP_KYC", strDatabaseType, 1)
                ' GetNewMasterDS supplies an empty Master_info table, which gets one new row. If
                ' AddMaster returns False, the thrown exception reaches the Catch, and the
                ' function returns the Boolean default, False.
                objDataSet = oBclCommon.GetNewMasterDS()
                Dim drwInsert As DataRow = objDataSet.Tables("Master_info").NewRow
                drwInsert("emp_id") = intMaxEmpId
                drwInsert("doc_type") = ddl_DocType.Text.Trim()
                drwInsert("doc_no") = txt_DocNo.Text.Trim()
                drwInsert("name_on_doc") = txt_NameOnDoc.Text.Trim()
                drwInsert("ifsc_kyc") = txt_IfscCode_KYC.Text.Trim()
                ' The expiry date is stored as dd/MM/yyyy text. Fill_KYC writes it back through
                ' dtp_DocExpire.Text, so the picker must be able to parse that format.
                drwInsert("expiry_dt") = dtp_DocExpire.Value.ToString("dd/MM/yyyy")
                drwInsert("edu_qual") = ddl_EduQual_KYC.Text.Trim()
                ' The checkbox state is stored as 1 or 0, and Fill_KYC converts it back to
                ' Checked.
                drwInsert("is_handicap") = IIf(chk_Handicap.Checked = True, 1, 0)
                drwInsert("handicap_type") = ddl_HandicapCategry.Text.Trim()
                drwInsert("is_intl_wrkr") = IIf(chk_IntlWrkr.Checked = True, 1, 0)
                ' Without a path, doc_image keeps whatever default the new row has.
                If strFile_Pf_Kyc.Length > 0 Then
                    drwInsert("doc_image") = arrImageArray
                End If
                objDataSet.Tables("Master_info").Rows.Add(drwInsert)

                If oBclCommon.AddMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Failed ")
                Return True

            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    'Update KYC
    Private Function Update_KYC() As Boolean
        Try
            Dim arrImageArray As Byte()
            If strFile_Pf_Kyc Is Nothing Then strFile_Pf_Kyc = ""
            If strFile_Pf_Kyc.Length > 0 Then
                arrImageArray = ReadImageFile(strFile_Pf_Kyc)
            End If
            Using oBclCommon As New BCLCommonMaster(G_ConString, "EMP_KYC", strDatabaseType, 1)
                objDataSet = oBclCommon.GetNewMasterDS()
                ' This row is built column for column like the one in Add_KYC, so a column change
                ' must be made in both methods. The difference is that it goes to UpdateMaster.
                Dim drwInsert As DataRow = objDataSet.Tables("Master_info").NewRow
                drwInsert("emp_id") = intMaxEmpId
                drwInsert("doc_type") = ddl_DocType.Text.Trim()
                drwInsert("doc_no") = txt_DocNo.Text.Trim()
                drwInsert("name_on_doc") = txt_NameOnDoc.Text.Trim()
                drwInsert("ifsc_kyc") = txt_IfscCode_KYC.Text.Trim()
                drwInsert("expiry_dt") = dtp_DocExpire.Value.ToString("dd/MM/yyyy")
                drwInsert("edu_qual") = ddl_EduQual_KYC.Text.Trim()
                drwInsert("is_handicap") = IIf(chk_Handicap.Checked = True, 1, 0)
                drwInsert("handicap_type") = ddl_HandicapCategry.Text.Trim()
                drwInsert("is_intl_wrkr") = IIf(chk_IntlWrkr.Checked = True, 1, 0)
                If strFile_Pf_Kyc.Length > 0 Then
                    drwInsert("doc_image") = arrImageArray
                End If
                objDataSet.Tables("Master_info").Rows.Add(drwInsert)

                If oBclCommon.UpdateMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Failed ")
                Return True

            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    'Fill All Data
    Private Sub Fill_KYC()
        Try
            Dim arrImageArray As Byte()
            Using obj_clscommon As New BCLCommonMaster(G_ConString, "EMP_KYC", strDatabaseType, 1)
                Dt_EmpKyc = New DataTable
                ' Only the first row of the returned table is used below.
                Dt_EmpKyc = obj_clscommon.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_info")
            End Using
            If Dt_EmpKyc.Rows.Count > 0 Then
                ' IIf evaluates both branches, which is fine here because reading a DBNull field
                ' does not throw. A DBNull becomes an empty string before it is assigned.
                ddl_DocType.Text = IIf(IsDBNull(Dt_EmpKyc.Rows(0)("doc_type")) = True, "", Dt_EmpKyc.Rows(0)("doc_type"))
                txt_DocNo.Text = IIf(IsDBNull(Dt_EmpKyc.Rows(0)("doc_no")) = True, "", Dt_EmpKyc.Rows(0)("doc_no"))
                txt_NameOnDoc.Text = IIf(IsDBNull(Dt_EmpKyc.Rows(0)("name_on_doc")) = True, "", Dt_EmpKyc.Rows(0)("name_on_doc"))
                txt_IfscCode_KYC.Text = IIf(IsDBNull(Dt_EmpKyc.Rows(0)("ifsc_kyc")) = True, "", Dt_EmpKyc.Rows(0)("ifsc_kyc"))
                dtp_DocExpire.Text = IIf(IsDBNull(Dt_EmpKyc.Rows(0)("expiry_dt")) = True, "", Dt_EmpKyc.Rows(0)("expiry_dt"))
                ddl_EduQual_KYC.Text = IIf(IsDBNull(Dt_EmpKyc.Rows(0)("edu_qual")) = True, "", Dt_EmpKyc.Rows(0)("edu_qual"))
                ' DBNull maps to 0, and that 0 or the stored flag is converted to Boolean for
                ' Checked.
                chk_Handicap.Checked = IIf(IsDBNull(Dt_EmpKyc.Rows(0)("is_handicap")) = True, 0, Dt_EmpKyc.Rows(0)("is_handicap"))
                ddl_HandicapCategry.Text = IIf(IsDBNull(Dt_EmpKyc.Rows(0)("handicap_type")) = True, "", Dt_EmpKyc.Rows(0)("handicap_type"))
                chk_IntlWrkr.Checked = IIf(IsDBNull(Dt_EmpKyc.Rows(0)("is_intl_wrkr")) = True, 0, Dt_EmpKyc.Rows(0)("is_intl_wrkr"))
                ' A DBNull image becomes an empty array, so the length check skips decoding.
                If IsDBNull(Dt_EmpKyc.Rows(0)("doc_image")) Then arrImageArray = New Byte() {} Else arrImageArray = Dt_EmpKyc.Rows(0)("doc_image")
                If arrImageArray.Length > 0 Then
                    Using MyStream As New IO.MemoryStream(arrImageArray, 0, arrImageArray.Length)
                        MyStream.Write(arrImageArray, 0, arrImageArray.Length)
                        ' Write leaves the position at the end of the stream, so it is reset to 0
                        ' before the image is decoded.
                        MyStream.Position = 0
                        pic_LoadDoc.Image = Image.FromStream(MyStream, True)
                    End Using
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region
#Region "Common"
    'On Change L_Date,Enbale Resigngation Section.And Setting Inactive Date
    Private Sub dtp_Left_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Left.ValueChanged
        Try
            '-------------When the form is being load then this code was skip As Currently there is no inactive employee to show (Old DB Employee Not In SYSS)
            If blnFormLoad Then Exit Sub
            ' 01/01/1900 is treated as "no leaving date". Because day and month are both 01, the
            ' literal gives the same date whether it is read as dd/MM or MM/dd.
            If dtp_Left.Value.Date <> CDate("01/01/1900") Then
                ddl_Rfl.Enabled = True
                txt_ReasonResign.Enabled = True
                ' Enabling only restores the text colour. The Else branch clears the reason and
                ' the Rfl selection, so nothing stale remains.
                txt_ReasonResign.ForeColor = Color.Black
            Else
                ddl_Rfl.Text = ""
                ddl_Rfl.Enabled = False
                txt_ReasonResign.Text = ""
                txt_ReasonResign.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    'Clear Logo of emp 
    Private Sub btn_ClearLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearLogo.Click
        Try
            ' There is no prompt when no photo is shown.
            If pic_EmpImage.Image Is Nothing Then Exit Sub
            If MessageBox.Show("Do you want to remove employee's photo ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                pic_EmpImage.Image = Nothing
                ' Clearing strFile means no photo file is read for this employee afterwards.
                strFile = ""
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub

    ''' <summary>
    ''' The row removed is chosen by the form tag passed in and the shared intMaxEmpId.
    ''' </summary>
    Public Sub DeleteEmpPhoto(ByVal intCompId As Integer, ByVal strFrmTag As String, ByVal strDbType As String)
        Try
            Using oCommon As New BCLCommonMaster(G_ConString, strFrmTag, strDbType, 1)
                oCommon.DeleteMaster(intMaxEmpId, Date.MinValue, 0, strDbType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region
#Region "PT Applicable"
    Private Sub ddl_PTApplicable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_PTApplicable.SelectedIndexChanged
        Try
            ' If nothing is selected, SelectedItem is Nothing, and the resulting exception is
            ' reported through ShowErrorMessage.
            If ddl_PTApplicable.SelectedItem.Text = "Yes" Then
                ddl_PtSetUpName.Enabled = True
            Else
                ' Clearing the selection empties the PT setup text, so Get_PT_Id finds no match.
                ddl_PtSetUpName.SelectedIndex = -1
                ddl_PtSetUpName.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Public Function Get_PT_Id() As Integer
        Dim Dr_Rw() As DataRow
        Dim int_Id As Integer
        Try
            ' Single quotes are doubled so a name containing an apostrophe stays a valid
            ' DataTable.Select filter.
            Dr_Rw = Dt_PTSetup.Select("name='" & ddl_PtSetUpName.Text.Trim.Replace("'", "''") & "'")
            If Dr_Rw.Length > 0 Then
                int_Id = Dr_Rw(0)("id")
            End If
            ' With no matching row, int_Id keeps its default of 0. The Catch path also returns 0.
            Return int_Id
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    Public Sub AddDelete_PT(ByVal strTag As String)
        Try
            Dim strQry As String = String.Empty
            If strTag = "ADD" Then
                ' For "ADD", the existing PT deduction row (alw_id 1008, nature D) is deleted
                ' before a fresh one is inserted. Both statements run in one batch, so repeated
                ' adds leave a single row. The DATEADD/DATEDIFF expression gives midnight on the
                ' first day of the current month.
                strQry = "delete from emp_allowance_tra where employee_id=" & intMaxEmpId.ToString & " and alw_id=1008 and alw_nature='D' ; " &
                "insert into emp_allowance_tra values(DATEADD(m,DATEDIFF(m,0,GETDATE()),0)," & intMaxEmpId.ToString & ",1008,'PT','D','Monthly',0,0,GETDATE(),null," & intGlobalUserID & ")"
            Else
                ' Any tag other than "ADD" only deletes the PT deduction row.
                strQry = "delete from emp_allowance_tra where employee_id=" & intMaxEmpId.ToString & " and alw_id=1008 and alw_nature='D' ; "
            End If
            Using Obj As New BCLCreateDatabase(G_ConString, strDatabaseType)
                ' The whole batch is sent through BCLCreateDatabase.ExecuteQry in one call.
                Obj.ExecuteQry(strQry, strDatabaseType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub



    Private Sub GrandTotalAlwnace()
        Try
            ' The label is cleared first, so it also stays empty when the lookup throws.
            lbl_TotalEarning.Text = ""
            Dt_GrandTotal = New DataTable
            ' The "TOTALALW" tag makes GetMaster return the allowance total for intMaxEmpId, and
            ' intGlobalUserID is passed as the constructor's last argument.
            Using obj_clscommon As New BCLCommonMaster(G_ConString, "TOTALALW", strDatabaseType, intGlobalUserID)
                Dt_GrandTotal = obj_clscommon.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_info")
            End Using
            ' Item(1) is the second column of the first returned row. If no row comes back the
            ' label is left empty.
            If Dt_GrandTotal.Rows.Count > 0 Then lbl_TotalEarning.Text = "Total Amount :  " & Dt_GrandTotal.Rows(0).Item(1).ToString & ""
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region


End Class
