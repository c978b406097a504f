' Drives a log-report form with three tabs: master log, transaction log and user-wise log. Each
' tab has its own filter-by combo, from/till date pickers, New/Modify/Delete check boxes and grid.
' Switching tabs unticks that tab's boxes, detaches its grid and realigns its till date to the
' filter mode. It then rebinds the tab's combos through Fill_AllCombo, or through BindUserCombo
' followed by BindUser. blnLoad, which the two constructors taking a call type set to true,
' decides which parts of Fill_AllCombo run and makes the transaction master combo ignore selection
' changes.
Imports System.Text

Partial Public Class frm_logReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each table begins empty when the form is built; Fill_AllCombo and BindUserCombo replace
    ''' Dt_Master and Dt_User with new tables instead of clearing the existing ones.
    ''' </summary>
    Dim Dt_Master As New DataTable
    Dim Dt_Master_Grid As New DataTable
    Dim Dt_Transaction As New DataTable
    Dim Dt_User As New DataTable
    Dim Dt_Branch As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_CompImage As New DataTable
    Dim Dt_Device As New DataTable
    Dim Dt_PrintOption As New DataTable
    Dim Dt_SearchCompany As New DataTable ''Search Company table
    Dim Dt_SearchBranch As New DataTable ''Search Branch table
    Dim Dt_SearchDepartment As New DataTable ''Search Department table
    Dim Dt_SearchDesignation As New DataTable ''Search Designation table
    Dim Dt_SearchGrade As New DataTable ''Search Gradet table
    Dim Dt_SearchEmpList As New DataTable ''Search EmpList table
    Dim Dt_SearchShiftGroup As New DataTable ''Search ShiftGroup table
    Dim Dt_SearchShiftMst As New DataTable ''Search ShiftMaster table
    Dim Ds_FieldsInfo As New DataSet
    Dim strBuildEmp As StringBuilder = New StringBuilder
    Dim strBranchID As StringBuilder = New StringBuilder
    Dim strDeptID As StringBuilder = New StringBuilder
    Dim strDesigId As StringBuilder = New StringBuilder
    Dim strGradId As StringBuilder = New StringBuilder
    Dim strCompID As StringBuilder = New StringBuilder
    Dim strShiftGrpID As StringBuilder = New StringBuilder
    Dim strShiftID As StringBuilder = New StringBuilder

    ''' <summary>
    ''' Any exception from closing or disposing the form is shown in a message box instead of being
    ''' propagated.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The first part runs only while blnLoad is true and loads one three-item array into all three
    ''' filter-by combos, so the combos share the same item instances. The master-log list is
    ''' reloaded from the database whenever that tab is current, whatever blnLoad is. The fixed
    ''' five-item transaction list is built only when blnLoad is false.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try
            If blnLoad Then
                Dim dtFilterBy(2) As MTGCComboBoxItem
                dtFilterBy(0) = New MTGCComboBoxItem("Date Wise", "", "", "")
                dtFilterBy(1) = New MTGCComboBoxItem("Period Wise", "", "", "")
                dtFilterBy(2) = New MTGCComboBoxItem("Month Wise", "", "", "")
                ddl_FilterBy_TL.Items.Clear()
                ddl_FilterBy_TL.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ddl_FilterBy_TL.Items.AddRange(dtFilterBy)

                If ddl_FilterBy_TL.Items.Count > 0 Then
                    ' Index 1 is Period Wise, so each tab starts with a from/till range rather
                    ' than a single day.
                    ddl_FilterBy_TL.SelectedIndex = 1
                End If

                ddl_FilterBy_ML.Items.Clear()
                ddl_FilterBy_ML.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ddl_FilterBy_ML.Items.AddRange(dtFilterBy)
                If ddl_FilterBy_ML.Items.Count > 0 Then
                    ddl_FilterBy_ML.SelectedIndex = 1
                End If

                ddl_FilterBy_UWL.Items.Clear()
                ddl_FilterBy_UWL.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ddl_FilterBy_UWL.Items.AddRange(dtFilterBy)
                If ddl_FilterBy_UWL.Items.Count > 0 Then
                    ddl_FilterBy_UWL.SelectedIndex = 1
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' This step has its own Try, so it still runs when loading the filter-by combos failed.
        If TC_Filteration.SelectedTab.Name.ToUpper = "TP_MASTERLOG" Then
            Try
                Dt_Master = New DataTable
                ' The master list comes from the Master_info table of the set returned for the
                ' SELECT_MASTER key; the Using block disposes the BCLCommonMaster object once the
                ' table has been taken.
                Using BCLMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "SELECT_MASTER", strDatabaseType, 1)
                    Dt_Master = BCLMaster.GetMaster(0, strDatabaseType).Tables.Item("Master_info")
                End Using
                If TC_Filteration.SelectedTab.Name.ToUpper = "TP_MASTERLOG" Then
                    ddl_Master_ML.Items.Clear()
                    ddl_Master_ML.LoadingType = CustomComboBox.CaricamentoCombo.SQLQuery
                    ' Only the button_name column of Dt_Master is used as the list text.
                    ddl_Master_ML.SourceDataString = New String(0) {"button_name"}
                    ddl_Master_ML.SourceDataTable = Dt_Master
                    If ddl_Master_ML.Items.Count > 0 Then
                        ddl_Master_ML.SelectedIndex = 0
                    End If
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        ' The inner checks repeat the tab test, so on the user-wise tab this block does nothing;
        ' that tab's master list is built by BindUser instead.
        If (TC_Filteration.SelectedTab.Name.ToUpper = "TP_TRANSACTIONLOG" Or TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG") AndAlso blnLoad = False Then
            If TC_Filteration.SelectedTab.Name.ToUpper = "TP_TRANSACTIONLOG" Then
                Dim dtFilterBy(4) As MTGCComboBoxItem
                dtFilterBy(0) = New MTGCComboBoxItem("Employee Master", "", "", "")
                dtFilterBy(1) = New MTGCComboBoxItem("Leave Group", "", "", "")
                dtFilterBy(2) = New MTGCComboBoxItem("Emp. Group", "", "", "")
                dtFilterBy(3) = New MTGCComboBoxItem("Holiday Group", "", "", "")
                dtFilterBy(4) = New MTGCComboBoxItem("Shift Group", "", "", "")
                If TC_Filteration.SelectedTab.Name.ToUpper = "TP_TRANSACTIONLOG" Then
                    ddl_Master_TL.Items.Clear()
                    ddl_Master_TL.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                    ddl_Master_TL.Items.AddRange(dtFilterBy)
                    If ddl_Master_TL.Items.Count > 0 Then
                        ddl_Master_TL.SelectedIndex = 0
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the user-wise master combo according to the radio buttons. With Transaction Log
    ''' checked on the user-wise tab, it gets the same five fixed entries as the transaction tab.
    ''' With Transaction Log unchecked, it is bound to the button_name column of Dt_Master as last
    ''' filled by Fill_AllCombo. If Transaction Log is checked but another tab is current, neither
    ''' branch runs and only the first entry is reselected.
    ''' </summary>
    Private Sub BindUser()
        If TC_Filteration.SelectedTab.Name.ToUpper.Trim = "TP_USERWISELOG" And rdTransactionLog_UWL.Checked = True Then
            Dim dtFilterBy(4) As MTGCComboBoxItem
            dtFilterBy(0) = New MTGCComboBoxItem("Employee Master", "", "", "")
            dtFilterBy(1) = New MTGCComboBoxItem("Leave Group", "", "", "")
            dtFilterBy(2) = New MTGCComboBoxItem("Emp. Group", "", "", "")
            dtFilterBy(3) = New MTGCComboBoxItem("Holiday Group", "", "", "")
            dtFilterBy(4) = New MTGCComboBoxItem("Shift Group", "", "", "")
            ddl_Master_UWL.Items.Clear()
            ddl_Master_UWL.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Master_UWL.Items.AddRange(dtFilterBy)
        ElseIf rdTransactionLog_UWL.Checked = False Then
            ddl_Master_UWL.Items.Clear()
            ddl_Master_UWL.LoadingType = CustomComboBox.CaricamentoCombo.SQLQuery
            ddl_Master_UWL.SourceDataString = New String(0) {"button_name"}
            ddl_Master_UWL.SourceDataTable = Dt_Master
        End If
        ' Runs after either binding, so the first entry is selected whenever the list is not
        ' empty.
        If ddl_Master_UWL.Items.Count > 0 Then
            ddl_Master_UWL.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Acts only on the user-wise tab and loads users with the LOG_USER key; the column list names
    ''' UserName first and then id. If the database call fails, the rebinding is skipped, the combo
    ''' keeps its previous items and the message is shown.
    ''' </summary>
    Private Sub BindUserCombo()
        If TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG" Then
            Dt_User = New DataTable
            Try
                Dt_User = New DataTable
                Using BCLMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "LOG_USER", strDatabaseType, 1)
                    Dt_User = BCLMaster.GetMaster(0, strDatabaseType).Tables.Item("Master_info")
                End Using

                ddl_User_UWL.Items.Clear()
                ddl_User_UWL.LoadingType = CustomComboBox.CaricamentoCombo.SQLQuery
                ddl_User_UWL.SourceDataString = New String(1) {"UserName", "id"}
                ddl_User_UWL.SourceDataTable = Dt_User
                If ddl_User_UWL.Items.Count > 0 Then
                    ddl_User_UWL.SelectedIndex = 0
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other two constructors, this one does not set blnLoad, strCallType or
    ''' strHeaderName. strDatabaseType is assigned before InitializeComponent, so it is already in
    ''' place when control events start firing.
    ''' </summary>
    Public Sub New(Optional ByVal strDbType As String = "SQL")
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' blnLoad is set before InitializeComponent, so handlers raised while the controls are created
    ''' already see it as true. ddl_Master_TL_SelectedIndexChanged then returns early, and
    ''' Fill_AllCombo fills the filter-by combos.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal strDbType As String = "SQL")

        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDatabaseType = strDbType
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Same as the two-string constructor, but it also records iCaller in Caller.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal strDbType As String = "SQL")

        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Resets the newly selected tab and then rebinds its combos. Date Wise copies the from date
    ''' into the till date. Period Wise caps the till picker's MaxDate at Custom_Date(from, "M",
    ''' "F") on the transaction and user-wise tabs, and changes nothing on the master tab. Any other
    ''' text, such as Month Wise, sets the master tab to dt_Startval through dt_Endval but collapses
    ''' the other two tabs to a single day.
    ''' </summary>
    Private Sub TC_Filteration_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TC_Filteration.SelectedIndexChanged
        Try
            Select Case TC_Filteration.SelectedTab.Name.ToUpper
                Case "TP_MASTERLOG"
                    Me.chk_Rpt_New_ML.Checked = False
                    Me.chk_Rpt_Modify_ML.Checked = False
                    Me.chk_Rpt_Delete_ML.Checked = False
                    Me.dgv_MasterLog.DataSource = Nothing
                    If Me.ddl_FilterBy_ML.Text.Trim.ToUpper = "DATE WISE" Then
                        Me.dtp_TillDate_ML.Value = Me.dtp_DateFrom_ML.Value
                    ElseIf Me.ddl_FilterBy_ML.Text.Trim.ToUpper = "PERIOD WISE" Then
                    Else
                        Me.dtp_DateFrom_ML.Value = dt_Startval
                        Me.dtp_TillDate_ML.Value = dt_Endval
                    End If
                    Call Fill_AllCombo()

                Case "TP_TRANSACTIONLOG"
                    Me.chk_Rpt_New_TL.Checked = False
                    Me.chk_Rpt_Modify_TL.Checked = False
                    Me.chk_Rpt_Delete_TL.Checked = False
                    Me.dgv_TransactionLog.DataSource = Nothing
                    If Me.ddl_FilterBy_TL.Text.Trim.ToUpper = "DATE WISE" Then
                        Me.dtp_TillDate_TL.Value = Me.dtp_DateFrom_TL.Value
                    ElseIf Me.ddl_FilterBy_TL.Text.Trim.ToUpper = "PERIOD WISE" Then
                        Me.dtp_TillDate_TL.MaxDate = Custom_Date(Me.dtp_DateFrom_TL.Value, "M", "F")
                    Else
                        Me.dtp_TillDate_TL.Value = Me.dtp_DateFrom_TL.Value
                    End If
                    Call Fill_AllCombo()
                Case "TP_USERWISELOG"
                    Me.chk_New_UWL.Checked = False
                    Me.chk_Modify_UWL.Checked = False
                    Me.chk_Delete_UWL.Checked = False
                    Me.dgv_UserWiseLog.DataSource = Nothing
                    If Me.ddl_FilterBy_UWL.Text.Trim.ToUpper = "DATE WISE" Then
                        Me.dtp_TillDate_UWL.Value = Me.dtp_DateFrom_UWL.Value
                    ElseIf Me.ddl_FilterBy_UWL.Text.Trim.ToUpper = "PERIOD WISE" Then
                        Me.dtp_TillDate_UWL.MaxDate = Custom_Date(Me.dtp_DateFrom_UWL.Value, "M", "F")
                    Else
                        Me.dtp_TillDate_UWL.Value = Me.dtp_DateFrom_UWL.Value
                    End If
                    ' The user list is reloaded from the database on every visit to this tab; the
                    ' master combo is then rebound to match the radio buttons.
                    Call BindUserCombo()
                    Call BindUser()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the till date tied to the from date unless the mode is Period Wise. For example,
    ''' picking the 12th as from date in Date Wise or Month Wise also sets till to the 12th, whereas
    ''' in Period Wise both ends are left to the user.
    ''' </summary>
    Private Sub dtp_DateFrom_ML_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_DateFrom_ML.ValueChanged
        Try
            If Me.ddl_FilterBy_ML.Text.Trim.ToUpper = "DATE WISE" Then
                Me.dtp_TillDate_ML.Value = Me.dtp_DateFrom_ML.Value
            ElseIf Me.ddl_FilterBy_ML.Text.Trim.ToUpper = "PERIOD WISE" Then
            Else
                Me.dtp_TillDate_ML.Value = Me.dtp_DateFrom_ML.Value
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as the master-tab handler, applied to the transaction-log pickers.
    ''' </summary>
    Private Sub dtp_DateFrom_TL_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_DateFrom_TL.ValueChanged
        Try
            If Me.ddl_FilterBy_TL.Text.Trim.ToUpper = "DATE WISE" Then
                Me.dtp_TillDate_TL.Value = Me.dtp_DateFrom_TL.Value
            ElseIf Me.ddl_FilterBy_TL.Text.Trim.ToUpper = "PERIOD WISE" Then
            Else
                Me.dtp_TillDate_TL.Value = Me.dtp_DateFrom_TL.Value
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as the master-tab handler, applied to the user-wise pickers.
    ''' </summary>
    Private Sub dtp_DateFrom_UWL_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_DateFrom_UWL.ValueChanged
        Try
            If Me.ddl_FilterBy_UWL.Text.Trim.ToUpper = "DATE WISE" Then
                Me.dtp_TillDate_UWL.Value = Me.dtp_DateFrom_UWL.Value
            ElseIf Me.ddl_FilterBy_UWL.Text.Trim.ToUpper = "PERIOD WISE" Then
            Else
                Me.dtp_TillDate_UWL.Value = Me.dtp_DateFrom_UWL.Value
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fires on both check and uncheck. On the user-wise tab it toggles the transaction combo's
    ''' visibility and clears the grid, but it rebinds the master combo only when Master Log becomes
    ''' checked.
    ''' </summary>
    Private Sub rdMasterLog_UWL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdMasterLog_UWL.CheckedChanged
        Try
            If TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG" Then
                Call rdMasterTransactionLog()
                Me.dgv_UserWiseLog.DataSource = Nothing
                If rdMasterLog_UWL.Checked = True Then
                    Call BindUser()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the user-wise results and unticks the New/Modify/Delete boxes, so rows from the
    ''' previous log type do not stay visible.
    ''' </summary>
    Private Sub ClearGrid_Chkbox()
        Me.dgv_UserWiseLog.DataSource = Nothing
        chk_New_UWL.Checked = False
        chk_Modify_UWL.Checked = False
        chk_Delete_UWL.Checked = False
    End Sub

    ''' <summary>
    ''' Unlike the Master Log handler, BindUser and Bind_DDlFields run on every change whatever the
    ''' tab or direction, so the master combo and field combo are rebound both when this button is
    ''' checked and when it is unchecked.
    ''' </summary>
    Private Sub rdTransactionLog_UWL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTransactionLog_UWL.CheckedChanged
        Try
            If TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG" Then
                Call rdMasterTransactionLog()
                ClearGrid_Chkbox()
            End If
            BindUser()
            Bind_DDlFields()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the transaction combo and its label only while Transaction Log is the chosen log type.
    ''' </summary>
    Private Sub rdMasterTransactionLog()
        Try
            If rdTransactionLog_UWL.Checked = True Then
                Me.ddl_Transaction_UWL.Visible = True
                Me.lbl_Transaction_UWL.Visible = True
            Else
                Me.ddl_Transaction_UWL.Visible = False
                Me.lbl_Transaction_UWL.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen master value into strMaster without checking blnLoad, unlike the
    ''' transaction-tab handler.
    ''' </summary>
    Private Sub ddl_Master_ML_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Master_ML.SelectedIndexChanged
        Try
            strMaster = Me.ddl_Master_ML.SelectedValue

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' While blnLoad is true, the handler returns at once and touches neither Bind_DDlFields nor
    ''' strMaster. Otherwise, on the transaction tab, the field combo is rebound first and strMaster
    ''' then takes the selected value.
    ''' </summary>
    Private Sub ddl_Master_TL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Master_TL.SelectedIndexChanged
        Try

            If blnLoad Then Exit Sub
            If TC_Filteration.SelectedTab.Name.ToUpper.Trim = "TP_TRANSACTIONLOG" Then
                Bind_DDlFields()
            End If
            strMaster = Me.ddl_Master_TL.SelectedValue

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
