' Decides which main-form menu features the signed-in user may open, and toggles the menu and
' favorite panels. User_Permission_Access loads the user's permission rows into the shared
' Dt_GetMenuPermission table. It then disables every menu button and re-enables each panel button
' whose name matches a permitted TreeNodeName. DialogFormUserPermission reads that same table for
' per-feature checks, so for users with an ID above 1 it relies on User_Permission_Access having
' run first.
Partial Public Class TimeMain1
    Inherits System.Windows.Forms.Form

#Region " FUNCTION "

    ''' <summary>
    ''' Users with intGlobalUserID of 1 or less always get True. Otherwise the shared table is
    ''' filtered by the tag. The first match's View column decides for the three report module
    ''' types, and its New column decides for everything else. No match gives False. If an exception
    ''' occurs, the error is shown and the Boolean default False is returned.
    ''' </summary>
    Private Function DialogFormUserPermission(Optional ByVal strPermissionTag As String = "") As Boolean
        Try
            Dim strvalue As String
            If intGlobalUserID > 1 Then
                Dim Dt_FilterPermission As New DataTable
                ' Single quotes are doubled so a tag containing an apostrophe still forms a valid
                ' RowFilter expression.
                Dt_GetMenuPermission.DefaultView.RowFilter = "TreeNodeName='" & Replace(strPermissionTag, "'", "''") & "' "
                Dt_FilterPermission = Dt_GetMenuPermission.DefaultView.ToTable
                If Dt_FilterPermission.Rows.Count > 0 Then
                    If Dt_FilterPermission.Rows(0)("TreeNodeName") = strPermissionTag And _
                        (Dt_FilterPermission.Rows(0)("ModuleType") = "Attendance Report" Or _
                         Dt_FilterPermission.Rows(0)("ModuleType") = "Salary Report" Or Dt_FilterPermission.Rows(0)("ModuleType") = "General Report") Then
                        strvalue = Dt_FilterPermission.Rows(0)("View")

                    Else

                        strvalue = Dt_FilterPermission.Rows(0)("New")

                    End If

                Else
                    ' strvalue is a String, so False is stored as "False", and CBool below turns
                    ' it back into False.
                    strvalue = False
                End If

            Else
                strvalue = True
            End If
            Return CBool(strvalue)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    Private Sub User_Permission_Access()
        Try
            Dim Dt_Filter As New DataTable
            Dim strPermission As String
            Dim intRowIndex As Integer
            'Menu Button's for Permission  


            '---Activate button Menu------
            Using objUser As New BCLWorkforce.BCLUser(G_ConString, strDbtype)
                ' The result is kept in a form-level field so later permission checks can query it
                ' without another database call.
                Dt_GetMenuPermission = objUser.Execute_SP_User("ASSIGN_PERMISSION", strDbtype, 0, intGlobalUserID, strDbtype).Tables("User_info")
            End Using
            'Button Menu's Enabled true
            If Dt_GetMenuPermission.Rows.Count > 0 Then
                ' Everything is switched off first, so only buttons matched below end up enabled.
                ' The empty-result and error paths also leave all menu buttons off.
                Call DisableMenuButtons()
                Dt_Filter = Dt_GetMenuPermission.Copy
                ' Keeps only distinct TreeNodeName values, so each permitted name scans the
                ' controls once.
                Dt_Filter = Dt_Filter.DefaultView.ToTable(True, "TreeNodeName")
                For intRowIndex = 0 To Dt_Filter.Rows.Count - 1
                    strPermission = Dt_Filter.Rows(intRowIndex)("TreeNodeName")

                    ' Only buttons placed directly inside a top-level Panel are examined. Buttons
                    ' nested any deeper are never re-enabled.
                    For Each ctl As Control In Me.Controls
                        Dim cntlpannel As Control

                        If ctl.GetType Is GetType(Panel) Then
                            For Each cntlpannel In ctl.Controls
                                If cntlpannel.GetType Is GetType(Button) Then
                                    Dim strButtonName As String

                                    strButtonName = cntlpannel.Name
                                    ' Ampersands are ignored when matching, so a button named
                                    ' "menu&Device" matches the permission name "menuDevice".
                                    If strButtonName.Contains("&") Then
                                        strButtonName = strButtonName.Replace("&", "")
                                    End If
                                    ' The match ignores case.
                                    If strButtonName.ToUpper = strPermission.ToUpper Then
                                        cntlpannel.Enabled = True
                                    End If
                                End If
                            Next

                        End If
                    Next

                Next
            Else
                Call DisableMenuButtons()
            End If

        Catch ex As Exception
            Call DisableMenuButtons()
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the 18 menu buttons to disabled, the common starting state before permissions are
    ''' applied.
    ''' </summary>
    Private Sub DisableMenuButtons()
        Try
            menuEmployeeMaster.Enabled = False
            menuEmpWiseAtt.Enabled = False
            menuOnDutyEntry.Enabled = False
            menuLeaveEntry.Enabled = False
            menuAttendanceProcess.Enabled = False
            menuCalculateSalary.Enabled = False
            menuChangePayrollMonth.Enabled = False
            menuEmployeeGroup.Enabled = False
            menuShiftMaster.Enabled = False
            menuShiftGroup.Enabled = False
            menuPayGroup.Enabled = False
            menuDevice.Enabled = False
            menuPunchDownload.Enabled = False
            menuDailyReport.Enabled = False
            menuMonthlyReport.Enabled = False
            menuSalaryReport.Enabled = False
            menuBulkUpdate.Enabled = False
            menuBackupDatabase.Enabled = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " BUTTON CLICK EVENTS "

    Private Sub btnShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowMenu.Click
        Try
            ' The button's caption serves as the toggle state. "Show Menu>>", trimmed and
            ' uppercased, shows the panel and switches the caption, so the next click takes the
            ' hide branch.
            If btnShowMenu.Text.Trim.ToUpper = "SHOW MENU>>" Then
                pnlMenu.Show()
                btnShowMenu.Text = "<<Hide Menu"
            Else
                pnlMenu.Hide()
                btnShowMenu.Text = "Show Menu>>"
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnShowFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowFavorite.Click
        Try
            ' Same caption-as-state toggle: "<<Show" opens the favorite panel, and any other
            ' caption hides it.
            If btnShowFavorite.Text.Trim.ToUpper = "<<SHOW" Then
                pnlFavorite.Show()
                btnShowFavorite.Text = "Hide>>"
            Else
                pnlFavorite.Hide()
                btnShowFavorite.Text = "<<Show"
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region


End Class
