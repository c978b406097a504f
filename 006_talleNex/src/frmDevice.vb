' Edits a single device record in one of three modes, new, modify or view, chosen by the string
' handed to the constructor. Load fills the fixed lists and the branch list. It then either
' fetches the next device id or copies the first row of the passed record into the controls.
' Picking a brand rebuilds the category list, picking a category rebuilds the model list, and
' picking a model sets intIsCloud and intBindex, which CheckControl and the save methods read
' later. Save validates, maps the branch name back to its id, then AddDevice or UpdateDevice sends
' a one-row DataSet to the business layer and writes a transaction log entry whether it succeeds
' or fails.
Imports System.Runtime.InteropServices
''' <summary>
''' The form holds no open connection. Each database call creates its own BCLDevice or
''' BCLCommonMaster inside a Using block, built from the shared connection string and
''' strDatabaseType, so strDatabaseType must be set before Load runs.
''' </summary>
Public Class frmDevice

    ''' <summary>
    ''' Load sets these from strMode. NEW sets blnNew, MODIFY sets blnEdit, and VIEW leaves both
    ''' False, so btnSave_Click then does nothing.
    ''' </summary>
    Dim blnNew, blnEdit As Boolean
    Dim objDevice As BCLWorkforce.BCLDevice
    Dim objCompany As BCLWorkforce.BCLCompany
    Dim objDataSet As DataSet
    ''' <summary>
    ''' intMaxDevId is the device id in play: the next id in NEW mode, the record's Dev_Id
    ''' otherwise. It is written as Dev_Id and passed to every duplicate check. intIsCloud (0 or 1)
    ''' and intBindex come from the chosen model's row in Dt_ProductName; intBindex can also come
    ''' from the loaded record. intBranchId is resolved from the branch combo only at save time.
    ''' </summary>
    Dim intMaxDevId, intCompany_Id, intBranchId, intBindex, intIsCloud As Integer
    Dim Dt_Company, Dt_Branch, Dt_ProductName, Dt_Brand, Dt_Drection, Dt_Communication, Dt_Boud, Dt_DevStat, Dt_DevCategoury As DataTable
    ''' <summary>
    ''' Starts as an empty table so Fill_Data's row-count test has something to read before a record
    ''' is supplied. The parameterized constructor replaces it with the caller's table, which
    ''' UpdateDevice also logs as the prior state.
    ''' </summary>
    Dim Dt_Selected_Record As DataTable = New DataTable
    ''' <summary>
    ''' strPrvsCode holds the device code as it stood when a MODIFY session loaded. strBrand and
    ''' strProduct track the latest brand and model selections. strMode is expected to read NEW,
    ''' MODIFY or VIEW, in any letter case.
    ''' </summary>
    Dim strMode, strPrvsCode, strBrand, strProduct, strCommunication, strDatabaseType, strDevCategory As String

    ''' <summary>
    ''' Returns True only when every check passes; each Exit Function leaves the default False.
    ''' Checks run in a fixed order: required controls first, then the fields the chosen connection
    ''' type needs, then the code and unique-number rules that depend on intIsCloud, and last the
    ''' database lookups for duplicates. A False result from IsInvalidField stops validation at the
    ''' first failing control, so the user sees one problem at a time.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = Windows.Forms.ErrorBlinkStyle.AlwaysBlink

        If Not IsInvalidField(Me.txtCode, Me.ep, "Device Code is Required", "Require!") Then
            Exit Function
        ElseIf Not IsInvalidField(Me.txtName, Me.ep, "Device Name is Required !", "Require!") Then
            Exit Function
        ElseIf Not IsInvalidField(Me.txtSortNm, Me.ep, "Device Short Name is Required !", "Require!") Then
            Exit Function
        ElseIf Not IsInvalidField(Me.cboDirection, Me.ep, "Device Direction is Required!", "Require!") Then
            Exit Function
        ElseIf Not IsInvalidField(Me.cboConnectionType, Me.ep, "Connection Type is Required !", "Require!") Then
            Exit Function
        ElseIf Not IsInvalidField(Me.cboCategory, Me.ep, "Device category is Required!", "Require!") Then
            Exit Function
        ElseIf Not IsInvalidField(Me.cbo_product, Me.ep, "Model is Required !", "Require!") Then
            Exit Function
        ElseIf Not IsInvalidField(Me.ddl_branch, Me.ep, "Device Location is Required!", "Require!") Then
            Exit Function
        End If

        ' The connection type is trimmed and upper-cased, so this test ignores letter case. A USB
        ' connection needs none of the network or serial fields.
        If Me.cboConnectionType.Text.Trim.ToUpper = "NETWORK" Then
            If Not IsInvalidField(Me.txtIp, Me.ep, "Device IP Address is Required!", "Require!") Then
                Exit Function
            End If
            If Not IsInvalidField(Me.txtPortNum, Me.ep, "Port Number is Required!", "Require!") Then
                Exit Function
            End If
            If Not IsInvalidField(Me.txtPass, Me.ep, "Password is Required!", "Require!") Then
                Exit Function
            End If
        ElseIf Me.cboConnectionType.Text.Trim.ToUpper = "COMM PORT" Then

            If Not IsInvalidField(Me.txtComPort, Me.ep, "COMM Port Number is Required!", "Require!") Then
                Exit Function
            End If
            If Not IsInvalidField(Me.cboBaud, Me.ep, "Baud Rate is Required!", "Require!") Then
                Exit Function
            End If
        End If

        ' Non-cloud devices need a numeric code. For example, "105" passes, while "A12" is
        ' rejected and focus returns to the code box.
        If intIsCloud = 0 Then
            If Not IsNumeric(Me.txtCode.Text.ToString) Then
                MessageBox.Show("Please Check Device Code....", "Invalid Device Code")
                Me.txtCode.Focus()
                Exit Function
            End If
        End If

        ' A cloud model must carry a unique number that the duplicate lookup does not report.
        ' intMaxDevId is passed along with it, as in the name, code and IP checks below.
        If intIsCloud = 1 Then
            If Not IsInvalidField(Me.txtUniqueNo, Me.ep, "Unique No is required for category Cloud", "Require!") Then
                Exit Function
            ElseIf IsAlreadyExistUniqueNo(Me.txtUniqueNo.Text.Trim, intMaxDevId) Then
                MessageBox.Show("Please Check Unique No....", "Duplicate Unique No", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Me.txtUniqueNo.Focus()
                Exit Function
            End If
        End If

        ' Server IP is demanded only when the category text is FACE (any case) and strBrand equals
        ' one exact brand value, compared case-sensitively.
        If Me.cboCategory.Text.Trim.ToUpper = "FACE" And strBrand = "Secureye" Then
            If Not IsInvalidField(Me.txt_ServerIP, Me.ep, "Server IP Address is Required!", "Require!") Then
                Exit Function
            End If
        End If


        ' Each duplicate check is a separate database call, and only the first duplicate found is
        ' reported. In the IP branch, And evaluates both operands, so the IP lookup runs even for
        ' a blank address; only the length test keeps a blank IP from counting as a duplicate.
        If IsAlreadyExistDeviceName(Me.txtName.Text.Trim, Me.intMaxDevId) Then
            MessageBox.Show("Please Check Device Name....", "Duplicate Device Name", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Me.txtName.Focus()
            Exit Function
        ElseIf IsAlreadyExistDevice_Code(Me.txtCode.Text.Trim, Me.intMaxDevId) Then
            MessageBox.Show("Please Check Device Code....", "Duplicate Device Code", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Me.txtCode.Focus()
            Exit Function
        ElseIf IsAlreadyExistDevIp(Me.txtIp.Text.Trim, Me.intMaxDevId) And Me.txtIp.Text.Trim.Length > 0 Then
            MessageBox.Show("Please Check Device IP Address....", "Duplicate", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Me.txtIp.Focus()
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Validation must pass before anything else runs. The branch id is resolved here rather than
    ''' in AddDevice or UpdateDevice, which both only read intBranchId.
    ''' </summary>
    Public Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not CheckControl() Then
            Exit Sub
        End If

        ' The branch name goes into a DataTable.Select filter, so single quotes are doubled: a
        ' branch typed as Main's becomes name='Main''s'. When no row matches, the id falls back to
        ' 1.
        Dim dr As DataRow() = Dt_Branch.Select("name='" & Me.ddl_branch.Text.Trim.Replace("'", "''") & "'")
        If dr.Length > 0 Then
            intBranchId = dr(0).Item("id")
        Else
            intBranchId = 1
        End If

        If blnNew = True Then
            ' In NEW mode the user must confirm; answering No leaves the form open and nothing is
            ' saved.
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

                If AddDevice() Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The form closes only after a successful save. On failure it stays open with
                    ' the entered values. Closing, not disposing, ends the dialog, so the forms that
                    ' ShowDialog disabled are enabled again (under Mono only FormClosed does that).
                    Me.Close()
                Else
                    MessageBox.Show("Error Saving !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        ElseIf blnEdit = True Then
            ' With the wizard on, the update runs without asking. Otherwise any answer other than
            ' Yes cancels the save and keeps the form open.
            If m_Variable.blnWizardOn = False Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    Exit Sub
                End If
            End If
            If UpdateDevice() Then
                MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Else
                MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Returns the next device id from the business layer. If the call throws, the message is shown
    ''' and the function returns 0, which Load then places in the code box.
    ''' </summary>
    Public Function LoadMaxDeviceID() As Integer
        Using objM As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
            Try
                Return objM.GetMaxDeviceID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Builds one new row in the empty "Device" table from GetNewDeviceDS and hands the whole
    ''' DataSet to BCLDevice.AddDevice. Returns True only after the insert reports success. A False
    ''' result is turned into an exception, so the single Catch shows the error and logs the attempt
    ''' as Failed. The Using variable hides the form field of the same name, so the field objDevice
    ''' is not touched here.
    ''' </summary>
    Public Function AddDevice() As Boolean
        Try
            Using objDevice As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)

                Me.objDataSet = objDevice.GetNewDeviceDS()
                Dim dr As DataRow = objDataSet.Tables("Device").NewRow()
                ' The id is read again at insert time and replaces the value fetched in Load. The
                ' code box was filled from the earlier value, so the saved Dev_Id and Dev_Code can
                ' differ if the max id moved in between. A failed lookup stops the insert.
                intMaxDevId = objDevice.GetMaxDeviceID(strDatabaseType)
                dr("Brand") = Trim(cboBrand.Text)
                dr("Dev_Type") = Trim(cboCategory.Text)
                dr("Product") = Trim(cbo_product.Text)
                dr("BIndex") = intBindex
                dr("Dev_Id") = intMaxDevId
                dr("Dev_Code") = Trim(txtCode.Text)
                dr("Dev_Name") = Trim(txtName.Text)
                dr("Dev_SortName") = Trim(txtSortNm.Text)
                dr("Dev_Location") = intBranchId
                dr("Dev_Direction") = Trim(cboDirection.Text)
                dr("Dev_ConType") = Trim(cboConnectionType.Text)
                dr("server_ip") = Trim(txt_ServerIP.Text)
                ' Blank optional fields get fixed fillers. The port becomes "0", and baud rate,
                ' password and COM port become 0, while the unique number and IP stay empty
                ' strings. UpdateDevice applies the same rules.
                If Trim(txtUniqueNo.Text) = String.Empty Then
                    dr("UniqueId") = ""
                Else
                    dr("UniqueId") = Trim(txtUniqueNo.Text)
                End If
                If Trim(txtIp.Text) = String.Empty Then
                    dr("Dev_Ip") = ""
                Else
                    dr("Dev_Ip") = Trim(txtIp.Text)
                End If
                If Trim(txtPortNum.Text) = String.Empty Then
                    dr("Dev_PortNum") = "0"
                Else
                    dr("Dev_PortNum") = Trim(txtPortNum.Text)
                End If
                If Trim(cboBaud.Text) = String.Empty Then
                    dr("Dev_BaudRate") = 0
                Else
                    dr("Dev_BaudRate") = Trim(cboBaud.Text)
                End If
                If Trim(txtPass.Text) = String.Empty Then
                    dr("Dev_Pwd") = 0
                Else
                    dr("Dev_Pwd") = Trim(txtPass.Text)
                End If
                If Trim(txtComPort.Text) = String.Empty Then
                    dr("Dev_ComPort") = 0
                Else
                    dr("Dev_ComPort") = Trim(txtComPort.Text)
                End If
                ' A new device's Dev_LastLogDown always starts at the same fixed value.
                dr("Dev_LastLogDown") = "01/01/1900"
                dr("dev_sno") = Trim(txtDevSno.Text)
                ' A blank purpose falls back to "Attendance".
                If Trim(cboDevFor.Text) = String.Empty Then
                    dr("dev_for") = "Attendance"
                Else
                    dr("dev_for") = Trim(cboDevFor.Text)
                End If
                dr("Dev_WorkingStat") = Trim(cboDevStat.Text)
                ' intIsCloud is whatever the last model selection set, so it matches the model
                ' shown only if that selection found a row.
                dr("IsCloud") = intIsCloud
                objDataSet.Tables("Device").Rows.Add(dr)

                If Not objDevice.AddDevice(objDataSet, strDatabaseType) Then
                    Throw New Exception("Insert Device Failed")
                Else
                    AddDevice = True
                    ' Only the inserted row is logged; an insert has no prior record to pass.
                    Transaction_log(intMaxDevId, strMode, strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Device"), Nothing, Nothing, strDatabaseType)
                End If


            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            ' If GetNewDeviceDS threw before any DataSet was stored, objDataSet is Nothing and the
            ' log receives Nothing instead of a table.
            Transaction_log(intMaxDevId, strMode, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Device")), Nothing, Nothing, strDatabaseType)

        End Try
    End Function

    ''' <summary>
    ''' The four duplicate checks share one pattern. Each opens a BCLDevice, passes the value, the
    ''' current id and strDatabaseType, returns the business layer's answer, and disposes the
    ''' object. None catches exceptions, so a failure propagates out through CheckControl and
    ''' btnSave_Click.
    ''' </summary>
    Public Function IsAlreadyExistDeviceName(ByVal DeviceNm As String, ByVal Dev_Id As Integer) As Boolean
        Using objdev As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
            IsAlreadyExistDeviceName = objdev.IsAlreadyDevice(DeviceNm, Dev_Id, strDatabaseType)
        End Using
    End Function
    Public Function IsAlreadyExistDevice_Code(ByVal DeviceCode As String, ByVal Dev_Id As Integer) As Boolean
        Using objdev As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
            IsAlreadyExistDevice_Code = objdev.IsAlreadyDevice_Code(DeviceCode, Dev_Id, strDatabaseType)
        End Using
    End Function
    Public Function IsAlreadyExistUniqueNo(ByVal UniqueNo As String, ByVal Dev_Id As Integer) As Boolean
        Using objdev As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
            IsAlreadyExistUniqueNo = objdev.IsAlreadyUniqueNo(UniqueNo, Dev_Id, strDatabaseType)
        End Using
    End Function
    Public Function IsAlreadyExistDevIp(ByVal DevIp As String, ByVal Dev_Id As Integer) As Boolean
        Using objdev As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
            IsAlreadyExistDevIp = objdev.IsAlreadyDevice_IP(DevIp, Dev_Id, strDatabaseType)
        End Using
    End Function


    ''' <summary>
    ''' Uses the same row layout as AddDevice, plus a Dev_PrvsCode column, so the business layer
    ''' receives both the edited code and the code as loaded. The id is not fetched again;
    ''' intMaxDevId still holds the Dev_Id that Fill_Data read. On success the new row is logged
    ''' next to Dt_Selected_Record as the before image; on failure both are logged with the error
    ''' text.
    ''' </summary>
    Public Function UpdateDevice() As Boolean
        Try
            Using objdev As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                Me.objDataSet = objdev.GetNewDeviceDS()

                ' Added before the row is created so that the new row carries the column; the
                ' assignment to dr("Dev_PrvsCode") below needs it.
                objDataSet.Tables("Device").Columns.Add("Dev_PrvsCode")
                Dim dr As DataRow = objDataSet.Tables("Device").NewRow()
                dr("Brand") = Trim(cboBrand.Text)
                dr("Dev_Type") = Trim(cboCategory.Text)
                dr("Product") = Trim(cbo_product.Text)
                dr("BIndex") = intBindex
                dr("Dev_ID") = intMaxDevId
                dr("Dev_Code") = Trim(txtCode.Text)
                dr("Dev_Name") = Trim(txtName.Text)
                dr("Dev_SortName") = Trim(txtSortNm.Text)
                dr("Dev_Location") = intBranchId
                dr("Dev_Direction") = Trim(cboDirection.Text)
                dr("Dev_ConType") = Trim(cboConnectionType.Text)
                dr("server_ip") = Trim(txt_ServerIP.Text)
                If Trim(txtUniqueNo.Text) = String.Empty Then
                    dr("UniqueId") = ""
                Else
                    dr("UniqueId") = Trim(txtUniqueNo.Text)
                End If
                If Trim(txtIp.Text) = String.Empty Then
                    dr("Dev_Ip") = ""
                Else
                    dr("Dev_Ip") = Trim(txtIp.Text)
                End If
                If Trim(txtPortNum.Text) = String.Empty Then
                    dr("Dev_PortNum") = "0"
                Else
                    dr("Dev_PortNum") = Trim(txtPortNum.Text)
                End If
                If Trim(cboBaud.Text) = String.Empty Then
                    dr("Dev_BaudRate") = 0
                Else
                    dr("Dev_BaudRate") = Trim(cboBaud.Text)
                End If
                If Trim(txtPass.Text) = String.Empty Then
                    dr("Dev_Pwd") = 0
                Else
                    dr("Dev_Pwd") = Trim(txtPass.Text)
                End If
                If Trim(txtComPort.Text) = String.Empty Then
                    dr("Dev_ComPort") = 0
                Else
                    dr("Dev_ComPort") = Trim(txtComPort.Text)
                End If
                dr("Dev_LastLogDown") = "01/01/1900"
                dr("dev_sno") = Trim(txtDevSno.Text)
                If Trim(cboDevFor.Text) = String.Empty Then
                    dr("dev_for") = "Attendance"
                Else
                    dr("dev_for") = Trim(cboDevFor.Text)
                End If
                dr("Dev_WorkingStat") = Trim(cboDevStat.Text)
                ' strPrvsCode was captured in Load right after Fill_Data, so it is the code before
                ' any edit. If the user changed the code, Dev_Code and Dev_PrvsCode differ here.
                dr("Dev_PrvsCode") = strPrvsCode
                dr("IsCloud") = intIsCloud
                objDataSet.Tables("Device").Rows.Add(dr)

                ' As in AddDevice, a False result becomes an exception so that the Catch handles
                ' the message and the Failed log entry.
                If Not objdev.UpdateDevice(Me.objDataSet, Me.strDatabaseType) Then
                    Throw New Exception("Update Company Failed")
                Else
                    UpdateDevice = True
                    Transaction_log(intMaxDevId, strMode, strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Device"), Dt_Selected_Record, Nothing, strDatabaseType)
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            Transaction_log(intMaxDevId, strMode, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Device")), Dt_Selected_Record, Nothing, strDatabaseType)

        End Try
    End Function
    ''' <summary>
    ''' Loads the branch master list and binds it with the name shown and the id alongside.
    ''' Dt_Branch is kept because btnSave_Click maps the chosen name back to its id from this table.
    ''' In NEW mode the first branch is preselected when any exist.
    ''' </summary>
    Private Sub Fill_CompanyCombo_DataTable()
        Try
            Dt_Branch = New DataTable
            Using objMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "BRANCH", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_Branch = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            With ddl_branch
                ' The selection is cleared before the items are reset and the new source is bound,
                ' the same order used for every combo in this form.
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(1) {"name", "id"}
                .SourceDataTable = CType(Dt_Branch, DataTable)
                If blnNew = True And .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Leaves strMode, strDatabaseType and the record unset. Load reads strMode, so the form relies
    ''' on the other constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' intId is only a starting value. Load replaces it with the next id in NEW mode, and Fill_Data
    ''' replaces it with the record's Dev_Id in MODIFY and VIEW.
    ''' </summary>
    Public Sub New(ByVal strMode_Apply As String, ByVal intId As Integer, ByVal Dt_Record As DataTable, strDbtype As String)
        InitializeComponent()
        strMode = strMode_Apply
        intMaxDevId = intId
        Dt_Selected_Record = Dt_Record
        strDatabaseType = strDbtype
    End Sub

    ''' <summary>
    ''' Copies only the first row of Dt_Selected_Record into the controls and does nothing for an
    ''' empty table. Brand, category and product are set in that order, the same order in which each
    ''' list is built from the one before it.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_Selected_Record.Rows.Count > 0 Then

                Me.cboBrand.Text = Trim(Dt_Selected_Record.Rows(0).Item("Brand"))
                Me.cboCategory.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_Type"))
                ' A missing model falls back to a fixed model name rather than an empty box.
                Me.cbo_product.Text = If(IsDBNull(Dt_Selected_Record.Rows(0).Item("Product")), "S-B100", Trim(Dt_Selected_Record.Rows(0).Item("Product")))

                ' Read after the product, so the stored index is the value kept even if a product
                ' selection handler ran while the product text was set.
                Me.intBindex = Trim(Dt_Selected_Record.Rows(0).Item("BIndex"))
                intMaxDevId = Dt_Selected_Record.Rows(0).Item("Dev_Id")
                Me.cboConnectionType.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_ConType"))
                ' Columns read without ToString must hold values. A DBNull in any of them makes
                ' Trim throw, the Catch reports it, and the controls after that column stay
                ' unfilled. The columns read with ToString, from server_ip on, turn DBNull into an
                ' empty string.
                Me.txtPortNum.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_PortNum"))
                Me.cboBaud.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_BaudRate"))
                Me.cboDevStat.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_WorkingStat"))
                Me.cboDirection.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_Direction"))
                Me.txtComPort.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_ComPort"))

                txtCode.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_Code"))
                txtName.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_Name"))
                txtSortNm.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_SortName"))
                ' The stored Dev_Location value becomes the combo's text. On save, btnSave_Click
                ' looks that text up by branch name in Dt_Branch.
                ddl_branch.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_Location"))

                txtIp.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_Ip"))
                txtPass.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_Pwd"))
                cboDevStat.Text = Trim(Dt_Selected_Record.Rows(0).Item("Dev_WorkingStat"))
                txt_ServerIP.Text = Trim(Dt_Selected_Record.Rows(0).Item("server_ip").ToString)
                txtUniqueNo.Text = Trim(Dt_Selected_Record.Rows(0).Item("UniqueId").ToString)
                txtDevSno.Text = Trim(Dt_Selected_Record.Rows(0).Item("dev_sno").ToString)
                cboDevFor.Text = Trim(Dt_Selected_Record.Rows(0).Item("dev_for").ToString)

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. The fixed, branch and connection lists must be bound before the mode
    ''' block selects items or copies record values into them. In NEW mode, Fill_DefaultValue's
    ''' first-brand selection already cascades through category and model.
    ''' </summary>
    Private Sub frmDevice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)

            Fill_DefaultValue()
            Fill_CompanyCombo_DataTable()
            Fill_Communication()

            If strMode.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False

                ' The next id doubles as the suggested device code; AddDevice reads the id again
                ' at insert time.
                intMaxDevId = LoadMaxDeviceID()
                Me.ddl_branch.SelectedIndex = 0
                Me.txtCode.Text = intMaxDevId
                Me.cboDirection.SelectedIndex = 0
                ' Index 1 is NETWORK in the list Fill_Communication builds (USB, NETWORK, COMM
                ' PORT). New devices therefore start on a network connection, and the change
                ' handler fills its defaults.
                Me.cboConnectionType.SelectedIndex = 1
                txtCode.Focus()

            ElseIf strMode.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                Fill_Data()

                ' Serial fields are locked for a loaded network device.
                If Me.cboConnectionType.Text.Trim.ToUpper = "NETWORK" Then
                    txtComPort.Enabled = False
                    cboBaud.Enabled = False
                End If

                ' Captured after Fill_Data, so it holds the stored code, which UpdateDevice later
                ' sends as Dev_PrvsCode.
                strPrvsCode = Me.txtCode.Text.Trim
            ElseIf strMode.ToUpper = "VIEW" Then
                blnNew = False
                blnEdit = False
                Fill_Data()
                ' In VIEW mode every control and the save button are disabled, so nothing can be
                ' changed or written.
                Enable_False(Me)
                btnSave.Enabled = False
            End If

            ' Outside the wizard, the border is drawn on every paint and redrawn on resize. Inside
            ' it, the save and exit buttons are hidden.
            If Not m_Variable.blnWizardOn Then
                AddHandler Me.Paint, AddressOf Me.BorderPaint
                AddHandler Me.Resize, AddressOf Me.Invalidate
            Else
                btnSave.Visible = False
                btnExit.Visible = False
            End If

            ' These combos become list-only after their values are placed, so from here on the
            ' user can pick an item but not type one.
            ddl_branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboCategory.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboConnectionType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cbo_product.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboDirection.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboDevStat.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboBaud.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A new brand rebuilds the category list. In NEW mode that selects the first category, which
    ''' in turn rebuilds the model list.
    ''' </summary>
    Private Sub cboBrand_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBrand.SelectedIndexChanged
        strBrand = Me.cboBrand.Text.Trim
        Fill_Category(strBrand)
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control by sending a Tab key.
    ''' </summary>
    Private Sub cboDirection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame only when the sender is the form itself. The rectangle is
    ''' Width-1 by Height-1 because DrawRectangle includes its far edge; a 400 by 300 form gets a
    ''' frame from (0,0) to (399,299).
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctr As Control = CType(sender, Control)
        If ctr.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Bound to Resize so the whole form repaints and the border follows the new size. It calls
    ''' MyBase.Invalidate explicitly because this overload, taking sender and e, shares the name.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Win32 message and hit-test values used by lbl_Header_MouseDown to make the header act as a
    ''' caption.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <DllImportAttribute("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImportAttribute("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Releasing mouse capture and then sending a non-client button-down with the caption hit-test
    ''' makes Windows start a normal window drag, so the form moves by its header or header panel.
    ''' In wizard mode the header does not move the form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' The order of the three entries matters: Load selects index 1 to start new devices on
    ''' NETWORK. The connection handler compares these exact upper-case texts.
    ''' </summary>
    Private Sub Fill_Communication()
        Try
            Dt_Communication = New DataTable
            Dt_Communication.Columns.Add("name", GetType(String))

            With Dt_Communication.Rows
                .Add("USB")
                .Add("NETWORK")
                .Add("COMM PORT")
            End With

            With cboConnectionType
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = CType(Dt_Communication, DataTable)
            End With

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the fixed lists for brand, direction, baud rate and working status from in-code
    ''' tables. In NEW mode the first brand and the first status are preselected, and selecting the
    ''' brand starts the category and model cascade.
    ''' </summary>
    Private Sub Fill_DefaultValue()
        Try
            Dt_Brand = New DataTable
            Dt_Brand.Columns.Add("name", GetType(String))

            With Dt_Brand.Rows
                .Add("CalviTra")
                .Add("ZKteco")
                .Add("ESSL")
                .Add("Secureye")
                .Add("Realtime")
                .Add("TimeWatch")
                .Add("Mantra")
            End With
            Dt_Brand.AcceptChanges()
            With cboBrand
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = CType(Dt_Brand, DataTable)
                If strMode.ToUpper = "NEW" And .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With

            Dt_Drection = New DataTable
            Dt_Drection.Columns.Add("name", GetType(String))

            With Dt_Drection.Rows
                .Add("IN/OUT")
                .Add("IN")
                .Add("OUT")
            End With

            With cboDirection
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = CType(Dt_Drection, DataTable)
            End With

            Dt_Boud = New DataTable
            Dt_Boud.Columns.Add("name", GetType(String))

            With Dt_Boud.Rows
                ' The "0" entry matches the 0 that AddDevice writes when no baud rate is chosen.
                .Add("0")
                .Add("9600")
                .Add("19200")
                .Add("38400")
                .Add("57600")
                .Add("115200")
            End With

            With cboBaud
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = CType(Dt_Boud, DataTable)
            End With

            Dt_DevStat = New DataTable
            Dt_DevStat.Columns.Add("name", GetType(String))

            With Dt_DevStat.Rows
                .Add("ONLINE")
                .Add("OFFLINE")
            End With

            With cboDevStat
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = CType(Dt_DevStat, DataTable)
                If strMode.ToUpper = "NEW" And .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs when the category changes, despite its name. It rebuilds the model list for the current
    ''' brand and category, then reads the model text that Fill_Product left selected. The server IP
    ''' box is enabled only for category FACE together with one of two listed models. The IP and
    ''' port labels switch wording when the brand text equals "Cloud".
    ''' </summary>
    Private Sub cbo_brand_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        Try
            strBrand = Me.cboBrand.Text.Trim
            strDevCategory = Me.cboCategory.Text.Trim
            Fill_Product(strBrand, strDevCategory)
            If strDevCategory.Trim.ToUpper = "FACE" And (Me.cbo_product.Text.Trim.ToUpper = "S-F1K" Or Me.cbo_product.Text.Trim.ToUpper = "S-F2K") Then
                Me.txt_ServerIP.Enabled = True
            Else
                Me.txt_ServerIP.Enabled = False
            End If
            If strBrand = "Cloud" Then
                Me.Label8.Text = "P2P IP"
                Me.Label13.Text = "P2P Port No."
            Else
                Me.Label8.Text = "Device IP"
                Me.Label13.Text = "Device Port No."
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Enables and clears fields to match the connection type, comparing the exact text. USB
    ''' disables and clears every network, password and serial field. COMM PORT keeps only COM port
    ''' and baud rate, and NETWORK keeps IP, port and password while clearing the serial pair.
    ''' Defaults are written only into blank boxes, so values the user typed or Fill_Data loaded are
    ''' kept.
    ''' </summary>
    Private Sub cboConnectionType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConnectionType.SelectedIndexChanged
        Try
            strCommunication = Me.cboConnectionType.Text
            If strCommunication = "USB" Then
                Me.txtIp.Clear()
                Me.txtIp.Enabled = False
                Me.txtPortNum.Clear()
                Me.txtPortNum.Enabled = False
                Me.txtPass.Clear()
                Me.txtPass.Enabled = False
                Me.txtComPort.Clear()
                Me.txtComPort.Enabled = False
                Me.cboBaud.Text = ""
                Me.cboBaud.Enabled = False
                Me.txtPass.Clear()
                Me.txt_ServerIP.Clear()
            ElseIf strCommunication = "COMM PORT" Then
                Me.txtIp.Clear()
                Me.txtIp.Enabled = False
                Me.txtPortNum.Clear()
                Me.txtPortNum.Enabled = False
                Me.txtPass.Clear()
                Me.txtPass.Enabled = False
                Me.txtComPort.Enabled = True
                Me.cboBaud.Enabled = True
                Me.txtPass.Text = String.Empty
                Me.txt_ServerIP.Clear()

            ElseIf strCommunication = "NETWORK" Then
                Me.txtIp.Enabled = True
                Me.txtPortNum.Enabled = True
                Me.txtPass.Enabled = True
                Me.txtComPort.Enabled = False
                Me.cboBaud.Enabled = False
                Me.txtComPort.Clear()
                Me.cboBaud.Text = ""
                ' Defaults depend on the brand text and, for one brand value, on strProduct from
                ' the last model selection. A brand with no case here gets no defaults.
                If strBrand = "Standard" And strCommunication = "NETWORK" Then
                    If Me.txtIp.Text = String.Empty Then
                        Me.txtIp.Text = "192.168.1.224"
                    End If
                    If Me.txtPortNum.Text = String.Empty Then
                        Me.txtPortNum.Text = "5005"
                    End If
                    If Me.txtPass.Text = String.Empty Then
                        Me.txtPass.Text = "0"
                    End If

                ElseIf strBrand = "Cloud" And strCommunication = "NETWORK" Then
                    If Me.txtIp.Text = String.Empty Then
                        Me.txtIp.Text = "192.168.1.224"
                    End If
                    If Me.txtPortNum.Text = String.Empty Then
                        Me.txtPortNum.Text = "4000"
                    End If
                    If Me.txtPass.Text = String.Empty Then
                        Me.txtPass.Text = "0"
                    End If

                ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                    If strProduct = "S-FB5K" Then
                        If Me.txtIp.Text = String.Empty Then
                            Me.txtIp.Text = "192.168.1.201"
                        End If
                    ElseIf strProduct = "S-F1K" Then
                        If Me.txtIp.Text = String.Empty Then
                            Me.txtIp.Text = "192.168.1.201"
                        End If
                    ElseIf strProduct = "S-F2K" Then
                        If Me.txtIp.Text = String.Empty Then
                            Me.txtIp.Text = "192.168.1.201"
                        End If
                    End If
                    If Me.txtPass.Text = String.Empty Then
                        Me.txtPass.Text = "0"
                    End If
                    If Me.txtPortNum.Text = String.Empty Then
                        Me.txtPortNum.Text = "4370"
                    End If

                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the chosen model in Dt_ProductName and copies its IsCloud and Manufacture values
    ''' into intIsCloud and intBindex. When the text matches no row, both keep their previous
    ''' values. A row with IsCloud 1 enables the unique number box; 0 clears and disables it, and
    ''' CheckControl then requires a numeric code instead.
    ''' </summary>
    Private Sub cbo_product_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_product.SelectedIndexChanged
        Try
            strProduct = Me.cbo_product.Text.Trim()
            Dim dr As DataRow() = Dt_ProductName.Select("name='" & strProduct & "'")
            If dr.Length > 0 Then
                Me.intIsCloud = dr(0).Item("IsCloud")
                intBindex = dr(0).Item("Manufacture")
            End If

            If strBrand.Trim.ToUpper = "FACE" And (Me.cbo_product.Text.Trim.ToUpper = "S-F1K" Or Me.cbo_product.Text.Trim.ToUpper = "S-F2K") Then
                Me.txt_ServerIP.Enabled = True
            Else
                Me.txt_ServerIP.Clear()
                Me.txt_ServerIP.Enabled = False
            End If
            ' Clearing the box for non-cloud models means AddDevice and UpdateDevice write an
            ' empty UniqueId for them.
            If intIsCloud = 1 Then
                Me.txtUniqueNo.Enabled = True
            Else
                Me.txtUniqueNo.Clear()
                Me.txtUniqueNo.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the model table for a brand and category. Each row holds the model name, its
    ''' IsCloud flag (0 or 1) and the Manufacturer value that becomes intBindex. The brand is taken
    ''' from the strBrand field, not from strBrandNm, while the category comes from strCategoryNm.
    ''' An unlisted brand or category, or a case with no rows, yields an empty table and an empty
    ''' model list.
    ''' </summary>
    Private Sub Fill_Product(ByVal strBrandNm As String, ByVal strCategoryNm As String)
        Try
            Dt_ProductName = New DataTable
            Dt_ProductName.Columns.Add("name", GetType(String))
            Dt_ProductName.Columns.Add("IsCloud", GetType(Short))
            Dt_ProductName.Columns.Add("Manufacture", GetType(ModDev.Manufacturer))

            If strBrand = "CalviTra" Then
                With Dt_ProductName.Rows
                    Select Case strCategoryNm
                        Case "Finger"
                            .Add("SY-10", 0, ModDev.Manufacturer.Sylvia)
                            .Add("SY-150", 0, ModDev.Manufacturer.SmackBio)
                            .Add("SY-200W", 0, ModDev.Manufacturer.SmackBio)
                        Case "Face"
                            .Add("SY-DF200T-MR", 0, ModDev.Manufacturer.Fcard)
                            .Add("SY-DF200T", 0, ModDev.Manufacturer.Fcard)
                        Case "Face & Finger"
                            .Add("SY-300F", 0, ModDev.Manufacturer.SmackBio)
                            .Add("SY-1000F", 0, ModDev.Manufacturer.SmackBio)
                    End Select
                End With
            ElseIf strBrand = "ZKteco" Then
                With Dt_ProductName.Rows
                    Select Case strCategoryNm
                        Case "Finger"
                            .Add("F19", 0, ModDev.Manufacturer.ZKteco)
                            .Add("F21 Lite", 0, ModDev.Manufacturer.ZKteco)
                            .Add("F22", 0, ModDev.Manufacturer.ZKteco)
                            .Add("FV18", 0, ModDev.Manufacturer.ZKteco)
                            .Add("IN02-A", 0, ModDev.Manufacturer.ZKteco)
                            .Add("K40-Pro", 0, ModDev.Manufacturer.ZKteco)
                            .Add("MA300", 0, ModDev.Manufacturer.ZKteco)
                            .Add("SF100", 0, ModDev.Manufacturer.ZKteco)
                            .Add("SF300", 0, ModDev.Manufacturer.ZKteco)
                            .Add("TF1700", 0, ModDev.Manufacturer.ZKteco)
                        Case "Face"
                            .Add("VF780", 0, ModDev.Manufacturer.ZKteco)
                        Case "Face & Finger"
                            .Add("MB30", 0, ModDev.Manufacturer.ZKteco)
                            .Add("MB360", 0, ModDev.Manufacturer.ZKteco)
                            .Add("P160", 0, ModDev.Manufacturer.ZKteco)
                            .Add("PA10", 0, ModDev.Manufacturer.ZKteco)
                            .Add("PFace202", 0, ModDev.Manufacturer.ZKteco)
                            .Add("SFace900", 0, ModDev.Manufacturer.ZKteco)
                            .Add("SilkBio100-TC", 0, ModDev.Manufacturer.ZKteco)
                            .Add("uFace 402", 0, ModDev.Manufacturer.ZKteco)
                        Case "Palm & Finger"
                            .Add("P160", 0, ModDev.Manufacturer.ZKteco)
                            .Add("PA10", 0, ModDev.Manufacturer.ZKteco)
                    End Select
                End With
            ElseIf strBrand = "Secureye" Then
                With Dt_ProductName.Rows
                    Select Case strCategoryNm
                        Case "Finger"
                            .Add("S-B20", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-B30", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-B40", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-B70", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-B75", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-B80", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-B90", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-B100", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-B250", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-B300", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-B7C", 0, ModDev.Manufacturer.Sylvia)
                        Case "Face & Finger"
                            .Add("S-3GB60", 0, ModDev.Manufacturer.Witeasy)
                            .Add("S-3GFB4K", 1, ModDev.Manufacturer.SmackBio)
                            .Add("S-B25CB", 1, ModDev.Manufacturer.SmackBio)
                            .Add("S-B251CB", 1, ModDev.Manufacturer.SmackBio)
                            .Add("S-BC60", 1, ModDev.Manufacturer.SmackBio)
                            .Add("S-FB4K", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-FB5K", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-FB6K", 1, ModDev.Manufacturer.SmackBio)
                            .Add("S-FB8K", 0, ModDev.Manufacturer.SmackBio)
                            .Add("S-FB9K", 0, ModDev.Manufacturer.SmackBio)
                            .Add("SC-FB4K", 1, ModDev.Manufacturer.SmackBio)
                            .Add("SC-FB8K", 1, ModDev.Manufacturer.SmackBio)
                            .Add("SC-FB9K", 1, ModDev.Manufacturer.SmackBio)
                        Case "Finger & Picture"
                            .Add("S-B500", 0, ModDev.Manufacturer.SmackBio)
                        Case "Palm & Finger"
                            .Add("S-B20CB", 0, ModDev.Manufacturer.SmackBio)
                    End Select
                End With
            ElseIf strBrand = "Realtime" Then
                With Dt_ProductName.Rows
                    Select Case strCategoryNm
                        Case "Finger"
                            .Add("C121-TA", 0, ModDev.Manufacturer.Realtime)
                            .Add("RS9", 0, ModDev.Manufacturer.Realtime)
                            .Add("RS10", 0, ModDev.Manufacturer.Realtime)
                            .Add("RS20", 0, ModDev.Manufacturer.Realtime)
                            .Add("T6", 0, ModDev.Manufacturer.SmackBio)
                            .Add("T16", 0, ModDev.Manufacturer.Realtime)
                            .Add("T16W", 0, ModDev.Manufacturer.Realtime)
                            .Add("T28", 0, ModDev.Manufacturer.Realtime)
                            .Add("T52", 0, ModDev.Manufacturer.Realtime)
                            .Add("T60", 0, ModDev.Manufacturer.Realtime)
                            .Add("T61N", 0, ModDev.Manufacturer.Realtime)
                            .Add("T62", 0, ModDev.Manufacturer.Realtime)
                        Case "Face & Finger"
                            .Add("RS850", 0, ModDev.Manufacturer.SmackBio)
                            .Add("T52F", 0, ModDev.Manufacturer.SmackBio)
                            .Add("T304F", 0, ModDev.Manufacturer.SmackBio)
                            .Add("T501F", 0, ModDev.Manufacturer.SmackBio)
                        Case "Finger & Picture"
                        Case "Palm & Finger"
                    End Select
                End With
            ElseIf strBrand = "TimeWatch" Then
                With Dt_ProductName.Rows
                    Select Case strCategoryNm
                        Case "Finger"
                            .Add("BIO-1AC", 0, ModDev.Manufacturer.Witeasy)
                        Case "Face & Finger"
                            .Add("ATF305", 0, ModDev.Manufacturer.Witeasy)
                            .Add("ATF-686", 0, ModDev.Manufacturer.Witeasy)
                        Case "Finger & Picture"
                        Case "Palm & Finger"
                    End Select
                End With
            End If
            ' In NEW mode the first model is preselected, which runs the model handler and sets
            ' intIsCloud and intBindex.
            With cbo_product
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = CType(Dt_ProductName, DataTable)
                If strMode.ToUpper = "NEW" And .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the categories allowed for the brand in strBrand; a brand without a case gets an empty
    ''' category list and so an empty model list. Category texts must match Fill_Product's Case
    ''' labels exactly, and a category listed here without a matching label there yields no models.
    ''' </summary>
    Private Sub Fill_Category(ByVal strBrandNm As String)
        Try
            Dt_DevCategoury = New DataTable
            Dt_DevCategoury.Columns.Add("name", GetType(String))
            With Dt_DevCategoury.Rows
                Select Case strBrand
                    Case "CalviTra"
                        .Add("Finger")
                        .Add("Face")
                        .Add("Face & Finger")
                    Case "ZKteco"
                        .Add("Finger")
                        .Add("Face")
                        .Add("Face & Finger")
                        .Add("Palm & Finger")
                    Case "Secureye"
                        .Add("Finger")
                        .Add("Face & Finger")
                        .Add("Finger & Camera")
                        .Add("Face & Camera")
                        .Add("Face, Finger & Camera")
                        .Add("Palm & Finger")
                    Case "Realtime"
                        .Add("Finger")
                    Case "TimeWatch"
                        .Add("Finger")
                        .Add("Face")
                        .Add("Face & Finger")
                        .Add("Palm & Finger")
                End Select
            End With

            Dt_DevCategoury.AcceptChanges()
            With cboCategory
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = CType(Dt_DevCategoury, DataTable)
                If strMode.ToUpper = "NEW" And .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


End Class
