' Builds a connection string in G_ConString for Access, SQL Server or Oracle from module-level
' settings and test-opens it, showing frmDdConfig and then frmLogin when a SQL Server or Oracle
' connection fails. The image routines, Drop_Table and CheckDatabaseConnection all read or
' overwrite G_ConString, so a check must run before them for the string to match the selected
' database. After the configuration dialog closes, blnDbAppled decides the next step: if it is
' still False the application exits, otherwise the check runs again. Table, record and field
' checks open their own connections from a passed string.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Timers.Timer
Imports System.IO
Imports System.Net.Dns
Imports System.Data.SqlClient
Imports System.DateTime
Imports System.ComponentModel
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.Office.Interop
Imports BCLWorkforce
Imports Oracle.DataAccess
Imports Oracle.DataAccess.Client
Imports NotificationWindow
Imports System.ServiceProcess
Imports System.Data.Common
Partial Module ModMain
    ''' <summary>
    ''' Builds an OLE DB string with no Provider part and returns True only if Open succeeds; any
    ''' exception yields False, with no message shown.
    ''' </summary>
    Public Function CheckDatabaseConnection() As Boolean
        G_ConString = "Data Source=" & G_strServerNm & ";Initial Catalog=" & G_strDatabaseNm & ";;Persist Security Info=False;User ID=" & G_strDbUserNm & ";;Password=" & G_strDbPassword & ";"
        Dim cnn As OleDbConnection = New OleDbConnection(G_ConString)
        Try
            cnn.Open()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function CheckSqlDatabaseConnection() As Boolean
        ' Access is chosen when G_strDbServer is "ACCESS" in any case or is empty. G_strDbPassword
        ' is replaced before the Jet string is built, so a password set elsewhere is not used
        ' here. For example, a path of C:\Data and a name of Pay open C:\Data\Pay.mdb.
        If UCase(G_strDbServer) = "ACCESS" Or G_strDbServer = String.Empty Then
            G_strDbPassword = "admin"
            G_ConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & G_strDbPath & "\" & strGlobalDbName & ".mdb;Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=" & G_strDbPassword & ";"
            Using cnn As OleDbConnection = New OleDbConnection(G_ConString)
                Try
                    cnn.Open()
                    Return True
                Catch ex As OleDbException
                    ' Only OleDbException is caught here; the dialog is shown once and False is
                    ' returned without retrying, while other exceptions reach the caller.
                    MessageBox.Show("Sorry...! Could not connect to Database path", "Try Again", MessageBoxButtons.OK)
                    Dim frm As New frmDdConfig(False)
                    frm.ShowDialog()
                    Return False
                Finally

                End Try
            End Using
        ElseIf UCase(G_strDbServer) = "SQL" Then
            ' An instance name of "NO" in any case means the server name is used alone; otherwise
            ' server and instance are joined, so HOST1 and SQLEXPRESS give
            ' server=HOST1\SQLEXPRESS.
            If G_strInstanceNm.ToUpper <> "NO" Then
                ' WINDOWS in any case selects a trusted connection; any other mode sends
                ' G_strDbUserNm and G_strDbPassword.
                If G_strAuthMode.ToUpper = "WINDOWS" Then
                    G_ConString = "server=" & G_strServerNm.ToString & "\" & G_strInstanceNm.ToString & ";Trusted_Connection=true;Initial Catalog=" & G_strDatabaseNm & ";"
                Else
                    G_ConString = "server=" & G_strServerNm & "\" & G_strInstanceNm.ToString.ToString & ";Initial Catalog=" & G_strDatabaseNm & ";User ID=" & G_strDbUserNm & ";Password=" & G_strDbPassword & ";Integrated Security=false;"
                End If
            Else
                If G_strAuthMode.ToUpper = "WINDOWS" Then
                    G_ConString = "server=" & G_strServerNm & ";Trusted_Connection=true;Initial Catalog=" & G_strDatabaseNm & ";"
                Else
                    G_ConString = "server=" & G_strServerNm & ";Initial Catalog=" & G_strDatabaseNm & ";User ID=" & G_strDbUserNm & ";Password=" & G_strDbPassword & ";Integrated Security=false;"
                End If
            End If
        Else
            ' Every other server value is treated as Oracle, and True is returned whatever
            ' CheckOracleConnection returns.
            CheckOracleConnection()
            Return True
        End If
        ' Only the SQL Server branch reaches this point, with G_ConString already rebuilt.
        Dim cnn1 As SqlConnection = New SqlConnection(G_ConString)
        Try
            cnn1.Open()
            ' Assigning the function name sets the result; if Open throws, the result stays False.
            CheckSqlDatabaseConnection = True
            cnn1.Close()
        Catch pex As Exception When Err.Number = 53 Or Err.Number = 5
            blnDbAppled = False
            MessageBox.Show("A network-related or instance-specific error occurred while establishing a connection to SQL Server", "Sql Server was not found or was not accessible", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim frm As New frmDdConfig(False)
            frm.ShowDialog()
            If blnDbAppled = False Then
                Application.Exit()
            Else
                ' The recursive call rebuilds G_ConString from the settings as they stand after
                ' the dialog; on success the login form is shown modally.
                If CheckSqlDatabaseConnection() Then
                    Dim AplPath As String = G_AplPath
                    frmLogin.ShowDialog()
                End If
            End If
        End Try
    End Function
    Public Function CheckOracleConnection() As Boolean
        ' The host, port and instance are placed in a TCP descriptor with the instance used as
        ' SERVICE_NAME, so G_strInstanceNm must hold the Oracle service name.
        G_ConString = "Data Source=(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & G_strServerNm & ")(PORT=" & strOracle_Port & ")))(CONNECT_DATA=(SERVER=DEDICATED)(SERVICE_NAME=" & G_strInstanceNm & ")));User Id=" & G_strDbUserNm & ";Password=" & G_strDbPassword & ";"
        Using cnn As OracleConnection = New OracleConnection(G_ConString)
            Try
                cnn.Open()
                cnn.GetSessionInfo()
                cnn.GetSessionInfo()
                ' The date format is set on the thread's globalization copy and applied both to
                ' this session and to the thread, so later Oracle date text on this thread uses
                ' day-month-year with 24-hour time.
                oraglob = OracleGlobalization.GetThreadInfo()
                oraglob.DateFormat = "dd-mm-yyyy hh24:mi:ss"
                cnn.SetSessionInfo(oraglob)
                OracleGlobalization.SetThreadInfo(oraglob)
                Return True
            Catch exOracle As OracleException
                blnDbAppled = False

                ' Each message is matched as a whole after trimming and upper-casing; any change
                ' in the wording falls through to the last branch, which shows the raw message.
                If exOracle.Message.Trim.ToUpper = "ORA-1017: invalid username/password; logon denied".ToUpper Then
                    MessageBox.Show("Sorry...! Database not found...", "Database Not Created ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ElseIf exOracle.Message.Trim.ToUpper = "ORA-12545: Connect failed because target host or object does not exist".ToUpper Then
                    MessageBox.Show("Sorry...! Could Connect not to server...", "Network related issue ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ElseIf exOracle.Message.Trim.ToUpper = "ORA-12541: TNS:no listener".ToUpper Then
                    MessageBox.Show("Please start service OracleXETNSListener...", "Server Service Stopped ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ElseIf exOracle.Message.Trim.ToUpper = "ORA-12514: TNS:listener does not currently know of service requested in connect descriptor".ToUpper Then
                    MessageBox.Show("Please start service OracleServiceXE...", "Server Service Stopped ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show(exOracle.Message.ToString)
                End If
                ' The retry flow is the same as for SQL Server: exit if blnDbAppled stays False,
                ' otherwise recheck and show login. The function still returns False after a
                ' successful retry.
                Dim frm As New frmDdConfig(False)
                frm.ShowDialog()
                If blnDbAppled = False Then
                    Application.Exit()
                Else

                    If CheckOracleConnection() Then
                        Dim AplPath As String = G_AplPath
                        frmLogin.ShowDialog()
                    End If
                End If
                Return False
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
                Return False
            Finally
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Image Read and Save in datebase
    ''' </summary> 
    Public Sub Save_Image(ByVal imgpath As String, ByVal vEmpId As Integer, ByVal vImgType As String, ByVal strremarks As String, Optional strDbtype As String = "SQL")
        ' A failed file read returns Nothing after ReadImageFile has already shown its message, so
        ' the method ends without a second message.
        Try
            ' Get the File Image Into Byte
            Dim Image() As Byte
            Image = ReadImageFile(imgpath)
            If Image Is Nothing Then
                Return
            End If
            ' The remarks argument is overwritten with the image type, so the caller's remarks
            ' value never reaches AddImage.
            strremarks = vImgType
            Using bcl As New BCLCommonMaster(G_ConString, "A", strDbtype, 1)
                ' A False result from AddImage is turned into an exception so it reaches the same
                ' message box as other failures.
                If bcl.AddImage(vEmpId, Image, vImgType, strremarks, strDbtype) = False Then
                    Throw New Exception("Insert Image Failed")
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns Nothing when no row matches or when any step fails; the failure text is shown in a
    ''' message box.
    ''' </summary>
    Public Function Fill_Image(ByVal tag_type As String, ByVal emp_id As Integer, Optional strDbtype As String = "SQL") As Image
        Try
            'Here we are calling Common Master Function.
            Using bcl As New BCLCommonMaster(G_ConString, "", strDbtype, 1)
                ' GetImage is called twice, once to count rows and once to read the first column
                ' of the first row, which must hold the image bytes.
                If bcl.GetImage(emp_id, tag_type, strDbtype).Tables("Image").Rows.Count > 0 Then
                    Dim Temp As Byte() = DirectCast(bcl.GetImage(emp_id, tag_type, strDbtype).Tables("Image").Rows(0)(0), Byte())

                    ' MemoryStream can be considered as a virtual Bin for Image,
                    ' directly manipulations of images are not possible
                    ' So, Images needs to be first converted to Byte and then written 
                    ' to virtual bin ie. MemoryStream
                    Using ms As New MemoryStream(Temp, 0, Temp.Length)
                        ms.Write(Temp, 0, Temp.Length)
                        Return Image.FromStream(ms, True)
                        ' Finally, MemoryStream is converted to Image and returned
                    End Using
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the whole file as bytes, or Nothing after a message box if the file is missing,
    ''' unreadable or larger than an Integer can count, since CInt then overflows.
    ''' </summary>
    Public Function ReadImageFile(ByVal sPath As String) As Byte()
        Try
            ' Initialize Byte Array with a null value initially.
            Dim data As Byte() = Nothing

            ' Use FileInfo object to get file size.
            Dim fInfo As New FileInfo(sPath)
            ' The length is taken before the stream is opened, so the read size is fixed from this
            ' value.
            Dim numBytes As Long = fInfo.Length

            ' Open FileStream to read file
            Dim fStream As New FileStream(sPath, FileMode.Open, FileAccess.Read)

            ' Use BinaryReader to read file stream into byte array.
            Dim br As New BinaryReader(fStream)

            ' When you use BinaryReader, you need to 
            ' supply number of bytes to read from file.
            ' In this case we want to read entire file. 
            ' So supplying total number of bytes.
            data = br.ReadBytes(CInt(numBytes))
            fStream.Flush()
            fStream.Dispose()
            Return data
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Only ACCESS is handled; any other database type falls through and returns False.
    ''' </summary>
    Public Function TableExist(ByVal tblName As String, ByVal cnnStr As String, Optional strDbType As String = "SQL") As Boolean
        Try
            Dim dt As DataTable = New DataTable()

            If strDbType.ToUpper = "ACCESS" Then
                Dim cnn As OleDbConnection = New OleDbConnection(cnnStr)
                cnn.Open()
                ' The restriction array has four slots for catalog, schema, table name and table
                ' type; filling only slot 2 limits the schema query to that table name.
                Dim strRes(3) As String
                strRes(2) = tblName
                dt = cnn.GetSchema("Tables", strRes)
                dt.Dispose()
                cnn.Close()
                cnn.Dispose()
                If dt.Rows.Count = 0 Then
                    Return False
                Else
                    Return True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Errors are not caught here, so a bad table name or clause reaches the caller. The where
    ''' clause must include its own WHERE keyword; for example Emp with "WHERE Id=5" gives Select
    ''' TOP 1 * from Emp WHERE Id=5.
    ''' </summary>
    Public Function RecordExist(ByVal tblName As String, ByVal cnnStr As String, Optional strDbType As String = "ACCESS", Optional ByVal strWhereClause As String = "") As Boolean
        Dim dt As DataTable = New DataTable()
        Dim sql As String
        If strDbType.ToUpper = "ACCESS" Then
            Dim cnn As OleDbConnection = New OleDbConnection(cnnStr)
            cnn.Open()
            sql = "Select TOP 1 * from " & tblName & " " & strWhereClause & ""
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(sql, cnn)
            da.Fill(dt)
            cnn.Close()
            cnn.Dispose()
        ElseIf strDbType.ToUpper = "SQL" Then
            Dim cnn As SqlConnection = New SqlConnection(cnnStr)
            cnn.Open()
            sql = "Select TOP 1 * from " & tblName & " " & strWhereClause & ""
            Dim da As SqlDataAdapter = New SqlDataAdapter(sql, cnn)
            da.Fill(dt)
            cnn.Close()
            cnn.Dispose()
        Else
            Dim cnn As OracleConnection = New OracleConnection(cnnStr)
            cnn.Open()
            sql = "Select TOP 1 * from " & tblName & " " & strWhereClause & ""
            Dim da1 As OracleDataAdapter = New OracleDataAdapter(sql, cnn)
            da1.Fill(dt)
            cnn.Close()
            cnn.Dispose()
        End If

        ' The result is True when at least one row came back.
        If dt.Rows.Count > 0 Then
            RecordExist = True
        Else
            RecordExist = False
        End If
        dt.Dispose()
    End Function
    ''' <summary>
    ''' Reads at most one row only to get the table's column layout; the columns are filled even
    ''' when the table is empty, so a missing field gives -1 from IndexOf.
    ''' </summary>
    Public Function FieldExist(ByVal tblName As String, ByVal fldName As String, ByVal cnnStr As String) As Boolean
        Dim cnn As OleDbConnection = New OleDbConnection(cnnStr)
        cnn.Open()
        Dim dt As DataTable = New DataTable()
        Dim sql As String = "Select TOP 1 * from " & tblName & ""
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(sql, cnn)
        da.Fill(dt)
        Dim iFld As Integer = dt.Columns.IndexOf(fldName)
        If iFld = -1 Then
            FieldExist = False
        Else
            FieldExist = True
        End If
        dt.Dispose()
        cnn.Close()
        cnn.Dispose()
    End Function
    ''' <summary>
    ''' The loop runs 1000 times and reseeds from the timer on each pass, but only the last value is
    ''' kept.
    ''' </summary>
    Public Function Create_RandomTableName() As String
        Try
            Create_RandomTableName = ""

            Dim num As Integer
            Dim NewSecCode As String = ""
            num = 1

            Do Until num > 1000
                Randomize()
                ' Rnd returns a value from 0 up to but not including 1, so the scaled value lies
                ' from 1 up to 1001 and is rounded by the format; a draw of 0.4567 gives 457.7,
                ' then "458", then Emp_Selected_Random458.
                NewSecCode = Format((Rnd(num) * 1000) + 1, "0")
                num = num + 1
            Loop
            Create_RandomTableName = "Emp_Selected_Random" & NewSecCode.ToString
        Catch ex As Exception
            Create_RandomTableName = (Create_RandomTableName = "")
        End Try
    End Function
    ''' <summary>
    ''' Only ACCESS is handled, and the table is dropped only if TableExist finds it. True is
    ''' returned only after the drop runs; every other path returns False.
    ''' </summary>
    Public Function Drop_Table(ByVal strTableName As String, Optional strDbType As String = "ACCESS") As Boolean
        Try
            If strDbType.ToUpper = "ACCESS" Then
                If TableExist(strTableName, G_ConString, strDbType) = True Then
                    Using bcl As New BCLCreateDatabase(G_ConString, strDbType)
                        Try
                            Dim sql = "drop table " & strTableName & ""
                            bcl.ExecuteQry(sql, strDbType)
                            Return True
                        Catch ex As Exception
                            ' A failed drop is shown here and the method returns False; errors
                            ' from outside this block are rethrown with their message and original
                            ' inner exception.
                            MessageBox.Show(ex.Message.ToString)
                        End Try
                    End Using
                End If
            End If
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Module
