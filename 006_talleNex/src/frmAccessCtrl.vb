' Fetches door events (EventID, CardNo, EventTime) from either a local copy of an Access .mdb file
' or a SQL Server database described by start_up.ini, shows them in a grid, and pushes them into
' the payroll database through a temporary table. Record.xml holds the last imported event ID as
' RecPos, and each fetch asks only for events with a higher ID; AccessCtrl.xml holds the .mdb
' source path. Every fetch path replaces dsAccess, and Save_Record imports whatever dsAccess table
' 0 holds, then writes the new maximum ID back to Record.xml. Keys typed in the grid build the
' txt_Search text, which filters table 0's default view on the column that CellEnter recorded.
Option Explicit On
Imports System.IO
Imports BCLWorkforce
Imports CustomTextBox.CustomTextBox
Imports CustomGridView
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml

Public Class frmAccessCtrl

    ''' <summary>
    ''' File name of the .mdb source, set from NameOnlyFromFullPath of the chosen path and used to
    ''' name the local copy in strAplPath.
    ''' </summary>
    Dim strDatabase As String
    Dim strDest As String
    Dim strSource As String
    ''' <summary>
    ''' Startup folder with a trailing backslash, set only in rbtAccess_Click; before that it is
    ''' Nothing, so the Record.xml and AccessCtrl.xml paths built from it have no folder part.
    ''' </summary>
    Dim strAplPath As String
    Dim strLog As String
    Dim StrConAcs As String
    Dim strAccessPwd As String
    Dim strAcsTbl As String
    Dim strDbType As String
    Dim strDevCode As String
    ''' <summary>
    ''' One OleDb connection reused by both Access loads; the catch blocks close it so a failed fill
    ''' does not leave the copied .mdb open.
    ''' </summary>
    Dim conAces As New OleDb.OleDbConnection
    Dim dbProvider As String
    Dim dbSource As String
    ''' <summary>
    ''' Holds the fetched rows as table "db1"; the grid, Save_Record and the search filter all read
    ''' Tables(0), so a fresh DataSet with no table makes those reads throw.
    ''' </summary>
    Dim dsAccess As New DataSet
    Dim da As System.Data.OleDb.OleDbDataAdapter
    Dim sqlStr As String
    Dim intMsgResult As Integer

    ''' <summary>
    ''' Column index the search filter works on; kept from the previous TextChanged when the grid
    ''' has no rows.
    ''' </summary>
    Dim vCurCelId As Integer
    Dim strFileNm As String
    ''' <summary>
    ''' Name of the grid column last entered, used as the column in the search RowFilter.
    ''' </summary>
    Dim strFieldNm As String
    Dim df As New MyProgress

    ''' <summary>
    ''' Values split from start_up.ini, in file order, plus the fixed database name; CheckAcsSqlCon
    ''' turns them into AcsConString.
    ''' </summary>
    Dim AcsDbServer As String
    Dim AcsAuthMode As String
    Dim AcsInstanceNm As String
    Dim AcsServerNm As String
    Dim AcsDbUserNm As String
    Dim AcsDbPassword As String
    Dim AcsDatabaseNm As String
    Dim AcsConString As String

    ''' <summary>
    ''' Loads events from the source chosen by the radio buttons and binds table 0 to the grid,
    ''' unlike the radio handlers without calling Fill_Grid.
    ''' </summary>
    Private Sub btnOperation_Click(sender As System.Object, e As System.EventArgs) Handles btnOperation.Click
        Dim dlg As New OpenFileDialog()
        Try

            df = New MyProgress
            df.show_data("Please Wait ...Processing")

            Me.Cursor = Cursors.Hand
            Dim i As Integer
            Dim intRec As Integer
            If rbtAccess.Checked = True Then
                ' With a saved AccessCtrl.xml the source path comes from it; otherwise the user
                ' picks an .mdb and its path is written to that file for the next run. strFileNm
                ' is set only in rbtAccess_Click.
                If File.Exists(strAplPath + strFileNm) Then
                    Call Read_Import_Info(strAplPath + strFileNm)
                Else
                    dlg.Filter = "Mdb files (*.Mdb)|*.mdb"
                    If dlg.ShowDialog() = DialogResult.OK Then
                        txtFileNm.Text = dlg.FileName
                        strDatabase = NameOnlyFromFullPath(txtFileNm.Text)
                        Save_Import_Info()
                    Else
                        Exit Sub
                    End If
                End If
                ' The source is copied over any older copy in the application folder, and the
                ' connection below opens the copy, so the source file itself is never opened here.
                strDest = strAplPath + strDatabase
                strSource = txtFileNm.Text
                strLog = strDest.Replace(".mdb", ".ldb")
                If File.Exists(strDest) Then
                    File.Delete(strDest)
                End If
                FileCopy(strSource, strDest)

                If My.Computer.FileSystem.FileExists(txtFileNm.Text.Trim) Then
                    StrConAcs = String.Empty
                    Dim strAccessVal As String
                    ' Resume point: RecPos from Record.xml becomes the lower bound, e.g. 1500
                    ' gives "EventID > 1500"; with no Record.xml the bound is 0 and every event
                    ' with a positive ID is fetched.
                    If File.Exists(strAplPath & "Record.xml") Then
                        intRec = Read_Import_Recinfo(strAplPath + "Record.xml")
                        strAccessVal = intRec.ToString()
                    Else
                        strAccessVal = "0"
                    End If
                    strAccessPwd = "ACCESS_DB_PASSWORD"
                    ' The Jet connection points at the local copy in strAplPath and passes the
                    ' database password.
                    StrConAcs = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
                   & strAplPath & strDatabase & " ;Jet OLEDB:Database Password=" & strAccessPwd & ";"
                    conAces.ConnectionString = StrConAcs
                    conAces.Open()
                    sqlStr = "SELECT EventID,CardNo,EventTime FROM TEvent where EventID > " & strAccessVal.ToString
                    da = New OleDb.OleDbDataAdapter(sqlStr, conAces)
                    ' dsAccess is recreated in this handler, so rows from an earlier fill are
                    ' dropped and the "db1" table holds only this query's rows.
                    dsAccess = New DataSet
                    da.Fill(dsAccess, "db1")

                    conAces.Close()
                Else
                    Me.Cursor = Cursors.Default
                    df.Dispose()
                    MessageBox.Show("DataBase File not Find.", "Pls check the File Name.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            ElseIf rbtSql.Checked = True Then
                ' Unlike the Access branch, start_up.ini is looked for under G_AplPath, not
                ' strAplPath.
                If File.Exists(G_AplPath & "\start_up.ini") = False Then
                    Me.Cursor = Cursors.Default
                    df.Dispose()
                    MessageBox.Show("DataBase startup File not Find.", "Pls check the File Name.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else

                    ' The decrypted text is split on '^' into server type, auth mode, instance,
                    ' server, user and password. Split returns at least one element, so the length
                    ' test always passes; text with fewer than six parts makes the indexing throw,
                    ' and the outer Catch shows the message.
                    Dim fields() = ReadDecriptFile(G_AplPath & "\start_up.ini").ToString.Split(New Char() {"^"c})
                    If fields.Length > 0 Then
                        AcsDbServer = fields(0).ToString()
                        AcsAuthMode = fields(1).ToString()
                        AcsInstanceNm = fields(2).ToString()
                        AcsServerNm = fields(3).ToString()
                        AcsDbUserNm = fields(4).ToString()
                        AcsDbPassword = fields(5).ToString()
                        AcsDatabaseNm = "HXData"
                    End If
                    ' When the test connection fails, nothing is fetched and execution falls
                    ' through to the grid binding, which shows whatever dsAccess held before, or
                    ' throws into the outer Catch if it has no table.
                    If CheckAcsSqlCon() = True Then
                        Dim conSql As SqlConnection = New SqlConnection(AcsConString)
                        Try

                            conSql.Open()
                            Dim strAcsValue As String
                            If File.Exists(strAplPath & "Record.xml") Then
                                intRec = Read_Import_Recinfo(strAplPath + "Record.xml")
                                strAcsValue = intRec.ToString()
                            Else
                                strAcsValue = "0"
                            End If
                            Dim strSel As String = "SELECT EventID,CardNo,EventTime FROM TEvent where EventID > " & strAcsValue.ToString
                            Dim adp As SqlDataAdapter = New SqlDataAdapter(strSel, conSql)
                            dsAccess = New DataSet
                            adp.Fill(dsAccess, "db1")
                            conSql.Close()
                        Catch sqlEx As Exception When Err.Number = 53 Or Err.Number = 5
                            Me.Cursor = Cursors.Default
                            df.Dispose()
                            MsgBox(Err.Description.ToString)
                            Exit Sub
                        Catch ex As Exception
                            Me.Cursor = Cursors.Default
                            df.Dispose()
                            MsgBox(ex.Message.ToString)
                            Exit Sub
                        Finally
                            conSql.Dispose()
                        End Try
                    End If
                End If
            Else

            End If
            ' Reached after either branch or with neither radio button checked; table 0 is the
            ' "db1" table of the last successful fill.
            dgv_disp.DataSource = dsAccess.Tables(0)
            dgv_disp.Refresh()
            Me.Cursor = Cursors.Default
            df.Dispose()
        Catch ex As Exception
            conAces.Close()
            Me.Cursor = Cursors.Default
            df.Dispose()
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Builds AcsConString from the start_up.ini fields, but only when AcsDbServer is "SQL" in any
    ''' case; otherwise AcsConString keeps its earlier value. An instance other than "NO" is
    ''' appended as server\instance, e.g. SRV and INST give "server=SRV\INST". "WINDOWS" auth uses a
    ''' trusted connection; any other value uses the user and password fields. The test open uses
    ''' AcsConString.
    ''' </summary>
    Function CheckAcsSqlCon() As Boolean
        Dim Con As SqlConnection
        If UCase(AcsDbServer) = "SQL" Then
            If AcsInstanceNm.ToUpper <> "NO" Then
                If AcsAuthMode.ToUpper = "WINDOWS" Then
                    AcsConString = "server=" & AcsServerNm.ToString & "\" & AcsInstanceNm.ToString & ";Trusted_Connection=true;Initial Catalog=" & AcsDatabaseNm & ";"
                Else
                    AcsConString = "server=" & AcsServerNm & "\" & AcsInstanceNm.ToString.ToString & ";Initial Catalog=" & AcsDatabaseNm & ";User ID=" & AcsDbUserNm & ";Password=" & AcsDbPassword & ";Integrated Security=false;"
                End If
            Else
                If AcsAuthMode.ToUpper = "WINDOWS" Then
                    AcsConString = "server=" & AcsServerNm & ";Trusted_Connection=true;Initial Catalog=" & AcsDatabaseNm & ";"
                Else
                    AcsConString = "server=" & AcsServerNm & ";Initial Catalog=" & AcsDatabaseNm & ";User ID=" & AcsDbUserNm & ";Password=" & AcsDbPassword & ";Integrated Security=false;"
                End If
            End If
        End If
        ' When AcsDbServer is not "SQL" and no earlier call built a string, AcsConString is
        ' Nothing, Open throws, and the Catch returns False after showing the message.
        Con = New SqlConnection(AcsConString)
        Try
            Con.Open()
            ' Assigning to the function name sets the value that the final Return passes back, so
            ' reaching the end means True.
            CheckAcsSqlCon = True
            Con.Close()

        Catch sqlEx As Exception When Err.Number = 53 Or Err.Number = 5
            MsgBox(Err.Description.ToString)
            CheckAcsSqlCon = False
            Exit Function
        Catch ex As Exception

            MsgBox(ex.Message.ToString)
            CheckAcsSqlCon = False
            Exit Function
        End Try

        Return CheckAcsSqlCon
    End Function
    Private Sub frmAccessCtrl_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            Save_Record()

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Import pipeline: recreate tmpDoorImport with three columns to match the three fetched
    ''' columns, bulk insert dsAccess table 0, add Device_id, run the import step, store the highest
    ''' import ID in Record.xml, then drop the table. Each step opens its own BCLDevice on
    ''' G_ConString with strDbType.
    ''' </summary>
    Private Sub Save_Record()
        Dim intRes As Integer
        Try

            ' The grid is the guard for an empty fetch; after Fill_Grid it has no new-row
            ' placeholder, so zero rows means nothing was fetched.
            If dgv_disp.RowCount <= 0 Then
                MessageBox.Show("Sorry record not found...!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim strSql As String

            ' strDbType comes from the constructor and defaults to "SQL"; any value other than
            ' "SQL" or "ACCESS" takes the stored procedure branch.
            If strDbType = "SQL" Then
                Using bclObj As New BCLDevice(G_ConString, 0, strDbType)
                    strSql = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpDoorImport') drop table tmpDoorImport;CREATE TABLE [dbo].[tmpDoorImport]([sno] [int] NULL,[Card_No] [varchar] (50),[Punch_Time] [varchar] (20)) ON [PRIMARY]"
                    bclObj.DeleteBackup(strSql, "SQL")
                End Using
            ElseIf strDbType = "ACCESS" Then
                ' The Access statements have no "if exists" form, so the table is dropped only
                ' after TableExist reports it; otherwise the create would fail on a leftover
                ' table.
                If TableExist("tmpDoorImport", G_ConString, strDbType) = True Then
                    strSql = "drop table tmpDoorImport"
                    Using bclObj As New BCLDevice(G_ConString, 0, strDbType)
                        bclObj.DeleteBackup(strSql, strDbType)
                    End Using
                End If
                Using bclObj As New BCLDevice(G_ConString, 0, strDbType)
                    strSql = "create table tmpDoorImport (sno number,Card_No Text(50),Punch_Time text)"
                    bclObj.DeleteBackup(strSql, strDbType)
                End Using
            Else
                Using bclObj As New BCLDevice(G_ConString, 0, strDbType)
                    bclObj.DeleteBackup("SP_Create_tmpDoorImport", strDbType)
                End Using

            End If
            ' The count returned here decides the rest: zero or less ends with the not-found
            ' message and leaves tmpDoorImport in place until the next save recreates it.
            Using objDevice As New BCLDevice(G_ConString, 0, strDbType)
                intRes = objDevice.BulkRecordInsert(dsAccess.Tables(0), "tmpDoorImport", strDbType)
            End Using
            If intRes > 0 Then
                Using bclObj As New BCLDevice(G_ConString, 0, strDbType)
                    If strDbType = "SQL" Then
                        strSql = "alter table tmpDoorImport add Device_id [nvarchar](50) NULL;"
                        bclObj.DeleteBackup(strSql, strDbType)
                    ElseIf strDbType = "ACCESS" Then
                        strSql = "alter table tmpDoorImport add Device_id Text(50)"
                        bclObj.DeleteBackup(strSql, strDbType)
                    Else
                        strSql = "alter table tmpDoorImport add Device_id nvarchar2(50)"
                        bclObj.DeleteBackup(strSql, strDbType)
                    End If

                End Using
                ' The import step differs by type: a SQL exec, a method on BCLDevice for Access,
                ' and the bare procedure name otherwise.
                Using bclObj As New BCLDevice(G_ConString, 0, strDbType)
                    If strDbType = "SQL" Then
                        strSql = "exec sp_ImportUHF_Data"
                        bclObj.DeleteBackup(strSql, strDbType)
                    ElseIf strDbType = "ACCESS" Then
                        bclObj.ImportUHF_Data(strDbType)
                    Else
                        strSql = "sp_ImportUHF_Data"
                        bclObj.DeleteBackup(strSql, strDbType)
                    End If

                End Using
                ' A failure here is only shown; the table is still dropped and success reported,
                ' and Record.xml keeps its old RecPos, so the next fetch asks for the same events
                ' again.
                Using objDevice As New BCLDevice(G_ConString, 0, strDbType)
                    Try
                        Dim intRec As Long = objDevice.GetMaxImportID(strDbType)
                        Save_Import_RecordNumber(intRec)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try

                End Using

                Using bclObj As New BCLDevice(G_ConString, 0, strDbType)
                    strSql = "drop table tmpDoorImport"
                    bclObj.DeleteBackup(strSql, strDbType)
                End Using
                MessageBox.Show("Total " & intRes.ToString() + " Record successfully imported from UHF", "Confirmation....", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Save is disabled after a successful import so the same grid rows are not
                ' imported a second time.
                btnSave.Enabled = False

            Else
                MessageBox.Show("Sorry record not found...!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Path element under the root of the XML file at val into strSource, txtFileNm and
    ''' strDatabase. A missing file or node is caught and shown, leaving those fields as they were.
    ''' </summary>
    Public Sub Read_Import_Info(ByVal val As String)
        Dim strRec As String = ""

        Dim doc As XmlDocument = New XmlDocument()
        Try

            Dim strValue As String
            doc.Load(val)

            strSource = doc.DocumentElement.SelectSingleNode("Path").InnerText.Trim
            txtFileNm.Text = strSource
            strDatabase = NameOnlyFromFullPath(txtFileNm.Text)

        Catch ex As Exception

            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Returns RecPos as an Integer: "1500" gives 1500, and "0" or empty gives 0. Text that does
    ''' not parse, or a value beyond Integer range, is shown as an error and 0 is returned, which
    ''' makes the next query fetch every event again. The text passes through strSource, replacing
    ''' the path held there.
    ''' </summary>
    Public Function Read_Import_Recinfo(ByVal val As String) As Integer
        Dim strRec As String = ""
        Dim intRec As Integer
        Dim doc As XmlDocument = New XmlDocument()
        Try

            doc.Load(val)
            strSource = doc.DocumentElement.SelectSingleNode("RecPos").InnerText.Trim
            If strSource = "0" Or strSource = String.Empty Then
                Return 0
            End If

            intRec = Integer.Parse(strSource)

        Catch ex As Exception

            MsgBox(ex.Message.ToString)
        End Try
        Return intRec
    End Function
    ''' <summary>
    ''' Writes an ImportInfo root with one Path child holding the chosen .mdb path, replacing the
    ''' file that Read_Import_Info reads.
    ''' </summary>
    Private Sub Save_Import_Info()
        Dim intRes As Integer
        Dim xElement As XmlElement
        Dim xChildElement As XmlElement
        Try
            Dim xdocument As XmlDocument
            xdocument = New XmlDocument
            xElement = xdocument.CreateElement("ImportInfo")
            xdocument.AppendChild(xElement)
            xChildElement = xdocument.CreateElement("Path")
            xdocument.DocumentElement.AppendChild(xChildElement)
            xChildElement.InnerText = txtFileNm.Text
            xdocument.Save(strAplPath & strFileNm)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces Record.xml with a Record root holding RecPos; a Long is written but
    ''' Read_Import_Recinfo parses it as an Integer.
    ''' </summary>
    Private Sub Save_Import_RecordNumber(ByVal intRec As Long)
        Dim xElement As XmlElement
        Dim xChildElement As XmlElement
        Try
            Dim xdocument As XmlDocument
            xdocument = New XmlDocument
            xElement = xdocument.CreateElement("Record")
            xdocument.AppendChild(xElement)
            xChildElement = xdocument.CreateElement("RecPos")
            xdocument.DocumentElement.AppendChild(xChildElement)
            xChildElement.InnerText = Convert.ToString(intRec)
            xdocument.Save(strAplPath & "Record.xml")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' strDbType is stored before InitializeComponent and decides both the Save_Record branch and
    ''' whether rbtSql_Click refuses to run.
    ''' </summary>
    Public Sub New(Optional ByVal _strDbType As String = "SQL")
        MyBase.New()
        strDbType = _strDbType
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Clearing the text raises TextChanged, which removes the row filter.
    ''' </summary>
    Private Sub btn_Clear_Click(sender As System.Object, e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        ' The form is closed before MYHome shows the home screen.
        Me.Close()
        myStartupForm.MYHome()
    End Sub

    Private Sub BackgroundWorker_Attendance_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_Attendance.DoWork


    End Sub

    Private Sub BackgroundWorker_Attendance_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_Attendance.RunWorkerCompleted


    End Sub

    ''' <summary>
    ''' Same SQL fetch as the button handler, but refused unless the payroll type is SQL, and the
    ''' grid is rebuilt through Fill_Grid. The progress form appears only after the connection test
    ''' passes.
    ''' </summary>
    Private Sub rbtSql_Click(sender As System.Object, e As System.EventArgs) Handles rbtSql.Click
        Try
            If strDbType = "ACCESS" Or strDbType = "ORACLE" Then
                MessageBox.Show("UHF Database is SQL but Payroll database is " & strDbType & " " & Chr(13) & "Payroll database also should be SQL", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If rbtSql.Checked = True Then
                If File.Exists(G_AplPath & "\start_up.ini") = False Then
                    MessageBox.Show("DataBase startup File not Find.", "Pls check the File Name.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else

                    Dim fields() = ReadDecriptFile(G_AplPath & "\start_up.ini").ToString.Split(New Char() {"^"c})
                    If fields.Length > 0 Then
                        AcsDbServer = fields(0).ToString()
                        AcsAuthMode = fields(1).ToString()
                        AcsInstanceNm = fields(2).ToString()

                        AcsServerNm = fields(3).ToString()
                        AcsDbUserNm = fields(4).ToString()
                        AcsDbPassword = fields(5).ToString()
                        AcsDatabaseNm = "HXData"
                    End If
                    If CheckAcsSqlCon() = True Then
                        Dim conSql As SqlConnection = New SqlConnection(AcsConString)
                        Try
                            df = New MyProgress
                            df.show_data("Please Wait ...Processing")
                            Me.Cursor = Cursors.Hand
                            conSql.Open()
                            Dim strAcsSql As String
                            Dim strAcsValue As String
                            If File.Exists(strAplPath & "Record.xml") Then
                                strAcsValue = Read_Import_Recinfo(strAplPath + "Record.xml").ToString()
                            Else
                                strAcsValue = "0"
                            End If
                            strAcsSql = "SELECT EventID,CardNo,EventTime FROM TEvent where EventID > " & strAcsValue.ToString
                            Dim strAcsSqlAdapter As SqlDataAdapter = New SqlDataAdapter(strAcsSql, conSql)
                            dsAccess = New DataSet
                            strAcsSqlAdapter.Fill(dsAccess, "db1")
                            conSql.Close()
                            Fill_Grid()
                            Me.Cursor = Cursors.Default
                            df.Dispose()

                        Catch sqlEx As Exception When Err.Number = 53 Or Err.Number = 5
                            Me.Cursor = Cursors.Default
                            df.Dispose()
                            MsgBox(Err.Description.ToString)
                            Exit Sub
                        Catch ex As Exception
                            Me.Cursor = Cursors.Default
                            df.Dispose()
                            MsgBox(ex.Message.ToString)
                            Exit Sub
                        Finally
                            conSql.Dispose()
                        End Try
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The only place that sets strAplPath and strFileNm, which the button handler and the XML
    ''' helpers rely on. A Debug.txt file in the startup folder turns on a message box at each step.
    ''' Without a saved AccessCtrl.xml nothing is loaded and only the progress form is closed.
    ''' </summary>
    Private Sub rbtAccess_Click(sender As System.Object, e As System.EventArgs) Handles rbtAccess.Click

        Try
            strAplPath = Application.StartupPath & "\"
            strFileNm = "AccessCtrl.xml"
            df = New MyProgress
            df.show_data("Please Wait ...Processing")

            Me.Cursor = Cursors.Hand
            If File.Exists(strAplPath & "Debug.txt") Then
                MsgBox(strFileNm)
            End If
            If File.Exists(strAplPath + strFileNm) Then
                Call Read_Import_Info(strAplPath + strFileNm)
                strDest = strAplPath + strDatabase
                strSource = txtFileNm.Text
                ' strLog is the lock-file name derived from the copy's path by swapping the .mdb
                ' extension for .ldb.
                strLog = strDest.Replace(".mdb", ".ldb")
                If File.Exists(strDest) Then
                    File.Delete(strDest)
                End If
                If File.Exists(strAplPath & "Debug.txt") Then
                    MsgBox("File copy begin")

                End If
                ' The saved source path is copied into the startup folder under strDatabase,
                ' replacing the older copy that was just deleted.
                Microsoft.VisualBasic.FileCopy(strSource, strDest)
                If File.Exists(strAplPath & "Debug.txt") Then
                    MsgBox("File copy end")
                End If

                If My.Computer.FileSystem.FileExists(txtFileNm.Text.Trim) Then
                    If File.Exists(strAplPath & "Debug.txt") Then
                        MsgBox("File Exist")
                    End If

                    StrConAcs = String.Empty
                    Dim strAccessVal As String
                    Dim intRec As Integer
                    If File.Exists(strAplPath & "Record.xml") Then
                        intRec = Read_Import_Recinfo(strAplPath + "Record.xml")
                        strAccessVal = intRec.ToString()
                    Else
                        strAccessVal = "0"
                    End If
                    strAccessPwd = "ACCESS_DB_PASSWORD"
                    StrConAcs = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
                   & strAplPath & strDatabase & " ;Jet OLEDB:Database Password=" & strAccessPwd & ";"
                    conAces.ConnectionString = StrConAcs
                    If File.Exists(strAplPath & "Debug.txt") Then
                        MsgBox("Before Connection")
                    End If

                    conAces.Open()
                    If File.Exists(strAplPath & "Debug.txt") Then
                        MsgBox("Connection Open")
                    End If
                    sqlStr = "SELECT EventID,CardNo,EventTime FROM TEvent where EventID > " & strAccessVal.ToString
                    da = New OleDb.OleDbDataAdapter(sqlStr, conAces)
                    If File.Exists(strAplPath & "Debug.txt") Then
                        MsgBox("start Ds")

                    End If

                    dsAccess = New DataSet
                    da.Fill(dsAccess, "db1")
                    If File.Exists(strAplPath & "Debug.txt") Then
                        intRec = dsAccess.Tables(0).Rows.Count
                        MsgBox(intRec.ToString & "Fill Ds")
                    End If

                    conAces.Close()
                    Fill_Grid()
                    If File.Exists(strAplPath & "Debug.txt") Then
                        MsgBox("Worker")
                    End If

                    Me.Cursor = Cursors.Default
                    df.Dispose()
                Else
                    If File.Exists(strAplPath & "Debug.txt") Then
                        MsgBox("File not Exist")
                    End If
                    Me.Cursor = Cursors.Default
                    df.Dispose()
                    MessageBox.Show("DataBase File not Find.", "Pls check the File Name.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            Else
                Me.Cursor = Cursors.Default
                df.Dispose()
            End If

        Catch ex As Exception
            conAces.Close()
            Me.Cursor = Cursors.Default
            df.Dispose()
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebinds the grid to table 0 and sets its columns and look; blnLoad stays True meanwhile so
    ''' CellEnter does not change the search column during binding.
    ''' </summary>
    Private Sub Fill_Grid()
        Try
            blnLoad = True
            ' Clearing DataSource first makes the grid drop its old columns before binding to the
            ' new table.
            dgv_disp.DataSource = Nothing
            dgv_disp.DataSource = dsAccess.Tables(0)
            ' CustomGridView's CreateTextBox sets up each fetched column by name with a header
            ' caption and width.
            dgv_disp.CreateTextBox("EventID", "Event ID", 110, True, True)
            dgv_disp.CreateTextBox("CardNo", "Card No", 110, True, True)
            dgv_disp.CreateTextBox("EventTime", "Event Time", 130, True, True)

            dgv_disp.AllowUserToAddRows = False
            dgv_disp.MultiSelect = False
            dgv_disp.DefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular)
            dgv_disp.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

            ' The height of 25 is set while resizing is enabled, then resizing is disabled so the
            ' user cannot drag the header height.
            dgv_disp.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing

            dgv_disp.ColumnHeadersHeight = 25
            dgv_disp.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub



    ''' <summary>
    ''' True only inside Fill_Grid; CellEnter checks it to skip the cell changes that binding
    ''' raises.
    ''' </summary>
    Dim blnLoad As Boolean = False


    ''' <summary>
    ''' Records which column the search applies to and names it in the search label.
    ''' </summary>
    Private Sub dgvDisp_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_disp.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_disp.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search On " & dgv_disp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Typing in the grid feeds the search box: Tab, Escape and Enter are ignored, Backspace drops
    ''' the last character (e.g. "12" becomes "1"), and any other key is appended. Only columns 0
    ''' and 1, EventID and CardNo, take part; EventTime at index 2 does not.
    ''' </summary>
    Private Sub dgv_disp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_disp.KeyPress

        Try
            If dgv_disp.CurrentCell Is Nothing Then Exit Sub
            If dgv_disp.CurrentCell.ColumnIndex > 1 Then Exit Sub
            Dim StrLentext As Integer = txt_Search.Text.Length
            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then
                Exit Sub
            End If
            If e.KeyChar = Chr(Keys.Enter) Then
                Exit Sub
            End If
            If e.KeyChar = Chr(Keys.Back) Then
                If StrLentext > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, StrLentext - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text + e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only arrow keys are passed on to GridCol_TextSerch; other keys just edit the text.
    ''' </summary>
    Private Sub txt_Search_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then Exit Sub
            GridCol_TextSerch(sender, dgv_disp, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters table 0's default view by prefix on the recorded column, converting values to
    ''' strings so the numeric EventID can be matched too.
    ''' </summary>
    Private Sub txt_Search_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If dsAccess Is Nothing Then Exit Sub
            ' With no rows there is no current cell, so the previous column index is reused.
            If dgv_disp.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgv_disp.RowCount - 1 = 0 Then

                vCurCelId = dgv_disp.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgv_disp.CurrentCell.ColumnIndex
            End If
            ' Columns past index 1 are not searched, matching the limit in the KeyPress handler.
            If vCurCelId > 1 Then Exit Sub
            If dsAccess.Tables(0).Rows.Count <= 0 Then Exit Sub
            If txt_Search.Text.Trim.Length > 0 Then
                ' Single quotes become spaces so they cannot end the quoted pattern; the text is
                ' passed through EscapeLikeText and followed by %, giving a starts-with match on
                ' the column's string form.
                dsAccess.Tables(0).DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'"
            Else
                dsAccess.Tables(0).DefaultView.RowFilter = ""
            End If
            ' When the filter leaves no rows there is no cell to select, so focus goes back to the
            ' search box.
            If dgv_disp.RowCount - 1 < 0 Then
                txt_Search.Focus()
                Exit Sub
            End If
            ' The first remaining row is selected in the searched column, so the caret column
            ' stays where the user was typing.
            dgv_disp.CurrentCell = dgv_disp.Item(vCurCelId, 0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


End Class
