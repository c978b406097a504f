''' <summary>
''' Edits one holiday master record in a borderless dialog, with the mode ("NEW", "MODIFY" or
''' "VIEW") set by the caller. The parameterised constructor stores the mode, record ID,
''' selected-row table and database type. Load then either clears the form and fetches a next ID, or
''' copies the first row of the passed table into the controls, locking them in view mode. Save
''' validates the fields, checks for a duplicate, asks for confirmation, then builds a one-row
''' Master_info dataset and passes it to BCLCommonMaster to insert or update. Dragging the header
''' panel moves the window, and a paint handler draws a one-pixel border.
''' </summary>
Public Class frm_HolidayMaster
    ''Dataset
    Dim objDataSet As DataSet
    Dim strCallType, strFormHeader, strNewText As String
    Dim blnNew, blnEdit As Boolean
    ''' <summary>
    ''' Starts as the constructor's intMst_Id (0 by default), is replaced by LoadHolidayID in new
    ''' mode, and is read again inside AddHoliday_Master before the insert.
    ''' </summary>
    Dim intHolidayID As Integer
    ''' <summary>
    ''' The constructor replaces this empty table with the caller's table, which may be Nothing;
    ''' Fill_Data then fails on Rows and its own catch shows the message.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Private strQuery As String
    Private strDatabaseType As String
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a click as a press on a title
    ''' bar, so the borderless form can be dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2

    Private Sub frm_HolidayMaster_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try

            With Me
                .Text = strFormHeader

                Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

                ' The mode test ignores case, so "new", "New" and "NEW" all take this branch; any
                ' other text leaves both blnNew and blnEdit False.
                If strCallType.ToUpper = "NEW" Then

                    blnNew = True
                    blnEdit = False
                    Clear_Control(Me)
                    ' If the lookup throws, LoadHolidayID shows the error and returns the Integer
                    ' default 0.
                    intHolidayID = LoadHolidayID()
                    txt_HolidayName.Text = strNewText
                    txt_HolidayName.Focus()
                    ' Shows the weekday name of the picked date, e.g. a date that falls on a
                    ' Friday gives "Friday".
                    Lbl_Day.Text = Format(dtp_HolidayDate.Value.Date, "dddd")
                    ddl_HolidayCategory.SelectedIndex = 0


                ElseIf strCallType.ToUpper = "MODIFY" Then

                    Call Fill_Data()
                    blnNew = False
                    blnEdit = True
                    txt_HolidayName.Focus()


                ElseIf strCallType.ToUpper = "VIEW" Then

                    Call Fill_Data()
                    ' Save and the category list are also switched off explicitly, so view mode
                    ' has no path that writes.
                    Enable_False(Me)
                    btn_Save.Enabled = False
                    ddl_HolidayCategory.Enabled = False

                End If

                ' Resize invalidates the whole form so BorderPaint redraws the border at the new
                ' size instead of leaving old edges behind.
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate

            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Asks BCLCommonMaster for the next ID of the HOLIDAYMST table.
    ''' </summary>
    Function LoadHolidayID() As Integer

        Using clsBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "HOLIDAYMST", strDatabaseType, 1)
            Try
                LoadHolidayID = clsBCLCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using

    End Function

    Private Sub Fill_Data()

        Try

            If Dt_SelectedMaster.Rows.Count > 0 Then
                ' IIf evaluates both branches, so each column is read twice; DBNull values become
                ' an empty string, or the 1900-01-01 date text for the picker.
                txt_HolidayName.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("name")), "", Dt_SelectedMaster.Rows(0).Item("name"))
                dtp_HolidayDate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("h_date")), "1900-01-01", Dt_SelectedMaster.Rows(0).Item("h_date"))
                ddl_HolidayCategory.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("category")), "", Dt_SelectedMaster.Rows(0).Item("category"))
                txt_Remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("remarks")), "", Dt_SelectedMaster.Rows(0).Item("remarks"))
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' A VB Function that leaves through Exit Function returns False, so each early exit means
    ''' validation failed. The name and category are checked first, so the database duplicate query
    ''' runs only when both are filled.
    ''' </summary>
    Function CheckControl() As Boolean
        If IsInvalidField(txt_HolidayName, ep, "Please Enter the Holiday Name, Holiday Name Can't be Blank ", "Require!") = False Then
            Exit Function
        End If
        If IsInvalidField(ddl_HolidayCategory, ep, "Please Select the Holiday Category, Holiday Category Can't be Blank ", "Require!") = False Then
            Exit Function
        End If
        ' The query uses the trimmed name, the current intHolidayID and the picked date, all read
        ' from the form's state.
        If IsAlreadyExistCommonMaster(txt_HolidayName.Text.Trim, intHolidayID.ToString) Then
            MessageBox.Show("Please Check Holiday Master, Already Exist !", "Duplicate Holiday Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_HolidayName.Focus()
            Exit Function
        End If
        Return True
    End Function
    Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean

        Using clsBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "HOLIDAYMST", strDatabaseType, 1)
            Return clsBCLCommonMaster.IsAlreadyMasterName(txt_HolidayName.Text.Trim, intHolidayID.ToString, 0, strDatabaseType, dtp_HolidayDate.Value.Date)
        End Using

    End Function
    ''' <summary>
    ''' Returns True only after AddMaster reports success; any exception is shown and the function
    ''' returns the default False, so btn_Save_Click keeps the form open.
    ''' </summary>
    Function AddHoliday_Master() As Boolean
        Dim dr As DataRow

        Try
            Using clsBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "HOLIDAYMST", strDatabaseType, 1)
                objDataSet = clsBCLCommonMaster.GetNewMasterDS

                dr = objDataSet.Tables("Master_info").NewRow
                ' The ID is read again just before the insert rather than reusing the one taken at
                ' load; a failed lookup stops the insert.
                intHolidayID = clsBCLCommonMaster.GetMaxMasterID(strDatabaseType)
                dr("id") = intHolidayID
                dr("name") = txt_HolidayName.Text.Trim
                dr("date") = dtp_HolidayDate.Value.Date
                dr("category") = ddl_HolidayCategory.Text.Trim
                dr("remarks") = txt_Remarks.Text.Trim
                objDataSet.Tables("Master_info").Rows.Add(dr)

                ' Throwing here sends a rejected insert through the same catch and message as any
                ' other error.
                If clsBCLCommonMaster.AddMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert Holiday Master Failed")
                End If

                Return True
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Builds the same one-row shape as the insert, keyed by the intHolidayID given to the
    ''' constructor, and returns False after any error.
    ''' </summary>
    Function UpdateHoliday_Master() As Boolean

        Dim dr As DataRow

        Try

            Using clsBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "HOLIDAYMST", strDatabaseType, 1)
                objDataSet = clsBCLCommonMaster.GetNewMasterDS
                dr = objDataSet.Tables("Master_info").NewRow

                dr("id") = intHolidayID
                dr("name") = txt_HolidayName.Text.Trim
                dr("date") = dtp_HolidayDate.Value.Date
                dr("category") = ddl_HolidayCategory.Text.Trim
                dr("remarks") = txt_Remarks.Text.Trim
                objDataSet.Tables("Master_info").Rows.Add(dr)

                If clsBCLCommonMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update Holiday Master Failed")
                End If


                Return True

            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


    Private Sub btn_Save_Click(sender As System.Object, e As System.EventArgs) Handles btn_Save.Click

        Try

            If CheckControl() = False Then Exit Sub

            ' blnNew and blnEdit are set only in Load; in view mode both are False, so nothing
            ' happens here.
            If blnNew = True Then

                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    If AddHoliday_Master() Then

                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                        Exit Sub

                    End If

                End If


            ElseIf blnEdit = True Then

                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    If UpdateHoliday_Master() Then

                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()

                    Else
                        ' On failure the user sees the catch's message from UpdateHoliday_Master
                        ' first, then this general one; the insert path has no second message.
                        MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Fields are stored before InitializeComponent. strDbType defaults to "SQL" and is passed to
    ''' every BCLCommonMaster call.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional strAddText As String = "", Optional strDbType As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intHolidayID = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub
    Private Sub dtp_HolidayDate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtp_HolidayDate.ValueChanged
        Try
            Lbl_Day.Text = Format(dtp_HolidayDate.Value.Date, "dddd")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btn_Exit_Click(sender As System.Object, e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        ' Only the form's own Paint draws the border; the rectangle is one pixel smaller than the
        ' form so its right and bottom edges stay visible.
        Dim ctl = DirectCast(sender, Control)
        If ctl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Handles Resize by repainting the whole form through the base Invalidate.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing the mouse capture the panel took on MouseDown lets the system's window-move
        ' loop take over the drag.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)

    End Sub
End Class
