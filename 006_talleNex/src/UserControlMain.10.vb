' Handles the delete, close and filter-dropdown actions of the main master-data screen. The kind
' of master being shown is held in strFrmTag, and the current record in intMaster_Id. For a
' delete, the kind is checked, a deletion check can return a blocking message, the user confirms,
' and then a BCLCommonMaster or BCLUser object removes the record. After a delete, the grid is
' reloaded and refiltered. The dropdown handlers either reload the grid through Fill_MasterGrid or
' only rerun Filter_MasterGrid and Filter_Record over the rows already loaded.
Imports BCLWorkforce

Imports System.Data.OleDb

Imports Microsoft.Office.Interop






Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Deletes the selected record after a series of checks. The logged-in user is refused. For the
    ''' listed master kinds, any non-empty validation message stops the delete. An employee delete
    ''' needs an extra Yes on a warning prompt. A device delete is refused when the device count is
    ''' at most one. Only after all this does the common Yes/No confirmation decide whether the
    ''' delete runs.
    ''' </summary>
    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        Try
            ' Clearing blnLoad means a dropdown SelectedIndexChanged raised later is not skipped
            ' by the guard in ddl_Master_1_TextChanged.
            blnLoad = False
            ' With an empty grid there is no selected record, so the click does nothing and shows
            ' no message.
            If DgvMain.RowCount = 0 Then Exit Sub

            If strFrmTag.ToUpper = "USER" Then
                ' Compares the selected record with the logged-in user's id, so the current user
                ' can never delete their own account.
                If intMaster_Id = intGlobalUserID Then
                    MessageBox.Show("Login User can't be deleted !", "Delete Not Completed  ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                Else
                    ' Validate_Deletion returns text explaining why the record cannot be removed.
                    ' An empty string lets the delete continue.
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, "0", Nothing)
                    If strShowMessage.Length > 0 Then
                        MessageBox.Show(strShowMessage, "Delete not completed  ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        Exit Sub
                    End If
                End If
            ElseIf strFrmTag.ToUpper = "CATEGORY" Or strFrmTag.ToUpper = "SHIFTMASTER" Or strFrmTag.ToUpper = "SHIFTGROUP" Or
                strFrmTag.ToUpper = "ROSTERMASTER" Or strFrmTag.ToUpper = "LEAVEGROUP" Or strFrmTag.ToUpper = "HOLIDAYGROUP" Or strFrmTag.ToUpper = "BRANCH" Or
                strFrmTag.ToUpper = "COMPMST" Or strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or strFrmTag.ToUpper = "GRADE" Or
                strFrmTag.ToUpper = "QUALIFICATION" Or strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "HOLIDAYMST" Or
                strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or strFrmTag.ToUpper = "NATIONALITY" Or
                strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or
                strFrmTag.ToUpper = "CITY" Or strFrmTag.ToUpper = "ROLE" Or strFrmTag.ToUpper = "DEVICE" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or
                strFrmTag.ToUpper = "REPORTCONFIGTRA" Or strFrmTag.ToUpper = "REPORTGROUPEMP" Or strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "APPROVER" Or
                strFrmTag.ToUpper = "BANKMST" Or strFrmTag.ToUpper = "RELATIONSHIP" Or strFrmTag.ToUpper = "LOANTYPE" Or strFrmTag.ToUpper = "OTMST" Or
                strFrmTag.ToUpper = "BONUS" Or strFrmTag.ToUpper = "PAYGRPMST" Or strFrmTag.ToUpper = "REIMBURSE" Or strFrmTag.ToUpper = "SLABMST" Or
                strFrmTag.ToUpper = "D" Or strFrmTag.ToUpper = "E" Or strFrmTag.ToUpper = "CALC_MONTH" Then

                ' Devices are checked by their device code in strDevCode instead of "0".
                If strFrmTag.ToUpper = "DEVICE" Then
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, strDevCode, Nothing)
                ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                    ' On SQL, the leave-group check runs a stored procedure and takes its message
                    ' from the Caption column of the first row of the Attendance_info table. An
                    ' empty Caption lets the delete continue. Other database types use
                    ' Validate_Deletion with date_Applicable.
                    If strDbtype = "SQL" Then
                        Dim dt As DataSet
                        Using ObjcomF As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            dt = ObjcomF.Execute_StoredProcedure(intMaster_Id, date_Applicable, Date.Now, 0, strDbtype, 0, "")
                        End Using
                        ' If the result has no such table or row, the exception is caught below
                        ' and logged as a failed delete.
                        strShowMessage = dt.Tables("Attendance_info").Rows(0).Item("Caption")
                    Else
                        strShowMessage = Validate_Deletion(strFrmTag.ToUpper, 0, date_Applicable)
                    End If

                Else
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, "0", Nothing)
                End If
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage, "Delete not completed  ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
                End If
                If strFrmTag.ToUpper = "EMPMST" Then
                    ' Only Yes continues. No and Cancel both leave without deleting.
                    If MessageBox.Show("Warning.. Once employee deleted, All the data related to this employee will be deleted and can't be recovered...Please take database backup..", "Do you wish to proceed", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If
            End If
            ' Device_Count is read before confirmation. A count of 1 (or 0) refuses the delete, so
            ' the last device cannot be removed.
            If strFrmTag.ToUpper = "DEVICE" Then
                Using obj As New BCLDevice(G_ConString, 0, strDbtype)
                    Dim dev_id As Integer = obj.Device_Count(strDbtype)
                    If dev_id <= 1 Then
                        MessageBox.Show("Device can't be deleted !", "Delete  ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                    End If
                End Using
            End If

            ' Answering No skips both the delete and the grid reload, and only returns focus to
            ' the grid.
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' A category delete first removes the rows under the WO_II tag and then the
                ' CATEGORY row. Both use the same id and date_Applicable.
                If strFrmTag.ToUpper = "CATEGORY" Then
                    Using ObjCom As New BCLCommonMaster(G_ConString, "WO_II", strDbtype, 1)
                        ObjCom.DeleteMaster(intMaster_Id.ToString, date_Applicable, 0, strDbtype)
                    End Using
                    Using ObjCom As New BCLCommonMaster(G_ConString, "CATEGORY", strDbtype, 1)
                        ObjCom.DeleteMaster(intMaster_Id.ToString, date_Applicable, 0, strDbtype)
                    End Using

                Else
                    If strFrmTag.ToUpper = "COMPMST" Then
                        ' True means the company is still in use, so nothing is deleted.
                        If IsAlreadyExistCommonMaster("", intMaster_Id.ToString) Then
                            MessageBox.Show("Please Check, Company Name is in Use...", "Can not be Deleted", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        Else
                            Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                                ' Company, approver, template and the default case pass today's
                                ' date without a time part. Employee and user-permission deletes
                                ' pass Date.Now with the time included.
                                ObjCom.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)
                            End Using
                        End If
                    ElseIf strFrmTag.ToUpper = "EMPMST" Then
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ObjCom.DeleteMaster(intMaster_Id.ToString, Date.Now, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "USER" Then
                        Using ObjCom As New BCLUser(G_ConString, strDbtype)
                            ObjCom.DeleteUser(intMaster_Id.ToString, strDbtype, "")
                        End Using
                    ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ObjCom.DeleteMaster(intMaster_Id.ToString, Date.Now, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ObjCom.DeleteMaster(intMaster_Id.ToString, Date.Now.Date, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "REPORTGROUPMASTER" Then
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ' Report groups, like FIN_YEAR below, pass no date and the literal
                            ' "SQL" instead of strDbtype.
                            ObjCom.DeleteMaster(intMaster_Id.ToString, Nothing, 0, "SQL")
                        End Using
                    ElseIf strFrmTag.ToUpper = "APPROVER" Then
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ObjCom.DeleteMaster(intMaster_Id.ToString, Date.Now.Date, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "TEMPLATE" Then
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ObjCom.DeleteMaster(intMaster_Id.ToString, Date.Now.Date, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "SMSCONFIQ" Then
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ObjCom.DeleteMaster(intMaster_Id.ToString, Date.Now.Date, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ObjCom.DeleteMaster(intMaster_Id.ToString, Date.Now.Date, 0, strDbtype)
                        End Using

                    ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ' Leave groups are deleted for date_Applicable, the same date used in
                            ' their validation, not for today.
                            ObjCom.DeleteMaster(intMaster_Id.ToString, date_Applicable, 0, strDbtype)
                        End Using

                    ElseIf strFrmTag.ToUpper = "FIN_YEAR" Then
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ObjCom.DeleteMaster(intMaster_Id.ToString, Nothing, 0, "SQL")
                        End Using
                    Else
                        ' Any kind not named above is deleted through BCLCommonMaster under its
                        ' own tag for today's date.
                        Using ObjCom As New BCLCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ObjCom.DeleteMaster(intMaster_Id.ToString, Date.Now.Date, 0, strDbtype)
                        End Using
                    End If
                End If

                ' A success entry is written to the transaction log only for these seven kinds.
                ' Other kinds are deleted without a log entry.
                If strFrmTag.ToUpper = "CATEGORY" Or strFrmTag.ToUpper = "SHIFTGROUP" Or strFrmTag.ToUpper = "LEAVEGROUP" Or
              strFrmTag.ToUpper = "HOLIDAYGROUP" Or strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "USER" Or strFrmTag.ToUpper = "USERPERMISSION" Then
                    Transaction_log(intMaster_Id, "DELETE", strBtnName, Me.Name.ToString, "Success", "", Nothing, Nothing, Nothing, strDbtype)
                End If

                ' The grid is refilled before filtering, so the deleted row disappears and the
                ' current filters are reapplied to the fresh data.
                Fill_MasterGrid()
                Filter_MasterGrid()
            End If
            DgvMain.Focus()
        Catch ex As Exception
            ShowErrorMessage(ex)
            ' A failure entry is logged with the exception message for every kind, unlike the
            ' success entry above.
            Transaction_log(intMaster_Id, "DELETE", strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, Nothing, Nothing, Nothing, strDbtype)

        End Try

    End Sub

    ''' <summary>
    ''' Checks whether the current intMaster_Id is still in use, using the COMPMST_DEL tag of
    ''' BCLCommonMaster. The company delete calls it to decide whether the company can be removed.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using ObjCon As New BCLCommonMaster(G_ConString, "COMPMST_DEL", strDbtype, 1)
            IsAlreadyExistCommonMaster = ObjCon.IsAlreadyMasterName("", intMaster_Id.ToString, 0, strDbtype, Nothing)
        End Using
    End Function

    ''' <summary>
    ''' Sends the startup form back to its home view and hides its video help.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        myStartupForm.MYHome()
        myStartupForm.VideoHelp_Tag("HIDE")
    End Sub

    ''' <summary>
    ''' Shared by the location and leave-group dropdowns. While blnLoad is True (during loading) the
    ''' handler returns at once. A full reload under a progress window runs only when a location is
    ''' selected. The record-count label is updated in either case.
    ''' </summary>
    Private Sub ddl_Master_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Location.SelectedIndexChanged, ddl_LeaveGroup.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            If ddl_Location.SelectedIndex > -1 Then
                df = New MyProgress
                df.show_data("Please Wait ...Loading")
                ' Runs Get_Master_Id, refills the grid, and then applies both filters to the
                ' reloaded rows.
                Get_Master_Id()
                Fill_MasterGrid()
                Filter_MasterGrid()
                Filter_Record()
                df.Dispose()
            End If
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()
            ' Clearing blnLoad here lets later dropdown changes run the reload.
            blnLoad = False
        Catch ex As Exception
            ' On failure, the progress window is closed and disposed before the error is shown.
            df.Close()
            df.Dispose()
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Department, company, employee-group and status changes only refilter the rows already in the
    ''' grid. This handler has no database reload and no blnLoad guard.
    ''' </summary>
    Private Sub ddl_Master_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Department.SelectedIndexChanged, ddl_Company.SelectedIndexChanged, ddl_EmpGroup.SelectedIndexChanged, ddl_EmpStatus.SelectedIndexChanged
        Filter_MasterGrid()
        Filter_Record()
    End Sub

End Class
