' Imports attendance punch logs from a text file for a device picked in a combo, shows them in a
' grid, and saves them into the attendance transaction table. Picking a device stores its code,
' type, product and working status. Browsing a file then sends it, by device type, either to the
' tab-separated reader (tag "1") or to the quoted-field reader for two Face products (tag "2"),
' and both readers fill the shared Ds_Record. A SortDate column holds each punch's calendar date,
' and the date pickers and the search box filter Ds_Record's default view on it. Saving writes
' that filtered view into a staging table, tmpTxtImport, in the dialect of the configured database
' type. It then copies rows that match an employee card and a device code into Tran_DeviceAttRec,
' and a NOT EXISTS check skips punches already stored for the same card and minute.
Imports System.IO
Imports System.IO.StreamReader
Imports BCLWorkforce
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices

''' <summary>
''' The fields below are shared by the browse, filter and save handlers: Ds_Record is rebuilt on
''' each browse, while the device details change only when the device combo changes.
''' </summary>
Public Class frmImportTxtNew
    Dim objDevice As BCLWorkforce.BCLDevice
    Dim objDevice1 As BCLWorkforce.BCLDevice
    ''' <summary>
    ''' Startup folder with a trailing backslash, set in Load; the browsed file is copied here and
    ''' the Face reader opens the copy from here.
    ''' </summary>
    Dim strFilepath As String
    Dim strFileNm As String
    ''' <summary>
    ''' Working set for the current file: table 0 is rebuilt by Create_Dataset (tab-separated
    ''' layout) or Create_AttData (Face layout) on each browse, and its DefaultView filter decides
    ''' both which rows the grid shows and which rows Save writes.
    ''' </summary>
    Dim Ds_Record As DataSet
    Dim strFieldNm As String
    Dim strFieldNm1 As String
    Dim strDtFormat As String
    Dim strDevCode As String
    ''' <summary>
    ''' Column index the search filter works on; it keeps its last value when the grid has no rows,
    ''' so a search can still name a column.
    ''' </summary>
    Dim vCurCelId As Integer
    Dim intDevId As Integer
    ''' <summary>
    ''' Progress dialog; btnSave_Click replaces it with a new instance for each save and disposes it
    ''' in Finally, and the browse error path disposes it too.
    ''' </summary>
    Dim df As New MyProgress
    ''' <summary>
    ''' Device list from GetDevice; it is filtered briefly by Dev_id to read one device's details,
    ''' then unfiltered again.
    ''' </summary>
    Dim Dt_Device As DataTable
    ''' <summary>
    ''' Dev_WorkingStat of the picked device; both browsing and Save_2 refuse to go on unless it
    ''' reads ONLINE when upper-cased.
    ''' </summary>
    Dim strDevStatus As String
    ''' <summary>
    ''' Dev_Type of the picked device, matched exactly against the case labels in btnBrowse_Click;
    ''' any other value reads no file.
    ''' </summary>
    Dim strBrand As String
    Dim strProduct As String
    ''' <summary>
    ''' "1" for the tab-separated layout, "2" for the Face layout; it picks the grid columns in
    ''' Fill_Grid and the routine (Save_1 or Save_2) in btnSave_Click.
    ''' </summary>
    Dim strTag As String
    ''' <summary>
    ''' Database type passed to the constructor; the code compares it with SQL, ACCESS and ORACLE,
    ''' and other values take the final Else branches of the save routines.
    ''' </summary>
    Dim strDbType As String
    ''' <summary>
    ''' One row per distinct Card_No in the current view, used only for the Total Employee count.
    ''' </summary>
    Dim distinctTable As DataTable
    ''' <summary>
    ''' Column count of the tab-separated table, taken right after FillDataset and before
    ''' VerifyPunchDate adds SortDate. Save_1 creates the staging table without DaiGong when it is 9
    ''' and with DaiGong otherwise, and drops DaiGong after the bulk load when it is above 9.
    ''' </summary>
    Dim intColCnt As Integer

    ''' <summary>
    ''' Prepares the form: clears the totals, applies the theme, records the startup folder, keeps
    ''' Save disabled until a file is read, selects the first date format and loads the devices. For
    ''' ACCESS it then requires the regional short date dd/MM/yyyy and long time HH:mm:ss, because
    ''' btnSave_Click converts punch times between text and Date with culture-dependent conversions;
    ''' otherwise it warns and returns to the home form.
    ''' </summary>
    Private Sub frmImportTxtNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            lbl_TotalEmp.Text = ""
            lbl_TotalRecord.Text = ""

            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            strFilepath = ""
            ' Concatenated with the bare file name in btnBrowse_Click, so the trailing backslash
            ' is needed to form a path inside the startup folder.
            strFilepath = Application.StartupPath & "\"

            btnSave.Enabled = False
            cboDtFormat.SelectedIndex = 0

            Call Fill_DeviceCombo_DataTable()

            ' The culture patterns are compared as exact strings, so a pattern such as d/M/yyyy or
            ' H:mm:ss also triggers the warning below.
            Dim userDtFormat As String = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
            Dim userTmFormat As String = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern

            If strDbType = "ACCESS" AndAlso ((userDtFormat <> "dd/MM/yyyy") Or (userTmFormat <> "HH:mm:ss")) Then
                MessageBox.Show("To download punch from file... Set the Datetime format as below : " & Chr(13) & Chr(13) & _
                                "     Short/Long Date = " & """dd/MM/yyyy""" & _
                                Chr(13) & "     Short/Long Time = " & """HH:mm:ss"" ", "Regional Settings", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myStartupForm.MYHome()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Parses every row's punch_time with Get_ISO in the chosen date format into a new SortDate
    ''' column, then sets the date pickers to the earliest and latest dates and fills in the totals.
    ''' It works on the Ds_Record field, not on its argument. It must run once per freshly built
    ''' table, because adding SortDate a second time raises on the duplicate column name. It returns
    ''' True only when every row parsed; on the first bad row it names that row's Sno, card and
    ''' time, resets the form to its no-file state and returns False.
    ''' </summary>
    Private Function VerifyPunchDate(ByVal strPath As DataSet) As Boolean
        VerifyPunchDate = False
        Try
            Dim rno As Integer
            Dim DtTime As String
            Dim Card_No As String
            Dim sno As String

            Ds_Record.Tables(0).Columns.Add("SortDate", GetType(System.DateTime))

            Try
                For rno = 0 To Ds_Record.Tables(0).Rows.Count - 1
                    sno = CStr(Ds_Record.Tables(0).Rows(rno)("Sno"))
                    Card_No = CStr(Ds_Record.Tables(0).Rows(rno)("Card_No"))
                    DtTime = CStr(Ds_Record.Tables(0).Rows(rno)("punch_time"))
                    ' Only the date part is kept: with DD/MM/YYYY, a time whose text starts
                    ' 25/12/2019 gives day 25 of month 12 of 2019 at midnight, which lets the
                    ' picker range include the whole last day.
                    Ds_Record.Tables(0).Rows(rno)("SortDate") = Get_ISO(cboDtFormat.Text.Trim(), DtTime)
                Next
                ' Setting the picker text raises ValueChanged, so Filter_Record already runs here,
                ' and once both pickers are set the range covers every row. With no rows, Compute
                ' returns DBNull and the assignment raises, so an empty file ends in the same
                ' format message.
                dtpFrom.Text = Ds_Record.Tables(0).Compute("min(SortDate)", "")
                dtpTo.Text = Ds_Record.Tables(0).Compute("max(SortDate)", "")
            Catch ex As Exception
                MessageBox.Show("Punch date in text file is not in " & cboDtFormat.Text & " format " & Chr(13) & _
                                "For Sno=[" & sno & "], EnrollId=[" & Card_No & "], Punch Time=[" & DtTime & "]  " _
                                & Chr(13) & "Select date format as in text file....", "Invalid File Format/Punch Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                btnBrowse.Enabled = True
                btnSave.Enabled = False
                btnExit.Text = "E&xit"
                btnSave.Enabled = False
                txtPath.Text = String.Empty
                dgvDisp.DataSource = Nothing
                lbl_TotalEmp.Text = ""
                lbl_TotalRecord.Text = ""
                Exit Function
            End Try

            ' ToTable(True, "Card_No") keeps the distinct card numbers of the current view; for
            ' example, 120 punches from 3 cards give Total Employee : 3.
            distinctTable = New DataTable()
            distinctTable = Ds_Record.Tables(0).DefaultView.ToTable(True, "Card_No")

            lbl_TotalEmp.Text = "Total Employee : " & distinctTable.Rows.Count
            lbl_TotalRecord.Text = "Total Punch : " & Ds_Record.Tables(0).Rows.Count
            VerifyPunchDate = True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Starts a fresh Ds_Record with the ten-column tab-separated layout. FillDataset writes
    ''' columns 0 to 7 by index and DaiGong and Punch_Time by name, and Save_1's staging tables list
    ''' the same columns in the same order, so the order here must not change. Punch_Time stays text
    ''' so that Get_ISO can parse it in the user's chosen format.
    ''' </summary>
    Private Sub Create_Dataset()
        Try
            Ds_Record = New DataSet
            Dim Dt_FileData As DataTable = New DataTable("Table")

            Dt_FileData.Columns.Add("Sno", Type.GetType("System.Int64"))
            Dt_FileData.Columns.Add("Device_Id", Type.GetType("System.Int64"))
            Dt_FileData.Columns.Add("Card_No", Type.GetType("System.Int64"))
            Dt_FileData.Columns.Add("Name", Type.GetType("System.String"))
            Dt_FileData.Columns.Add("Gmno", Type.GetType("System.Int64"))
            Dt_FileData.Columns.Add("Mode", Type.GetType("System.Int64"))
            Dt_FileData.Columns.Add("InOut", Type.GetType("System.String"))
            Dt_FileData.Columns.Add("AntiPass", Type.GetType("System.Int64"))
            Dt_FileData.Columns.Add("DaiGong", Type.GetType("System.Int64"))
            Dt_FileData.Columns.Add("Punch_Time", Type.GetType("System.String"))
            Ds_Record.Tables.Add(Dt_FileData)

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the file named in txtPath, not the argument, and turns each tab-separated line whose
    ''' first field is an integer into a row. The field count decides where the time sits: 9 fields
    ''' put it in field 8, 7 fields in field 6, and any other count takes the trimmed field 9 as the
    ''' time and field 8 as DaiGong. A line with some other count under 10 raises on field 9 and
    ''' ends the read with an error message, keeping the rows added so far.
    ''' </summary>
    Private Sub FillDataset(ByVal strPath_ As String)
        Try
            Call Create_Dataset()
            Dim ime As String
            Dim dtf As String
            Dim Dt_Row As DataRow
            Dim Arr(9) As String
            Dim rno As Integer

            Using FS As FileStream = New FileStream(txtPath.Text, FileMode.Open)
            Dim sr As System.IO.StreamReader
            sr = New System.IO.StreamReader(FS)
            sr.BaseStream.Seek(0, SeekOrigin.Begin)
            Dim RcdStr As String
            ' The first line is read and discarded as a header before the loop starts.
            RcdStr = sr.ReadLine()

            RcdStr = sr.ReadLine()
            While Not RcdStr Is Nothing
                Arr = RcdStr.Split(vbTab)
                Dim n As Integer
                ' Lines whose first field is not an integer, such as a blank line or a repeated
                ' header, never produce a row.
                If Integer.TryParse(Arr(0), n) Then
                    ' For example, a 9-field line with fields 5, 101, 2001, A, 1, 1, 0, 0 and a
                    ' time puts the time into Punch_Time with DaiGong 0; a 10-field line carries
                    ' DaiGong in field 8 and the time in field 9.
                    If Arr.Length = 9 Then
                        dtf = Arr(8)
                        ime = 0
                    Else
                        If Arr.Length = 7 Then
                            dtf = Arr(6)
                            ime = 0
                        Else
                            dtf = Trim(Arr(9))
                            Integer.TryParse(Arr(8), n)
                            ime = n
                        End If
                    End If
                    Dt_Row = Ds_Record.Tables(0).NewRow()
                    ' Columns.Count - 3 is 7 for the ten-column table, so this loop covers Sno
                    ' through AntiPass, and DaiGong and Punch_Time are set by name below. Name and
                    ' InOut keep the raw text; the others are parsed as integers, and a failed
                    ' parse stores 0 because TryParse zeroes n. Indexes past the line's end stay
                    ' DBNull, so a 7-field line has no AntiPass.
                    For rno = 0 To Ds_Record.Tables(0).Columns.Count - 3
                        If rno = 6 Then
                            Dt_Row("InOut") = Arr(6)
                        ElseIf rno = 3 Then
                            Dt_Row("Name") = Arr(3)
                        Else
                            If rno < Arr.Length Then
                                Integer.TryParse(Arr(rno), n)
                                Dt_Row(rno) = n
                            End If
                        End If
                    Next
                    Dt_Row("DaiGong") = ime
                    Dt_Row("Punch_Time") = dtf
                    Ds_Record.Tables(0).Rows.Add(Dt_Row)

                End If
                RcdStr = sr.ReadLine()
            End While
            ' The reader is closed explicitly, and the Using block then disposes the stream on
            ' every path.
            sr.Close()
            FS.Close()
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Starting point of an import: it requires an online device and a chosen date format, lets the
    ''' user pick a .txt file, copies it to the startup folder, and then reads it with the reader
    ''' that matches the device type. Once a file is chosen, Browse is locked and Exit reads Cancel,
    ''' which btnExit_Click uses to clear the loaded data.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            If strDevStatus.ToUpper <> "ONLINE" Then
                MessageBox.Show("Sorry you cannot import data against this device. Because device is offline.", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            GC.Collect()
            GC.WaitForPendingFinalizers()

            If cboDtFormat.Text.Trim = String.Empty Then
                MessageBox.Show("Please select date format...!", "Invalid date format", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' VerifyPunchDate and Validate_Date read the combo text again rather than this field,
            ' so the format selected at the time of each call is the one used.
            strDtFormat = cboDtFormat.Text.Trim

            Dim choofdlog As OpenFileDialog
            Dim fdlg As OpenFileDialog
            choofdlog = New OpenFileDialog

            fdlg = choofdlog
            fdlg.Title = "Open file dialog"
            fdlg.InitialDirectory = "C:\"
            fdlg.Filter = "AGL log files (*.txt)|*.txt"
            fdlg.FilterIndex = 2
            fdlg.RestoreDirectory = True

            If fdlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The full path chosen here is what FillDataset later opens through txtPath.
                strFileNm = fdlg.FileName
                txtPath.Text = strFileNm

                If strFileNm.Length > 0 Then
                    btnBrowse.Enabled = False
                    btnExit.Text = "&Cancel"
                    btnSave.Enabled = True
                Else
                    btnBrowse.Enabled = True
                    btnExit.Text = "E&xit"
                    btnSave.Enabled = False
                End If

                ' The Face path reads this copy in the startup folder, replacing any file there
                ' with the same name unless the chosen file is that one. The tab-separated path
                ' reads the file where it was chosen.
                If Not String.Equals(Path.GetFullPath(strFileNm), Path.GetFullPath(strFilepath & Path.GetFileName(strFileNm)), StringComparison.OrdinalIgnoreCase) Then
                If File.Exists(strFilepath & Path.GetFileName(strFileNm)) Then File.Delete(strFilepath & Path.GetFileName(strFileNm))
                File.Copy(strFileNm, strFilepath & Path.GetFileName(strFileNm))
                End If

                Select Case strBrand
                    ' Device types that use the tab-separated layout, matched exactly, including
                    ' case and spacing.
                    Case "Finger", "Face & Finger", "Finger & Camera", "Face & Camera", "Face, Finger & Camera", "Palm & Finger"
                        strTag = "1"
                        FillDataset(strFileNm)
                        ' Captured before VerifyPunchDate adds SortDate, so it counts only the
                        ' columns from Create_Dataset.
                        intColCnt = Ds_Record.Tables(0).Columns.Count
                        If VerifyPunchDate(Ds_Record) Then
                            Fill_Grid(strTag)
                        Else
                            txtPath.Text = ""
                            btnExit.Text = "E&xit"
                        End If

                    Case "Face"
                        ' Only these two product codes use the Face reader; the grid is bound to
                        ' the empty table first, and rows appear as Download_Hanvon adds them.
                        If strProduct = "S-F1K" Or strProduct = "S-F2K" Then
                            strTag = "2"
                            Create_AttData()
                            Fill_Grid(strTag)
                            ' Reads the copy in the startup folder, not the original path.
                            Call Download_Hanvon(strFilepath & Path.GetFileName(strFileNm))
                            ' As in VerifyPunchDate, the pickers take the log's first and last day,
                            ' so the date filter that search and Save go through keeps every row.
                            If Ds_Record.Tables(0).Rows.Count > 0 Then
                                dtpFrom.Text = Ds_Record.Tables(0).Compute("min(SortDate)", "")
                                dtpTo.Text = Ds_Record.Tables(0).Compute("max(SortDate)", "")
                            End If
                        End If
                End Select
            End If

        Catch ex As Exception
            ' Resets the progress dialog and the cursor before the error is reported.
            df.Dispose()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the date at the start of a punch string into a Date, using an upper-case format name
    ''' from the combo and ignoring the time. The separator is taken from the format itself: index 2
    ''' for formats that start with a day, a month or a two-digit year, and index 4 for formats that
    ''' start with a four-digit year. Only the first 10 characters (8 for two-digit years) are
    ''' split, so each part must be zero-padded. A format not listed returns the default Date;
    ''' impossible values, short strings or non-numeric parts raise, which callers treat as a format
    ''' mismatch.
    ''' </summary>
    Private Function Get_ISO(ByVal date_format As String, ByVal strDate As String) As Date
        Dim myDate() As String
        Dim strSplitab As String
        If date_format = "DD/MM/YYYY" Or date_format = "DD-MM-YYYY" Or date_format = "DD.MM.YYYY" Then
            strSplitab = date_format.Substring(2, 1)
            myDate = Split(strDate.Substring(0, 10), strSplitab)
            ' For example, DD/MM/YYYY with text starting 25/12/2019 splits into 25, 12 and 2019,
            ' and the constructor takes them as year 2019, month 12, day 25.
            Get_ISO = New DateTime(CInt(myDate(2)), CInt(myDate(1)), CInt(myDate(0)))
        ElseIf date_format = "MM/DD/YYYY" Or date_format = "MM-DD-YYYY" Or date_format = "MM.DD.YYYY" Then
            strSplitab = date_format.Substring(2, 1)
            myDate = Split(strDate.Substring(0, 10), strSplitab)
            Get_ISO = New DateTime(CInt(myDate(2)), CInt(myDate(0)), CInt(myDate(1)))
        ElseIf date_format = "YYYY/MM/DD" Or date_format = "YYYY-MM-DD" Or date_format = "YYYY.MM.DD" Then
            strSplitab = date_format.Substring(4, 1)
            myDate = Split(strDate.Substring(0, 10), strSplitab)
            Get_ISO = New DateTime(CInt(myDate(0)), CInt(myDate(1)), CInt(myDate(2)))
        ElseIf date_format = "YYYY/DD/MM" Or date_format = "YYYY-DD-MM" Or date_format = "YYYY.DD.MM" Then
            strSplitab = date_format.Substring(4, 1)
            myDate = Split(strDate.Substring(0, 10), strSplitab)
            Get_ISO = New DateTime(CInt(myDate(0)), CInt(myDate(2)), CInt(myDate(1)))
        ElseIf date_format = "DD/MM/YY" Or date_format = "DD-MM-YY" Or date_format = "DD.MM.YY" Then
            strSplitab = date_format.Substring(2, 1)
            myDate = Split(strDate.Substring(0, 8), strSplitab)
            ' Two-digit years take the first two digits of the current year: in any year from 2000
            ' to 2099 the prefix is 20, so 05 becomes 2005 and 99 becomes 2099.
            Get_ISO = New DateTime(CInt(Now.Year.ToString.Substring(0, 2) & myDate(2)), CInt(myDate(1)), CInt(myDate(0)))
        ElseIf date_format = "MM/DD/YY" Or date_format = "MM-DD-YY" Or date_format = "MM.DD.YY" Then
            strSplitab = date_format.Substring(2, 1)
            myDate = Split(strDate.Substring(0, 8), strSplitab)
            Get_ISO = New DateTime(CInt(Now.Year.ToString.Substring(0, 2) & myDate(2)), CInt(myDate(0)), CInt(myDate(1)))
        ElseIf date_format = "YY/MM/DD" Or date_format = "YY-MM-DD" Or date_format = "YY.MM.DD" Then
            strSplitab = date_format.Substring(2, 1)
            myDate = Split(strDate.Substring(0, 8), strSplitab)
            Get_ISO = New DateTime(CInt(Now.Year.ToString.Substring(0, 2) & myDate(0)), CInt(myDate(1)), CInt(myDate(2)))
        ElseIf date_format = "YY/DD/MM" Or date_format = "YY-DD-MM" Or date_format = "YY.DD.MM" Then
            strSplitab = date_format.Substring(2, 1)
            myDate = Split(strDate.Substring(0, 8), strSplitab)
            Get_ISO = New DateTime(CInt(Now.Year.ToString.Substring(0, 2) & myDate(0)), CInt(myDate(2)), CInt(myDate(1)))
        End If

        Return Get_ISO
    End Function

    ''' <summary>
    ''' Binds the grid to table 0 of Ds_Record and sets up its columns for the layout named by
    ''' strTag; SortDate is added for both layouts with width 0. For tag "1", DaiGong is added only
    ''' when the table has that column.
    ''' </summary>
    Private Sub Fill_Grid(ByVal strTag As String)
        Try
            If Ds_Record.Tables(0) Is Nothing Then
                Exit Sub
            Else
                dgvDisp.DataSource = Nothing
                dgvDisp.DataSource = Ds_Record.Tables(0)
                dgvDisp.GridDateFormat = "dd/MM/yyyy"

                If strTag = "1" Then
                    dgvDisp.CreateTextBox("Sno", "Sno", 80, True, True)
                    dgvDisp.CreateTextBox("Device_Id", "Device Code", 120, True, True)
                    dgvDisp.CreateTextBox("Card_No", "Card No", 120, True, True)
                    dgvDisp.CreateTextBox("Name", "Employee Name", 300, True, True)
                    dgvDisp.CreateTextBox("gmno", "gmno", 100, True, False)
                    dgvDisp.CreateTextBox("mode", "mode", 100, True, False)
                    dgvDisp.CreateTextBox("InOut", "InOut", 100, True, False)


                    dgvDisp.CreateTextBox("AntiPass", "AntiPass", 100, True, False)
                    If Ds_Record.Tables(0).Columns.Contains("DaiGong") Then dgvDisp.CreateTextBox("DaiGong", "DaiGong", 100, True, False)

                    dgvDisp.CreateTextBox("Punch_Time", "Punch Time", 200, True, True)
                ElseIf strTag = "2" Then
                    dgvDisp.CreateTextBox("Sno", "Sno", 80, True, True)
                    dgvDisp.CreateTextBox("Punch_Month", "Punch Month", 120, True, True)
                    dgvDisp.CreateTextBox("Dev_Code", "Device Code", 120, True, True)
                    dgvDisp.CreateTextBox("Card_No", "Card No", 120, True, True)
                    dgvDisp.CreateTextBox("Dev_Verify", "Verify Mode", 100, True, True)
                    dgvDisp.CreateTextBox("Punch_Time", "Punch Time", 200, True, True)
                End If
                ' SortDate is created for both layouts because Filter_Record filters on it
                ' whichever reader filled the table.
                dgvDisp.CreateTextBox("SortDate", "SortDate", 0, False, False)
                ' Punch_Time takes up the width left over by the fixed-width columns.
                dgvDisp.Columns("Punch_Time").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a blue frame along the form's edge when the sender is the form itself; the -1 keeps
    ''' the rectangle inside the drawable area, and other senders draw nothing.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl_para As Control = CType(sender, Control)

        If ctrl_para.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Repaints the whole form; it has the event-handler signature so that it can be attached to an
    ''' event.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Windows message for a left click in the non-client area; with HT_CAPTION as the hit-test
    ''' value, Windows treats the click as one on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1

    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Win32 SendMessage from user32, declared with integer wParam and lParam for the drag message
    ''' below.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function


    ''' <summary>
    ''' Lets the user drag the form by its header label or panel: releasing the mouse capture and
    ''' then sending the caption click makes Windows start its own move, as if the title bar had
    ''' been pressed.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

#Region "save"

    ''' <summary>
    ''' Validates every punch date, asks for confirmation showing the picker range, and hands off to
    ''' Save_1 or Save_2 by strTag while a progress dialog is shown.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            strDtFormat = cboDtFormat.Text
            If Validate_Date(strDtFormat) = False Then Exit Sub

            ' The range shown is the picker text, which is also the range the default-view filter
            ' applies to the rows being saved.
            If MessageBox.Show("Are you sure to save punch record from " & dtpFrom.Text & " to " & dtpTo.Text & "", GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                df = New MyProgress
                df.show_data("Please Wait ...Processing")

                Dim rno As Integer
                Dim dt As Date
                Dim strdt As String
                Dim strPunchTime As String
                Dim strAllTime As String
                ' For ACCESS, each punch_time is rewritten as the SortDate text plus H:mm, so a
                ' punch at 08:05:33 on day 25, month 12 becomes that date's dd/MM/yyyy text
                ' followed by 8:05, and the seconds are lost. Both conversions use the regional
                ' formats that Load requires. The loop covers every row of the table, while the
                ' save routines write only the rows in the default view.
                If strDbType = "ACCESS" Then
                    For rno = 0 To Ds_Record.Tables(0).Rows.Count - 1
                        dt = Ds_Record.Tables(0).Rows(rno)("punch_time")
                        ' The hour is not padded and the minute is padded to two digits, so 8:05
                        ' rather than 08:05.
                        strPunchTime = CStr(dt.Hour) & ":" & dt.Minute.ToString.PadLeft(2, "0")
                        strdt = Ds_Record.Tables(0).Rows(rno)("sortdate")
                        strAllTime = strdt & " " & strPunchTime
                        Ds_Record.Tables(0).Rows(rno)("punch_time") = strAllTime
                    Next
                    Ds_Record.AcceptChanges()
                End If

                If strTag = "1" Then
                    Save_1()
                ElseIf strTag = "2" Then
                    Save_2()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Runs whether or not the user confirmed; after a No it disposes the instance left
            ' from an earlier save or from the field initializer.
            df.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Parses the punch times again with Get_ISO in the combo's format before saving, and returns
    ''' True when all of them parse. A parse failure raises inside Get_ISO and lands in the inner
    ''' Catch, which paints grid row i red, shows the offending value and returns False. The outer
    ''' Catch only reports other errors, leaving the result False.
    ''' </summary>
    Private Function Validate_Date(ByVal strFormat As String) As Boolean
        Validate_Date = False

        Try
            Validate_Date = False

            Dim i As Integer
            Dim dt As Date
            Dim strdt As Object = ""
            strFormat = strFormat.Replace("D", "d")
            strFormat = strFormat.Replace("Y", "y")
            Try
                For i = 0 To Ds_Record.Tables(0).DefaultView.ToTable.Rows.Count - 1
                    ' For the Face layout Punch_Time is a DateTime, so it is turned into text in
                    ' the current culture before Get_ISO cuts its first characters.
                    strdt = Ds_Record.Tables(0).Rows(i)("Punch_Time")

                    dt = Get_ISO(cboDtFormat.Text, strdt)
                    Dim formats() = dt.GetDateTimeFormats()

                    If IsDate(dt) = False Then
                        dgvDisp.Rows(i).DefaultCellStyle.BackColor = Color.Red
                        dgvDisp.Focus()

                        MessageBox.Show("" & strdt & " is not in " & cboDtFormat.Text & "", "Invalid Date Time Format.... ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Validate_Date = Not Validate_Date
                        Exit Function
                    End If
                Next
                Validate_Date = True

            Catch ex As Exception
                Validate_Date = False
                dgvDisp.Rows(i).DefaultCellStyle.BackColor = Color.Red
                dgvDisp.Focus()

                MessageBox.Show("" & strdt & " is not in " & cboDtFormat.Text & "", "Invalid Date Time Format.... ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function

            End Try

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Saves the tab-separated layout. It recreates the staging table tmpTxtImport in the dialect
    ''' of strDbType, with or without DaiGong depending on intColCnt, bulk loads the current default
    ''' view into it, then copies new punches into Tran_DeviceAttRec. Every statement, DDL included,
    ''' goes through DeleteBackup on a new BCLDevice. The staging columns follow the order of
    ''' Create_Dataset's table, and SortDate is removed before the load so the two match.
    ''' </summary>
    Private Sub Save_1()
        Try
            Dim strSqlQry As String
            If strDbType.ToUpper = "SQL" Then
                Using Objcommon As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                    ' The SQL batch drops and recreates the table in a single call, so there is no
                    ' separate existence check on this path.
                    If intColCnt = 9 Then
                        strSqlQry = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpTxtImport') drop table tmpTxtImport;" & _
                                   "CREATE TABLE [dbo].[tmpTxtImport](" & _
                                 "[sno] [int] NULL," & _
                                 "[Device_Id] [nvarchar](50) NULL," & _
                                 "[Card_No] [int] NULL," & _
                                 "[Name] [nvarchar](50) NULL," & _
                                 "[Gmno] [int] NULL," & _
                                 "[Mode] [int] NULL," & _
                                 "[InOut] [varchar] (20) NULL," & _
                                 "[AntiPass] [int] NULL," & _
                                 "[Punch_Time] [varchar] (30)" & _
                                ") ON [PRIMARY]"
                    Else
                        strSqlQry = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpTxtImport') drop table tmpTxtImport;" & _
                                   "CREATE TABLE [dbo].[tmpTxtImport](" & _
                                 "[sno] [int] NULL," & _
                                 "[Device_Id] [nvarchar](50) NULL," & _
                                 "[Card_No] [int] NULL," & _
                                 "[Name] [nvarchar](50) NULL," & _
                                 "[Gmno] [int] NULL," & _
                                 "[Mode] [int] NULL," & _
                                 "[InOut] [varchar] (20) NULL," & _
                                 "[AntiPass] [int] NULL," & _
                                 "[DaiGong] [int] NULL," & _
                                 "[Punch_Time] [varchar] (30)" & _
                                ") ON [PRIMARY]"
                    End If
                    Objcommon.DeleteBackup(strSqlQry, strDbType)
                End Using
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' On ACCESS the existence check goes through TableExist, and the drop runs as its
                ' own statement before the CREATE.
                If TableExist("tmpTxtImport", G_ConString, strDbType) Then
                    strSqlQry = "drop table tmpTxtImport"
                    Using Objcommon As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                        Objcommon.DeleteBackup(strSqlQry, strDbType)
                    End Using
                End If

                Using Objcommon As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                    If intColCnt = 9 Then
                        strSqlQry = "CREATE TABLE tmpTxtImport(" & _
                                     "[sno] number NULL," & _
                                     "[Device_Id] char(50) NULL," & _
                                     "[Card_No] number NULL," & _
                                     "[Name] char(50) NULL," & _
                                     "[Gmno] number NULL," & _
                                     "[Mode] number NULL," & _
                                     "[InOut] char(20) NULL," & _
                                     "[AntiPass] number NULL," & _
                                     "[Punch_Time] char(30))"
                    Else
                        strSqlQry = "CREATE TABLE tmpTxtImport(" & _
                                     "[sno] number NULL," & _
                                     "[Device_Id] char(50) NULL," & _
                                     "[Card_No] number NULL," & _
                                     "[Name] char(50) NULL," & _
                                     "[Gmno] number NULL," & _
                                     "[Mode] number NULL," & _
                                     "[InOut] char(20) NULL," & _
                                     "[AntiPass] number NULL," & _
                                     "[DaiGong] number NULL," & _
                                     "[Punch_Time] char(30))"
                    End If

                    Objcommon.DeleteBackup(strSqlQry, strDbType)
                End Using
            Else
                ' The remaining type, which the constructor documents as ORACLE, drops the table
                ' through the SP_Drop_tmpTxtImport procedure and names the mode column Mode_Ora;
                ' the rename before the bulk load depends on that name.
                Using Objcommon As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                    strSqlQry = "SP_Drop_tmpTxtImport"
                    Objcommon.DeleteBackup(strSqlQry, strDbType)
                End Using
                Using Objcommon As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                    If intColCnt = 9 Then
                        strSqlQry = "CREATE TABLE tmpTxtImport (sno int,Device_Id nvarchar2(50),Card_No int,Name nvarchar2(50),Gmno int,Mode_Ora int,InOut varchar2(20),AntiPass int,Punch_Time varchar2(30))"
                    Else
                        strSqlQry = "CREATE TABLE tmpTxtImport (sno int,Device_Id nvarchar2(50),Card_No int,Name nvarchar2(50),Gmno int,Mode_Ora int,InOut varchar2(20),AntiPass int,DaiGong int,Punch_Time varchar2(30))"
                    End If
                    Objcommon.DeleteBackup(strSqlQry, strDbType)
                End Using
            End If


            ' SortDate has no column in the staging table, so it is removed before the load.
            If Ds_Record.Tables(0).Columns.Contains("SortDate") Then Ds_Record.Tables(0).Columns.Remove("SortDate")
            Using BC As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                strSqlQry = "delete from tmpTxtImport"
                If strDbType = "ORACLE" Then
                    ' Column 5 is Mode in Create_Dataset's order; for ORACLE it is renamed to
                    ' match the staging column Mode_Ora.
                    Ds_Record.Tables(0).Columns(5).ColumnName = "Mode_Ora"
                    Ds_Record.AcceptChanges()
                End If
                ' Only the rows in the default view, that is, inside the picker range and matching
                ' the search text, are sent; the delete statement on tmpTxtImport is passed along
                ' with the table.
                Dim boolSave As Boolean = BC.BulkInsert_tran(Ds_Record.Tables(0).DefaultView.ToTable, "tmpTxtImport", strSqlQry, strDbType)
                If boolSave = True Or boolSave = -1 Then
                    Dim strdtfmt = cboDtFormat.Text.Trim.ToUpper

                    ' For SQL and ORACLE, a non-empty message from Validate_Deletion, called with
                    ' the upper-cased date format, stops the save after the staging load;
                    ' Tran_DeviceAttRec is untouched and the file stays loaded.
                    If strDbType.ToUpper = "SQL" Or strDbType.ToUpper = "ORACLE" Then
                        Using objCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SET_DATEFORMAT", strDbType, 1)
                            Try
                                Dim strmsg As String = objCommonMaster.Validate_Deletion(0, strDbType, strdtfmt, Date.MinValue)
                                If strmsg.Length > 0 Then
                                    MessageBox.Show(strmsg, "Validation", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                    df.Close()
                                    Exit Sub
                                End If
                            Catch ex As Exception
                                MessageBox.Show(ex.Message.ToString)
                            End Try
                        End Using
                    End If

                    ' Drops DaiGong from the staging table when it was created with that column,
                    ' after the bulk load has filled it.
                    If intColCnt > 9 Then
                        Using BC1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                            strSqlQry = "ALTER TABLE tmpTxtImport DROP COLUMN DaiGong"
                            BC1.DeleteBackup(strSqlQry, strDbType)
                        End Using
                    End If

                    If strDbType.ToUpper = "SQL" Then
                        Using BC1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                            ' Copies into #tmpTxtImport the staging rows with no stored punch for
                            ' the same card whose first 16 characters of style-120 text match,
                            ' which for a datetime is down to the minute. It then inserts them
                            ' joined to employees by card and to Device_info by Device_Id =
                            ' Dev_code, and the inner joins drop rows with no matching employee or
                            ' device code. Mode becomes a verify label: for example, 51 gives
                            ' Fp_IN, 153 gives Card_OT, and any unlisted mode gives an empty
                            ' string. Punch_month is today's date as mm/dd/yyyy text, not the
                            ' punch's month.
                            strSqlQry = "SELECT * into #tmpTxtImport FROM tmpTxtImport c WHERE NOT EXISTS (SELECT b.* FROM employees a inner join Tran_DeviceAttRec b on b.emp_id = a.employee_id and a.card_no=b.card_number WHERE  b.card_number = c.card_no AND CONVERT(VARCHAR(16),b.Att_PunchRecDate, 120)= CONVERT(VARCHAR(16),c.punch_time, 120) ) order by card_no; " & _
                                      "  insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_direction,Punch_RawDate,Dev_Verify,Punch_tag,Aprved_Tag,apl_userid,comp_id,Punch_Img,remarks) " & _
                                        "select convert(varchar(10),getdate(),101) as Punch_month,a.employee_id as Emp_id,a.card_no as Card_Number,getdate() as Att_PunchDownDate,cast(b.Punch_time as datetime) as Att_PunchRecDate,c.Dev_Code,c.Dev_Location,c.Dev_direction,cast(b.Punch_time as datetime) as Punch_RawDate,case b.mode when 1 then 'FP' when 2 then 'Password' when 3 then 'Card' when 51 then 'Fp_IN' when 52 then 'Password_IN' when 53 then 'Card_IN' when 101 then 'Fp_Out' when 102 then 'Password_OUT' when 103 then 'Card_OUT' when 151 then 'Fp_OT' when 152 then 'Password_OT' when 153 then 'Card_OT' else '' end as Dev_Verify,'Device' as Punch_tag,'T' as Aprved_Tag,0 as apl_userid,a.comp_id,0x,'' from employees a inner join #tmpTxtImport b on a.card_no=b.Card_No inner join Device_info c on b.Device_id=c.Dev_code;"

                            BC1.DeleteBackup(strSqlQry, strDbType)
                        End Using
                    ElseIf strDbType.ToUpper = "ACCESS" Then
                        ''append records into tran attendance table    
                        Dim arrlist As New ArrayList
                        ' ACCESS runs the same steps as three statements, in order, through
                        ' Insert_Multiple_Tran: it selects new punches into tmpTxtImport_A,
                        ' inserts them through the same joins with switch() mapping the modes, and
                        ' drops tmpTxtImport_A. The insert needs the table created by the first
                        ' statement, so the drop must come last. Punch_month here is today's date
                        ' as yyyy/MM/dd, and Att_PunchDownDate is Date(), which has no time part.
                        arrlist.Add("SELECT * into tmpTxtImport_A FROM tmpTxtImport c WHERE NOT EXISTS (SELECT b.* FROM employees a inner join Tran_DeviceAttRec b on clng(b.emp_id) =clng( a.employee_id) and clng(a.card_no)=clng(b.card_number) WHERE  clng(b.card_number) = clng(c.card_no)AND cdate(format(b.Att_PunchRecDate, 'yyyy-MM-dd HH:mm'))= cdate(format(c.punch_time, 'yyyy-MM-dd HH:mm') ) )")

                        arrlist.Add("insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_direction,Punch_RawDate,Dev_Verify,Punch_tag,Aprved_Tag,apl_userid,comp_id) " & _
                                    " select * from (select format(Date(),'yyyy/MM/dd') as Punch_month,a.employee_id as Emp_id,a.card_no as Card_Number,Date() as Att_PunchDownDate,cdate(b.Punch_time) as Att_PunchRecDate,c.Dev_Code,c.Dev_Location,c.Dev_direction,cdate(b.Punch_time) as Punch_RawDate,switch ( b.mode =1 , 'FP', b.mode =2 , 'Password', b.mode =3 , 'Card' ,b.mode =51 , 'Fp_IN' ,b.mode = 52 , 'Password_IN',b.mode = 53 , 'Card_IN', b.mode = 101 , 'Fp_Out', b.mode = 102 , 'Password_OUT', b.mode = 103 , 'Card_OUT', b.mode = 151 , 'Fp_OT' ,b.mode = 152 , 'Password_OT', b.mode = 153 , 'Card_OT' ,True, '' ) as Dev_Verify,'Device' as Punch_tag,'T' as Aprved_Tag,0 as apl_userid,a.comp_id from  ((employees a inner join tmpTxtImport_A b on clng(a.card_no)=clng(b.Card_No) )inner join Device_info c on b.Device_id=c.Dev_code) ) as M")
                        arrlist.Add("drop table tmpTxtImport_A")

                        Insert_Multiple_Tran(G_ConString, arrlist, strDbType)

                    Else
                        ' For the remaining type, the copy into Tran_DeviceAttRec is left to the
                        ' SP_INSERT_PUNCH_TEXT procedure.
                        Using BC1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                            strSqlQry = "SP_INSERT_PUNCH_TEXT"
                            BC1.DeleteBackup(strSqlQry, strDbType)
                        End Using
                    End If


                    ' On success the form returns to its no-file state, while txtPath still shows
                    ' the last file name.
                    btnBrowse.Enabled = True
                    btnSave.Enabled = False
                    btnExit.Text = "E&xit"
                    btnSave.Enabled = False
                    dgvDisp.DataSource = Nothing
                    lbl_TotalEmp.Text = ""
                    lbl_TotalRecord.Text = ""
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Import Employee Punch Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the Face layout. It checks again that the device is online and recreates tmpTxtImport
    ''' with six typed columns in the order of Create_AttData's table once SortDate is removed. It
    ''' then bulk loads the default view and copies new punches into Tran_DeviceAttRec with
    ''' Punch_tag 'Text'. Unlike Save_1, it keeps the file's own verify-mode text and the punch's
    ''' month, has no Validate_Deletion step, and for the remaining type does the duplicate check
    ''' and the insert in one statement.
    ''' </summary>
    Private Sub Save_2()
        Try
            If strDevStatus.ToUpper <> "ONLINE" Then
                MessageBox.Show("Sorry you cannot import data against this device. Because device is offline.", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim strSqlQry As String
            If strDbType.ToUpper = "SQL" Then
                Using Objcommon As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                    strSqlQry = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpTxtImport') drop table tmpTxtImport;" & _
                                "CREATE TABLE [dbo].[tmpTxtImport](" & _
                                 "[sno] [int] NULL, " & _
                                 "[Punch_Month] [datetime] NULL, " & _
                                 "[Device_Id] [varchar] (20) NULL, " & _
                                 "[Card_No] [int] NULL," & _
                                 "[Dev_Verify] [varchar] (20) NULL, " & _
                                 "[Punch_Time] [datetime] NULL" & _
                                ") ON [PRIMARY]"
                    ' Punch_Month and Punch_Time are datetime columns here, so the staging table
                    ' receives typed dates rather than the text that the tag "1" layout stores.
                    Objcommon.DeleteBackup(strSqlQry, strDbType)
                End Using
            ElseIf strDbType.ToUpper = "ACCESS" Then
                If TableExist("tmpTxtImport", G_ConString, strDbType) Then
                    strSqlQry = "drop table tmpTxtImport"
                    Using Objcommon As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                        Objcommon.DeleteBackup(strSqlQry, strDbType)
                    End Using
                End If

                Using Objcommon As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                    strSqlQry = "CREATE TABLE tmpTxtImport(" & _
                                 "[sno] number NULL, " & _
                                  "[Punch_Month] datetime NULL, " & _
                                 "[Device_Id] char(20) NULL, " & _
                                 "[Card_No] number NULL," & _
                                 "[Dev_Verify] char(20) NULL, " & _
                                 "[Punch_Time] datetime NULL" & _
                                ")"
                    Objcommon.DeleteBackup(strSqlQry, strDbType)
                End Using

            Else
                Using Objcommon As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                    strSqlQry = "SP_Drop_tmpTxtImport"
                    Objcommon.DeleteBackup(strSqlQry, strDbType)
                End Using
                Using Objcommon As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                    strSqlQry = "CREATE TABLE tmpTxtImport (sno int,Punch_Month date,Device_Id nvarchar2(20),Card_No int,Dev_Verify varchar2(20),Punch_Time date)"
                    Objcommon.DeleteBackup(strSqlQry, strDbType)
                End Using
            End If

            ' Removed for the same reason as in Save_1: the staging table has no SortDate column.
            If Ds_Record.Tables(0).Columns.Contains("SortDate") Then Ds_Record.Tables(0).Columns.Remove("SortDate")
            Using BC As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                strSqlQry = "delete from tmpTxtImport"
                ' As in Save_1, only the rows in the filtered default view are loaded.
                Dim boolSave As Boolean = BC.BulkInsert_tran(Ds_Record.Tables(0).DefaultView.ToTable, "tmpTxtImport", strSqlQry, strDbType)
                If boolSave = True Then

                    If strDbType = "SQL" Then
                        Using BC1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                            ' Same NOT EXISTS check by card and minute as Save_1, but Punch_month
                            ' comes from the file's own month and Dev_Verify is copied as-is.
                            strSqlQry = "SELECT * into #tmpTxtImport FROM tmpTxtImport c WHERE NOT EXISTS (SELECT b.* FROM employees a inner join Tran_DeviceAttRec b on b.emp_id = a.employee_id and a.card_no=b.card_number WHERE  b.card_number = c.card_no AND CONVERT(VARCHAR(16),b.Att_PunchRecDate, 120)= CONVERT(VARCHAR(16),c.punch_time, 120) ) order by card_no; " & _
                                          "  insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_direction,Punch_RawDate,Dev_Verify,Punch_tag,Aprved_Tag,apl_userid,comp_id,Punch_Img,remarks) " & _
                                           "select b.Punch_Month,a.employee_id as Emp_id,b.card_no as Card_Number,getdate() as Att_PunchDownDate,b.Punch_time as Att_PunchRecDate,c.Dev_Code,c.Dev_Location,c.Dev_direction,b.Punch_time as Punch_RawDate,b.Dev_Verify as Dev_Verify,'Text' as Punch_tag,'T' as Aprved_Tag,0 as apl_userid,a.comp_id,0x,'' from employees a inner join #tmpTxtImport b on a.card_no=b.Card_No inner join Device_info c on b.Device_id=c.Dev_code;"

                            BC1.DeleteBackup(strSqlQry, strDbType)
                        End Using
                    ElseIf strDbType = "ACCESS" Then
                        ''append records into tran attendance table    
                        Dim arrlist As New ArrayList
                        arrlist.Add("SELECT * into tmpTxtImport_A FROM tmpTxtImport c WHERE NOT EXISTS (SELECT b.* FROM employees a inner join Tran_DeviceAttRec b on clng(b.emp_id) =clng( a.employee_id) and clng(a.card_no)=clng(b.card_number) WHERE  clng(b.card_number) = clng(c.card_no)AND cdate(format(b.Att_PunchRecDate, 'yyyy-MM-dd HH:mm'))= cdate(format(c.punch_time, 'yyyy-MM-dd HH:mm') ) )")

                        arrlist.Add("insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_direction,Punch_RawDate,Dev_Verify,Punch_tag,Aprved_Tag,apl_userid,comp_id) " & _
                                    "  select * from (select b.Punch_Month,a.employee_id as Emp_id,b.card_no as Card_Number,date() as Att_PunchDownDate,b.Punch_time as Att_PunchRecDate,c.Dev_Code,c.Dev_Location,c.Dev_direction,b.Punch_time as Punch_RawDate,b.Dev_Verify as Dev_Verify,'Text' as Punch_tag,'T' as Aprved_Tag,0 as apl_userid,a.comp_id  from  ((employees a inner join tmpTxtImport_A b on clng(a.card_no)=clng(b.Card_No) )inner join Device_info c on b.Device_id=c.Dev_code) ) as M")
                        arrlist.Add("drop table tmpTxtImport_A")

                        ' The three ACCESS statements run in the order added: create
                        ' tmpTxtImport_A, insert from it, drop it.
                        Insert_Multiple_Tran(G_ConString, arrlist, strDbType)
                    Else
                        Using BC1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                            ' to_char to yyyy-mm-dd hh24:mi makes a punch count as already stored
                            ' when a stored punch has the same card and minute; NOT EXISTS sits
                            ' inside the same INSERT ... SELECT, so no helper table is needed.
                            strSqlQry = "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_direction,Punch_RawDate,Dev_Verify,Punch_tag,Aprved_Tag,apl_userid,comp_id) " & _
                                          "select b.Punch_Month,a.employee_id as Emp_id,b.card_no as Card_Number,sysdate as Att_PunchDownDate,b.Punch_time as Att_PunchRecDate,c.Dev_Code,c.Dev_Location,c.Dev_direction,b.Punch_time as Punch_RawDate,b.Dev_Verify as Dev_Verify,'Text' as Punch_tag,'T' as Aprved_Tag,0 as apl_userid,a.comp_id from employees a inner join tmpTxtImport b on a.card_no=b.Card_No inner join Device_info c on b.Device_id=c.Dev_code " & _
                                          "where not exists (select t.emp_id from Tran_DeviceAttRec t where t.emp_id = a.employee_id and t.card_number = b.card_no and to_char(t.Att_PunchRecDate, 'yyyy-mm-dd hh24:mi') = to_char(b.punch_time, 'yyyy-mm-dd hh24:mi'))"
                            BC1.DeleteBackup(strSqlQry, strDbType)
                        End Using
                    End If

                    btnBrowse.Enabled = True
                    btnSave.Enabled = False
                    btnExit.Text = "E&xit"
                    btnSave.Enabled = False
                    dgvDisp.DataSource = Nothing
                    lbl_TotalEmp.Text = ""
                    lbl_TotalRecord.Text = ""
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Import Employee Punch Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Acts as Cancel while a file is loaded: the caption set by btnBrowse_Click decides between
    ''' clearing the loaded file and closing the form to return to the home screen.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If btnExit.Text = "&Cancel" Then
            btnBrowse.Enabled = True
            btnSave.Enabled = False
            btnExit.Text = "E&xit"
            btnSave.Enabled = False
            txtPath.Text = String.Empty
            dgvDisp.DataSource = Nothing
            lbl_TotalEmp.Text = ""
            lbl_TotalRecord.Text = ""
        Else
            Me.Close()
            myStartupForm.MYHome()
        End If
    End Sub

    ''' <summary>
    ''' Tracks the column the user is in so the search label names it; Filter_Record reads the
    ''' current cell's column again when it filters.
    ''' </summary>
    Private Sub dgvDisp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisp.CellEnter
        strFieldNm = dgvDisp.Columns(e.ColumnIndex).Name
        lbl_Search.Text = "Search On " & dgvDisp.Columns(e.ColumnIndex).HeaderText

    End Sub

    ''' <summary>
    ''' Typing on the grid edits txt_Search, whose TextChanged event reruns Filter_Record. Backspace
    ''' removes the last character; Tab, Esc and Enter are ignored; any other key is appended, so
    ''' typing 1 then 0 filters the current column on values that start with 10.
    ''' </summary>
    Private Sub dgvDisp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvDisp.KeyPress
        Try
            Dim intLen As Integer = CType(txt_Search.Text.Length, Integer)

            If e.KeyChar = Chr(9) Or e.KeyChar = Chr(27) Then
                Exit Sub

            ElseIf e.KeyChar = Chr(13) Then
                Exit Sub
            End If

            If e.KeyChar = Chr(8) Then
                If intLen > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, intLen - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the four arrow keys are passed on to GridCol_TextSerch; every other key returns here.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then
                Exit Sub
            End If

            GridCol_TextSerch(sender, dgvDisp, e)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the default-view filter from the search text and the picker range; this filter
    ''' drives both the grid and what Save writes. The column searched is the grid's current column
    ''' when the grid has rows, otherwise the one used last. Apostrophes in the search text become
    ''' spaces before EscapeLikeText, so the quoted literal stays closed, and the match is a prefix
    ''' Like on the column converted to string.
    ''' </summary>
    Private Sub Filter_Record()
        Try
            If Ds_Record Is Nothing Then Exit Sub

            If dgvDisp.RowCount - 1 < 0 Then
                ' With no rows there is no current cell, so the previous column index is kept.
                vCurCelId = vCurCelId
            ElseIf dgvDisp.RowCount - 1 = 0 Then
                vCurCelId = dgvDisp.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvDisp.CurrentCell.ColumnIndex
            End If

            If txt_Search.Text.Trim.Length > 0 Then
                strFieldNm = dgvDisp.Columns(vCurCelId).Name
                ' SortDate holds dates at midnight and the picker values are cut to their date, so
                ' both From and To are inclusive whole days.
                Ds_Record.Tables(0).DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%' and sortdate >= '" & dtpFrom.Value.Date & "' and sortdate <=  '" & dtpTo.Value.Date & "'   "
            Else
                Ds_Record.Tables(0).DefaultView.RowFilter = "sortdate >= '" & dtpFrom.Value.Date & "' and sortdate <=  '" & dtpTo.Value.Date & "'   "
            End If

            ' When rows remain, the first row becomes current in the searched column and both
            ' totals are counted again from the filtered view; when none remain, the totals keep
            ' their previous text.
            If dgvDisp.RowCount - 1 < 0 Then
            Else
                dgvDisp.CurrentCell = dgvDisp(vCurCelId, 0)
                lbl_TotalRecord.Text = "Total Punch : " & dgvDisp.Rows.Count
                distinctTable = New DataTable()
                distinctTable = Ds_Record.Tables(0).DefaultView.ToTable(True, "Card_No")
                lbl_TotalEmp.Text = "Total Employee : " & distinctTable.Rows.Count
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            Call Filter_Record()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the device table and binds it to the custom combo with four display columns.
    ''' cboDeviceName_SelectedIndexChanged reads Col4 of the selected item as the device id, so the
    ''' order in SourceDataString matters. The first device is selected when the list is not empty.
    ''' </summary>
    Private Sub Fill_DeviceCombo_DataTable()
        Try
            Dt_Device = New DataTable
            Using ObjBCL As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                Dt_Device = ObjBCL.GetDevice(strDbType).Tables("Device")
            End Using
            cboDeviceName.Items.Clear()
            cboDeviceName.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            With cboDeviceName
                .SourceDataString = New String(3) {"Dev_Name", "Dev_Location", "Dev_Code", "Dev_Id"}
                .SourceDataTable = Dt_Device
                If cboDeviceName.Items.Count > 0 Then cboDeviceName.SelectedIndex = 0
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the device table to the chosen Dev_id and lets Fill_DeviceRecord read that row; the
    ''' filter string assumes a numeric id.
    ''' </summary>
    Private Sub cboDeviceName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDeviceName.SelectedIndexChanged
        intDevId = CInt(cboDeviceName.SelectedItem.Col4)
        Dt_Device.DefaultView.RowFilter = "Dev_id=" & intDevId.ToString & ""
        Call Fill_DeviceRecord()
    End Sub

    ''' <summary>
    ''' Reads the code, type, product and working status from the first row of the filtered view,
    ''' then clears the filter. It relies on the id filter matching a row, because an empty view
    ''' raises on Rows(0).
    ''' </summary>
    Private Sub Fill_DeviceRecord()
        strDevCode = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Code").ToString
        strBrand = Dt_Device.DefaultView.ToTable().Rows(0)("Dev_Type").ToString()
        strProduct = Dt_Device.DefaultView.ToTable().Rows(0)("Product").ToString()
        strDevStatus = Dt_Device.DefaultView.ToTable().Rows(0)("Dev_WorkingStat").ToString()
        Dt_Device.DefaultView.RowFilter = ""
    End Sub

    ''' <summary>
    ''' Starts a fresh Ds_Record with the Emp_Punch table for the Face reader, which Download_Hanvon
    ''' looks up by that name. The local Dt_Device hides the form's device table, which is left as
    ''' it was. SortDate is created here because this path never calls VerifyPunchDate.
    ''' </summary>
    Private Sub Create_AttData()
        Try
            Ds_Record = New DataSet
            Dim Dt_Device As DataTable = New DataTable("Emp_Punch")

            Dt_Device.Columns.Add("sno", Type.GetType("System.Int32"))
            Dt_Device.Columns.Add("Punch_Month", Type.GetType("System.DateTime"))
            Dt_Device.Columns.Add("Dev_Code", Type.GetType("System.String"))
            Dt_Device.Columns.Add("Card_No", Type.GetType("System.String"))
            Dt_Device.Columns.Add("Dev_Verify", Type.GetType("System.String"))
            Dt_Device.Columns.Add("Punch_Time", Type.GetType("System.DateTime"))
            Dt_Device.Columns.Add("SortDate", Type.GetType("System.DateTime"))

            Ds_Record.Tables.Add(Dt_Device)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the copied file line by line and keeps only lines that start with time, splitting each
    ''' on the double-quote character so that quoted values land at odd indexes. A line shaped
    ''' time="v1" k2="v2" ... gives v1 at index 1, v2 at index 3 and the sixth quoted value at index
    ''' 11. The first value is the punch time, the second the card number and the sixth the verify
    ''' mode, and each line becomes a numbered row tagged with the selected device's code.
    ''' </summary>
    Private Sub Download_Hanvon(ByVal strPath As String)
        Try
            Dim intRecCnt As Integer
            Dim strCardNo As String
            Dim strVerifyMode As String
            Dim strPunchDateTime As String
            Dim strPunchMonth As String

            Dim objReader As IO.StreamReader
            objReader = IO.File.OpenText(strPath)
            Try

            While objReader.Peek >= 0
                Dim Line As String = objReader.ReadLine()
                If Line.StartsWith("time") Then
                    Dim fields() As String
                    Dim delimiter As Char = """"c
                    ' Splitting on the quote character gives the text before the first quote at
                    ' index 0, then alternates between quoted values and the text between them.
                    fields = Line.ToString().Split(delimiter)

                    If fields.Length > 0 Then
                        strCardNo = fields(3).ToString
                        strVerifyMode = fields(11).ToString

                        strPunchDateTime = fields(1).ToString
                        ' Punch_Month is the first day of the punch's month: the yyyy-MM text from
                        ' GetISODateTime with -01 appended. CDate reads the time in the current
                        ' culture.
                        strPunchMonth = GetISODateTime(CDate(strPunchDateTime), "yyyy-MM") & "-" & "01"
                        intRecCnt = intRecCnt + 1

                        Dim drow As DataRow
                        drow = Ds_Record.Tables("Emp_Punch").NewRow
                        ' Sno counts the kept lines from 1 in file order.
                        drow("Sno") = intRecCnt
                        drow("Punch_Month") = strPunchMonth
                        drow("Dev_Code") = strDevCode
                        drow("Card_No") = strCardNo
                        drow("Dev_Verify") = strVerifyMode
                        drow("Punch_Time") = strPunchDateTime
                        ' Date only, like the SortDate values that Get_ISO gives the other layout.
                        drow("SortDate") = CDate(strPunchDateTime).Date
                        Ds_Record.Tables("Emp_Punch").Rows.Add(drow)

                        dgvDisp.Refresh()
                    End If

                End If
            End While
            Finally
            ' The reader is closed even when a line fails, for example when it splits into fewer
            ' than twelve parts or the time is not a valid date; the outer Catch then reports the
            ' error.
            objReader.Close()
            End Try

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Initializes a new instance of the <see cref="frmImportTxtNew" /> class.
    ''' </summary> 
    ''' <param name="_strDbType">Type of DB (Values: SQL, ORACLE, ACCESS)</param>
    ''' <remarks>By Default: The dataBase Type will be "SQL"</remarks>
    Public Sub New(Optional ByVal _strDbType As String = "SQL")
        ' Set before InitializeComponent and before Load runs, because Load and the device query
        ' both depend on it.
        strDbType = _strDbType
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Changing either date picker reapplies the filter, so the grid, the totals and the rows
        ' Save will write follow the new range.
        Call Filter_Record()
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        ' Same as the From picker: the upper bound of the filter is read again from dtpTo.
        Call Filter_Record()
    End Sub
End Class
