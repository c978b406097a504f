' Tests connectivity to each checked device in the main grid and colours its row by the result
' when the status button is clicked. The click handler first requires at least one checked row in
' the Device table and refuses to run while a progress form already exists. It then walks the grid
' rows, copies each checked row's cells into variables held outside the method, and picks a
' brand-specific connect routine from the BIndex value. A successful connect turns the row lime
' and is followed by that brand's disconnect or close call, a failure turns it red, and an offline
' device or unhandled BIndex turns it orange.
Imports talleNex.sbxpc.SBXPCDLL

Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' All per-device work sits in one Try, so any exception ends the remaining rows and goes to
    ''' ShowErrorMessage. For example, Convert.ToInt32 on a DBNull port or Dev_Id cell throws.
    ''' </summary>
    Private Sub fill_color() Handles btn_Status.Click
        ' Starts True and is overwritten only in the BIndex 1 and 7 branches, each of which reads
        ' it straight after its own connect call.
        Dim Connectivity As Boolean = True
        Try
            objMasterDataSet.Tables("Device").AcceptChanges()
            Dim dtImage As New DataTable
            dtImage = objMasterDataSet.Tables("Device")
            Dim dtRowImage() As DataRow
            ' This selection only guards against nothing being ticked. The loop below reads the
            ' tick state from the grid cells instead, so the guard and the loop agree only while
            ' the grid shows this table's rows.
            dtRowImage = dtImage.Select("chk =True", "")
            If dtRowImage.Length = 0 Then
                MessageBox.Show("Please select at least one Device", "Select Device", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Re-entry guard: a click does nothing while blnRunning is set or while a progress
            ' form from an earlier click still exists.
            If blnRunning = True Then Exit Sub
            If df IsNot Nothing Then Exit Sub
            ' The form is created after the guards, so an early exit leaves df as Nothing. Both
            ' the normal path and the Catch dispose it and reset df, or the check above would
            ' ignore every later click.
            df = New MyProgress
            df.show_data("Please Wait ...")
            ' The case-insensitive tag test means any tag other than DEVICE just shows and closes
            ' the progress form without testing anything.
            If strFrmTag.ToUpper = "DEVICE" Then
                Dim Flag As Boolean
                Dim result As String
                For count As Integer = 0 To DgvMain.Rows.Count - 1
                    ' A DBNull tick cell counts as unchecked. Any other value is converted to
                    ' Boolean, so the test below treats 1 and True alike.
                    Flag = IIf(IsDBNull(DgvMain.Rows(count).Cells("chk").Value) = True, 0, DgvMain.Rows(count).Cells("chk").Value)
                    If Flag = 1 Or Flag = True Then
                        ' These variables live outside the method, so each checked row overwrites
                        ' them. After the loop they still hold the last checked row's values.
                        strBrand = Trim(DgvMain.Rows(count).Cells("Brand").Value)
                        strDevCategory = Trim(DgvMain.Rows(count).Cells("Dev_Type").Value)
                        strProduct = Trim(DgvMain.Rows(count).Cells("Product").Value)
                        intBindex = Trim(DgvMain.Rows(count).Cells("BIndex").Value)
                        intDevId = Convert.ToInt32(DgvMain.Rows(count).Cells("Dev_Id").Value)
                        strDevCode = Trim(DgvMain.Rows(count).Cells("Dev_Code").Value)
                        strDevNm = Trim(DgvMain.Rows(count).Cells("Dev_Name").Value)
                        strDevSortNm = Trim(DgvMain.Rows(count).Cells("Dev_SortName").Value)
                        strDevLocation = Trim(DgvMain.Rows(count).Cells("Dev_Location").Value)
                        strDevDirection = Trim(DgvMain.Rows(count).Cells("Dev_Direction").Value)
                        strCommunication = Trim(DgvMain.Rows(count).Cells("Dev_ConType").Value)
                        strIpAddress = Trim(DgvMain.Rows(count).Cells("Dev_Ip").Value)
                        intPortNum = Convert.ToInt32(DgvMain.Rows(count).Cells("Dev_PortNum").Value)
                        intPassword = Convert.ToInt32(DgvMain.Rows(count).Cells("Dev_Pwd").Value)
                        intCommPort = Convert.ToInt32(DgvMain.Rows(count).Cells("Dev_ComPort").Value)
                        intbaudRate = Convert.ToInt32(DgvMain.Rows(count).Cells("Dev_BaudRate").Value)
                        strDevStatus = Trim(DgvMain.Rows(count).Cells("Dev_WorkingStat").Value)

                        ' A DBNull UniqueId becomes an empty string; it is only sent when the
                        ' device is marked as cloud.
                        strUniqueId = IIf(IsDBNull(DgvMain.rows(count).cells("UniqueId").value) = True, "", DgvMain.rows(count).cells("UniqueId").value.tostring())
                        intIsCloud = Convert.ToInt32(DgvMain.rows(count).cells("IsCloud").value)

                        ' Only devices whose stored working status is ONLINE are contacted. Any
                        ' other status is painted orange with no connection attempt.
                        If strDevStatus.ToUpper = "ONLINE" Then

                            If intBindex = 1 Then

                                ' Cloud devices are addressed by their unique id and local ones by
                                ' device code. For example, IsCloud 1 sends UniqueId as the first
                                ' argument, while IsCloud 0 sends Dev_Code.
                                If intIsCloud = 1 Then
                                    result = strUniqueId
                                Else
                                    result = strDevCode
                                End If
                                DotNET()
                                _DisableTranseiveCallback()
                                Connectivity = Connect_SecurEye(result, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                                If Connectivity = False Then
                                    ' Red marks a failed connect. Lime marks success, after which
                                    ' the session is closed again straight away.
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Red
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                ElseIf Connectivity = True Then
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Lime
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                    Disconnect(intDeviceCode)
                                Else
                                    Continue For
                                End If
                            ElseIf intBindex = 5 Then
                                ' A zero password is replaced by a fixed non-zero value before the
                                ' H-series connect. Because intPassword is reassigned from each
                                ' row's cell, the replacement only affects the current row.
                                If intPassword = 0 Then intPassword = 4294967295
                                ' The device code string is converted to Double here, so a
                                ' non-numeric code throws and ends the whole run through the
                                ' Catch.
                                If (Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)) Then
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Lime
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                    CloseComMain()
                                    CloseCom()
                                Else
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Red
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                End If
                            ElseIf intBindex = 2 Then
                                ' Uses the same Double conversion of the device code as the
                                ' H-series branch. On success, axCZKEM1 is disconnected before the
                                ' next row is tried.
                                Dim result1 As Boolean = Connect_Zkeeper(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                                If result1 = True Then
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Lime
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                    axCZKEM1.Disconnect()
                                Else
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Red
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                End If
                            ElseIf intBindex = 6 Then
                                Dim HanResult As Boolean = Connect_hanvon(strIpAddress, intPortNum, intPassword)
                                If HanResult = True Then
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Lime
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                Else
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Red
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                End If

                            ElseIf intBindex = 4 Then
                                ' The licence number is chosen by an exact, case-sensitive brand
                                ' match. For any other brand, lngLicNo keeps whatever value it
                                ' already held, possibly one set for an earlier row.
                                If strBrand = "TimeWatch" Then
                                    lngLicNo = 1261
                                ElseIf strBrand = "Secureye" Then
                                    lngLicNo = 1263
                                End If

                                ' The device code goes through Convert.ToInt64 here, unlike the
                                ' Double conversion used in branches 5 and 2.
                                Dim WitResult As Boolean = Connect_Witeasy(Convert.ToInt64(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)
                                If WitResult = True Then
                                    ' FK_DisConnect runs before the row is painted, the reverse of
                                    ' the order in the other success branches.
                                    FK_DisConnect(1)
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Lime
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                Else
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Red
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                End If
                            ElseIf intBindex = 7 Then
                                ' A new RealTimeOcx is created for each row so its AxFPCLOCK
                                ' control can be passed to the connect call. Its port is closed
                                ' and the instance disposed whatever the outcome.
                                RealTimeFPclock = New RealTimeOcx
                                Connectivity = Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                                If Connectivity = False Then
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Red
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                ElseIf Connectivity = True Then
                                    DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Lime
                                    DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                    Disconnect(intDeviceCode)
                                End If
                                RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                RealTimeFPclock.Dispose()
                            Else
                                ' A BIndex with no branch here gets the same orange as an offline
                                ' device.
                                DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Orange
                                DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                                DgvMain.Refresh()
                            End If
                        Else
                            DgvMain.Rows(count).DefaultCellStyle.BackColor = Color.Orange
                            DgvMain.Rows(count).DefaultCellStyle.ForeColor = Color.Black
                            DgvMain.Refresh()
                        End If
                    End If
                Next
            End If

            ' Clears the state checked at the top of the handler so the next click can run.
            df.Dispose()
            df = Nothing
            blnRunning = False
        Catch ex As Exception
            blnRunning = False
            ' The exception may arrive before the progress form exists, for example from the
            ' Device table select, so df is checked for Nothing before disposal.
            If df IsNot Nothing Then
                df.Dispose()
                df = Nothing
            End If
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
