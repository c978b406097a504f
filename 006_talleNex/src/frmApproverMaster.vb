' Edits one user's approver assignments: which approval types (attendance, leave, on duty) the
' user may approve, and whether the role is Normal or Super. The call type given to the
' constructor sets the mode. On load, MODIFY and VIEW fill the controls from the selected rows,
' while NEW relies on a user-pick dialog that reports back through an event to set the name and
' user id. Saving runs validation, then one duplicate check per checked type, a confirmation and
' AddNew. In MODIFY, AddNew first deletes the user's existing rows and then inserts one row per
' checked type.
Imports BCLWorkforce
Public Class frmApproverMaster
#Region "Win API functions and constants"
    ''' <summary>
    ''' Used with ReleaseCapture by the header mouse-down handler so the window can be dragged by
    ''' its header panel.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION = 2
#End Region
#Region "Variables"
    ''' <summary>
    ''' strCallType is compared against "NEW", "MODIFY" and "VIEW" on load. AddNew compares it
    ''' case-insensitively against "MODIFY".
    ''' </summary>
    Private strCallType, strFormHeader, strNewText, _strTag As String
    Private strDatabaseType As String
    Private objDataSet As DataSet

    Private blnNew As Boolean
    Private blnEdit As Boolean
    Private blnDataLoad As Boolean
    Private blnModify As Boolean

    Private intId As Integer
    Private intSno As Integer

    ''' <summary>
    ''' Rows of the record being modified or viewed. FillDataEditMode reads the columns userName,
    ''' Roletype and ApprovelType from it.
    ''' </summary>
    Private Dt_SelectedMaster As New DataTable
    Public Dt_Fill As DataTable
    ''' <summary>
    ''' Running success flag for AddNew. It is set to False if the delete or any single insert
    ''' fails, and the remaining inserts still run.
    ''' </summary>
    Public result As Boolean
    Public Functionreturnvalue As Boolean
    Private Dt_UserInfo As DataTable
    Public dr_Row() As DataRow = Nothing
    ''' <summary>
    ''' User id written into every inserted row and passed to the duplicate checks. It is set by the
    ''' user-pick dialog callback, or by AddNew from intId in MODIFY mode.
    ''' </summary>
    Private intemp_userid As Integer
    Public int_empid As Integer = 0
    ''' <summary>
    ''' Used as the loop counter in FillDataEditMode.
    ''' </summary>
    Public intloop As Integer
#End Region
    ''' <summary>
    ''' Only stores the arguments. The controls are configured later in the Load handler. For MODIFY
    ''' and VIEW, pass Dt_Selected_Record; with the Nothing default, FillDataEditMode throws and the
    ''' error is shown.
    ''' </summary>
    Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intId = intMst_Id
        strDatabaseType = strDbtype
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        ' _strTag holds the same value as strNewText.
        _strTag = strAddText
        InitializeComponent()


    End Sub
#Region "Navigate Controls"



    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Order matters: the form check runs first, then each duplicate check. Any False stops the
        ' save before the confirmation prompt.
        If CheckControl() = False Then
            Exit Sub
        End If
        If CheCkDuplicateForLEAVE() = False Then
            Exit Sub
        End If
        If CheCkDuplicateForATTEN() = False Then
            Exit Sub
        End If
        If CheCkDuplicateForOD() = False Then
            Exit Sub
        End If
        If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The form closes only when AddNew reports success. On failure it stays open so the
            ' user can retry.
            If AddNew() Then
                MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)

                Me.Close()
            End If
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Handler for the pick dialog's _GetSelectedUser event. It takes login_name and id from the
    ''' first row only; an empty table leaves the name and user id unchanged.
    ''' </summary>
    Private Sub FunctionGetSelectedUser(ByVal Dt_User_Record As DataTable)
        Try
            If Dt_User_Record.Rows.Count > 0 Then
                Dim str_user_name As String = Dt_User_Record.Rows(0).Item("login_name")
                intemp_userid = Dt_User_Record.Rows(0).Item("id")
                txtUserName.Text = str_user_name
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub btn_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Select.Click
        ' The dialog is modal, so the callback has run before ShowDialog returns.
        Dim user_Selection As New UserApprover(strCallType, strDatabaseType)
        AddHandler user_Selection._GetSelectedUser, AddressOf FunctionGetSelectedUser
        user_Selection.ShowInTaskbar = False
        user_Selection.ShowDialog()

    End Sub

#End Region

    Private Sub frmApproverMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, gHighLightRowColor, gGridRowColor, gGridRowAltColor)
            txtUserName.ReadOnly = True
            ' The approval-type group is always hidden and disabled in every mode.
            grpApprovaltype.Enabled = False
            grpApprovaltype.Visible = False
            ' A call type other than the three handled here leaves the select button in its
            ' designer state and the controls empty.
            If strCallType = "NEW" Then
                btn_Select.Visible = True
            End If
            If strCallType = "MODIFY" Then
                FillDataEditMode()
                btn_Select.Visible = False
            End If
            If strCallType = "VIEW" Then
                FillDataEditMode()
                btn_Select.Visible = False
                ' VIEW shows the same data as MODIFY but locks the role choice and disables Save.
                rbtnNormal.Enabled = False
                rbtnSuper.Enabled = False
                btnSave.Enabled = False
            End If

            ' These handlers are attached at runtime so the custom border is repainted, including
            ' after each resize.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Holds one row per approval type for the same user. Name and role come from the first row
    ''' only, and any role other than "Super" shows as Normal. Boxes are cleared first, then
    ''' checked from the rows.
    ''' </summary>
    Private Sub FillDataEditMode()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txtUserName.Text = Dt_SelectedMaster.Rows(0).Item("userName")
                If Dt_SelectedMaster.Rows(0).Item("Roletype") = "Super" Then
                    rbtnSuper.Checked = True
                Else
                    rbtnNormal.Checked = True
                End If
                chkAtten.Checked = False
                chkLeaveApproval.Checked = False
                chkOD.Checked = False
                ' Every row is scanned, so a user with rows for "Leave" and "On Duty" ends up with
                ' both boxes checked. Any other ApprovelType value is ignored.
                For intloop = 0 To Dt_SelectedMaster.Rows.Count - 1
                    If Dt_SelectedMaster.Rows(intloop).Item("ApprovelType") = "Attendance" Then
                        chkAtten.Checked = True
                    End If
                    If Dt_SelectedMaster.Rows(intloop).Item("ApprovelType") = "Leave" Then
                        chkLeaveApproval.Checked = True
                    End If
                    If Dt_SelectedMaster.Rows(intloop).Item("ApprovelType") = "On Duty" Then
                        chkOD.Checked = True
                    End If
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Protected Function AddNew() As Boolean
        Try
            result = True
            Dim blnIsUpdate As Boolean = False

            Dim strQry As String
            Dim struser_type, strrole_type, struserName, strApprovalType As String
            ' In MODIFY, the user's existing rows are removed first and then rebuilt from the
            ' checkboxes. Unchecking a type therefore removes it on save.
            If strCallType.ToUpper = "MODIFY" Then
                Using ObjBCLExecuteQry As Object = New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                    intemp_userid = intId

                    struser_type = "U"

                    ' The Access variant wraps the column in CLng so it compares numerically with
                    ' the id.
                    If strDatabaseType.ToUpper = "ACCESS" Then

                        strQry = "delete from  tbl_ApprovelMaster where clng(emp_userid)=" & intId.ToString & " and User_Type='" & struser_type & "'"
                    Else
                        strQry = "delete from  tbl_ApprovelMaster where emp_userid=" & intId.ToString & " and User_Type='" & struser_type & "'"
                    End If

                    ' If the delete reports False, the else branch below skips all inserts and
                    ' returns False.
                    result = ObjBCLExecuteQry.Execute_DML_Qry(strQry, strDatabaseType)
                End Using

            End If
            If result = True Then
                struser_type = "U"

                ' Role codes: Normal is "N" and Super is "S". The user type is always "U".
                If rbtnNormal.Checked = True Then
                    strrole_type = "N"
                End If
                If rbtnSuper.Checked = True Then
                    strrole_type = "S"
                End If
                ' Single quotes are doubled so a name such as O'Neil stays inside the SQL string
                ' literal.
                struserName = txtUserName.Text.Trim.Replace("'", "''")
                ' Each checked box inserts one row with its own tag code: A for attendance, L for
                ' leave, O for on duty. For example, with Attendance and On Duty checked under
                ' Super, two rows are inserted: (id, name, 'A', 'U', 'S') and (id, name, 'O', 'U',
                ' 'S').
                If chkAtten.Checked = True Then

                    strApprovalType = "A"
                    Using ObjBCLExecuteQry = New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                    strQry = "insert into tbl_ApprovelMaster (emp_userid,userName,Tag_Type,User_Type,Role_Type) values(" & intemp_userid & ",'" & struserName & "','" & strApprovalType & "','" & struser_type & "','" & strrole_type & "')"

                    If Not ObjBCLExecuteQry.Execute_DML_Qry(strQry, strDatabaseType) Then result = False
                    End Using
                End If
                If chkLeaveApproval.Checked = True Then

                    strApprovalType = "L"
                    Using ObjBCLExecuteQry = New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                    strQry = "insert into tbl_ApprovelMaster (emp_userid,userName,Tag_Type,User_Type,Role_Type) values(" & intemp_userid & ",'" & struserName & "','" & strApprovalType & "','" & struser_type & "','" & strrole_type & "')"

                    If Not ObjBCLExecuteQry.Execute_DML_Qry(strQry, strDatabaseType) Then result = False
                    End Using
                End If
                If chkOD.Checked = True Then

                    strApprovalType = "O"
                    Using ObjBCLExecuteQry = New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                    strQry = "insert into tbl_ApprovelMaster (emp_userid,userName,Tag_Type,User_Type,Role_Type) values(" & intemp_userid & ",'" & struserName & "','" & strApprovalType & "','" & struser_type & "','" & strrole_type & "')"

                    If Not ObjBCLExecuteQry.Execute_DML_Qry(strQry, strDatabaseType) Then result = False
                    End Using
                End If

            Else
                result = False
                Return result
            End If
            ' If an exception occurs, the catch shows it and the function falls through to the
            ' Boolean default False, so the form stays open.
            Return result
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    Public Function CheckControl() As Boolean
        ' At least one approval type must be checked. Otherwise Exit Function returns the default
        ' False.
        If (chkAtten.Checked = True Or chkLeaveApproval.Checked = True Or chkOD.Checked = True) Then
        Else
            MessageBox.Show("Please Select At Least One Approval Type !", "Approver Type is Required  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        ' Returns True only when IsInvalidField returns True for the name box. That box is
        ' read-only, so it is filled through the pick dialog or by edit mode.
        If IsInvalidField(txtUserName, ep, "Please Select Approver . !", "Approver Name is Required") = False Then
            Exit Function
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True when Leave is unchecked or no existing match is found for tag L, user type U,
    ''' the chosen role and intemp_userid. The Try here turns an exception into a message box and a
    ''' False result.
    ''' </summary>
    Public Function CheCkDuplicateForLEAVE() As Boolean
        Try
            If chkLeaveApproval.Checked = True Then
                Dim blnDuplicate As Boolean = False
                Dim Roletype, Usertype, Tagtype As String
                Usertype = "U"
                If rbtnNormal.Checked = True Then
                    Roletype = "N"
                End If
                If rbtnSuper.Checked = True Then
                    Roletype = "S"
                End If
                Tagtype = "L"
                Using ObjBCLExecuteQry As Object = New BCLWorkforce.BCLCommonMaster(G_ConString, "ISALREADYAPPROVEL", strDatabaseType, 1)
                    blnDuplicate = ObjBCLExecuteQry.IsAlreadyApprovelName(Tagtype, Usertype, Roletype, intemp_userid, strDatabaseType)
                End Using

                If blnDuplicate = True Then
                    ' Exit Function returns False, which stops btnSave_Click before the
                    ' confirmation prompt.
                    MessageBox.Show("Dulicate Leave Approver", "Duplicate", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Function
                End If
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Same check as the leave version, using tag A. It has no Try, so an exception propagates to
    ''' btnSave_Click.
    ''' </summary>
    Public Function CheCkDuplicateForATTEN() As Boolean
        If chkAtten.Checked = True Then
            Dim blnDuplicate As Boolean = False
            Dim Roletype, Usertype, Tagtype As String
            Usertype = "U"
            If rbtnNormal.Checked = True Then
                Roletype = "N"
            End If
            If rbtnSuper.Checked = True Then
                Roletype = "S"
            End If
            Tagtype = "A"
            Using ObjBCLExecuteQry As Object = New BCLWorkforce.BCLCommonMaster(G_ConString, "ISALREADYAPPROVEL", strDatabaseType, 1)
            blnDuplicate = ObjBCLExecuteQry.IsAlreadyApprovelName(Tagtype, Usertype, Roletype, intemp_userid, strDatabaseType)
            End Using

            If blnDuplicate = True Then
                MessageBox.Show("Attendance For User Already selected!", "Data Not Saved  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Same check using tag O. It has no Try, so exceptions propagate to the caller.
    ''' </summary>
    Public Function CheCkDuplicateForOD() As Boolean
        If chkOD.Checked = True Then
            Dim blnDuplicate As Boolean = False
            Dim Roletype, Usertype, Tagtype As String
            Usertype = "U"
            If rbtnNormal.Checked = True Then
                Roletype = "N"
            End If
            If rbtnSuper.Checked = True Then
                Roletype = "S"
            End If
            Tagtype = "O"
            Using ObjBCLExecuteQry As Object = New BCLWorkforce.BCLCommonMaster(G_ConString, "ISALREADYAPPROVEL", strDatabaseType, 1)
                blnDuplicate = ObjBCLExecuteQry.IsAlreadyApprovelName(Tagtype, Usertype, Roletype, intemp_userid, strDatabaseType)
            End Using
            If blnDuplicate = True Then
                MessageBox.Show("Onduty For User Already selected!", "Data Not Saved  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
        End If
        Return True
    End Function
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c1 As Control = CType(sender, Control)
        ' Draws only when the paint event comes from this form. The rectangle is one pixel smaller
        ' than the size so the right and bottom edges stay visible: for a 400 by 300 form it spans
        ' 0 to 399 and 0 to 299.
        If c1.Name = Me.Name Then
            Using borderPen As New Pen(System.Drawing.Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Wired to Resize in the Load handler. It repaints the whole form so the border is redrawn at
    ''' the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Dragging is blocked while the global wizard flag is set.
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        ' Releasing the mouse capture and sending a non-client left-button-down with the caption
        ' hit code makes Windows start a window move, as if the title bar had been pressed.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)

    End Sub
End Class
