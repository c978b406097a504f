' A form that pulls punch records for a chosen time range from SQL Server, shows them in a grid,
' and on save writes them to a caret-delimited CSV file that it uploads by FTP and then logs.
' Loading reads the FTP server and credentials from an ini file into fields. Fetching fills
' tblDataSQL and dateMaxPunch and turns on Save. Saving runs export, upload and log in that order:
' export sets strFilePath for the upload, and the log records dateMaxPunch. Save stays disabled
' until a fetch returns rows.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports BCLWorkforce
Imports System.Net

Public Class frmFTPMannual
#Region "Move Form"
    ''' <summary>
    ''' These two calls let the header drag the borderless window; see lbl_Header_MouseDown.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' Sending a non-client left-button-down with HT_CAPTION makes Windows treat the click as a
    ''' click on a title bar, so the mouse move that follows drags the form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
#End Region
    Private strSplitData() As String
    Dim obj As BCLCommonMaster
    Private tblDataSQL As New DataTable
    Private strServerIP As String
    Private strUserID As String
    Private strPassword As String
    Private strFilePath As String
    ''' <summary>
    ''' Read from the max_date column of the first fetched row and later written to ERPstatus by
    ''' InsertLog.
    ''' </summary>
    Private dateMaxPunch As Date
    ''' <summary>
    ''' Fills strServerIP, strUserID and strPassword from the ini text. The text is split on '^' and
    ''' the first three fields are used in that order. If the file is missing, the form is closed.
    ''' Fewer than three fields raise an index error, which the Catch shows in a message box.
    ''' </summary>
    Private Sub GetConnection()
        Try
            If File.Exists(G_AplPath & "\FTPstart_up.ini") = False Then
                MessageBox.Show("FTP Setting ini not found", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
                Exit Sub
            End If
            If File.Exists(G_AplPath & "\FTPstart_up.ini") = True Then
                ' Example: returned text "a^b^c" gives server "a", user "b" and password "c".
                strSplitData = ReadDecriptFile(G_AplPath & "\FTPstart_up.ini").ToString.Split(CChar("^"))
                If strSplitData.Length > 0 Then
                    If strSplitData.Length > 0 Then
                        If strSplitData.Length > 0 Then
                            strServerIP = strSplitData(0).ToString
                            strUserID = strSplitData(1).ToString
                            strPassword = strSplitData(2).ToString
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    Private Sub frmERPMannual_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            ' Save stays off until btn_Apply_Click finds rows.
            btn_Save.Enabled = False
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            GetConnection()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Apply_Click(sender As System.Object, e As System.EventArgs) Handles btn_GetData.Click
        Dim strSelect As String
        Try
            Using devF As New BCLDevice(G_ConString, 0, "SQL")
                ' The start time is cut to second 0 and the end time is raised to second 59, so
                ' the whole end minute is included. A 10:15 end becomes 10:15:59.
                Dim fromDate As Date = New DateTime(dtp_From.Value.Date.Year, dtp_From.Value.Date.Month, dtp_From.Value.Date.Day, dtp_From.Value.Hour, dtp_From.Value.Minute, 0)
                Dim toDate As Date = New DateTime(dt_to.Value.Date.Year, dt_to.Value.Date.Month, dt_to.Value.Date.Day, dt_to.Value.Hour, dt_to.Value.Minute, 59)
                ' Both bounds use invariant-culture MM/dd/yyyy formatting, so the text sent does
                ' not depend on the machine's regional settings.
                strSelect = "exec sp_ftp_punchtransfer  '" & fromDate.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', '" & toDate.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
                tblDataSQL = devF.ExecuteProcedure(strSelect, "SQL")
            End Using
            ' With no rows, tblDataSQL is now an empty table and Save is switched back off.
            If tblDataSQL.Rows.Count = 0 Then
                btn_Save.Enabled = False
                Call MessageBox.Show("Punch not found for selected period ", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            btn_Save.Enabled = True
            ' max_date is read from the first row only, then removed so the grid and the export
            ' see only the remaining columns.
            dateMaxPunch = CDate(tblDataSQL.Rows(0)("max_date").ToString)
            tblDataSQL.Columns.Remove("max_date")
            tblDataSQL.AcceptChanges()
            dgv_Data.DataSource = Nothing
            dgv_Data.DataSource = tblDataSQL

            dgv_Data.CreateTextBox("data", "Punch Detail", 100, True, True)
            dgv_Data.Columns("data").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' If UploadFile throws, InsertLog and Close are skipped. Export and log errors are shown
    ''' inside those methods and are not passed on, so the steps after them still run.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ExportData_FromGrid(tblDataSQL)
            UploadFile(strFilePath)
            InsertLog()
            Me.Close()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Sub ExportData_FromGrid(ByVal _DataTable As DataTable)
        Try
            Dim rowValue As String
            Dim Write As TextWriter
            Dim intIndex As Integer

            ' On an empty table, no file is written and strFilePath keeps its earlier value.
            If _DataTable.Rows.Count = 0 Then
                Exit Sub
            End If

            If Directory.Exists(G_AplPath & "\PunchFile") = False Then
                Directory.CreateDirectory(G_AplPath & "\PunchFile")
            End If
            ' The name is built from the year, then the zero-padded month, day, hour and minute.
            ' Month 3, day 7 at 9:05 gives Punch<year>03070905.CSV. Two saves in the same minute
            ' overwrite the same file.
            strFilePath = G_AplPath & "\PunchFile" & "\Punch" & Now.Year & Now.Month.ToString.PadLeft(2, "0"c) & Now.Day.ToString.PadLeft(2, "0"c) & Now.Hour.ToString.PadLeft(2, "0"c) & Now.Minute.ToString.PadLeft(2, "0"c) & ".CSV"
            rowValue = ""
            ' The header is caret-delimited, but each data line is only the text of the row's
            ' first column, followed by a newline. One extra blank line ends the file.
            rowValue = "Employee code" & "^" & "In Date" & "^" & "Out Date" & "^" & "In Location" & "^" & "Out Location" & "^" & "Attendance Date" & Environment.NewLine.ToString()

            For intIndex = 0 To _DataTable.Rows.Count - 1
                rowValue = rowValue & _DataTable.Rows(intIndex).Item(0).ToString() & ""
                rowValue = rowValue + Environment.NewLine.ToString()
            Next intIndex

            rowValue = rowValue + Environment.NewLine.ToString()
            Write = New StreamWriter(strFilePath)
            Write.Write(rowValue)
            Write.Close()

        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Streams the file in 2048-byte chunks with an FTP STOR to the server root under the file's
    ''' own name. ContentLength is set to the file size. Errors are rethrown so that btn_Save_Click
    ''' stops before logging.
    ''' </summary>
    Private Sub UploadFile(ByVal filename As String)
        Dim finfo As New FileInfo(filename)
        Dim ftpServer As String = "ftp://" & strServerIP & "/" & finfo.Name
        Dim request As FtpWebRequest = DirectCast(WebRequest.Create(New Uri("ftp://" & strServerIP & "/" & finfo.Name)), FtpWebRequest)
        request.Credentials = New NetworkCredential(strUserID, strPassword)
        request.KeepAlive = False
        request.Method = "STOR"

        request.UseBinary = True
        request.ContentLength = finfo.Length
        Dim buffLength As Integer = 2048
        Dim buff(buffLength - 1) As Byte
        Dim content As FileStream = finfo.OpenRead()
        Dim s As Stream = Nothing
        Try
            s = request.GetRequestStream()
            Dim contentLen As Integer = content.Read(buff, 0, buffLength)
            ' Read returns 0 only at end of file, which ends the loop.
            Do While (contentLen <> 0)
                s.Write(buff, 0, contentLen)
                contentLen = content.Read(buff, 0, buffLength)
            Loop
            s.Close()
            content.Close()
            Call MessageBox.Show(finfo.Name & "  Uploaded on FTP Server", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Throw
        Finally
            ' Closing a stream that is already closed does nothing, so this repeat only matters
            ' when a write fails partway and leaves both streams open.
            If s IsNot Nothing Then s.Close()
            content.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one ERPstatus row holding today's date (date only) and the latest punch time (full
    ''' timestamp). Both are passed as invariant-culture strings.
    ''' </summary>
    Private Sub InsertLog()
        Dim strInsert As String
        Dim strmaxdate As String

        Try
            strmaxdate = dateMaxPunch
            strInsert = "insert into ERPstatus values(@StatusDate, @MaxPunchDate)"

            Using sqlCBottom As New SqlConnection(G_ConString)
                Dim c As New SqlCommand(strInsert)
                c.Parameters.AddWithValue("@StatusDate", Now.Date.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture))
                c.Parameters.AddWithValue("@MaxPunchDate", dateMaxPunch.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture))
                sqlCBottom.Open()
                c.Connection = sqlCBottom
                c.ExecuteNonQuery()
                sqlCBottom.Close()
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The rectangle is drawn at Width-1 and Height-1 because DrawRectangle includes its right and
    ''' bottom edges, so the full size would fall off the form.
    ''' </summary>
    Private Sub BorderPaint(sender As Object, e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(sender As System.Object, e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Fires from both the header label and the header panel, so either can be used to drag the
    ''' window.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
