' Provides shared WinForms helpers: prefix search of a bound grid, routing of grid key presses
' into a search box, input checks that show a message and refocus the control, and builders for
' random-named bulk tables. The table builders write the chosen name into the module-level
' strstaticTable, which later code reads, so a second build replaces the name from the first.
' Other helpers format the current time, map Caption and MessageBoxMessage values to UI text, turn
' typed collections into DataTables by reflection, and show exception details. Errors are caught
' inside most methods and shown as a message box instead of being rethrown.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports BCLWorkforce.ClsMain.Temp
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Management

Partial Module ModGeneral

    ''' <summary>
    ''' Filters Dt_Datatable on a prefix match of the search text in the chosen column and rebinds
    ''' the grid to the result. For example, field "Employee Code" and text "O'Ne" give the filter "
    ''' Convert([Employee Code],'System.String') Like 'O Ne%'". Converting to string lets numeric
    ''' columns be matched by prefix too. The RowFilter stays set on Dt_Datatable's DefaultView
    ''' after the call.
    ''' </summary>
    Public Sub Search_Master_TextChanged(ByVal Dt_Datatable As DataTable, ByVal dgv_GridName As DataGridView, ByVal strFieldNm As String, ByVal txt_Search As TextBox, Optional ByVal Dt_DatatableCopy As DataTable = Nothing)
        Try

            Dim dt_tempdate As New DataTable

            If dgv_GridName.RowCount > 0 Then
                ' With rows present and a current cell of no column (-1), the search is skipped
                ' completely.
                If dgv_GridName.CurrentCell IsNot Nothing AndAlso dgv_GridName.CurrentCell.ColumnIndex = -1 Then Exit Sub
            End If

            Dim iCurrentCellIndex As Integer
            iCurrentCellIndex = 1
            ' An empty grid, or one with no current cell, has none to read, so column 1 is used.
            If dgv_GridName.RowCount - 1 < 0 OrElse dgv_GridName.CurrentCell Is Nothing Then
                iCurrentCellIndex = 1
            ElseIf dgv_GridName.RowCount - 1 = 0 Then
                iCurrentCellIndex = dgv_GridName.CurrentCell.ColumnIndex
            Else
                iCurrentCellIndex = dgv_GridName.CurrentCell.ColumnIndex
            End If
            ' A grid with a current cell is searched on that cell's column, so a column entered
            ' in another grid of the form (strFieldNm is shared by every grid) is not used.
            If dgv_GridName.CurrentCell IsNot Nothing Then strFieldNm = dgv_GridName.Columns(dgv_GridName.CurrentCell.ColumnIndex).Name

            ' Column 0 is never the search column. The search moves to column 1 and the "Employee
            ' Code" field, so that column must exist in the source table.
            If iCurrentCellIndex = 0 Then
                iCurrentCellIndex = 1
                strFieldNm = "Employee Code"
            End If

            ' A quote in the text is turned into a space so it cannot end the filter's string
            ' literal. Blank or all-space text binds a full copy of the table, which clears an
            ' earlier filter from the grid.
            If txt_Search.Text.Trim().Length > 0 Then
                Dt_Datatable.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim(), "'", " ")) & "%'  "
                ' ToTable gives the grid its own table, so later edits in the grid do not reach
                ' Dt_Datatable's rows.
                dt_tempdate = Dt_Datatable.DefaultView.ToTable()
                dt_tempdate.AcceptChanges()
            Else
                dt_tempdate = Dt_Datatable.Copy
            End If
            dgv_GridName.DataSource = dt_tempdate
            dgv_GridName.RefreshEdit()
            dgv_GridName.Refresh()
            ' An empty result leaves no cell to select, so the method stops before reading row 0.
            If dgv_GridName.RowCount - 1 < 0 Then
                Exit Sub
            End If

            ' Selects the first row of the searched column so the next search keeps using the same
            ' column.
            dgv_GridName.CurrentCell = dgv_GridName.Item(iCurrentCellIndex, 0)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Wraps each of [, ], * and % in brackets so the DataView LIKE operator reads it as a literal
    ''' character. For example, "50%" becomes "50[%]", and the search then adds a trailing % to get
    ''' "50[%]%". Other characters, including _, pass through unchanged.
    ''' </summary>
    Public Function EscapeLikeText(ByVal strText As String) As String
        Dim sb As New StringBuilder()
        For Each c As Char In strText
            If c = "["c OrElse c = "]"c OrElse c = "*"c OrElse c = "%"c Then
                sb.Append("[").Append(c).Append("]")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Passes a key pressed in a grid on to the search box, so typing over the grid edits the
    ''' search text. Tab (9), Escape (27) and Enter (13) are ignored. Backspace (8) removes the last
    ''' character, and any other key is appended.
    ''' </summary>
    Public Sub Data_Grid_KeyPress(ByVal txt_Search As TextBox, ByVal KeyChar As String)
        Try
            Dim lLen As Integer
            lLen = txt_Search.Text.Length
            If (KeyChar = Chr(9)) Or (KeyChar = Chr(27)) Then
                Exit Sub
            End If

            If (KeyChar = Chr(13)) Then
                Exit Sub
            End If

            If (KeyChar = Chr(8)) Then
                If lLen > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, (lLen - 1))
                End If

                Exit Sub
            End If

            txt_Search.Text = txt_Search.Text + KeyChar

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Measures the text after trimming outer spaces, so padding does not count toward the limit.
    ''' With length 10, "  abcdefghijk " trims to 11 characters, which shows ErrorMessage, focuses
    ''' the control and returns False.
    ''' </summary>
    Public Function CheckLength(ByVal ctl As Control, ByVal length As Integer, ByVal ErrorMessage As String) As Boolean
        If Microsoft.VisualBasic.Trim(ctl.Text).Length > length Then
            MessageBox.Show(ErrorMessage, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ctl.Focus()
            Return False
        End If
        Return True
    End Function

    Public Function ValidateEmail(ByVal ctl As Control, ByVal ErrorMessage As String) As Boolean
        Dim strPattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim regEx As New System.Text.RegularExpressions.Regex(strPattern)

        If ctl.Text.Length = 0 Then
            MessageBox.Show(ErrorMessage, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ctl.Focus()
            Return False
        End If

        If regEx.IsMatch(ctl.Text) Then
            Return True
        End If

        MessageBox.Show("Please Enter Valid Email Address", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ctl.Focus()
        Return False
    End Function

    Public Function ValidateWebsiteUrlAddress(ByVal ctl As Control, Optional ByVal ErrorMessage As String = "") As Boolean
        Dim regx As String = "^((https?|ftp)://|(www|ftp)\.)([\w+?\.\w+])+([a-zA-Z0-9\~\!\@\#\$\%\^\&amp;\*\(\)_\-\=\+\\\/\?\.\:\;\'\,]*)?$"
        Dim regEx As New Regex(regx, RegexOptions.IgnoreCase)

        If regEx.IsMatch(ctl.Text) Then
            Return True
        End If

        MessageBox.Show("Please Enter Valid Website URL Address", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ctl.Focus()
        Return False
    End Function

    ''' <summary>
    ''' Draws a random name, makes an empty one-column alw_id table under that name, and bulk-loads
    ''' DataTable into it. The name is kept in strstaticTable. Database type is compared in upper
    ''' case. "SQL" and "ACCESS" have their own branches, and any other value takes the Oracle
    ''' branch.
    ''' </summary>
    Public Sub CreateStaticBulk_AlwTable(ByRef DataTable As DataTable, Optional ByVal strDbtype As String = "SQL")
        Dim strTemp As String
        Dim I As Integer
        Dim strQry As Object

        Try
            strTemp = ""
            I = 1
            ' Randomize reseeds from the system timer before each of the 1000 draws, and only the
            ' last draw is kept. Rnd is in [0,1), so the formatted number runs from 1 to 1001. For
            ' example, 0.4567 gives 457.7, which becomes "458" and the name
            ' "Emp_Selected_Random458".
            Do While I <= 1000
                Randomize()
                strTemp = Format(Rnd(I) * 1000 + 1, "0")
                I = I + 1
            Loop
            strstaticTable = "Emp_Selected_Random" & strTemp.ToString()

            If strDbtype.ToUpper = "SQL" Then
                ' Drop-if-exists and create run as one batch, so a leftover table with the same
                ' random name is replaced by an empty one before the insert.
                strQry = "if  exists (select * from sysobjects where name='" & strstaticTable & "')" _
                         & " begin  drop table " & strstaticTable _
                         & " end " _
                         & " begin create table " & strstaticTable & "(alw_id int)" _
                         & " end"

                Using objTemp As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDbtype)
                    ' A failed create is reported, and the sub then ends with no table name.
                    Try
                        objTemp.ExecuteQry(strQry, strDbtype)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                        strstaticTable = ""
                        Exit Sub
                    End Try
                End Using

                Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                    Dim intReturnValue As Integer
                    ' The SQL path names the target with the dbo. schema prefix, while the other
                    ' paths pass the bare name.
                    intReturnValue = objDevice.BulkRecordInsert(DataTable, "dbo." & strstaticTable & "", strDbtype)
                End Using
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                ' Access has no drop-if-exists, so existence is checked first. The drop and create
                ' statements are both run through DeleteBackup.
                If TableExist(strstaticTable, G_ConString, strDbtype) Then
                    strQry = "drop table " & strstaticTable & ""
                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                        objDevice.DeleteBackup(strQry, strDbtype)
                    End Using
                End If

                Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                    strQry = "create table " & strstaticTable & "(alw_id number)"
                    objDevice.DeleteBackup(strQry, strDbtype)
                End Using
                Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                    Dim intReturnValue As Integer
                    intReturnValue = objDevice.BulkRecordInsert(DataTable, strstaticTable, strDbtype)
                End Using

            Else
                ' Table creation for this branch is left to Create_StaticTableOracle, and only the
                ' name is passed in.
                Using objDevice As New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDbtype, 1)
                    objDevice.Create_StaticTableOracle(strstaticTable)
                End Using

                Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                    Dim intReturnValue As Integer
                    intReturnValue = objDevice.BulkRecordInsert(DataTable, "" & strstaticTable & "", strDbtype)
                End Using

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    'public Method To create BULK Table from Datatable with Randem Employee

    Public Sub CraeteStaticBulk_EmpTable(ByRef DataTable As DataTable, Optional ByVal strDbtype As String = "SQL", Optional ByVal tag As String = "TABLE", Optional ByVal tblNm As String = "Emp")
        Dim strTemp As String
        Dim I As Integer
        Dim strQry As Object

        Try
            ' "TABLE" builds a database table as in the alw_id version, but with an emp_id column.
            ' Any other tag stores the table's XML text in strstaticTable instead of a table name.
            If tag = "TABLE" Then


                strTemp = ""
                I = 1
                Do While I <= 1000
                    Randomize()
                    strTemp = Format(Rnd(I) * 1000 + 1, "0")
                    I = I + 1
                Loop
                strstaticTable = "Emp_Selected_Random" & strTemp.ToString()

                If strDbtype.ToUpper = "SQL" Then
                    strQry = "if  exists (select * from sysobjects where name='" & strstaticTable & "')" _
                             & " begin  drop table " & strstaticTable _
                             & " end " _
                             & " begin create table " & strstaticTable & "(emp_id int)" _
                             & " end"

                    Using objTemp As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDbtype)
                        Try
                            objTemp.ExecuteQry(strQry, strDbtype)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message.ToString)
                            strstaticTable = ""
                            Exit Sub
                        End Try
                    End Using

                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                        Dim intReturnValue As Integer
                        intReturnValue = objDevice.BulkRecordInsert(DataTable, "dbo." & strstaticTable & "", strDbtype)
                    End Using

                ElseIf strDbtype.ToUpper = "ACCESS" Then
                    If TableExist(strstaticTable, G_ConString, strDbtype) Then
                        strQry = "drop table " & strstaticTable & ""
                        Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                            objDevice.DeleteBackup(strQry, strDbtype)
                        End Using
                    End If

                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                        strQry = "create table " & strstaticTable & "(emp_id number)"
                        objDevice.DeleteBackup(strQry, strDbtype)
                    End Using
                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                        Dim intReturnValue As Integer
                        intReturnValue = objDevice.BulkRecordInsert(DataTable, strstaticTable, strDbtype)
                    End Using

                Else
                    Using objDevice As New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDbtype, 1)
                        objDevice.Create_StaticTableOracle(strstaticTable)
                    End Using
                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                        Dim intReturnValue As Integer
                        intReturnValue = objDevice.BulkRecordInsert(DataTable, "" & strstaticTable & "", strDbtype)
                    End Using

                End If
            Else

                strstaticTable = ""
                ' DataTable.WriteXml needs a table name to serialize, and that name becomes the
                ' element name of each row in the XML.
                DataTable.TableName = tblNm
                Using strWriter = New StringWriter()
                    DataTable.WriteXml(strWriter)
                    strstaticTable = strWriter.ToString
                End Using

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds intNo separate tables, each under a freshly drawn random name, and returns the names
    ''' in creation order. strstaticTable is left holding the last one. intNo of 0 or less returns
    ''' an empty list. Any exception shows a message and returns Nothing.
    ''' </summary>
    Public Function CraeteStaticBulk_EmpTable(ByRef DataTable As DataTable, ByVal intNo As Integer, Optional ByVal strDbtype As String = "SQL") As ArrayList
        Dim strTemp As String
        Dim I As Integer
        Dim strQry As Object
        Dim arrTableNm As ArrayList
        Dim J As Integer

        Try
            arrTableNm = New ArrayList
            strTemp = ""
            For J = 0 To intNo - 1
                For I = 1 To 1000
                    Randomize()
                    strTemp = Format(Rnd(I) * 1000 + 1, "0")
                Next

                strstaticTable = "Emp_Selected_Random" & strTemp.ToString()
                arrTableNm.Add(strstaticTable)
                ' The SQL branch passes the literal "SQL" to its helpers instead of strDbtype.
                If strDbtype.ToUpper = "SQL" Then
                    strQry = "if  exists (select * from sysobjects where name='" & strstaticTable & "')" _
                             & " begin  drop table " & strstaticTable _
                             & " end " _
                             & " begin create table " & strstaticTable & "(emp_id int)" _
                             & " end"

                    Using objTemp As New BCLWorkforce.BCLCreateDatabase(G_ConString, "SQL")
                        ' Unlike the single-table versions, a failed create is only reported. The
                        ' bulk insert and the remaining tables still go ahead, and the name stays
                        ' in the returned list.
                        Try
                            objTemp.ExecuteQry(strQry, "SQL")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message.ToString)
                        End Try
                    End Using

                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, "SQL")
                        Dim intReturnValue As Integer
                        intReturnValue = objDevice.BulkRecordInsert(DataTable, "dbo." & strstaticTable & "", "SQL")
                    End Using

                ElseIf strDbtype.ToUpper = "ACCESS" Then
                    If TableExist(strstaticTable, G_ConString, strDbtype) Then
                        strQry = "drop table " & strstaticTable & ""
                        Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                            objDevice.DeleteBackup(strQry, strDbtype)
                        End Using
                    End If

                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                        strQry = "create table " & strstaticTable & "(emp_id number)"
                        objDevice.DeleteBackup(strQry, strDbtype)
                    End Using
                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                        Dim intReturnValue As Integer
                        intReturnValue = objDevice.BulkRecordInsert(DataTable, strstaticTable, strDbtype)
                    End Using

                Else
                    Using objDevice As New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDbtype, 1)
                        objDevice.Create_StaticTableOracle(strstaticTable)
                    End Using
                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
                        Dim intReturnValue As Integer
                        intReturnValue = objDevice.BulkRecordInsert(DataTable, "" & strstaticTable & "", strDbtype)
                    End Using

                End If
            Next
            Return arrTableNm
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Parses strDate with a format provider whose short date pattern is strFormat and whose date
    ''' separator is "/", so strFormat decides the order of day, month and year. Text that does not
    ''' parse throws FormatException to the caller, since there is no handler here.
    ''' </summary>
    Public Function stringToDate(ByVal strDate As String, ByVal strFormat As String) As Date
        Dim iDateFormat As New DateTimeFormatInfo()
        iDateFormat.ShortDatePattern = strFormat
        iDateFormat.DateSeparator = "/"
        Return Convert.ToDateTime(strDate, iDateFormat)
    End Function

    Public Function GetISODateTime() As String
        ' Any error is swallowed, and the function then returns Nothing.
        Try
            Dim isodt As String = String.Empty
            ' Parts are not zero-padded. Month 3, day 7, 9:05:03 becomes "-3-7 9:5:3". Now is
            ' read once for all parts.
            Dim dtNow As Date = Now
            isodt = dtNow.Year.ToString + "-" + dtNow.Month.ToString + "-" + dtNow.Day.ToString + " " + dtNow.Hour.ToString + ":" + dtNow.Minute.ToString + ":" + dtNow.Second.ToString
            Return isodt
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Close maps to "Exit". A value not listed returns Nothing.
    ''' </summary>
    Public Function GetCaption(ByVal Caption As Caption) As String
        Select Case Caption
            Case m_Variable.Caption.Save
                Return "Save"
            Case m_Variable.Caption.Update
                Return "Update"
            Case m_Variable.Caption.Delete
                Return "Delete"
            Case m_Variable.Caption.Require
                Return "Require"
            Case m_Variable.Caption.Close
                Return "Exit"
        End Select
    End Function

    ''' <summary>
    ''' Returns the question text for a confirmation prompt. A value not listed returns Nothing.
    ''' </summary>
    Public Function ConfirmationMessage(ByVal Message As MessageBoxMessage) As String
        Select Case Message
            Case m_Variable.MessageBoxMessage.Save
                Return "Do you want to save record ?"
            Case m_Variable.MessageBoxMessage.Update
                Return "Do you want to update record ?"
            Case m_Variable.MessageBoxMessage.Delete
                Return "Are you sure you want to delete selected record ?"
            Case m_Variable.MessageBoxMessage.Close
                Return "Are you sure to close ?"
        End Select
    End Function

    ''' <summary>
    ''' Close has no result text to show. A value not listed returns Nothing.
    ''' </summary>
    Public Function ResultMessage(ByVal Message As MessageBoxMessage) As String
        Select Case Message
            Case m_Variable.MessageBoxMessage.Save
                Return "Record successfully saved !"
            Case m_Variable.MessageBoxMessage.Update
                Return "Record successfully updated !"
            Case m_Variable.MessageBoxMessage.Delete
                Return "Record successfully deleted !"
            Case m_Variable.MessageBoxMessage.Close
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Names the table so it can be told apart from others, for example when it is serialized to
    ''' XML.
    ''' </summary>
    Public Function ToDataTable(Of T)(ByVal collection As IEnumerable(Of T), ByVal tableName As String) As DataTable
        Dim dt As DataTable = ToDataTable(Of T)(collection)
        dt.TableName = tableName
        Return dt
    End Function

    ''' <summary>
    ''' Builds one column per public property of T and one row per item, reading each value through
    ''' reflection.
    ''' </summary>
    Public Function ToDataTable(Of T)(ByVal collection As IEnumerable(Of T)) As DataTable
        Dim tb As New DataTable()
        Dim pt As Reflection.PropertyInfo() = GetType(T).GetProperties()

        For Each p As Reflection.PropertyInfo In pt
            ' Columns follow the order GetType(T).GetProperties returns. A Nullable(Of T)
            ' property type is added as its underlying type, with nulls stored as DBNull.
            tb.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
        Next

        ' An empty collection gives a table with columns but no rows.
        For Each item As T In collection
            Dim row As DataRow = tb.NewRow()
            row.BeginEdit()

            For Each p As Reflection.PropertyInfo In pt
                row(p.Name) = If(p.GetValue(item, Nothing), DBNull.Value)
            Next

            row.EndEdit()
            tb.Rows.Add(row)
        Next

        Return tb
    End Function

    ''' <summary>
    ''' Joins the exception message, stack trace and source into one dialog text.
    ''' </summary>
    Public Sub ShowErrorMessage(ByVal ex As Exception)
        Dim msg As String
        msg = "Application Error Exception Message : " + ex.Message.ToString + " StackTrace : " + ex.StackTrace.ToString() + " Data : " + ex.Message.ToString() + "' Source : " + ex.Source.ToString() + ""
        MsgBox(msg)
    End Sub
End Module
