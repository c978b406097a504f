' Loads an employee spreadsheet into a grid and then imports its rows into the database. The file
' is copied into the startup folder and read through Excel automation: the first worksheet becomes
' Dt_Record, and dgvDisp shows it. btnOperation has two states, and its text is the state.
' "&Browse" leads to file selection and loading, and "&Import" sends Dt_Record to the database;
' Get_Record and the handler's catch block set it back to "&Browse". For the "SQL" database type,
' the import is a single BCLCommonMaster call whose returned tables decide the message and the
' grids. Other types go through a tmpImport table, and the counts are checked against
' intValid_Emp. Keys typed in dgvDisp build up txt_Search, and its text filters Dt_Record's
' default view on the column last entered.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports System.IO
Public Class frmImportEmp

#Region "Variable Declaration"

    Private objDevice As BCLWorkforce.BCLDevice
    Private strFilepath As String
    Private strFileNm As String
    ''' <summary>
    ''' Holds the COUNT_IMPORT result. Each row carries a "tag" and a "cnt" value, which fill
    ''' intTotImport and intTotEmpmst.
    ''' </summary>
    Private Ds_Record As DataSet
    ''' <summary>
    ''' Name of the dgvDisp column last entered. txt_Search_TextChanged puts it inside the row
    ''' filter expression as the column to match on.
    ''' </summary>
    Private strFieldNm As String
    Private strFieldNm1 As String
    ''' <summary>
    ''' Set by the constructor before the designer code runs and passed to every BCLWorkforce call.
    ''' The value "SQL" selects the single-call import, and any other value selects the tmpImport
    ''' path.
    ''' </summary>
    Private strDatabaseType As String
    ''' <summary>
    ''' Column index of the current dgvDisp cell, saved before the row filter changes so the cursor
    ''' can be put back in the same column afterwards.
    ''' </summary>
    Private vCurCelId As Integer
    ''' <summary>
    ''' Row count tagged "IMPORT" in the COUNT_IMPORT result; later reduced by the number of
    ''' duplicates found.
    ''' </summary>
    Private intTotImport As Integer
    ''' <summary>
    ''' Count from the COUNT_IMPORT rows not tagged "IMPORT". It serves both in the license check
    ''' and as the base subtracted from GetMaxEmpCount.
    ''' </summary>
    Private intTotEmpmst As Integer
    ''' <summary>
    ''' Central table of the form. READExcel and Get_Record fill it, the grid and the search filter
    ''' work on it, and after an SQL import it is replaced by the "IMPORT1" result table.
    ''' </summary>
    Private Dt_Record As DataTable
    ''' <summary>
    ''' Independent copy of the rows the SQL import rejected, kept for btn_Export. Until such an
    ''' import runs, it is the empty table created here.
    ''' </summary>
    Private Dt_FailedExport As New DataTable
    ''' <summary>
    ''' Win32 message for a left mouse press in a window's non-client area. Sent with HT_CAPTION, it
    ''' makes Windows treat the press as a press on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2

    ''' <summary>
    ''' Win32 SendMessage is declared with Int32 parameters. The form only uses it to post the
    ''' caption-drag message.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" _
       (ByVal hWnd As IntPtr, ByVal Msg As Int32, _
        ByVal wParam As Int32, ByVal lParam As Int32) As Int32

    ''' <summary>
    ''' Win32 call that releases mouse capture from the control that received the mouse-down, so the
    ''' window manager can take over the drag.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

#End Region

#Region "Function to convert CSV to data table"

    ' Reads a csv file into a data table
    Public Function csvToDatatable(ByVal filename As String, ByVal separator As String) As DataTable
        ' Any failure, such as a missing file or a duplicate header name, is shown through
        ' ShowErrorMessage, and the function then returns Nothing.
        Try
            Using csvReader As New IO.StreamReader(filename)
            Dim index As Long = 0

            ' The first line gives the column names. Values are split on the separator alone, and
            ' quote characters get no special treatment.
            Dim firstLine As String = csvReader.ReadLine

            Dim columnheaders As String() = firstLine.Split(separator)

            Dim dt As New DataTable

            For Each column In columnheaders
                ' Each header text becomes a column of the default String type. Two equal headers
                ' make Columns.Add throw, which ends the read through the catch.
                dt.Columns.Add(New DataColumn(column))
            Next

            ' Reading stops at end of file or at the first blank line, so any rows after a blank
            ' line are never loaded.
            While True
                Dim aRow As DataRow
                Dim line As String = csvReader.ReadLine

                ' VB evaluates both sides of Or. Comparing Nothing with String.Empty is True in VB
                ' string comparison, so the end of file does not raise an error here.
                If line Is Nothing Or line = String.Empty Then
                    Exit While
                End If

                aRow = dt.NewRow
                ' A line with more values than there are columns makes the ItemArray assignment
                ' throw. A line with fewer values leaves the remaining columns at their default.
                aRow.ItemArray = line.Split(separator)
                dt.Rows.Add(aRow)
            End While

            ' The result is set only inside the Using block. If an exception occurs, the function
            ' falls through and returns Nothing.
            csvToDatatable = dt
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try

    End Function

#End Region

#Region " Read Excel"
    ''' <summary>
    ''' Opens the workbook in a new Excel instance and reads every worksheet into its own DataTable.
    ''' Row 1 supplies the column names, and at most 33 columns are read. Reading of a sheet stops
    ''' at the first row whose first cell is empty, and Dt_Record is set to the table of the first
    ''' sheet. Errors are swallowed, and Excel is closed in both the success and the failure paths.
    ''' </summary>
    Public Sub READExcel(ByVal path As String)
        ' Declared outside Try so the catch block can still close the workbook and quit Excel when
        ' opening or reading fails.
        Dim MyExcel As Excel.Application = Nothing
        Dim objBook As Excel.Workbook = Nothing
        Dim ds1 As New DataSet
        Dim dt1 As New DataTable
        ' Reset first, so a failure anywhere below leaves an empty table, which Get_Record reports
        ' as "File Record Not Found".
        Dt_Record = New DataTable
        Try
            MyExcel = New Excel.ApplicationClass
            objBook = MyExcel.Workbooks.Open(path)
            Dim objSheet As Excel.Worksheet
            ' for separtae all sheets data in single dataset=ds1 for read multiple sheets
            For Each objSheet In objBook.Worksheets
                Dim rcount, ccount As Integer
                Dim dtinput As New DataTable
                ' Row and column counts come from the sheet's UsedRange. Cells are then read by
                ' absolute row and column number.
                rcount = objSheet.UsedRange.Rows.Count
                ccount = objSheet.UsedRange.Columns.Count
                Dim rowlimitstart As Integer = 0
                Dim r As Integer
                Dim strval As String
                rowlimitstart = 1
                ' for first row as a header means it will generate column names
                If ccount > 33 Then
                    ccount = 33
                End If
                For c = 1 To ccount
                    ' Text returns the cell as displayed on the sheet, so every value, dates
                    ' included, arrives as a formatted string. An empty header becomes a default
                    ' "ColumnN" name, and a repeated header makes Columns.Add throw.
                    strval = objSheet.Cells(1, c).Text
                    dtinput.Columns.Add(strval)
                    ' Once a header row exists, data starts at row 2. Rows are only read when the
                    ' sheet has at least one column.
                    rowlimitstart = 2
                Next
                For r = rowlimitstart To rcount
                    Dim drow As DataRow
                    drow = dtinput.NewRow
                    Dim cc As Integer
                    For cc = 1 To ccount
                        ' Cell index cc is 1-based in Excel, while the DataRow index cc - 1 is
                        ' 0-based.
                        drow(cc - 1) = objSheet.Cells(r, cc).Text
                    Next
                    dtinput.Rows.Add(drow)
                    Dim blnEmptyRow As Boolean = False
                    ' Rows added earlier already passed this check, so only the row just added can
                    ' be removed. Because each new row rescans all the rows before it, 100 data
                    ' rows cost about 5050 checks in total.
                    For x As Integer = dtinput.Rows.Count - 1 To 0 Step -1

                        Dim dr As DataRow = dtinput.Rows(x)
                        If dr.Item(0) Is Nothing Then
                            Dt_Record.Rows.Remove(dr)
                            blnEmptyRow = True
                            Exit For
                        End If
                        ' A row with an empty first cell is removed before the sheet is abandoned,
                        ' so it never reaches the grid.
                        If dr.Item(0).ToString() = "" Then
                            dtinput.Rows.Remove(dr)
                            blnEmptyRow = True
                            Exit For
                        End If
                    Next
                    ' stop reading the sheet at the first row without a value in the first column
                    If blnEmptyRow Then Exit For
                    ' Commits the added rows, so the table's rows no longer count as pending
                    ' additions.
                    dtinput.AcceptChanges()
                Next
                ' Tables added without a name get the default names "Table1", "Table2" and so on,
                ' in sheet order.
                ds1.Tables.Add(dtinput)
            Next
            ' Only the first sheet's table is kept. A workbook with three sheets builds Table1 to
            ' Table3, but only Table1 becomes Dt_Record.
            Dt_Record = ds1.Tables("Table1")
            ' Closing the workbook and quitting the application ends the Excel instance started at
            ' the top of this method.
            objBook.Close()
            MyExcel.Quit()
        Catch exex As Exception
            ' Setting Saved to True lets Close run without Excel asking to save changes. On
            ' one-line If syntax, both statements after Then depend on the test.
            If objBook IsNot Nothing Then objBook.Saved = True : objBook.Close()
            If MyExcel IsNot Nothing Then MyExcel.Quit()
        End Try
    End Sub

#End Region

#Region "Get Record"

    ''' <summary>
    ''' Loads the copied file into Dt_Record through READExcel. When no rows come back, it tells the
    ''' user and returns the button to the browse state. Otherwise it attaches the handlers that
    ''' draw the form border.
    ''' </summary>
    Private Sub Get_Record(ByVal strPath As String, ByVal strFilNm As String)
        Try

            Dt_Record = New DataTable
            ' Joins the folder and the file name with a backslash to get the workbook path for
            ' READExcel.
            READExcel(strPath & "\" & strFilNm)
            If Dt_Record.Rows.Count = 0 Then
                MessageBox.Show("File Record Not Found. Please Try Again", "Record Not Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Without this reset, the next click would take the Import branch with an empty
                ' table.
                btnOperation.Text = "&Browse"
                Exit Sub
            End If
            ' These handlers are added on every successful read. Any from an earlier read are
            ' removed first, so each paint or resize runs them once.
            RemoveHandler Me.Paint, AddressOf BorderPaint
            ' AddressOf Invalidate resolves to the private two-argument Invalidate below, because
            ' that overload matches the EventHandler signature of Resize.
            RemoveHandler Me.Resize, AddressOf Invalidate
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ' Exceptions here are shown as a plain message box. READExcel reports nothing itself,
            ' so its failures only surface as an empty table.
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

#End Region

#Region "Form Load Event"

    Private Sub frmImportEmp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            strFilepath = ""
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            ' Every file path in this form is built by appending a name directly to strFilepath,
            ' so the trailing backslash is required.
            strFilepath = Application.StartupPath & "\"

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

#End Region

#Region "Schema File Function"

    Private Sub Schema_File(ByVal strFilepath As String, ByVal strFileNm As String)
        Dim strData As String = "[Import_CSV.csv]" & vbCrLf
        strData += "ColNameHeader=True" & vbCrLf
        strData += "Format=CSVDelimited" & vbCrLf
        strData += "DateTimeFormat=dd/MM/yyyy" & vbCrLf
        strData += "Col2=Employee_Code Text Width 50" & vbCrLf
        strData += "Col3=Card_No Text Width 50" & vbCrLf
        strData += "Col4=Device_Code Long" & vbCrLf
        strData += "Col5=First_Name Text Width 50" & vbCrLf
        strData += "Col6=Last_Name Text Width 50" & vbCrLf
        strData += "Col7=Birth_Date DateTime" & vbCrLf
        strData += "Col8=Join_Date DateTime" & vbCrLf
        strData += "Col9=Employment_Type  Text Width 50" & vbCrLf
        strData += "Col10=Confirmation_Date DateTime" & vbCrLf
        strData += "Col11=Location Text Width 50" & vbCrLf
        strData += "Col12=Department Text Width 50" & vbCrLf
        strData += "Col13=Designation Text Width 50" & vbCrLf
        strData += "Col14=Grade Text Width 50" & vbCrLf
        strData += "Col14=Gender Text Width 10" & vbCrLf
        strData += "CharacterSet=OEM " 'schema.inI file Create
        If File.Exists(strFilepath & "Schema.ini") = True Then
            File.Delete(strFilepath & "Schema.ini")
        End If
        IOFunction.SaveTextToFile(strData, strFilepath & "Schema.ini", "")
    End Sub

#End Region

#Region "Browse Button Click Event"

    ''' <summary>
    ''' Handles both states of btnOperation. In the browse state it picks a file, copies it, loads
    ''' it and shows it. In the import state it requires 33 columns and then imports, using either
    ''' the SQL single call or the tmpImport sequence. Any exception puts the button back into the
    ''' browse state.
    ''' </summary>
    Private Sub btnOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperation.Click
        Try
            If btnOperation.Text = "&Browse" Then
                ' Forces a collection and waits for finalizers, so runtime wrappers for Excel
                ' objects from an earlier read are finalized before a new file is opened.
                GC.Collect()
                GC.WaitForPendingFinalizers()
                Dim OFile As New OpenFileDialog
                OFile.Title = "Open File Dialog"
                OFile.InitialDirectory = "C:\"
                ' FilterIndex is 1-based, so 2 opens the dialog on the *.xlsx filter. A .csv
                ' choice is still read through READExcel, since Excel opens it as a workbook.
                OFile.Filter = "Excel files (*.csv)|*.csv|Excel files(*.xlsx)|*.xlsx|Excel files(*.xlsm)|*.xlsm"
                OFile.FilterIndex = 2
                OFile.RestoreDirectory = True
                If OFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The button switches to the import state as soon as a file is chosen.
                    ' Get_Record switches it back if the file yields no rows.
                    btnOperation.Text = "&Import"
                    strFileNm = OFile.FileName
                    txtPath.Text = strFileNm
                    ' The file is worked on as a copy in the startup folder, unless it is already
                    ' there. File.Copy without overwrite throws if the target exists, so an earlier
                    ' copy with the same name is deleted first.
                    If Not String.Equals(Path.GetFullPath(strFileNm), Path.GetFullPath(strFilepath & Path.GetFileName(strFileNm)), StringComparison.OrdinalIgnoreCase) Then
                    If File.Exists(strFilepath & Path.GetFileName(strFileNm)) Then
                        File.Delete(strFilepath & Path.GetFileName(strFileNm))
                    End If
                    File.Copy(strFileNm, strFilepath & Path.GetFileName(strFileNm))
                    End If

                    ' Reads the copy in strFilepath, not the file the user picked.
                    Call Get_Record(strFilepath, Path.GetFileName(strFileNm))
                    Call Fill_Grid(Dt_Record)
                End If
            ElseIf btnOperation.Text = "&Import" Then
                Dim Ds_Import As New DataSet
                ' Exactly 33 columns are required. Since READExcel never keeps more than 33, this
                ' fails only when the sheet had fewer header columns.
                If Dt_Record.Columns.Count <> 33 Then
                    MessageBox.Show("Number of columns does not match with Template", "Import Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                '*** Sql Import 
                If strDatabaseType = "SQL" Then
                    ' The tag "IMPORT_EMPLOYEE" and intGlobalUserID go to the master object. The
                    ' Using block disposes it right after the call.
                    Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "IMPORT_EMPLOYEE", strDatabaseType, intGlobalUserID)
                        Ds_Import = objMaster.InsertFromTableReturn(Dt_Record, strDatabaseType)
                    End Using
                    ' The returned DataSet's shape carries the outcome. No tables means failure.
                    ' Three tables means "IMPORT2" holds an error text. Otherwise "IMPORT" holds
                    ' rejected rows and "IMPORT1" holds imported rows.
                    If Ds_Import.Tables.Count = 0 Then
                        MessageBox.Show("Import failed, Please verify employee data", "Process failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    If Ds_Import.Tables.Count = 3 Then
                        ' The message shown is the first cell of the first row of "IMPORT2".
                        Dim strErrorMsg As String = Ds_Import.Tables("IMPORT2").Rows(0).Item(0).ToString()
                        MessageBox.Show(strErrorMsg, "Process failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Dim Dt_Error As DataTable
                    Dim Dt_Result As DataTable
                    Dt_Error = New DataTable
                    Dt_Result = New DataTable
                    ' Rows in "IMPORT" are the ones shown as duplicates. When there are none, the
                    ' else branch reports full success.
                    Dt_Error = Ds_Import.Tables("IMPORT")
                    If Dt_Error.Rows.Count > 0 Then
                        MessageBox.Show("Import completed with Error", "Process completed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        For Each c As DataColumn In Dt_Error.Columns
                            ' Copies the rejected rows into a detached table with the same column
                            ' names, so the grid and the export do not depend on the DataSet
                            ' returned by the import.
                            Dt_Result.Columns.Add(New DataColumn(c.ToString))
                        Next
                        For Each r As DataRow In Dt_Error.Rows
                            Dim NewRow As DataRow = Dt_Result.NewRow
                            NewRow.ItemArray = r.ItemArray
                            Dt_Result.Rows.Add(NewRow)
                            Dt_Result.AcceptChanges()
                        Next
                        dgvDup.DataSource = Nothing
                        dgvDup.DataSource = Dt_Result
                        ' Dt_Record now holds only the imported rows, so the search box filters
                        ' those rows from here on.
                        Dt_Record = Ds_Import.Tables("IMPORT1")
                        dgvDisp.DataSource = Nothing
                        dgvDisp.DataSource = Dt_Record
                        Label2.Visible = True
                        Label3.Visible = True
                        ' The two labels report the split. For example, 48 rows in "IMPORT1" and 2
                        ' in "IMPORT" give "Imported: 48" and "Duplicate Record Found: 2".
                        Label2.Text = "Total Record successfully Imported: " & Dt_Record.Rows.Count
                        Label3.Text = "Total Duplicate Record Found: " & Dt_Result.Rows.Count
                        btnOperation.Enabled = False
                        ' The export button is made visible only in this error branch.
                        btn_Export.Visible = True
                        Dt_FailedExport = Nothing
                        ' Copy gives Dt_FailedExport its own rows, so rebinding dgvDup later
                        ' leaves the export data unchanged.
                        Dt_FailedExport = Dt_Result.Copy()
                        Dt_FailedExport.AcceptChanges()

                    Else
                        ' The count is taken from the sheet's rows before Dt_Record is replaced by
                        ' "IMPORT1" below.
                        MessageBox.Show("Total:" & Dt_Record.Rows.Count & " record imported successfully", "Import Completed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Dt_Record = Nothing
                        Dt_Record = Ds_Import.Tables("IMPORT1")
                        dgvDisp.DataSource = Nothing
                        dgvDisp.DataSource = Dt_Record
                        btnOperation.Enabled = False
                    End If
                    ' Ends the SQL branch, so an SQL import never reaches the tmpImport statements
                    ' below.
                    Exit Sub

                End If
                Dim SQL As String
                '*** Delete Duplicate Temp Table
                If TableExist("tmpImport", G_ConString, strDatabaseType) = True Then
                    SQL = "drop table tmpImport"
                    Using objDev As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        objDev.DeleteBackup(SQL, strDatabaseType)
                    End Using
                End If

                '*** Create Temp Table
                Using objDev As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                    ' Access DDL with WITH COMPRESSION text columns. The 33 columns follow the
                    ' same order as the 33 template headers named in Fill_Grid, and every value,
                    ' dates included, is stored as text.
                    SQL = "CREATE TABLE tmpImport(CompanyName text(100) with compression,"
                    SQL += "Branch text(100) with compression,"
                    SQL += "EmployeeCode text(50) with compression,CardNo text(50) with compression,"
                    SQL += "EmpFirstName text(100) with compression,EmpLastName text(100) with compression,"
                    SQL += "Department text(100) with compression,Designation text(100) with compression,"
                    SQL += "Grade text(100) with compression,JoinDate text(20) with compression,"
                    SQL += "ConfirmationDate text(20) with compression,EmploymentType text(50) with compression,ProbationMonth text(10) with compression,"
                    SQL += "EmployeeGroup text(100) with compression,ShiftGroup text(100) with compression,"
                    SQL += "DefaultShift text(100) with compression,AutoShift text(10) with compression,"
                    SQL += "DeviceCode text(100) with compression,Mobile text(100) with compression,"
                    SQL += "EmailId text(100) with compression,DateOfBirth text(20) with compression,Gender text(100) with compression,FatherName text(100) with compression,MaritalStatus text(100) with compression,SpouseName text(100) with compression,Address text(200) with compression,City text(100) with compression,StateName text(100) with compression,Country text(100) with compression,PANNo text(100) with compression,AadharNo text(100) with compression,DrivingLicence text(100) with compression,"
                    SQL += "UploadStatus text(100) with compression)"
                    objDev.DeleteBackup(SQL, strDatabaseType)
                End Using

                '*** Insert data into Temp Table
                Dim intRecord As Integer
                Using objDev As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                    ' BulkRecordInsert copies Dt_Record into tmpImport and returns a count. A
                    ' count of zero or less leads to the "Import Employee Failed" message.
                    intRecord = objDev.BulkRecordInsert(Dt_Record, "tmpImport", strDatabaseType)
                End Using


                '*** Company Master Insert
                If intRecord > 0 Then
                    Using objDev As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        ' The id columns are added in the dialect of the target database. The
                        ' Access form adds eleven columns, including city, state, country,
                        ' category and shift ids, while the other form adds five.
                        If strDatabaseType.ToUpper = "ACCESS" Then
                            SQL = "ALTER TABLE tmpImport ADD Comp_Id number NULL, Loc_Id number NULL, Dept_Id number NULL, Desig_Id number NULL, Grade_Id number NULL,CityId number NULL,StateId number NULL,CountryId number NULL,CateId number NULL,ShiftId number NULL,ShiftGroupId number NULL;"
                        Else
                            SQL = "ALTER TABLE tmpImport ADD (Comp_Id int Default NULL, Loc_Id int Default NULL, Dept_Id int Default NULL, Desig_Id int Default NULL, Grade_Id int Default NULL ) "
                        End If
                        objDev.DeleteBackup(SQL, strDatabaseType)
                    End Using
                    Using objdevice1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        ' Rows without an employee code, card number or first name are removed
                        ' before counting, so they affect neither the license check nor the
                        ' import.
                        SQL = "delete from tmpImport where (EmployeeCode is null or CardNo is null or EmpFirstName is null)"
                        objdevice1.DeleteBackup(SQL, strDatabaseType)
                    End Using

                    ' Condition for Total Serial no exists
                    Ds_Record = New DataSet
                    ' Tag "COUNT_IMPORT" returns rows with "tag" and "cnt" columns. The "IMPORT"
                    ' row counts tmpImport, and any other row sets the existing employee count.
                    Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "COUNT_IMPORT", strDatabaseType, 1)
                        Ds_Record = objMaster.GetMaster(0, strDatabaseType)
                    End Using
                    For i = 0 To Ds_Record.Tables(0).Rows.Count - 1
                        If Ds_Record.Tables(0).Rows(i)("tag").ToString.ToUpper() = "IMPORT" Then
                            ' Assigns the text of "cnt" to an Integer through late conversion. A
                            ' non-numeric value throws, and the catch block resets the button.
                            intTotImport = Ds_Record.Tables(0).Rows(i)("cnt").ToString()
                        Else
                            intTotEmpmst = Ds_Record.Tables(0).Rows(i)("cnt").ToString()
                        End If
                    Next
                    ' Total Existing Employee + Imported Above >= Valid Employee
                    ' Total Serial Number >= Valid Employee Serial number
                    If intValid_Emp < (intTotImport + intTotEmpmst) Then
                        MessageBox.Show("Please upgrade license to add more Employees.", "Upgrade License", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Dim Ds_Duplicate As DataSet


                    ' Tag "IMPORT" returns the duplicates in a table named "Master_info", which
                    ' are shown in dgvDup with the columns defined below.
                    Using objMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "IMPORT", strDatabaseType, 1)
                        Ds_Duplicate = New DataSet
                        Ds_Duplicate = objMaster.GetMaster(0, strDatabaseType)
                        ' Rows.Count - 1 >= 0 means at least one duplicate row exists.
                        If Ds_Duplicate.Tables("Master_info").Rows.Count - 1 >= 0 Then
                            MessageBox.Show("Total " & Convert.ToUInt64(Ds_Duplicate.Tables("Master_info").Rows.Count) & " Duplicate Employee...!", "Please correct excel sheet record", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            dgvDup.DataSource = Nothing
                            dgvDup.DataSource = Ds_Duplicate.Tables("Master_info")
                            dgvDup.GridDateFormat = "dd/MM/yyyy"
                            ' Each CreateTextBox call names a result column, its header text and a
                            ' width of 100. The two True arguments are the same for every column
                            ' in this form.
                            dgvDup.CreateTextBox("Comp_Nm", "Comp Name", 100, True, True)
                            dgvDup.CreateTextBox("Emp_Code", "Emp Code", 100, True, True)
                            dgvDup.CreateTextBox("Card_No", "Card No", 100, True, True)
                            dgvDup.CreateTextBox("Dev_Code", "Dev Code", 100, True, True)
                            dgvDup.CreateTextBox("Fst_Nm", "First Name", 100, True, True)
                            dgvDup.CreateTextBox("Lst_Nm", "Last Name.", 100, True, True)
                            dgvDup.CreateTextBox("Birth_Dt", "Birth Date", 100, True, True)
                            dgvDup.CreateTextBox("Join_Dt", "Join Date", 100, True, True)
                            dgvDup.CreateTextBox("Emp_Type", "Emp Type", 100, True, True)
                            dgvDup.CreateTextBox("Conf_Dt", "Conf Date", 100, True, True)
                            dgvDup.CreateTextBox("Location", "Location", 100, True, True)
                            dgvDup.CreateTextBox("Dept", "Department", 100, True, True)
                            dgvDup.CreateTextBox("Desig", "Designation", 100, True, True)
                            dgvDup.CreateTextBox("Grade", "Grade", 100, True, True)
                            dgvDup.CreateTextBox("Gender", "Gender", 100, True, True)
                            ' Removes the duplicates from the pending import count. For example,
                            ' 15 pending rows and 3 duplicates leave 12.
                            intTotImport = intTotImport - Convert.ToUInt32(Ds_Duplicate.Tables("Master_info").Rows.Count)
                        End If

                    End Using
                    ' The reported number is GetMaxEmpCount minus the employee count read before
                    ' the import. For example, 130 and 100 give 30. A negative difference makes
                    ' Convert.ToUInt64 throw, and the catch block then shows the error.
                    Dim intMaxEmp As Integer = GetMaxEmpCount()
                    intMaxEmp = intMaxEmp - intTotEmpmst
                    MessageBox.Show("Total " & Convert.ToUInt64(intMaxEmp) & " Employee imported...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnOperation.Enabled = False
                Else
                    MessageBox.Show("Import Employee Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            ' Any failure returns the button to the browse state, so the next click reopens the
            ' file dialog instead of repeating the import.
            btnOperation.Text = "&Browse"

        End Try
    End Sub

#End Region

#Region "Get Max Employee Count"

    ''' <summary>
    ''' Asks the master object with tag "EMPCOUNT" for GetMaxMasterID. If that call throws, the
    ''' error is shown and the function returns the default 0.
    ''' </summary>
    Public Function GetMaxEmpCount() As Integer
        Using Mstr As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCOUNT", strDatabaseType, 1)
            Try
                ' The Using block disposes the master object whether this Return runs or the catch
                ' block handles an exception.
                Return Mstr.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

#End Region

#Region "Fill Grid Button Function"

    ''' <summary>
    ''' Binds the loaded table to dgvDisp and defines its 33 display columns. The first argument of
    ''' each CreateTextBox call must match a header cell's text exactly, because READExcel names the
    ''' columns from row 1 of the sheet. The second argument is the shorter grid header, and the
    ''' third is the width.
    ''' </summary>
    Private Sub Fill_Grid(ByVal dtgridfill As DataTable)
        Try
            dgvDisp.DataSource = Nothing
            dgvDisp.DataSource = dtgridfill
            ' Sets the dd/MM/yyyy date display format on the grid. The loaded values themselves
            ' are already strings taken from Excel's displayed text.
            dgvDisp.GridDateFormat = "dd/MM/yyyy"
            dgvDisp.CreateTextBox("Company Name*", "Comp Name", 100, True, True)
            dgvDisp.CreateTextBox("Branch*", "Branch", 100, True, True)
            dgvDisp.CreateTextBox("Employee Code*", "Emp Code", 100, True, True)
            dgvDisp.CreateTextBox("Card No*", "Card No", 100, True, True)
            dgvDisp.CreateTextBox("Emp First Name*", "First Name", 100, True, True)
            dgvDisp.CreateTextBox("Emp Last Name", "Last Name.", 100, True, True)
            dgvDisp.CreateTextBox("Department Name*", "Dept. Name", 100, True, True)
            dgvDisp.CreateTextBox("Designation Name*", "Desgn. Name", 110, True, True)
            dgvDisp.CreateTextBox("Grade Name*", "Grade Name", 100, True, True)
            dgvDisp.CreateTextBox("Join Date(yyyy/MM/dd)*", "Join Date", 100, True, True)
            dgvDisp.CreateTextBox("Confirmation Date(yyyy/MM/dd)*", "Confirm Date", 110, True, True)
            dgvDisp.CreateTextBox("Employment Type", "Emp Type", 100, True, True)
            dgvDisp.CreateTextBox("Probation(Month)", "Prob.Month", 100, True, True)
            dgvDisp.CreateTextBox("Employee Group*", "Emp Group", 100, True, True)
            dgvDisp.CreateTextBox("Shift Group*", "Shitf Group", 100, True, True)
            dgvDisp.CreateTextBox("Default Shift*", "Default Shift", 100, True, True)
            dgvDisp.CreateTextBox("Auto Shift(Yes/No)", "Auto Shift", 100, True, True)
            dgvDisp.CreateTextBox("Device Code", "Device Code", 100, True, True)
            dgvDisp.CreateTextBox("Mobile*", "Mobile No.", 100, True, True)
            dgvDisp.CreateTextBox("Email Id", "Email Id", 100, True, True)
            dgvDisp.CreateTextBox("Date Of Birth(yyyy/MM/dd)", "Birth Date", 100, True, True)
            dgvDisp.CreateTextBox("Gender*", "Gender", 100, True, True)
            dgvDisp.CreateTextBox("Father Name", "Father Name", 110, True, True)
            dgvDisp.CreateTextBox("Marital Status", "Marital Status", 110, True, True)
            dgvDisp.CreateTextBox("Spouse Name", "Spouse Name", 110, True, True)
            dgvDisp.CreateTextBox("Address", "Address", 100, True, True)
            dgvDisp.CreateTextBox("City", "City", 100, True, True)
            dgvDisp.CreateTextBox("State", "State", 100, True, True)
            dgvDisp.CreateTextBox("Country", "Country", 100, True, True)
            dgvDisp.CreateTextBox("PAN No", "PAN No", 100, True, True)
            dgvDisp.CreateTextBox("Aadhar No", "Aadhar No", 100, True, True)
            dgvDisp.CreateTextBox("Driving Licence", "Driving Licence", 120, True, True)
            ' The status column is given a width of 300, while the other columns get 100 to 120.
            dgvDisp.CreateTextBox("Upload Status", "Upload Status", 300, True, True)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

#End Region

#Region "Fill Duplicate in Grid Function"

    Private Sub Fill_Duplicategrid(ByVal dtduplicate As DataTable)
        Try
            dgvDup.DataSource = Nothing
            dgvDup.DataSource = dtduplicate
            dgvDup.GridDateFormat = "dd/MM/yyyy"
            dgvDup.CreateTextBox("Company Name*", "Comp Name", 100, True, True)
            dgvDup.CreateTextBox("Branch*", "Branch", 100, True, True)
            dgvDup.CreateTextBox("Employee Code*", "Emp Code", 100, True, True)
            dgvDup.CreateTextBox("Card No*", "Card No", 100, True, True)
            dgvDup.CreateTextBox("Emp First Name*", "First Name", 100, True, True)
            dgvDup.CreateTextBox("Emp Last Name", "Last Name.", 100, True, True)
            dgvDup.CreateTextBox("Department Name*", "Dept. Name", 100, True, True)
            dgvDup.CreateTextBox("Designation Name*", "Desgn. Name", 100, True, True)
            dgvDup.CreateTextBox("Grade Name*", "Grade Name", 100, True, True)
            dgvDup.CreateTextBox("Join Date(yyyy/MM/dd)*", "Join Date", 100, True, True)
            dgvDup.CreateTextBox("Confirmation Date(yyyy/MM/dd)*", "Confirm Date", 100, True, True)
            dgvDup.CreateTextBox("Employment Type", "Emp Type", 100, True, True)
            dgvDup.CreateTextBox("Probation(Month)", "Prob.Month", 100, True, True)
            dgvDup.CreateTextBox("Employee Group*", "Emp Group", 100, True, True)
            dgvDup.CreateTextBox("Shift Group*", "Shitf Group", 100, True, True)
            dgvDup.CreateTextBox("Default Shift*", "Default Shift", 100, True, True)
            dgvDup.CreateTextBox("Auto Shift(Yes/No)", "Auto Shift", 100, True, True)
            dgvDup.CreateTextBox("Device Code", "Device Code", 100, True, True)
            dgvDup.CreateTextBox("Mobile*", "Mobile No.", 100, True, True)
            dgvDup.CreateTextBox("Email Id", "Email Id", 100, True, True)
            dgvDup.CreateTextBox("Date Of Birth(yyyy/MM/dd)", "Birth Date", 100, True, True)
            dgvDup.CreateTextBox("Gender*", "Gender", 100, True, True)
            dgvDup.CreateTextBox("Father Name", "Father Name", 100, True, True)
            dgvDup.CreateTextBox("Marital Status", "Marital Status", 100, True, True)
            dgvDup.CreateTextBox("Spouse Name", "Spouse Name", 100, True, True)
            dgvDup.CreateTextBox("Address", "Address", 100, True, True)
            dgvDup.CreateTextBox("City", "City", 100, True, True)
            dgvDup.CreateTextBox("State", "State", 100, True, True)
            dgvDup.CreateTextBox("Country", "Country", 100, True, True)
            dgvDup.CreateTextBox("PAN No", "PAN No", 100, True, True)
            dgvDup.CreateTextBox("Aadhar No", "Aadhar No", 100, True, True)
            dgvDup.CreateTextBox("Driving Licence", "Driving Licence", 100, True, True)
            dgvDup.CreateTextBox("Upload Status", "Upload Status", 300, True, True)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

#End Region

#Region "Private Stored Pocedure"

    Private Sub Stored_pocedure()
        Dim strStoreP As String = ""
        '*** Start or Create Stored Procudure
        strStoreP += "IF OBJECT_ID ( 'SP_Imports', 'P' ) IS NULL " &
         " CREATE PROCEDURE SP_Imports AS " &
         " BEGIN()"
        strStoreP += "--Stored Procedure for Import"
        strStoreP += "ALTER TABLE tmpImport ADD Comp_Id int NULL, Loc_Id int NULL, Dept_Id int NULL, Desig_Id int NULL, Grade_Id int NULL;"

        strStoreP += "--Part1 Company Master"
        strStoreP += "IF OBJECT_ID('tempdb..#CompMst') IS NOT NULL DROP TABLE #CompMst"
        strStoreP += "select distinct Comp_Nm into #CompMst from tmpImport where Comp_Nm IS NOT NULL"
        strStoreP += "insert into company_detail(id,code,company_nm,addressL1,addressL2) select (select isnull(max(id),0) from company_detail) + ROW_NUMBER() OVER(ORDER BY Comp_Nm) AS ID,'Import', substring(Comp_Nm,0,100),'','' from #CompMst WHERE substring(Comp_Nm,0,100) <> '0' and substring(Comp_Nm,0,100) NOT IN (select company_nm from company_detail)"
        strStoreP += "delete company_detail where len(company_nm) <= 0"
        strStoreP += "update tmpImport set comp_id=a.id from company_detail a,tmpImport b where substring(b.comp_nm,0,100) = a.company_nm"

        strStoreP += "--Part2 Location"
        strStoreP += "IF OBJECT_ID('tempdb..#Loc') IS NOT NULL DROP TABLE #Loc"
        strStoreP += "select distinct Location into #Loc from tmpImport where Location IS NOT NULL"
        strStoreP += "insert into branch_master(id,[name]) select (select isnull(max(id),0) from branch_master) + ROW_NUMBER() OVER(ORDER BY [Location]) AS ID,substring(Location,0,100) from #Loc WHERE substring(Location,0,100) <> '0' and substring(Location,0,100) NOT IN (select [name] from branch_master)"
        strStoreP += "delete branch_master where len(name) <= 0"
        strStoreP += "update tmpImport set loc_id=a.id from branch_master a,tmpImport b where substring(b.location,0,100) = a.name"

        strStoreP += "--Part3 Dept"
        strStoreP += "IF OBJECT_ID('tempdb..#Dept') IS NOT NULL DROP TABLE #Dept"
        strStoreP += "select distinct Dept into #Dept from tmpImport where Dept IS NOT NULL"
        strStoreP += "insert into emp_common_master(id,[name],tag_type) select (select isnull(max(id),0) from emp_common_master) + ROW_NUMBER() OVER(ORDER BY dept) AS ID,substring([dept],0,100),'DEPARTMENT' from #Dept WHERE substring([dept],0,100) <> '0' and substring([dept],0,100) NOT IN (select [name] from emp_common_master where tag_type='DEPARTMENT')"
        strStoreP += "delete emp_common_master where tag_type='DEPARTMENT' and len(name) <= 0"
        strStoreP += "update tmpImport set Dept_id=a.id from emp_common_master a,tmpImport b where substring(b.dept,0,100) = a.name and tag_type='DEPARTMENT'"

        strStoreP += "--Part4 Desig"
        strStoreP += "IF OBJECT_ID('tempdb..#Desig') IS NOT NULL DROP TABLE #Desig"
        strStoreP += "select distinct Desig into #Desig from tmpImport where Desig IS NOT NULL"
        strStoreP += "insert into emp_common_master(id,[name],tag_type) select (select isnull(max(id),0) from emp_common_master) + ROW_NUMBER() OVER(ORDER BY desig) AS ID,substring([desig],0,100),'DESIGNATION' from #Desig WHERE substring([desig],0,100) <> '0' and substring([desig],0,100) NOT IN (select [name] from emp_common_master where tag_type='DESIGNATION')"
        strStoreP += "delete emp_common_master where tag_type='DESIGNATION' and len(name) <= 0"
        strStoreP += "update tmpImport set Desig_id=a.id from emp_common_master a,tmpImport b where substring(b.desig,0,100) = a.name and tag_type='DESIGNATION'"

        strStoreP += "--Part5 Grade"
        strStoreP += "IF OBJECT_ID('tempdb..#Grade') IS NOT NULL DROP TABLE #Grade"
        strStoreP += "select distinct Grade into #Grade from tmpImport where Grade IS NOT NULL"
        strStoreP += "insert into emp_common_master(id,[name],tag_type) select (select isnull(max(id),0) from emp_common_master) + ROW_NUMBER() OVER(ORDER BY Grade) AS ID,substring([Grade],0,100),'GRADE' from #Grade WHERE substring([Grade],0,100) <> '0' and substring([Grade],0,100) NOT IN (select [name] from emp_common_master where tag_type='GRADE')"
        strStoreP += "delete emp_common_master where tag_type='GRADE' and len(name) <= 0"
        strStoreP += "update tmpImport set Grade_id=a.id from emp_common_master a,tmpImport b where substring(b.Grade,0,100) = a.name and tag_type='GRADE'"

        strStoreP += "--Part5 Insert Into Employee"
        strStoreP += "insert into employees(employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,grade_id,birth_date,join_date,confirm_date,card_no,employment_type,machine_no) select (select isnull(max(employee_id),0) from employees) + ROW_NUMBER() OVER(ORDER BY Fst_Nm) AS 'Emp_id',Emp_Code,Fst_Nm,Lst_Nm,Gender,Comp_Id,Loc_Id,Dept_Id,Desig_Id,Grade_Id,Birth_Dt,Join_Dt,Conf_Dt,Card_No,Emp_Type,Dev_Code from tmpImport"

        strStoreP += "--Finally"
        strStoreP += "drop table tmpImport"

        strStoreP += "--Default value"
        strStoreP += "UPDATE employees SET employee_lname = '' where employee_lname IS NULL or len(employee_lname) <= 0"
        strStoreP += "UPDATE employees SET gender = 'Male' where gender IS NULL or len(gender) <= 0 or gender not in ('Male','Female')"
        strStoreP += "UPDATE employees SET comp_id = (select max(id) from company_detail) where comp_id IS NULL or len(comp_id) <= 0"
        strStoreP += "UPDATE employees SET branch_id = (select max(id) from branch_master) where branch_id IS NULL or len(branch_id) <= 0"
        strStoreP += "UPDATE employees SET department_id = (select max(id) from emp_common_master where tag_type='DEPARTMENT') where department_id IS NULL or len(department_id) <= 0"
        strStoreP += "UPDATE employees SET designation_id = (select max(id) from emp_common_master where tag_type='DESIGNATION') where designation_id IS NULL or len(designation_id) <= 0"
        strStoreP += "UPDATE employees SET grade_id = (select max(id) from emp_common_master where tag_type='GRADE') where grade_id IS NULL or len(grade_id) <= 0"
        strStoreP += "UPDATE employees SET category_id = (select max(id) from category_master_tra) where category_id IS NULL or len(category_id) <= 0"
        strStoreP += "UPDATE employees SET birth_date='01/01/1900' where birth_date IS NULL or len(birth_date) <= 0"
        strStoreP += "UPDATE employees SET join_date='01/01/2013' where join_date IS NULL or len(join_date) <= 0"
        strStoreP += "UPDATE employees SET confirm_date='01/01/2013' where confirm_date IS NULL or len(confirm_date) <= 0"
        strStoreP += "UPDATE employees SET resig_date='01/01/1900' where resig_date IS NULL or len(resig_date) <= 0"
        strStoreP += "UPDATE employees SET left_date='01/01/1900' where left_date IS NULL or len(left_date) <= 0"
        strStoreP += "UPDATE employees SET retire_date='01/01/1900' where retire_date IS NULL or len(retire_date) <= 0"
        strStoreP += "UPDATE employees SET birth_Place = '' where birth_Place IS NULL or len(birth_Place) <= 0"
        strStoreP += "UPDATE employees SET card_no = employee_code where card_no IS NULL or len(card_no) <= 0"
        strStoreP += "UPDATE employees SET EmployeeRFIDNumber = '' where EmployeeRFIDNumber IS NULL or len(EmployeeRFIDNumber) <= 0"
        strStoreP += "UPDATE employees SET employment_type = 'Permanent' where employment_type IS NULL or len(employment_type) <= 0"
        strStoreP += "UPDATE employees SET EmployeeDevicePassword = '' where EmployeeDevicePassword IS NULL or len(EmployeeDevicePassword) <= 0"
        strStoreP += "UPDATE employees SET EmployeeDeviceGroup = '' where EmployeeDeviceGroup IS NULL or len(EmployeeDeviceGroup) <= 0"
        strStoreP += "UPDATE employees SET father_fname = '' where father_fname IS NULL or len(father_fname) <= 0"
        strStoreP += "UPDATE employees SET monther_fname = '' where monther_fname IS NULL or len(monther_fname) <= 0"
        strStoreP += "UPDATE employees SET monther_lname = '' where monther_lname IS NULL or len(monther_lname) <= 0"
        strStoreP += "UPDATE employees SET res_address1 = '' where res_address1 IS NULL or len(res_address1) <= 0"
        strStoreP += "UPDATE employees SET res_address2 = '' where res_address2 IS NULL or len(res_address2) <= 0"
        strStoreP += "UPDATE employees SET res_country_id = (select min(id) from country_state_city where tag_type='COUNTRY') where res_country_id IS NULL or len(res_country_id) <= 0"
        strStoreP += "UPDATE employees SET res_state_id = (select min(id) from country_state_city where tag_type='STATE') where res_state_id IS NULL or len(res_state_id) <= 0"
        strStoreP += "UPDATE employees SET res_city_id = (select min(id) from country_state_city where tag_type='CITY') where res_city_id IS NULL or len(res_city_id) <= 0"
        strStoreP += "UPDATE employees SET res_pincode = '' where res_pincode IS NULL or len(res_pincode) <= 0"
        strStoreP += "UPDATE employees SET per_address1 = '' where per_address1 IS NULL or len(per_address1) <= 0"
        strStoreP += "UPDATE employees SET per_address2 = '' where per_address2 IS NULL or len(per_address2) <= 0"
        strStoreP += "UPDATE employees SET per_country_id = (select min(id) from country_state_city where tag_type='COUNTRY') where per_country_id IS NULL or len(per_country_id) <= 0"
        strStoreP += "UPDATE employees SET per_state_id = (select min(id) from country_state_city where tag_type='STATE') where per_state_id IS NULL or len(per_state_id) <= 0"
        strStoreP += "UPDATE employees SET per_city_id = (select min(id) from country_state_city where tag_type='CITY') where per_city_id IS NULL or len(per_city_id) <= 0"
        strStoreP += "UPDATE employees SET per_pincode = '' where per_pincode IS NULL or len(per_pincode) <= 0"
        strStoreP += "UPDATE employees SET res_phone_no = '' where res_phone_no IS NULL or len(res_phone_no) <= 0"
        strStoreP += "UPDATE employees SET res_mobile_no = '' where res_mobile_no IS NULL or len(res_mobile_no) <= 0"
        strStoreP += "UPDATE employees SET email = '' where email IS NULL or len(email) <= 0"
        strStoreP += "UPDATE employees SET bloodgroup = (select max(id) from emp_common_master where tag_type='BLOODGROUP') where bloodgroup IS NULL or len(bloodgroup) <= 0"
        strStoreP += "UPDATE employees SET physical_status = '' where physical_status IS NULL or len(physical_status) <= 0"
        strStoreP += "UPDATE employees SET extension_no = '' where extension_no IS NULL or len(extension_no) <= 0"
        strStoreP += "UPDATE employees SET login_name = '' where login_name IS NULL or len(login_name) <= 0"
        strStoreP += "UPDATE employees SET login_password = '' where login_password IS NULL or len(login_password) <= 0"
        strStoreP += "UPDATE employees SET holiday_group = (select max(holiday_id) from holidaygroup_master) where holiday_group IS NULL or len(holiday_group) <= 0"
        strStoreP += "UPDATE employees SET leave_group = (select max(id) from leavegroup_master) where leave_group IS NULL or len(leave_group) <= 0"
        strStoreP += "UPDATE employees SET shift_groupid = (select max(grp_id) from grp_master_assign) where shift_groupid IS NULL or len(shift_groupid) <= 0"
        strStoreP += "UPDATE employees SET paygroup_id = 0 where paygroup_id IS NULL or len(paygroup_id) <= 0"
        strStoreP += "UPDATE employees SET ot_alwd = '' where ot_alwd IS NULL or len(ot_alwd) <= 0"
        strStoreP += "UPDATE employees SET ot_grp_id = 0 where ot_grp_id IS NULL or len(ot_grp_id) <= 0"
        strStoreP += "UPDATE employees SET bonus_alwd = '' where bonus_alwd IS NULL or len(bonus_alwd) <= 0"
        strStoreP += "UPDATE employees SET bonus_grp_id = 0 where bonus_grp_id IS NULL or len(bonus_grp_id) <= 0"
        strStoreP += "UPDATE employees SET marital_status = 'Unmarried' where marital_status IS NULL or len(marital_status) <= 0"
        strStoreP += "UPDATE employees SET nationality = (select max(id) from emp_common_master where tag_type='NATIONALITY') where nationality IS NULL or len(nationality) <= 0"
        strStoreP += "UPDATE employees SET religion = (select max(id) from emp_common_master where tag_type='RELIGION') where religion IS NULL or len(religion) <= 0"
        strStoreP += "UPDATE employees SET Social_Status = (select max(id) from emp_common_master where tag_type='SOCIALSTATUS') where Social_Status IS NULL or len(Social_Status) <= 0"
        strStoreP += "UPDATE employees SET machine_no = (select max(Dev_Code) from Device_info) where machine_no IS NULL or len(machine_no) <= 0"
        strStoreP += "UPDATE employees SET bank_account = '' where bank_account IS NULL or len(bank_account) <= 0"
        strStoreP += "UPDATE employees SET bank_name = '' where bank_name IS NULL or len(bank_name) <= 0"
        strStoreP += "UPDATE employees SET bank_branch_name = '' where bank_branch_name IS NULL or len(bank_branch_name) <= 0"
        strStoreP += "UPDATE employees SET code_ifsc = '' where code_ifsc IS NULL or len(code_ifsc) <= 0"
        strStoreP += "UPDATE employees SET reason_resign = '' where reason_resign IS NULL or len(reason_resign) <= 0"
        strStoreP += "UPDATE employees SET pf_alwd = '' where pf_alwd IS NULL or len(pf_alwd) <= 0"
        strStoreP += "UPDATE employees SET pf_no = '' where pf_no IS NULL or len(pf_no) <= 0"
        strStoreP += "UPDATE employees SET esi_alwd = '' where esi_alwd IS NULL or len(esi_alwd) <= 0"
        strStoreP += "UPDATE employees SET esi_no = '' where esi_no IS NULL or len(esi_no) <= 0"
        strStoreP += "UPDATE employees SET Marriage_Date = '01/01/1900' where Marriage_Date IS NULL or len(Marriage_Date) <= 0"
        strStoreP += "UPDATE employees SET Emergency_No = '' where Emergency_No IS NULL or len(Emergency_No) <= 0"
        strStoreP += "UPDATE employees SET spouse_fname = '' where spouse_fname IS NULL or len(spouse_fname) <= 0"
        strStoreP += "UPDATE employees SET spouse_Lname = '' where spouse_Lname IS NULL or len(spouse_Lname) <= 0"
        strStoreP += "UPDATE employees SET passport_no = '' where passport_no IS NULL or len(passport_no) <= 0"
        strStoreP += "UPDATE employees SET passport_valid_dt = '01/01/1900' where passport_valid_dt IS NULL or len(passport_valid_dt) <= 0"
        strStoreP += "UPDATE employees SET drive_licence_no = '' where drive_licence_no IS NULL or len(drive_licence_no) <= 0"
        strStoreP += "UPDATE employees SET drive_licence_date = '01/01/1900' where drive_licence_date IS NULL or len(drive_licence_date) <= 0"
        strStoreP += "UPDATE employees SET drive_badge_Number = '' where drive_badge_Number IS NULL or len(drive_badge_Number) <= 0"
        strStoreP += "UPDATE employees SET drive_badge_exp_date = '01/01/1900' where drive_badge_exp_date IS NULL or len(drive_badge_exp_date) <= 0"
        strStoreP += "UPDATE employees SET Election_card_number = '' where Election_card_number IS NULL or len(Election_card_number) <= 0"
        strStoreP += "UPDATE employees SET Emp_Height_cms = 0 where Emp_Height_cms IS NULL or len(Emp_Height_cms) <= 0"
        strStoreP += "UPDATE employees SET Emp_identy_mark = '' where Emp_identy_mark IS NULL or len(Emp_identy_mark) <= 0"
        strStoreP += "UPDATE employees SET Emp_DoctorName = '' where Emp_DoctorName IS NULL or len(Emp_DoctorName) <= 0"
        strStoreP += "UPDATE employees SET Emp_lwf_number = '' where Emp_lwf_number IS NULL or len(Emp_lwf_number) <= 0"
        strStoreP += "UPDATE employees SET Total_child = 0 where Total_child IS NULL or len(Total_child) <= 0"
        strStoreP += "UPDATE employees SET Total_child_studying = 0 where Total_child_studying IS NULL or len(Total_child_studying) <= 0"
        strStoreP += "UPDATE employees SET dev_admin = 'USER' where dev_admin IS NULL or len(dev_admin) <= 0"
        strStoreP += "UPDATE employees SET shift_id = '' where employee_lname IS NULL or len(employee_lname) <= 0"
        strStoreP += "End"

    End Sub

#End Region

#Region "Exit Button Click Event"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The form is closed before the home screen is shown again.
        Me.Close()
        ModMain.myStartupForm.MYHome()
    End Sub

#End Region

#Region "Fill Grid"
    ''' <summary>
    ''' Entering a cell records which column the search applies to and shows that column's header
    ''' text in lbl_Search.
    ''' </summary>
    Private Sub dgvDisp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisp.CellEnter
        strFieldNm = dgvDisp.Columns(e.ColumnIndex).Name
        lbl_Search.Text = "Search On " & dgvDisp.Columns(e.ColumnIndex).HeaderText
    End Sub

#End Region

#Region "Grid Key Press"

    ''' <summary>
    ''' Keys typed while dgvDisp has focus are collected in txt_Search, whose TextChanged handler
    ''' filters the grid. Tab, Escape and Enter are ignored. Backspace removes the last character,
    ''' so "AB" becomes "A", and any other character is appended.
    ''' </summary>
    Private Sub dgvDisp_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles dgvDisp.KeyPress
        Try
            Dim length As Integer = txt_Search.Text.Length
            If (e.KeyChar = ChrW(Keys.Tab)) Then
                Exit Sub
            ElseIf (e.KeyChar = ChrW(Keys.Escape)) Then
                Exit Sub
            ElseIf (e.KeyChar = ChrW(Keys.Enter)) Then
                Exit Sub
            ElseIf (e.KeyChar = ChrW(Keys.Back)) Then
                ' On an empty search text, Backspace does nothing, which avoids calling Substring
                ' with a negative length.
                If length > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, length - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Grid Key Down"

    ''' <summary>
    ''' Only the four arrow keys are passed to GridCol_TextSerch together with dgvDisp. Every other
    ''' key returns without action.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If e.KeyCode <> Keys.Right _
               And e.KeyCode <> Keys.Left _
               And e.KeyCode <> Keys.Up _
               And e.KeyCode <> Keys.Down Then
                Exit Sub
            End If
            GridCol_TextSerch(sender, dgvDisp, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Grid Key Change"

    ''' <summary>
    ''' Rebuilds Dt_Record's row filter from the search text on each change. It then puts the
    ''' current cell back in the saved column on the first visible row.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' Before any file is loaded, Dt_Record is Nothing and there is nothing to filter.
            If Dt_Record Is Nothing Then Exit Sub
            ' The saved column index is kept as is when the grid has no rows. Otherwise it is read
            ' from the current cell.
            If dgvDisp.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            Else
                If dgvDisp.RowCount - 1 = 0 Then
                    vCurCelId = dgvDisp.CurrentCell.ColumnIndex
                Else
                    vCurCelId = dgvDisp.CurrentCell.ColumnIndex
                End If
            End If
            If txt_Search.Text.Trim.Length > 0 Then
                ' Prefix match on the chosen column, converted to a string. Single quotes become
                ' spaces before EscapeLikeText, so "O'Ne" searches for rows starting with "O Ne".
                Dt_Record.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
            Else
                ' An empty or all-space search clears the filter and shows every row again.
                Dt_Record.DefaultView.RowFilter = ""
            End If
            ' When the filter leaves no rows, there is no cell to move to, so the handler stops
            ' here.
            If dgvDisp.RowCount - 1 < 0 Then Exit Sub
            ' Moves the cursor to the first filtered row in the saved column, so further typing
            ' keeps working on the same field.
            dgvDisp.CurrentCell = dgvDisp(vCurCelId, 0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Border Paint Default"

    ''' <summary>
    ''' Attached to Paint by Get_Record. It draws a one-pixel blue frame along the form's outer
    ''' edge, but only when the painted control is the form itself. Width - 1 and Height - 1 keep
    ''' the right and bottom lines inside the client area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = DirectCast(sender, Control)
        If ctl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

#End Region

#Region "Invalidate"

    ''' <summary>
    ''' Has the EventHandler signature so it can be attached to Resize. It repaints the whole form,
    ''' so the border is drawn again at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

#End Region

#Region "Move from on any mouse Down on Panel"

    ''' <summary>
    ''' Lets the user drag the form by its header panel or label. Mouse capture is released first,
    ''' and then the press is resent as a title-bar press, so Windows performs the move.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

#End Region

#Region "Constructor"


    ''' <summary>
    ''' The database type defaults to "SQL", which selects the single-call import path in
    ''' btnOperation_Click.
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")
        ' This call is required by Windows Form Designer.
        strDatabaseType = strDbtype
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

#Region "Export Duplicate Record"
    ''' <summary>
    ''' Exports the rows the SQL import rejected, kept in Dt_FailedExport. The button is shown only
    ''' after such an import reports errors.
    ''' </summary>
    Private Sub btn_Export_Click(sender As System.Object, e As System.EventArgs) Handles btn_Export.Click
        Call ExportDataTableToExcel(Dt_FailedExport, "", True, "")
    End Sub
#End Region

#Region "Download Excel files"
    ''' <summary>
    ''' Copies ImportEmployee.xlsm from the Template folder under the startup path into a folder
    ''' chosen by the user. An existing file with the same name at the target is replaced.
    ''' </summary>
    Private Sub btn_dwnldtmplte_Click(sender As System.Object, e As System.EventArgs) Handles btn_dwnldtmplte.Click
        Try
            Dim strTemplatePath As String = strFilepath & "Template\"

            If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
                Dim path As String = ""
                path = FolderBrowserDialog1.SelectedPath.Trim
                path += "\"
                ' Declared As Object, so Name and CopyTo below are resolved at run time.
                Dim info As Object = New FileInfo(strTemplatePath & "ImportEmployee.xlsm")
                Dim sFileName As String = info.Name

                If System.IO.File.Exists(path & sFileName) = True Then
                    System.IO.File.Delete(path & sFileName)
                End If

                ' The True argument lets CopyTo overwrite an existing file. Path.Combine accepts
                ' the folder path even with its added trailing backslash.
                info.CopyTo(System.IO.Path.Combine(path, info.Name), True)
                MessageBox.Show("Template downloaded successfully at your location.", "Template Downloaded", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Errors such as a missing template file or a target folder that cannot be written are
            ' shown through ShowErrorMessage.
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
