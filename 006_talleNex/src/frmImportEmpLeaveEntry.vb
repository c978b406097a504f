' Imports an employee leave spreadsheet, checks it, and saves it only after it passes every check.
' Browsing runs func_Process, which reads the sheet through BCLCommonMaster. It then flags
' repeated employee/date rows here, runs the library's own validation, and either shows the failed
' rows with their bad cells in red or keeps the data in ds_ExlData. btnProcess then saves that
' stored DataSet, so it can only run after a successful browse. The form is borderless, so it
' draws its own border and is dragged by its header panel.
Imports BCLWorkforce
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports CrystalDecisions.ReportSource
Imports NotificationWindow

Public Class frmImportEmpLeaveEntry

    ''' <summary>
    ''' Paint is also raised for child controls wired to this handler, so the name check keeps the
    ''' border to the form's own outline. The rectangle is one pixel smaller than the form so the
    ''' right and bottom edges stay visible.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            Dim rectBorder As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            Using penBorder As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(penBorder, rectBorder)
            End Using

        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Wired to Resize in the Load handler so the border is repainted at the new size instead of
    ''' leaving the old outline behind.
    ''' </summary>
    Private Sub Invalidate(sender As Object, e As EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Releasing the mouse capture and sending a non-client button-down with HT_CAPTION makes
    ''' Windows treat a press on the header as a press on the title bar. This lets the captionless
    ''' form be dragged. Dragging is blocked while the wizard flag is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn = True Then
            Exit Sub
        End If
        Call ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Private Sub frmImportEmpLeaveEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

        AddHandler Me.Paint, AddressOf BorderPaint
        AddHandler Me.Resize, AddressOf Invalidate

    End Sub

    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores the database type before the designer code runs, since every BCLCommonMaster call
    ''' passes it on. The parameterless constructor leaves it Nothing.
    ''' </summary>
    Sub New(ByVal strDbtype As String)
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns True only when both the duplicate check and the library validation pass. On success,
    ''' it shows the data and keeps it for btnProcess. On failure, it shows the error table and
    ''' returns False, and the caller uses that result to switch which button is enabled.
    ''' </summary>
    Private Function func_Process() As Boolean
        Dim dt_ErrorRecords As New DataTable
        Dim ds_ExlData As New DataSet
        Dim openFileDialog1 As New OpenFileDialog
        Dim arr(), ms_ErrMsg As String
        Dim mb_InCorrectEmpNoExist As Boolean = False
        Dim ms_FileName As String = txtSelectExl.Text.Trim()
        ' Binding an empty table first clears any grid left from an earlier file before the new
        ' one is read.
        gvFailedRecords2.DataSource = dt_ErrorRecords
        Using objCom As New BCLCommonMaster(m_Variable.G_ConString, "IMPORT_EMP_LEAVE_ENTRY", strDatabaseType, 1)
            If Not (objCom.func_GetExlData(ms_FileName, ds_ExlData, ms_ErrMsg)) Then
                MessageBox.Show(ms_ErrMsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' The error table is a copy of the sheet, so its rows line up by index with
            ' ds_ExlData.Tables(0). func_CheckRepeatedLeaveEntries relies on that when it writes
            ' to row i.
            dt_ErrorRecords = ds_ExlData.Tables(0).Copy
            dt_ErrorRecords.Columns.Add("Errors")
            dt_ErrorRecords.Columns.Add("Error In Column")


            If Not (func_CheckRepeatedLeaveEntries(ds_ExlData, dt_ErrorRecords)) Then
                mb_InCorrectEmpNoExist = True
            End If

            ' The validation call comes first in a plain Or, so it runs even after duplicates are
            ' found. Its errors land in the same table. An empty ms_ErrMsg then means data errors,
            ' and a non-empty one means a technical failure.
            If (Not objCom.func_ValidateLeaveEntry(ds_ExlData, strDatabaseType, ms_ErrMsg, dt_ErrorRecords) Or mb_InCorrectEmpNoExist) Then


                If (ms_ErrMsg = "") Then

                    Dim colno, index As Integer
                    index = 0
                    Fill_DataGridView(dt_ErrorRecords)
                    For Each dr As DataRow In dt_ErrorRecords.Rows


                        ' Index 10 is read as the "Error In Column" list, which holds when the
                        ' sheet has nine columns. A value such as "2, 3" colours cells 2 and 3
                        ' red, since Convert.ToInt32 accepts the leading space. A single -1 means
                        ' there is no cell to mark.
                        If dr.Item(10).ToString <> "" Then
                            If InStr(dr.Item(10).ToString, ",", CompareMethod.Binary) > 0 Then
                                arr = Split(dr.Item(10).ToString, ",")
                                For colno = 0 To arr.Length - 1
                                    gvFailedRecords2.Rows(index).Cells(Convert.ToInt32(arr(colno))).Style.BackColor = Color.Red
                                Next
                            Else
                                If (Convert.ToInt32(dr.Item(10).ToString()) <> -1) Then
                                    gvFailedRecords2.Rows(index).Cells(Convert.ToInt32(dr.Item(10).ToString())).Style.BackColor = Color.Red
                                End If
                            End If
                        End If
                        index = index + 1
                    Next
                    gvFailedRecords2.Columns(9).Width = 900
                    MessageBox.Show("Please first correct the data in excel and browse excel again.", "Incorrect", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(ms_ErrMsg, "Technical Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Return False
            End If
        End Using

        ' Only a fully valid sheet is bound and stored, so btnProcess can never save data that
        ' failed a check.
        Fill_DataGridView(ds_ExlData.Tables(0))
        Me.ds_ExlData = ds_ExlData
        Return True
    End Function

    Private Sub Fill_DataGridView(ByVal Dt_DBNames As DataTable)
        Dim ex As Exception
        Try
            ' An exception here, such as a table with no column 0, is shown in a message box
            ' rather than raised to the caller.
            gvFailedRecords2.DataSource = Dt_DBNames
            gvFailedRecords2.MultiSelect = False

            gvFailedRecords2.DefaultCellStyle.BackColor = Color.White
            gvFailedRecords2.EnableHeadersVisualStyles = False

            With gvFailedRecords2.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.Black
                .ForeColor = Color.White
                .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
            End With
            ' The header height is set while resizing is allowed and then locked, so the 25-pixel
            ' height stays fixed.
            gvFailedRecords2.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            gvFailedRecords2.ColumnHeadersHeight = 25
            gvFailedRecords2.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            gvFailedRecords2.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            gvFailedRecords2.Columns.Item(0).Width = 130
            gvFailedRecords2.ReadOnly = True
        Catch ex
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Holds the last sheet that passed every check. It is replaced only by a successful
    ''' func_Process.
    ''' </summary>
    Private ds_ExlData As New DataSet
    Private ds_Columns As New DataSet
    Private ms_MainTblName As String
    Private ms_TblName As String
    Private mi_CurrGridRowIndex As Integer
    Private m_dtErrorRecords As DataTable
    Private strDatabaseType As String
    Private msColumnArray As New ArrayList

    ''' <summary>
    ''' Compares each row with every later row on employee (column 1) and date (column 3, first ten
    ''' characters). Each row marks only the first later match and then stops. With three identical
    ''' rows 0, 1 and 2, row 0 marks row 1 and row 1 marks row 2. The first occurrence is never
    ''' flagged, and each repeat is flagged once. The result is returned untyped, as an Object
    ''' holding True or False.
    ''' </summary>
    Public Function func_CheckRepeatedLeaveEntries(ByVal ds_ExlData As DataSet, ByRef dt_IncorrectRecords As DataTable)

        Dim strEmpno, strDoj As String
        Dim date1, date2 As Date
        Dim SYS_DATE As String() = New String(2) {"dd/MM/yyyy", "d/M/yyyy", "dd-MM-yyyy"}
        Dim mb_CorrectAppNoExist As Object = True
        Dim EmpNo_Col = 1
        Dim Doj_Col = 3
        Dim index_Rows = 0
        For Each dr As DataRow In ds_ExlData.Tables(0).Rows
            strEmpno = dr.Item(EmpNo_Col).ToString()
            ' Only the first 10 characters of the date cell are compared, so a time part is
            ' ignored. A cell shorter than ten characters is kept whole.
            strDoj = Microsoft.VisualBasic.Left(dr.Item(Doj_Col).ToString(), 10)
            Dim blnDate1 As Boolean = Date.TryParseExact(strDoj, SYS_DATE, System.Globalization.DateTimeFormatInfo.InvariantInfo, Globalization.DateTimeStyles.None, date1)

            For i = index_Rows + 1 To (ds_ExlData.Tables(0).Rows.Count - 1)

                Dim strtempEmpno = ds_ExlData.Tables(0).Rows(i).Item(EmpNo_Col).ToString()
                Dim strtempDoj = Microsoft.VisualBasic.Left(ds_ExlData.Tables(0).Rows(i).Item(Doj_Col).ToString(), 10)
                Dim blnDate2 As Boolean = Date.TryParseExact(strtempDoj, SYS_DATE, System.Globalization.DateTimeFormatInfo.InvariantInfo, Globalization.DateTimeStyles.None, date2)
                ' Dates that fail to parse are compared by their text, not as two equal minimum dates.
                If (strtempEmpno = strEmpno And If(blnDate1 And blnDate2, Date.Compare(date2, date1) = 0, strtempDoj = strDoj)) Then
                    mb_CorrectAppNoExist = False
                    Dim mymsg As String = "Repeated Leave entry for this employee "
                    ' An earlier check may already have written to this row, so the message and
                    ' column 3 are appended after a comma rather than replacing what is there.
                    If dt_IncorrectRecords.Rows(i).Item("Errors").ToString = "" Then
                        dt_IncorrectRecords.Rows(i).Item("Errors") = mymsg
                        dt_IncorrectRecords.Rows(i).Item("Error In Column") = 3
                    Else
                        dt_IncorrectRecords.Rows(i).Item("Errors") = dt_IncorrectRecords.Rows(i).Item("Errors") & ", " & mymsg
                        dt_IncorrectRecords.Rows(i).Item("Error In Column") = dt_IncorrectRecords.Rows(i).Item("Error In Column") & ", " & 3
                    End If
                    Exit For
                End If
            Next
            index_Rows = index_Rows + 1
        Next
        Return mb_CorrectAppNoExist
    End Function


    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        Dim dt_ErrorRecords As New DataTable
        Dim ms_ErrMsg As String
        Using objCom As New BCLCommonMaster(m_Variable.G_ConString, "IMPORT_EMP_LEAVE_ENTRY", strDatabaseType, 1)
            ' Saves the DataSet kept by the last successful browse. Any failure shows only a
            ' generic message, and the button stays enabled.
            If Not (objCom.func_SaveExlDataInDB(ds_ExlData, strDatabaseType, ms_ErrMsg, dt_ErrorRecords)) Then
                MessageBox.Show("Unable To Import", "Technical Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Disabling the button after a successful save stops the same rows from being imported
            ' twice.
            btnProcess.Enabled = False
            MessageBox.Show("Imported successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Using
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click

        Me.Close()
        myStartupForm.MYHome()
    End Sub

    Private Sub btnCreateErrorExl_Click_1(sender As Object, e As EventArgs) Handles btnCreateErrorExl.Click
        ' Exports the grid as it is shown. After a failed check, this includes the added Errors
        ' and Error In Column columns.
        ExportData_FromGrid(gvFailedRecords2, "Error", True)
    End Sub

    Private Sub btnBrowse1_Click(sender As Object, e As EventArgs) Handles btnBrowse1.Click
        Dim ms_ErrMsg As String = ""
        Dim ms_FileName As String = ""
        Dim openFileDialog1 As New OpenFileDialog
        ' The button text, including its ampersand mnemonic, holds the mode. After any browse,
        ' successful or not, it becomes Cancel, so the form must be reset before another file can
        ' be chosen.
        If btnBrowse1.Text = "&Browse" Then
            With openFileDialog1
                .Filter = "Excel files(*.xls)|*.xls|Excel files(*.xlsx)|*.xlsx"
                .FilterIndex = 1
                .Title = "Import data from Excel file"
            End With
            If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ms_FileName = openFileDialog1.FileName
                txtSelectExl.Text = ms_FileName
                ' A failed check enables only the error export. A passed check enables only the
                ' import.
                If Not func_Process() Then
                    btnProcess.Enabled = False
                    btnCreateErrorExl.Enabled = True
                Else
                    btnProcess.Enabled = True
                    btnCreateErrorExl.Enabled = False
                End If

                btnBrowse1.Text = "&Cancel"
            End If
        Else
            ' Cancel puts the form back to its starting state. ds_ExlData is left as it was, but
            ' it cannot be saved because btnProcess is disabled.
            btnBrowse1.Text = "&Browse"
            txtSelectExl.Text = ""
            btnCreateErrorExl.Enabled = False
            btnProcess.Enabled = False
            gvFailedRecords2.DataSource = Nothing
        End If
    End Sub

End Class
