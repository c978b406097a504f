' Hosts a master list screen whose layout, filters and permissions depend on the global form tag
' strFrmTag. The Load handler runs once. It applies the theme, picks the database type and hides
' the filter combos. It fills the grid for tags that are not employee-filtered, then calls
' Fill_Master_Filter_Combo to populate the combos for the tags that need them. Finally it applies
' per-tag button states and user restrictions. The blnLoad flag is raised while combos are being
' loaded and cleared afterwards. intLeaveAssigned decides whether the leave process button is
' shown.
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Apply_themeUserControl(Me, gHeadColor, gBodyColor, gGridColor, gGridRowColor, gGridRowAltColor)

            ' SQL Server and Access both take G_ConString as the connection string. Any other
            ' setup is treated as Oracle: strConstring is left untouched and blnValidLic is forced
            ' True.
            If blnSqlServer = True Then
                strConstring = G_ConString
                strDbtype = "SQL"
            ElseIf blnAccess = True Then
                strConstring = G_ConString
                strDbtype = "ACCESS"
            Else
                blnValidLic = True
                strDbtype = "ORACLE"
            End If

            blnLoad = True
            blnHome = True


            ' All four filter pairs start hidden here. Fill_Master_Filter_Combo makes them visible
            ' again only for the employee-filtered tags.
            Me.BackColor = Color.Transparent
            lbl_Location.Visible = False
            ddl_Location.Visible = False

            lbl_Department.Visible = False
            ddl_Department.Visible = False

            lbl_Company.Visible = False
            ddl_Company.Visible = False
            lbl_Group.Visible = False
            ddl_EmpGroup.Visible = False

            Me.Dock = DockStyle.Fill

            ' These eight tags skip the grid fill at load. ADVANCESCHEDULE and LOANSCHEDULE also
            ' get the employee filters, but they are not in this list, so they still have their
            ' grid filled here.
            If strFrmTag.ToUpper() <> "EMPMST" And strFrmTag.ToUpper() <> "LEAVE_ENTRY" And strFrmTag.ToUpper() <> "ONDUTY_ENTRY" And strFrmTag.ToUpper() <> "ADVANCEPAYMENT" And strFrmTag.ToUpper() <> "LOANPAYMENT" And strFrmTag.ToUpper() <> "LEAVE_ENCASHMENT" And strFrmTag.ToUpper() <> "COMPOFF_ENTRY" And strFrmTag.ToUpper() <> "COMPOFF_ENCASH" Then
                Fill_MasterGrid()
            End If

            If strFrmTag.ToUpper() = "ADVANCESCHEDULE" Or strFrmTag.ToUpper() = "LOANSCHEDULE" Then
                btn_New.Visible = False
                btn_Delete.Enabled = False
                NewAltNToolStripMenuItem.Visible = False
                DeleteAltDToolStripMenuItem.Visible = False
            End If

            ' The four leave and comp-off tags squeeze the filters into 100-pixel combos to make
            ' room for the leave group combo. For example, Company spans x 66 to 166, Location 225
            ' to 325, Department 405 to 505 and Group 552 to 652. That leaves the Leave Grp label
            ' at 655 and its 210-wide combo at 720 to 930.
            If strFrmTag.ToUpper() = "LEAVE_ENTRY" Or strFrmTag.ToUpper() = "LEAVE_ENCASHMENT" Or strFrmTag.ToUpper() = "COMPOFF_ENTRY" Or strFrmTag.ToUpper() = "COMPOFF_ENCASH" Then

                ddl_Company.Size = New Size(100, 21)
                ddl_Company.Location = New Point(66, 3)

                lbl_Location.Location = New Point(171, 3)
                ddl_Location.Location = New Point(225, 3)
                ddl_Location.Size = New Size(100, 21)

                lbl_Department.Location = New Point(330, 3)
                ddl_Department.Location = New Point(405, 3)
                ddl_Department.Size = New Size(100, 21)

                lbl_Group.Location = New Point(510, 3)
                ddl_EmpGroup.Location = New Point(552, 3)
                ddl_EmpGroup.Size = New Size(100, 21)

                lbl_LeaveGroup.Visible = True
                ddl_LeaveGroup.Visible = True

                lbl_LeaveGroup.Location = New Point(655, 3)
                lbl_LeaveGroup.Text = "Leave Grp"
                ddl_LeaveGroup.Location = New Point(720, 3)
                ddl_LeaveGroup.Size = New Size(210, 21)
                If strFrmTag.ToUpper() = "LEAVE_ENTRY" Then
                    ' The Leave Process button appears only when the leave-assignment query
                    ' returns a positive number. If that query fails, intLeaveAssigned returns 0
                    ' and the button stays hidden.
                    If intLeaveAssigned() > 0 Then
                        btn_LeaveProcess.Visible = True
                        btn_LeaveProcess.Location = New Point(350, 0)
                    End If
                End If

            End If
            ' This must run after the visibility and layout changes above, because it turns the
            ' filter controls back on for the employee-filtered tags.
            Fill_Master_Filter_Combo()

            btn_New.BackColor = Color.Transparent

            ' Fill_Master_Filter_Combo already clears blnLoad on success. Setting it False again
            ' here guarantees the flag is down before the text-changed handler is invoked directly
            ' on the next line.
            blnLoad = False

            ddl_Master_1_TextChanged(sender, e)

            If strFrmTag.ToUpper() = "EMPMST" Then
                strHeaderNm = "Employee Information"
            End If

            If strFrmTag.ToUpper() = "DEVICE" Then
                strHeaderNm = "Device Information"
                chk_AllDev.Visible = True
            ElseIf strFrmTag.ToUpper() = "USERACCESS" Then
                btn_Delete.Enabled = False
                chk_AllDev.Visible = False
            ElseIf strFrmTag.ToUpper() = "TEMPLATE" Or strFrmTag.ToUpper() = "EMAILCONFIQ" Or strFrmTag = "PF" Or strFrmTag = "ESIC" Then
                btn_New.Enabled = False
                btn_Delete.Enabled = False
                chk_AllDev.Visible = False
            Else
                chk_AllDev.Visible = False
            End If

            ' RowCount is converted implicitly to text. It reflects whatever the grid holds at
            ' this point, which is zero rows if the grid was never filled.
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()

            ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Location.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Department.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Show.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_LeaveGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            ' User ID 1 skips both restriction steps. Every other ID goes through
            ' UserVsForm_Restriction, but only IDs above 1 also reach CheckUserPermission below.
            If intGlobalUserID <> 1 Then
                Dim ObjUsr As UserAccess = New UserAccess(intGlobalUserID, strDbtype)
                ObjUsr.UserVsForm_Restriction(Me, strFrmTag, intGlobalUserID, strDbtype)
            End If

            If strFrmTag.ToUpper() = "DEVICE" Then
                pnlFilter.Visible = False
                pnlDev.BorderStyle = BorderStyle.FixedSingle
                pnlDev.Visible = True
                ' The device panel is moved to the filter panel's coordinates, so the two panels
                ' occupy the same spot and only one is visible at a time.
                pnlDev.Location = New Point(pnlFilter.Location.X, pnlFilter.Location.Y)
            Else
                pnlFilter.Visible = True
                pnlDev.Visible = False
            End If
            If intGlobalUserID > 1 Then
                CheckUserPermission()
            End If

        Catch ex As Exception
            ' Any failure during load closes and disposes df before the error is reported.
            df.Close()
            df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Queries the ISLEAVEASSIGN master through GetMaxMasterID, with user ID 1, and returns its
    ''' result. On an exception the message is shown, the Return is never reached, and the VB
    ''' function yields the Integer default of 0.
    ''' </summary>
    Public Function intLeaveAssigned() As Integer
        Using ObjMcm As New BCLWorkforce.BCLCommonMaster(G_ConString, "ISLEAVEASSIGN", strDbtype, 1)
            Try
                Return ObjMcm.GetMaxMasterID(strDbtype)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Loads the lookup tables for the current form tag and binds each one to its combo. blnLoad is
    ''' held True for the whole fill.
    ''' </summary>
    Private Sub Fill_Master_Filter_Combo()
        Try
            blnLoad = True
            Dim SelectRow As DataRow
            Dim DeptRow As DataRow
            Dim EmpGrpRow As DataRow
            Dim dRow As DataRow
            ' Each lookup below follows the same pattern. It fetches the Master_info table and
            ' appends an All row with id 0. It passes the table to SortTable on the id column. It
            ' resets the combo to index -1 and clears its items before assigning the new source,
            ' so no stale entries remain. It then selects the first entry.
            If strFrmTag.ToUpper() = "EMPMST" Or strFrmTag.ToUpper() = "LEAVE_ENTRY" Or strFrmTag.ToUpper() = "ONDUTY_ENTRY" Or strFrmTag.ToUpper() = "ADVANCEPAYMENT" Or strFrmTag.ToUpper() = "LOANPAYMENT" Or strFrmTag.ToUpper() = "ADVANCESCHEDULE" Or strFrmTag.ToUpper() = "LOANSCHEDULE" Or strFrmTag.ToUpper() = "LEAVE_ENCASHMENT" Or strFrmTag.ToUpper() = "COMPOFF_ENTRY" Or strFrmTag.ToUpper() = "COMPOFF_ENCASH" Then
                lbl_Location.Visible = True
                ddl_Location.Visible = True
                lbl_Department.Visible = True
                ddl_Department.Visible = True
                lbl_Company.Visible = True
                ddl_Company.Visible = True
                lbl_Group.Visible = True
                ddl_EmpGroup.Visible = True
                Dt_Comapny = New DataTable
                Using ObjMcm As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDbtype, intGlobalUserID)
                    Dt_Comapny = ObjMcm.GetMaster(0, strDbtype).Tables("Master_info")
                End Using
                dRow = Dt_Comapny.NewRow
                dRow("id") = 0
                dRow("Company_nm") = "All"

                Dt_Comapny.Rows.Add(dRow)
                SortTable(Dt_Comapny, "id")
                ddl_Company.SelectedIndex = -1
                ddl_Company.Items.Clear()
                ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ' The company combo is given both the display column and the id column.
                ddl_Company.SourceDataString = New String(1) {"company_nm", "id"}
                ddl_Company.SourceDataTable = Dt_Comapny
                If ddl_Company.Items.Count > 0 Then
                    ddl_Company.SelectedIndex = 0
                End If

                Dt_Master_1 = New DataTable
                Using objMCB As New BCLWorkforce.BCLCommonMaster(G_ConString, "BRANCH", strDbtype, intGlobalUserID)
                    Dt_Master_1 = objMCB.GetMaster(0, strDbtype).Tables("Master_info")
                End Using
                SelectRow = Dt_Master_1.NewRow
                SelectRow("id") = 0
                SelectRow("name") = "All"
                Dt_Master_1.Rows.Add(SelectRow)
                SortTable(Dt_Master_1, "id")
                ddl_Location.SelectedIndex = -1
                ddl_Location.Items.Clear()
                ddl_Location.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_Location.SourceDataString = New String(1) {"name", "id"}
                ddl_Location.SourceDataTable = Dt_Master_1
                ' Unlike the other combos, Location selects its first entry only when it holds
                ' more than one item.
                If ddl_Location.Items.Count > 1 Then
                    ddl_Location.SelectedIndex = 0
                End If


                Dt_Master_2 = New DataTable
                Using objMCB As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEPARTMENT", strDbtype, intGlobalUserID)
                    Dt_Master_2 = objMCB.GetMaster(0, strDbtype).Tables("Master_info")
                End Using
                DeptRow = Dt_Master_2.NewRow
                DeptRow("id") = 0
                DeptRow("name") = "All"
                Dt_Master_2.Rows.Add(DeptRow)
                SortTable(Dt_Master_2, "id")
                ddl_Department.SelectedIndex = -1
                ddl_Department.Items.Clear()
                ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ' Only the name column is supplied for Department, while the other filters also
                ' pass id.
                ddl_Department.SourceDataString = New String(0) {"name"}
                ddl_Department.SourceDataTable = Dt_Master_2
                If ddl_Department.Items.Count > 0 Then
                    ddl_Department.SelectedIndex = 0
                End If

                Dt_EmpGroup = New DataTable
                Using objMCB As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbtype, intGlobalUserID)
                    Dt_EmpGroup = objMCB.GetMaster(0, strDbtype).Tables("Master_info")
                End Using
                EmpGrpRow = Dt_EmpGroup.NewRow
                EmpGrpRow("id") = 0
                EmpGrpRow("name") = "All"
                Dt_EmpGroup.Rows.Add(EmpGrpRow)
                SortTable(Dt_EmpGroup, "id")
                ddl_EmpGroup.SelectedIndex = -1
                ddl_EmpGroup.Items.Clear()
                ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_EmpGroup.SourceDataString = New String(1) {"name", "id"}
                ddl_EmpGroup.SourceDataTable = Dt_EmpGroup
                If ddl_EmpGroup.Items.Count > 0 Then
                    ddl_EmpGroup.SelectedIndex = 0
                End If

                Using ObjMcm As New BCLWorkforce.BCLCommonMaster(G_ConString, "DESIGNATION", strDbtype, intGlobalUserID)
                    ' Designations are loaded into Dt_Designation without being bound to any combo
                    ' here.
                    Dt_Designation = ObjMcm.GetMaster(0, strDbtype).Tables("Master_info")
                End Using

            ElseIf strFrmTag.ToUpper() = "HOLIDAYGROUP" Then
                ' Holiday years are fetched with user ID 1 rather than the current user. No All
                ' row is added, so the first year returned is selected.
                Using ObjMcm As New BCLWorkforce.BCLCommonMaster(G_ConString, "HOLIDAY_YEAR", strDbtype, 1)
                    Dt_HolidayYear = ObjMcm.GetMaster(0, strDbtype).Tables("Master_info")
                End Using
                ddl_Show.SelectedIndex = -1
                ddl_Show.Items.Clear()
                ddl_Show.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_Show.SourceDataString = New String(0) {"holiday_year"}
                ddl_Show.SourceDataTable = Dt_HolidayYear
                If ddl_Show.Items.Count > 0 Then
                    ddl_Show.SelectedIndex = 0
                End If
            End If


            ' The leave group combo gets no All row. It binds three columns (group name, start
            ' month, id), and the first group is preselected.
            If strFrmTag.ToUpper() = "LEAVE_ENTRY" Or strFrmTag.ToUpper() = "LEAVE_ENCASHMENT" Or strFrmTag.ToUpper() = "COMPOFF_ENTRY" Or strFrmTag.ToUpper() = "COMPOFF_ENCASH" Then
                Using ObjMast As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_LEAVEGROUP", strDbtype, intGlobalUserID)
                    Dt_LeaveGroup = ObjMast.GetMaster(0, strDbtype).Tables("Master_info")
                End Using

                SortTable(Dt_LeaveGroup, "id")
                ddl_LeaveGroup.SelectedIndex = -1
                ddl_LeaveGroup.Items.Clear()
                ddl_LeaveGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_LeaveGroup.SourceDataString = New String(2) {"group_name", "start_month", "id"}
                ddl_LeaveGroup.SourceDataTable = Dt_LeaveGroup
                If ddl_LeaveGroup.Items.Count > 0 Then
                    ddl_LeaveGroup.SelectedIndex = 0
                End If
            End If
            blnLoad = False
        Catch ex As Exception
            ' An exception here skips the blnLoad reset at the end of the Try block.
            ShowErrorMessage(ex)
        End Try
    End Sub


End Class
