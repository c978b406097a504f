' Lets the user tick modules in a grid and hands the table on through the fillmasterform event.
' The constructor stores the caller's table and then calls FilledDataGrid, which for a NEW call
' swaps in the loaded module list before binding. The select-all box and the Next button both work
' on Dt_SelectedMaster, the table the grid is bound to.
Imports CustomGridView
Imports CustomGridView.CustomGridView
Public Class ModuleMaster
    Private objDataSet As DataSet
  
    Dim blnNew, blnEdit As Boolean
    Dim blnDataLoad As Boolean
    Dim strCallType, strFormHeader, strEmpName, strFormEntry, strDatabaseType As String
    Dim Dt_SelectedMaster As New DataTable

    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strFormHeader = frmHeaderName
        Dt_SelectedMaster = Dt_Selected_Record
        strDatabaseType = strDbtype
        blnDataLoad = True
        InitializeComponent()
        ' Must follow InitializeComponent, because it binds to and adds columns to dgvModule.
        FilledDataGrid()
    End Sub

    Private Sub FilledDataGrid()
        Try
            ' NEW loads every module from GETMODULEMASTER; any other call type keeps the table
            ' given to the constructor.
            If strCallType.ToUpper = "NEW" Then
                Using objBCLUser As New BCLWorkforce.BCLUser(M_Variable.G_ConString, strDatabaseType)
                    Dt_SelectedMaster = objBCLUser.Execute_SP_User("GETMODULEMASTER", strDatabaseType, 0, 0, "").Tables("User_info")
                End Using
            ElseIf strCallType.ToUpper = "MODIFY" Then
            End If
            dgvModule.DataSource = Nothing
            dgvModule.DataSource = Dt_SelectedMaster
            dgvModule.CreateCheckBox("chk", "", 40, False, True, False, False)
            dgvModule.CreateTextBox("moduletype", "Select All", 150, False, True)
            dgvModule.CreateTextBox("type", "", 0, False, False)
            dgvModule.Columns("moduletype").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub chkAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAll.CheckedChanged
        Try
            For Each row As DataRow In Dt_SelectedMaster.Rows
                row("chk") = chkAll.Checked
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        Try
            ' Only rows matching chk=1 count as ticked; with none, the user is told and no event
            ' is raised.
            Dim drModlue() As Object = Dt_SelectedMaster.Select("chk=1")
            If drModlue.Length = 0 Then
                MessageBox.Show("Please select at least one module", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The whole table goes out, unticked rows included, so the handler must filter on chk
            ' itself.
            RaiseEvent fillmasterform(Dt_SelectedMaster, strCallType)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Public Event fillmasterform(ByVal dt As DataTable, ByVal _strCallType As String)
End Class
