' Lets a user pick employees from a filterable checkbox grid and apply one bulk operation to them.
' The operation is chosen by the mode string passed to the constructor: leave carry-forward,
' applying, overriding or removing a leave group, assigning a pay group, adding, overriding or
' removing allowances, or applying an OT group. Load fills the filter combos, resolves their text
' to ids, and then FillGrid fetches the mode's candidate employees into Dt_Employee and binds them
' to DgvMain. The combos and the search box narrow the grid through
' Dt_Employee.DefaultView.RowFilter, while a header checkbox and the row checkboxes keep a shared
' checked count in step. On save, the checked employees still visible under the current filter are
' staged and passed as strstaticTable to the mode's DML call.
Imports CustomGridView.CustomGridView
Imports System.Runtime.InteropServices
Public Class frmLeaveProcess
    ''' <summary>
    ''' Employee rows returned by FillGrid for the current mode. Its DefaultView.RowFilter carries
    ''' every active combo or search filter, and btn_Save_Click reads the checked rows through that
    ''' view, so filtering also limits what gets saved.
    ''' </summary>
    Dim Dt_Employee As DataTable
    ''' <summary>
    ''' Only read by the parameterized constructor, which copies this empty table into Dt_Employee
    ''' so that Load can read a row count even when FillGrid matches no mode.
    ''' </summary>
    Dim Dt_Filter_Record As New DataTable
    Dim strFrmHdr, strFrmTag As String
    Dim strHeaderNm, strFormName, strLabelName, strTagType As String
    ''' <summary>
    ''' Snapshot of the rows visible under the current filter, refreshed by FillGrid,
    ''' Filter_MasterGrid and the search handler.
    ''' </summary>
    Dim Dt_Record As New DataTable
    ''' <summary>
    ''' blnFillGrid mutes DgvMain_CellEnter while FillGrid rebinds and rebuilds columns. blnLoad
    ''' mutes the combo and select-all handlers during Load, so setting combo text does not refilter
    ''' early. blnSort remembers the last row_num sort direction.
    ''' </summary>
    Dim blnFillGrid, blnLoad, blnSort As Boolean
    ''' <summary>
    ''' Ids that Get_Master_Id resolves from the combos; zero stands for the All entry and adds no
    ''' filter clause. vCurCelId keeps the search column so the current cell can be restored after
    ''' the view is refiltered.
    ''' </summary>
    Dim intMaster_Id, intMaster_Filter1_Id, intMaster_Filter2_Id, vCurCelId, intCompany_Id, intEmp_category_Id, int_LeaveGroup As Integer
    ''' <summary>
    ''' Pay group id for the pay and allowance modes. CheckControl also stores the resolved leave
    ''' group id here for LEAVE_ENTRY.
    ''' </summary>
    Dim intpaygrp As Integer
    ''' <summary>
    ''' OT group id resolved from ddl_LeaveGroup in OTGROUP mode.
    ''' </summary>
    Dim intOtgrp As Integer
    ''' <summary>
    ''' strFieldNm names the grid column the search box filters on; DgvMain_CellEnter sets it.
    ''' </summary>
    Dim strFieldNm, strEmpName, strTag, strCallType As String
    Dim Dt_Location As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Comapny As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_LeaveGroup As New DataTable
    Dim Dt_Employee_Selected As New DataTable
    Dim Dt_PayGroup As New DataTable
    Dim Dt_OtGrp As New DataTable
    Dim Dt_Designation As New DataTable
    Dim intApp_id As Integer
    Dim intRowCheck As Integer
    Dim intMaxSno As Integer
    ''' <summary>
    ''' TotalCheckBoxes is the row count when the selection was initialised. TotalCheckedCheckBoxes
    ''' is kept within 0..TotalCheckBoxes by RowCheckBoxClick and decides whether the header
    ''' checkbox shows checked.
    ''' </summary>
    Dim TotalCheckBoxes As Integer = 0
    Dim TotalCheckedCheckBoxes As Integer = 0
    ''' <summary>
    ''' Checkbox laid over the first column's header cell of DgvMain, used to toggle every row at
    ''' once.
    ''' </summary>
    Private HeaderCheckBox As CheckBox = Nothing
    ''' <summary>
    ''' Set while HeaderCheckBoxClick writes every row, so the CellValueChanged handler does not
    ''' count those writes one by one.
    ''' </summary>
    Private IsHeaderCheckBoxClicked As Boolean = False
    ''' <summary>
    ''' Earliest selectable month, read from the device layer and truncated to day 1 in OTGROUP
    ''' mode. The pay and allowance save branches compare the effective month against it.
    ''' </summary>
    Dim Min_date As Date
    ''' <summary>
    ''' Mode selector passed to the constructor. Every branch compares its upper-cased form, so
    ''' callers may pass it in any letter case.
    ''' </summary>
    Dim strMasterTag As String
    Dim strCompName As String
    Dim strBranchName As String
    Dim strdeptName As String
    Dim StrEmpgrpname As String
    Dim strLeaveGroup As String
    Dim strDatabaseType As String
    ''' <summary>
    ''' Applicable date from the caller. Load shows its month start, and the leave-group modes pass
    ''' it to the fetch and DML calls. Several save branches overwrite it with the picker's month
    ''' start.
    ''' </summary>
    Dim dt_Applicable As Date
    Dim dt_apply_from As Date
    Dim dtp_date As Date
    ''' <summary>
    ''' Windows message for a mouse press in the non-client area. Sent with HT_CAPTION, it makes the
    ''' window treat the press as a drag on its title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' Win32 SendMessage import, used here to start a window drag from the header panel.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' Releases the mouse capture the header panel takes on mouse-down, so the window manager can
    ''' take over the drag.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' Sets up the form in a fixed order. The combos must be filled and their text set before
    ''' Get_Master_Id can resolve the group id, and that id must exist before FillGrid queries
    ''' employees for it. With no employees it shows a mode-specific message and closes. Otherwise
    ''' it adapts labels per mode, wires painting and the header checkbox, and finally checks every
    ''' visible row.
    ''' </summary>
    Private Sub frmLeaveProcess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Suppresses the SelectedIndexChanged handlers while Fill_Master_Filter_Combo assigns
            ' combo text; without it they would refilter a grid that is not yet filled.
            blnLoad = True
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Fill_Master_Filter_Combo()
            Get_Master_Id()
            FillGrid()
            ' An empty result means nothing can be processed, so the form closes right after the
            ' message. A mode with no matching message closes silently.
            If Dt_Employee.Rows.Count = 0 Then
                If strMasterTag.ToUpper() = "LEAVE_ENTRY" Then
                    MessageBox.Show("Sorry No employee found for leave carry forward", "No Record found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf strMasterTag.ToUpper() = "LEAVEGROUP" Then
                    MessageBox.Show("Sorry No employee found to Apply this leave group " & Chr(13) & "Employee may have been taken leave ", "No Record found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf strMasterTag.ToUpper() = "EMPASSIGN" Then
                    MessageBox.Show("Sorry No Employee Found To Assign PayGroup. ", "No Record found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf strMasterTag.ToUpper() = "EMPNEWALW" Then
                    MessageBox.Show("Sorry No Employee Found To Apply New Allowance. ", "No Record found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf strMasterTag.ToUpper() = "EMP_OVERRIGHT_ALW" Then
                    MessageBox.Show("Sorry No Employee Found To Overright Allowance. ", "No Record found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf strMasterTag.ToUpper() = "EMP_REMOVE_ALW" Then
                    MessageBox.Show("Sorry No Employee Found To Remove Allowance. ", "No Record found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf strMasterTag.ToUpper() = "OTGROUP" Then
                    MessageBox.Show("Sorry No employee found to Apply this OT group ", "No Record found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_NEW" Then
                    MessageBox.Show("Sorry No Employee found to Apply New Leave", "No Record found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_OVERRIDE" Then
                    MessageBox.Show("Sorry No Record found to Override Leave", "No Record found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_REMOVE" Then
                    MessageBox.Show("Sorry No Record found to Remove Leave", "No Record found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                Me.Close()
                Exit Sub
            End If
            Dim dateist As Date
            Dim DeviceBCl As BCLWorkforce.BCLDevice
            Dim dte As Date
            ' The picker starts on the first day of the caller's month; for example, the 17th of a
            ' month becomes the 1st of that month.
            dateist = New Date(dt_Applicable.Date.Year, dt_Applicable.Date.Month, 1)
            dtp_ApplicableDate.Value = dateist
            ' The leave-group modes lock both the group combo and the date, because the caller
            ' already fixed the group and applicable date that FillGrid used.
            If strMasterTag.ToUpper() = "LEAVEGROUP" Then
                ddl_LeaveGroup.Enabled = False
                dtp_ApplicableDate.Visible = True
                Label5.Visible = True
                Label5.Text = "Applicable Date"
                Label5.Location = New Point(692, 4)
                lbl_Header.Text = "Apply Leave Group"
                dtp_ApplicableDate.Enabled = False
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_NEW" Then
                ddl_LeaveGroup.Enabled = False
                dtp_ApplicableDate.Visible = True
                Label5.Visible = True
                Label5.Text = "Applicable Date"
                Label5.Location = New Point(695, 4)
                lbl_Header.Text = "Apply New Leave"
                dtp_ApplicableDate.Enabled = False
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_OVERRIDE" Then
                ddl_LeaveGroup.Enabled = False
                dtp_ApplicableDate.Visible = True
                Label5.Visible = True
                Label5.Text = "Applicable Date"
                Label5.Location = New Point(695, 4)
                lbl_Header.Text = "Override Leave"
                dtp_ApplicableDate.Enabled = False
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_REMOVE" Then
                ddl_LeaveGroup.Enabled = False
                dtp_ApplicableDate.Visible = True
                Label5.Visible = True
                Label5.Text = "Applicable Date"
                Label5.Location = New Point(695, 4)
                lbl_Header.Text = "Remove Leave"
                dtp_ApplicableDate.Enabled = False
            ElseIf strMasterTag.ToUpper() = "EMPASSIGN" Then
                dtp_ApplicableDate.Visible = True
                lbl_Header.Text = "Assign Group To Employee"
                ddl_LeaveGroup.Enabled = False
                Label5.Text = "Effective Month"
                lbl_LeaveGroup.Text = "Pay Group"
            ElseIf strMasterTag.ToUpper() = "EMPNEWALW" Then
                dtp_ApplicableDate.Visible = True
                lbl_Header.Text = "Allow New Allowance To Employee"
                ddl_LeaveGroup.Enabled = False
                Label5.Text = "Effective Month"
                lbl_LeaveGroup.Text = "Pay Group"
            ElseIf strMasterTag.ToUpper() = "EMP_OVERRIGHT_ALW" Then
                dtp_ApplicableDate.Visible = True
                lbl_Header.Text = "Overright Opening Allowance To Employee"
                ddl_LeaveGroup.Enabled = False
                Label5.Text = "Effective Month"
                lbl_LeaveGroup.Text = "Pay Group"
            ElseIf strMasterTag.ToUpper() = "EMP_REMOVE_ALW" Then
                dtp_ApplicableDate.Visible = True
                lbl_Header.Text = "Remove Allowances To Employee"
                ddl_LeaveGroup.Enabled = False
                Label5.Text = "Effective Month"
                lbl_LeaveGroup.Text = "Pay Group"
                ' Removal mode reuses the save button as Delete, and btn_Save_Click asks for
                ' delete confirmation in this mode.
                btn_Save.Text = "Delete"
            ElseIf strMasterTag.ToUpper() = "OTGROUP" Then
                dtp_ApplicableDate.Visible = False
                lbl_Header.Text = "Apply OT Group"
                ddl_LeaveGroup.Enabled = False
                Label5.Visible = False
                lbl_LeaveGroup.Text = "OT Group"

                ' OTGROUP bounds the picker from the earliest month the device layer returns up to
                ' today. The device object is disposed in Finally even if reading the date fails.
                DeviceBCl = New BCLWorkforce.BCLDevice(G_ConString, 37, strDatabaseType)
                Try
                    Min_date = DeviceBCl.GetMax_MinDate(37, "MIN", strDatabaseType)
                    ' Truncating to day 1 keeps MinDate aligned with the month-start values the
                    ' picker is set to; for example, a minimum on the 20th becomes the 1st of that
                    ' month.
                    dte = New Date(Min_date.Year, Min_date.Month, 1)
                    Min_date = dte
                    dtp_ApplicableDate.MinDate = Min_date.Date
                    dtp_ApplicableDate.MaxDate = Now.Date
                Finally
                    If DeviceBCl IsNot Nothing Then
                        DeviceBCl.Dispose()
                    End If
                End Try

            End If
            ' Paint draws the blue border, and Resize repaints the whole form so the border
            ' follows the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.OnlySelect
            ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.OnlySelect
            ddl_Location.DropDownStyle = CustomComboBox.CustomDropDownStyle.OnlySelect
            ddl_Department.DropDownStyle = CustomComboBox.CustomDropDownStyle.OnlySelect
            ddl_LeaveGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.OnlySelect
            ' The header checkbox is created checked, matching the all-rows-checked state set at
            ' the end of Load.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            ' The handlers are live from here on, so the filter and select-all steps below take
            ' effect.
            blnLoad = False

            ' The combo filters are applied before rows are counted, so TotalCheckBoxes reflects
            ' only the visible rows.
            Filter_MasterGrid()
            ' Clearing first guarantees that setting True raises CheckedChanged. Its handler
            ' writes 1 into every row's chk cell, and each write passes through RowCheckBoxClick,
            ' raising TotalCheckedCheckBoxes from 0 up to TotalCheckBoxes.
            chk_AllEmp.Checked = False
            TotalCheckBoxes = DgvMain.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            ' The select-all checkbox serves only as a load-time trigger; after this, the header
            ' checkbox takes over.
            chk_AllEmp.Visible = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a 1-pixel blue frame inside the form bounds. Width-1 and Height-1 keep the right and
    ''' bottom edges inside the drawable area. Paint events from other senders are ignored by
    ''' comparing their name with the form's.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim c As Control = CType(sender, Control)
        If c.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Width - 1, Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Resize handler that calls the base Invalidate, so the whole form, including the BorderPaint
    ''' frame, is redrawn.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Lets the user drag the form by its header panel: releasing capture and sending a caption
    ''' mouse-down hands the drag to the window manager. Dragging is skipped while the global
    ''' blnWizardOn flag is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' Creates the 15x15 checkbox as a child of DgvMain. Its position is set later by
    ''' ResetHeaderCheckBoxLocation whenever the header cell is painted.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        DgvMain.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Checked = True
    End Sub
    ''' <summary>
    ''' Counts single-row checkbox changes. It is skipped during HeaderCheckBoxClick, which sets the
    ''' count itself after changing every row.
    ''' </summary>
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvMain.CellValueChanged
        If Not IsHeaderCheckBoxClicked Then
            RowCheckBoxClick(CType(DgvMain(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub
    ''' <summary>
    ''' A checkbox click only marks the cell dirty. Committing here raises CellValueChanged at once
    ''' rather than when the cell loses focus, so the header checkbox updates immediately.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DgvMain.CurrentCellDirtyStateChanged
        If TypeOf DgvMain.CurrentCell Is DataGridViewCheckBoxCell Then
            DgvMain.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    ''' <summary>
    ''' Mouse clicks and the Space key both route to HeaderCheckBoxClick, which uses the checkbox's
    ''' current Checked value for every row.
    ''' </summary>
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub
    ''' <summary>
    ''' Row -1 is the header row. Repositioning on every paint of the first header cell keeps the
    ''' checkbox centred after scrolling or column resizing.
    ''' </summary>
    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles DgvMain.CellPainting
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub
    ''' <summary>
    ''' Centres the checkbox using integer division. For example, a header cell at X 0 that is 30
    ''' wide and 23 high gives X = 0 + (30-15)\2 + 1 = 8 and Y = top + (23-15)\2 + 1 = top + 5.
    ''' </summary>
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRectangle As Rectangle = DgvMain.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point
        oPoint.X = oRectangle.Location.X + (((oRectangle.Width) - HeaderCheckBox.Width) \ 2) + 1
        oPoint.Y = oRectangle.Location.Y + (((oRectangle.Height) - HeaderCheckBox.Height) \ 2) + 1
        HeaderCheckBox.Location = oPoint
    End Sub
    ''' <summary>
    ''' Writes the header's state into the chk cell of every row the grid currently shows. Rows
    ''' hidden by a filter are not in DgvMain.Rows, so they keep their previous chk value.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True
        Dim Row As DataGridViewRow
        For Each Row In DgvMain.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' RefreshEdit pushes the new values into a cell that is in edit mode, so the current cell
        ' does not keep showing its old state.
        DgvMain.RefreshEdit()
        ' The count jumps straight to full or to zero; for example, with 40 rows, checking the
        ' header sets it to 40.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub
    ''' <summary>
    ''' Moves the checked count by one and re-derives the header state. The count is clamped to
    ''' 0..TotalCheckBoxes, and the header shows checked only when the count equals TotalCheckBoxes.
    ''' For example, with 10 rows all checked, unchecking one gives 9 and clears the header.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If Not RCheckBox Is Nothing Then
            ' DBNull counts as unchecked; any nonzero value, such as 1 written by the select-all
            ' loop, counts as checked.
            Dim c As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)
            If c <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf c = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If
            ' Setting Checked in code raises neither MouseClick nor KeyUp, so this does not loop
            ' back into HeaderCheckBoxClick.
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Fetches the mode's candidate employees into Dt_Employee and rebuilds DgvMain's columns. Each
    ''' mode picks its own master key and id: the leave-group modes pass int_LeaveGroup, the pay and
    ''' allowance modes intpaygrp, and OTGROUP intOtgrp, all set beforehand by Get_Master_Id.
    ''' LEAVEGROUP and the pay, allowance and OT modes query as of today, while LEAVEGROUP_NEW,
    ''' _OVERRIDE and _REMOVE query as of dt_Applicable.
    ''' </summary>
    Private Sub FillGrid()
        Try
            ' blnFillGrid stays set until the columns are built, so CellEnter events raised by
            ' binding do not set strFieldNm to a transient column.
            blnFillGrid = True
            If strMasterTag.ToUpper() = "LEAVE_ENTRY" Then
                Using ObjLeaveGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPLEAVEFORWARD", strDatabaseType, 1)
                    Dt_Employee = ObjLeaveGroup.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP" Then
                Using objLeaveCanc As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP", strDatabaseType, 1)
                    Dt_Employee = objLeaveCanc.GetMasterById(int_LeaveGroup, Now.Date, strDatabaseType, 0).Tables("Master_info")
                End Using
            ElseIf strMasterTag.ToUpper() = "EMPASSIGN" Then
                Using objPaygroup_grid As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPASSIGN_GRID", strDatabaseType, 1)
                    Dt_Employee = objPaygroup_grid.GetMasterById(intpaygrp, Now.Date, strDatabaseType, 0).Tables("Master_info")
                End Using
            ElseIf strMasterTag.ToUpper() = "EMPNEWALW" Then
                Using objNewAlw_grid As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPNEWALW_GRID", strDatabaseType, 1)
                    Dt_Employee = objNewAlw_grid.GetMasterById(intpaygrp, Now.Date, strDatabaseType, 0).Tables("Master_info")
                End Using
            ElseIf strMasterTag.ToUpper() = "EMP_OVERRIGHT_ALW" Or strMasterTag.ToUpper() = "EMP_REMOVE_ALW" Then
                Using objOpenAlw_grid As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPOVERRIGHT_GRID", strDatabaseType, 1)
                    Dt_Employee = objOpenAlw_grid.GetMasterById(intpaygrp, Now.Date, strDatabaseType, 0).Tables("Master_info")
                End Using
            ElseIf strMasterTag.ToUpper() = "OTGROUP" Then
                Using objOPT_grid As New BCLWorkforce.BCLCommonMaster(G_ConString, "OTGROUP_GRID", strDatabaseType, 1)
                    Dt_Employee = objOPT_grid.GetMasterById(intOtgrp, Now.Date, strDatabaseType, 0).Tables("Master_info")
                End Using
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_NEW" Then
                Using objLeaveCanc As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP_NEW", strDatabaseType, 1)
                    Dt_Employee = objLeaveCanc.GetMasterById(int_LeaveGroup, dt_Applicable, strDatabaseType, 0).Tables("Master_info")
                End Using
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_OVERRIDE" Then
                Using objLeaveCanc As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP_OVERRIDE", strDatabaseType, 1)
                    Dt_Employee = objLeaveCanc.GetMasterById(int_LeaveGroup, dt_Applicable, strDatabaseType, 0).Tables("Master_info")
                End Using
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_REMOVE" Then
                Using objLeaveCanc As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP_REMOVE", strDatabaseType, 1)
                    Dt_Employee = objLeaveCanc.GetMasterById(int_LeaveGroup, dt_Applicable, strDatabaseType, 0).Tables("Master_info")
                End Using
            End If
            ' An empty result leaves the grid unbound; Load then sees zero rows and closes the
            ' form.
            If Dt_Employee.Rows.Count = 0 Then Exit Sub
            ' Clearing DataSource first forces a full rebind even when the same table object is
            ' assigned again.
            DgvMain.DataSource = Nothing
            DgvMain.DataSource = Dt_Employee
            ' The result must contain a chk column. Moving it to ordinal 0 puts the checkbox
            ' first, which the header checkbox, the frozen first column and the column-0 guard in
            ' the search handler all rely on.
            Dt_Employee.Columns("chk").SetOrdinal(0)
            DgvMain.GridDateFormat = "dd/MM/yyyy"
            DgvMain.AutoGenerateColumns = False
            DgvMain.CreateCheckBox("chk", "", 30, False, True, False, False)
            DgvMain.CreateTextBox("employee_id", "employee_id", 0, True, False)
            DgvMain.CreateTextBox("employee_code", "Employee Code", 120, True, True)
            DgvMain.CreateTextBox("card_no", "Card No", 80, True, True)
            DgvMain.CreateTextBox("employee_name", "Employee Name", 200, True, True)
            DgvMain.CreateTextBox("Branch", "Branch", 100, True, True)
            DgvMain.CreateTextBox("Department", "Department", 100, True, True)
            DgvMain.CreateTextBox("Designation", "Designation", 100, True, True)
            DgvMain.CreateTextBox("Category", "Category", 100, True, True)
            DgvMain.CreateTextBox("join_date", "Joining Date", 100, True, True)
            DgvMain.CreateTextBox("Gender", "Gender", 70, True, True)
            DgvMain.CreateTextBox("is_active", "is_active", 0, True, False)
            DgvMain.CreateTextBox("comp_id", "comp_id", 0, True, False)
            DgvMain.CreateTextBox("branch_id", "branch_id", 0, True, False)
            DgvMain.CreateTextBox("department_id", "department_id", 0, True, False)
            DgvMain.CreateTextBox("designation_id", "designation_id", 0, True, False)
            DgvMain.CreateTextBox("category_id", "category_id", 0, True, False)
            ' The hidden group column depends on the mode: paygroup_id for the pay and allowance
            ' modes, ot_grp_id for OTGROUP, and leave_group otherwise.
            If strMasterTag.ToUpper() = "EMPASSIGN" Or strMasterTag.ToUpper() = "EMPNEWALW" Or strMasterTag.ToUpper() = "EMP_OVERRIGHT_ALW" Or strMasterTag.ToUpper() = "EMP_REMOVE_ALW" Then
                DgvMain.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)
            ElseIf strMasterTag.ToUpper() = "OTGROUP" Then
                DgvMain.CreateTextBox("ot_grp_id", "ot_grp_id", 0, True, False)
            Else
                DgvMain.CreateTextBox("leave_group", "leave_group", 0, True, False)
            End If
            ' row_num backs the sort that is toggled from the third column's header.
            DgvMain.CreateTextBox("row_num", "row_num", 0, True, False)
            Dt_Record = Dt_Employee.Copy()
            blnFillGrid = False
            DgvMain.MultiSelect = False
            DgvMain.DefaultCellStyle.BackColor = Color.White
            DgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            DgvMain.Focus()
            ' Freezing the checkbox column keeps it visible when the wide grid scrolls
            ' horizontally.
            DgvMain.Columns(0).Frozen = True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Re-reads the combo ids and rebuilds the row filter from scratch. The base clause
    ''' employee_id&gt;0 lets every other clause start with "and", and an id of 0 (the All row) adds
    ''' nothing. For example, department 5 and company 3 with the other combos on All give
    ''' "employee_id&gt;0 and department_id=5 and comp_id=3".
    ''' </summary>
    Private Sub Filter_MasterGrid()
        Try
            Dim strMasterfilter1, strMasterFilter2, strCompany, strEmpCategory, strLeaveGroup, strMasterSearch As String
            Get_Master_Id()
            If intCompany_Id = 0 Then
                strCompany = ""
            Else
                strCompany = " and comp_id=" & intCompany_Id.ToString() & ""
            End If
            If intMaster_Filter1_Id = 0 Then
                strMasterfilter1 = ""
            Else
                strMasterfilter1 = " and branch_id=" & intMaster_Filter1_Id.ToString() & ""
            End If
            If intMaster_Filter2_Id = 0 Then
                strMasterFilter2 = ""
            Else
                strMasterFilter2 = " and department_id=" & intMaster_Filter2_Id.ToString() & ""
            End If
            If intEmp_category_Id = 0 Then
                strEmpCategory = ""
            Else
                strEmpCategory = " and Category_id=" & intEmp_category_Id.ToString() & ""
            End If
            If int_LeaveGroup = 0 Then
                strLeaveGroup = ""
            Else
                strLeaveGroup = " and leave_group=" & int_LeaveGroup.ToString() & ""
            End If
            strMasterSearch = "employee_id>0"
            ' Assigning RowFilter replaces any search filter set by txt_Search_TextChanged, and
            ' the grid updates at once because it is bound to this view.
            Dt_Employee.DefaultView.RowFilter = strMasterSearch & strMasterfilter1 & strMasterFilter2 & strCompany & strEmpCategory
            Dt_Record = Dt_Employee.DefaultView.ToTable().Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Turns each combo's text into an id by matching the name column of its lookup table. Quotes
    ''' are doubled so that names containing an apostrophe still form a valid filter. A name with no
    ''' match yields 0, the All value, while an empty combo leaves the previous id untouched.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            Dim drarr() As DataRow
            If ddl_Location.Text.Length > 0 Then
                drarr = Dt_Location.Select("name='" & (ddl_Location.Text.Trim().Replace("'", "''") & "'"))
                If drarr.Length > 0 Then
                    intMaster_Filter1_Id = drarr(0).Item("id")
                Else
                    intMaster_Filter1_Id = 0
                End If
            End If
            If ddl_Department.Text.Length > 0 Then
                drarr = Dt_Department.Select("name='" & (ddl_Department.Text.Trim().Replace("'", "''") & "'"))
                If drarr.Length > 0 Then
                    intMaster_Filter2_Id = drarr(0).Item("id")
                Else
                    intMaster_Filter2_Id = 0
                End If
            End If
            If ddl_Company.Text.Length > 0 Then
                drarr = Dt_Comapny.Select("company_nm='" & (ddl_Company.Text.Trim().Replace("'", "''") & "'"))
                If drarr.Length > 0 Then
                    intCompany_Id = drarr(0).Item("id")
                Else
                    intCompany_Id = 0
                End If
            End If
            If ddl_EmpGroup.Text.Length > 0 Then
                drarr = Dt_EmpGroup.Select("name='" & (ddl_EmpGroup.Text.Trim().Replace("'", "''") & "'"))
                If drarr.Length > 0 Then
                    intEmp_category_Id = drarr(0).Item("id")
                Else
                    intEmp_category_Id = 0
                End If
            End If
            ' ddl_LeaveGroup is shared: Fill_Master_Filter_Combo binds it to pay groups, OT groups
            ' or leave groups by mode. The lookup here must therefore use the same mode's table,
            ' and each table is keyed by a different name column.
            If ddl_LeaveGroup.Text.Length > 0 Then
                If strMasterTag.ToUpper() = "EMPASSIGN" Or strMasterTag.ToUpper() = "EMPNEWALW" Or strMasterTag.ToUpper() = "EMP_OVERRIGHT_ALW" Or strMasterTag.ToUpper() = "EMP_REMOVE_ALW" Then
                    drarr = Dt_PayGroup.Select("grp_name='" & (ddl_LeaveGroup.Text.Trim().Replace("'", "''") & "'"))
                    If drarr.Length > 0 Then
                        intpaygrp = drarr(0).Item("id")
                    Else
                        intpaygrp = 0
                    End If
                ElseIf strMasterTag.ToUpper() = "OTGROUP" Then
                    drarr = Dt_OtGrp.Select("grp_name='" & (ddl_LeaveGroup.Text.Trim().Replace("'", "''") & "'"))
                    If drarr.Length > 0 Then
                        intOtgrp = drarr(0).Item("id")
                    Else
                        intOtgrp = 0
                    End If
                ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_NEW" Then

                    drarr = Dt_LeaveGroup.Select("group_name='" & (ddl_LeaveGroup.Text.Trim().Replace("'", "''") & "'"))
                    If drarr.Length > 0 Then
                        int_LeaveGroup = drarr(0).Item("id")
                    Else
                        int_LeaveGroup = 0
                    End If
                Else
                    drarr = Dt_LeaveGroup.Select("group_name='" & (ddl_LeaveGroup.Text.Trim().Replace("'", "''") & "'"))
                    If drarr.Length > 0 Then
                        int_LeaveGroup = drarr(0).Item("id")
                    Else
                        int_LeaveGroup = 0
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Loads each lookup table, adds an All row with id 0, sorts it by id through SortTable and
    ''' binds it to its combo. Get_Master_Id maps the text All back to 0, which the filters treat as
    ''' no restriction. At the end, the combos take the names the caller passed to the constructor.
    ''' </summary>
    Private Sub Fill_Master_Filter_Combo()
        Try
            ddl_EmpGroup.Visible = True
            Dim dr As DataRow
            Dt_Comapny = New DataTable
            Using objComMst As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDatabaseType, intGlobalUserID)
                Dt_Comapny = objComMst.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' The All row uses id 0, which Filter_MasterGrid reads as no restriction on that
            ' field.
            dr = Dt_Comapny.NewRow
            dr("id") = 0
            dr("Company_nm") = "All"
            Dt_Comapny.Rows.Add(dr)
            SortTable(Dt_Comapny, "id")
            ddl_Company.SelectedIndex = -1
            ddl_Company.Items.Clear()
            ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Company.SourceDataString = New String(1) {"company_nm", "id"}
            ddl_Company.SourceDataTable = Dt_Comapny
            Dt_Location = New DataTable
            Using ObjLocation As New BCLWorkforce.BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, intGlobalUserID)
                Dt_Location = ObjLocation.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dr = Dt_Location.NewRow
            dr("id") = 0
            dr("name") = "All"
            Dt_Location.Rows.Add(dr)
            SortTable(Dt_Location, "id")
            ddl_Location.SelectedIndex = -1
            ddl_Location.Items.Clear()
            ddl_Location.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Location.SourceDataString = New String(1) {"name", "id"}
            ddl_Location.SourceDataTable = Dt_Location
            Dt_Department = New DataTable
            Using objDept As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEPARTMENT", strDatabaseType, intGlobalUserID)
                Dt_Department = objDept.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dr = Dt_Department.NewRow
            dr("id") = 0
            dr("name") = "All"
            Dt_Department.Rows.Add(dr)
            SortTable(Dt_Department, "id")
            ddl_Department.SelectedIndex = -1
            ddl_Department.Items.Clear()
            ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ' The department combo binds only the name column, while the others also bind id.
            ddl_Department.SourceDataString = New String(0) {"name"}
            ddl_Department.SourceDataTable = Dt_Department
            Dt_EmpGroup = New DataTable
            Using objDept As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDatabaseType, intGlobalUserID)
                Dt_EmpGroup = objDept.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dr = Dt_EmpGroup.NewRow
            dr("id") = 0
            dr("name") = "All"
            Dt_EmpGroup.Rows.Add(dr)
            SortTable(Dt_EmpGroup, "id")
            ddl_EmpGroup.SelectedIndex = -1
            ddl_EmpGroup.Items.Clear()
            ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_EmpGroup.SourceDataString = New String(1) {"name", "id"}
            ddl_EmpGroup.SourceDataTable = Dt_EmpGroup
            ' LEAVE_ENTRY reads leave groups from a separate master key. The other modes drop the
            ' remarks column from the general leave-group table before binding.
            If strMasterTag.ToUpper() = "LEAVE_ENTRY" Then
                Using objLeaveGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_LEAVEGROUP", strDatabaseType, 1)
                    Dt_LeaveGroup = objLeaveGroup.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
            Else
                Using objLeaveGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP", strDatabaseType, 1)
                    Dt_LeaveGroup = objLeaveGroup.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                Dt_LeaveGroup.Columns.Remove("remarks")
            End If
            SortTable(Dt_LeaveGroup, "id")
            ddl_LeaveGroup.SelectedIndex = -1
            ddl_LeaveGroup.Items.Clear()
            ddl_LeaveGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_LeaveGroup.SourceDataString = New String(1) {"group_name", "id"}
            ddl_LeaveGroup.SourceDataTable = Dt_LeaveGroup

            ' The pay and allowance modes and OTGROUP rebind ddl_LeaveGroup to their own tables,
            ' replacing the leave groups bound just above.
            If strMasterTag.ToUpper() = "EMPASSIGN" Or strMasterTag.ToUpper() = "EMPNEWALW" Or strMasterTag.ToUpper() = "EMP_OVERRIGHT_ALW" Or strMasterTag.ToUpper() = "EMP_REMOVE_ALW" Then
                Using objPayGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "PAYGROUP_COMBO", strDatabaseType, 1)
                    Dt_PayGroup = objPayGroup.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                SortTable(Dt_PayGroup, "id")
                ddl_LeaveGroup.Items.Clear()
                ddl_LeaveGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ddl_LeaveGroup.SourceDataString = New String(1) {"grp_name", "id"}
                ddl_LeaveGroup.SourceDataTable = Dt_PayGroup
                ddl_LeaveGroup.SelectedIndex = -1
            ElseIf strMasterTag.ToUpper() = "OTGROUP" Then
                Using objOtGrp As New BCLWorkforce.BCLCommonMaster(G_ConString, "OT_COMBO", strDatabaseType, 1)
                    Dt_OtGrp = objOtGrp.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                SortTable(Dt_OtGrp, "id")
                ddl_LeaveGroup.Items.Clear()
                ddl_LeaveGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ddl_LeaveGroup.SourceDataString = New String(1) {"grp_name", "id"}
                ddl_LeaveGroup.SourceDataTable = Dt_OtGrp
                ddl_LeaveGroup.SelectedIndex = -1
            End If

            ' Setting the text selects the caller's choices. blnLoad is still set, so their change
            ' events do not refilter yet, and Get_Master_Id resolves them to ids next.
            ddl_Company.Text = strCompName
            ddl_Location.Text = strBranchName
            ddl_Department.Text = strdeptName
            ddl_EmpGroup.Text = StrEmpgrpname
            ddl_LeaveGroup.Text = strLeaveGroup
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' After loading, each filter combo reapplies Filter_MasterGrid when its selection changes.
    ''' </summary>
    Private Sub ddl_Company_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Company.SelectedIndexChanged
        If blnLoad Then Exit Sub
        Filter_MasterGrid()
    End Sub
    Private Sub ddl_Master_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Location.SelectedIndexChanged
        If blnLoad Then Exit Sub
        Filter_MasterGrid()
    End Sub
    Private Sub ddl_Master_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Department.SelectedIndexChanged
        If blnLoad Then Exit Sub
        Filter_MasterGrid()
    End Sub
    ''' <summary>
    ''' Narrows the grid to rows whose current search column starts with the typed text. Nothing is
    ''' filtered while the checkbox column is current. The search filter keeps the branch and
    ''' department restrictions but not company or category, and empty text restores the full combo
    ''' filter. Afterwards, the first row becomes current in the same column.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If Dt_Employee.Rows.Count = 0 Then Exit Sub
            If DgvMain.RowCount > 0 AndAlso DgvMain.CurrentCell.ColumnIndex = 0 Then Exit Sub
            If (DgvMain.RowCount - 1) < 0 Then
                vCurCelId = vCurCelId
            ElseIf (DgvMain.RowCount - 1) = 0 Then
                vCurCelId = DgvMain.CurrentCell.ColumnIndex
            Else
                vCurCelId = DgvMain.CurrentCell.ColumnIndex
            End If
            If txt_Search.Text.Trim.Length > 0 Then
                If intMaster_Filter1_Id = 0 And intMaster_Filter2_Id <> 0 Then
                    ' Apostrophes become spaces, and the text passes through EscapeLikeText before
                    ' use as a Like prefix. Converting to System.String allows prefix matching on
                    ' numeric or date columns. For example, typing 10 on card_no with only branch
                    ' 2 set gives "Convert([card_no],'System.String') Like '10%' and branch_id=2".
                    Dt_Employee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and department_id=" & intMaster_Filter2_Id.ToString() & ""
                ElseIf intMaster_Filter1_Id <> 0 And intMaster_Filter2_Id = 0 Then
                    Dt_Employee.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and branch_id=" & intMaster_Filter1_Id.ToString() & " "
                ElseIf intMaster_Filter1_Id = 0 And intMaster_Filter2_Id = 0 Then
                    Dt_Employee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%' "
                Else
                    Dt_Employee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and branch_id=" & intMaster_Filter1_Id.ToString() & " and department_id=" & intMaster_Filter2_Id.ToString() & ""
                End If
                Dt_Record = Dt_Employee.DefaultView.ToTable().Copy()
            Else
                Filter_MasterGrid()
            End If
            ' With no rows left there is no cell to select, so restoring the current cell is
            ' skipped.
            If (DgvMain.RowCount - 1) < 0 Then
                Exit Sub
            End If
            Dt_Record = Dt_Employee.DefaultView.ToTable().Copy()
            ' Puts the current cell on the first row in the remembered column, so the user can
            ' keep typing or navigate.
            DgvMain.CurrentCell = DgvMain(vCurCelId, 0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Arrow keys in the search box go to GridCol_TextSerch along with the grid; all other keys are
    ''' left to the text box.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If (e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down) Then Exit Sub
            GridCol_TextSerch(sender, DgvMain, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clicking the third column's header toggles a sort on the hidden row_num column. The first
    ''' click sorts descending because blnSort begins False; other headers are ignored here.
    ''' </summary>
    Private Sub DgvMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DgvMain.ColumnHeaderMouseClick
        Try
            If e.ColumnIndex = 2 Then
                If blnSort Then
                    DgvMain.Sort(DgvMain.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    DgvMain.Sort(DgvMain.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing the text raises TextChanged, which reapplies the combo filters through
    ''' Filter_MasterGrid unless the checkbox column is current.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub
    Private Sub ddl_EmpGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_EmpGroup.SelectedIndexChanged
        If blnLoad Then Exit Sub
        Filter_MasterGrid()
    End Sub
    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores the mode, the caller's preselected combo names and the dates before
    ''' InitializeComponent, and Load reads all of them. strDbtype defaults to SQL, which decides
    ''' the staging format in btn_Save_Click. Omitted dates arrive as Date's default value.
    ''' </summary>
    Sub New(ByVal strMasterType As String, Optional ByVal strComp As String = "", Optional ByVal strBranch As String = "", Optional ByVal strdept As String = "", _
            Optional ByVal StrEmpgrp As String = "", Optional ByVal strLeaveGrp As String = "", Optional ByVal date_app As Date = Nothing, Optional ByVal date_for_year As Date = Nothing, Optional ByVal strDbtype As String = "SQL")

        ' Gives Dt_Employee an empty table with no columns, so it is not Nothing even when
        ' FillGrid matches no mode.
        Dt_Employee = Dt_Filter_Record.Copy
        strCompName = strComp
        strBranchName = strBranch
        strdeptName = strdept
        StrEmpgrpname = StrEmpgrp
        strLeaveGroup = strLeaveGrp
        strMasterTag = strMasterType
        dt_Applicable = date_app
        dt_apply_from = date_for_year
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes 1 or 0 into every row's chk cell, and each write raises CellValueChanged and so
    ''' passes through RowCheckBoxClick. It is ignored during Load, which triggers it once loading
    ''' is finished.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllEmp.Checked = True Then
                For intRowCheck = 0 To DgvMain.Rows.Count - 1
                    Me.DgvMain.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To DgvMain.Rows.Count - 1
                    Me.DgvMain.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Collects the checked employees from the currently filtered view, stages them and then runs
    ''' the DML for the mode. Only employee_id is kept, and rows hidden by the combo or search
    ''' filter are left out even if their chk is 1. With nothing checked, it warns and stops before
    ''' staging. Any exception drops the staging table before the error is shown.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            Dim Dt_Filter_Emp_Selected As New DataTable
            Dim Dt_Emp_filter As New DataTable
            Dim splitStr As String()
            ' splitStr(1) is employee_id, the only column projected into the staged table.
            splitStr = "chk,employee_id".Split(",")
            Dt_Emp_filter = Dt_Employee.DefaultView.ToTable
            ' The table from ToTable already reflects the current filter, so this second filter
            ' picks the checked rows among the visible ones.
            Dt_Emp_filter.DefaultView.RowFilter = "chk=1"
            Dt_Filter_Emp_Selected = Dt_Emp_filter.DefaultView.ToTable(String.Empty, False, splitStr(1))
            If Dt_Filter_Emp_Selected.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Staging happens before any mode branch: it is called with XML for SQL and with TABLE
            ' for other database types. Every DML call below receives the staged name through
            ' strstaticTable.
            If strDatabaseType = "SQL" Then
                CraeteStaticBulk_EmpTable(Dt_Filter_Emp_Selected, strDatabaseType, "XML", "Emp")
            Else
                CraeteStaticBulk_EmpTable(Dt_Filter_Emp_Selected, strDatabaseType, "TABLE", "Emp")
            End If
            ' Leave carry-forward normalises the picker to its month start and validates through
            ' CheckControl (group configured, nobody already assigned). After a confirmation
            ' naming the year, it runs LEAVEPROCESS with a fixed 1900 second date and id 0.
            If strMasterTag.ToUpper() = "LEAVE_ENTRY" Then
                Dim date_entry As Date
                date_entry = New Date(Me.dtp_ApplicableDate.Value.Year, Me.dtp_ApplicableDate.Value.Month, 1)
                dt_Applicable = date_entry
                If CheckControl() = False Then
                    Exit Sub
                Else
                    If MessageBox.Show("Are you sure to Leave Process for year - " & dtp_ApplicableDate.Value.Year & " ", "Save", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Using obj_leave_process As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEPROCESS", strDatabaseType, 1)
                            obj_leave_process.DML_Punch(strstaticTable, dt_Applicable, CDate("01/01/1900"), strDatabaseType, 0)
                        End Using

                        MessageBox.Show("Leave processed successfully", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                        Exit Sub
                    End If
                End If
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP" Then

                ' LEAVEGROUP passes dt_Applicable as both dates, unchanged from the caller, since
                ' the picker is disabled in this mode.
                If MessageBox.Show("Are You Sure to Assign Leave ....", GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
                    Using PunchingGenralBcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP", strDatabaseType, 1)
                        PunchingGenralBcl.DML_Punch(strstaticTable, dt_Applicable, dt_Applicable, strDatabaseType, int_LeaveGroup)
                    End Using

                    MessageBox.Show("Leave processed successfully", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            ElseIf strMasterTag.ToUpper() = "EMPASSIGN" Then
                ' Pay group assignment uses the picker's month start as the effective month, so
                ' any day picked becomes that month's 1st. It refuses months earlier than Min_date
                ' and runs without a confirmation prompt.
                Dim date_entry As Date
                date_entry = New Date(Me.dtp_ApplicableDate.Value.Year, Me.dtp_ApplicableDate.Value.Month, 1)
                dt_Applicable = date_entry
                dtp_date = Min_date
                If dtp_date > dt_Applicable Then
                    MessageBox.Show("Please selected Effective Month", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Using PunchingGenralBcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "PAYGROUPASSIGN_UPDATE", strDatabaseType, 1)
                    ' intpaygrp is the pay group that Get_Master_Id resolved from the combo.
                    PunchingGenralBcl.DML_Punch(strstaticTable, dt_Applicable, Now.Date, strDatabaseType, intpaygrp)
                End Using
                MessageBox.Show("Paygroup Assign Successfully", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            ElseIf strMasterTag.ToUpper() = "EMPNEWALW" Then
                Dim date_entry As Date
                date_entry = New Date(Me.dtp_ApplicableDate.Value.Year, Me.dtp_ApplicableDate.Value.Month, 1)
                dt_Applicable = date_entry
                dtp_date = Min_date
                If dtp_date > dt_Applicable Then
                    MessageBox.Show("Please selected Effective Month", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Using PunchingGenralBcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "APPLYNEW_ALLOWANCE", strDatabaseType, 1)
                    PunchingGenralBcl.DML_Punch(strstaticTable, dt_Applicable, Now.Date, strDatabaseType, intpaygrp)
                End Using
                MessageBox.Show("New Allowances Allow Successfully To Employee", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            ElseIf strMasterTag.ToUpper() = "EMP_REMOVE_ALW" Then
                If MessageBox.Show("Are you sure you want to delete selected employee allowances ?", GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Using PunchingGenralBcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "REMOVE_ALLOWANCE", strDatabaseType, 1)
                        PunchingGenralBcl.DML_Punch(strstaticTable, Now.Date, Now.Date, strDatabaseType, intpaygrp)
                    End Using
                    MessageBox.Show("Allowances Successfully Delete To Employee", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    Me.Close()
                    Exit Sub
                End If
            ElseIf strMasterTag.ToUpper() = "EMP_OVERRIGHT_ALW" Then
                Dim date_entry As Date
                date_entry = New Date(Me.dtp_ApplicableDate.Value.Year, Me.dtp_ApplicableDate.Value.Month, 1)
                dt_Applicable = date_entry
                dtp_date = Min_date
                If dtp_date > dt_Applicable Then
                    MessageBox.Show("Please selected Effective Month", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Using PunchingGenralBcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "OVERRIGHT_ALLOWANCE", strDatabaseType, 1)
                    PunchingGenralBcl.DML_Punch(strstaticTable, dt_Applicable, Now.Date, strDatabaseType, intpaygrp)
                End Using
                MessageBox.Show("Overright The Allowances  To Employee", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            ElseIf strMasterTag.ToUpper() = "OTGROUP" Then
                Using objOtgrp As New BCLWorkforce.BCLCommonMaster(G_ConString, strMasterTag, strDatabaseType, 1)
                    objOtgrp.GetMasterById(intOtgrp, Nothing, strDatabaseType, 0)
                    MessageBox.Show("OT Process successfully", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Using
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_NEW" Then

                ' LEAVEGROUP_NEW passes dt_Applicable as both dates; declining leaves the form
                ' open for another attempt.
                If MessageBox.Show("Are You Sure to Apply  New Leave ....", GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
                    Using PunchingGenralBcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP_NEW", strDatabaseType, 1)
                        PunchingGenralBcl.DML_Punch(strstaticTable, dt_Applicable, dt_Applicable, strDatabaseType, int_LeaveGroup)
                    End Using

                    MessageBox.Show("Leave Process successfully", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else

                    Exit Sub
                End If

            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_OVERRIDE" Then

                ' Override also passes dt_Applicable as both dates and, when declined, keeps the
                ' form open.
                If MessageBox.Show("Are You Sure to Override Leave ....", GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
                    Using PunchingGenralBcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP_OVERRIDE", strDatabaseType, 1)
                        PunchingGenralBcl.DML_Punch(strstaticTable, dt_Applicable, dt_Applicable, strDatabaseType, int_LeaveGroup)
                    End Using

                    MessageBox.Show("Leave Override successfully", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else

                    Exit Sub
                End If
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_REMOVE" Then
                ' Removal passes today as the second date, unlike the other leave-group modes.
                If MessageBox.Show("Are You Sure to Remove  Leave ....", GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
                    Using PunchingGenralBcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP_REMOVE", strDatabaseType, 1)
                        PunchingGenralBcl.DML_Punch(strstaticTable, dt_Applicable, Now.Date, strDatabaseType, int_LeaveGroup)
                    End Using
                    MessageBox.Show("Leave Remove Successfully", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            ' Removes the staging table so a failed run does not leave it behind; errors raised
            ' before staging also reach this point.
            ModMain.Drop_Table(strstaticTable, strDatabaseType)
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Tracks the column the user is in, so typing searches on it, and shows that column's header
    ''' in the search label.
    ''' </summary>
    Private Sub DgvMain_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMain.CellEnter
        Try
            If blnFillGrid Then Exit Sub
            strFieldNm = DgvMain.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search On " & DgvMain.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Typing into the grid edits the search box instead. Backspace drops the last character, Tab,
    ''' Escape and Enter are ignored, and any other key is appended; each change triggers the
    ''' TextChanged filtering.
    ''' </summary>
    Private Sub DgvMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DgvMain.KeyPress
        Try
            Dim intCount As Integer = txt_Search.Text.Length
            If e.KeyChar = vbTab Or e.KeyChar = ChrW(Keys.Escape) Then
                Exit Sub
            ElseIf e.KeyChar = Chr(13) Then
                Exit Sub
            ElseIf e.KeyChar = Chr(8) Then
                If intCount > 0 Then txt_Search.Text = txt_Search.Text.Substring(0, intCount - 1)
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ddl_LeaveGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_LeaveGroup.SelectedIndexChanged
        If blnLoad Then Exit Sub
        Filter_MasterGrid()
    End Sub
    ''' <summary>
    ''' Validates a LEAVE_ENTRY run against the employees already staged. The leave group from
    ''' ddl_LeaveGroup must be configured for the picked month, and no staged employee may already
    ''' have leave for it. Exit Function returns False, the Boolean default, as does a caught
    ''' exception after its message; True is returned only when both checks pass.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Try
            Dim drarr() As DataRow
            Dim tmpDate_Y As Date
            ' The leave group id is resolved into intpaygrp, the field the pay modes also use; a
            ' name with no match gives 0.
            drarr = Dt_LeaveGroup.Select("group_name='" & (ddl_LeaveGroup.Text.Trim().Replace("'", "''") & "'"))
            If drarr.Length > 0 Then
                intpaygrp = drarr(0).Item("id")
            Else
                intpaygrp = 0
            End If
            tmpDate_Y = New Date(Me.dtp_ApplicableDate.Value.Year, Me.dtp_ApplicableDate.Value.Month, 1)
            If IsGroupExist(intpaygrp, tmpDate_Y) = False Then
                MessageBox.Show("No valid leave group found for selected year, Either leave group not configured", "Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtp_ApplicableDate.Focus()
                Exit Function
            Else
                Dim dsCheck As DataSet
                Using ObjCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_ENTRY", strDatabaseType, 1)
                    ' This must run after the selection is staged, since strstaticTable is passed
                    ' in. Any row in the first result table counts as an existing assignment.
                    dsCheck = ObjCommon.Execute_StoredProcedure(strstaticTable, tmpDate_Y, CDate("1900-01-01"), 0, strDatabaseType, 0, "")
                End Using
                If dsCheck.Tables(0).Rows.Count > 0 Then
                    MessageBox.Show("Leave already assigned for few selected employees for selected year", "Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End If
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Asks the LEAVE_ENTRY master whether group GrpId exists as of AppDate_, passing an empty
    ''' name, and returns the result unchanged. CheckControl passes the picked month start.
    ''' </summary>
    Public Function IsGroupExist(ByVal GrpId As Integer, ByVal AppDate_ As Date) As Boolean
        Using ObjCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_ENTRY", strDatabaseType, 1)
            IsGroupExist = ObjCommon.IsAlreadyMasterName("", GrpId, 0, strDatabaseType, AppDate_)
        End Using
    End Function
End Class
