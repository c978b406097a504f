''' <summary>
''' A dialog that reassigns one employee's shift over a date range and then reruns attendance
''' processing for that employee. The constructor stores the roster, shift group, employee, dates
''' and database type before InitializeComponent runs. Load then copies the dates into the pickers
''' and fills the shift combo from the group's shift details. Save writes one schedule row through
''' UpdateShift_Schedule, then calls DML_Punch, and closes the form only when both succeed. Dragging
''' the header panel moves the window, and the Paint and Resize hooks keep a one-pixel blue border
''' drawn around the form.
''' </summary>
Public Class frmManual_Shift

#Region "WinAPI"
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows act as if the left button went down
    ''' on a title bar, so Windows runs its own window-move loop.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = 2
#End Region

#Region "Private Variables"
    Dim intEmployee_Id As Int32
    Dim intshift_Group_Id As Int32
    Dim intshift_Id As Int32
    Dim intRosterID As Int32
    ''' <summary>
    ''' Holds the filtered shift rows that back ddl_Shift. Fill_Combo rebuilds it on each call.
    ''' </summary>
    Dim Dt_Shift As New DataTable

    ''' <summary>
    ''' These only seed the pickers at load. UpdateShift_Schedule declares locals with the same
    ''' names and reads the pickers instead, so later edits by the user win.
    ''' </summary>
    Dim dt_Start As Date
    Dim dt_End As Date

    Dim objDataSet As DataSet
    Dim strDatabaseType As String
#End Region

#Region "Form Events"
    Private Sub frmManual_Shift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            ' The fields were set in the constructor, so the pickers open at the range the caller
            ' passed.
            dtp_Start.Value = dt_Start
            dtp_End.Value = dt_End
            Fill_Combo()

            ' Resize invalidates the whole form so the border is redrawn at the new edges, not
            ' only in the newly exposed strip.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Me.Invalidate

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
#Region "Private Functions"
    Private Sub Fill_Combo()
        Try
            Dt_Shift = New DataTable
            Dim objCombo As New DataTable
            Using objWF As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
                objCombo = objWF.GetMasterById(intshift_Group_Id, "01/01/1900", strDatabaseType, 0).Tables("Master_info")
            End Using
            ' Rows whose grp_id is 0 are dropped. ToTable copies only the rows that pass the
            ' filter into Dt_Shift.
            objCombo.DefaultView.RowFilter = "grp_id<>0"
            Dt_Shift = objCombo.DefaultView.ToTable()
            ' The selection is reset and the items are cleared before rebinding, so a reload does
            ' not keep earlier entries.
            ddl_Shift.SelectedIndex = -1
            ddl_Shift.Items.Clear()
            ddl_Shift.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            With ddl_Shift
                ' UpdateShift_Schedule reads SelectedItem.Col2 as the shift id, which matches "id"
                ' being the second name in this list.
                .SourceDataString = New String(3) {"disp_name", "id", "start_time", "end_time"}
                .SourceDataTable = Dt_Shift
                If ddl_Shift.Items.Count > 0 Then
                    ddl_Shift.SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
Private Sub UpdateShift_Schedule()
        Try
            Dim dt_Start As Date
            Dim dt_End As Date
            dt_Start = dtp_Start.Value
            dt_End = dtp_End.Value
            Using objComm As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "SHIFT_SCHEDULE_UPDATE", strDatabaseType, 1)
                ' GetNewMasterDS supplies an empty dataset whose Master_info table carries the
                ' columns this command uses. Exactly one new row is filled and added.
                objDataSet = objComm.GetNewMasterDS
                Dim objRow As DataRow
                objRow = objDataSet.Tables("Master_info").NewRow
                objRow.Item("employee_id") = intEmployee_Id
                objRow.Item("roster_id") = IIf(IsNothing(intRosterID), VariantType.Null, intRosterID)
                objRow.Item("intShiftId") = ddl_Shift.SelectedItem.Col2
                objRow.Item("dt_start") = dt_Start
                objRow.Item("dt_end") = dt_End
                objDataSet.Tables("Master_info").Rows.Add(objRow)
                ' A False result is turned into an exception, so the caller handles it the same
                ' way as an error thrown by the data layer.
                If (objComm.UpdateMaster(objDataSet, strDatabaseType) = False) Then
                    Throw New Exception("Update Shift Schedule Failed")

                End If
            End Using
        Catch ex As Exception
            ' The rethrow lets btn_Save's outer Catch show the message, and it skips the
            ' attendance reprocessing.
            Throw
        End Try
    End Sub
#End Region
#Region "Constructors"
    ''' <summary>
    ''' The fields are set before InitializeComponent and read later in Load. strdbType defaults to
    ''' "SQL" and is passed to every BCLCommonMaster call.
    ''' </summary>
    Public Sub New(ByVal intRoster_Id As Int32, ByVal intShiftGrp As Int32, ByVal intEmp_Id As Int32, ByVal Dt_From As DateTime, ByVal Dt_To As DateTime, Optional ByVal strdbType As String = "SQL")
        ' This call is required by the designer.
        intEmployee_Id = intEmp_Id
        intshift_Group_Id = intShiftGrp
        dt_Start = Dt_From
        dt_End = Dt_To
        intRosterID = intRoster_Id
        strDatabaseType = strdbType
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region
#Region "Control Events"

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ' Nothing is saved unless the user answers Yes.
            If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                'Employee Shift chnagers starts
                UpdateShift_Schedule()
                'process punch shifts
                Dim ExitVariable As Boolean
                ' This has its own Try so a reprocessing error is shown here and the dialog
                ' stays open.
                Try
                    Using ObjPunchSuperVisior As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "ATTENDANCE_PROCESS_BYID", strDatabaseType, 1)
                        ' Attendance is reprocessed from the chosen start date up to today, not to
                        ' the end date. UpdateShift_Schedule passes its errors on, so this step
                        ' runs only when the schedule was saved.
                        ExitVariable = ObjPunchSuperVisior.DML_Punch(intEmployee_Id, dtp_Start.Value.Date, Now.Date, strDatabaseType, 0)
                        If Not ExitVariable Then Throw New Exception("Attendance Process Failed")
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                ' ExitVariable stays False if DML_Punch returned False or threw, so the form stays
                ' open without the success message. The schedule row already saved is not undone
                ' here.
                If Not ExitVariable Then Exit Sub
                MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region

#Region "Control Paint"
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = DirectCast(sender, Control)
        ' Draws only when the sender is the form itself.
        If c.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                ' One is subtracted because DrawRectangle covers the right and bottom edge pixels
                ' too. On a form 300 wide, the lines fall on x 0 and 299, both inside the client
                ' area.
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If

        GC.Collect()
    End Sub
    ''' <summary>
    ''' This private overload matches the EventHandler signature so it can be attached to Resize. It
    ''' calls the base Invalidate to repaint the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()

    End Sub
Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' While the wizard flag is set, the dialog cannot be dragged.
        If m_Variable.blnWizardOn Then Exit Sub
        ' Releasing the capture the panel took on MouseDown lets the Windows move loop take the
        ' mouse.
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region
End Class
