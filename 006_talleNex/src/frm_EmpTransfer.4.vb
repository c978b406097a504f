' Rebuilds the transfer screen each time the category in ddl_SelectText changes. For the chosen
' category it unticks every employee row, loads that category's master table through
' BCLCommonMaster, and fills a "current" list and a "new" list. In most categories the new list is
' the same table with the current selection removed. The loaded tables are kept in form-level
' fields shared with the rest of the partial class. A second If block then places and shows or
' hides the controls, because leave group and shift group use a different set of controls from the
' other categories.
Imports System.ServiceProcess
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Frm_EmpTransfer
    Inherits Form

    ''' <summary>
    ''' Runs one Try branch chosen by the exact text of ddl_SelectText, then always runs the layout
    ''' block at the end. If the text matches none of the eight categories, nothing is loaded, but
    ''' the layout block's Else branch still resets the controls to the default layout.
    ''' </summary>
    Private Sub BindDdltext()
        ' StrConv with ProperCase turns the upper-case category into title case, so "EMPLOYEE
        ' GROUP" gives "Current  Employee Group" and "New  Employee Group". The two spaces come
        ' from the literals.
        lbl_text.Text = "Current  " & StrConv(ddl_SelectText.Text, VbStrConv.ProperCase, 0)
        Label1.Text = "New  " & StrConv(ddl_SelectText.Text, VbStrConv.ProperCase, 0)


        ' Each branch repeats the same sequence: untick rows, load the master, fill ddl_text,
        ' filter, fill ddl_newtext, set the date format. Only the master key, the column names,
        ' the target fields and the date format differ between branches.
        If ddl_SelectText.Text = "COMPANY" Then

            Try
                ' Clears the chk column so no employee stays ticked when the category changes.
                ' With an empty grid, Rows.Count - 1 is -1, so the loop body does not run.
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next

                ' "COMPMST" picks the company master. GetMaster is called with 0, and only its
                ' "Master_info" table is kept. Using disposes objMaster once the table has been
                ' taken from it.
                Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDatabaseType, intGlobalUserID)
                    Dt_Comapny = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ' The index is reset to -1 and the items cleared before reloading. LoadingType and
                ' SourceDataString are set before SourceDataTable, and Items.Count is read
                ' straight after the table is assigned.
                ddl_text.SelectedIndex = -1
                ddl_text.Items.Clear()
                ddl_text.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ' Two columns are given here, company_nm and id. The same pair is used for the new
                ' list, so both lists are built alike.
                ddl_text.SourceDataString = New String(1) {"company_nm", "id"}
                ddl_text.SourceDataTable = Dt_Comapny

                ' The first entry is selected only when the table has rows. With an empty table,
                ' ddl_text.Text is not set by this branch, and the filter below uses whatever text
                ' it holds.
                If ddl_text.Items.Count > 0 Then
                    ddl_text.SelectedIndex = 0
                End If
                ' Excludes the current selection from the new list. Single quotes are doubled so
                ' the value stays one literal: a name O'Brien becomes 'O''Brien'. The filter stays
                ' on Dt_Comapny's DefaultView, and ToTable copies only the matching rows into
                ' dt_comp.
                Dt_Comapny.DefaultView.RowFilter = "company_nm <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dt_comp = Dt_Comapny.DefaultView.ToTable()
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()

                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_newtext.SourceDataString = New String(1) {"company_nm", "id"}

                ddl_newtext.SourceDataTable = dt_comp
                If ddl_newtext.Items.Count > 0 Then
                    ddl_newtext.SelectedIndex = 0
                End If
                ' Company, branch, department, designation and grade show a full date. Employee
                ' group, leave group and holiday group switch to month and year. Shift group
                ' leaves the format from the previous selection.
                dtp_ApplicableFrom.CustomFormat = "dd/MM/yyyy"

            Catch ex As Exception
                ' An exception skips the rest of this branch, so the lists may be left
                ' half-filled. The layout block after the If still runs.
                ShowErrorMessage(ex)

            End Try
        ElseIf ddl_SelectText.Text = "BRANCH" Then
            Try
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next
                ' "BRANCH" loads the location master. Its display column is name rather than
                ' company_nm, and the filtered copy goes into dttmp_branch.
                Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, intGlobalUserID)
                    Dt_Location = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_text.SelectedIndex = -1
                ddl_text.Items.Clear()
                ddl_text.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_text.SourceDataString = New String(1) {"name", "id"}

                ddl_text.SourceDataTable = Dt_Location

                If ddl_text.Items.Count > 0 Then
                    ddl_text.SelectedIndex = 0
                End If

                Dt_Location.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_branch = Dt_Location.DefaultView.ToTable()
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_newtext.SourceDataString = New String(1) {"name", "id"}
                ddl_newtext.SourceDataTable = dttmp_branch
                If ddl_newtext.Items.Count > 0 Then
                    ddl_newtext.SelectedIndex = 0
                End If
                dtp_ApplicableFrom.CustomFormat = "dd/MM/yyyy"

            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try
        ElseIf ddl_SelectText.Text = "DEPARTMENT" Then
            Try
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next
                Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEPARTMENT", strDatabaseType, intGlobalUserID)
                    Dt_Department = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_text.SelectedIndex = -1
                ddl_text.Items.Clear()
                ddl_text.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ' Department and designation pass only the name column, with no id, unlike the
                ' other categories.
                ddl_text.SourceDataString = New String(0) {"name"}
                ddl_text.SourceDataTable = Dt_Department
                If ddl_text.Items.Count > 0 Then
                    ddl_text.SelectedIndex = 0
                End If
                Dt_Department.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_dept = Dt_Department.DefaultView.ToTable()
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_newtext.SourceDataString = New String(0) {"name"}
                ddl_newtext.SourceDataTable = dttmp_dept
                If ddl_newtext.Items.Count > 0 Then
                    ddl_newtext.SelectedIndex = 0
                End If
                dtp_ApplicableFrom.CustomFormat = "dd/MM/yyyy"

            Catch ex As Exception
                ShowErrorMessage(ex)

            End Try
        ElseIf ddl_SelectText.Text = "DESIGNATION" Then
            Try
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next

                ' The designation master is fetched with the key "SELECT_DESIGNATION" and stored
                ' in Dt_design.
                Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDatabaseType, intGlobalUserID)
                    Dt_design = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_text.SelectedIndex = -1
                ddl_text.Items.Clear()

                ddl_text.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_text.SourceDataString = New String(0) {"name"}
                ddl_text.SourceDataTable = Dt_design
                If ddl_text.Items.Count > 0 Then
                    ddl_text.SelectedIndex = 0
                End If
                Dt_design.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_design = Dt_design.DefaultView.ToTable()
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_newtext.SourceDataString = New String(0) {"name"}
                ddl_newtext.SourceDataTable = dttmp_design
                If ddl_newtext.Items.Count > 0 Then
                    ddl_newtext.SelectedIndex = 0
                End If
                dtp_ApplicableFrom.CustomFormat = "dd/MM/yyyy"

            Catch ex As Exception
                ShowErrorMessage(ex)

            End Try
        ElseIf ddl_SelectText.Text = "EMPLOYEE GROUP" Then
            Try
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next
                ' The employee group list comes from the "EMPCATEGORY_COMBO" master.
                Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDatabaseType, intGlobalUserID)

                    Dt_EmpGroup = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_text.SelectedIndex = -1
                ddl_text.Items.Clear()

                ddl_text.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_text.SourceDataString = New String(1) {"name", "id"}
                ddl_text.SourceDataTable = Dt_EmpGroup
                If ddl_text.Items.Count > 0 Then
                    ddl_text.SelectedIndex = 0
                End If
                Dt_EmpGroup.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_empgrp = Dt_EmpGroup.DefaultView.ToTable()
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()

                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_newtext.SourceDataString = New String(1) {"name", "id"}
                ddl_newtext.SourceDataTable = dttmp_empgrp
                If ddl_newtext.Items.Count > 0 Then
                    ddl_newtext.SelectedIndex = 0
                End If
                ' The month/year format applies to the employee group date.
                dtp_ApplicableFrom.CustomFormat = "MMM/yyyy"


            Catch ex As Exception
                ShowErrorMessage(ex)

            End Try
        ElseIf ddl_SelectText.Text = "GRADE" Then
            Try
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next

                Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDatabaseType, intGlobalUserID)
                    Dt_grade = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_text.SelectedIndex = -1
                ddl_text.Items.Clear()
                ddl_text.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_text.SourceDataString = New String(1) {"name", "id"}
                ddl_text.SourceDataTable = Dt_grade
                If ddl_text.Items.Count > 0 Then
                    ddl_text.SelectedIndex = 0
                End If
                Dt_grade.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_grade = Dt_grade.DefaultView.ToTable()
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_newtext.SourceDataString = New String(1) {"name", "id"}
                ddl_newtext.SourceDataTable = dttmp_grade
                If ddl_newtext.Items.Count > 0 Then
                    ddl_newtext.SelectedIndex = 0
                End If
                dtp_ApplicableFrom.CustomFormat = "dd/MM/yyyy"

            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

        ElseIf ddl_SelectText.Text = "SHIFT GROUP" Then
            Try
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next


                ' The shift group branch sets no CustomFormat, so the date picker keeps whichever
                ' format the last category used.
                Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDatabaseType, intGlobalUserID)
                    Dt_shiftgrp = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_text.SelectedIndex = -1
                ddl_text.Items.Clear()

                ddl_text.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_text.SourceDataString = New String(1) {"name", "id"}
                ddl_text.SourceDataTable = Dt_shiftgrp

                If ddl_text.Items.Count > 0 Then
                    ddl_text.SelectedIndex = 0
                End If
                Dt_shiftgrp.DefaultView.RowFilter = "name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dttmp_shiftgrp = Dt_shiftgrp.DefaultView.ToTable()
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_newtext.SourceDataString = New String(1) {"name", "id"}
                ddl_newtext.SourceDataTable = dttmp_shiftgrp
                If ddl_newtext.Items.Count > 0 Then
                    ddl_newtext.SelectedIndex = 0
                End If
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

        ElseIf ddl_SelectText.Text = "LEAVE GROUP" Then
            Try
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next

                Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_LEAVEGRP", strDatabaseType, intGlobalUserID)
                    Dt_leavegrp = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using

                ' Leave group fills its own pair of combos, ddl_CurrLeavegrp and ddl_NewLeavegrp,
                ' with three columns. ddl_text and ddl_newtext are not reloaded here. Unlike the
                ' other branches, SelectedIndex is not reset to -1 before Clear.
                ddl_CurrLeavegrp.Items.Clear()
                ddl_CurrLeavegrp.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_CurrLeavegrp.SourceDataString = New String(2) {"group_name", "start_month", "Name"}
                ddl_CurrLeavegrp.SourceDataTable = Dt_leavegrp
                If ddl_CurrLeavegrp.Items.Count > 0 Then
                    ddl_CurrLeavegrp.SelectedIndex = 0
                End If


                ' The new list comes from a second master, "LEAVEGRP", called with intOldId
                ' instead of 0. It is not filtered against the current selection.
                Using objMaster2 As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGRP", strDatabaseType, intGlobalUserID)
                    Dt_leavegrp2 = objMaster2.GetMaster(intOldId, strDatabaseType).Tables("Master_info")
                End Using

                ddl_NewLeavegrp.Items.Clear()
                ddl_NewLeavegrp.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_NewLeavegrp.SourceDataString = New String(2) {"group_name", "start_month", "Name"}
                ddl_NewLeavegrp.SourceDataTable = Dt_leavegrp2
                If ddl_NewLeavegrp.Items.Count > 0 Then
                    ddl_NewLeavegrp.SelectedIndex = 0
                End If
                ' The date is set to month/year, but the layout block below disables the picker
                ' for this category.
                dtp_ApplicableFrom.CustomFormat = "MMM/yyyy"
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

        ElseIf ddl_SelectText.Text = "HOLIDAY GROUP" Then
            Try
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next

                ' Holiday groups are keyed on group_name rather than name, in the display column
                ' and in the RowFilter alike.
                Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_HOLIDAYGRP", strDatabaseType, intGlobalUserID)
                    Dt_holidaygrp = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_text.SelectedIndex = -1
                ddl_text.Items.Clear()

                ddl_text.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_text.SourceDataString = New String(1) {"group_name", "id"}
                ddl_text.SourceDataTable = Dt_holidaygrp

                If ddl_text.Items.Count > 0 Then
                    ddl_text.SelectedIndex = 0
                End If
                ' The same quote doubling as the other filters, applied to group_name, with the
                ' result going into dt_holiday.
                Dt_holidaygrp.DefaultView.RowFilter = "group_name <>'" & ddl_text.Text.Replace("'", "''") & "'"
                dt_holiday = Dt_holidaygrp.DefaultView.ToTable()
                ddl_newtext.SelectedIndex = -1
                ddl_newtext.Items.Clear()
                ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.DaDataTable
                ddl_newtext.SourceDataString = New String(1) {"group_name", "id"}
                ddl_newtext.SourceDataTable = dt_holiday
                If ddl_newtext.Items.Count > 0 Then
                    ddl_newtext.SelectedIndex = 0
                End If

                dtp_ApplicableFrom.CustomFormat = "MMM/yyyy"

            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

        End If
        ' The picker is enabled first so that every category except leave group leaves it enabled.
        ' The leave group branch switches it off again.
        dtp_ApplicableFrom.Enabled = True
        If ddl_SelectText.Text = "LEAVE GROUP" Then
            ddl_text.Visible = False
            ddl_NewLeavegrp.Visible = True
            ' The current leave combo takes the spot ddl_text uses (502,42), and the new leave
            ' combo takes ddl_newtext's spot (194,345). The swap is invisible to the user because
            ' the shared combos are hidden.
            ddl_CurrLeavegrp.Location = New Point(502, 42)
            ddl_newtext.Visible = False
            ddl_CurrLeavegrp.Visible = True
            ddl_NewLeavegrp.Location = New Point(194, 345)
            ddl_shift.Visible = False
            lbl_shift.Visible = False
            lbl_Appfrom.Location = New Point(367, 349)
            dtp_ApplicableFrom.Location = New Point(465, 345)
            ' The applicable-from date cannot be edited for leave group transfers.
            dtp_ApplicableFrom.Enabled = False

        ElseIf ddl_SelectText.Text = "SHIFT GROUP" Then
            ddl_text.Visible = True
            ddl_newtext.Visible = True
            ' ddl_NewLeavegrp is set visible here and hidden four lines later, so it ends up
            ' hidden.
            ddl_NewLeavegrp.Visible = True
            ddl_CurrLeavegrp.Visible = False
            ' The shift label is reused as the prompt for a default shift, which is offered only
            ' for shift group.
            lbl_shift.Text = "Select DefaultShift"
            dtp_ApplicableFrom.Visible = True
            ddl_NewLeavegrp.Visible = False
            ddl_shift.Visible = True
            lbl_shift.Visible = True
            ' The shift label and combo sit at 380 and 495. The applicable-from label and picker
            ' move right to 686 and 786 so the two pairs do not overlap.
            lbl_shift.Location = New Point(380, 349)
            ddl_shift.Location = New Point(495, 345)
            ddl_shift.Size = New Size(184, 21)
            lbl_Appfrom.Location = New Point(686, 349)
            dtp_ApplicableFrom.Location = New Point(786, 345)
        Else
            ' Also runs when the category matches no branch, restoring the shared combos to their
            ' default positions.
            ddl_text.Visible = True
            ddl_CurrLeavegrp.Visible = False
            ddl_shift.Visible = False
            lbl_shift.Visible = False
            ddl_newtext.Visible = True
            ddl_NewLeavegrp.Visible = False
            ' These positions undo the leave group layout, which moves other controls onto these
            ' same coordinates.
            ddl_text.Location = New Point(502, 42)
            ddl_newtext.Location = New Point(194, 345)
            ' The applicable-from controls return from the shift group positions to (367,349) and
            ' (465,345).
            lbl_Appfrom.Location = New Point(367, 349)
            dtp_ApplicableFrom.Location = New Point(465, 345)


        End If

    End Sub

End Class
