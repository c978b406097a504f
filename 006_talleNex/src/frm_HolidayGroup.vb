' Edits a holiday group: a name, remarks and a set of holidays picked with check boxes in a grid,
' shown in a borderless form with a draggable header. The constructor stores the call type, group
' ID, selected record, year and database type. Load then branches on NEW, MODIFY or VIEW to fill
' the text boxes from the selected record, load the grid and, for a new group, fetch the next
' group ID. Saving runs CheckControl, then stores one row per checked holiday through
' BCLWorkforce.BCLCommonMaster, all sharing the group ID, name and remarks. An update first
' deletes the group's rows for the year and then inserts them again.
Imports System.Runtime.InteropServices

Public Class frm_HolidayGroup
    Dim objDataSet As DataSet
    Dim strCallType, strFormHeader, strNewText As String
    ''' <summary>
    ''' blnNew and blnEdit are set only in Load. Both stay False in view mode, which Fill_DataGrid
    ''' and btn_Save_Click treat as neither new nor edit.
    ''' </summary>
    Dim blnNew, blnEdit, blnDataLoad As Boolean
    Dim intGroupID As Integer
    ''' <summary>
    ''' i is the loop index of AddHolidayGroup and also holds the checked sum in CheckControl.
    ''' intSno holds the check value of the current grid row.
    ''' </summary>
    Dim i, intSno, intYear As Integer
    ''' <summary>
    ''' The constructor replaces this table with its argument, which may be Nothing. The
    ''' parameterless constructor keeps this empty table, so Fill_Data then sets nothing.
    ''' </summary>
    Dim Dt_SelectedMaster As DataTable = New DataTable
    Dim Dt_FillHoliday As DataTable = New DataTable
    ''' <summary>
    ''' Dt_HolidayList is the grid's data source, a copy or filtered copy of Dt_FillHoliday, so
    ''' ticks made in the grid land in this table where CheckControl sums them.
    ''' </summary>
    Dim Dt_HolidayList As DataTable = New DataTable
    Dim strQuery, strDatabaseType As String
    Dim strNm, strRemarks As String

    ''' <summary>
    ''' Win32 non-client left-button-down message and the caption hit-test code, sent together in
    ''' lbl_Header_MouseDown.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    Private Sub frm_HolidayGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = strFormHeader
        Try
            ModTheme.Apply_theme(Me)
            ' For NEW the grid is filled before the ID is fetched; the new-group path of
            ' Fill_DataGrid does not read intGroupID, which LoadMaxID then supplies to the
            ' inserts.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Clear_Control(Me)
                Fill_DataGrid()
                intGroupID = LoadMaxID()
                txt_GroupName.Text = strNewText
                txt_GroupName.Focus()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                Fill_Data()
                ' blnEdit must be True before Fill_DataGrid runs, since it decides whether the
                ' full table is copied and whether the Select column is unlocked.
                blnNew = False
                blnEdit = True
                Fill_DataGrid()
                txt_GroupName.Focus()
            ElseIf strCallType.ToUpper = "VIEW" Then
                ' Both flags stay False here, so the grid keeps only rows whose id matches the
                ' group and the Select column stays locked.
                Fill_Data()
                Fill_DataGrid()
                Enable_False(Me) : btn_Save.Enabled = False
            End If

            AddHandler Me.Paint, AddressOf Me.BorderPaint
            ' Resize triggers a full repaint so the border drawn by BorderPaint follows the new
            ' size instead of leaving old edges behind.
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the ID the new group will use, as given by GetMaxMasterID. On an error the message
    ''' is shown and 0 is returned.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Dim intID As Integer
        Using objStockGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "HOLIDAYGROUP", strDatabaseType, 1)
            Try
                intID = objStockGroup.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString())
            End Try
        End Using
        Return intID
    End Function

    Private Sub Fill_Data()
        Try

            ' Only the first row is read. With an empty table the text boxes keep their values,
            ' and a Nothing table throws inside the Try and shows the message.
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_GroupName.Text = Trim(Dt_SelectedMaster.Rows(0)("group_name"))
                txt_Remarks.Text = Trim(IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")) = True, "", Dt_SelectedMaster.Rows(0)("remarks")))
                strNm = Dt_SelectedMaster.Rows(0)("group_name")
                ' strNm and strRemarks keep the values untrimmed, with a null remarks cell turned
                ' into an empty string.
                strRemarks = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")) = True, "", Dt_SelectedMaster.Rows(0)("remarks"))
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Fill_DataGrid()
        Try
            blnDataLoad = True
            ' A new group lists every holiday for intYear. Otherwise GetMasterById is called with
            ' the group ID and 1 January of intYear.
            If blnNew Then
                Using objStockGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "HOLIDAY_GROUP_ID", strDatabaseType, 1)
                    Dt_FillHoliday = objStockGroup.GetMaster(intYear, strDatabaseType).Tables("Master_info")
                    Dt_HolidayList = Dt_FillHoliday.Copy
                End Using
            Else
                Dim dtstart_date As Date = New Date(intYear, 1, 1)
                Using objStockGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "HOLIDAY_GROUP_ID", strDatabaseType, 1)
                    Dt_FillHoliday = objStockGroup.GetMasterById(intGroupID, dtstart_date, strDatabaseType, 0).Tables("Master_info")
                    ' Edit mode shows every returned row. View mode keeps only rows whose id
                    ' equals intGroupID, for example the filter "id=7 " for group 7.
                    If blnEdit Then
                        Dt_HolidayList = Dt_FillHoliday.Copy()
                    Else
                        Dt_FillHoliday.DefaultView.RowFilter = "id=" + intGroupID.ToString + " "
                        Dt_HolidayList = Dt_FillHoliday.DefaultView.ToTable
                    End If
                End Using
            End If

            dgv_HolidayList.DataSource = Nothing
            dgv_HolidayList.DataSource = Dt_HolidayList

            dgv_HolidayList.CreateTextBox("id", "id", 0, True, False)
            dgv_HolidayList.CreateTextBox("holiday_id", "leave_id", 0, True, False)

            ' View mode builds the Select column with other arguments, and only new and edit modes
            ' later unlock it and paint it white.
            If blnEdit Or blnNew Then
                dgv_HolidayList.CreateCheckBox("chk", "Select", 50, True, True, False, False)
            Else
                dgv_HolidayList.CreateCheckBox("chk", "Select", 0, True, False, False, False)
            End If

            dgv_HolidayList.CreateTextBox("name", "Holiday Name", 110, True, True)
            dgv_HolidayList.CreateDatePicker("holiday_date", "Holiday On", 130, True, True, "dd/MM/yyyy")
            dgv_HolidayList.CreateTextBox("holiday_day", "Day Name", 130, True, True)
            dgv_HolidayList.CreateTextBox("category", "Holiday Category", 250, True, True)

            dgv_HolidayList.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


            dgv_HolidayList.AllowUserToAddRows = False
            dgv_HolidayList.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_HolidayList.MultiSelect = False

            If blnNew Or blnEdit Then
                dgv_HolidayList.Columns("chk").ReadOnly = False
                dgv_HolidayList.Columns("chk").DefaultCellStyle.BackColor = Color.White
            End If

            blnDataLoad = False

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        ' When IsInvalidField returns False the function leaves with its default value False, so
        ' the save stops.
        If Not IsInvalidField(txt_GroupName, ep, "Please Enter Holiday Group Name !", "Holiday Group Name is Required") Then Exit Function

        Dt_HolidayList.AcceptChanges()
        If Dt_HolidayList.Rows.Count = 0 Then MessageBox.Show("Please first of all create holiday , after that create holiday group") : Return False

        ' Sums the chk column over all rows; DBNull, returned when no row holds a value, counts as
        ' 0. With chk values 1, 0 and 1 the sum is 2 and the check passes.
        i = IIf(IsDBNull(Dt_HolidayList.Compute("sum(chk)", "")), 0, Dt_HolidayList.Compute("sum(chk)", ""))
        If i = 0 Then MessageBox.Show("Please Select one or more Holiday to Assign in Holiday Group", "No Holiday Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False
        If IsAlreadyExistCommonMaster(txt_GroupName.Text.Trim, intGroupID.ToString) Then MessageBox.Show("Please Check Holiday Group Name, Already Exist !", "Duplicate Holiday Group Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error) : txt_GroupName.Focus() : Return False

        Return True
    End Function

    ''' <summary>
    ''' Queries BCLCommonMaster with the trimmed name read straight from txt_GroupName, the current
    ''' intGroupID and Date.MinValue as the date.
    ''' </summary>
    Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using objMasterDeptCost As New BCLWorkforce.BCLCommonMaster(G_ConString, "HOLIDAYGROUP", strDatabaseType, 1)
            Return objMasterDeptCost.IsAlreadyMasterName(txt_GroupName.Text.Trim, intGroupID.ToString, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ' View mode sets neither flag, so nothing is saved there even after the checks pass.
            If CheckControl() = False Then Exit Sub
            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The form closes only when AddHolidayGroup returns True, which needs at least
                    ' one inserted row and no failed one.
                    If AddHolidayGroup() = True Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
            ElseIf blnEdit Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' As with a new group, the form closes only when the re-insert succeeded.
                    If UpdateHolidayGroup() = True Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Function AddHolidayGroup() As Boolean
        Try
            ' Each checked grid row becomes its own insert, with a new BCLCommonMaster and a fresh
            ' data set from GetNewMasterDS. With no row checked the result stays the default
            ' False.
            For i = 0 To dgv_HolidayList.Rows.Count - 1
                ' A null check cell counts as 0; any other value is converted from its trimmed
                ' text to Integer, so 1 selects the row and 0 skips it.
                intSno = IIf(IsDBNull(dgv_HolidayList.Item("chk", i).Value) = True, 0, dgv_HolidayList.Item("chk", i).Value.ToString.Trim)
                If intSno <> 0 Then
                    Using objStockGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "HOLIDAYGROUP", strDatabaseType, 1)
                        objDataSet = objStockGroup.GetNewMasterDS()
                        Dim newDatarow As DataRow
                        newDatarow = objDataSet.Tables("Master_info").NewRow
                        ' Every inserted row shares intGroupID, the name and the remarks. Only
                        ' holiday_id differs, and it is 0 when the cell is null.
                        newDatarow("id") = intGroupID
                        newDatarow("holiday_id") = IIf(IsDBNull(dgv_HolidayList.Item("holiday_id", i).Value) = True, 0, dgv_HolidayList.Item("holiday_id", i).Value.ToString.Trim)
                        newDatarow("group_name") = Trim(txt_GroupName.Text.Trim)
                        newDatarow("remarks") = Trim(txt_Remarks.Text.Trim)
                        objDataSet.Tables("Master_info").Rows.Add(newDatarow)
                        ' AddMaster returning False is turned into an exception, so the catch
                        ' below ends the loop.
                        If objStockGroup.AddMaster(objDataSet, strDatabaseType) = True Then
                        Else
                            Throw New Exception("Insert Holiday Group Failed")
                        End If
                        AddHolidayGroup = True
                    End Using
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            ' A failed insert fails the save, also after earlier rows were inserted.
            AddHolidayGroup = False
        End Try
    End Function

    Function UpdateHolidayGroup() As Boolean
        Try
            ' All rows of the group for intYear are deleted first, then the checked holidays are
            ' inserted again and AddHolidayGroup's result is returned. If the delete throws, the
            ' message is shown and the default False is returned.
            Using objStockGroup As New BCLWorkforce.BCLCommonMaster(G_ConString, "DELETE_HOLIDAYGROUP", strDatabaseType, 1)
                objStockGroup.DeleteMaster(intGroupID.ToString, CDate("01/01/1900"), intYear, strDatabaseType)
            End Using
            Return AddHolidayGroup()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL", Optional ByVal intYrs As Integer = 0)

        ' Stores the arguments in fields before InitializeComponent, and Load reads them. intYrs
        ' picks the holiday year and strDbType is passed on to every BCLCommonMaster call.
        strCallType = CallType : strNewText = strAddText
        intYear = intYrs
        intGroupID = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        ' Draws only for the form itself. The rectangle is one pixel short of Width and Height so
        ' its right and bottom edges stay inside the form.
        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing the mouse capture and sending a caption hit on left-button-down lets Windows
        ' move the form while the header panel is dragged.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
