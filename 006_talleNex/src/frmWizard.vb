' Runs a step-by-step master data setup wizard that fills one panel at a time with an existing
' master form in "MODIFY" mode. The steps run in this order: company, branch, department,
' designation, grade, shift, shift group, category and device. A set of Boolean fields records
' which step is on screen. Next validates the step with CheckControl, saves it through that form's
' save handler, then loads the following step's table and builds its form. Back rebuilds the
' previous step from the database without saving. The database type given to the constructor is
' passed to every data call and every embedded form.
Imports Oracle.DataAccess.Client
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Public Class frmWizard

    ''' <summary>
    ''' Each step field holds a fresh instance per visit. Department, designation and grade reuse
    ''' frm_CommonMaster and differ only by title, column name, table and the numeric argument 1, 2
    ''' or 3.
    ''' </summary>
    Dim frmComapany As frm_Company
    Dim frmBranch As frm_BranchMaster
    Dim frmShift As frmShift_Master
    Dim frmShiftGrp As frmGroup_Assignment
    Dim frmEmpGroup As frm_CategoryMaster
    Dim frmDepartment As frm_CommonMaster
    Dim frmDesignation As frm_CommonMaster
    Dim frmGrade As frm_CommonMaster
    Dim frmDevice As frmDevice

    ''' <summary>
    ''' Holds the DataSet from the most recent load. Its first table is handed to whichever step
    ''' form is built next, and each load replaces it.
    ''' </summary>
    Dim objMasterDataSet As DataSet
    ''' <summary>
    ''' Step flags. Every handler clears the flag of the step it leaves and sets the flag of the
    ''' step it shows, so one flag is true once a handler finishes. The If/ElseIf chains test them
    ''' in step order.
    ''' </summary>
    Dim blnCompany, blnBranch, blnShift, blnShiftGrp, blnEmpGroup, blnDepartment, blnDesignation, blnGrade, blnDevice As Boolean
    Dim strDatabaseType As String

    Private Sub frmWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Only the tab page of the current step is kept in the control, so the user moves
            ' between steps only with Next and Back, never by clicking a tab header.
            Me.TabControlWizard.TabPages.Clear()
            Me.TabControlWizard.TabPages.Add(Me.TabPage_company)
            ' The business object is disposed as soon as the company rows are read. The DataSet
            ' stays in objMasterDataSet for the form built below.
            Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, MasterTableName.COMPANY, strDatabaseType)
                objMasterDataSet = objMasterBL.GetMaster(PK_ID.COMPANY_ID, strDatabaseType)
            End Using

            ' The fifth optional argument is left out here. The Back path passes "" in its place.
            frmComapany = New frm_Company("MODIFY", "", 1, objMasterDataSet.Tables(0), , strDatabaseType)
            ' A Form must stop being top-level before it can go into another control's Controls
            ' collection; adding a top-level form there throws an ArgumentException.
            frmComapany.TopLevel = False
            frmComapany.Dock = DockStyle.Fill
            frmComapany.Show()
            pnl_Company.Controls.Add(frmComapany)

            blnCompany = True
            ' Back is disabled on the first step because there is no earlier step to return to.
            btn_back.Enabled = False
            ' The border and repaint handlers are attached in code here rather than with Handles.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click
        Try
            ' Only the first true flag is handled. For example, with blnGrade true the first four
            ' tests fail, the Grade branch saves and sets blnShift, and the next press lands in
            ' the Shift branch.
            If blnCompany = True Then                                   'company form is open
                ' If validation fails, the handler returns with the flags unchanged, so the wizard
                ' stays on the same step and nothing is saved.
                If frmComapany.CheckControl() = False Then
                    Exit Sub
                Else
                    ' Calls the embedded form's click handler directly with this button's sender
                    ' and event arguments, which has the same effect as pressing that form's save
                    ' button. The flag changes only after this call returns without throwing.
                    frmComapany.btn_Save_Click(sender, e)
                    blnCompany = False
                    Me.TabControlWizard.TabPages.Clear()
                    Me.TabControlWizard.TabPages.Add(Me.TabPage_Branch)

                    ' From this step on, data is fetched by table name string with key 0 and an
                    ' extra argument of 1. The company load uses the enum constants instead.
                    Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, 1)
                        objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                    End Using
                    ' An instance left from an earlier visit is disposed first. Disposing a
                    ' control also removes it from its parent panel, so the panel holds only the
                    ' new form.
                    If frmBranch IsNot Nothing Then frmBranch.Dispose()
                    frmBranch = New frm_BranchMaster("MODIFY", "", 1, objMasterDataSet.Tables(0), "", strDatabaseType)
                    frmBranch.TopLevel = False
                    frmBranch.Dock = DockStyle.Fill
                    frmBranch.Show()
                    pnl_Branch.Controls.Add(frmBranch)

                    blnBranch = True
                    ' Back becomes usable from the second step onward.
                    btn_back.Enabled = True
                End If
            ElseIf blnBranch = True Then                                'Branch form is open
                If frmBranch.CheckControl() = False Then
                    Exit Sub
                Else
                    frmBranch.btn_Save_Click(sender, e)
                    blnBranch = False
                    Me.TabControlWizard.TabPages.Clear()
                    Me.TabControlWizard.TabPages.Add(Me.TabPage_Department)
                    Dim strText As String
                    Dim strCaption As String
                    Dim strColumnName As String
                    Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEPARTMENT", strDatabaseType, 1)
                        objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                    End Using
                    strText = "Department Master"
                    strCaption = "Name"
                    strColumnName = "DEPARTMENT"
                    If frmDepartment IsNot Nothing Then frmDepartment.Dispose()
                    ' Department, designation and grade are all the same frm_CommonMaster. Only
                    ' the text, caption, column name and numeric argument decide which master it
                    ' edits.
                    frmDepartment = New frm_CommonMaster("MODIFY", strText, strCaption, strColumnName, 1, objMasterDataSet.Tables(0), "", strDatabaseType)
                    frmDepartment.TopLevel = False
                    frmDepartment.Dock = DockStyle.Fill
                    frmDepartment.Show()
                    pnl_Department.Controls.Add(frmDepartment)

                    blnDepartment = True

                End If
            ElseIf blnDepartment = True Then
                If frmDepartment.CheckControl() = False Then
                    Exit Sub
                Else
                    frmDepartment.btn_Save_Click(sender, e)
                    blnDepartment = False
                    Me.TabControlWizard.TabPages.Clear()
                    Me.TabControlWizard.TabPages.Add(Me.TabPage_Designation)
                    Dim strText As String
                    Dim strCaption As String
                    Dim strColumnName As String
                    Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "DESIGNATION", strDatabaseType, 1)
                        objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                    End Using
                    strText = "Designation Master"
                    strCaption = "Name"
                    strColumnName = "DESIGNATION"
                    If frmDesignation IsNot Nothing Then frmDesignation.Dispose()
                    frmDesignation = New frm_CommonMaster("MODIFY", strText, strCaption, strColumnName, 2, objMasterDataSet.Tables(0), "", strDatabaseType)
                    frmDesignation.TopLevel = False
                    frmDesignation.Dock = DockStyle.Fill
                    frmDesignation.Show()
                    pnl_Designation.Controls.Add(frmDesignation)

                    blnDesignation = True

                End If
            ElseIf blnDesignation = True Then
                If frmDesignation.CheckControl() = False Then
                    Exit Sub
                Else
                    frmDesignation.btn_Save_Click(sender, e)
                    blnDesignation = False
                    Me.TabControlWizard.TabPages.Clear()
                    Me.TabControlWizard.TabPages.Add(Me.TabPage_Grade)
                    Dim strText As String
                    Dim strCaption As String
                    Dim strColumnName As String
                    Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "GRADE", strDatabaseType, 1)
                        objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                    End Using
                    strText = "Grade Master"
                    strCaption = "Name"
                    strColumnName = "GRADE"
                    If frmGrade IsNot Nothing Then frmGrade.Dispose()
                    frmGrade = New frm_CommonMaster("MODIFY", strText, strCaption, strColumnName, 3, objMasterDataSet.Tables(0), "", strDatabaseType)
                    frmGrade.TopLevel = False
                    frmGrade.Dock = DockStyle.Fill
                    frmGrade.Show()
                    pnl_Grade.Controls.Add(frmGrade)

                    blnGrade = True

                End If
            ElseIf blnGrade = True Then
                If frmGrade.CheckControl = False Then
                    Exit Sub
                Else
                    frmGrade.btn_Save_Click(sender, e)
                    blnGrade = False
                    Me.TabControlWizard.TabPages.Clear()
                    Me.TabControlWizard.TabPages.Add(Me.TabPage_Shift)

                    Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)
                        objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                    End Using
                    If frmShift IsNot Nothing Then frmShift.Dispose()
                    ' frmShift_Master takes the table before the number, which is a different
                    ' argument order from the other masters.
                    frmShift = New frmShift_Master("MODIFY", objMasterDataSet.Tables(0), 1, strDatabaseType)
                    frmShift.TopLevel = False
                    frmShift.Dock = DockStyle.Fill
                    frmShift.Show()
                    pnl_Shift.Controls.Add(frmShift)

                    blnShift = True
                End If
            ElseIf blnShift = True Then                                     'shift form is open
                If frmShift.CheckControl() = False Then

                    Exit Sub
                Else
                    frmShift.btn_Save_Click(sender, e)
                    blnShift = False
                    Me.TabControlWizard.TabPages.Clear()
                    Me.TabControlWizard.TabPages.Add(Me.TabPage_shiftGroup)
                    Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
                        objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                    End Using
                    If frmShiftGrp IsNot Nothing Then frmShiftGrp.Dispose()
                    ' The shift group form gets 0 and the caption "Group Details" instead of the
                    ' "", 1 pattern the other forms use.
                    frmShiftGrp = New frmGroup_Assignment("MODIFY", objMasterDataSet.Tables(0), 0, "Group Details", strDatabaseType)
                    frmShiftGrp.TopLevel = False
                    frmShiftGrp.Dock = DockStyle.Fill
                    frmShiftGrp.Show()
                    pnl_ShiftGroup.Controls.Add(frmShiftGrp)
                    blnShiftGrp = True
                End If
            ElseIf blnShiftGrp = True Then                          ' shift group is open
                If frmShiftGrp.CheckControl() = False Then
                    Exit Sub
                Else
                    frmShiftGrp.btn_Save_Click(sender, e)
                    blnShiftGrp = False
                    Me.TabControlWizard.TabPages.Clear()
                    Me.TabControlWizard.TabPages.Add(Me.TabPage_EmpGroup)

                    Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "CATEGORY", strDatabaseType, 1)
                        objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                    End Using
                    If frmEmpGroup IsNot Nothing Then frmEmpGroup.Dispose()
                    frmEmpGroup = New frm_CategoryMaster("MODIFY", "", 1, objMasterDataSet.Tables(0), "", strDatabaseType)
                    frmEmpGroup.TopLevel = False
                    frmEmpGroup.Dock = DockStyle.Fill
                    frmEmpGroup.Show()
                    pnl_EmpGroup.Controls.Add(frmEmpGroup)

                    blnEmpGroup = True
                End If
            ElseIf blnEmpGroup = True Then                          'employee group master is open
                If frmEmpGroup.CheckControl = False Then
                    Exit Sub
                Else
                    frmEmpGroup.btn_Save_Click(sender, e)
                    Me.TabControlWizard.TabPages.Clear()
                    Me.TabControlWizard.TabPages.Add(Me.TabPage_Device)
                    ' The device step reads through BCLDevice.GetDevice instead of
                    ' BCLCommonMaster.GetMaster.
                    Using objMasterBL As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        objMasterDataSet = objMasterBL.GetDevice(strDatabaseType)
                    End Using
                    If frmDevice IsNot Nothing Then frmDevice.Dispose()
                    frmDevice = New frmDevice("MODIFY", 1, objMasterDataSet.Tables(0), strDatabaseType)
                    frmDevice.TopLevel = False
                    frmDevice.Dock = DockStyle.Fill
                    frmDevice.Show()
                    pnl_Device.Controls.Add(frmDevice)
                    blnEmpGroup = False
                    ' The ampersand makes F the keyboard access key. The same button now finishes
                    ' the wizard, and Back sets the label back to "&Next".
                    btn_next.Text = "&Finish"
                    blnDevice = True
                End If
            ElseIf blnDevice = True Then                          'device master is open
                If frmDevice.CheckControl = False Then
                    Exit Sub
                Else
                    ' The device form's save handler is named btnSave_Click, unlike the
                    ' btn_Save_Click used by the other forms.
                    frmDevice.btnSave_Click(sender, e)
                    ' Finishing clears the global wizard-on flag before the wizard form is
                    ' closed.
                    m_Variable.blnWizardOn = False
                    blnDevice = False
                    ' Closing happens only after the device save returns without throwing, so a
                    ' failed save shows its message and leaves the wizard open.
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            ' Any exception in any step also clears the global wizard flag. The message is then
            ' shown and the wizard stays on its current step.
            m_Variable.blnWizardOn = False
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a one-pixel frame around the form. It is attached to the form's own Paint event in
    ''' Load, so the Name check passes when the form itself is the sender.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim grpControl As Control = CType(sender, Control)
        If grpControl.Name = Me.Name Then
            Using borderPen As New Pen(Color.DodgerBlue)
                ' Width and height are reduced by one because DrawRectangle covers x through
                ' x+width inclusive. On a 600 by 400 form the rectangle (0, 0, 599, 399) lands
                ' exactly on the last pixel column and row.
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Repaints the whole form on resize so the border is redrawn at the new edges, and the old
    ''' frame line does not stay visible inside a larger form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' MyBase is needed because a method with this name and no Overloads keyword shadows the
        ' base Invalidate overloads inside this class.
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Lets the user move the form by dragging the header panel. The button press is handed to
    ''' Windows as if it were on the title bar.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_header.MouseDown
        ' The panel captures the mouse when the button goes down. That capture must be released,
        ' or the move started by the message below does not follow the mouse.
        ReleaseCapture()
        ' The non-client left-button-down message with a caption hit test starts the system's
        ' window move loop, just as pressing on a normal title bar would.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' These are the standard Win32 values for WM_NCLBUTTONDOWN and the HTCAPTION hit-test code.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Platform invoke declarations for user32. The empty bodies are replaced by the native
    ''' functions at run time.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' Back neither validates nor saves. Edits on the current step are dropped, and the previous
    ''' step is rebuilt from the database, so it shows what Next saved there.
    ''' </summary>
    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        Try
            ' The flags are tested in the same order as in Next. The branch for the step on screen
            ' rebuilds the step before it.
            If blnBranch = True Then
                blnBranch = False
                Me.TabControlWizard.TabPages.Clear()
                Me.TabControlWizard.TabPages.Add(Me.TabPage_company)

                ' Here the company rows are fetched by the "COMPMST" name with key 0, not with the
                ' enum constants used in Load.
                Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)
                    objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                End Using
                If frmComapany IsNot Nothing Then frmComapany.Dispose()
                frmComapany = New frm_Company("MODIFY", "", 1, objMasterDataSet.Tables(0), "", strDatabaseType)
                frmComapany.TopLevel = False
                frmComapany.Dock = DockStyle.Fill
                frmComapany.Show()
                pnl_Company.Controls.Add(frmComapany)
                blnCompany = True
                ' Returning to the company step disables Back again, as Load does.
                btn_back.Enabled = False
            ElseIf blnDepartment = True Then                            'department form is openned
                blnDepartment = False
                Me.TabControlWizard.TabPages.Clear()
                Me.TabControlWizard.TabPages.Add(Me.TabPage_Branch)

                Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, 1)
                    objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                End Using
                If frmBranch IsNot Nothing Then frmBranch.Dispose()
                frmBranch = New frm_BranchMaster("MODIFY", "", 1, objMasterDataSet.Tables(0), "", strDatabaseType)
                frmBranch.TopLevel = False
                frmBranch.Dock = DockStyle.Fill
                frmBranch.Show()
                pnl_Branch.Controls.Add(frmBranch)
                blnBranch = True
                ' Back stays enabled because the branch step still has the company step before it.
                btn_back.Enabled = True
            ElseIf blnDesignation = True Then                            'designation form is openned
                ' This branch and the ones after it set the previous flag first and clear the
                ' current flag last. Because nothing runs between them, only one flag is still
                ' true when the handler ends.
                blnDepartment = True
                Me.TabControlWizard.TabPages.Clear()
                Me.TabControlWizard.TabPages.Add(Me.TabPage_Department)
                Dim strText As String
                Dim strCaption As String
                Dim strColumnName As String
                Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEPARTMENT", strDatabaseType, 1)
                    objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                End Using
                strText = "Department Master"
                strCaption = "Name"
                strColumnName = "DEPARTMENT"
                If frmDepartment IsNot Nothing Then frmDepartment.Dispose()
                frmDepartment = New frm_CommonMaster("MODIFY", strText, strCaption, strColumnName, 1, objMasterDataSet.Tables(0), "", strDatabaseType)
                frmDepartment.TopLevel = False
                frmDepartment.Dock = DockStyle.Fill
                frmDepartment.Show()
                pnl_Department.Controls.Add(frmDepartment)
                blnDesignation = False
            ElseIf blnGrade = True Then                            'grade form is openned
                blnDesignation = True
                Me.TabControlWizard.TabPages.Clear()
                Me.TabControlWizard.TabPages.Add(Me.TabPage_Designation)
                Dim strText As String
                Dim strCaption As String
                Dim strColumnName As String
                Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "DESIGNATION", strDatabaseType, 1)
                    objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                End Using
                strText = "Designation Master"
                strCaption = "Name"
                strColumnName = "DESIGNATION"
                If frmDesignation IsNot Nothing Then frmDesignation.Dispose()
                ' Uses argument 2 and the same title and column as the Next path, so the
                ' designation screen looks the same whether it is reached forward or backward.
                frmDesignation = New frm_CommonMaster("MODIFY", strText, strCaption, strColumnName, 2, objMasterDataSet.Tables(0), "", strDatabaseType)
                frmDesignation.TopLevel = False
                frmDesignation.Dock = DockStyle.Fill
                frmDesignation.Show()
                pnl_Designation.Controls.Add(frmDesignation)
                blnGrade = False
            ElseIf blnShift = True Then                                 'shift form is openned
                blnGrade = True
                Me.TabControlWizard.TabPages.Clear()
                Me.TabControlWizard.TabPages.Add(Me.TabPage_Grade)
                Dim strText As String
                Dim strCaption As String
                Dim strColumnName As String
                Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "GRADE", strDatabaseType, 1)
                    objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                End Using
                strText = "Grade Master"
                strCaption = "Name"
                strColumnName = "GRADE"
                If frmGrade IsNot Nothing Then frmGrade.Dispose()
                ' Grade is rebuilt with argument 3 and the "GRADE" column, matching how Next
                ' builds it.
                frmGrade = New frm_CommonMaster("MODIFY", strText, strCaption, strColumnName, 3, objMasterDataSet.Tables(0), "", strDatabaseType)
                frmGrade.TopLevel = False
                frmGrade.Dock = DockStyle.Fill
                frmGrade.Show()
                pnl_Grade.Controls.Add(frmGrade)
                blnShift = False
            ElseIf blnShiftGrp = True Then                              'shift group is openned
                blnShift = True
                Me.TabControlWizard.TabPages.Clear()
                Me.TabControlWizard.TabPages.Add(Me.TabPage_Shift)

                Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)
                    objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                End Using
                If frmShift IsNot Nothing Then frmShift.Dispose()
                ' The shift form is rebuilt from a fresh SHIFTMASTER read, so shift groups saved
                ' in between cannot leave it showing stale rows.
                frmShift = New frmShift_Master("MODIFY", objMasterDataSet.Tables(0), 1, strDatabaseType)
                frmShift.TopLevel = False
                frmShift.Dock = DockStyle.Fill
                frmShift.Show()
                pnl_Shift.Controls.Add(frmShift)

                blnShiftGrp = False
            ElseIf blnEmpGroup = True Then                               'employee group master is openned
                blnShiftGrp = True
                Me.TabControlWizard.TabPages.Clear()
                Me.TabControlWizard.TabPages.Add(Me.TabPage_shiftGroup)
                Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
                    objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                End Using
                If frmShiftGrp IsNot Nothing Then frmShiftGrp.Dispose()
                ' The shift group form is rebuilt from a fresh SHIFTGROUP read with the same 0
                ' argument as Next, but with the caption "Group Detail".
                frmShiftGrp = New frmGroup_Assignment("MODIFY", objMasterDataSet.Tables(0), 0, "Group Detail", strDatabaseType)
                frmShiftGrp.TopLevel = False
                frmShiftGrp.Dock = DockStyle.Fill
                frmShiftGrp.Show()
                pnl_ShiftGroup.Controls.Add(frmShiftGrp)
                blnEmpGroup = False

            ElseIf blnDevice = True Then                               'device master is openned
                ' Leaving the device step goes back to the category form without saving any device
                ' edits.
                blnDevice = False
                Me.TabControlWizard.TabPages.Clear()
                Me.TabControlWizard.TabPages.Add(Me.TabPage_EmpGroup)
                Using objMasterBL As New BCLWorkforce.BCLCommonMaster(G_ConString, "CATEGORY", strDatabaseType, 1)
                    objMasterDataSet = objMasterBL.GetMaster(0, strDatabaseType)
                End Using
                If frmEmpGroup IsNot Nothing Then frmEmpGroup.Dispose()
                frmEmpGroup = New frm_CategoryMaster("MODIFY", "", 1, objMasterDataSet.Tables(0), "", strDatabaseType)
                frmEmpGroup.TopLevel = False
                frmEmpGroup.Dock = DockStyle.Fill
                frmEmpGroup.Show()
                pnl_EmpGroup.Controls.Add(frmEmpGroup)

                blnEmpGroup = True

                blnDevice = False
                ' The button label goes back from Finish to Next because the device step is no
                ' longer on screen.
                btn_next.Text = "&Next"

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The database type defaults to "SQL" and is kept for the wizard's whole life. Load and every
    ''' step pass it to each business object and embedded form.
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")

        strDatabaseType = strDbtype

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Exiting closes the wizard without saving the step on screen. Steps already passed with
    ''' Next stay saved.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' Closing requires an explicit Yes. Answering No leaves the wizard and its current
            ' step's unsaved edits exactly as they were.
            If (MessageBox.Show("Are you sure to exit from master configuration wizard...", "Master data configuration", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                Close()
            End If

        Catch ex As Exception
            ' Errors here are reported through ShowErrorMessage, while the step handlers use
            ' MsgBox with the exception message.
            ShowErrorMessage(ex)
        End Try

    End Sub
End Class
