' Lets the user pick a CSV file, parses it into a DataTable and shows it in a grid, then on a
' second click builds a staging table named tmpImport, bulk-inserts the rows and hands them to
' BCLCommonMaster, which returns the accepted and rejected rows. The caption of btnOperation is
' the only state flag between the two steps: "&Browse" selects and parses, "&Import" sends to the
' database, and failures set it back to "&Browse". Dt_Record is shared by every step: it holds the
' parsed rows, then the accepted rows, and its DefaultView is filtered as the user types into the
' grid. The constructor must set strDatabaseType and the Load handler must set strFilepath before
' either button step runs, because both build paths and SQL from them.
Imports System
Imports System.IO
Public Class frmImportSalaryEmp
    Private objDevice As BCLWorkforce.BCLDevice
    ''' <summary>
    ''' Startup folder with a trailing backslash, set in the Load handler; file names are appended
    ''' to it directly, both for the working copy of the CSV and for the Template folder.
    ''' </summary>
    Dim strFilepath As String
    ''' <summary>
    ''' Full path of the CSV chosen in the open dialog, before it is copied.
    ''' </summary>
    Dim strFileNm As String
    Dim Ds_Record As DataSet
    ''' <summary>
    ''' DataTable column name of the grid cell last entered; the search filter is built on this
    ''' column.
    ''' </summary>
    Dim strFieldNm As String
    Dim strFieldNm1 As String
    ''' <summary>
    ''' Set only by the constructor and compared case-insensitively with "SQL" and "ACCESS"; any
    ''' other value takes the stored-procedure branch of the import.
    ''' </summary>
    Dim strDatabaseType As String
    ''' <summary>
    ''' Column index kept across filter changes, so the current cell can be put back in the same
    ''' column after the rows change.
    ''' </summary>
    Dim vCurCelId As Int32
    Dim intTotImport As Int32
    ''' <summary>
    ''' Used together with ReleaseCapture so that dragging the header label or panel moves the form.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" _
    (ByVal hWnd As IntPtr, _
    ByVal Msg As Integer, _
    ByVal wParam As Integer, _
    ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' Win32 message for a left-button press outside the client area, and the hit-test code that
    ''' marks the press as being on the caption.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Dim intTotEmpmst As Int32
    ''' <summary>
    ''' Rows currently bound to dgvDisp: first the parsed CSV, then the "IMPORT1" table returned
    ''' after an import.
    ''' </summary>
    Dim Dt_Record As New DataTable
    ''' <summary>
    ''' Independent copy of the rejected rows, filled only when an import reports rejects, and the
    ''' source for the Export button.
    ''' </summary>
    Dim Dt_FailedExport As New DataTable
    ''' <summary>
    ''' Reads the first line as column names and each later line as one row, with every value left
    ''' as a string. An exception from any line is reported through ShowErrorMessage and gives an
    ''' empty table, so callers see a failed file and an empty file in the same way.
    ''' </summary>
    Function csvToDatatable(ByVal filename As String, ByVal separator As String) As DataTable
        Try
            Using ioFile As New System.IO.StreamReader(filename)
            Dim lngLineNumber As Long
            lngLineNumber = 0
            Dim x As String
            x = ioFile.ReadLine 'header line
            ' The separator String is converted to a single Char here, so only its first character
            ' is used. An empty file leaves x Nothing, so this line throws and the function
            ' returns an empty table after ShowErrorMessage.
            Dim headers() As String = x.Split(separator) 'string array of header column

            Dim dt As New DataTable
            For Each header As String In headers
                ' A repeated header name makes Columns.Add throw, so the whole file then yields an
                ' empty table.
                dt.Columns.Add(New DataColumn(header)) 'adding column to datatable
            Next
            Dim row As DataRow
            Do
                x = ioFile.ReadLine 'for each row
                ' EOF and a blank line both end reading, so a blank line in the middle of the file
                ' drops every row after it.
                If x Is Nothing Or x = String.Empty Then
                    Exit Do
                End If
                row = dt.NewRow 'row of datatable
                ' Data lines are split on commas whatever separator was given for the header, and
                ' quotes get no special meaning. A line with more fields than there are header
                ' columns makes the ItemArray assignment throw, which empties the whole result.
                row.ItemArray = x.Split(",") 'adding items to row by splitting string array of x with comma

                dt.Rows.Add(row) 'adding row to datatable
            Loop Until x = String.Empty
            ' Returning inside the Using block still disposes the reader, so the file is closed
            ' before it is copied or parsed again.
            Return dt
            End Using
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
        ' Reached only after an exception.
        Return New DataTable
    End Function
    ''' <summary>
    ''' Replaces Dt_Record with the parsed file and hooks the border painting. It runs on every
    ''' browse, so the handlers are first removed and then added again.
    ''' </summary>
    Sub Get_Record(ByVal strPath As String, ByVal strFilNm As String)
        Try

            Dt_Record = New DataTable
            'Open CSV File
            Dt_Record = csvToDatatable(strPath & "\" & strFilNm, ",")
            ' A column named UploadStatus is dropped, so it is neither shown in the grid nor
            ' counted or sent by the import step.
            If Dt_Record.Columns.Contains("UploadStatus") = True Then
                Dt_Record.Columns.Remove("UploadStatus")
            End If

            ' RemoveHandler does nothing when the handler is not attached, so removing before
            ' adding keeps exactly one subscription no matter how often a file is browsed.
            RemoveHandler Me.Paint, AddressOf BorderPaint
            RemoveHandler Me.Resize, AddressOf Invalidate
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    Private Sub frmImportEmp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            strFilepath = ""
            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

            ' The trailing backslash is part of the value, because every user of strFilepath
            ' appends a bare file or folder name.
            strFilepath = Application.StartupPath & "\"
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Writes a text-driver schema into Schema.ini in the given folder. It describes Import_CSV.csv
    ''' as comma delimited with a header row, typed columns and dd/MM/yyyy dates. The parameter
    ''' hides the field of the same name, and the folder must end with a separator because
    ''' "Schema.ini" is appended directly.
    ''' </summary>
    Private Sub Schema_File(ByVal strFilepath As String, ByVal strFileNm As String)
        Dim txt_schema As String

        txt_schema = "[Import_CSV.csv]" & vbNewLine & _
        "ColNameHeader=True" & vbNewLine & _
        "Format=CSVDelimited" & vbNewLine & _
         "DateTimeFormat=dd/MM/yyyy" & vbNewLine & _
        "Col2=Employee_Code Text Width 50" & vbNewLine & _
        "Col3=Card_No Text Width 50" & vbNewLine & _
        "Col4=Device_Code Long" & vbNewLine & _
        "Col5=First_Name Text Width 50" & vbNewLine & _
        "Col6=Last_Name Text Width 50" & vbNewLine & _
        "Col7=Birth_Date DateTime" & vbNewLine & _
        "Col8=Join_Date DateTime" & vbNewLine & _
        "Col9=Employment_Type  Text Width 50" & vbNewLine & _
        "Col10=Confirmation_Date DateTime" & vbNewLine & _
         "Col11=Location Text Width 50" & vbNewLine & _
        "Col12=Department Text Width 50" & vbNewLine & _
        "Col13=Designation Text Width 50" & vbNewLine & _
        "Col14=Grade Text Width 50" & vbNewLine & _
         "Col14=Gender Text Width 10" & vbNewLine & _
        "CharacterSet=OEM "
        If System.IO.File.Exists(strFilepath & "Schema.ini") = True Then
            System.IO.File.Delete(strFilepath & "Schema.ini")
        End If
        Call SaveTextToFile(txt_schema, strFilepath & "Schema.ini", "")
    End Sub
    ''' <summary>
    ''' Two-step handler selected by the caption. Cancelling the open dialog leaves the caption
    ''' unchanged. An exception in either step shows its message and puts the caption back to
    ''' "&amp;Browse".
    ''' </summary>
    Private Sub btnOperation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOperation.Click
        Try
            If btnOperation.Text = "&Browse" Then
                System.GC.Collect()
                System.GC.WaitForPendingFinalizers()
                Dim FileDialog As New OpenFileDialog
                FileDialog.Title = "Open File Dialog"
                FileDialog.InitialDirectory = "C:\"
                ' The label says Excel, but the pattern only lists .csv files.
                FileDialog.Filter = "Excel files (*.csv)|*.csv"
                ' FilterIndex is one-based, so 1 preselects the *.csv entry.
                FileDialog.FilterIndex = 1
                FileDialog.RestoreDirectory = True
                If FileDialog.ShowDialog() = DialogResult.OK Then
                    ' The caption changes before parsing, and the zero-row check below changes it
                    ' back, so an unreadable or empty file never leaves the form in the Import
                    ' state.
                    btnOperation.Text = "&Import"
                    strFileNm = FileDialog.FileName
                    txtPath.Text = strFileNm
                    ' The chosen file is copied into the startup folder, unless it is already there,
                    ' and parsed from that folder.
                    ' An older copy with the same name is deleted first because File.Copy without
                    ' overwrite throws if the target exists.
                    If Not String.Equals(Path.GetFullPath(strFileNm), Path.GetFullPath(strFilepath & Path.GetFileName(strFileNm)), StringComparison.OrdinalIgnoreCase) Then
                    If File.Exists(strFilepath & Path.GetFileName(strFileNm)) = True Then
                        File.Delete(strFilepath & Path.GetFileName(strFileNm))
                    End If
                    File.Copy(strFileNm, strFilepath & Path.GetFileName(strFileNm))
                    End If
                    Get_Record(strFilepath, Path.GetFileName(strFileNm))
                    Call Fill_Grid()
                    ' Also true when csvToDatatable failed, because it returns an empty table
                    ' then.
                    If Dt_Record.Rows.Count = 0 Then
                        MessageBox.Show("File Record Not Found. Please Try Again", "Record Not Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        btnOperation.Text = "&Browse"
                        Return
                    End If
                Else
                    Exit Sub
                End If
            ElseIf btnOperation.Text = "&Import" Then
                'Table Creation
                Dim ds_Table As New DataSet
                Dim intcol As Integer
                ' Files with fewer than eight columns are rejected before any table is dropped or
                ' created; Dt_Record keeps the parsed rows, but a new browse is needed.
                If Dt_Record.Columns.Count < 8 Then
                    MessageBox.Show("Number of columns does not match with Template", "Import Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    btnOperation.Text = "&Browse"
                    Exit Sub
                End If
                Dim strconstation As String = ""
                ' Columns are visited in ordinal order, so once ordinal 5 matches, each later
                ' column matches as well. Every CSV column from the sixth onward becomes an extra
                ' nvarchar(30) column named after its header, with ] doubled for bracket quoting.
                ' For an 8-column file, ordinals 5, 6 and 7 add three columns after the five fixed
                ' ones.
                Dim col_posi As Integer = 5


                For Each column As DataColumn In Dt_Record.Columns

                    If column.Ordinal = col_posi Then
                        strconstation &= ",[" & column.ToString.Replace("]", "]]") & "] [nvarchar](30) Null"
                        col_posi += 1
                    End If

                Next
                Dim mystr As String
                ' Throws if strDatabaseType is Nothing; the constructor's default "SQL" avoids
                ' that when no type is passed.
                If strDatabaseType.ToUpper = "SQL" Then
                    ' One batch drops any earlier tmpImport and creates a new one. Its layout is
                    ' five fixed columns followed by the extra columns built from the CSV headers.
                    mystr = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpImport') drop table tmpImport;" & _
                            "CREATE TABLE [dbo].[tmpImport](" & _
    "[Month Date] datetime NULL," & _
    "[Employee Code] [nvarchar](30) NULL," & _
    "[Card No] [nvarchar](30) NULL," & _
    "[First Name] [nvarchar](50) NULL," & _
    "[Last Name] [nvarchar](50) NULL " & strconstation & _
    ") ON [PRIMARY]"

                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        objDevice.DeleteBackup(mystr, strDatabaseType)
                    End Using
                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                    ' Access SQL has no conditional DROP, so the table's existence is checked
                    ' first and the drop is issued only when the table is there.
                    If TableExist("tmpImport", G_ConString, strDatabaseType) = True Then
                        mystr = "drop table tmpImport"
                        Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                            objDevice.DeleteBackup(mystr, strDatabaseType)
                        End Using
                    End If
                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        ' The Access staging table has a fixed fifteen-column layout that does not
                        ' depend on the CSV headers.
                        mystr = "CREATE TABLE tmpImport(" & _
   "Comp_Nm char(50) NULL," & _
"Emp_Code char(30) NULL," & _
    "Card_No char(30) NULL," & _
    "Dev_Code number NULL," & _
    "Fst_Nm char(50) NULL," & _
    "Lst_Nm char(50) NULL," & _
    "Birth_Dt datetime NULL," & _
    "Join_Dt datetime NULL," & _
    "Emp_Type char(50) NULL," & _
    "Conf_Dt datetime NULL," & _
      "[Location] varchar(50) NULL," & _
    "[Dept] char(50) NULL," & _
    "[Desig] char(50) NULL," & _
    "[Grade] char(50) NULL," & _
    "[Gender] char(50) NULL)"
                        objDevice.DeleteBackup(mystr, strDatabaseType)
                    End Using
                Else
                    Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        ' For any other database type only the name SP_ImportTable is passed, with
                        ' no table text built here.
                        mystr = "SP_ImportTable"
                        objDevice.DeleteBackup(mystr, strDatabaseType)
                    End Using
                End If

                'Bulk Insert
                Using objDevice1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                    ' On SQL the target name carries the dbo schema to match the CREATE TABLE
                    ' above.
                    If strDatabaseType.ToUpper = "SQL" Then
                        intcol = objDevice1.BulkRecordInsert(Dt_Record, "dbo.tmpImport", strDatabaseType)
                    Else
                        intcol = objDevice1.BulkRecordInsert(Dt_Record, "tmpImport", strDatabaseType)
                    End If
                End Using
                ' Only a positive result from BulkRecordInsert leads to the server-side insert.
                ' Otherwise a failure message is shown and the caption stays "&Import", so the
                ' same file can be sent again.
                If intcol > 0 Then
                    Using objTrMst As New BCLWorkforce.BCLCommonMaster(G_ConString, "IMPORT_EMPLOYEE_SALARY", strDatabaseType, intGlobalUserID)
                        ' The returned DataSet is read by name: "IMPORT" holds rejected rows and
                        ' "IMPORT1" the rows shown afterwards. If "IMPORT" is missing, Dt_Dup is
                        ' Nothing and the Rows access throws into the Catch below.
                        ds_Table = objTrMst.InsertFromTableReturn(Dt_Record, strDatabaseType)
                    End Using
                    Dim Dt_Dup As New DataTable
                    Dt_Dup = ds_Table.Tables("IMPORT")
                    If Dt_Dup.Rows.Count > 0 Then
                        MessageBox.Show("Import completed with Error", "Process completed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call Fill_Duplicategrid(Dt_Dup)
                        ' Dt_Record is replaced only after the rejects have been bound to dgvDup,
                        ' so the main grid then shows the "IMPORT1" rows and the first label
                        ' counts those rows.
                        Dt_Record = ds_Table.Tables("IMPORT1")
                        Call Fill_Grid()
                        Label2.Visible = True
                        Label3.Visible = True
                        Label2.Text = "Total Record successfully Imported: " & Dt_Record.Rows.Count
                        Label3.Text = "Total Invalid Record Found: " & Dt_Dup.Rows.Count
                        btnOperation.Enabled = False
                        btn_Export.Visible = True
                        ' Copy detaches the exported rows from the table bound to dgvDup, and
                        ' AcceptChanges marks them unchanged before export.
                        Dt_FailedExport = Nothing
                        Dt_FailedExport = Dt_Dup.Copy
                        Dt_FailedExport.AcceptChanges()

                    Else
                        ' The count comes from Dt_Record before it is replaced, so the message
                        ' reports the number of CSV rows that were sent.
                        MessageBox.Show("Total:" & Dt_Record.Rows.Count & " record imported successfully", "Import Completed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Dt_Record = Nothing
                        Dt_Record = ds_Table.Tables("IMPORT1")
                        Call Fill_Grid()
                        ' The button is disabled after both outcomes, and no handler here enables
                        ' it again, so each form instance imports one file.
                        btnOperation.Enabled = False
                    End If
                Else
                    MessageBox.Show("Import Employee Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            btnOperation.Text = "&Browse"
        End Try
    End Sub
    ''' <summary>
    ''' Returns the value of GetMaxMasterID for the "EMPCOUNT" master. After an exception the
    ''' message is shown and the function returns 0, the default of an unassigned Int32 result.
    ''' </summary>
    Public Function GetMaxEmpCount() As Int32
        Using objEMPCOUNT As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCOUNT", strDatabaseType, 1)
            Try
                GetMaxEmpCount = objEMPCOUNT.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    Private Sub Fill_Grid()
        Try
            ' Clearing the source first makes the grid drop the previous table's columns before
            ' the new table is bound, since the parsed CSV and the returned "IMPORT1" table can
            ' have different columns.
            dgvDisp.DataSource = Nothing
            dgvDisp.DataSource = Dt_Record
            dgvDisp.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    Private Sub Fill_Duplicategrid(ByVal dtduplicate As DataTable)
        Try
            dgvDup.DataSource = Nothing
            dgvDup.DataSource = dtduplicate
            dgvDup.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds in myProc a T-SQL text that resolves names in tmpImport to master ids, inserts
    ''' employees and fills defaults. For companies, locations, departments, designations and grades
    ''' it takes the distinct non-null names and inserts only names not already in the master,
    ''' skipping '0'. New ids are the current maximum plus ROW_NUMBER: with a maximum id of 7 and
    ''' two new names, they get 8 and 9 in name order. The new ids are then written back into
    ''' tmpImport by matching names.
    ''' </summary>
    Private Sub Stored_pocedure()
        Dim myProc As String
        myProc = ""
        myProc &= "IF OBJECT_ID ( 'SP_Imports', 'P' ) IS NULL " & _
                  " CREATE PROCEDURE SP_Imports AS " & " BEGIN()"

        myProc &= "--Stored Procedure for Import"
        myProc &= "ALTER TABLE tmpImport ADD Comp_Id int NULL, Loc_Id int NULL, Dept_Id int NULL, Desig_Id int NULL, Grade_Id int NULL;"

        myProc &= "--Part1 Company Master"
        myProc &= "IF OBJECT_ID('tempdb..#CompMst') IS NOT NULL DROP TABLE #CompMst"
        myProc &= "select distinct Comp_Nm into #CompMst from tmpImport where Comp_Nm IS NOT NULL"
        ' substring(...,0,100) starts before the first character in SQL Server, so the first 99
        ' characters are kept, and the same cut is applied on both sides of every name match.
        myProc &= "insert into company_detail(id,code,company_nm,addressL1,addressL2) select (select isnull(max(id),0) from company_detail) + ROW_NUMBER() OVER(ORDER BY Comp_Nm) AS ID,'Import', substring(Comp_Nm,0,100),'','' from #CompMst WHERE substring(Comp_Nm,0,100) <> '0' and substring(Comp_Nm,0,100) NOT IN (select company_nm from company_detail)"
        myProc &= "delete company_detail where len(company_nm) <= 0"
        myProc &= "update tmpImport set comp_id=a.id from company_detail a,tmpImport b where substring(b.comp_nm,0,100) = a.company_nm"

        myProc &= "--Part2 Location"
        myProc &= "IF OBJECT_ID('tempdb..#Loc') IS NOT NULL DROP TABLE #Loc"
        myProc &= "select distinct Location into #Loc from tmpImport where Location IS NOT NULL"
        myProc &= "insert into branch_master(id,[name]) select (select isnull(max(id),0) from branch_master) + ROW_NUMBER() OVER(ORDER BY [Location]) AS ID,substring(Location,0,100) from #Loc WHERE substring(Location,0,100) <> '0' and substring(Location,0,100) NOT IN (select [name] from branch_master)"
        myProc &= "delete branch_master where len(name) <= 0"
        myProc &= "update tmpImport set loc_id=a.id from branch_master a,tmpImport b where substring(b.location,0,100) = a.name"

        myProc &= "--Part3 Dept"
        myProc &= "IF OBJECT_ID('tempdb..#Dept') IS NOT NULL DROP TABLE #Dept"
        myProc &= "select distinct Dept into #Dept from tmpImport where Dept IS NOT NULL"
        myProc &= "insert into emp_common_master(id,[name],tag_type) select (select isnull(max(id),0) from emp_common_master) + ROW_NUMBER() OVER(ORDER BY dept) AS ID,substring([dept],0,100),'DEPARTMENT' from #Dept WHERE substring([dept],0,100) <> '0' and substring([dept],0,100) NOT IN (select [name] from emp_common_master where tag_type='DEPARTMENT')"
        myProc &= "delete emp_common_master where tag_type='DEPARTMENT' and len(name) <= 0"
        myProc &= "update tmpImport set Dept_id=a.id from emp_common_master a,tmpImport b where substring(b.dept,0,100) = a.name and tag_type='DEPARTMENT'"

        myProc &= "--Part4 Desig"
        myProc &= "IF OBJECT_ID('tempdb..#Desig') IS NOT NULL DROP TABLE #Desig"
        myProc &= "select distinct Desig into #Desig from tmpImport where Desig IS NOT NULL"
        myProc &= "insert into emp_common_master(id,[name],tag_type) select (select isnull(max(id),0) from emp_common_master) + ROW_NUMBER() OVER(ORDER BY desig) AS ID,substring([desig],0,100),'DESIGNATION' from #Desig WHERE substring([desig],0,100) <> '0' and substring([desig],0,100) NOT IN (select [name] from emp_common_master where tag_type='DESIGNATION')"
        myProc &= "delete emp_common_master where tag_type='DESIGNATION' and len(name) <= 0"
        myProc &= "update tmpImport set Desig_id=a.id from emp_common_master a,tmpImport b where substring(b.desig,0,100) = a.name and tag_type='DESIGNATION'"

        myProc &= "--Part5 Grade"
        myProc &= "IF OBJECT_ID('tempdb..#Grade') IS NOT NULL DROP TABLE #Grade"
        myProc &= "select distinct Grade into #Grade from tmpImport where Grade IS NOT NULL"
        myProc &= "insert into emp_common_master(id,[name],tag_type) select (select isnull(max(id),0) from emp_common_master) + ROW_NUMBER() OVER(ORDER BY Grade) AS ID,substring([Grade],0,100),'GRADE' from #Grade WHERE substring([Grade],0,100) <> '0' and substring([Grade],0,100) NOT IN (select [name] from emp_common_master where tag_type='GRADE')"
        myProc &= "delete emp_common_master where tag_type='GRADE' and len(name) <= 0"
        myProc &= "update tmpImport set Grade_id=a.id from emp_common_master a,tmpImport b where substring(b.Grade,0,100) = a.name and tag_type='GRADE'"

        myProc &= "--Part5 Insert Into Employee"
        ' Employee ids continue from the current maximum employee_id, numbered in first-name
        ' order.
        myProc &= "insert into employees(employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,grade_id,birth_date,join_date,confirm_date,card_no,employment_type,machine_no) select (select isnull(max(employee_id),0) from employees) + ROW_NUMBER() OVER(ORDER BY Fst_Nm) AS 'Emp_id',Emp_Code,Fst_Nm,Lst_Nm,Gender,Comp_Id,Loc_Id,Dept_Id,Desig_Id,Grade_Id,Birth_Dt,Join_Dt,Conf_Dt,Card_No,Emp_Type,Dev_Code from tmpImport"

        myProc &= "--Finally"
        myProc &= "drop table tmpImport"

        myProc &= "--Default value"

        ' The defaults fill only NULL or empty columns, so values already set on existing
        ' employees stay as they are. Lookup ids default to the lowest or highest id of the
        ' matching master, and dates default to fixed literals.
        myProc &= "UPDATE employees SET employee_lname = '' where employee_lname IS NULL or len(employee_lname) <= 0"
        myProc &= "UPDATE employees SET gender = 'Male' where gender IS NULL or len(gender) <= 0 or gender not in ('Male','Female')"
        myProc &= "UPDATE employees SET comp_id = (select max(id) from company_detail) where comp_id IS NULL or len(comp_id) <= 0"
        myProc &= "UPDATE employees SET branch_id = (select max(id) from branch_master) where branch_id IS NULL or len(branch_id) <= 0"
        myProc &= "UPDATE employees SET department_id = (select max(id) from emp_common_master where tag_type='DEPARTMENT') where department_id IS NULL or len(department_id) <= 0"
        myProc &= "UPDATE employees SET designation_id = (select max(id) from emp_common_master where tag_type='DESIGNATION') where designation_id IS NULL or len(designation_id) <= 0"
        myProc &= "UPDATE employees SET grade_id = (select max(id) from emp_common_master where tag_type='GRADE') where grade_id IS NULL or len(grade_id) <= 0"
        myProc &= "UPDATE employees SET category_id = (select max(id) from category_master_tra) where category_id IS NULL or len(category_id) <= 0"
        myProc &= "UPDATE employees SET birth_date='01/01/1900' where birth_date IS NULL or len(birth_date) <= 0"
        myProc &= "UPDATE employees SET join_date='01/01/2013' where join_date IS NULL or len(join_date) <= 0"
        myProc &= "UPDATE employees SET confirm_date='01/01/2013' where confirm_date IS NULL or len(confirm_date) <= 0"
        myProc &= "UPDATE employees SET resig_date='01/01/1900' where resig_date IS NULL or len(resig_date) <= 0"
        myProc &= "UPDATE employees SET left_date='01/01/1900' where left_date IS NULL or len(left_date) <= 0"
        myProc &= "UPDATE employees SET retire_date='01/01/1900' where retire_date IS NULL or len(retire_date) <= 0"
        myProc &= "UPDATE employees SET birth_Place = '' where birth_Place IS NULL or len(birth_Place) <= 0"
        myProc &= "UPDATE employees SET card_no = employee_code where card_no IS NULL or len(card_no) <= 0"
        myProc &= "UPDATE employees SET EmployeeRFIDNumber = '' where EmployeeRFIDNumber IS NULL or len(EmployeeRFIDNumber) <= 0"
        myProc &= "UPDATE employees SET employment_type = 'Permanent' where employment_type IS NULL or len(employment_type) <= 0"
        myProc &= "UPDATE employees SET EmployeeDevicePassword = '' where EmployeeDevicePassword IS NULL or len(EmployeeDevicePassword) <= 0"
        myProc &= "UPDATE employees SET EmployeeDeviceGroup = '' where EmployeeDeviceGroup IS NULL or len(EmployeeDeviceGroup) <= 0"
        myProc &= "UPDATE employees SET father_fname = '' where father_fname IS NULL or len(father_fname) <= 0"
        myProc &= "UPDATE employees SET monther_fname = '' where monther_fname IS NULL or len(monther_fname) <= 0"
        myProc &= "UPDATE employees SET monther_lname = '' where monther_lname IS NULL or len(monther_lname) <= 0"
        myProc &= "UPDATE employees SET res_address1 = '' where res_address1 IS NULL or len(res_address1) <= 0"
        myProc &= "UPDATE employees SET res_address2 = '' where res_address2 IS NULL or len(res_address2) <= 0"
        myProc &= "UPDATE employees SET res_country_id = (select min(id) from country_state_city where tag_type='COUNTRY') where res_country_id IS NULL or len(res_country_id) <= 0"
        myProc &= "UPDATE employees SET res_state_id = (select min(id) from country_state_city where tag_type='STATE') where res_state_id IS NULL or len(res_state_id) <= 0"
        myProc &= "UPDATE employees SET res_city_id = (select min(id) from country_state_city where tag_type='CITY') where res_city_id IS NULL or len(res_city_id) <= 0"
        myProc &= "UPDATE employees SET res_pincode = '' where res_pincode IS NULL or len(res_pincode) <= 0"
        myProc &= "UPDATE employees SET per_address1 = '' where per_address1 IS NULL or len(per_address1) <= 0"
        myProc &= "UPDATE employees SET per_address2 = '' where per_address2 IS NULL or len(per_address2) <= 0"
        myProc &= "UPDATE employees SET per_country_id = (select min(id) from country_state_city where tag_type='COUNTRY') where per_country_id IS NULL or len(per_country_id) <= 0"
        myProc &= "UPDATE employees SET per_state_id = (select min(id) from country_state_city where tag_type='STATE') where per_state_id IS NULL or len(per_state_id) <= 0"
        myProc &= "UPDATE employees SET per_city_id = (select min(id) from country_state_city where tag_type='CITY') where per_city_id IS NULL or len(per_city_id) <= 0"
        myProc &= "UPDATE employees SET per_pincode = '' where per_pincode IS NULL or len(per_pincode) <= 0"
        myProc &= "UPDATE employees SET res_phone_no = '' where res_phone_no IS NULL or len(res_phone_no) <= 0"
        myProc &= "UPDATE employees SET res_mobile_no = '' where res_mobile_no IS NULL or len(res_mobile_no) <= 0"
        myProc &= "UPDATE employees SET email = '' where email IS NULL or len(email) <= 0"
        myProc &= "UPDATE employees SET bloodgroup = (select max(id) from emp_common_master where tag_type='BLOODGROUP') where bloodgroup IS NULL or len(bloodgroup) <= 0"
        myProc &= "UPDATE employees SET physical_status = '' where physical_status IS NULL or len(physical_status) <= 0"
        myProc &= "UPDATE employees SET extension_no = '' where extension_no IS NULL or len(extension_no) <= 0"
        myProc &= "UPDATE employees SET login_name = '' where login_name IS NULL or len(login_name) <= 0"
        myProc &= "UPDATE employees SET login_password = '' where login_password IS NULL or len(login_password) <= 0"
        myProc &= "UPDATE employees SET holiday_group = (select max(holiday_id) from holidaygroup_master) where holiday_group IS NULL or len(holiday_group) <= 0"
        myProc &= "UPDATE employees SET leave_group = (select max(id) from leavegroup_master) where leave_group IS NULL or len(leave_group) <= 0"
        myProc &= "UPDATE employees SET shift_groupid = (select max(grp_id) from grp_master_assign) where shift_groupid IS NULL or len(shift_groupid) <= 0"
        myProc &= "UPDATE employees SET paygroup_id = 0 where paygroup_id IS NULL or len(paygroup_id) <= 0"
        myProc &= "UPDATE employees SET ot_alwd = '' where ot_alwd IS NULL or len(ot_alwd) <= 0"
        myProc &= "UPDATE employees SET ot_grp_id = 0 where ot_grp_id IS NULL or len(ot_grp_id) <= 0"
        myProc &= "UPDATE employees SET bonus_alwd = '' where bonus_alwd IS NULL or len(bonus_alwd) <= 0"
        myProc &= "UPDATE employees SET bonus_grp_id = 0 where bonus_grp_id IS NULL or len(bonus_grp_id) <= 0"


        myProc &= "UPDATE employees SET marital_status = 'Unmarried' where marital_status IS NULL or len(marital_status) <= 0"
        myProc &= "UPDATE employees SET nationality = (select max(id) from emp_common_master where tag_type='NATIONALITY') where nationality IS NULL or len(nationality) <= 0"
        myProc &= "UPDATE employees SET religion = (select max(id) from emp_common_master where tag_type='RELIGION') where religion IS NULL or len(religion) <= 0"
        myProc &= "UPDATE employees SET Social_Status = (select max(id) from emp_common_master where tag_type='SOCIALSTATUS') where Social_Status IS NULL or len(Social_Status) <= 0"
        myProc &= "UPDATE employees SET machine_no = (select max(Dev_Code) from Device_info) where machine_no IS NULL or len(machine_no) <= 0"
        myProc &= "UPDATE employees SET bank_account = '' where bank_account IS NULL or len(bank_account) <= 0"
        myProc &= "UPDATE employees SET bank_name = '' where bank_name IS NULL or len(bank_name) <= 0"
        myProc &= "UPDATE employees SET bank_branch_name = '' where bank_branch_name IS NULL or len(bank_branch_name) <= 0"
        myProc &= "UPDATE employees SET code_ifsc = '' where code_ifsc IS NULL or len(code_ifsc) <= 0"
        myProc &= "UPDATE employees SET reason_resign = '' where reason_resign IS NULL or len(reason_resign) <= 0"
        myProc &= "UPDATE employees SET pf_alwd = '' where pf_alwd IS NULL or len(pf_alwd) <= 0"
        myProc &= "UPDATE employees SET pf_no = '' where pf_no IS NULL or len(pf_no) <= 0"
        myProc &= "UPDATE employees SET esi_alwd = '' where esi_alwd IS NULL or len(esi_alwd) <= 0"
        myProc &= "UPDATE employees SET esi_no = '' where esi_no IS NULL or len(esi_no) <= 0"
        myProc &= "UPDATE employees SET Marriage_Date = '01/01/1900' where Marriage_Date IS NULL or len(Marriage_Date) <= 0"
        myProc &= "UPDATE employees SET Emergency_No = '' where Emergency_No IS NULL or len(Emergency_No) <= 0"
        myProc &= "UPDATE employees SET spouse_fname = '' where spouse_fname IS NULL or len(spouse_fname) <= 0"
        myProc &= "UPDATE employees SET spouse_Lname = '' where spouse_Lname IS NULL or len(spouse_Lname) <= 0"
        myProc &= "UPDATE employees SET passport_no = '' where passport_no IS NULL or len(passport_no) <= 0"
        myProc &= "UPDATE employees SET passport_valid_dt = '01/01/1900' where passport_valid_dt IS NULL or len(passport_valid_dt) <= 0"
        myProc &= "UPDATE employees SET drive_licence_no = '' where drive_licence_no IS NULL or len(drive_licence_no) <= 0"
        myProc &= "UPDATE employees SET drive_licence_date = '01/01/1900' where drive_licence_date IS NULL or len(drive_licence_date) <= 0"
        myProc &= "UPDATE employees SET drive_badge_Number = '' where drive_badge_Number IS NULL or len(drive_badge_Number) <= 0"
        myProc &= "UPDATE employees SET drive_badge_exp_date = '01/01/1900' where drive_badge_exp_date IS NULL or len(drive_badge_exp_date) <= 0"
        myProc &= "UPDATE employees SET Election_card_number = '' where Election_card_number IS NULL or len(Election_card_number) <= 0"
        myProc &= "UPDATE employees SET Emp_Height_cms = 0 where Emp_Height_cms IS NULL or len(Emp_Height_cms) <= 0"
        myProc &= "UPDATE employees SET Emp_identy_mark = '' where Emp_identy_mark IS NULL or len(Emp_identy_mark) <= 0"
        myProc &= "UPDATE employees SET Emp_DoctorName = '' where Emp_DoctorName IS NULL or len(Emp_DoctorName) <= 0"
        myProc &= "UPDATE employees SET Emp_lwf_number = '' where Emp_lwf_number IS NULL or len(Emp_lwf_number) <= 0"
        myProc &= "UPDATE employees SET Total_child = 0 where Total_child IS NULL or len(Total_child) <= 0"
        myProc &= "UPDATE employees SET Total_child_studying = 0 where Total_child_studying IS NULL or len(Total_child_studying) <= 0"
        myProc &= "UPDATE employees SET dev_admin = 'USER' where dev_admin IS NULL or len(dev_admin) <= 0"
        myProc &= "UPDATE employees SET shift_id = '' where employee_lname IS NULL or len(employee_lname) <= 0"
        myProc &= "End"


    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The form is closed before the home screen is shown, so nothing on this form should be
        ' used after this line.
        Me.Close()
        myStartupForm.MYHome()
    End Sub
    Private Sub dgvDisp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisp.CellEnter
        ' Name is used, not HeaderText, because the row filter needs the DataTable column name
        ' while the label shows the header caption.
        strFieldNm = dgvDisp.Columns(e.ColumnIndex).Name

        lbl_Search.Text = "Search On " & dgvDisp.Columns(e.ColumnIndex).HeaderText
    End Sub

    ''' <summary>
    ''' Typing while the grid has focus edits txt_Search, so each key goes through its TextChanged
    ''' filter. Tab, Escape and Enter are ignored, Backspace removes the last character if there is
    ''' one, and every other character is appended.
    ''' </summary>
    Private Sub dgvDisp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvDisp.KeyPress
        Try

            Dim icount As Integer
            icount = txt_Search.Text.Length
            If e.KeyChar = ChrW(Keys.Tab) Or e.KeyChar = ChrW(Keys.Escape) Then
                Exit Sub
            ElseIf e.KeyChar = ChrW(Keys.Enter) Then
                Exit Sub
            ElseIf e.KeyChar = ChrW(Keys.Back) Then
                If icount > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, icount - 1)
                End If
                Exit Sub
            End If
            txt_Search.Text = txt_Search.Text & e.KeyChar
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try

            ' Only the four arrow keys go on to GridCol_TextSerch; all other keys are left to the
            ' text box.
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then
                Exit Sub
            End If
            Call GridCol_TextSerch(sender, dgvDisp, e)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Filters Dt_Record's DefaultView, which the bound grid displays, to rows whose value in the
    ''' current search column starts with the typed text.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If Dt_Record Is Nothing Then Exit Sub
            ' With no rows the saved column index is kept; otherwise it is read from the current
            ' cell before the filter changes the rows.
            If (dgvDisp.RowCount - 1) < 0 Then
                vCurCelId = vCurCelId
            ElseIf (dgvDisp.RowCount - 1) = 0 Then
                vCurCelId = dgvDisp.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvDisp.CurrentCell.ColumnIndex

            End If
            If txt_Search.Text.Trim.Length > 0 Then

                ' Convert to System.String lets a prefix match work on non-text columns too.
                ' Single quotes become spaces so they cannot end the literal, and the rest passes
                ' through EscapeLikeText. For "AB" typed on Card_No the filter is
                ' Convert([Card_No],'System.String') Like 'AB%'.
                Dt_Record.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
            Else
                Dt_Record.DefaultView.RowFilter = ""
            End If
            ' After filtering, the first remaining row is selected in the saved column; if no rows
            ' are left, selection is skipped.
            If (dgvDisp.RowCount - 1) < 0 Then Exit Sub
            dgvDisp.CurrentCell = dgvDisp(vCurCelId, 0)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue border on the form's edges. The name check limits drawing to paints
    ''' of the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctlSender As Control = DirectCast(sender, Control)
        If ctlSender.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                ' DrawRectangle with a one-pixel pen covers width plus one pixels, so 1 is
                ' subtracted: on a 400-pixel-wide form the right edge is drawn at x = 399.
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Wired to Resize so the whole form repaints and the border moves to the new edges instead of
    ''' leaving old lines.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ' The mouse press captured the mouse for the header control; releasing it and sending a
        ' caption click makes Windows treat the drag as a title-bar drag and move the form.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Public Sub New(Optional ByVal strDbtype As String = "SQL")
        ' Set before InitializeComponent, so the type is known before any Load-time code runs;
        ' callers that pass nothing get "SQL".
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
    Private Sub btn_Export_Click(sender As Object, e As EventArgs) Handles btn_Export.Click
        ' Exports the rejected rows kept from the last import. The button is made visible only in
        ' the path that fills that table.
        Call ExportDataTableToExcel(Dt_FailedExport, "", True, "")
    End Sub

    ''' <summary>
    ''' Copies Template\ImportEmployeeSalary.csv from the startup folder into the folder the user
    ''' picks. A missing template makes CopyTo throw, which is reported through ShowErrorMessage.
    ''' </summary>
    Private Sub btn_dwnldtmplte_Click(sender As Object, e As EventArgs) Handles btn_dwnldtmplte.Click
        Try

            Dim strTemplatePath As String = strFilepath & "Template\"
            If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim Fullfilename As String = ""
                Fullfilename = ""
                Fullfilename = FolderBrowserDialog1.SelectedPath.Trim
                Fullfilename = Fullfilename & "\"

                ' myfile is typed Object, so Name and CopyTo are bound at run time against the
                ' FileInfo.
                Dim myfile As Object = New System.IO.FileInfo(strTemplatePath & "ImportEmployeeSalary.csv")
                Dim filenm As String = myfile.Name
                ' The target is deleted first, and CopyTo is also called with overwrite set, so an
                ' existing copy is replaced either way.
                If File.Exists(Fullfilename & filenm) = True Then
                    File.Delete(Fullfilename & filenm)
                End If

                myfile.CopyTo(Path.Combine(Fullfilename, myfile.Name), True)
                MessageBox.Show("Template downloaded successfully at your location.", "Template Downloaded", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
End Class
