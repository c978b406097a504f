' Lets an operator pick a role from a combo box, tick users in a grid, and then assign that role
' to them or remove their role, through BCLUser.Execute_SP_User and DeleteUser. On load the form
' applies the theme, fills the user grid and then the role combo. Both buttons first call
' CheckControl, which stores the selected role's id in intRoleID and cancels the action if no user
' is ticked or if the logged-in user is ticked. Each button then walks the grid rows and runs a
' "CHECK" query for each ticked user. It asks for confirmation where needed and reloads the grid
' only if something changed.
Imports BCLWorkforce
Imports CustomComboBox

Public Class frmAssignRoleToUser
    ''' <summary>
    ''' Shared scratch table: CheckControl fills it with a copy of the user table, and the button
    ''' loops then overwrite it with each CHECK result.
    ''' </summary>
    Dim dt As New DataTable()
    Dim dt_Role As New DataTable()
    Dim dt_Users As New DataTable()
    ''' <summary>
    ''' Set only by CheckControl and read by both button handlers, so CheckControl must succeed
    ''' before any insert runs.
    ''' </summary>
    Dim intRoleID As Integer
    ''' <summary>
    ''' Comes from the constructor (default "SQL") and is passed to every BCLUser instance and call.
    ''' </summary>
    Dim strDatabaseType As String
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a click as a click on a title
    ''' bar, which starts a window drag on a borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Auto Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' Draws a one-pixel blue frame only when the form itself is painting. Width-1 and Height-1
    ''' keep the right and bottom edges on the last visible pixel.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = DirectCast(sender, Control)
        If c.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Repaints the whole form so the border drawn by BorderPaint is redrawn.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnl_Header.MouseDown
        ' While blnWizardOn is set, the header cannot be used to move the form.
        If blnWizardOn Then Exit Sub
        ' Releases the panel's mouse capture so the caption message that follows can start the
        ' move.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub frmAssignRoleToUser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Any failure in theming or in either fill step is shown in a message box, and the
            ' form stays open.
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            FillGridUser()
            Fill_ComboRoles()
            ' A drop-down list accepts only existing names, which CheckControl looks up by text.
            ddl_RoleList.DropDownStyle = CustomDropDownStyle.DropDownList
        Catch objException As Exception
            MsgBox(objException.Message)
        End Try
    End Sub
    Private Sub Fill_ComboRoles()
        'To fill combo with role
        Try
            dt_Role.Clear()
            Using objY As New BCLWorkforce.BCLUser(G_ConString, strDatabaseType)
                ' The "ROLE" call returns a User_info table. The combo shows its "name" column,
                ' and CheckControl maps that name back to "id".
                dt_Role = objY.Execute_SP_User("ROLE", strDatabaseType, 0, 0, "").Tables("User_info")
                If dt_Role.Rows.Count = 0 Then
                    MessageBox.Show("There is no Role found", "Role", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' With no roles, the combo is left as it was and CheckControl will later
                    ' report that no role is selected.
                    Exit Sub
                End If
            End Using
            ' Clears the old selection and items before binding the new table, so entries are not
            ' doubled.
            ddl_RoleList.SelectedIndex = -1
            ddl_RoleList.Items.Clear()
            ddl_RoleList.LoadingType = CaricamentoCombo.DataTable
            With ddl_RoleList
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = dt_Role
                If dt_Role.Rows.Count > 0 Then ddl_RoleList.SelectedIndex = 0
            End With
        Catch objException As Exception
            MsgBox(objException.Message)
        End Try
    End Sub

    Private Sub FillGridUser()
        Try
            Using objX As New BCLWorkforce.BCLUser(G_ConString, strDatabaseType)

                dt_Users.Clear()
                ' Replaces dt_Users with a fresh table, so the Clear above only empties the old
                ' instance.
                dt_Users = objX.Execute_SP_User("USER", strDatabaseType, 0, 0, "").Tables("User_info")
                If Not dt_Users.Rows.Count > 0 Then
                    MessageBox.Show("Please create user....", "User Not Found...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Leaving here keeps the grid's earlier binding and columns unchanged.
                    Exit Sub
                End If
                dgvUser.DataSource = Nothing
                ' With auto-generation off, only the columns created below appear, and their names
                ' match the table fields the buttons read back.
                dgvUser.AutoGenerateColumns = False
                dgvUser.DataSource = dt_Users

                dgvUser.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgvUser.CreateTextBox("login_name", "User Name", 150, True, True)
                dgvUser.CreateTextBox("role_name", "Role Name", 200, True, True)
                ' The buttons parse this id column to get each user's id.
                dgvUser.CreateTextBox("id", "id", 0, True, False)
                dgvUser.Columns("login_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End Using

        Catch objException As Exception
            MsgBox(objException.Message)
        End Try
    End Sub

    Private Sub chkUser_CheckedChanged(sender As Object, e As EventArgs) Handles chkUser.CheckedChanged
        'To check and uncheck checkbox in grid
        Try
            For Each drSelect As DataGridViewRow In dgvUser.Rows
                ' Copies the header checkbox state into every row's chk cell, ticking or unticking
                ' all users at once.
                drSelect.Cells("chk").Value = chkUser.Checked
            Next
        Catch objException As Exception
            MsgBox(objException.Message)
        End Try
    End Sub
    Function CheckControl() As Boolean
        Dim drR As DataRow()
        Dim dr As DataRow()
        Dim strUserName As String
        Dim intuserID As Integer

        Try
            'Check whether role select
            drR = dt_Role.Select("name='" & ddl_RoleList.Text.Trim.Replace("'", "''") & "'")
            If drR.Length > 0 Then
                ' The id text is converted implicitly to Integer.
                intRoleID = drR(0)("id").ToString
            Else
                intRoleID = 0
                MessageBox.Show("Please select role...", "Role", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CheckControl = False
                Exit Function
            End If

            ' Commits pending changes and works on a copy, so filtering does not disturb the table
            ' bound to the grid.
            dt_Users.AcceptChanges()
            dt = dt_Users.Copy()
            dr = dt.Select("chk=1")
            'Check whether user select
            If dr.Length = 0 Then
                MessageBox.Show("Please select at least one user", "User", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CheckControl = False
                Exit Function
            End If
            For i As Integer = 0 To dr.Length - 1
                intuserID = IIf(IsDBNull(dr(i)("id").ToString()), 0, dr(i)("id").ToString)
                strUserName = IIf(IsDBNull(dr(i)("login_name").ToString()), "", dr(i)("login_name").ToString)
                ' One ticked row that matches the logged-in user cancels the whole assign or
                ' remove action, not just that row.
                If intuserID = intGlobalUserID Then
                    MessageBox.Show(strUserName.ToUpper + "  is current login user you can't remove it's role", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    CheckControl = False
                    Exit Function
                End If
            Next
            CheckControl = True
        Catch objException As Exception
            ' After an exception the function returns its default False, so the calling button
            ' does nothing.
            MsgBox(objException.Message)
        End Try
    End Function
    ''' <summary>
    ''' The database type is stored before InitializeComponent, so it is set before any load event
    ''' can use it.
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")
        strDatabaseType = strDbtype
        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    Private Sub btn_Assign_Click(sender As Object, e As EventArgs) Handles btn_Assign.Click
        'Assign Role to user
        Try
            If Not CheckControl() Then Exit Sub
            Dim intuserID As Integer
            Dim strUser As String
            Dim blnAssigned As Boolean
            blnAssigned = False
            For Each drSelect As DataGridViewRow In dgvUser.Rows
                ' Null chk cells are treated as 0. Rows that do not match Case 1 are skipped.
                Select Case IIf(IsDBNull(drSelect.Cells("chk").Value), 0, drSelect.Cells("chk").Value)
                    Case 1
                        intuserID = Integer.Parse(drSelect.Cells("id").Value)
                        strUser = drSelect.Cells("login_name").Value
                        Using objY As New BCLWorkforce.BCLUser(G_ConString, strDatabaseType)
                            dt = New DataTable()
                            'To Check it Role already applied
                            dt = objY.Execute_SP_User("CHECK", strDatabaseType, intRoleID, intuserID, strDatabaseType).Tables("User_info")
                            If dt.Rows.Count > 0 Then
                                If MessageBox.Show("A Role is already assign to user " & strUser & vbCr & "Do you wish to proceed? ", "Required", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                    'To Insert role into user Databse
                                    Using objX As New BCLWorkforce.BCLUser(G_ConString, strDatabaseType)
                                        ' Inserts the role stored in intRoleID for this user.
                                        ' blnAssigned records that the grid needs reloading.
                                        objX.Execute_SP_User("INSERT", strDatabaseType, intRoleID, intuserID, "")
                                        blnAssigned = True
                                    End Using

                                Else
                                    ' Declining skips only this user, and the loop goes on to the
                                    ' next ticked row.
                                    Continue For
                                End If
                            ElseIf dt.Rows.Count = 0 Then
                                'To Insert role into user Databse
                                Using objX As New BCLWorkforce.BCLUser(G_ConString, strDatabaseType)
                                    objX.Execute_SP_User("INSERT", strDatabaseType, intRoleID, intuserID, "")
                                    blnAssigned = True
                                End Using
                            End If
                        End Using
                    Case 0
                        'do nothing
                End Select
            Next
            'Fill Grid again
            If blnAssigned Then
                ' Reloads the grid only after at least one insert, so role_name shows the new
                ' assignments.
                FillGridUser()
                MessageBox.Show("Role Applied to Selected User", "Role Applied", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch objException As Exception
            MsgBox(objException.Message)
        End Try
    End Sub

    Private Sub btn_Remove_Click(sender As Object, e As EventArgs) Handles btn_Remove.Click
        'Remove user role from user
        Try
            If Not CheckControl() Then Exit Sub
            Dim intuserID As Integer
            Dim strUser As String
            Dim blnRemoved As Boolean
            blnRemoved = False
            For Each drSelect As DataGridViewRow In dgvUser.Rows
                Select Case IIf(IsDBNull(drSelect.Cells("chk").Value), 0, drSelect.Cells("chk").Value)
                    Case 1
                        intuserID = Integer.Parse(drSelect.Cells("id").Value)
                        strUser = drSelect.Cells("login_name").Value
                        Using objY As New BCLWorkforce.BCLUser(G_ConString, strDatabaseType)
                            dt = New DataTable()
                            ' Before removing, confirms that the user has a role for the CHECK
                            ' query to find.
                            dt = objY.Execute_SP_User("CHECK", strDatabaseType, intRoleID, intuserID, "").Tables("User_info")
                            If dt.Rows.Count > 0 Then
                                If MessageBox.Show("Are you sure to remove role of user " & strUser, "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                    Using objX As New BCLWorkforce.BCLUser(G_ConString, strDatabaseType)
                                        ' DeleteUser receives the user id and "REMOVE" but not
                                        ' intRoleID.
                                        objX.DeleteUser(intuserID, strDatabaseType, "REMOVE")
                                        blnRemoved = True
                                    End Using
                                Else
                                    Continue For
                                End If
                            ElseIf dt.Rows.Count = 0 Then
                                ' A user with no role only gets a warning, and blnRemoved is not
                                ' set for that user.
                                MessageBox.Show("No Role applied to user " & strUser, "Role", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        End Using
                    Case 0
                        'do nothing
                End Select
            Next
            ' To Fill grid again
            If blnRemoved Then
                ' Reloads the grid after at least one removal, so the role_name column reflects
                ' the change.
                FillGridUser()
                MessageBox.Show("Role Removed for Selected User", "Role", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch objException As Exception
            MsgBox(objException.Message)
        End Try
    End Sub
End Class
