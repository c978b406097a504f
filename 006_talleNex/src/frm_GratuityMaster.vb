' Edits one gratuity master record in a form that opens in NEW, MODIFY or VIEW mode, chosen by the
' call type passed to the parameterised constructor. Load sets the mode flags, fills the controls
' from the first row of the selected-record table for MODIFY and VIEW, and reserves the next id
' for NEW. Save runs CheckControl, then AddArrearMaster or UpdateArrearMaster, and each of these
' builds a single Master_info row and hands it to BCLCommonMaster under the GRATMST master type.
' intGratId is shared state: it is set on load and read by the duplicate-name check and the
' update. When the global wizard flag is on, the Save and Exit buttons are hidden and update
' confirmations are skipped.
Option Strict Off
Option Explicit On

Imports BCLWorkforce
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Public Class frm_GratuityMaster

#Region "Class Level Variable"
    'objects

    'strings
    Dim strCallType As String
    Dim strFormHeader As String
    Dim strNewText As String
    'numbers
    Dim intMasterId As Integer
    Dim intUserID As Integer
    Dim intApplied As Integer
    ''' <summary>
    ''' Id of the record being edited. In NEW mode it holds the next master id and in MODIFY mode
    ''' the id column of the selected row. The duplicate-name check and the update both send it to
    ''' the business layer.
    ''' </summary>
    Dim intGratId As Integer
    Dim i As Integer
    ''' <summary>
    ''' The constructor replaces this empty table with its argument, which is Nothing when the
    ''' caller gives none. Only row 0 is ever read.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_Slab As New DataTable
    Dim Dt_SlabName As New DataTable
    Dim Dt_Allowance As New DataTable

    ''' <summary>
    ''' Database type string passed to every BCLCommonMaster call; the parameterised constructor
    ''' defaults it to SQL.
    ''' </summary>
    Dim strDatabaseType As String
    'boolean
    Dim blnLoad As Boolean
    ''' <summary>
    ''' btn_Save_Click inserts when blnNew is set and updates when blnEdit is set. VIEW mode sets
    ''' neither, so Save does nothing there.
    ''' </summary>
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    Dim blnVisible As Boolean
    'dataset
    Dim objDataset As DataSet
    Dim objAllowDataset As DataSet

    Dim intFormulaSlabId As Integer
    Dim strSlabName As String
    Private Dt_Record As New DataTable

    'form moving
    Public Const WM_NCLBUTTONDOWN As Integer = 161
    ''' <summary>
    ''' Win32 message and hit-test code used by pnl_Header_MouseDown so that dragging the header
    ''' panel moves the form as if its caption bar were dragged.
    ''' </summary>
    Public Const HT_CAPTION As Integer = 2

    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
#End Region
    ''' <summary>
    ''' Load applies the theme, then compares strCallType in upper case, so new, New and NEW all
    ''' pick the same branch. A call type that matches none of the three leaves both mode flags
    ''' False.
    ''' </summary>
    Private Sub frm_GratuityMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
#Region "Form Load"
        Dim p_bcolor As System.Drawing.Color
        Try
            lbl_Header.Text = strFormHeader
            'Form Backcolor Apply
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, p_bcolor, gGridRowColor, gGridRowAltColor)
            If UCase(strCallType) = "NEW" Then
                'Clear Component
                blnNew = True
                blnEdit = False
                Clear_Control(Me)
                txt_gratname.Focus()
                ' Reserves an id for the duplicate-name check. If the lookup throws,
                ' LoadMaxAllowId shows the message and returns 0.
                intGratId = LoadMaxAllowId()
            End If
            If UCase(strCallType) = "MODIFY" Then
                ' MODIFY needs at least one row in the selected table. With none, this line
                ' throws, and the Catch below reports it and skips the rest of Load.
                intGratId = Dt_SelectedMaster.Rows(0)("id")
                blnNew = False

                blnEdit = True
                Fill_Data()
                txt_gratname.Focus()

                'disable the control of the form
            ElseIf UCase(strCallType) = "VIEW" Then
                Fill_Data()
                Enable_False(Me)
                btn_Save.Enabled = False
                chk_isactive.Enabled = False

            End If
            ' Outside the wizard the form draws its own border and repaints on every resize so the
            ' rectangle follows the new size. Inside the wizard, Save and Exit are hidden.
            If Not blnWizardOn Then
                'Form Border create
                AddHandler Me.Paint, AddressOf Me.BorderPaint
                AddHandler Me.Resize, AddressOf Me.Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If
        Catch ex As Exception ' Catch & display any unforeseen errors that may have occured
            MsgBox(ex.Message)
        End Try
#End Region
    End Sub
    Public Sub New()
#Region "Constructor"
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

#End Region
    End Sub

    ''' <summary>
    ''' Fields are stored before InitializeComponent so they are ready when Load runs. The
    ''' parameterless constructor sets none of them, so no mode branch in Load matches.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing,
                   Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")
#Region "Constructor"
        strCallType = CallType
        strNewText = strAddText
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.

#End Region
    End Sub
    ''' <summary>
    ''' Opens a GRATMST master object only for the id lookup and disposes it when the Using block
    ''' ends. On an exception it shows the message and returns the default 0.
    ''' </summary>
    Public Function LoadMaxAllowId() As Integer
        Using BCLCommonAllow As New BCLCommonMaster(G_ConString, "GRATMST", strDatabaseType, 1)
            Try
                LoadMaxAllowId = BCLCommonAllow.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            Finally

            End Try
        End Using
    End Function
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        'Close the Form no need for writing any code
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validation runs first, and a False from CheckControl leaves the form open and unchanged.
    ''' After an insert the form closes only when AddArrearMaster returns True.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        If CheckControl() = False Then
            Exit Sub
        End If
        If blnNew Then
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If AddArrearMaster() = True Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
        ElseIf blnEdit Then
            ' In wizard mode the update runs without a confirmation prompt and without the success
            ' message.
            If blnWizardOn Then
            Else
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If
            If UpdateArrearMaster() = True Then
                If Not blnWizardOn Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' The form is only closed after a successful update. A failed update leaves it
                ' open with the values entered.
                Me.Close()
            Else
                ' UpdateArrearMaster returns False only from its Catch, which has already shown
                ' the exception text, so a failure shows two message boxes.
                MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        End If

    End Sub
#Region "Function and sub"
    ''' <summary>
    ''' Builds one new Master_info row from the controls in a fresh dataset from GetNewMasterDS and
    ''' inserts it with AddMaster. Any exception, including the one thrown when AddMaster returns
    ''' False, is shown in a message box. The function then returns its default False, so callers
    ''' see only True or False.
    ''' </summary>
    Public Function AddArrearMaster() As Boolean
        Try
            Using bclMst_ObjLoc As New BCLWorkforce.BCLCommonMaster(G_ConString, "GRATMST", strDatabaseType, 1)
                objDataset = bclMst_ObjLoc.GetNewMasterDS
                With objDataset
                    Dim row As DataRow = .Tables("Master_info").NewRow()
                    ' The id is fetched again at save time and overwrites the value reserved at
                    ' load, so the stored id is whatever GetMaxMasterID returns now.
                    intGratId = bclMst_ObjLoc.GetMaxMasterID(strDatabaseType)
                    row.Item("id") = intGratId
                    row.Item("name") = txt_gratname.Text.Trim
                    ' Control text is assigned as strings. If a column's type cannot take the
                    ' text, the assignment throws and the Catch reports it.
                    row.Item("app_date") = dpl_ApplDate.Text.Trim
                    row.Item("days_for_calc") = txt_daysforcalc.Text.Trim
                    row.Item("min_eligible") = txt_mineligbl.Text.Trim
                    row.Item("max_eligible") = txt_maxeligibl.Text.Trim
                    row.Item("max_amtpayable") = txt_MaxAmtPayable.Text.Trim
                    row.Item("is_active") = chk_isactive.Checked
                    row.Item("mdate") = DateTime.Now
                    row.Item("muser") = intGlobalUserID
                    row.Item("cdate") = DateTime.Now
                    ' These later assignments replace the mdate and muser set above. An inserted
                    ' row therefore records its creator in cdate and cuser and has DBNull for
                    ' mdate and muser.
                    row.Item("mdate") = DBNull.Value
                    row.Item("cuser") = intGlobalUserID
                    row.Item("muser") = DBNull.Value
                    row.Item("remarks") = txt_remarks.Text.Trim
                    .Tables("Master_info").Rows.Add(row)
                    If bclMst_ObjLoc.AddMaster(objDataset, strDatabaseType) = False Then
                        Throw New Exception("Insert Gratuity Master Failed")
                    End If
                End With
                Return True
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Sends a single row keyed by intGratId with the current control values and the modification
    ''' date and user; cdate and cuser are not set here. As with the insert, an exception or a False
    ''' from UpdateMaster ends in a message box and a False result.
    ''' </summary>
    Public Function UpdateArrearMaster() As Boolean
        Try
            Using bclMst_ObjLoc As New BCLWorkforce.BCLCommonMaster(G_ConString, "GRATMST", strDatabaseType, 1)
                objDataset = bclMst_ObjLoc.GetNewMasterDS
                With objDataset
                    Dim row As DataRow = .Tables("Master_info").NewRow()
                    row.Item("id") = intGratId
                    row.Item("name") = txt_gratname.Text.Trim
                    row.Item("app_date") = dpl_ApplDate.Text.Trim
                    row.Item("days_for_calc") = txt_daysforcalc.Text.Trim
                    row.Item("min_eligible") = txt_mineligbl.Text.Trim
                    row.Item("max_eligible") = txt_maxeligibl.Text.Trim
                    row.Item("max_amtpayable") = txt_MaxAmtPayable.Text.Trim
                    row.Item("is_active") = chk_isactive.Checked
                    row.Item("mdate") = DateTime.Now
                    row.Item("muser") = intGlobalUserID
                    row.Item("remarks") = txt_remarks.Text.Trim
                    .Tables("Master_info").Rows.Add(row)
                    If bclMst_ObjLoc.UpdateMaster(objDataset, strDatabaseType) = False Then
                        Throw New Exception("Update Gratuity Master Failed")
                    End If
                End With
                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Copies row 0 of the selected table into the controls and turns DBNull into an empty string.
    ''' If the table is Nothing or a column is missing, the exception is shown and the remaining
    ''' controls keep their values.
    ''' </summary>
    Public Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_gratname.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("name")), "", Dt_SelectedMaster.Rows(0).Item("name").ToString.Trim)
                dpl_ApplDate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("app_date")), "", Dt_SelectedMaster.Rows(0).Item("app_date").ToString.Trim)
                txt_daysforcalc.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("days_for_calc")), "", Dt_SelectedMaster.Rows(0).Item("days_for_calc").ToString.Trim)
                txt_mineligbl.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("min_eligible")), "", Dt_SelectedMaster.Rows(0).Item("min_eligible").ToString.Trim)
                txt_maxeligibl.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("max_eligible")), "", Dt_SelectedMaster.Rows(0).Item("max_eligible").ToString.Trim)
                ' Unlike the other fields, this value is assigned without ToString.Trim, so Option
                ' Strict Off converts it to text.
                txt_MaxAmtPayable.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("max_AmtPayable")), "", Dt_SelectedMaster.Rows(0).Item("max_AmtPayable"))
                ' is_active is compared with True under late binding, and the result sets the
                ' check box.
                chk_isactive.Checked = IIf(Dt_SelectedMaster.Rows(0).Item("is_active") = True, True, False)
                txt_remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("remarks")), "", Dt_SelectedMaster.Rows(0).Item("remarks").ToString.Trim)

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, where Exit Function returns the default
    ''' False. Example: with name filled, days 30, min 5 and max 5, the blank checks pass,
    ''' Check_Max(5, 5) is True and the save is refused. With max 10 the check passes and validation
    ''' goes on to the duplicate-name check.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        ' A True from IsInvalidField lets the check continue; a False stops validation at this
        ' control.
        If Not IsInvalidField(txt_gratname, ep, "Please Enter Gratuity Name !", "Gratuity Name Can't be Blank") Then
            Exit Function
        End If
        If Not IsInvalidField(txt_daysforcalc, ep, "Please Enter Days For Calculation !", "Can't be Blank") Then
            Exit Function
        End If
        If Not IsInvalidField(txt_mineligbl, ep, "Please Enter Min. Years For Eligibility... !", "Can't be Blank") Then
            Exit Function
        End If
        If Not IsInvalidField(txt_maxeligibl, ep, "Please Enter Max. Years For Eligibility... !", "Can't be Blank") Then
            Exit Function
        End If
        If Check_Max(txt_mineligbl.Text.Trim, txt_maxeligibl.Text.Trim) = True Then
            MessageBox.Show("Max. eligibility yrs more than min. eligibility....", "Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If
        If IsAlreadyExistEmpCode(txt_gratname.Text.Trim, intGratId.ToString) = True Then
            MessageBox.Show("Please Check Gratuity Name....", "Duplicate Gratuity Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_gratname.Focus()
            Exit Function
        End If

        Return True

    End Function

    ''' <summary>
    ''' Asks the GRATMST business object whether the name is already recorded, passing intGratId, 0
    ''' and DateTime.MinValue with it. The name and id are read from txt_gratname and intGratId.
    ''' </summary>
    Public Function IsAlreadyExistEmpCode(ByVal AlLowNm As String, ByVal strallowcode As String) As Boolean
        Using bclMst_ObjEmp As New BCLWorkforce.BCLCommonMaster(G_ConString, "GRATMST", strDatabaseType, 1)
            IsAlreadyExistEmpCode = bclMst_ObjEmp.IsAlreadyMasterName(txt_gratname.Text.Trim, intGratId.ToString, 0, strDatabaseType, DateTime.MinValue)
        End Using
    End Function
    ''' <summary>
    ''' Returns True when the first value is not less than the second. For example, 5 and 5 gives
    ''' True and 5 and 10 gives False. Text is read with Val, so decimals compare by value and
    ''' text that is not numeric counts as zero.
    ''' </summary>
    Public Function Check_Max(ByVal txt1 As String, ByVal txt2 As String) As Boolean
        If Val(txt1) < Val(txt2) Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Draws a one-pixel blue rectangle just inside the form's edges, where Width - 1 and Height -
    ''' 1 keep the right and bottom lines on visible pixels. The name test limits drawing to paints
    ''' raised by the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim p As Control = CType(sender, Control)
        If p.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Has the EventHandler signature so it can be attached to Resize, and it forwards to the base
    ''' Invalidate to force a repaint and redraw the border.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' ReleaseCapture ends the mouse capture the panel took on mouse down. The non-client
    ''' button-down message with the caption hit-test then lets Windows run its normal window-drag
    ''' loop.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        'Move the Form Position
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

#End Region
End Class
