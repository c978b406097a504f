Imports System.Data.SqlClient
Imports BCLWorkforce
Imports System.Drawing.Drawing2D
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Public Class frmUserMst
    Dim strCallType As String                   ' To Store Calling Mode
    Dim strFormName As String                   ' To Store Form Name
    Dim strLogType As String
    Dim strLogNm As String
    Dim strLogPwd As String
    Dim strLogCpwd As String
    Dim strTagType As String
    Dim strtag As String
    ''' <summary>
    ''' Path of the image file picked through the link label, or empty. btnSave_Click saves the
    ''' picture with Save_Image only when this is non-empty.
    ''' </summary>
    Dim strFile As String
    ''' <summary>
    ''' Database kind passed to every BCLUser, BCLCommonMaster and image helper call. It defaults to
    ''' "SQL" in both constructors.
    ''' </summary>
    Dim strDatabaseType As String
    Dim blnNew As Boolean                       ' To Check Form Status For New Command Button
    Dim blnEdit As Boolean                      ' To Check Form Status For Modify Command Button
    ''' <summary>
    ''' Id of the user row being edited, or of the next new user. Fill_Data overwrites it from the
    ''' record's "id" column, and Add_User fetches it again just before the insert. Id 1 is kept
    ''' active and its active checkbox is hidden.
    ''' </summary>
    Dim intMaxMstId As Integer
    Dim intempid As Integer
    Dim intisactive As Integer
    ''' <summary>
    ''' Employee linked to this user. It is set from the edited record or from the employee picker,
    ''' and reset to 0 on insert unless chkisexisting is checked.
    ''' </summary>
    Dim intemployeeid As Integer
    ''' <summary>
    ''' Selected user record for MODIFY and VIEW. Its first row supplies the field values, and its
    ''' stored password is restored when cbChange is unchecked.
    ''' </summary>
    Dim Dt_User As New DataTable
    Dim Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' Employee record passed to the second constructor. FilertUserEmployee uses it to prefill a
    ''' new user.
    ''' </summary>
    Dim Dt_User_Record As New DataTable
    Dim objDataSet As DataSet
    Dim myext As String = ".gif|.jpg|.jpeg|.bmp|.wmf|.png"
    Dim OpenFileDialog1 As New OpenFileDialog
    Private picinf As IO.FileInfo
    ''' <summary>
    ''' Photo bytes taken from that employee record. On insert they are stored as the user photo
    ''' when no file was picked.
    ''' </summary>
    Dim imagedataExisting() As Byte

    ' To Move Form Using Label.
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Win32 calls used to start a window drag from the header, since the form is moved through its
    ''' label and panel.
    ''' </summary>
    Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Auto Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which returns the Boolean default
    ''' False. IsInvalidField marks an empty field through the ep error provider. Mobile and email
    ''' lists are only parsed when they are non-empty. The duplicate login-name lookup runs last, so
    ''' it is reached only when every other check has passed.
    ''' </summary>
    Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

        If IsInvalidField(cboUserType, ep, "Please select user type Name !", "User type is Required") = False Then Exit Function
        If IsInvalidField(txtLogNm, ep, "Please enter user name . !", "User Name is Required") = False Then Exit Function
        If IsInvalidField(txtPwd, ep, "Please enter password . !", "Password is Required") = False Then Exit Function
        If IsInvalidField(txtemail, ep, "Email Id is Required !", "Require!") = False Then Exit Function

        If txtMobno.Text.Trim().Length > 0 AndAlso ValidMultiMobileNo(txtMobno.Text.Trim()) = False Then Exit Function
        If txtemail.Text.Trim().Length > 0 AndAlso ValidMultiEmail(txtemail.Text.Trim()) = False Then Exit Function
        If blnNew Then
            If IsInvalidField(txtCpwd, ep, "Please Re-enter Password . !", "Re-enter password is Required") = False Then Exit Function
            ' String.Compare reports -1 when its first argument sorts before the second. Testing
            ' both argument orders rejects the entry whichever of the two differing strings sorts
            ' first.
            If String.Compare(txtPwd.Text, txtCpwd.Text) = -1 Or (String.Compare(txtCpwd.Text, txtPwd.Text) = -1) Then Call MessageBox.Show("Please Check Password !", "Incorrect Password  ", MessageBoxButtons.OK, MessageBoxIcon.Error) : txtPwd.Focus() : Exit Function
        End If
        ' When the password is being changed, the new password box (txtCpwd) and the confirm box
        ' (txtRenter) must both be filled. Their trimmed texts must also match.
        If cbChange.Checked = True Then
            If txtCpwd.Text.Trim() = "" Or txtRenter.Text.Trim() = "" Then Call MessageBox.Show("Please Enter password !", "Required", MessageBoxButtons.OK, MessageBoxIcon.Error) : txtCpwd.Focus() : Exit Function
            If String.Compare(txtCpwd.Text.Trim(), txtRenter.Text.Trim()) = -1 Or (String.Compare(txtRenter.Text.Trim(), txtCpwd.Text.Trim()) = -1) Then Call MessageBox.Show("Confirm password does not match with New Password !", "Incorrect Password  ", MessageBoxButtons.OK, MessageBoxIcon.Error) : txtCpwd.Focus() : Exit Function
        End If

        ' A true result means BCLUser reports the login name as already used, so the form
        ' refocuses the name box and CheckControl returns False.
        If IsAlreadyExistCommonMaster(txtLogNm.Text.Trim(), intMaxMstId) = True Then
            Call MessageBox.Show("Please Check " + strTagType + " Name !", "" + strTagType + " Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLogNm.Focus()
        Else
            Return True
        End If
        Return False
    End Function
    Public Function ValidMultiEmail(ByVal strEmail As String) As Boolean

        Dim strArr() As String
        Dim strWordArr As String

        Try

            If strEmail.Length = 0 Then
                Exit Function
            End If

            strArr = strEmail.Split(";")

            If strArr.Length = 0 Then
                Exit Function
            End If

            For Each strWordArr In strArr
                If ValidateMultiEmail(strWordArr.Trim()) = False Then
                    Return False
                End If
            Next
        Catch ex As Exception
            Call MsgBox(ex.Message)
        End Try

        Return True

    End Function
    ''' <summary>
    ''' Works like ValidMultiEmail but splits on commas and checks each trimmed number with
    ''' ValidateMultiMobileNo. For example, "98..., 97..." yields two numbers that must both pass.
    ''' </summary>
    Public Function ValidMultiMobileNo(ByVal strMobileNo As String) As Boolean

        Dim strArr() As String
        Dim strWordArr As String

        Try

            If strMobileNo.Length = 0 Then
                Exit Function
            End If

            strArr = strMobileNo.Split(",")

            If strArr.Length = 0 Then
                Exit Function
            End If

            For Each strWordArr In strArr
                If ValidateMultiMobileNo(strWordArr.Trim()) = False Then
                    Return False
                End If
            Next
        Catch ex As Exception
            Call MsgBox(ex.Message)
        End Try

        Return True

    End Function
    ''' <summary>
    ''' Asks BCLUser.IsAlreadyUser with the trimmed login name and intMaxMstId as text. The BCLUser
    ''' instance is disposed when the Using block ends.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using BClass As New BCLUser(G_ConString, strDatabaseType)
            Return BClass.IsAlreadyUser(txtLogNm.Text.Trim(), intMaxMstId.ToString, strDatabaseType)
        End Using
    End Function
    Private Sub frmUserMst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = strFormName
            strFile = ""
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            ' Only the call types NEW, MODIFY and VIEW, in any letter case, configure the form. In
            ' each mode the mobile, email and active rows are repositioned to close the gap left
            ' by the password boxes that mode hides.
            If strCallType.ToUpper() = "NEW" Then
                blnNew = True
                blnEdit = False
                cbChange.Visible = False
                chkisactive.Visible = False
                txtRenter.Visible = False
                lblRPsw.Visible = False
                lblRed4.Visible = False
                ' In NEW mode the form is cleared first, then the next id is fetched, "USER" is
                ' set as the default type, and any employee record passed in is copied into the
                ' fields.
                Clear_Control(Me)
                intMaxMstId = LoadMaxEmpID()
                cboUserType.Text = "USER"

                cboUserType.Focus()
                FilertUserEmployee()
                txtMobno.Location = New Point(160, 175)
                txtemail.Location = New Point(160, 200)
                lblemail.Location = New Point(51, 200)
                LBLMOB.Location = New Point(51, 175)
            ElseIf strCallType.ToUpper() = "MODIFY" Then
                cbChange.Visible = True
                pic_EmpImage.Visible = True
                LinkLbl_EMPImage.Visible = True
                txtCpwd.Visible = False
                lblCPass.Visible = False
                txtRenter.Visible = False
                lblRPsw.Visible = False
                lblRed3.Visible = False
                lblRed4.Visible = False
                ' Fill_Data runs before the id-1 test below, because it loads intMaxMstId from the
                ' record.
                Call Fill_Data()
                blnNew = False
                blnEdit = True
                cboUserType.Focus()
                txtPwd.ReadOnly = True
                chkisexisting.Visible = False
                txtMobno.Location = New Point(160, 160)
                txtemail.Location = New Point(160, 185)
                lblemail.Location = New Point(51, 185)
                LBLMOB.Location = New Point(51, 160)
                chkisactive.Location = New Point(160, 210)
                ' Id 1 cannot be deactivated here, and Update_User also forces is_active to 1 for
                ' it.
                If intMaxMstId = 1 Then
                    chkisactive.Visible = False
                Else
                    chkisactive.Visible = True
                End If

            ElseIf strCallType.ToUpper() = "VIEW" Then
                Fill_Data()
                cbChange.Visible = False
                pic_EmpImage.Visible = True
                LinkLbl_EMPImage.Visible = False
                txtRenter.Visible = False
                lblRPsw.Visible = False
                txtCpwd.Visible = False
                lblCPass.Visible = False
                btnSave.Enabled = False
                lblRed3.Visible = False
                lblRed4.Visible = False
                ' Enable_False disables the whole form, so VIEW then re-enables txtPwd as
                ' read-only, which keeps the password box enabled while preventing edits.
                Enable_False(Me)
                cboUserType.Enabled = False
                txtPwd.Enabled = True
                txtPwd.ReadOnly = True
                txtMobno.Location = New Point(160, 145)
                txtemail.Location = New Point(160, 170)
                lblemail.Location = New Point(51, 170)
                LBLMOB.Location = New Point(51, 145)
                chkisactive.Location = New Point(160, 193)
                chkisexisting.Visible = False
                chkisactive.Enabled = False
            End If

            ' Paint draws the border, and Resize repaints the whole form so the border follows its
            ' new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the first row of Dt_User into the controls. The stored password is decrypted so
    ''' txtPwd shows plain text. is_active is compared with "1" to set the checkbox, and the photo
    ''' is loaded under the key "User_Photo" for the record's id.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_User.Rows.Count > 0 Then
                ' Filling Text Boxes
                intMaxMstId = Dt_User.Rows(0).Item("id")
                cboUserType.Text = Dt_User.Rows(0).Item("login_type")
                txtLogNm.Text = Dt_User.Rows(0).Item("login_name")
                txtPwd.Text = DecryptString(Dt_User.Rows(0).Item("user_password"))
                txtMobno.Text = Dt_User.Rows(0).Item("mobile_no").ToString.Trim()
                txtemail.Text = Dt_User.Rows(0).Item("user_emailid").ToString.Trim()
                intemployeeid = Dt_User.Rows(0).Item("emp_id")
                If Dt_User.Rows(0).Item("is_active") = "1" Then
                    chkisactive.Checked = True
                Else
                    chkisactive.Checked = False
                End If
                pic_EmpImage.Image = Fill_Image("User_Photo", intMaxMstId, strDatabaseType)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Gets the next user id from BCLUser.GetMaxUserId. A failure is shown to the user and then
    ''' rethrown, so callers such as Add_User handle it in their own Catch.
    ''' </summary>
    Public Function LoadMaxEmpID() As Integer
        Using BClass As New BCLUser(G_ConString, strDatabaseType)
            Try
                LoadMaxEmpID = BClass.GetMaxUserId(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString())
                Throw
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Constructor for NEW, MODIFY and VIEW. It takes the call type, the selected user record, the
    ''' user id and the database type, and stores them before the designer builds the controls.
    ''' </summary>
    Public Sub New(ByVal CallType As String, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal intMst_Id As Integer = 0, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        intMaxMstId = intMst_Id
        strDatabaseType = strDbtype
        Dt_User = Dt_Selected_Record
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Constructor for creating a user from an employee. The employee record is kept in
    ''' Dt_User_Record for FilertUserEmployee, and the id goes to intempid.
    ''' </summary>
    Public Sub New(Optional ByVal Dt_Filter_Record As DataTable = Nothing, Optional ByVal int_Id As Integer = 0, Optional ByVal CallType As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        intempid = int_Id
        Dt_User_Record = Dt_Filter_Record
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Prefills login name, mobile and email from the first employee row and decodes its img_data
    ''' bytes into the picture box. The bytes stay in imagedataExisting so btnSave_Click can store
    ''' them as the user photo.
    ''' </summary>
    Sub FilertUserEmployee()
        Try
            If Dt_User_Record IsNot Nothing AndAlso Dt_User_Record.Rows.Count > 0 Then
                txtLogNm.Text = Dt_User_Record.Rows(0).Item("login_name")
                txtMobno.Text = Dt_User_Record.Rows(0).Item("res_mobile_no")
                txtemail.Text = Dt_User_Record.Rows(0).Item("email")
                imagedataExisting = Dt_User_Record.Rows(0).Item("img_data")
                If imagedataExisting.Length > 0 Then
                    Using stream As New MemoryStream(imagedataExisting, 0, imagedataExisting.Length)
                        stream.Write(imagedataExisting, 0, imagedataExisting.Length)
                        ' Write advances the stream to its end, so Position is reset to 0 so that
                        ' FromStream reads from the first byte.
                        stream.Position = 0
                        Using img As Image = Image.FromStream(stream, True)
                            ' Copying into a new Bitmap keeps the image usable after the stream
                            ' and source image are disposed by the Using blocks.
                            pic_EmpImage.Image = New Bitmap(img)
                        End Using
                    End Using
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one row in the empty "User" table that GetNewUserDS returns and inserts it through
    ''' AddUser. The outcome is logged as Success or Failed. A False result from AddUser, or any
    ''' exception, leaves the function's return value at False after the error is shown.
    ''' </summary>
    Public Function Add_User() As Boolean
        Try
            Using objBCLEmployee As New BCLUser(G_ConString, strDatabaseType)
                objDataSet = objBCLEmployee.GetNewUserDS()
                Dim objRowEmployee As DataRow
                objRowEmployee = objDataSet.Tables("User").NewRow()
                ' The id is fetched again at insert time instead of reusing the value from form
                ' load.
                intMaxMstId = LoadMaxEmpID()
                If chkisactive.Checked = True Then
                    intisactive = 1
                Else
                    intisactive = 0
                End If
                If chkisexisting.Checked = False Then
                    intemployeeid = 0
                End If
                ' "Admin" in any letter case gives tag_type "A", and every other user type gives
                ' "U".
                If cboUserType.Text.ToUpper() = "Admin".ToUpper() Then
                    strtag = "A"
                Else
                    strtag = "U"
                End If
                objRowEmployee.Item("Id") = intMaxMstId
                objRowEmployee.Item("login_name") = Trim(txtLogNm.Text.Trim())
                ' The password is stored encrypted with EncryptData, while Fill_Data shows it
                ' decrypted with DecryptString.
                objRowEmployee.Item("user_password") = EncryptData(Trim(txtPwd.Text.Trim()))
                objRowEmployee.Item("login_type") = Trim(cboUserType.Text.Trim())
                objRowEmployee.Item("permission_id") = 0
                objRowEmployee.Item("mobile_no") = txtMobno.Text.Trim()
                objRowEmployee.Item("emp_id") = intemployeeid
                objRowEmployee.Item("user_emailid") = txtemail.Text.Trim()
                objRowEmployee.Item("is_active") = intisactive
                objRowEmployee.Item("tag_type") = strtag
                objDataSet.Tables("User").Rows.Add(objRowEmployee)
                If objBCLEmployee.AddUser(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert " + strTagType + " Failed")
                Else
                    Add_User = True
                End If
                Transaction_log(intMaxMstId, strCallType, strBtnName, Me.Name.ToString(), "Success", "", objDataSet.Tables("User"), Nothing, Nothing, strDatabaseType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            Call Transaction_log(intMaxMstId, strCallType, strBtnName, Me.Name.ToString(), "Failed", ex.Message.ToString(), If(objDataSet Is Nothing, Nothing, objDataSet.Tables("User")), Nothing, Nothing, strDatabaseType)
        End Try
    End Function

    ''' <summary>
    ''' Builds a full replacement row for id intMaxMstId and saves it with UpdateUser. The
    ''' transaction log receives both the new row and Dt_User as the earlier state.
    ''' </summary>
    Public Function Update_User() As Boolean
        Try
            If chkisactive.Checked = True Then
                intisactive = 1
            Else
                intisactive = 0
            End If
            If intMaxMstId = 1 Then
                intisactive = 1
            End If

            If cboUserType.Text.ToUpper() = "Admin".ToUpper() Then
                strtag = "A"
            Else
                strtag = "U"
            End If

            Using objBCLEmployee As New BCLUser(G_ConString, strDatabaseType)
                objDataSet = objBCLEmployee.GetNewUserDS()
                Dim objRowEmployee As DataRow
                objRowEmployee = objDataSet.Tables("User").NewRow()
                objRowEmployee.Item("id") = intMaxMstId
                objRowEmployee.Item("login_name") = Trim(txtLogNm.Text.Trim())
                ' With cbChange checked, the new password from txtCpwd is stored. Otherwise the
                ' password still shown in txtPwd is re-encrypted and written back unchanged.
                If cbChange.Checked = True Then
                    objRowEmployee.Item("user_password") = EncryptData(Trim(txtCpwd.Text.Trim()))
                Else
                    objRowEmployee.Item("user_password") = EncryptData(Trim(txtPwd.Text.Trim()))
                End If
                objRowEmployee.Item("login_type") = Trim(cboUserType.Text.Trim())
                objRowEmployee.Item("permission_id") = 0
                objRowEmployee.Item("mobile_no") = txtMobno.Text.Trim()
                objRowEmployee.Item("emp_id") = intemployeeid
                objRowEmployee.Item("user_emailid") = txtemail.Text.Trim()
                objRowEmployee.Item("is_active") = intisactive
                objRowEmployee.Item("tag_type") = strtag
                objDataSet.Tables("User").Rows.Add(objRowEmployee)
                If objBCLEmployee.UpdateUser(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update " + strTagType + " Failed")
                Else
                    Update_User = True
                End If
                Transaction_log(intMaxMstId, strCallType, strBtnName, Me.Name.ToString(), "Success", "", objDataSet.Tables("User"), Dt_User, Nothing, strDatabaseType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            Call Transaction_log(intMaxMstId, strCallType, strBtnName, Me.Name.ToString(), "Failed", ex.Message.ToString(), If(objDataSet Is Nothing, Nothing, objDataSet.Tables("User")), Dt_User, Nothing, strDatabaseType)
        End Try
    End Function
    ''' <summary>
    ''' Save flow: validate first, then confirm, write the user row, write the photo, report and
    ''' close. NEW and MODIFY follow separate paths, and the Exit Sub after the NEW branch keeps the
    ''' edit branch from running.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            If CheckControl() = False Then
                Exit Sub
            End If
            If blnNew = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If Add_User() = True Then
                        ' A picked file takes priority. Otherwise the photo bytes from the chosen
                        ' employee record are stored under the new user id. By this point the user
                        ' row is already saved, so an image error only reaches ShowErrorMessage.
                        If strFile.Length > 0 Then
                            Call Save_Image(strFile, intMaxMstId, "User_Photo", "image for User", strDatabaseType)
                        Else
                            If Not imagedataExisting Is Nothing AndAlso imagedataExisting.Length > 0 Then
                                Using BClass As New BCLCommonMaster(G_ConString, "A", strDatabaseType, 1)
                                    If BClass.AddImage(intMaxMstId, imagedataExisting, "User_Photo", "image for User", strDatabaseType) = False Then
                                        Throw New Exception("Insert Image Failed")
                                    End If
                                End Using
                            End If
                        End If
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
                Exit Sub
            End If
            If blnEdit = True Then
                ' ChkOldPassword checks txtPwd against the stored password. When cbChange is
                ' unchecked, txtPwd still holds the decrypted stored value, so this normally
                ' passes.
                If ChkOldPassword() = True Then
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        If Update_User() = True Then
                            If strFile.Length > 0 Then
                                Call Save_Image(strFile, intMaxMstId, "User_Photo", "image for User", strDatabaseType)
                            End If
                            MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                        Else
                            Call MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                Else
                    Call MessageBox.Show("Please Check Password !", "Old Password Incorrect ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtPwd.Focus() : Exit Sub
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Checking cbChange switches txtPwd to an empty "Old Password" box and shows the new and
    ''' confirm boxes. The lower rows move down by 37 pixels to make room. Unchecking restores the
    ''' decrypted stored password from Dt_User and moves the rows back to the MODIFY layout.
    ''' </summary>
    Private Sub cbChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbChange.Click
        If cbChange.Checked = True Then
            lblpass.Text = "Old Password"
            lblCPass.Text = "New Password"
            lblCPass.Visible = True
            txtCpwd.Visible = True
            txtCpwd.ReadOnly = False
            txtPwd.ReadOnly = False
            txtPwd.Text = ""
            txtRenter.Visible = True

            txtRenter.ReadOnly = False
            lblRPsw.Visible = True
            txtCpwd.Visible = True

            lblRed3.Visible = True
            lblRed4.Visible = True

            txtMobno.Location = New Point(160, 197)
            txtemail.Location = New Point(160, 222)
            lblemail.Location = New Point(51, 222)
            LBLMOB.Location = New Point(51, 197)
            chkisactive.Location = New Point(160, 252)

        Else
            lblpass.Text = "Password"
            lblCPass.Visible = False
            txtCpwd.Visible = False
            txtPwd.Text = DecryptString(Dt_User.Rows(0).Item("user_password"))
            txtPwd.ReadOnly = True
            txtRenter.Visible = False
            lblRPsw.Visible = False
            lblRed3.Visible = False
            lblRed4.Visible = False
            txtMobno.Location = New Point(160, 160)
            txtemail.Location = New Point(160, 185)
            lblemail.Location = New Point(51, 185)
            LBLMOB.Location = New Point(51, 160)
            chkisactive.Location = New Point(160, 210)
        End If

    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub cboUserType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUserType.KeyPress
        ' Enter in the user type box is turned into a Tab, which moves focus to the next control
        ' instead of being handled by the combo box.
        If e.KeyChar = Chr(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
#Region "Set Border "
    ''' <summary>
    ''' Draws a one-pixel blue frame, but only when the form itself raised Paint. Width-1 and
    ''' Height-1 keep the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Ctrl As System.Windows.Forms.Control
        Ctrl = CType(sender, System.Windows.Forms.Control)
        If Ctrl.Name = CType(Me.Name, String) Then
            Using bluePen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(bluePen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Resize handler that repaints the whole form so BorderPaint redraws the frame at the new
    ''' size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ' To Move Form Using Label.
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ' Releasing mouse capture and then sending a non-client button-down on the caption makes
        ' Windows start its normal window drag.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region

    ''' <summary>
    ''' Lets the user pick an image file, rejects files over the size limit, and previews the rest.
    ''' The picture box is cleared first, so a rejected file leaves it empty.
    ''' </summary>
    Private Sub LinkLbl_EMPImage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLbl_EMPImage.LinkClicked
        Try

            OpenFileDialog1.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                pic_EmpImage.Image = Nothing
                Dim fileInf As New IO.FileInfo(OpenFileDialog1.FileName)
                ' The size is rounded to whole kilobytes. For example, 10,700 bytes is 10.45,
                ' which rounds to 10 and passes, while 10,800 bytes is 10.55, which rounds to 11
                ' and is rejected.
                Dim len As Long = CLng(fileInf.Length / 1024)
                If len > 10 Then
                    MessageBox.Show("Image size should be less than 10 KB", "Size Is Too Large", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' The image is read from an in-memory copy of the file's bytes. The chosen path is
                ' kept so Save_Image can store the file after the user row is saved.
                pic_EmpImage.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(OpenFileDialog1.FileName)))
                strFile = OpenFileDialog1.FileName
                pic_EmpImage.BorderStyle = BorderStyle.Fixed3D
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub

    Private Sub txtPwd_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPwd.Leave
    End Sub
    ''' <summary>
    ''' Encrypts the typed password and asks CanPasswordMatch for user type "USER" and intMaxMstId.
    ''' Only a result of -1 counts as a match, and a match also unlocks the new and confirm password
    ''' boxes.
    ''' </summary>
    Private Function ChkOldPassword() As Boolean
        Using BClass As New BCLUser(G_ConString, strDatabaseType)
            If (BClass.CanPasswordMatch("USER", intMaxMstId, EncryptData(txtPwd.Text.Trim()), strDatabaseType) = -1) Then
                txtCpwd.ReadOnly = False
                txtRenter.ReadOnly = False
                Return True
            Else
                Return False
            End If
        End Using
    End Function


    ''' <summary>
    ''' Checking chkisexisting opens the employee picker modally. Its _GetSelectedEmp event delivers
    ''' the chosen record to FunctionGetSelectedEmp, and the picker is disposed once ShowDialog
    ''' returns.
    ''' </summary>
    Private Sub chkisexisting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkisexisting.Click
        If chkisexisting.Checked = True Then
            Dim objfilter As New frmuseremployee(strCallType, strDatabaseType)
            AddHandler objfilter._GetSelectedEmp, AddressOf FunctionGetSelectedEmp
            objfilter.ShowInTaskbar = False
            objfilter.ShowDialog()
            objfilter.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' The parameter shadows the field of the same name, and only the parameter is read. The
    ''' employee id is taken from "employee_id" so the employee's photo can be loaded under the key
    ''' "Employee_Photo". Any exception is swallowed, which leaves the fields filled as far as they
    ''' got.
    ''' </summary>
    Private Sub FunctionGetSelectedEmp(ByVal Dt_User_Record As DataTable)
        Try
            If Dt_User_Record.Rows.Count > 0 Then
                txtLogNm.Text = Dt_User_Record.Rows(0).Item("login_name").ToString()
                txtMobno.Text = Dt_User_Record.Rows(0).Item("res_mobile_no").ToString()
                txtemail.Text = Dt_User_Record.Rows(0).Item("email").ToString()
                intemployeeid = Dt_User_Record.Rows(0).Item("employee_id").ToString()
                pic_EmpImage.Image = Fill_Image("Employee_Photo", intemployeeid, strDatabaseType)
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
