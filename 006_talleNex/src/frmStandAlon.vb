' Imports a device attendance export workbook and loads its punches into the attendance
' transaction table. The user first picks a device, which fixes the device code and working
' status. Browsing copies the chosen workbook into the startup folder, unprotects the copy and
' parses its RecordTable sheet into the in-memory Emp_Punch table shown in the grid. Import then
' stages those rows in tmpExlImport, trims them to the chosen date range and inserts the ones not
' already recorded. Typing in the grid filters rows by the column last entered.
Imports System.Runtime.InteropServices
Imports System.IO
Imports BCLWorkforce
Imports System.Data.OleDb


Public Class frmStandAlon
    ''' <summary>
    ''' Set again by btnBrowse_Click and Fill_Record, which point it at the copy in the startup
    ''' folder; the initial value is not read before then.
    ''' </summary>
    Dim FileName As String = System.IO.Path.Combine(Application.StartupPath, "AttendRecord.xls")
    Dim strFileNm As String
    Dim strFilepath As String
    ''' <summary>
    ''' Name of the grid column the user last entered; txt_Search_TextChanged builds its row filter
    ''' on this column.
    ''' </summary>
    Dim strFieldNm As String
    ''' <summary>
    ''' Code and status of the selected device, filled by Fill_DeviceRecord; every parsed punch is
    ''' stamped with strDevCode, so the device must be chosen before browsing.
    ''' </summary>
    Dim strDevCode As String
    Private Ds_GridRec As DataSet
    Dim Dt_Device As DataTable
    Dim df As New MyProgress()
    ''' <summary>
    ''' Column index kept across filter changes, so the current cell can be put back in the same
    ''' column after the view shrinks.
    ''' </summary>
    Dim vCurCelId As Integer
    Dim intDevId As Integer
    Dim strFromDt As String
    Dim strToDt As String
    Dim strDevStatus As String
    ''' <summary>
    ''' Expected to be "SQL" or "ACCESS"; btnImport_Click compares it case-insensitively to choose
    ''' the SQL dialect.
    ''' </summary>
    Private strDataBaseType As String


    ''' <summary>
    ''' Defaults to "SQL". The database type is stored before InitializeComponent, so it is already
    ''' set by the time Load fills the device list.
    ''' </summary>
    Public Sub New(Optional ByVal strDbType As String = "SQL")
        strDataBaseType = strDbType
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Draws a one-pixel blue frame around the form. The rectangle is one pixel smaller than the
    ''' form so the right and bottom edges fall inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = CType(sender, Control)
        If c.Name = Me.Name Then
            Dim rc As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            Using bluePen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(bluePen, rc)
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Attached to Resize so the whole form repaints and the border is redrawn at the new size
    ''' instead of leaving old edge lines behind.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub frmStandAlon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            strFilepath = ""
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)

            ' The trailing backslash lets file names be appended directly to form the path of the
            ' local working copy.
            strFilepath = Application.StartupPath + "\"
            Fill_DeviceCombo_DataTable()
            ' Import stays disabled until a parsed file yields rows.
            btnImport.Enabled = False
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A new DataSet is made on each call, so rows from a previously parsed file are discarded. sno
    ''' numbers the rows from one, and the DELETE in btnImport_Click relies on it being unique.
    ''' </summary>
    Private Sub Create_AttData()
        Try
            Ds_GridRec = New DataSet

            Dim Dt_Emp_Punch As New DataTable("Emp_Punch")

            With Dt_Emp_Punch
                .Columns.Add("sno", Type.GetType("System.Int32"))
                .Columns.Add("Punch_Month", Type.GetType("System.DateTime"))
                .Columns.Add("Dev_Code", Type.GetType("System.String"))
                .Columns.Add("Card_No", Type.GetType("System.String"))
                .Columns.Add("Punch_Time", Type.GetType("System.DateTime"))
            End With

            Ds_GridRec.Tables.Add(Dt_Emp_Punch)

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the workbook through Excel automation, removes its protection with a fixed password
    ''' and saves it on close. The Finally block releases the COM objects and quits Excel even on
    ''' failure, with alerts off so Quit does not wait on a prompt.
    ''' </summary>
    Private Sub Unprotect_Excel(ByVal strPath As String)
        Dim Obj_Excel_App As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim Obj_Excel_Wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Try
            Obj_Excel_App = New Microsoft.Office.Interop.Excel.ApplicationClass

            'Opening Excel FIle
            Obj_Excel_Wb = Obj_Excel_App.Workbooks.Open(strPath)
            Obj_Excel_Wb.Unprotect("AAABABBBBAA3")

            'Closing  WorkBook
            Obj_Excel_Wb.Close(True)
            ' Cleared after a successful close so the Finally block only releases the workbook
            ' when Close was not reached.
            Obj_Excel_Wb = Nothing
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        Finally
            If Obj_Excel_Wb IsNot Nothing Then
                If Marshal.IsComObject(Obj_Excel_Wb) Then Marshal.ReleaseComObject(Obj_Excel_Wb)
                Obj_Excel_Wb = Nothing
            End If
            If Obj_Excel_App IsNot Nothing Then
                Obj_Excel_App.DisplayAlerts = False
                Obj_Excel_App.Quit()
                If Marshal.IsComObject(Obj_Excel_App) Then Marshal.ReleaseComObject(Obj_Excel_App)
                Obj_Excel_App = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Parses the sheet as a grid of days. Each column from F2 onward is one day, starting from the
    ''' date read from row 2, column F26. A row whose F2 is "USERID:" gives the card number in F4,
    ''' and the next row holds that user's punches. Each cell holds one or two HH:mm times, and
    ''' further rows below in the same column hold more until an empty or label cell is reached.
    ''' </summary>
    Private Sub Fill_Record()
        Try
            Dim isSecondDate As Boolean
            ' Reads the local copy made by btnBrowse_Click, not the file the user picked.
            FileName = strFilepath + System.IO.Path.GetFileName(strFileNm)

            If Not System.IO.File.Exists(FileName) Then
                MessageBox.Show("Faile to locate" + Environment.NewLine + FileName)
                Application.ExitThread()
            End If

            Dim datareader As DataTable = New DataTable()
            Using cn As New OleDb.OleDbConnection
                cn.ConnectionString = BuilderCode.ConnectionString(FileName)
                Dim cmd As OleDbCommand = New OleDbCommand("SELECT * FROM [RecordTable$]", cn)
                cn.Open()
                datareader.Load(cmd.ExecuteReader())
            End Using
            isSecondDate = False
            Create_AttData()
            Dim SecondStartRowIndex As Integer = 0
            Dim a, i, k, m As Integer
            Dim strUId, strRec, strvar As String
            Dim dtmRptDate As DateTime
            Dim dr As DataRow
            ' Rows before index 5 are header rows; row 2 is read separately for the start date.
            For i = 5 To datareader.Rows.Count - 1
                If (datareader.Rows(i).Item("F2").ToString.Trim.ToUpper = "USERID:") Then
                    strUId = datareader.Rows(i)("F4").ToString.Trim
                    ' Moves from the label row to the punch row beneath it.
                    i = i + 1
                End If


                For a = 1 To datareader.Columns.Count - 1
                    If (a = 1) Then
                        Dim midrange As String
                        ' Characters 16 to 25 of this cell are parsed as the first day's date. It
                        ' is reset whenever a.e. column 1 starts, so each user block restarts at
                        ' the first day.
                        midrange = datareader.Rows(2).Item("F26").ToString
                        midrange = midrange.Substring(16, 10)
                        dtmRptDate = CDate(midrange)
                    End If

                    ' Column a maps to field F(a+1), so a = 1 reads F2, which is the first day.
                    strRec = datareader.Rows(i).Item("F" & a + 1).ToString.Trim
                    If strRec.Trim <> "" And strRec.Trim <> "UserID:" And strRec.Trim <> "Name:" And strRec.Trim <> "Dept.:" Then
                        ' A cell such as "08:5517:30" gives 08:55 from its first five characters
                        ' and 17:30 from the rest. A remainder shorter than five characters is
                        ' ignored.
                        If (strRec.Length >= 5) Then
                            strvar = strRec.Substring(0, 5)
                            dr = Ds_GridRec.Tables("Emp_Punch").NewRow
                            m = m + 1
                            dr("sno") = m
                            dr("Punch_Month") = dtmRptDate
                            dr("Dev_Code") = strDevCode
                            dr("Card_No") = strUId
                            ' The time is joined to the current column's date as year/month/day
                            ' plus HH:mm and parsed with CDate.
                            dr("Punch_Time") = CDate(dtmRptDate.Year.ToString + "/" + dtmRptDate.Month.ToString + "/" + dtmRptDate.Day.ToString + " " + strvar)
                            Ds_GridRec.Tables("Emp_Punch").Rows.Add(dr)

                            strvar = strRec.Substring(5, strRec.Length - 5)
                            If (strvar.Length >= 5) Then
                                dr = Ds_GridRec.Tables("Emp_Punch").NewRow
                                m = m + 1
                                dr("sno") = m
                                dr("Punch_Month") = dtmRptDate
                                dr("Dev_Code") = strDevCode
                                dr("Card_No") = strUId
                                dr("Punch_Time") = CDate(dtmRptDate.Year.ToString + "/" + dtmRptDate.Month.ToString + "/" + dtmRptDate.Day.ToString + " " + strvar)
                                Ds_GridRec.Tables("Emp_Punch").Rows.Add(dr)
                            End If

                            ' Continuation rows below the punch row hold more times for the same
                            ' day and user; the scan stops at the first empty cell or label.
                            For k = i + 1 To datareader.Rows.Count - 1
                                strRec = datareader.Rows(k).Item("F" & a + 1).ToString.Trim
                                If strRec = String.Empty Or strRec.Trim = "UserID:" Or strRec.Trim = "Name:" Or strRec.Trim = "Dept.:" Then
                                    Exit For
                                Else

                                    strvar = strRec.Substring(0, 5)
                                    dr = Ds_GridRec.Tables("Emp_Punch").NewRow
                                    m = m + 1
                                    dr("sno") = m
                                    dr("Punch_Month") = dtmRptDate
                                    dr("Dev_Code") = strDevCode
                                    dr("Card_No") = strUId
                                    dr("Punch_Time") = CDate(dtmRptDate.Year.ToString + "/" + dtmRptDate.Month.ToString + "/" + dtmRptDate.Day.ToString + " " + strvar)
                                    Ds_GridRec.Tables("Emp_Punch").Rows.Add(dr)

                                    strvar = strRec.Substring(5, strRec.Length - 5)
                                    If (strvar.Length >= 5) Then
                                        dr = Ds_GridRec.Tables("Emp_Punch").NewRow
                                        m = m + 1
                                        dr("sno") = m
                                        dr("Punch_Month") = dtmRptDate
                                        dr("Dev_Code") = strDevCode
                                        dr("Card_No") = strUId
                                        dr("Punch_Time") = CDate(dtmRptDate.Year.ToString + "/" + dtmRptDate.Month.ToString + "/" + dtmRptDate.Day.ToString + " " + strvar)
                                        Ds_GridRec.Tables("Emp_Punch").Rows.Add(dr)
                                    End If

                                    ' Remembers the deepest continuation row reached in any column
                                    ' of this block.
                                    If (SecondStartRowIndex < k) Then
                                        isSecondDate = True
                                        SecondStartRowIndex = k
                                    End If
                                End If
                            Next
                        End If
                    End If
                    ' Each column advances one day, so column F3 is the day after the start date,
                    ' F4 the day after that, and so on.
                    dtmRptDate = dtmRptDate.AddDays(1)
                Next
                ' Skips the outer loop past the continuation rows already consumed. The outer Next
                ' then moves to the row after them, so those rows are not read again as a new
                ' block.
                If (isSecondDate) Then
                    i = SecondStartRowIndex
                    isSecondDate = False
                End If
            Next

            dgvData.DataSource = Ds_GridRec.Tables("Emp_Punch")
        Catch ex As Exception
            ' On any parse error the partial table is dropped and import disabled, so half-read
            ' data cannot be imported.
            Ds_GridRec = Nothing
            dgvData.DataSource = Nothing
            btnImport.Enabled = False
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Typing while the grid has focus is redirected into the search box, which raises TextChanged
    ''' and refilters. Backspace removes the last character; tab, escape and enter are ignored.
    ''' </summary>
    Private Sub dgvData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvData.KeyPress
        Try
            Dim iKey As Integer
            iKey = txt_Search.Text.Length

            If e.KeyChar = vbTab Or e.KeyChar = Chr(Keys.Escape) Then
                GoTo EndSub
            ElseIf e.KeyChar = Chr(13) Then
                GoTo EndSub
            ElseIf e.KeyChar = Chr(Keys.Back) Then   'backspace
                If iKey > 0 Then txt_Search.Text = txt_Search.Text.Substring(0, iKey - 1)
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
EndSub:
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Records which column the filter applies to and shows it in the label.
    ''' </summary>
    Private Sub dgvData_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvData.CellEnter
        Try
            strFieldNm = dgvData.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Filter on " & strFieldNm
            lbl_Search.Refresh()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            ' Only arrow keys are passed on to GridCol_TextSerch; all other keys return here.
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then
                Exit Sub
            End If

            GridCol_TextSerch(CType(sender, CustomTextBox.CustomTextBox), dgvData, e)

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If Ds_GridRec Is Nothing Then Exit Sub

            ' When the grid has no rows there is no current cell, so the saved column index is
            ' kept unchanged.
            If (dgvData.RowCount - 1) < 0 Then
                vCurCelId = vCurCelId
            ElseIf (dgvData.RowCount - 1) = 0 Then
                vCurCelId = dgvData.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvData.CurrentCell.ColumnIndex
            End If

            If txt_Search.Text.Trim.Length > 0 Then
                ' Prefix match on the column's text form. Single quotes are turned into spaces
                ' before escaping so they cannot close the filter literal. Typing "12" keeps rows
                ' whose value starts with "12".
                Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
                LabelTotal.Text = "Total : " & Ds_GridRec.Tables("Emp_Punch").DefaultView.Count
                LabelTotal.Refresh()
            Else
                Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = ""
                ' With the filter cleared the total counts every parsed row.
                LabelTotal.Text = "Total : " & Ds_GridRec.Tables("Emp_Punch").Rows.Count
                LabelTotal.Refresh()
            End If

            If (dgvData.RowCount - 1) < 0 Then
            Else
                ' Moves to the first visible row in the remembered column, so arrow navigation
                ' keeps working on the filtered column.
                dgvData.CurrentCell = dgvData.Item(vCurCelId, 0)
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads devices into the combo with four display columns. Selecting index 0 raises
    ''' SelectedIndexChanged, which sets the device code and status before any file is browsed.
    ''' </summary>
    Private Sub Fill_DeviceCombo_DataTable()
        Try
            Dt_Device = New DataTable()

            Using ObjDev As BCLWorkforce.BCLDevice = New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDataBaseType)
                Dt_Device = ObjDev.GetDevice(strDataBaseType).Tables("Device")
            End Using

            cboDeviceName.Items.Clear()

            cboDeviceName.LoadingType = CustomComboBox.CaricamentoCombo.ComboFisso
            With cboDeviceName
                .SourceDataString = New String() {"Dev_Name", "Dev_Location", "Dev_Code", "Dev_Id"}
                .SourceDataTable = Dt_Device
            End With

            If cboDeviceName.Items.Count > 0 Then
                cboDeviceName.SelectedIndex = 0
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub cboDeviceName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDeviceName.SelectedIndexChanged
        Try
            ' Col4 is used as the device id for filtering Dt_Device.
            intDevId = cboDeviceName.SelectedItem.Col4
            ' The filter must be set before Fill_DeviceRecord, which reads row 0 of the filtered
            ' view.
            Dt_Device.DefaultView.RowFilter = "Dev_id=" & intDevId.ToString & ""
            Fill_DeviceRecord()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Takes code and working status from the single filtered device row, then clears the filter so
    ''' the table is whole again. If no row matches, Rows(0) throws and the caller's Catch shows the
    ''' error.
    ''' </summary>
    Private Sub Fill_DeviceRecord()
        strDevCode = Dt_Device.DefaultView.ToTable.Rows(0).Item("Dev_Code").ToString
        strDevStatus = Dt_Device.DefaultView.ToTable.Rows(0).Item("Dev_WorkingStat").ToString
        Dt_Device.DefaultView.RowFilter = ""
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            If cboDeviceName.Text = "" Then
                MessageBox.Show("Please select device....!", "Try Again !", MessageBoxButtons.OK)
                Exit Sub
            Else
                FileName = ""
                System.GC.Collect() 'collect all generations
                System.GC.WaitForPendingFinalizers()
                Dim OPF1 As OpenFileDialog
                OPF1 = New OpenFileDialog() With {.Title = "Open File Dialog", .InitialDirectory = "C:\", .Filter = "Secureye Excel files (*.xls)|*.xls", .FilterIndex = 2, .RestoreDirectory = True}
                If (OPF1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    strFileNm = OPF1.FileName
                    ' This check is a substring test, so any name containing ".xls", ".xlsx"
                    ' included, passes.
                    If strFileNm.Contains(".xls") = False Then
                        MessageBox.Show("Please Check File...", "Invalid File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else
                        txtPath.Text = strFileNm
                        ' Any earlier copy with the same name in the startup folder is deleted
                        ' first, because File.Copy would fail if the target already exists.
                        If System.IO.File.Exists(strFilepath + System.IO.Path.GetFileName(strFileNm)) Then System.IO.File.Delete(strFilepath + System.IO.Path.GetFileName(strFileNm))

                        df = New MyProgress()
                        df.show_data("Please Wait ...downloading data from device")
                        Cursor = Cursors.Hand
                        System.IO.File.Copy(strFileNm, strFilepath + System.IO.Path.GetFileName(strFileNm))
                        ' Protection is removed from the copy before Fill_Record reads it through
                        ' OleDb, leaving the user's file untouched.
                        Unprotect_Excel(strFilepath + System.IO.Path.GetFileName(strFileNm))
                        Fill_Record()
                        ' Import is enabled only when the grid's RowCount is above one after
                        ' parsing.
                        If (dgvData.RowCount - 1) > 0 Then
                            btnImport.Enabled = True
                        End If
                        df.Dispose()
                        Cursor = Cursors.Default
                    End If
                End If
            End If

        Catch ex As Exception
            df.Dispose()
            Cursor = Cursors.Default
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs four database steps in order: recreate the staging table, bulk load the parsed rows,
    ''' delete rows outside the date range, then insert new punches into Tran_DeviceAttRec. Each
    ''' later step depends on the staging table left by the one before.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            ' Import is refused unless the selected device's status is "ONLINE", in any letter
            ' case.
            If strDevStatus.ToUpper <> "ONLINE" Then
                MessageBox.Show("Sorry you cannot import data against this device. Because device is offline.", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    df = New MyProgress()
                    df.show_data("Please Wait ...Processing")
                    Dim strinsert = String.Empty
                    Dim isexecute As Boolean


                    Using ObjDev As BCLWorkforce.BCLDevice = New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDataBaseType)
                        If strDataBaseType.ToUpper = "SQL" Then
                            ' Drops and recreates tmpExlImport so each import starts from an empty
                            ' staging table with these columns.
                            strinsert = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpExlImport') drop table tmpExlImport;CREATE TABLE [dbo].[tmpExlImport]([sno] [int] NULL, [Punch_Month] [datetime] NULL, [Device_Id] [varchar] (20) NULL, [Card_No] [int] NULL,[Punch_Time] [datetime] NULL) ON [PRIMARY]"
                        ElseIf strDataBaseType.ToUpper = "ACCESS" Then
                            If TableExist("tmpExlImport", m_Variable.G_ConString, "SQL") Then
                                Drop_Table("tmpExlImport", strDataBaseType)
                            End If
                            strinsert = "CREATE TABLE [tmpExlImport]([sno] number NULL, [Punch_Month] datetime NULL, [Device_Id] varchar(20) NULL, [Card_No] number  NULL,[Punch_Time] datetime NULL)"
                        End If

                        ' The create statement is passed to DeleteBackup, the same call used below
                        ' for the range delete and the final insert.
                        ObjDev.DeleteBackup(strinsert, strDataBaseType)
                    End Using
                    Using ObjDev As BCLWorkforce.BCLDevice = New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDataBaseType)

                        strinsert = "delete from tmpExlImport"
                        ' Loads the Emp_Punch rows into tmpExlImport along with a delete statement
                        ' for the staging table. Its Boolean result decides whether the remaining
                        ' steps run.
                        isexecute = ObjDev.BulkInsert_tran(Ds_GridRec.Tables(0), "tmpExlImport", strinsert, strDataBaseType)

                        If isexecute = True Then
                            Using ObjDevFilter As BCLWorkforce.BCLDevice = New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDataBaseType)
                                ' The range runs from the start of the From day to 23:59:59 of the
                                ' To day, so both end days are included whole.
                                strFromDt = dtpFrom.Value.Year & "/" & dtpFrom.Value.Month & "/" & dtpFrom.Value.Day & " 00:00:00"
                                strToDt = dtpTo.Value.Year & "/" & dtpTo.Value.Month & "/" & dtpTo.Value.Day & " 23:59:59"

                                If strDataBaseType.ToUpper = "SQL" Then
                                    ' Keeps only punches inside the range by deleting every sno
                                    ' not found among the in-range rows, which needs sno to be
                                    ' unique per row.
                                    strinsert = "delete from tmpExlImport where sno not in (select sno from tmpExlImport where Punch_time between '" & strFromDt & "' and  '" & strToDt & "')"
                                ElseIf strDataBaseType.ToUpper = "ACCESS" Then
                                    ' Access needs cdate to compare the text bounds as dates.
                                    strinsert = "delete from tmpExlImport where sno not in (select sno from tmpExlImport where Punch_time between cdate('" & strFromDt & "') and  cdate('" & strToDt & "'))"
                                End If

                                ObjDevFilter.DeleteBackup(strinsert, strDataBaseType)
                            End Using

                            Using oSql As BCLWorkforce.BCLDevice = New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDataBaseType)
                                If strDataBaseType.ToUpper = "SQL" Then
                                    ' Only staged rows whose card matches an employee and whose
                                    ' device matches Device_info are inserted. A row is skipped
                                    ' when the same employee id, card and punch time, written with
                                    ' CONVERT style 120 on both sides, already exists. This means
                                    ' re-importing the same file adds no duplicates.
                                    strinsert = "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_direction,Punch_RawDate,Dev_Verify,Punch_tag,Aprved_Tag,apl_userid,comp_id,Punch_Img,remarks) select b.Punch_Month,a.employee_id as Emp_id,b.card_no as Card_Number,getdate() as Att_PunchDownDate,b.Punch_time as Att_PunchRecDate,c.Dev_Code,c.Dev_Location,c.Dev_direction,b.Punch_time as Punch_RawDate,'NA' as Dev_Verify,'Excel' as Punch_tag,'E' as Aprved_Tag,0 as apl_userid,a.comp_id,0x,'' from employees a inner join tmpExlImport b on a.card_no=b.Card_No inner join Device_info c on b.Device_id=c.Dev_code and cast(a.employee_id as varchar)+''+cast(b.card_no as varchar)+''+CONVERT(VARCHAR(19), b.punch_time, 120) not in (select cast(emp_id as varchar)+''+cast(Card_Number as varchar)+''+CONVERT(VARCHAR(19), Att_PunchRecDate, 120) from Tran_DeviceAttRec)"
                                ElseIf strDataBaseType.ToUpper = "ACCESS" Then
                                    ' Same insert for Access, with the joins nested in parentheses
                                    ' as Access requires for more than one join. It sets fewer
                                    ' columns than the SQL form.
                                    strinsert = "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_direction,Punch_RawDate,Dev_Verify,Punch_tag,Aprved_Tag,apl_userid,comp_id) select b.Punch_Month,a.employee_id as Emp_id,b.card_no as Card_Number,date() as Att_PunchDownDate,b.Punch_time as Att_PunchRecDate,c.Dev_Code,c.Dev_Location,c.Dev_direction,b.Punch_time as Punch_RawDate,'NA' as Dev_Verify,'Excel' as Punch_tag,'E' as Aprved_Tag,0 as apl_userid,a.comp_id  from (employees a inner join tmpExlImport b on a.card_no=b.Card_No) inner join Device_info c on (b.Device_id=c.Dev_code and cstr(a.employee_id) & '' & cstr(b.card_no ) & '' & cstr(b.punch_time) not in (select cstr(emp_id) &'' & cstr(Card_Number) &'' & cstr(Att_PunchRecDate) from Tran_DeviceAttRec))"
                                End If
                                oSql.DeleteBackup(strinsert, strDataBaseType)
                            End Using
                            btnBrowse.Enabled = True
                            MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("Import Employee Punch Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                    df.Dispose()
                End If
            End If
        Catch ex As Exception
            ' Errors here are reported with a plain message box, and the progress dialog is closed
            ' either way.
            df.Dispose()
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an OleDb connection string for the file's extension, matched case-insensitively, so
    ''' "Book.XLSX" takes the ".xlsx" branch. Any other extension throws ArgumentException. Passing
    ''' Hdr = False switches the string to HDR=No.
    ''' </summary>
    Friend Function GetExcelConnectionString(ByVal fn As String, Optional ByVal Hdr As Boolean = True) As String
        Dim fi As New System.IO.FileInfo(fn)
        Dim strConnection As String = Nothing
        Select Case fi.Extension.ToLower
            Case ".xls"
                strConnection = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & fn & ";Extended Properties='Excel 8.0;HDR=Yes;IMEX=1'"
            Case ".xlsx"
                strConnection = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & fn & ";Mode='ReadWrite';Extended Properties='Excel 12.0 Xml;HDR=Yes;IMEX=1';"
            Case ".xlsm"
                strConnection = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & fn & ";Mode='ReadWrite';Extended Properties='Excel 12.0 Macro;HDR=Yes;IMEX=1;'"
            Case ".xlsb"
                strConnection = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & fn & ";Mode='ReadWrite';Extended Properties='Excel 12.0;HDR=Yes;IMEX=1';"
            Case Else
                Throw New ArgumentException("Invalid excel file type: (" & fi.Extension & ")")
        End Select

        If Not Hdr Then
            strConnection = strConnection.Replace("HDR=Yes", "HDR=No")
        End If

        Return strConnection
    End Function

    ''' <summary>
    ''' Reads the whole RecordTable sheet through the Jet provider and binds the first table to the
    ''' given grid. The adapter's default "Table" result is mapped to the name "Attendence".
    ''' </summary>
    Public Function GetExcel2003Data(ByVal PrmPathExcelFile As String, ByVal DataGrid1 As CustomGridView.CustomGridView.CustomGridView)
        Dim excelConect As OleDbConnection
        Try
            excelConect = New OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0; data source='" & PrmPathExcelFile & " '; Extended Properties=Excel 8.0;")
            Dim copyDataSql As New OleDbDataAdapter("select * from [RecordTable$]", excelConect)
            copyDataSql.TableMappings.Add("Table", "Attendence")
            Dim copiedData As New DataSet()
            copyDataSql.Fill(copiedData)
            DataGrid1.DataSource = copiedData.Tables(0)
        Catch ex As Exception
            Throw ex
        Finally
            excelConect.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lets the user drag the form by its header. Mouse capture is released, then a non-client
    ''' left-button-down on the caption is sent, so Windows runs its normal window move. Nothing
    ''' happens while the wizard flag is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' After closing, control returns to the home screen through myStartupForm.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
        myStartupForm.MYHome()
    End Sub

    ''' <summary>
    ''' Win32 message for a left button press in the non-client area of a window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN = &HA1
    ''' <summary>
    ''' Hit-test code for the caption area, which makes Windows treat the press as a title bar drag.
    ''' </summary>
    Public Const HT_CAPTION = &H2
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
End Class
