' Edits one Calc_month record: a month plus two flags marking it as the calculation month and the
' calculation salary month. The constructor stores the call type (NEW, MODIFY or VIEW), the
' selected row and the database type, and Load reads them. NEW loads the allowed month range and
' the next id, while MODIFY and VIEW copy values from the selected row. Save first runs
' CheckControl, which fills dt_Another_Lock and dt_Another_LockSalary; the save handler reads
' those tables, so the order matters. On confirmation it clears the flags on other records and
' then inserts or updates this one, with the month set to its first day.
Imports BCLWorkforce
Imports System.Data

Imports System.Runtime.InteropServices
Public Class frm_Salary_Calc_Month
    Dim Dt_Calc_Month As DataTable
    ''' <summary>
    ''' Row supplied by the caller; only row 0 is read, in MODIFY and VIEW, for att_month, the flags
    ''' and id.
    ''' </summary>
    Dim Dt_Selected As DataTable
    ''' <summary>
    ''' Compared through ToUpper, so "new", "New" and "NEW" all select the same branch.
    ''' </summary>
    Dim strCallType As String
    Dim strDatabaseType As String
    Dim blnSizeChange As Boolean
    ''' <summary>
    ''' Latest month the picker allows in NEW mode, taken from the Calc_Month column.
    ''' </summary>
    Dim dt_att_date As Date
    Dim objDataset As DataSet
    Dim Dt_FinalDay_Calc_Month As DataTable
    ''' <summary>
    ''' Rows returned by the ISCALCMONTH query for intMaxID, filled in CheckControl; a non-empty
    ''' table makes Save ask before taking the calculation-month flag from other records.
    ''' </summary>
    Dim dt_Another_Lock As DataTable
    Dim dt_Another_LockSalary As DataTable
    ''' <summary>
    ''' Id of the record being saved: GetMaxMasterID in NEW, the selected row's id otherwise. It
    ''' becomes the row id on insert or update and is excluded when other records' flags are
    ''' cleared.
    ''' </summary>
    Dim intMaxID As Integer
    ''' <summary>
    ''' Windows message for a left-button press in the non-client area; with HT_CAPTION it is
    ''' reported as a press on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' Sets the picker range and the initial values according to strCallType; any exception is
    ''' shown and the form stays open with whatever was already set.
    ''' </summary>
    Private Sub frm_Salary_Calc_Month_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim FinalDate As Date
        Dim condate As Date
        Try

            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            If strCallType.ToUpper = "NEW" Then
                Using objCalcMaster As New BCLCommonMaster(m_Variable.G_ConString, "FINALDAY_CALC_MONTH", strDatabaseType, m_Variable.intGlobalUserID)
                    Dt_FinalDay_Calc_Month = objCalcMaster.GetMasterById(0, System.DateTime.MinValue, strDatabaseType, 0).Tables(0)
                End Using
                If Dt_FinalDay_Calc_Month.Rows.Count > 0 Then
                    ' The String result is converted implicitly to Date, so a value that does not
                    ' parse as a date throws and ends up in the Catch.
                    dt_att_date = Dt_FinalDay_Calc_Month.Rows(0).Item("Calc_Month").ToString
                    condate = Dt_FinalDay_Calc_Month.Rows(0).Item("min_month").ToString
                    ' Keeps only year and month, so day 17 of a month becomes day 1 of that month
                    ' and the earliest allowed month is selectable from its start.
                    FinalDate = New Date(condate.Year, condate.Month, 1)


                    ' MinDate is set before MaxDate and Value last, so Value lands inside the new
                    ' range. If Calc_Month is earlier than this first day, the MaxDate assignment
                    ' throws and the Catch reports it.
                    dtpAttMonth.MinDate = FinalDate
                    dtpAttMonth.MaxDate = dt_att_date
                    dtpAttMonth.Value = dt_att_date.Date
                Else

                    ' With no row returned, the picker is pinned to the first day of the current
                    ' month.
                    condate = Now.Date
                    FinalDate = New Date(condate.Year, condate.Month, 1)

                    dtpAttMonth.MinDate = FinalDate
                    dtpAttMonth.MaxDate = FinalDate
                    dtpAttMonth.Value = FinalDate


                End If
                Using objmasterid = New BCLCommonMaster(m_Variable.G_ConString, "CALC_MONTH", strDatabaseType, m_Variable.intGlobalUserID)

                    intMaxID = objmasterid.GetMaxMasterID(strDatabaseType)

                End Using
            ElseIf strCallType.ToUpper = "MODIFY" Then

                dtpAttMonth.Value = CDate(Dt_Selected.Rows(0).Item("att_month").ToString)
                ' IIf evaluates both arguments; DBNull gives False, and any other value's text is
                ' converted implicitly to Boolean.
                chk_Calc_Month.Checked = IIf(IsDBNull(Dt_Selected.Rows(0).Item("IsCalcMonth")), False, Dt_Selected.Rows(0).Item("IsCalcMonth").ToString)
                chk_Calc_Salary.Checked = IIf(IsDBNull(Dt_Selected.Rows(0).Item("IsCalcSalary")), False, Dt_Selected.Rows(0).Item("IsCalcSalary").ToString)
                intMaxID = Dt_Selected.Rows(0).Item("id").ToString


            ElseIf strCallType.ToUpper = "VIEW" Then
                ' VIEW only displays the record: the edit group and Save are disabled.
                GroupBox1.Enabled = False
                btn_Save.Enabled = False

                dtpAttMonth.Value = CDate(Dt_Selected.Rows(0).Item("att_month").ToString)
                chk_Calc_Month.Checked = IIf(IsDBNull(Dt_Selected.Rows(0).Item("IsCalcMonth")), False, Dt_Selected.Rows(0).Item("IsCalcMonth").ToString)
                intMaxID = Dt_Selected.Rows(0).Item("id").ToString

            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Validates, asks for confirmation, resolves conflicts with flags held by other records, and
    ''' then adds or modifies according to strCallType.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try

            If CheckControl() = False Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim strMonthQuery As String = ""
                ' Depends on CheckControl having just filled dt_Another_Lock for the current
                ' intMaxID.
                If chk_Calc_Month.Checked = True And dt_Another_Lock.Rows.Count > 0 Then
                    If MessageBox.Show("Calculation month is already check...Still you Want to make this as Calculation Month", "", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                        ' The month query is only built here and runs after the salary prompt, so
                        ' declining that prompt leaves the month flags untouched.
                        strMonthQuery = "update Calc_month set isCalcMonth= 0 where id<>" & intMaxID & ""
                    Else
                        ' Declining unticks the box and stops the save; nothing is written.
                        chk_Calc_Month.Checked = False
                        Exit Sub
                    End If


                End If
                If chk_Calc_Salary.Checked = True And dt_Another_LockSalary.Rows.Count > 0 Then
                    If MessageBox.Show("Calculation Salary month is already check...Still you Want to make this as Calculation Salary Month", "", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                        ' Unlike the month query, this update runs immediately once confirmed.
                        Dim strquery As String = "update Calc_month set isCalcSalary= 0 where id<>" & intMaxID & ""
                        Using objCalc = New BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)

                            objCalc.ExecuteProcedure(strquery, strDatabaseType)
                        End Using
                    Else
                        chk_Calc_Salary.Checked = False
                        Exit Sub
                    End If

                End If
                If strMonthQuery <> "" Then
                    Using objCalc = New BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                        objCalc.ExecuteProcedure(strMonthQuery, strDatabaseType)
                    End Using
                End If
                If strCallType.ToUpper = "NEW" Then

                    If Add_Calc_Month() = True Then
                        MessageBox.Show("Data Saved Successfully!!!!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        Exit Sub
                    End If

                ElseIf strCallType.ToUpper = "MODIFY" Then
                    If Modify_Calc_Month() = True Then
                        MessageBox.Show("Data Saved Successfully!!!!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        Exit Sub
                    End If

                End If

            Else : Exit Sub
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when each flag is either ticked here or already held by another record,
    ''' and the chosen month is not a duplicate. On an exception it shows the error and returns the
    ''' Boolean default, False.
    ''' </summary>
    Private Function CheckControl() As Boolean

        Try
            Using objCalcMaster As New BCLCommonMaster(m_Variable.G_ConString, "ISCALCMONTH", strDatabaseType, m_Variable.intGlobalUserID)

                dt_Another_Lock = objCalcMaster.GetMaster(intMaxID, strDatabaseType).Tables(0)
            End Using
            ' Example: calculation month unticked and the ISCALCMONTH query returns no rows, so no
            ' record would carry the flag and the save is refused.
            If chk_Calc_Month.Checked = False And dt_Another_Lock.Rows.Count = 0 Then
                MessageBox.Show("Atleast one Calculation Month should be checked", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            Using objCalcMaster As New BCLCommonMaster(m_Variable.G_ConString, "ISCALCSALARY", strDatabaseType, m_Variable.intGlobalUserID)

                dt_Another_LockSalary = objCalcMaster.GetMaster(intMaxID, strDatabaseType).Tables(0)
            End Using
            If chk_Calc_Salary.Checked = False And dt_Another_LockSalary.Rows.Count = 0 Then
                MessageBox.Show("Atleast one Calculation Salary Month should be checked", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' Reduced to the first day of the month, the same form Add_Calc_Month and
            ' Modify_Calc_Month store in att_month.
            Dim getdate = New Date(dtpAttMonth.Value.Date.Year, dtpAttMonth.Value.Date.Month, 1)
            If IsAlreadyExistMonth(getdate, intMaxID.ToString) = True Then
                MessageBox.Show("Please Check Calc Month !", "Already Exist", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtpAttMonth.Focus()
                Return False
            End If

            Return True
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Passes the month and the record's id to the DUP_CALC_MONTH check and returns its answer
    ''' unchanged.
    ''' </summary>
    Public Function IsAlreadyExistMonth(ByVal dtCalcMonth As DateTime, ByVal IntId As Integer) As Boolean
        Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "DUP_CALC_MONTH", strDatabaseType, 1)

            Return objMaster.IsAlreadyMasterName("", IntId.ToString, 0, strDatabaseType, dtCalcMonth)

        End Using

    End Function
    ''' <summary>
    ''' Stores the call type, the selected row and the database type, which Load reads after
    ''' InitializeComponent.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, ByVal strDbtype As String)
        strCallType = CallType
        Dt_Selected = Dt_Selected_Record
        strDatabaseType = strDbtype
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a row with the Master_info schema from GetNewMasterDS, fills it from the form and
    ''' passes it to AddMaster. A False result throws, the Catch shows it, and the function returns
    ''' False because its result was never set.
    ''' </summary>
    Public Function Add_Calc_Month() As Boolean
        Dim objdatarow As DataRow
        Try
            Using objCalcActlMaster = New BCLCommonMaster(m_Variable.G_ConString, "CALC_MONTH", strDatabaseType, 1)
                objDataset = objCalcActlMaster.GetNewMasterDS
                objdatarow = objDataset.Tables("Master_info").NewRow
                objdatarow.Item("id") = intMaxID
                objdatarow.Item("att_month") = New Date(dtpAttMonth.Value.Year, dtpAttMonth.Value.Month, 1)
                objdatarow.Item("iscalcMonth") = IIf(chk_Calc_Month.Checked = True, 1, 0)
                objdatarow.Item("IsCalcSalary") = IIf(chk_Calc_Salary.Checked = True, 1, 0)
                objdatarow.Item("cuser") = m_Variable.intGlobalUserID
                ' Only the date part is stored as the creation date; the time is dropped.
                objdatarow.Item("cdate") = Now.Date
                objDataset.Tables("Master_info").Rows.Add(objdatarow)
                If objCalcActlMaster.AddMaster(objDataset, strDatabaseType) = False Then
                    Throw New Exception("Error occured while inserting data!!!")

                End If
                Add_Calc_Month = True
            End Using


        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Function
    ''' <summary>
    ''' Same pattern as Add_Calc_Month, but fills muser and mdate and calls UpdateMaster; the record
    ''' is identified by intMaxID rather than by a previously loaded row.
    ''' </summary>
    Public Function Modify_Calc_Month() As Boolean
        Dim objdatarow As DataRow
        Try
            Using objCalcMaster As New BCLCommonMaster(m_Variable.G_ConString, "CALC_MONTH", strDatabaseType, 1)
                objDataset = objCalcMaster.GetNewMasterDS
                objdatarow = objDataset.Tables("Master_info").NewRow
                objdatarow("id") = intMaxID
                objdatarow("att_month") = New Date(dtpAttMonth.Value.Year, dtpAttMonth.Value.Month, 1)
                objdatarow("iscalcMonth") = IIf(chk_Calc_Month.Checked = True, 1, 0)
                objdatarow("iscalcSalary") = IIf(chk_Calc_Salary.Checked = True, 1, 0)
                objdatarow("muser") = m_Variable.intGlobalUserID
                objdatarow("mdate") = Now.Date
                objDataset.Tables("Master_info").Rows.Add(objdatarow)
                If objCalcMaster.UpdateMaster(objDataset, strDatabaseType) = False Then
                    Throw New Exception("Error occured while Updating data!!!")
                End If
                Modify_Calc_Month = True
            End Using
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Draws a one-pixel blue frame only when the form itself is painting; the minus one keeps the
    ''' right and bottom edges inside the drawn area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim R As Control = CType(sender, Control)
        If R.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Overload shaped like an event handler that forwards to the base Invalidate unless
    ''' blnSizeChange is True.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange = True Then
            Exit Sub
        End If
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing capture and then sending the caption message makes Windows move the form with the
    ''' mouse from the header panel; this is skipped while blnWizardOn is True.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn = True Then Exit Sub
        Call ReleaseCapture()
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

End Class
