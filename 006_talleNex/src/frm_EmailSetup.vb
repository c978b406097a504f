''' <summary>
''' A Windows Forms dialog that creates, edits or displays one email-sending setup: an SMTP server,
''' or Outlook 2007 or Outlook 2010. The constructor stores the mode, the header text, the record id
''' and the selected record. The Load handler turns the mode into the blnNew and blnEdit flags and,
''' for MODIFY and VIEW, copies the record into the controls. Save runs CheckControl first, asks for
''' confirmation, then calls AddEmail or UpdateEmail. Each of those builds one row in the master
''' dataset and sends it through BCLCommonMaster. Failures are reported to the user and logged with
''' the password column masked.
''' </summary>
Public Class frm_EmailSetup
    ''' <summary>
    ''' Set together with blnEdit in the Load handler from strMode; btn_Save_Click uses them to
    ''' choose between insert and update.
    ''' </summary>
    Private blnNew As Boolean
    Private blnEdit As Boolean
    Private objDevice As BCLWorkforce.BCLDevice
    Private strMode As String
    Private _strType As String
    Private str_template As String
    Private str_Fields As String
    Private str_Password As String
    Private strDatabaseType As String
    Private objDataSet As DataSet
    Private DtSelectedRecord As DataTable
    Private DtResult As DataTable
    Private Dt_GridData As DataTable
    Private Dt_Sample As DataTable
    Private Dt_Format As DataTable

    Private _frmHeadder As String

    Private intAllowanceGroupId As Integer
    Private intRowCheck As Integer
    ''' <summary>
    ''' Record id written into the "id" column on insert and update; it comes from the constructor,
    ''' and for new records it is replaced in CheckControl.
    ''' </summary>
    Private intEmailConfiq As Integer
    Private intallowanceGP As Integer
    Private i As Integer
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' CallType becomes strMode ("NEW", "MODIFY" or "VIEW", compared case-insensitively in Load).
    ''' Dt_Selected_Record supplies the values shown in MODIFY and VIEW. An omitted intMst_Id is
    ''' Nothing, which for an Integer is 0. strDbtype is passed to every BCLCommonMaster call.
    ''' </summary>
    Sub New(ByVal CallType As String, ByVal strType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = Nothing, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strMode = CallType
        _strType = strType
        _frmHeadder = frmHeaderName
        DtSelectedRecord = Dt_Selected_Record
        strDatabaseType = strDbtype
        intEmailConfiq = intMst_Id ' assign mst_id
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()

    End Sub
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ' Validation runs before any prompt; when it fails the handler leaves silently,
            ' because CheckControl has already shown its own message.
            If CheckControl() = False Then Exit Sub
            ' If strMode was none of the three known modes, both flags stay False and Save does
            ' nothing after validation.
            If blnNew = True Then
                If (System.Windows.Forms.MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question)) = Windows.Forms.DialogResult.Yes Then
                    ' AddEmail returns False after showing and logging its own error, so a failed
                    ' insert shows two messages: the exception and then "Error Saving !".
                    If AddEmail() Then
                        System.Windows.Forms.MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error Saving !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            ElseIf blnEdit = True Then
                If (System.Windows.Forms.MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question)) = Windows.Forms.DialogResult.Yes Then
                    If UpdateEmail() Then
                        System.Windows.Forms.MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only the host name box depends on the sender type; the other fields stay editable for every
    ''' sender.
    ''' </summary>
    Sub EnableDisableSMTP(ByVal blnValue As Boolean)
        Try
            txt_HostNm.Enabled = blnValue
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, focusing the offending control.
    ''' An Exit Function inside this Boolean function returns the default False, the same as Return
    ''' False.
    ''' </summary>
    Function CheckControl() As Boolean
        Try

            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ' The SMTP server name is required only when the SMTP sender is selected; the Outlook
            ' senders may leave it blank.
            If rdSmtp.Checked Then
                If (txt_HostNm.Text.Trim = String.Empty) Then
                    MessageBox.Show("Please enter SMTP Server Name", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txt_HostNm.Focus()
                    Return False
                End If

            End If

            If (txt_UserNm.Text.Trim = String.Empty) Then
                MessageBox.Show("Please enter User Name", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txt_UserNm.Focus()
                Return False
            End If
            If txt_UserNm.Text.Length > 0 Then
                ' ValidateEmail is given the user name box, so the user name must pass as an email
                ' address.
                If Not ValidateEmail(txt_UserNm, "") Then
                    Exit Function
                End If
            End If
            If (txt_Pwd.Text.Trim = String.Empty) Then
                MessageBox.Show("Please enter Pass Word", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txt_Pwd.Focus()
                Return False
            End If
            ' When IsInvalidField returns False, validation stops and the function returns False.
            If Not (IsInvalidField(txtCpwd, ep, "Please Re-enter Password . !", "Re-enter password is Required")) Then
                Exit Function
            End If

            ' The comparison uses the untrimmed text, so "abc" and "abc " count as different
            ' passwords.
            If txt_Pwd.Text <> txtCpwd.Text Then
                MessageBox.Show("Please Check Password !", "Incorrect Password  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Pwd.Focus()
                Exit Function
            End If

            If (txt_portno.Text.Trim = String.Empty) Then
                MessageBox.Show("Please enter Port number", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txt_portno.Focus()
                Return False
            End If
          
            ' A new record's id is fetched only after every check has passed, on each Save click,
            ' just before AddEmail writes it.
            If blnNew Then
                intEmailConfiq = LoadMaxEmailConfiqID()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
            Return False
        End Try
        Return True
    End Function
    Function LoadMaxEmailConfiqID() As Integer
        ' The table key "EMAILCONFIQ" and the trailing 1 are passed unchanged to the business
        ' layer; the returned id comes straight from GetMaxMasterID.
        Using objEmailConfiq As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMAILCONFIQ", strDatabaseType, 1)
            Try

                Return objEmailConfiq.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                ' Rethrown unchanged so CheckControl's handler reports it and returns False.
                Throw
            End Try
        End Using

    End Function
    ''' <summary>
    ''' Maps the checked radio button to the sender code stored in the "sender" column, which
    ''' Fill_Data maps back. With no button checked, no branch returns, and the function gives back
    ''' Nothing.
    ''' </summary>
    Function getSender() As String
        Try
            If rdSmtp.Checked Then
                Return "SMTP"
            ElseIf rdOutlook2010.Checked Then
                Return "OUTLOOK2010"
            ElseIf rdOutlook2007.Checked Then
                Return "OUTLOOK2007"
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Function
    Function AddEmail() As Boolean
        Try

            Using objEmailConfiq As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMAILCONFIQ", strDatabaseType, 1)
                ' GetNewMasterDS supplies the "Master_info" table, so the new row gets that
                ' table's column layout.
                objDataSet = objEmailConfiq.GetNewMasterDS
                Dim dr As DataRow
                dr = objDataSet.Tables("Master_info").NewRow
                dr("id") = intEmailConfiq
                dr("sender") = getSender()
                ' Any format text other than "Plain" is stored as "H"; for example, "HTML" becomes
                ' "H".
                If cbo_Format.Text = "Plain" Then
                    dr("mformat") = "P"
                Else
                    dr("mformat") = "H"
                End If
                ' The host and from-address columns are always written blank; only smtp_server
                ' holds the server name.
                dr("host") = ""
                ' On insert the text is stored untrimmed, unlike UpdateEmail, which trims each
                ' value.
                dr("username") = txt_UserNm.Text
                dr("password") = txt_Pwd.Text
                dr("fromAdress") = ""
                dr("smtp_server") = txt_HostNm.Text
                dr("smtp_port") = txt_portno.Text

                If chkMakeThisDefault.Checked Then
                    dr("is_default") = "YES"
                Else
                    dr("is_default") = "NO"

                End If
                objDataSet.Tables("Master_info").Rows.Add(dr)
                If objEmailConfiq.AddMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert Email Setup Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            ' The logged table goes through MaskPassword, so the entered password is written to
            ' the log as "****". When the dataset was never obtained, Nothing is logged instead.
            Transaction_log(intEmailConfiq, strMode, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, MaskPassword(objDataSet.Tables("Master_info"))), Nothing, Nothing, strDatabaseType)
            ' Leaves with the function's default False, which makes btn_Save_Click show its "Error
            ' Saving !" message.
            Exit Function
        End Try
    End Function
    Function UpdateEmail() As Boolean
        Try


            Using objEmailConfiq As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMAILCONFIQ", strDatabaseType, 1)
                ' The update also starts from a fresh, empty master dataset; the row is matched to
                ' the stored record only through the "id" value in intEmailConfiq.
                objDataSet = objEmailConfiq.GetNewMasterDS
                Dim dr As DataRow
                dr = objDataSet.Tables("Master_info").NewRow

                dr("id") = intEmailConfiq

                dr("sender") = getSender()

                If cbo_Format.Text = "Plain" Then
                    dr("mformat") = "P"
                Else
                    dr("mformat") = "H"

                End If
                dr("host") = ""
                dr("username") = txt_UserNm.Text.Trim
                dr("password") = txt_Pwd.Text.Trim
                dr("fromAdress") = ""
                dr("smtp_server") = txt_HostNm.Text.Trim
                dr("smtp_port") = txt_portno.Text.Trim
                ' The row is added before is_default is set. This still works because dr refers to
                ' the same row object that is now in the table.
                objDataSet.Tables("Master_info").Rows.Add(dr)
                If chkMakeThisDefault.Checked Then
                    dr("is_default") = "YES"
                Else
                    dr("is_default") = "NO"

                End If
                If objEmailConfiq.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update Email Setup Failed")

                End If
                Return True
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            ' Both the new values and the originally selected record are logged, each with its
            ' password column masked.
            Transaction_log(intEmailConfiq, strMode, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, MaskPassword(objDataSet.Tables("Master_info"))), MaskPassword(DtSelectedRecord), Nothing, strDatabaseType)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Returns the input unchanged when it is Nothing or has no "password" column. Otherwise it
    ''' returns a copy with every password replaced, so the caller's table keeps its real values.
    ''' </summary>
    Private Function MaskPassword(ByVal dtSource As DataTable) As DataTable
        If dtSource Is Nothing OrElse Not dtSource.Columns.Contains("password") Then Return dtSource
        Dim dtCopy As DataTable = dtSource.Copy()
        For Each drCopy As DataRow In dtCopy.Rows
            drCopy("password") = "****"
        Next
        Return dtCopy
    End Function
    Private Sub Fill_Data()
        Try
            ' Only the first row is read. An empty table leaves the controls at their defaults,
            ' and a missing table raises an exception that ShowErrorMessage reports.
            If (DtSelectedRecord.Rows.Count > 0) Then
                txt_HostNm.Text = Trim(DtSelectedRecord.Rows(0).Item("smtp_server"))
                txt_portno.Text = Trim(DtSelectedRecord.Rows(0).Item("smtp_port"))
                txt_Pwd.Text = Trim(DtSelectedRecord.Rows(0).Item("password"))
                ' The confirmation box gets the same stored password, so an unchanged record
                ' passes the match check in CheckControl.
                txtCpwd.Text = Trim(DtSelectedRecord.Rows(0).Item("password"))
                txt_UserNm.Text = Trim(DtSelectedRecord.Rows(0).Item("username"))
                '---- loading Format
                If DtSelectedRecord.Rows(0).Item("mformat").ToString = "P" Then
                    cbo_Format.Text = "Plain"
                Else
                    cbo_Format.Text = "HTML"

                End If
                If DtSelectedRecord.Rows(0).Item("is_default").ToString.ToUpper.Equals("YES") Then
                    chkMakeThisDefault.Checked = True
                Else
                    chkMakeThisDefault.Checked = False

                End If

                ' Sender codes are compared in upper case, so "smtp" also matches. An unknown code
                ' leaves every radio button as it was.
                If DtSelectedRecord.Rows(0).Item("sender").ToString.ToUpper = "SMTP" Then
                    rdSmtp.Checked = True
                ElseIf (DtSelectedRecord.Rows(0).Item("sender").ToString.ToUpper = "OUTLOOK2007") Then
                    rdOutlook2007.Checked = True
                ElseIf (DtSelectedRecord.Rows(0).Item("sender").ToString.ToUpper = "OUTLOOK2010") Then
                    rdOutlook2010.Checked = True
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
      
    End Sub
    Private Sub FillCombo()
        Try
            Dt_Format = New DataTable()
            Dt_Format.Columns.Add("Format")
            ' Row order fixes the choices: index 0 is Plain, so new records default to the plain
            ' format.
            Dt_Format.Rows.Add(New Object() {"Plain"})
            Dt_Format.Rows.Add(New Object() {"HTML"})

            cbo_Format.LoadingType = CustomComboBox.CaricamentoCombo.Manual
            cbo_Format.SourceDataString = New String(0) {"Format"}
            cbo_Format.SourceDataTable = Dt_Format
            ' Exceptions while filling the combo box are swallowed without any message.
            cbo_Format.SelectedIndex = 0

        Catch ex As Exception

        End Try
    End Sub
    Private Sub frm_EmailSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' FillCombo runs before Fill_Data, so the format list exists when Fill_Data sets the
            ' combo text.
            lbl_Header.Text = Me._frmHeadder
            Apply_theme(Me)
            FillCombo()
            If (strMode.ToUpper = "NEW") Then
                blnNew = True
                blnEdit = False
                ' Checking the SMTP button raises its CheckedChanged handler, which enables the
                ' host name box.
                Me.rdSmtp.Checked = True
                Me.chkMakeThisDefault.Enabled = True
            ElseIf (strMode.ToUpper = "MODIFY") Then
                blnNew = False
                blnEdit = True
                Fill_Data()
                Me.chkMakeThisDefault.Enabled = True
            ElseIf (strMode.ToUpper = "VIEW") Then
                blnNew = False
                blnEdit = True
                Fill_Data()
                ' Enable_False runs first; the lines after it then adjust single controls. The
                ' password box is left enabled but read-only, and the confirmation box and its
                ' label are hidden.
                Enable_False(Me)
                chkMakeThisDefault.Enabled = False
                txt_Pwd.Enabled = True
                txtCpwd.Visible = False
                lblCPass.Visible = False
                txt_Pwd.ReadOnly = True
                btn_Save.Enabled = False
                cbo_Format.Enabled = False
                ' The port and format controls are given new positions while the confirmation
                ' field is hidden.
                txt_portno.Location = New Point(122, 206)
                lblPortNo.Location = New Point(11, 209)
                lblformate.Location = New Point(11, 237)
                cbo_Format.Location = New Point(122, 234)
            End If
            ' The handlers are attached on every load, so the border painting starts only after
            ' the form's first load.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            cbo_Format.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = CType(sender, Control)
        If c.Name = Me.Name Then
            ' The rectangle is drawn one pixel smaller than the form, because DrawRectangle covers
            ' width+1 by height+1 pixels and the bottom and right edges would otherwise be
            ' clipped.
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        ' A full garbage collection is forced on every paint of the form.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' This redraws the whole form on resize so the border is repainted at the new edges; it calls
    ''' the base Control.Invalidate that this method's name hides.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()

    End Sub
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Releasing the mouse capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat
    ''' a press on the header panel or label as a press on the title bar. This lets the user drag
    ''' the borderless form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the button becomes checked and when it becomes unchecked.
    ''' This handler passes the same fixed value in both cases.
    ''' </summary>
    Private Sub rdSmtp_CheckedChanged(sender As Object, e As EventArgs) Handles rdSmtp.CheckedChanged
        Try
            EnableDisableSMTP(True)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting an Outlook sender disables the host name box, since CheckControl requires it only
    ''' for SMTP.
    ''' </summary>
    Private Sub rdOutlook2007_CheckedChanged(sender As Object, e As EventArgs) Handles rdOutlook2007.CheckedChanged
        Try
            EnableDisableSMTP(False)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handled the same way as Outlook 2007; the two Outlook options differ only in the sender code
    ''' that getSender stores.
    ''' </summary>
    Private Sub rdOutlook2010_CheckedChanged(sender As Object, e As EventArgs) Handles rdOutlook2010.CheckedChanged
        Try
            EnableDisableSMTP(False)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
