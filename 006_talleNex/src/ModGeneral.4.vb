' Records an audit trail of user actions. It also supplies small helpers: a date string builder,
' an email pattern check and a ten-digit mobile number check. Transaction_log writes one header
' row to dbo.tbl_log_detail under an id from GetMaxMasterID. For successful NEW and MODIFY actions
' it then writes field-level before/after rows to dbo.tbl_log_detail_tran under that same id. The
' id is kept in the shared int_TranIdGlobal, so while bln_GrpTranGlobal is True the header step is
' skipped and detail rows reuse the id left by an earlier call with the flag False; if that id is
' still zero, nothing is logged. getMacAddress supplies the header's cpu_id value.
Imports BCLWorkforce
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Management

Partial Module ModGeneral


    ''' <summary>
    ''' Logs one user action. Exceptions are caught and passed to ShowErrorMessage rather than
    ''' rethrown, so a logging failure never stops the caller. Dt_Current, Dt_previous and Dt_GrpDtl
    ''' are read only at row 0, except that Dt_previous is searched row by row for the holiday and
    ''' shift group buttons.
    ''' </summary>
    Public Sub Transaction_log(ByVal Mst_id As Integer, ByVal tran_type As String, ByVal button_name As String, ByVal form_name As String, ByVal Status As String, ByVal Exception_msg As String, Optional ByVal Dt_Current As DataTable = Nothing, Optional ByVal Dt_previous As DataTable = Nothing, Optional ByVal Dt_GrpDtl As DataTable = Nothing, Optional ByVal strDbType As String = "SQL")

        Try
            ' While blnWizardOn is True, no header or detail rows are written at all.
            If blnWizardOn = True Then
                Exit Sub
            End If

            ' Only the "SQL" value does any work; any other strDbType returns without logging.
            If strDbType = "SQL" Then

                ' The header row and a new id are produced only outside a group transaction;
                ' inside one, the id set by the earlier call is reused.
                If bln_GrpTranGlobal = False Then
                    Dim setupTable As DataSet
                    ' Two separate BCLCommonMaster instances are used: the first supplies the
                    ' empty DataSet whose "Master_info" table receives the new row, and the second
                    ' supplies the next id.
                    Using Common As New BCLCommonMaster(G_ConString, "TRANSACTION_LOG", strDbType, 1) '*** change table name here ****
                        setupTable = Common.GetNewMasterDS
                    End Using

                    Using Common As New BCLCommonMaster(G_ConString, "TRANSACTION_LOG", strDbType, 1) '*** change table name here ****
                        int_TranIdGlobal = Common.GetMaxMasterID(strDbType)
                    End Using

                    ' A zero id means no header could be numbered, so neither the header nor any
                    ' detail rows are written.
                    If int_TranIdGlobal = 0 Then
                        Exit Sub
                    End If

                    Dim dr As DataRow
                    dr = setupTable.Tables("Master_info").NewRow()
                    dr("tran_id") = int_TranIdGlobal
                    dr("user_id") = intGlobalUserID
                    dr("tran_type") = tran_type
                    ' Removes mnemonic ampersands, so "&Save" is stored as "Save".
                    If button_name.ToString() <> "" Then
                        button_name = button_name.Replace("&", "")
                    End If
                    dr("button_name") = button_name
                    dr("form_name") = form_name
                    dr("tran_date") = Date.Now
                    dr("status") = Status
                    dr("exception") = Exception_msg
                    dr("computer_name") = SystemInformation.ComputerName
                    dr("cpu_id") = getMacAddress()
                    dr("master_id") = Mst_id


                    setupTable.Tables("Master_info").Rows.Add(dr)
                    Using objDevice As New BCLDevice(G_ConString, 0, "SQL")
                        objDevice.BulkRecordInsert(setupTable.Tables("Master_info"), "dbo.tbl_log_detail", "SQL")
                    End Using
                End If


                ' Also covers the group case, where int_TranIdGlobal was never set by an earlier
                ' call.
                If int_TranIdGlobal = 0 Then
                    Exit Sub
                End If
                ' Field-level detail is kept only for successful actions; failures get the header
                ' row alone. The comparison ignores case, so "success" also qualifies.
                If Status.ToUpper <> "SUCCESS" Then
                    Exit Sub
                End If

                ' Staging table for detail rows. Columns added by name only are String typed, so
                ' every value is stored as text; sno is never filled here.
                Dim Dt_ColumnInfo As New DataTable

                Dt_ColumnInfo.Columns.Add("sno")
                Dt_ColumnInfo.Columns.Add("tran_id")
                Dt_ColumnInfo.Columns.Add("fiels_set")
                Dt_ColumnInfo.Columns.Add("curr_set_value")
                Dt_ColumnInfo.Columns.Add("pre_set_value")
                Dt_ColumnInfo.Columns.Add("sub_master_id")

                If tran_type.ToString().ToUpper() = "MODIFY" Then
                    If Dt_Current Is Nothing Then Exit Sub

                    ' The ampersand is stripped again because this step also runs for group
                    ' transactions, where the earlier removal was skipped; "Leave &Group" must
                    ' become "LEAVE GROUP" to match below.
                    button_name = button_name.Replace("&", "")
                    If button_name.ToUpper = "LEAVE GROUP" Or button_name.ToUpper = "HOLIDAY GROUP" Or button_name.ToUpper = "SHIFT GROUP" Then

                        ' Group-level fields are compared against Dt_GrpDtl only when a new header
                        ' was just written. Dt_GrpDtl must then be non-null with at least one row.
                        ' Only columns present in both tables are compared.
                        If bln_GrpTranGlobal = False Then
                            For i As Integer = 0 To Dt_Current.Columns.Count - 1
                                Dim clmname As String = Dt_Current.Columns(i).ColumnName.ToString()
                                If Dt_GrpDtl.Columns.Contains(clmname) Then
                                    ' Values are compared as text, so 1 and "1" count as equal,
                                    ' and a DBNull matches an empty string. For example, name "A"
                                    ' now and "B" before gives one row with fiels_set=name,
                                    ' curr_set_value=A and pre_set_value=B.
                                    If Dt_Current.Rows(0)(clmname).ToString() <> Dt_GrpDtl.Rows(0)(clmname).ToString() Then
                                        Dim dr As DataRow
                                        dr = Dt_ColumnInfo.NewRow()
                                        dr("tran_id") = int_TranIdGlobal
                                        dr("fiels_set") = Dt_Current.Columns(clmname).ColumnName.ToString()
                                        dr("curr_set_value") = Dt_Current.Rows(0)(clmname).ToString()
                                        dr("pre_set_value") = Dt_GrpDtl.Rows(0)(clmname).ToString()
                                        Dt_ColumnInfo.Rows.Add(dr)
                                    End If
                                End If
                            Next
                        End If

                        ' For holiday groups, the row in Dt_previous with the same holiday_id as
                        ' the current row is diffed, and each changed field carries that
                        ' holiday_id in sub_master_id.
                        If button_name.ToUpper = "HOLIDAY GROUP" AndAlso Dt_previous IsNot Nothing Then

                            For k As Integer = 0 To Dt_previous.Rows.Count - 1
                                If Dt_Current.Rows(0)("holiday_id").ToString() = Dt_previous.Rows(k)("holiday_id").ToString() Then
                                    For i As Integer = 0 To Dt_Current.Columns.Count - 1
                                        Dim clmname As String = Dt_Current.Columns(i).ColumnName.ToString()
                                        If Dt_previous.Columns.Contains(clmname) Then
                                            If Dt_Current.Rows(0)(clmname).ToString() <> Dt_previous.Rows(k)(clmname).ToString() Then
                                                Dim dr As DataRow
                                                dr = Dt_ColumnInfo.NewRow()
                                                dr("tran_id") = int_TranIdGlobal
                                                dr("fiels_set") = Dt_Current.Columns(clmname).ColumnName.ToString()
                                                dr("curr_set_value") = Dt_Current.Rows(0)(clmname).ToString()
                                                dr("pre_set_value") = Dt_previous.Rows(k)(clmname).ToString()
                                                dr("sub_master_id") = Dt_Current.Rows(0)("holiday_id").ToString()
                                                Dt_ColumnInfo.Rows.Add(dr)
                                            End If
                                        End If
                                    Next
                                    ' Only the first matching holiday row is diffed; if none
                                    ' matches, no holiday detail rows are added.
                                    Exit For
                                End If
                            Next


                        ElseIf button_name.ToUpper = "SHIFT GROUP" Then

                            ' Without previous rows there is nothing to compare against, so no
                            ' shift detail is recorded.
                            If Dt_previous Is Nothing Then

                            Else
                                For k As Integer = 0 To Dt_previous.Rows.Count - 1
                                    ' Same matching as for holidays, keyed on the "id" column,
                                    ' which is stored in sub_master_id.
                                    If Dt_Current.Rows(0)("id").ToString() = Dt_previous.Rows(k)("id").ToString() Then
                                        For i As Integer = 0 To Dt_Current.Columns.Count - 1
                                            Dim clmname As String = Dt_Current.Columns(i).ColumnName.ToString()
                                            If Dt_previous.Columns.Contains(clmname) Then
                                                If Dt_Current.Rows(0)(clmname).ToString() <> Dt_previous.Rows(k)(clmname).ToString() Then
                                                    Dim dr As DataRow
                                                    dr = Dt_ColumnInfo.NewRow()
                                                    dr("tran_id") = int_TranIdGlobal
                                                    dr("fiels_set") = Dt_Current.Columns(clmname).ColumnName.ToString()
                                                    dr("curr_set_value") = Dt_Current.Rows(0)(clmname).ToString()
                                                    dr("pre_set_value") = Dt_previous.Rows(k)(clmname).ToString()
                                                    dr("sub_master_id") = Dt_Current.Rows(0)("id").ToString()
                                                    Dt_ColumnInfo.Rows.Add(dr)
                                                End If
                                            End If
                                        Next
                                        Exit For
                                    End If
                                Next
                            End If

                        End If
                    Else
                        ' For other forms, row 0 of Dt_current is compared with row 0 of
                        ' Dt_previous. Dt_previous must therefore be supplied and hold a row for a
                        ' MODIFY outside the three group buttons.
                        For i As Integer = 0 To Dt_Current.Columns.Count - 1
                            Dim clmname As String = Dt_Current.Columns(i).ColumnName.ToString()
                            If Dt_previous.Columns.Contains(clmname) Then
                                If Dt_Current.Rows(0)(clmname).ToString() <> Dt_previous.Rows(0)(clmname).ToString() Then
                                    Dim dr As DataRow
                                    dr = Dt_ColumnInfo.NewRow()
                                    dr("tran_id") = int_TranIdGlobal
                                    dr("fiels_set") = Dt_Current.Columns(clmname).ColumnName.ToString()
                                    dr("curr_set_value") = Dt_Current.Rows(0)(clmname).ToString()
                                    dr("pre_set_value") = Dt_previous.Rows(0)(clmname).ToString()
                                    Dt_ColumnInfo.Rows.Add(dr)
                                End If
                            End If
                        Next
                    End If

                ElseIf tran_type.ToString().ToUpper() = "NEW" Then
                    If Dt_Current Is Nothing Then Exit Sub

                    ' A new record logs only its first two columns, with the current value written
                    ' to both the current and previous slots. Dt_Current needs at least two
                    ' columns and one row.
                    For i As Integer = 0 To 1
                        Dim dr As DataRow
                        dr = Dt_ColumnInfo.NewRow()
                        dr("tran_id") = int_TranIdGlobal
                        dr("fiels_set") = Dt_Current.Columns(i).ColumnName.ToString()
                        dr("curr_set_value") = Dt_Current.Rows(0)(i).ToString()
                        dr("pre_set_value") = Dt_Current.Rows(0)(i).ToString()
                        Dt_ColumnInfo.Rows.Add(dr)
                    Next
                End If

                ' The insert is skipped when no field differed, so an unchanged MODIFY leaves only
                ' the header.
                If Dt_ColumnInfo.Rows.Count > 0 Then
                    Using objDevice As New BCLDevice(G_ConString, 0, "SQL")
                        objDevice.BulkRecordInsert(Dt_ColumnInfo, "dbo.tbl_log_detail_tran", "SQL")
                    End Using
                End If


            ElseIf strDbType = "ACCESS" Then


            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Returns the MacAddress of the first adapter, in WMI enumeration order, whose IPEnabled flag
    ''' is true, or an empty string if no adapter qualifies.
    ''' </summary>
    Public Function getMacAddress() As String
        Dim strMacAddress As String = String.Empty
        Using mc As ManagementClass = New ManagementClass("Win32_NetworkAdapterConfiguration")
            Using moc As ManagementObjectCollection = mc.GetInstances()


                For Each mo As ManagementObject In moc

                    ' Once a value is found, strMacAddress is no longer empty, so later adapters
                    ' are passed over but still disposed.
                    If strMacAddress = String.Empty And CBool(mo.Properties("IPEnabled").Value) Then
                        strMacAddress = mo.Properties("MacAddress").Value.ToString()
                    End If
                    mo.Dispose()
                Next
            End Using
        End Using
        Return strMacAddress
    End Function

    ''' <summary>
    ''' Builds the text from the numeric parts without zero padding, so month 3 and day 5 give
    ''' "-3-5", not "-03-05". Any format other than the three listed returns an empty string.
    ''' </summary>
    Public Function GetISODateTime(ByVal strDt As DateTime, Optional ByVal strReturnDtFormat As String = "yyyy-MM-dd HH:mm:ss") As String
        Try
            Dim ToISODateTime As String = String.Empty

            If strReturnDtFormat = "yyyy-MM-dd HH:mm:ss" Then
                ToISODateTime = strDt.Year.ToString() + "-" + strDt.Month.ToString() + "-" + strDt.Day.ToString() + " " + strDt.Hour.ToString() + ":" + strDt.Minute.ToString() + ":" + strDt.Second.ToString()
            ElseIf strReturnDtFormat = "yyyy-MM-dd" Then
                ToISODateTime = strDt.Year.ToString() + "-" + strDt.Month.ToString() + "-" + strDt.Day.ToString()
            ElseIf strReturnDtFormat = "yyyy-MM" Then
                ToISODateTime = strDt.Year.ToString() + "-" + strDt.Month.ToString()
            End If
            ' Returning through the function name keeps the result even if a later step throws,
            ' because the empty Catch swallows the error.
            GetISODateTime = ToISODateTime

        Catch ex As Exception

        End Try
    End Function




    Public Function ValidateMultiEmail(ByVal strEmail As String) As Boolean


        Dim pattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim regEx As New System.Text.RegularExpressions.Regex(pattern)


        ' An empty string fails without a message; strEmail must not be Nothing, since Length is
        ' read directly.
        If strEmail.Length = 0 Then
            Return False
        ElseIf regEx.IsMatch(strEmail) Then
            ValidateMultiEmail = True
        Else
            ' Only a non-empty mismatch warns the user before returning False.
            MessageBox.Show("Please Enter Valid Email Address", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Accepts exactly ten digits, warning the user on each failure. "NA" in any letter case
    ''' returns False without a message.
    ''' </summary>
    Public Function ValidateMultiMobileNo(ByVal strMobileNo As String) As Boolean

        If strMobileNo.ToUpper = "NA" Then
            Return False
        ElseIf (strMobileNo.Length > 10 Or strMobileNo.Length < 10) Then

            MessageBox.Show("Please Enter Valid Mobile Number, Each Mobile No Length should be 10 digit", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        ElseIf strMobileNo.IndexOf(".") >= 0 OrElse Not System.Text.RegularExpressions.Regex.IsMatch(strMobileNo, "^[0-9]+$") Then
            ' A dot or any character other than a digit is rejected, for example "123456789.",
            ' which IsNumeric would accept.
            MessageBox.Show("Please Enter Valid Mobile Number, Each Mobile No should be Numeric", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        ElseIf IsNumeric(strMobileNo) = False Then
            MessageBox.Show("Please Enter Valid Mobile Number, Each Mobile No should be Numeric", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If


        ' Reached only by a ten-character string of digits.
        Return True

    End Function


End Module
