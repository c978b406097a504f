' Edits one record of the FIN_YEAR master table through BCLCommonMaster. The constructor stores
' the call type, the selected record and the database type. Save runs ChkcontrolFinYr, which
' checks for a non-empty name and a duplicate name. It then asks the user to confirm and calls
' AddFinyear for a new record or UpdateFinYear for an edit. Both build one row in a fresh
' "Master_info" dataset. Each database method opens its own BCLCommonMaster on the same connection
' string, table name and strDatabaseType, and intMaxMstId carries the record id between them.
' Dragging the header panel moves the window through user32 messages.
Imports BCLWorkforce

Partial Public Class frm_FinYear
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Replaced on every AddFinyear or UpdateFinYear call with a fresh schema from GetNewMasterDS,
    ''' so it only ever holds the last row sent to the database.
    ''' </summary>
    Private objDataSet As DataSet
    Private blnLoad As Boolean = True
    Private blnSizeChange As Boolean
    Private blnNew As Boolean
    Private blnEdit As Boolean
    Private strCalltype As String
    Private strHeaderName As String
    Private strDbtype As String
    Private strNewText As String
    Private strfinyr As String
    Private strFormName As String
    Private strDatabaseType As String
    Private strfinNm As String
    Private strdate As String
    Private strTagType As String
    ''' <summary>
    ''' Record id: set by the constructor, overwritten by Fill_Data from the selected row and by
    ''' AddFinyear from LoadMaxID; UpdateFinYear and the duplicate check both use its current value.
    ''' </summary>
    Private intMaxMstId As Integer
    Private intfinid As Integer
    Private Dt_SelectedMaster As DataTable
    Private dt1 As Date
    Private dt3 As Date
    ''' <summary>
    ''' Sent together, these make Windows treat a click as a press on the title bar, so the form can
    ''' be dragged from any control that sends them.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1 'code to move form
    Public Const HT_CAPTION As Int32 = &H2 'code to move form

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' The strDbtype parameter is kept in strDatabaseType, which every database call uses. The
    ''' ValueChanged handler is attached after InitializeComponent because dtp_DateStart exists only
    ''' from then on.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCalltype = CallType
        strNewText = strAddText
        intMaxMstId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strfinyr = strfinNm
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
        AddHandler Load, AddressOf frm_FinYear_Load
        AddHandler dtp_DateStart.ValueChanged, AddressOf dtp_DateStart_ValueChanged
    End Sub
    ''' <summary>
    ''' Validation runs before any prompt. With neither blnNew nor blnEdit set, nothing happens
    ''' after it. A failed insert keeps the form open, while a confirmed update closes the form
    ''' whatever UpdateFinYear returns.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not ChkcontrolFinYr() Then
                Exit Sub
            End If
            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddFinyear() Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
            ElseIf blnEdit Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If UpdateFinYear() Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Close()
                Else
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue frame only when the sender is the form itself; the size is Width-1 by
    ''' Height-1 because the outline covers its last pixel, e.g. a 300-pixel-wide form gets x from 0
    ''' to 299.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim tempControl As Control
        tempControl = CType(sender, Control)
        If tempControl.Name = Me.Name Then
            Dim g As Graphics = e.Graphics
            Dim p As Pen = Pens.Blue
            Dim r As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            g.DrawRectangle(p, r)
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Skips repainting while blnSizeChange is True; otherwise it forwards to the base form's
    ''' Invalidate.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange = True Then Exit Sub
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Ignored while blnWizardOn is set. ReleaseCapture first frees the mouse from the panel so the
    ''' caption message can start the system's move loop.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then
            Exit Sub
        End If
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' Returns True only after AddMaster succeeds. A failed insert or any exception shows its
    ''' message and leaves the result at the default False.
    ''' </summary>
    Public Function AddFinyear() As Boolean
        Try
            Using CommonMaster As New BCLCommonMaster(m_Variable.G_ConString, "FIN_YEAR", strDatabaseType, 1)
                objDataSet = CommonMaster.GetNewMasterDS
                Dim NewRow As DataRow = objDataSet.Tables("Master_info").NewRow
                ' The new id comes from LoadMaxID, which returns 0 if its own lookup fails, and is
                ' also stored in intMaxMstId.
                intMaxMstId = LoadMaxID()
                NewRow.Item("id") = intMaxMstId
                NewRow.Item("year_name") = Trim(Txt_YearName.Text.Trim)
                NewRow.Item("start_date") = dtp_DateStart.Value
                NewRow.Item("end_date") = Dtp_DateEnd.Value
                NewRow.Item("tag_type") = "TDS"
                NewRow.Item("remarks") = Trim(txt_remarks.Text.Trim)
                ' Stores the CheckState value: 0 unchecked, 1 checked, 2 indeterminate.
                NewRow.Item("is_active") = chk_isactive.CheckState
                NewRow.Item("assessment_year") = Trim(Txt_AssessmentYear.Text.Trim)
                ' Only the creation audit columns are filled on insert; the modification columns
                ' are explicitly DBNull.
                NewRow.Item("cdate") = Date.Now
                NewRow.Item("mdate") = DBNull.Value
                NewRow.Item("cuser") = m_Variable.intGlobalUserID
                NewRow.Item("muser") = DBNull.Value
                objDataSet.Tables("Master_info").Rows.Add(NewRow)
                If CommonMaster.AddMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert FIN_YEAR Failed")
                Else
                    AddFinyear = True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds the same row shape as AddFinyear but keyed by intMaxMstId and filling only the
    ''' modification audit columns; cdate and cuser are not assigned and stay as the new row's
    ''' defaults.
    ''' </summary>
    Public Function UpdateFinYear() As Boolean
        Try
            Using CommonMaster As New BCLCommonMaster(m_Variable.G_ConString, "FIN_YEAR", strDatabaseType, 1)
                objDataSet = CommonMaster.GetNewMasterDS
                Dim NewRow As DataRow = objDataSet.Tables("Master_info").NewRow
                NewRow.Item("id") = intMaxMstId
                NewRow.Item("year_name") = Trim(Txt_YearName.Text.Trim)
                NewRow.Item("start_date") = dtp_DateStart.Value
                NewRow.Item("end_date") = Dtp_DateEnd.Value
                NewRow.Item("tag_type") = "TDS"
                NewRow.Item("remarks") = Trim(txt_remarks.Text.Trim)
                NewRow.Item("is_active") = chk_isactive.CheckState
                NewRow.Item("assessment_year") = Trim(Txt_AssessmentYear.Text.Trim)
                NewRow.Item("mdate") = Date.Now
                NewRow.Item("muser") = m_Variable.intGlobalUserID
                objDataSet.Tables("Master_info").Rows.Add(NewRow)
                If CommonMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update  FIN_YEAR  Failed")
                Else
                    UpdateFinYear = True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns GetMaxMasterID's value unchanged; on an exception it shows the message and returns
    ''' 0.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using CommonMaster As New BCLCommonMaster(m_Variable.G_ConString, "FIN_YEAR", strDatabaseType, 1)
            Try
                LoadMaxID = CommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Copies only the first row of Dt_SelectedMaster into the controls; DBNull text columns become
    ''' "". The date pickers are set through Text, so the stored value is parsed from its string
    ''' form.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                intMaxMstId = Dt_SelectedMaster.Rows(0)("id")
                dtp_DateStart.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("start_date")), "", Dt_SelectedMaster.Rows(0)("start_date").ToString.Trim())
                Txt_YearName.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("year_name")), "", Dt_SelectedMaster.Rows(0)("year_name").ToString.Trim())
                Txt_AssessmentYear.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("assessment_year")), "", Dt_SelectedMaster.Rows(0)("assessment_year").ToString.Trim())
                Dtp_DateEnd.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("end_date")), "", Dt_SelectedMaster.Rows(0)("end_date").ToString.Trim())
                txt_remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")), "", Dt_SelectedMaster.Rows(0)("remarks").ToString.Trim())
                ' A DBNull or non-boolean is_active throws here and ends in the message box below.
                ' A Nothing table throws at the Rows check in the same way.
                chk_isactive.Checked = Dt_SelectedMaster.Rows(0)("is_active")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when control reaches the end. Any early Exit Function or caught exception
    ''' leaves the default False.
    ''' </summary>
    Public Function ChkcontrolFinYr() As Boolean
        Try
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ' For an empty name, IsInvalidField decides whether to stop. If it returns True, the
            ' box is focused and the duplicate check still runs.
            If Txt_YearName.Text = "" Then
                If Not IsInvalidField(Txt_YearName, ep, "Please select Year Name", "Require!") Then
                    Exit Function
                End If
                Txt_YearName.Focus()
            End If
            If IsAlreadyExistFinYear(Txt_YearName.Text.Trim, intMaxMstId.ToString) Then
                MessageBox.Show("Please Check Year Name....", "Duplicate Year Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            ChkcontrolFinYr = True

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Passes the name, intMaxMstId, the parent id, strDatabaseType and Date.MinValue to
    ''' IsAlreadyMasterName and returns its answer. The Using block disposes the master object even
    ''' on Return.
    ''' </summary>
    Public Function IsAlreadyExistFinYear(ByVal finnm As String, ByVal strallowcode As String, Optional ByVal intParentId As Integer = 0) As Boolean
        Using CommonMaster As New BCLCommonMaster(m_Variable.G_ConString, "FIN_YEAR", strDatabaseType, 1)
            Return CommonMaster.IsAlreadyMasterName(finnm, CInt(intMaxMstId.ToString), intParentId, strDatabaseType, Date.MinValue)
        End Using
    End Function

End Class
