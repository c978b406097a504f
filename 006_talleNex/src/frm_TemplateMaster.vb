' Edits and previews a text template that is stored as a row in TEMPLATE_MST through
' BCLCommonMaster. The constructor sets the mode, and Load uses it to pick new, modify or view and
' to fill the controls from the selected record. Buttons and check boxes append angle-bracket
' placeholders to the template text, and Preview swaps those placeholders for sample values. Save
' runs CheckControl, which fetches the id for a new row and checks for duplicates, before
' AddTemplate inserts or updateTemplate updates the row.
Imports BCLWorkforce
Imports System.Data.OleDb
Public Class frm_TemplateMaster
    ''' <summary>
    ''' blnNew leads to an insert and blnEdit to an update when saving; view mode also sets blnEdit,
    ''' but it disables the Save button.
    ''' </summary>
    Dim blnNew, blnEdit As Boolean
    Dim objDevice As BCLDevice
    Dim strMode As String
    Dim _strType As String
    ''' <summary>
    ''' Working buffer shared by Preview and the placeholder buttons; each handler reloads it from
    ''' rtxtTeamplate before using it.
    ''' </summary>
    Dim str_template As String
    Dim str_Fields As String
    Dim strDatabaseType As String
    Dim objDataSet As DataSet
    '------UserEntering Data

    Private DtSelectedRecord As DataTable 'Selected record for Edit / View Purpose'
    Private DtResult As DataTable

    Dim Dt_GridData As DataTable
    Dim Dt_Sample As DataTable
    Private _frmHeadder As String
    Dim intAllowanceGroupId As Integer
    Dim intRowCheck As Integer
    ''' <summary>
    ''' Holds the id passed in for modify or view; for a new template CheckControl replaces it with
    ''' the value from LoadMaxemplateID.
    ''' </summary>
    Dim intTemplateID As Integer
    Dim intallowanceGP As Integer
    Dim i As Integer

    Private Sub frm_TemplateMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            lbl_Header.Text = _frmHeadder
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Fill_Combo()
            ' Only the exact words NEW, MODIFY and VIEW (in any case) are recognised; any other
            ' mode leaves both flags False, so Save does nothing.
            If strMode.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
            ElseIf strMode.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                ' Fill_Combo runs first and clears rtxtTeamplate, so Fill_Data must come after it
                ' or the loaded template would be wiped.
                Fill_Data()
            ElseIf strMode.ToUpper = "VIEW" Then
                blnNew = False
                blnEdit = True
                Fill_Data()
                txtname.Enabled = False
                txtremarks.Enabled = False

                dtpfromdate.Enabled = False
                dtptodate.Enabled = False
                btn_GntFromdate.Enabled = False
                btn_GntToDate.Enabled = False
                cbxEarly.Enabled = False
                cbxLate.Enabled = False
                btn_tmView.Enabled = False
                rtxtTeamplate.ReadOnly = True
                rtxtTemplateView.ReadOnly = True

                btn_Save.Enabled = False

            End If
            ' The Resize handler invalidates the form so BorderPaint redraws the border at the new
            ' size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


    End Sub
  
    ''' <summary>
    ''' Load reads strMode, so this constructor must be used for the form to work; the fields are
    ''' set before InitializeComponent, and none of them is read until Load runs.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal strType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")


        strMode = CallType
        _strType = strType
        _frmHeadder = frmHeaderName
        DtSelectedRecord = Dt_Selected_Record
        intTemplateID = intMst_Id
        strDatabaseType = strDbtype
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Exit button click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    Private Sub btn_tmView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tmView.Click
        Preview()
    End Sub
    ''' <summary>
    ''' Save button click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        ' CheckControl also sets intTemplateID for new records, so it must run before AddTemplate.
        If Not CheckControl() Then Exit Sub
        If blnNew = True Then
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If AddTemplate() Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Error Saving !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If
            End If
        ElseIf blnEdit = True Then
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If updateTemplate() Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Splitting on both '&lt;' and '&gt;' makes every other piece a placeholder name. For example,
    ''' "Leave &lt;From Date&gt; to &lt;To Date&gt;" gives "Leave ", "From Date", " to ", "To Date"
    ''' and "", and the preview becomes the text with the two picker dates in place of the names. A
    ''' space is added after every piece, including plain text.
    ''' </summary>
    Public Function Preview()


        Try

            str_template = rtxtTeamplate.Text
            Dim str() As String = str_template.Split("<"c, ">"c)
            Dim s As String
            str_template = ""
            For Each s In str

                s.TrimEnd()


                ' Placeholders are compared case-insensitively against the exact token text, so a
                ' token with extra inner spaces falls through and is shown as written.
                If s.ToUpper = "FROM DATE" Then
                    str_template += dtpfromdate.Value.Date
                ElseIf s.ToUpper = "TO DATE" Then
                    str_template += dtptodate.Value.Date
                ElseIf s.ToUpper = "EARLY_DEP_MINUTE" Then
                    ' The early and late minute tokens get a fixed sample value, because this form
                    ' has no real attendance figures to put in.
                    str_template += "20.00 minutes"
                ElseIf s.ToUpper = "SHIFT_LATE_MINUTE" Then
                    str_template += "20.00 minutes"
                Else

                    str_template += s

                End If
                str_template += " "
               
            Next
            rtxtTemplateView.Text = str_template

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Function
    ''' <summary>
    ''' Builds one row in the empty master dataset from the controls and hands it to AddMaster. It
    ''' returns True on success. On any exception it shows the message, logs the failure with the
    ''' row table if the dataset was created, and returns the default False.
    ''' </summary>
    Public Function AddTemplate() As Boolean
        Try

            Using objMst As New BCLCommonMaster(G_ConString, "TEMPLATE_MST", strDatabaseType, 1)
                objDataSet = objMst.GetNewMasterDS
                Dim objRow As DataRow
                objRow = objDataSet.Tables("Master_info").NewRow
                ' intTemplateID was set by CheckControl from LoadMaxemplateID just before this
                ' call.
                objRow("id") = intTemplateID
                objRow("name") = txtname.Text.Trim
                objRow("from_date") = dtpfromdate.Value.Date
                objRow("to_date") = dtptodate.Value.Date
                objRow("template_details") = rtxtTeamplate.Text.Trim
                objRow("remarks") = txtremarks.Text.Trim

                objDataSet.Tables("Master_info").Rows.Add(objRow)
                If objMst.AddMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Template Master Failed")
                Return True
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
            Transaction_log(intTemplateID, strMode, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), Nothing, Nothing, strDatabaseType)

        End Try
    End Function
    ''' <summary>
    ''' Mirrors AddTemplate but calls UpdateMaster with the existing intTemplateID. The template
    ''' text is stored untrimmed here, while AddTemplate trims it. The failure log also passes the
    ''' originally selected record.
    ''' </summary>
    Public Function updateTemplate() As Boolean
        Try
            Using objMst As New BCLCommonMaster(G_ConString, "TEMPLATE_MST", strDatabaseType, 1)
                objDataSet = objMst.GetNewMasterDS
                Dim objRow As DataRow
                objRow = objDataSet.Tables("Master_info").NewRow
                objRow("id") = intTemplateID
                objRow("name") = txtname.Text.Trim
                objRow("from_date") = dtpfromdate.Value.Date
                objRow("to_date") = dtptodate.Value.Date
                objRow("template_details") = rtxtTeamplate.Text
                objRow("remarks") = txtremarks.Text.Trim

                objDataSet.Tables("Master_info").Rows.Add(objRow)
                If objMst.UpdateMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Update Template Master Failed")
                Return True
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
            Transaction_log(intTemplateID, strMode, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), DtSelectedRecord, Nothing, strDatabaseType)

        End Try
    End Function
    ''' <summary>
    ''' Errors are rethrown to the caller. CheckControl catches them, shows the message, and blocks
    ''' the save.
    ''' </summary>
    Public Function LoadMaxemplateID() As Integer
        Using objMst As New BCLCommonMaster(G_ConString, "TEMPLATE_MST", strDatabaseType, 1)
            Try
                LoadMaxemplateID = objMst.GetMaxMasterID(strDatabaseType)

            Catch ex As Exception
                Throw


            End Try
        End Using
    End Function
    ''' <summary>
    ''' The name is read from txtname and the id from intTemplateID directly, so the two arguments
    ''' do not affect the result.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using objMst As New BCLCommonMaster(G_ConString, "TEMPLATE_MST", strDatabaseType, 1)
            Return objMst.IsAlreadyMasterName(txtname.Text.Trim, intTemplateID.ToString, 0, strDatabaseType, Date.MinValue)

        End Using

    End Function
    ''' <summary>
    ''' Returns False, after focusing the offending control, when the name or template is blank or
    ''' the name already exists. The duplicate branch leaves through Exit Function, so it returns
    ''' the default False, which also blocks the save.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Try
           
            If txtname.Text.Trim = String.Empty Then
                MessageBox.Show("Please enter Template Name", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtname.Focus()
                Return False
            End If

            If rtxtTeamplate.Text.Trim = String.Empty Then
                MessageBox.Show("Please enter Template Value", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                rtxtTeamplate.Focus()
                Return False
            End If

            ' For a new record the id is fetched before the duplicate check, so that check runs
            ' against the id about to be inserted.
            If blnNew Then
                intTemplateID = LoadMaxemplateID()
            End If
            If IsAlreadyExistCommonMaster(txtname.Text.Trim, intTemplateID.ToString) Then
                MessageBox.Show("Please Check Template Master, Already Exist !", "Duplicate Template Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtname.Focus()
                Exit Function
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Builds Dt_GridData, a one-column list of field labels that includes From Date and To Date.
    ''' It also loads the employee master table into Dt_Sample and clears the template editor.
    ''' </summary>
    Private Sub Fill_Combo()
        Try


            Dt_GridData = New DataTable
            Dt_GridData.Columns.Add("field")

            Dt_GridData.Rows.Add("Employee Code")
            Dt_GridData.Rows.Add("Employee Name")
            Dt_GridData.Rows.Add("Company Name")
            Dt_GridData.Rows.Add("Card_No")
            Dt_GridData.Rows.Add("Department")
            Dt_GridData.Rows.Add("Designation")
            Dt_GridData.Rows.Add("Father Name")
            Dt_GridData.Rows.Add("Branch")
            Dt_GridData.Rows.Add("EMP Gender")
            Dt_GridData.Rows.Add("Employment")
            Dt_GridData.Rows.Add("Shift Group")
            Dt_GridData.Rows.Add("Category")
            Dt_GridData.Rows.Add("Holiday Group")
            Dt_GridData.Rows.Add("From Date")
            Dt_GridData.Rows.Add("To Date")
         
            Dt_Sample = New DataTable
            Using objAt As New BCLCommonMaster(G_ConString, "EMPMST", strDatabaseType, 1)
                Dt_Sample = objAt.GetMaster(0, strDatabaseType).Tables("Master_info")

            End Using

            rtxtTeamplate.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the first selected row into the controls and then renders the preview; an empty table
    ''' leaves the controls unchanged.
    ''' </summary>
    Private Sub Fill_Data()
        Try


            If DtSelectedRecord.Rows.Count > 0 Then
                txtname.Text = DtSelectedRecord.Rows(0).Item("name")
                txtremarks.Text = DtSelectedRecord.Rows(0).Item("remarks")
                Dim str_fromdate, str_todate As String
                str_fromdate = DtSelectedRecord.Rows(0).Item("from_date")
                str_todate = DtSelectedRecord.Rows(0).Item("to_date")

                ' The stored dates are split as day/month/year, so part 2 is the year, part 1 the
                ' month and part 0 the day. A string that does not split into exactly three parts
                ' keeps the picker's current value.
                Dim dt() As String = str_fromdate.ToString.Split("/"c)
                If dt.Length = 3 Then
                    dtpfromdate.Value = New Date(dt(2), dt(1), dt(0))
                End If
                Dim dt1() As String = str_todate.ToString.Split("/"c)
                If dt1.Length = 3 Then
                    dtptodate.Value = New Date(dt1(2), dt1(1), dt1(0))
                End If
               

                rtxtTeamplate.Text = DtSelectedRecord.Rows(0).Item("template_details")
                ' The preview is rendered at once, so view mode shows the expanded text without
                ' the user pressing the preview button.
                Preview()
               
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Disables the input controls and Save, including both template boxes.
    ''' </summary>
    Private Sub Enable_False()
     
        txtname.Enabled = False
        txtremarks.Enabled = False
        dtpfromdate.Enabled = False
        dtptodate.Enabled = False
        rtxtTeamplate.Enabled = False
        rtxtTemplateView.Enabled = False

        btn_Save.Enabled = False

    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = CType(sender, Control)
        If ctl.Name = Me.Name Then
            ' Width - 1 and Height - 1 keep the right and bottom edges of the one-pixel blue
            ' border inside the client area.
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, _
        ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' Releasing the mouse capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat
    ''' a drag on the header label or panel as a title-bar drag, so the form can be moved.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Appends the placeholder at the end of the text, not at the cursor, and Preview matches it by
    ''' this exact spelling.
    ''' </summary>
    Private Sub btn_GntFromdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GntFromdate.Click
        str_template = rtxtTeamplate.Text
        str_template += "<From Date>"
        rtxtTeamplate.Text = str_template
    End Sub

    Private Sub btn_GntToDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GntToDate.Click
        str_template = rtxtTeamplate.Text
        str_template += "<To Date>"
        rtxtTeamplate.Text = str_template
    End Sub

    ''' <summary>
    ''' Only checking the box appends the token; unchecking it leaves the text as it is, so toggling
    ''' twice adds the token twice.
    ''' </summary>
    Private Sub cbxEarly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEarly.Click
        If cbxEarly.Checked Then
            str_template = rtxtTeamplate.Text
            str_template += "<early_dep_minute>"
            rtxtTeamplate.Text = str_template
        End If
    End Sub

    ''' <summary>
    ''' Works like the early box; the lower-case token still matches in Preview because the
    ''' comparison uses ToUpper.
    ''' </summary>
    Private Sub cbxLate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxLate.Click
        If cbxLate.Checked Then


            str_template = rtxtTeamplate.Text
            str_template += "<shift_late_minute>"
            rtxtTeamplate.Text = str_template
        End If

    End Sub
End Class
