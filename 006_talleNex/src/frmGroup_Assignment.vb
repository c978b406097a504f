' A Windows Forms dialog that creates, edits or shows one shift group: its name, its short name,
' the month it applies from, and which shifts belong to it. The constructor records the call type
' and the selected group, and Load uses the call type to fill the fields and bind a shift grid
' with a check column. Saving validates through CheckControl, then writes the group row and one
' detail row per checked shift through BCLCommonMaster objects. In modify mode, the detail rows
' for the group and month are deleted before the checked ones are inserted again. The applicable
' date is held to the first day of a month.
Imports System.Data.OleDb

Imports BCLWorkforce
Imports System

Public Class frmGroup_Assignment


#Region "Variable Declarations"

    Private blnNew As Boolean
    Private blnEdit As Boolean
    Private blnView As Boolean
    ''' <summary>
    ''' While True, dtp_Applicable_ValueChanged leaves the picker alone, so values that are set
    ''' during construction and Load are not moved to the first of the month.
    ''' </summary>
    Private blnLoad As Boolean
    ''' <summary>
    ''' Month used to query the grid in edit and view modes and to delete detail rows on update. In
    ''' new mode it stays at today's date, and that branch never reads it.
    ''' </summary>
    Private dt_App_Month As Date
    Private strCallType As String
    ''' <summary>
    ''' Id of the group being worked on. It starts from the constructor, may be replaced by
    ''' Fill_Data, and is set again by AddShiftGroupName just before new detail rows are written.
    ''' </summary>
    Private intMaxGroup_Id As Integer

    ''' <summary>
    ''' Holds the chosen group's record. Only its first row is read, by Fill_Data.
    ''' </summary>
    Private Dt_SelectedGroup As New DataTable
    ''' <summary>
    ''' Shift rows bound to dgv_Master. Its chk column is summed in CheckControl to make sure at
    ''' least one shift is selected.
    ''' </summary>
    Private Dt_Grid As New DataTable
    Private df As New MyProgress
    Private objDataSet As DataSet
    Private strDatabaseType As String
    ''' <summary>
    ''' Standard Win32 message and hit-test values. Sent together from the header's MouseDown, they
    ''' make Windows drag the borderless form as if its caption had been grabbed.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <System.Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
#End Region


#Region "Fuctions/Subs"

    ''' <summary>
    ''' The order matters. Every branch fills the header fields before Fill_Grid_Details, because
    ''' the edit and view query needs the group id and month that Fill_Data sets. A call type other
    ''' than the three handled leaves the form empty.
    ''' </summary>
    Private Sub frmGroup_Assignment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            blnLoad = True
            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            dt_App_Month = Date.Now.Date

            ' The picker can't go past today. The new-mode default, the first of the current
            ' month, always falls inside this range.
            dtp_Applicable.MaxDate = dt_App_Month.Date
            dtp_Applicable.MinDate = CDate("01/01/1900")
            '=============================
            'Retriving Data according to CallType
            '=================================

            If (strCallType.ToUpper = "VIEW") Then
                blnView = True

                Call Fill_Data()
                dt_App_Month = dtp_Applicable.Value.Date
                Call Enable_False(Me)
                btn_Save.Enabled = False
                dgv_Master.ReadOnly = True
                Call Fill_Grid_Details()

            ElseIf (strCallType.ToUpper = "NEW") Then
                blnView = False
                blnNew = True
                blnEdit = False
                Call Clear_Control(Me)

                intMaxGroup_Id = LoadMaxGroupID()

                dtp_Applicable.Value = New Date(dt_App_Month.Year, dt_App_Month.Month, 1)

                dtp_Applicable.Focus()
                Call Fill_Grid_Details()
            ElseIf (strCallType.ToUpper = "MODIFY") Then
                blnView = False
                blnNew = False
                blnEdit = True

                Call Fill_Data()

                ' A stored month whose day is not 1 is moved back to day 1 here, because blnLoad
                ' is still True and the ValueChanged snap is off.
                If dtp_Applicable.Value.Day > 1 Then
                    dtp_Applicable.Value = New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1)
                End If
                dt_App_Month = dtp_Applicable.Value.Date
                ' Stops an edit from moving the group to an earlier month than the stored one. The
                ' save deletes and rewrites the details for the chosen month.
                dtp_Applicable.MinDate = dt_App_Month
                txt_GroupName.Focus()
                Call Fill_Grid_Details()

            End If

            blnLoad = False

            ' In wizard mode the host drives saving, so Save and Exit are hidden and no border is
            ' painted.
            If m_Variable.blnWizardOn = False Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Me.Invalidate
            Else
                Me.btn_Save.Visible = False
                Me.btn_Exit.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' New mode loads every shift with no group context. Edit and view modes load the shifts for
    ''' intMaxGroup_Id in dt_App_Month. The columns are created after binding, so they wrap the
    ''' bound fields: chk becomes the selection box, and id is kept at width 0 for the save loops to
    ''' read.
    ''' </summary>
    Private Sub Fill_Grid_Details()
        Try
            If blnNew Then
                Using objMaster As New BCLCommonMaster(G_ConString, "SHIFTGROUPDTLNEW", strDatabaseType, 1)
                    Dt_Grid = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
            ElseIf (blnEdit Or blnView) Then

                Using objMaster As New BCLCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
                    Dt_Grid = objMaster.GetMasterById(intMaxGroup_Id, dt_App_Month, strDatabaseType, 0).Tables("Master_info")

                End Using
            End If
            dgv_Master.DataSource = Nothing
            dgv_Master.DataSource = Dt_Grid
            dgv_Master.GridDateFormat = "dd/MM/yyyy"

            dgv_Master.CreateCheckBox("chk", "Select", 50, False, True, False, False)

            dgv_Master.CreateTextBox("id", "id", 0, True, False)
            dgv_Master.CreateTextBox("grp_id", "grp_id", 0, False, False)
            dgv_Master.CreateTextBox("name", "Shift Name", 70, True, True)
            dgv_Master.CreateTextBox("disp_name", "Display Name", 100, True, True)
            dgv_Master.CreateDatePicker("start_time", "Start Time", 100, True, True, "HH:mm")
            dgv_Master.CreateDatePicker("end_time", "End Time", 100, True, True, "HH:mm")
            dgv_Master.MultiSelect = False
            dgv_Master.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            If blnView Then
                ' View mode hides rows whose grp_id is 0, so only the shifts that belong to the
                ' group are listed.
                Dt_Grid.DefaultView.RowFilter = "grp_id<>0"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Fill_Data()
        Try

            If Dt_SelectedGroup.Rows.Count > 0 Then
                ' Overwrites the id passed to the constructor with the record's own id. Later
                ' loads, validations and deletes all use this value.
                intMaxGroup_Id = Dt_SelectedGroup.Rows(0).Item("id")
                txt_GroupName.Text = Dt_SelectedGroup.Rows(0).Item("name")
                txt_ShortName.Text = Dt_SelectedGroup.Rows(0).Item("disp_name")
                dtp_Applicable.Value = Dt_SelectedGroup.Rows(0).Item("applicable_month")
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the id reported by GetMaxMasterID. If that call throws, the message is shown and the
    ''' function ends without a Return, so it yields 0, the Integer default.
    ''' </summary>
    Public Function LoadMaxGroupID() As Integer

        Using objMaster As New BCLCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)

            Try
                Return objMaster.GetMaxMasterID(strDatabaseType)

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Every Exit Function here yields False, the Boolean default, which makes btn_Save_Click stop.
    ''' Checks run in order: required name, required short name, duplicate name, duplicate short
    ''' name, at least one checked shift, and then, when editing, whether each unchecked shift may
    ''' be removed. Only when all of them pass does it reach True.
    ''' </summary>
    Public Function CheckControl() As Boolean

        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

        If IsInvalidField(txt_GroupName, ep, "Please Enter Shift Group Name !", "Shift Group Name is Required ") = False Then
            Exit Function
        End If

        If IsInvalidField(txt_ShortName, ep, "Please Enter Short Name For Shift Group !", "Shift Group Short Name is Required") = False Then
            Exit Function
        End If

        If IsAlreadyExistName() Then

            MessageBox.Show("Please Check Shift Group Name....", "Duplicate Shift Group Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_GroupName.Focus()
            Exit Function
        End If

        If IsAlreadyExistDispNm() Then

            MessageBox.Show("Please Check Shift Group Short Name....", "Duplicate Shift Group  Short Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_ShortName.Focus()
            Exit Function
        End If

        ' Compute returns DBNull when no row has a chk value, and that is treated as 0. Three
        ' ticked rows with chk = 1 sum to 3 and pass. The sum covers all of Dt_Grid, not just the
        ' rows the grid shows.
        Dim iSum As Integer = IIf(IsDBNull(Dt_Grid.Compute("sum(chk)", "")), 0, Dt_Grid.Compute("sum(chk)", ""))
        If iSum = 0 Then
            MessageBox.Show("Please Select Shift ....", "Shift Not Assigned", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgv_Master.Focus()
            Exit Function
        End If

        If blnEdit Then

            ' Every unchecked row is validated for removal, including rows that were never in the
            ' group. The first blocked shift stops the save, with its name put before the message.
            ' If validation throws, the message is shown and the save stops.
            For ictr As Integer = 0 To dgv_Master.Rows.Count - 1
                Dim iSelect As Integer = IIf(IsDBNull(dgv_Master.Item("chk", ictr).Value), 0, dgv_Master.Item("chk", ictr).Value)
                If iSelect = 0 Then
                    Dim iRecId As Integer = IIf(IsDBNull(dgv_Master.Item("id", ictr).Value), 0, dgv_Master.Item("id", ictr).Value)
                    Dim str As String = IIf(IsDBNull(dgv_Master.Item("name", ictr).Value), "", dgv_Master.Item("name", ictr).Value)
                    Using objMaster As New BCLCommonMaster(G_ConString, "SHIFT_REMOVE_FROMGROUP", strDatabaseType, 1)

                        Try
                            Dim strMsg As String
                            strMsg = objMaster.Validate_Deletion(iRecId, strDatabaseType, intMaxGroup_Id, Date.MinValue)

                            If strMsg.Length > 0 Then
                                strMsg = str & " " & strMsg
                                MessageBox.Show(strMsg, "Can't be removed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message.ToString)
                            Exit Function
                        End Try

                    End Using
                End If
            Next

        End If

        Return True
    End Function

    ''' <summary>
    ''' Passes the trimmed group name and the current group id as a string to IsAlreadyMasterName on
    ''' the SHIFTGROUP master. A True result blocks the save.
    ''' </summary>
    Public Function IsAlreadyExistName() As Boolean

        Using objMaster As New BCLCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)

            Return objMaster.IsAlreadyMasterName(txt_GroupName.Text.Trim, intMaxGroup_Id.ToString, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' Uses the same IsAlreadyMasterName call as the name check, but with the trimmed short name.
    ''' </summary>
    Public Function IsAlreadyExistDispNm() As Boolean
        Using objMaster As New BCLCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)

            Return objMaster.IsAlreadyMasterName(txt_ShortName.Text.Trim, intMaxGroup_Id.ToString, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' Builds a single row in an empty master dataset and inserts it. The id comes from a fresh
    ''' GetMaxMasterID call made at save time, not from the value read at load, and it is stored in
    ''' intMaxGroup_Id so that the AddShiftGrpDtl calls after it link to this group. The function
    ''' returns True or throws, so a failed insert reaches the caller's Catch.
    ''' </summary>
    Public Function AddShiftGroupName() As Boolean

        Using objMaster As New BCLCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
            objDataSet = objMaster.GetNewMasterDS

            Dim Myrow As DataRow

            Myrow = objDataSet.Tables("Master_info").NewRow
            intMaxGroup_Id = objMaster.GetMaxMasterID(strDatabaseType)
            Myrow("id") = intMaxGroup_Id
            Myrow("name") = Trim(txt_GroupName.Text.Trim)
            Myrow("disp_name") = Trim(txt_ShortName.Text)
            Myrow("tag_type") = "SHIFTGROUP"

            objDataSet.Tables("Master_info").Rows.Add(Myrow)

            If objMaster.AddMaster(objDataSet, strDatabaseType) = False Then
                Throw New Exception("Insert Shift Group Name Failed")
            End If
            Return True
        End Using

    End Function

    ''' <summary>
    ''' Like AddShiftGroupName, but it keeps the existing intMaxGroup_Id and calls UpdateMaster.
    ''' Like that method, it returns True or throws.
    ''' </summary>
    Public Function UpdateShiftGroupName() As Boolean

        Using objMaster As New BCLCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
            objDataSet = objMaster.GetNewMasterDS

            Dim Myrow As DataRow

            Myrow = objDataSet.Tables("Master_info").NewRow

            Myrow("id") = intMaxGroup_Id
            Myrow("name") = Trim(txt_GroupName.Text.Trim)
            Myrow("disp_name") = Trim(txt_ShortName.Text)
            Myrow("tag_type") = "SHIFTGROUP"

            objDataSet.Tables("Master_info").Rows.Add(Myrow)

            If objMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then
                Throw New Exception("Update Shift Group Name Failed")
            End If
            Return True
        End Using

    End Function

    ''' <summary>
    ''' Inserts one row linking shift intmst_id to the current group for the picker's month. It must
    ''' run after the group id is settled.
    ''' </summary>
    Public Function AddShiftGrpDtl(ByVal intmst_id As Integer) As Boolean

        Using objMaster As New BCLCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
            objDataSet = objMaster.GetNewMasterDS

            Dim Myrow As DataRow

            Myrow = objDataSet.Tables("Master_info").NewRow

            Myrow("grp_id") = intMaxGroup_Id
            Myrow("master_id") = intmst_id
            Myrow("tag_type") = "SHIFTGROUPDTL"
            Myrow("applicable_month") = dtp_Applicable.Value
            objDataSet.Tables("Master_info").Rows.Add(Myrow)

            If objMaster.AddMaster(objDataSet, strDatabaseType) = False Then
                Throw New Exception("Insert Shift Group Details Failed")
            End If
            Return True
        End Using
    End Function
    ''' <summary>
    ''' Also calls AddMaster, not an update. The save path has already deleted the group's detail
    ''' rows for the month, so every checked shift is inserted again.
    ''' </summary>
    Public Function UpdateShiftGrpDtl(ByVal intmst_id As Integer) As Boolean
        Using objMaster As New BCLCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
            objDataSet = objMaster.GetNewMasterDS

            Dim Myrow As DataRow

            Myrow = objDataSet.Tables("Master_info").NewRow

            Myrow("grp_id") = intMaxGroup_Id
            Myrow("master_id") = intmst_id
            Myrow("tag_type") = "SHIFTGROUPDTL"
            Myrow("applicable_month") = dtp_Applicable.Value
            objDataSet.Tables("Master_info").Rows.Add(Myrow)

            If objMaster.AddMaster(objDataSet, strDatabaseType) = False Then
                Throw New Exception("Insert Shift Group Details Failed")
            End If
            Return True
        End Using
    End Function

#End Region


#Region "Constructor"
    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, Optional ByVal intGrp_id As Integer = 0, Optional ByVal strFrmHeader As String = "Group Details", Optional ByVal strDbType As String = "SQL")
        ' Set before InitializeComponent so any ValueChanged raised while the designer sets up the
        ' picker skips the first-of-month snap.
        blnLoad = True
        strCallType = CallType
        intMaxGroup_Id = intGrp_id

        Dt_SelectedGroup = Dt_Selected_Record
        strDatabaseType = strDbType
        InitializeComponent()
        Me.Text = ("Shift Group Details")
        lbl_Header.Text = ("Shift Group Details")


    End Sub
#End Region


#Region "Save/Modify/Delete part"

    ''' <summary>
    ''' New mode: confirm, insert the group, then insert a detail for each row whose chk is 1. Edit
    ''' mode: update the group, delete its details for the chosen month, then insert the checked
    ''' rows again. In wizard mode the confirmation and progress form are skipped. Any exception is
    ''' caught at the end, which closes the progress form and shows the message.
    ''' </summary>
    Public Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        Dim i As Integer
        Dim intmst_id As Integer
        Dim intcheckotr As Integer


        Try

            If CheckControl() = False Then Exit Sub

            If blnNew Then

                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    df = New MyProgress
                    df.show_data("Please Wait ...Saving")
                    If AddShiftGroupName() = True Then

                        For ictr As Integer = 0 To dgv_Master.RowCount - 1
                            intcheckotr = IIf(IsDBNull(dgv_Master.Item("chk", ictr).Value), 0, dgv_Master.Item("chk", ictr).Value)
                            If intcheckotr = 1 Then
                                intmst_id = IIf(IsDBNull(dgv_Master.Item("id", ictr).Value), 0, dgv_Master.Item("id", ictr).Value)
                                AddShiftGrpDtl(intmst_id)
                            End If
                        Next
                        df.Dispose()

                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The form closes once the save succeeds.
                        Me.Close()

                    Else
                        MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                End If

            ElseIf blnEdit Then

                If m_Variable.blnWizardOn = False Then
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                    df = New MyProgress
                    df.show_data("Please Wait ...Updating")
                End If
                If UpdateShiftGroupName() = True Then

                    ' In wizard mode df is still the instance created with the field, never shown,
                    ' and it is disposed here.
                    df.Dispose()
                    ' Updated from the picker before the delete, so the details replaced are those
                    ' of the month now chosen. MinDate keeps that month the same as the loaded one
                    ' or later.
                    dt_App_Month = dtp_Applicable.Value.Date
                    '---Delete -Existing Record from Master
                    Using objMaster As New BCLCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)

                        objMaster.DeleteMaster(intMaxGroup_Id.ToString, dt_App_Month, 0, strDatabaseType)
                    End Using


                    For ictr As Integer = 0 To dgv_Master.RowCount - 1
                        intcheckotr = IIf(IsDBNull(dgv_Master.Item("chk", ictr).Value), 0, dgv_Master.Item("chk", ictr).Value)
                        If intcheckotr = 1 Then
                            intmst_id = IIf(IsDBNull(dgv_Master.Item("id", ictr).Value), 0, dgv_Master.Item("id", ictr).Value)
                            UpdateShiftGrpDtl(intmst_id)
                        End If
                    Next

                    If m_Variable.blnWizardOn = False Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Close()

                Else
                    MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            df.Close()
            df.Dispose()
            MsgBox(ex.Message)
        Finally

        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub


    Private Sub dtp_Applicable_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_Applicable.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter moves focus to the next control by sending a Tab keystroke.
            SendKeys.Send("{TAB}")
        End If
    End Sub

#End Region


#Region "Events"

    ''' <summary>
    ''' Draws a one-pixel blue frame inset by one pixel, so the right and bottom edges stay inside
    ''' the form. Only paints raised for the form itself draw it.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim ctrl As Control = CType(sender, Control)
        If ctrl.Name = Me.Name Then

            Using borderPen As New System.Drawing.Pen(Color.Blue)
                e.Graphics.DrawRectangle( _
                 borderPen, _
                 New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Resize handler that repaints the whole form, so the border is drawn again at the new size
    ''' rather than only over the newly exposed strip.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

#End Region

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ' A wizard host owns the window position, so dragging is turned off there.
        If m_Variable.blnWizardOn = True Then Exit Sub
        ' Releasing the mouse capture first lets the caption-click message start the system drag
        ' loop.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub dtp_Applicable_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_Applicable.ValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Snaps any user choice to day 1 of the same month and year; for example, day 17
            ' becomes day 1. Setting Value raises ValueChanged again, but the day is then already
            ' 1, so the next assignment does not change the value and the chain ends.
            dtp_Applicable.Value = New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
End Class
