' Loads a user's access rights through BCLWorkforce.BCLUser and applies them to WinForms buttons
' and menu items by matching control names. The constructor used decides which table gets filled.
' The form-and-user constructor fills GetRight and blnApply, which ApplyRestriction relies on. The
' user-only constructor fills the menu table that CreateMenu reads. The UserVsForm_Restriction
' overloads turn a form tag into a numeric form ID and apply rights through a fresh instance.
' Every database or control error is shown in a message box and swallowed, so callers see empty
' tables or partly applied state rather than exceptions.
#Region " Imports "

Imports System.Data

#End Region

Public Class UserAccess
#Region " Variable Declaration "

    Private _strFormName As String
    Public Property strFormName() As String
        Get
            Return _strFormName
        End Get
        Private Set(ByVal value As String)
            _strFormName = value
        End Set
    End Property

    ''' <summary>
    ''' Declared as String, so the Integer passed to the constructor is converted implicitly (17
    ''' becomes "17"). That string is what GetRightByFormID sends as the form argument.
    ''' </summary>
    Private _intFormID As String
    Public Property intFormID() As String
        Get
            Return _intFormID
        End Get
        Private Set(ByVal value As String)
            _intFormID = value
        End Set
    End Property

    Private _intUserID As String
    Public Property intUserID() As String
        Get
            Return _intUserID
        End Get
        Private Set(ByVal value As String)
            _intUserID = value
        End Set
    End Property

    Private _strUserName As String
    Public Property strUserName() As String
        Get
            Return _strUserName
        End Get
        Private Set(ByVal value As String)
            _strUserName = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty table, so the Clear in FillGetRight has a table to act on. A successful
    ''' query then replaces the table outright.
    ''' </summary>
    Private _dtGetRight As New DataTable
    Public Property GetRight() As DataTable
        Get
            Return _dtGetRight
        End Get
        Private Set(ByVal value As DataTable)
            _dtGetRight = value
        End Set
    End Property

    ''' <summary>
    ''' Filled only by the user-only constructor. CreateMenu reads a copy of it, so on an instance
    ''' built with a form ID it stays empty.
    ''' </summary>
    Private _dtMenuByUserID As New DataTable
    ''' <summary>
    ''' True only when the GETRIGHT query returned at least one row. It stays False if that query
    ''' fails, and ApplyRestriction treats that the same as having no rights.
    ''' </summary>
    Private blnApply As Boolean = False
    ''' <summary>
    ''' Passed both to the BCLUser constructor and to every Execute_SP_User call. It defaults to
    ''' "SQL" through the constructors' optional parameter.
    ''' </summary>
    Private strDatabaseType As String
#End Region

#Region " Functions / Sub Routines "

    ''' <summary>
    ''' Queries "RIGHTFORMID" for the current form and user and returns the "User_info" table. It is
    ''' not cached: each ApplyRestriction call runs the query again. On an exception it returns the
    ''' empty table created above, so callers' row loops run zero times.
    ''' </summary>
    Private Function GetRightByFormID() As DataTable
        Dim dtResult As New DataTable
        Try
            ' The Using block disposes the BCLUser object as soon as the single call returns.
            Using objuser As New BCLWorkforce.BCLUser(m_Variable.G_ConString, strDatabaseType)
                dtResult = objuser.Execute_SP_User("RIGHTFORMID", strDatabaseType, intFormID, intUserID, "").Tables("User_info")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return dtResult
    End Function

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Runs FillGetRight at once, so blnApply is settled before any ApplyRestriction call. The menu
    ''' table stays empty, so CreateMenu on this instance changes nothing for users other than 1.
    ''' </summary>
    Public Sub New(ByVal _intFormID As Integer, ByVal _intUserID As Integer, Optional ByVal strDbtype As String = "SQL")
        intFormID = _intFormID
        intUserID = _intUserID
        strDatabaseType = strDbtype
        FillGetRight()
    End Sub

    ''' <summary>
    ''' intFormID is left unset and blnApply stays False. ApplyRestriction on an instance built this
    ''' way therefore disables the buttons for every user except 1.
    ''' </summary>
    Public Sub New(ByVal _intUserID As Integer, Optional ByVal strDbtype As String = "SQL")
        intUserID = _intUserID
        strDatabaseType = strDbtype
        FillMenuByUserID()
    End Sub
#End Region

    Private Sub FillMenuByUserID()
        Try
            ' Clearing first means that, if the query below throws, the assignment never happens
            ' and the menu table is left empty rather than holding stale rows.
            _dtMenuByUserID.Clear()
            Using objuser As New BCLWorkforce.BCLUser(m_Variable.G_ConString, strDatabaseType)
                _dtMenuByUserID = objuser.Execute_SP_User("MENUBYUSER", strDatabaseType, 0, intUserID, "").Tables("User_info")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FillGetRight()
        Try
            _dtGetRight.Clear()
            Using objuser As New BCLWorkforce.BCLUser(m_Variable.G_ConString, strDatabaseType)
                ' Sends 0 for the form argument and only the user ID. Whether the result has any
                ' rows is all that decides blnApply.
                _dtGetRight = objuser.Execute_SP_User("GETRIGHT", strDatabaseType, 0, intUserID, "").Tables("User_info")
                If _dtGetRight.Rows.Count = 0 Then
                    blnApply = False
                Else
                    blnApply = True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#Region "Create Menu"
    ''' <summary>
    ''' User 1 gets every found button enabled. For other users, each menu row enables or disables
    ''' the button whose name equals childctrname, and a disabled button is painted silver. Buttons
    ''' with no row keep their current state. This method never resets the colour back when a button
    ''' is enabled.
    ''' </summary>
    Public Sub CreateMenu(ByRef Form As System.Windows.Forms.UserControl)
        Try
            Dim dtMenu As New DataTable
            ' Works on a copy, so the loop reads a snapshot independent of the field.
            dtMenu = _dtMenuByUserID.Copy
            Dim listOfButtons As List(Of System.Windows.Forms.Button) = getControls(Of Button)(Form)
            If intUserID = 1 Then
                For Each btn As Button In listOfButtons
                    btn.Enabled = True
                Next
            Else
                Dim strButtonName As String
                Dim blnValue As Boolean
                For i As Integer = 0 To dtMenu.Rows.Count - 1
                    strButtonName = String.Empty
                    ' Item returns Object, so both values are converted implicitly. A DBNull in
                    ' either column raises an exception, which jumps to the catch and leaves the
                    ' remaining rows unapplied.
                    strButtonName = dtMenu.Rows(i).Item("childctrname")
                    blnValue = dtMenu.Rows(i).Item("value")

                    For Each btn As Button In listOfButtons
                        ' String.Equals is case-sensitive, so "btn_new" does not match a button
                        ' named "btn_New". The flag checks below trim and ignore case instead.
                        If btn.Name.Equals(strButtonName) Then
                            btn.Enabled = blnValue
                            If Not blnValue Then
                                btn.BackColor = Color.Silver
                            End If
                        End If
                    Next

                    ' These flags are only ever set to True here. A True left by an earlier call
                    ' stays True even if a later row allows the button.
                    If strButtonName.Trim.ToUpper = "btn_Device".ToUpper And blnValue = False Then
                        blnDeviceDisable = True
                    ElseIf strButtonName.Trim.ToUpper = "btnAttendance".ToUpper And blnValue = False Then
                        blnDailyRptDisable = True
                    ElseIf strButtonName.Trim.ToUpper = "btn_leaveEntry".ToUpper And blnValue = False Then
                        blnLevEntryDisable = True
                    ElseIf strButtonName.Trim.ToUpper = "btn_Help".ToUpper And blnValue = False Then
                        blnHelpDisable = True
                    End If

                    ' Only on the control named UserControl_Home, this uses reflection over its
                    ' private instance fields to reach four context-menu items. Each item is
                    ' disabled when its paired button row has value False. The field scan repeats
                    ' for every menu row.
                    If Form.Name.ToString.Trim = "UserControl_Home" Then
                        Dim vClass As Type = Form.GetType
                        Dim objFields() As System.Reflection.FieldInfo = vClass.GetFields(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
                        For Each objField As System.Reflection.FieldInfo In objFields
                            ' Matches on the type's name only, lower-cased, so fields declared as
                            ' a subclass of ToolStripMenuItem are skipped.
                            If objField.FieldType.Name.ToLower = "toolstripmenuitem" Then
                                Dim f As System.Windows.Forms.ToolStripMenuItem = objField.GetValue(Form)
                                If f.Name.ToString.ToLower = "ContextEmpMaster".ToLower Then
                                    If strButtonName.Trim.ToUpper = "btn_EmpMaster".ToUpper And blnValue = False Then
                                        f.Enabled = False
                                    End If
                                ElseIf f.Name.ToString.ToLower = "ModifyAltMToolStripMenuItem".ToLower Then
                                    If strButtonName.Trim.ToUpper = "btn_AttnLogAll".ToUpper And blnValue = False Then
                                        f.Enabled = False
                                    End If
                                ElseIf f.Name.ToString.ToLower = "DeleteAltDToolStripMenuItem".ToLower Then
                                    If strButtonName.Trim.ToUpper = "btn_DailyAttLog".ToUpper And blnValue = False Then
                                        f.Enabled = False
                                    End If
                                ElseIf f.Name.ToString.ToLower = "ViewAltVToolStripMenuItem".ToLower Then
                                    If strButtonName.Trim.ToUpper = "btn_MonthlyAttendance".ToUpper And blnValue = False Then
                                        f.Enabled = False
                                    End If
                                End If
                            End If
                        Next
                    End If

                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first with an explicit stack, so controls nested at any depth
    ''' inside panels or group boxes are found. The root itself is never tested. Matching uses exact
    ''' type identity, so a subclass of Button is not returned. The order of results follows the
    ''' stack, not the order of the controls.
    ''' </summary>
    Public Function getControls(Of T)(ByRef Form As System.Windows.Forms.UserControl) As List(Of T)
        Dim ctrlStack As New Generic.Stack(Of System.Windows.Forms.Control)
        Dim foundTCtrls As New Generic.List(Of T)
        ctrlStack.Push(Form)
        While ctrlStack.Count > 0
            Dim thisCtrl As System.Windows.Forms.Control = ctrlStack.Pop()
            For Each ctrl As Object In thisCtrl.Controls
                ctrlStack.Push(ctrl)
                If ctrl.GetType Is GetType(T) Then
                    foundTCtrls.Add(ctrl)
                End If
            Next
        End While
        Return foundTCtrls
    End Function

#End Region

    ''' <summary>
    ''' When blnApply is True, each rights row (ctrName, value) sets Enabled on the button with
    ''' exactly that name, and buttons with no row are left alone. Otherwise user 1 keeps everything
    ''' as is, and every other user gets all found buttons disabled.
    ''' </summary>
    Public Sub ApplyRestriction(ByRef Form As System.Windows.Forms.UserControl)
        Try
            Dim listOfButtons As List(Of System.Windows.Forms.Button) = getControls(Of Button)(Form)
            If blnApply Then
                Dim dtTable As DataTable = GetRightByFormID()
                Dim strButtonName As String
                Dim blnValue As Boolean
                For i As Integer = 0 To dtTable.Rows.Count - 1
                    strButtonName = String.Empty
                    strButtonName = dtTable.Rows(i).Item("ctrName")
                    blnValue = dtTable.Rows(i).Item("value")

                    For Each btn As Button In listOfButtons
                        If btn.Name.Equals(strButtonName) Then
                            btn.Enabled = blnValue
                        End If
                    Next
                Next
            ElseIf Not blnApply Then
                If intUserID = 1 Then Exit Sub
                For Each btn As Button In listOfButtons
                    btn.Enabled = False
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks only at Form.Controls directly, so buttons inside panels or other containers are
    ''' untouched, unlike the recursive search in the UserControl overload. TypeOf also accepts
    ''' subclasses of Button.
    ''' </summary>
    Public Sub ApplyRestriction(ByRef Form As System.Windows.Forms.Form)
        Try
            If blnApply Then
                Dim dtTable As DataTable = GetRightByFormID()
                Dim strButtonName As String
                Dim blnValue As Boolean
                For i As Integer = 0 To dtTable.Rows.Count - 1
                    strButtonName = String.Empty
                    strButtonName = dtTable.Rows(i).Item("ctrName")
                    blnValue = dtTable.Rows(i).Item("value")
                    For Each ctrl As Control In Form.Controls
                        If TypeOf ctrl Is Button Then
                            If ctrl.Name.Equals(strButtonName) Then
                                ctrl.Enabled = blnValue
                            End If
                        End If
                    Next
                Next
            ElseIf Not blnApply Then
                If intUserID = 1 Then Exit Sub
                For Each ctrl As Control In Form.Controls
                    If TypeOf ctrl Is Button Then
                        ctrl.Enabled = False
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the flag first so an earlier result does not carry over. It then builds a separate
    ''' instance for the given IDs, using this instance's database type. The flag becomes True if
    ''' any rights row for btn_New has value False. If that instance found no GETRIGHT rows, the
    ''' flag stays False.
    ''' </summary>
    Public Sub Check_Master_Restriction(ByVal intFormId As Integer, ByVal intUserId As Integer)
        Try
            blnMasterCreationDisable = False

            Dim objRights As New UserAccess(intFormId, intUserId, strDatabaseType)
            If objRights.blnApply Then
                Dim strButtonName As String = String.Empty
                Dim blnValue As Boolean
                Dim dtTable As DataTable = objRights.GetRightByFormID()
                For i As Integer = 0 To dtTable.Rows.Count - 1
                    strButtonName = dtTable.Rows(i).Item("ctrName")
                    blnValue = dtTable.Rows(i).Item("value")
                    ' This comparison trims and ignores case, unlike the exact-name match used in
                    ' ApplyRestriction.
                    If strButtonName.Trim.ToLower = "btn_New".ToLower And blnValue = False Then
                        blnMasterCreationDisable = True
                    End If
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The tag is upper-cased before matching, so "empmst" becomes "EMPMST" and maps to 17. A tag
    ''' not listed leaves intFrmId at 0, and the restriction is still applied with that ID. A
    ''' Nothing tag throws on ToUpper and ends in the message box.
    ''' </summary>
    Public Sub UserVsForm_Restriction(ByVal frm As System.Windows.Forms.UserControl, ByVal FormTag As String, ByVal intUserId As Integer, Optional ByVal strDbtype As String = "SQL")
        Try
            Dim intFrmId As Integer
            Select Case FormTag.ToUpper
                Case "BRANCH"
                    intFrmId = 1
                Case "CATEGORY"
                    intFrmId = 2
                Case "BLOODGROUP"
                    intFrmId = 3
                Case "RELIGION"
                    intFrmId = 4
                Case "NATIONALITY"
                    intFrmId = 5
                Case "SOCIALSTATUS"
                    intFrmId = 6
                Case "LEAVE_APPROVAL"
                    intFrmId = 7
                Case "DEPARTMENT"
                    intFrmId = 8
                Case "DESIGNATION"
                    intFrmId = 9
                Case "GRADE"
                    intFrmId = 10
                Case "LEAVETYPE"
                    intFrmId = 11
                Case "QUALIFICATION"
                    intFrmId = 12
                Case "COMPMST"
                    intFrmId = 13
                Case "COUNTRY"
                    intFrmId = 14
                Case "STATE"
                    intFrmId = 15
                Case "CITY"
                    intFrmId = 16
                Case "EMPMST"
                    intFrmId = 17
                Case "HOLIDAYGROUP"
                    intFrmId = 18
                Case "HOLIDAYMST"
                    intFrmId = 19
                Case "LEAVEGROUP"
                    intFrmId = 20
                Case "SHIFT_SCHEDULE"
                    intFrmId = 21
                Case "PUNCH_DAILY"
                    intFrmId = 23
                Case "DEVICE"
                    intFrmId = 28
                Case "CALCULATE_DAYS"
                    intFrmId = 29
                Case "SHIFTGROUP"
                    intFrmId = 31
                Case "LEAVE_ENTRY"
                    intFrmId = 34
                Case "ONDUTY_ENTRY"
                    intFrmId = 35
                Case "PUNCH"
                    intFrmId = 38
                Case "ROSTERMASTER"
                    intFrmId = 43
                Case "SHIFTMASTER"
                    intFrmId = 44
                Case "USER"
                    intFrmId = 47
            End Select
            ' The new instance's constructor runs the GETRIGHT query, and ApplyRestriction then
            ' runs RIGHTFORMID, so each call costs two database round trips. This instance's own
            ' state is not used.
            Dim obj As New talleNex.UserAccess(intFrmId, intUserId, strDbtype)
            obj.ApplyRestriction(frm)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only "DEVADMIN" is recognised, mapping to 27. Any other tag leaves the form ID at 0.
    ''' </summary>
    Public Sub UserVsForm_Restriction(ByVal frm As System.Windows.Forms.Form, ByVal FormTag As String, ByVal intUserId As Integer, Optional ByVal strDbtype As String = "SQL")
        Try
            Dim intFrmId As Integer
            Select Case FormTag.ToUpper
                Case "DEVADMIN"
                    intFrmId = 27
            End Select
            Dim obj As New talleNex.UserAccess(intFrmId, intUserId, strDbtype)
            obj.ApplyRestriction(frm)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
