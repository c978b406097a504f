' Reads Oracle connection settings from an encrypted ini file when the form loads, then lets the
' user fetch and push attendance punch records for a date range. Apply calls GetERPDataFromORACLE
' with those settings, then reads the SQL "Master_info" table into the grid. Save copies that
' table, stamps a push_time column, and bulk-inserts it into the Oracle table named in the
' settings. Both buttons depend on ORA_ConString and ORA_TableName, which GetConnection fills
' during Load. The header panel and label drag the window through Win32 messages.
Imports BCLWorkforce
Imports System.IO
Imports Oracle.DataAccess.Client
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices


Public Class frmERPMannual
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1 'used to move the window
    ''' <summary>
    ''' Sent as wParam with WM_NCLBUTTONDOWN, this makes Windows treat the press as a click on the
    ''' title bar, which starts a window move.
    ''' </summary>
    Public Const HT_CAPTION As Integer = &H2
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

    ''' <summary>
    ''' Stays Nothing if the ini is missing or parsing throws, because the Catch below is empty.
    ''' </summary>
    Private ORA_ConString As String
    Dim myactionStatus As Boolean
    Dim strSplitData() As String
    Dim ORA_strServerNm As String, ORA_strDbUserNm As String, ORA_strDbPassword As String, ORA_Oracle_Port As String, ORA_ServiceName As String, ORA_TableName As String
    Dim obj As BCLCommonMaster
    ''' <summary>
    ''' Holds the last Apply result; Save pushes a copy of it, not the grid.
    ''' </summary>
    Dim tblDataSQL As New DataTable
    Private Sub GetConnection()
        Try
            ' A missing file warns the user and closes the form, leaving the connection string
            ' unset.
            If System.IO.File.Exists(G_AplPath & "\Oraclestart_up.ini") = False Then
                myactionStatus = False
                Dim fileNotFound As String
                fileNotFound = "Oracle Db Setting ini not found"
                MessageBox.Show(fileNotFound, "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
                Exit Sub
            End If
            If System.IO.File.Exists(G_AplPath & "\Oraclestart_up.ini") = True Then
                myactionStatus = True
                ' The decrypted settings are six '^'-separated fields in this order: server, user,
                ' password, port, service name, table name. Only the password may hold a '^', so
                ' the parts between the user and the last three make the password.
                strSplitData = ReadDecriptFile(G_AplPath & "\Oraclestart_up.ini").ToString.Split("^"c)
                If strSplitData.Length > 0 Then
                    If strSplitData.Length > 0 Then
                        ORA_strServerNm = strSplitData(0).ToString
                        ORA_strDbUserNm = strSplitData(1).ToString
                        ' Example: with seven parts, the count is 7 - 5 = 2, so parts 2 and 3
                        ' rejoin with '^' as the password and part 4 is the port; with exactly
                        ' five parts the password is empty.
                        ORA_strDbPassword = String.Join("^", strSplitData, 2, strSplitData.Length - 5)
                        ORA_Oracle_Port = strSplitData(strSplitData.Length - 3).ToString
                        ORA_ServiceName = strSplitData(strSplitData.Length - 2).ToString
                        ORA_TableName = strSplitData(strSplitData.Length - 1).ToString

                    End If
                    ' A full descriptor is built inline, so no named alias lookup is involved; the
                    ' timeout is 3600 seconds.
                    ORA_ConString = "Data Source=(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & ORA_strServerNm & ")(PORT=" & ORA_Oracle_Port & ")))(CONNECT_DATA=(SERVER=DEDICATED)(SERVICE_NAME=" & ORA_ServiceName & ")));User Id=" & ORA_strDbUserNm & ";Password=" & ORA_strDbPassword & ";Connection Timeout=3600;"

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmERPMannual_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            btn_Save.Visible = False
            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            ' Runs once on load so both buttons reuse the same parsed settings.
            GetConnection()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Apply_Click(sender As Object, e As EventArgs) Handles btn_Apply.Click
        Dim fromDate As DateTime, toDate As DateTime
        Try
            Using obj = New BCLCommonMaster(G_ConString, "", "SQL", 1)
                ' Midnight on the start day to 23:59:59 on the end day covers whole days, e.g.
                ' picking 5 to 7 gives 5 00:00:00 through 7 23:59:59.
                fromDate = New Date(dtp_From.Value.Date.Year, dtp_From.Value.Date.Month, dtp_From.Value.Date.Day, 0, 0, 0)
                toDate = New Date(dt_to.Value.Date.Year, dt_to.Value.Date.Month, dt_to.Value.Date.Day, 23, 59, 59)
                ' Its return value is not used; only the SQL read on the next line feeds the grid
                ' and Save.
                obj.GetERPDataFromORACLE(fromDate, toDate, ORA_ConString, ORA_TableName, "ORACLE")
                tblDataSQL = obj.GetERPDataFromSQL(fromDate, toDate, "SQL").Tables("Master_info")
            End Using
            ' Save is offered only when there are rows to push.
            If tblDataSQL.Rows.Count > 0 Then
                btn_Save.Visible = True
            Else
                btn_Save.Visible = False
            End If
            ' The grid is unbound while its columns are defined, then rebound so the named columns
            ' pick up the matching table fields.
            dgv_Data.DataSource = Nothing

            dgv_Data.CreateTextBox("employee_code", "Emp Code", 100, True, True)
            dgv_Data.CreateTextBox("punch_date", "Punch Date", 100, True, True)
            dgv_Data.CreateTextBox("in_time", "In Time", 150, True, True)
            dgv_Data.CreateTextBox("dev_in", "In Dev ID", 100, True, True)
            dgv_Data.CreateTextBox("out_time", "Out Time", 150, True, True)
            dgv_Data.CreateTextBox("dev_out", "Out Dev ID", 100, True, True)
            ' The last column takes up the remaining width.
            dgv_Data.Columns("dev_out").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dgv_Data.DataSource = tblDataSQL

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Try
            Using obj = New BCLCommonMaster(G_ConString, "", "SQL", 1)
                ' Working on a copy keeps tblDataSQL without push_time, so a repeated Save does
                ' not add the column twice.
                Dim process_data_to_push As DataTable = tblDataSQL.Copy()
                Dim column As DataColumn
                column = New DataColumn("push_time", GetType(DateTime))
                ' Rows already in the table take this default when the column is added, so every
                ' pushed row shares one timestamp.
                column.DefaultValue = Now()
                process_data_to_push.Columns.Add(column)

                If obj.BulkInsert_ERP_ORACLE(process_data_to_push, ORA_TableName, "", ORA_ConString) Then
                    MessageBox.Show("Data Successfully Saved", "Result", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Hiding Save and clearing the grid stops the same rows being sent again until
                    ' the next Apply.
                    btn_Save.Visible = False
                    dgv_Data.DataSource = Nothing
                Else
                    MessageBox.Show("Data Successfully not Saved", "Result", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim p As Control = sender
        ' Only the form itself gets the outline; Width - 1 and Height - 1 keep the right and
        ' bottom edges inside the client area.
        If p.Name = Me.Name Then
            Dim g As Graphics = e.Graphics
            Dim myPen As Pen = Pens.Blue
            g.DrawRectangle(myPen, New Rectangle(0, 0, Width - 1, Height - 1))
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Releasing capture first lets the posted non-client click hand the drag to Windows.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
