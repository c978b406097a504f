' Lets the user pick one master report with a set of radio buttons and opens a report viewer
' dialog for it. The constructors store the call type, header text, caller code and database type
' before the designer controls are built. Load then uses those values to theme the form, set the
' header label, trim the tab control to its main page and hook the border-drawing handlers.
' Dragging the header panel moves the form through a Win32 caption-click message. Generate maps
' the checked button to a report key and hands it, with the caller code and database type, to
' frmReportsViewer.
Imports System.Text.RegularExpressions
Imports System.Data.OleDb
Public Class frm_MasterReportCaller

    ''' <summary>
    ''' SendMessage with WM_NCLBUTTONDOWN and HT_CAPTION makes Windows treat a click as a press on
    ''' the title bar, so the form can be dragged by any control that sends it.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' strCallType and strHeaderName are filled only by the parameterised constructors, and Load
    ''' copies strHeaderName into the header label.
    ''' </summary>
    Dim strCallType, strHeaderName, strSql As String
    Dim blnLoad, blnAllChecked As Boolean
    Dim Dt_Company, Dt_Branch, Dt_Department, Dt_Designation, Dt_Grade As New DataTable
    Dim Dt_EmpList, Dt_ShiftGroup, Dt_ShiftMst As New DataTable
    Dim Dt_CompImage, Dt_Device, Dt_PrintOption As New DataTable
    Dim Dt_SearchCompany, Dt_SearchBranch, Dt_SearchDepartment, Dt_SearchDesignation, Dt_SearchGrade As New DataTable
    Dim Dt_SearchEmpList, Dt_SearchShiftGroup, Dt_SearchShiftMst As New DataTable
    Dim Caller As Integer
    Dim vCurCelId As Integer
    Dim intRow, intRec, intRowCheck, intDevID As Integer
    Dim strBuildEmp As New System.Text.StringBuilder
    Dim strBranchID As New System.Text.StringBuilder
    Dim strDeptID As New System.Text.StringBuilder
    Dim strDesigId As New System.Text.StringBuilder
    Dim strGradId As New System.Text.StringBuilder
    Dim strCompID As New System.Text.StringBuilder
    Dim strShiftGrpID As New System.Text.StringBuilder
    Dim strShiftID As New System.Text.StringBuilder
    Dim strEmployeeList As String
    Dim strFieldNm As String
    Dim strSubHeader As String
    Dim strFld As String
    Dim strEmpID As String
    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String
    ''' <summary>
    ''' dt_Startval and dt_Endval are passed to the viewer as its date range, but nothing in this
    ''' form assigns them.
    ''' </summary>
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim Min_Date As Date
    Dim Max_Date As Date
    ''' <summary>
    ''' Set from the constructor's optional argument, which defaults to "SQL", and forwarded
    ''' unchanged to the report viewer.
    ''' </summary>
    Dim strDbType As String
    ''' <summary>
    ''' Draws a one-pixel blue outline only when the sender is the form itself. Width - 1 and Height
    ''' - 1 keep the line inside the form, because DrawRectangle strokes its right and bottom edges
    ''' at x + width; on a form 300 wide the outline spans 0 to 299.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = DirectCast(sender, Control)
        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Shadows the inherited name but calls MyBase.Invalidate, so a resize repaints the whole
    ''' surface and BorderPaint redraws the outline at the new edges.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Mouse capture is released from the panel first so the non-client message can start the
        ' system's move loop.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' blnLoad stays True while controls are themed and is cleared just before the default Company
    ''' selection is made.
    ''' </summary>
    Private Sub frm_ReportCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            RectangleShape1.BackColor = gBodyColorRepCaller
            RectangleShape2.BackColor = gBodyColorRepCaller
            RectangleShape3.BackColor = gBodyColorRepCaller
            RectangleShape4.BackColor = gBodyColorRepCaller
            RectangleShape5.BackColor = gBodyColorRepCaller
            Call Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            Lbl_Header.Text = strHeaderName
            ' Clearing and re-adding leaves tp_Main as the only visible tab, whatever pages the
            ' designer created.
            TC_Filteration.TabPages.Clear()
            TC_Filteration.TabPages.Add(tp_Main)
            ' The handlers are attached here rather than in the designer, so the border only
            ' appears once Load has run.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            blnLoad = False
            rdCompany.Checked = True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' The fields are assigned before InitializeComponent, and Load reads them later. This overload
    ''' leaves Caller at 0.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")

        ' This call is required by the Windows Form Designer.
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Same as the previous overload, but it also stores iCaller, which Generate passes as the
    ''' viewer's first argument.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")

        ' This call is required by the Windows Form Designer.
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub



    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            ' Placeholder company values. Of the Parameter fields, only Parameter1 is given to the
            ' viewer below.
            ParameterCompNm = "a"
            ParameterCompAddress = "a"
            Parameter1 = "NA"
            ' The chain is tested top to bottom and the first checked button wins. For example,
            ' with rdShift checked the key is "SHIFTMASTER".
            If rdCompany.Checked = True Then
                Parameter1 = "COMPANY"
            ElseIf rdBranch.Checked = True Then
                Parameter1 = "BRANCH"
            ElseIf rdDepartment.Checked = True Then
                Parameter1 = "DEPARTMENT"
            ElseIf rdDesignation.Checked = True Then
                Parameter1 = "DESIGNATION"

            ElseIf rdEmployeeGroup.Checked = True Then
                Parameter1 = "EMPGROUPWITHRULE"
            ElseIf rdShiftGroup.Checked = True Then
                Parameter1 = "SHIFTGROUP"
            ElseIf rdShiftRoster.Checked = True Then
                Parameter1 = "ROSTERMASTER"
            ElseIf rdShift.Checked = True Then
                Parameter1 = "SHIFTMASTER"
            ElseIf rdBloodGroup.Checked = True Then
                Parameter1 = "BLOODGROUP"
            ElseIf rdReligion.Checked = True Then
                Parameter1 = "RELIGION"
            ElseIf rdSocialStatus.Checked = True Then
                Parameter1 = "SOCIALSTATUS"
            ElseIf rdNationality.Checked = True Then
                Parameter1 = "NATIONALITY"
            ElseIf rdQualification.Checked = True Then
                Parameter1 = "QUALIFICATION"
            ElseIf rdLeave.Checked = True Then
                Parameter1 = "LEAVETYPE"
            ElseIf rdCity.Checked = True Then
                Parameter1 = "CITY"
            ElseIf rdState.Checked = True Then
                Parameter1 = "STATE"
            ElseIf rdCountry.Checked = True Then
                Parameter1 = "COUNTRY"
            ElseIf rdGrade.Checked = True Then
                Parameter1 = "GRADE"
            ElseIf rdRules.Checked = True Then
                Parameter1 = "RULES"
            ElseIf rdBankmaster.Checked = True Then
                Parameter1 = "BANK MASTER REPORT"
            ElseIf rdPayGroupmaster.Checked = True Then
                Parameter1 = "PAY GROUP MASTER REPORT"

            ElseIf rdSlabMaster.Checked = True Then
                Parameter1 = "SLAB MASTER REPORT"
            ElseIf rdNomination.Checked = True Then
                Parameter1 = "NOMINATION REPORT"
            ElseIf rdPfReport.Checked = True Then
                Parameter1 = "PF REPORT"
            ElseIf rbtnEsicReport.Checked = True Then
                Parameter1 = "ESIC REPORT"
            ElseIf rdBonusReport.Checked = True Then
                Parameter1 = "BONUS REPORT"
            ElseIf rdOtConfiguration.Checked = True Then
                Parameter1 = "OT CONFRIGURATION"

            End If
            ' "NA" survives only when no listed button is checked, so the user is told and no
            ' viewer is opened.
            If Parameter1 = "NA" Then
                MessageBox.Show("no parameter apply yet")
                Exit Sub
            End If
            ' The report key is the seventh argument, and strDbType is passed last. ShowDialog
            ' blocks until the viewer closes, and then the viewer is disposed.
            Dim frm As New frmReportsViewer(Caller, "", dt_Startval, dt_Endval, "", "", Parameter1, "", "", "", "", Nothing, "", strDbType)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' The form is closed, then control returns to the start form.
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
