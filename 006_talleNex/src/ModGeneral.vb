' Shared WinForms helpers for forms. They validate a required field, move a grid's current cell
' with the arrow keys while a search box keeps focus, and date period arithmetic. They also plot
' query results on a chart and sort a table in place. Four routines reflect over a form's
' non-public instance fields and act on each control whose field type name, lowercased, equals one
' of their listed strings. Those routines clear controls, enable or disable them, or set buttons'
' Enabled state by caption. Most routines catch exceptions and show them in a message box instead
' of passing them up.
#Region "Imports"
Imports System.Data.SqlClient
Imports talleNex.ModDataConnection

#End Region

Partial Module ModGeneral


    ''' <summary>
    ''' Returns True only when the control's trimmed text is non-empty and the ErrorProvider holds
    ''' no error for it. Otherwise it shows a message, puts focus on the control and returns False,
    ''' so callers continue only on True.
    ''' </summary>
    Function IsInvalidField(ByVal ctl As Control, ByVal ep As ErrorProvider, ByVal ErrorMessage As String, Optional ByVal strTitle As String = "Require!") As Boolean
        ' Whitespace counts as empty: "   " trims to length 0 and fails.
        If Trim(ctl.Text).Length = 0 Then
            MessageBox.Show(ErrorMessage, GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ctl.Focus()
            Return False
        ElseIf ep.GetError(ctl).Length <> 0 Then
            ' The ErrorProvider's own text is shown. An error set on the control elsewhere blocks
            ' the field even when its text is filled in.
            MessageBox.Show(ep.GetError(ctl), "Error")
            ctl.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Meant for a search box's KeyDown event. The arrow keys move the grid's current cell, and
    ''' focus is then handed back to the text box so typing goes on there.
    ''' </summary>
    Public Sub GridCol_TextSerch(ByVal txtSearcnTextBoxName As CustomTextBox.CustomTextBox, ByVal dgv_SearchGridName As CustomGridView.CustomGridView.CustomGridView, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            Dim ColMaxCol, ColMaxSearch As Integer
            ' Any key other than the four arrows returns at once.
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then Exit Sub
            With txtSearcnTextBoxName
                With dgv_SearchGridName
                    ' An empty grid has no current row, so the method exits before CurrentRow is
                    ' read.
                    If .RowCount = 0 Then Exit Sub
                    ColMaxSearch = .Rows.Count - 1
                    ColMaxCol = .Columns.Count - 1
                    Dim CurRow, CurCol As Integer
                    CurRow = .CurrentRow.Index
                    CurCol = .CurrentCell.ColumnIndex
                    If e.KeyCode = Keys.Left Then
                        ' Left and Right only move columns while the search box is empty. With
                        ' text present they keep their normal caret behaviour.
                        If txtSearcnTextBoxName.Text.Trim = String.Empty And CurCol > 0 Then
                            If Not .Rows(CurRow).Cells(CurCol - 1).Visible Then
                                ' Walks left over hidden columns. For example, with CurCol 3 and
                                ' column 2 hidden, CurCol becomes 2; column 1 is visible, so the
                                ' cell lands on column 1. If the walk reaches column 0, the cell
                                ' does not move.
                                While Not .Rows(CurRow).Cells(CurCol - 1).Visible
                                    CurCol = CurCol - 1
                                    If CurCol = 0 Then
                                        Exit Sub
                                    End If
                                End While
                            End If
                            .CurrentCell = .Item(CurCol - 1, CurRow)
                            ' Focusing the grid and then the text box refreshes the selection
                            ' while leaving the caret in the search box.
                            dgv_SearchGridName.Focus()
                            txtSearcnTextBoxName.Focus()
                        End If
                    ElseIf e.KeyCode = Keys.Right Then
                        If txtSearcnTextBoxName.Text.Trim = String.Empty And CurCol < ColMaxCol Then
                            If Not .Rows(CurRow).Cells(CurCol + 1).Visible Then
                                ' The same walk to the right; reaching the last column index
                                ' returns without moving.
                                While Not .Rows(CurRow).Cells(CurCol + 1).Visible
                                    CurCol = CurCol + 1
                                    If CurCol = ColMaxCol Then
                                        Exit Sub
                                    End If
                                End While
                            End If
                            .CurrentCell = .Item(CurCol + 1, CurRow)
                            dgv_SearchGridName.Focus()
                            txtSearcnTextBoxName.Focus()
                        End If
                    Else
                        ' ColMaxSearch is the last row index, so a move needs at least two rows
                        ' and stays within 0 to the last row. The column is kept.
                        If ColMaxSearch > 0 And e.KeyCode = Keys.Up And CurRow > 0 Then
                            .CurrentCell = .Item(CurCol, CurRow - 1)
                            dgv_SearchGridName.Focus()
                            txtSearcnTextBoxName.Focus()
                        ElseIf ColMaxSearch > 0 And e.KeyCode = Keys.Down And CurRow < ColMaxSearch Then
                            .CurrentCell = .Item(CurCol, CurRow + 1)
                            dgv_SearchGridName.Focus()
                            txtSearcnTextBoxName.Focus()
                        End If
                    End If
                End With
            End With
        Catch ex As Exception
            ' Errors are shown to the user and swallowed, so the key press simply has no effect.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears CustomTextBox and RichTextBox fields and unchecks RadioButtons. TreeViews are
    ''' expanded rather than emptied, and ComboBox fields are matched but left unchanged.
    ''' </summary>
    Public Sub Clear_Control(ByVal frm As Form)
        Dim frmType As Type = frm.GetType()

        Dim frmFields() As System.Reflection.FieldInfo
        ' Only non-public instance fields are scanned. Matching uses the field type's short Name,
        ' so a control declared under a derived type name is not touched.
        frmFields = frmType.GetFields( _
             Reflection.BindingFlags.NonPublic  Or Reflection.BindingFlags.Instance)

        For Each fld As System.Reflection.FieldInfo In frmFields
            If (fld.FieldType.Name.ToLower = "customtextbox") Then
                Dim txt As CustomTextBox.CustomTextBox = _
                CType(fld.GetValue(frm), CustomTextBox.CustomTextBox)
                txt.Clear()
            ElseIf (fld.FieldType.Name.ToLower = "combobox") Then

            ElseIf (fld.FieldType.Name.ToLower = "radiobutton") Then
                Dim rad As System.Windows.Forms.RadioButton = _
                 CType(fld.GetValue(frm), System.Windows.Forms.RadioButton)
                rad.Checked = False
            ElseIf (fld.FieldType.Name.ToLower = "richtextbox") Then
                Dim rad As System.Windows.Forms.RichTextBox = _
                 CType(fld.GetValue(frm), System.Windows.Forms.RichTextBox)
                rad.Clear()
            ElseIf (fld.FieldType.Name.ToLower = "treeview") Then
                Dim rad As System.Windows.Forms.TreeView = _
                 CType(fld.GetValue(frm), System.Windows.Forms.TreeView)
                rad.ExpandAll()
            End If

        Next
    End Sub

    ''' <summary>
    ''' Enables or disables buttons found by their exact caption, including the mnemonic ampersand.
    ''' A flag of 0 disables and any other value enables; other buttons are left alone. For example,
    ''' intAdd = 0 and intEdt = 1 disable "&amp;Add"/"&amp;New" and enable
    ''' "&amp;Modify"/"&amp;Edit".
    ''' </summary>
    Public Sub EnbButton_GridMst(ByVal frm As Form, ByVal intAdd As Integer, ByVal intEdt As Integer, ByVal intDel As Integer, ByVal intSav As Integer, ByVal intExt As Integer)
        Dim frmType As Type = frm.GetType()

        Dim frmFields() As System.Reflection.FieldInfo
        frmFields = frmType.GetFields( _
             Reflection.BindingFlags.NonPublic  Or Reflection.BindingFlags.Instance)

        For Each fld As System.Reflection.FieldInfo In frmFields
            If (fld.FieldType.Name.ToLower = "button") Then
                Dim txt As System.Windows.Forms.Button = _
                CType(fld.GetValue(frm), Button)

                ' Caption comparison is exact and case-sensitive, so "Add" or "&add" matches no
                ' branch.
                If txt.Text = "&Add" Or txt.Text = "&New" Then
                    If intAdd = 0 Then
                        txt.Enabled = False
                    Else
                        txt.Enabled = True
                    End If

                ElseIf txt.Text = "&Modify" Or txt.Text = "&Edit" Then
                    If intEdt = 0 Then
                        txt.Enabled = False
                    Else
                        txt.Enabled = True
                    End If
                ElseIf txt.Text = "&Delete" Or txt.Text = "&Remove" Then
                    If intDel = 0 Then
                        txt.Enabled = False
                    Else
                        txt.Enabled = True
                    End If
                ElseIf txt.Text = "&Save" Then
                    If intSav = 0 Then
                        txt.Enabled = False
                    Else
                        txt.Enabled = True
                    End If
                ElseIf txt.Text = "E&xit" Then
                    If intExt = 0 Then
                        txt.Enabled = False
                    Else
                        txt.Enabled = True
                    End If
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets Enabled = True on each recognised input control field of the form.
    ''' </summary>
    Public Sub Enable_true(ByVal frm As Form)
        Dim frmType As Type = frm.GetType()

        Dim frmFields() As System.Reflection.FieldInfo
        frmFields = frmType.GetFields( _
             Reflection.BindingFlags.NonPublic  Or Reflection.BindingFlags.Instance)

        For Each fld As System.Reflection.FieldInfo In frmFields
            If (fld.FieldType.Name.ToLower = "customtextbox") Then
                Dim txt As CustomTextBox.CustomTextBox = _
                CType(fld.GetValue(frm), CustomTextBox.CustomTextBox)
                txt.Enabled = True
            ElseIf (fld.FieldType.Name.ToLower = "combobox") Then
                Dim dt As ComboBox = _
                CType(fld.GetValue(frm), ComboBox)

                ' ComboBox is the only branch that checks for a Nothing field value before using
                ' it.
                If dt IsNot Nothing Then dt.Enabled = True
            ElseIf (fld.FieldType.Name.ToLower = "customcombobox") Then
                Dim cmb As CustomComboBox = _
                CType(fld.GetValue(frm), CustomComboBox)
                cmb.Enabled = True
            ElseIf (fld.FieldType.Name.ToLower = "radiobutton") Then
                Dim rad As System.Windows.Forms.RadioButton = _
                CType(fld.GetValue(frm), System.Windows.Forms.RadioButton)
                rad.Enabled = True
            ElseIf (fld.FieldType.Name.ToLower = "datetimepicker") Then
                Dim dt As System.Windows.Forms.DateTimePicker = _
                CType(fld.GetValue(frm), System.Windows.Forms.DateTimePicker)
                dt.Enabled = True
            ElseIf (fld.FieldType.Name.ToLower = "richtextbox") Then
                Dim dt As System.Windows.Forms.RichTextBox = _
                CType(fld.GetValue(frm), System.Windows.Forms.RichTextBox)
                dt.Enabled = True
            ElseIf (fld.FieldType.Name.ToLower = "treeview") Then 'treeview
                Dim SetTv As System.Windows.Forms.TreeView = _
                CType(fld.GetValue(frm), System.Windows.Forms.TreeView)
                SetTv.Enabled = True
            ElseIf (fld.FieldType.Name.ToLower = "combobox") Then

                Dim cmb As ComboBox = _
                CType(fld.GetValue(frm), ComboBox)

                cmb.Enabled = True

            End If

        Next
    End Sub

    ''' <summary>
    ''' Codes are compared case-insensitively. An unmatched pair assigns nothing, so the function
    ''' returns the default Date value. An exception is also shown and the default Date returned.
    ''' </summary>
    Public Function Custom_Date(ByVal Date_ As Date, Optional ByVal strPeriodType As String = "M", Optional ByVal strBacK_Fwd As String = "F") As Date
        'This Function Calculate next and Previous value(Forward and back word)
        '   Monthly,, Quateryly,, half yearly And Yearly
        '   Monthly = M,, Quateryly = Q,, half yearly = H And Yearly = Y
        '   Forwoard = F and Back word = B
        Try
            If strPeriodType.ToUpper = "M" And strBacK_Fwd.ToUpper = "F" Then
                ' Forward adds the period and subtracts a day, giving the last day of a period
                ' that starts on Date_: 1 Jan + 1 month - 1 day = 31 Jan.
                Custom_Date = Date_.AddMonths(1).AddDays(-1)
            ElseIf strPeriodType.ToUpper = "M" And strBacK_Fwd.ToUpper = "B" Then
                ' Backward subtracts the period and adds a day, and AddMonths clamps the day: 31
                ' Mar - 1 month = 28 Feb in a non-leap year, + 1 day = 1 Mar.
                Custom_Date = Date_.AddMonths(-1).AddDays(1)
            ElseIf strPeriodType.ToUpper = "Q" And strBacK_Fwd.ToUpper = "F" Then
                Custom_Date = Date_.AddMonths(3).AddDays(-1)
            ElseIf strPeriodType.ToUpper = "Q" And strBacK_Fwd.ToUpper = "B" Then
                Custom_Date = Date_.AddMonths(-3).AddDays(1)
            ElseIf strPeriodType.ToUpper = "H" And strBacK_Fwd.ToUpper = "F" Then
                Custom_Date = Date_.AddMonths(6).AddDays(-1)
            ElseIf strPeriodType.ToUpper = "H" And strBacK_Fwd.ToUpper = "B" Then
                Custom_Date = Date_.AddMonths(-6).AddDays(1)
            ElseIf strPeriodType.ToUpper = "Y" And strBacK_Fwd.ToUpper = "F" Then
                ' Moves to December of the same year, then adds a month and subtracts a day. The
                ' day of month is kept, so 15 Mar becomes 15 Dec, then 15 Jan of the next year,
                ' then 14 Jan.
                Custom_Date = Date_.AddMonths(12 - Date_.Month).AddMonths(1).AddDays(-1)
            ElseIf strPeriodType.ToUpper = "Y" And strBacK_Fwd.ToUpper = "B" Then
                ' Yearly backward ignores month and day and returns 1 Jan of Date_'s year.
                Custom_Date = New Date(Date_.Year, 1, 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Function GetDateSeparator() As String
        ' Follows the current culture, so it may be "/", "-" or "." depending on regional
        ' settings.
        GetDateSeparator = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.DateSeparator
    End Function

    ''' <summary>
    ''' Sets Enabled = False on the same kinds of fields as Enable_true. Labels are passed over
    ''' first, and fields typed CustomDateTimePicker are also matched.
    ''' </summary>
    Public Sub Enable_False(ByVal frm As Form)
        Dim frmFields() As System.Reflection.FieldInfo
        Dim frmType As Type
        Try

            frmType = frm.GetType()
            frmFields = frmType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each fld As System.Reflection.FieldInfo In frmFields
                If (fld.FieldType.Name.ToLower = "label") Then
                    Continue For
                ElseIf (fld.FieldType.Name.ToLower = "customtextbox") Then
                    Dim txt As CustomTextBox.CustomTextBox = CType(fld.GetValue(frm), CustomTextBox.CustomTextBox)
                    txt.Enabled = False
                ElseIf (fld.FieldType.Name.ToLower = "combobox") Then
                    Dim dt As ComboBox = CType(fld.GetValue(frm), ComboBox)
                    If dt IsNot Nothing Then dt.Enabled = False
                ElseIf (fld.FieldType.Name.ToLower = "customcombobox") Then
                    Dim cmb As CustomComboBox = CType(fld.GetValue(frm), CustomComboBox)
                    cmb.Enabled = False
                ElseIf (fld.FieldType.Name.ToLower = "radiobutton") Then
                    Dim rad As System.Windows.Forms.RadioButton = CType(fld.GetValue(frm), System.Windows.Forms.RadioButton)
                    rad.Enabled = False
                ElseIf (fld.FieldType.Name.ToLower = "datetimepicker" Or fld.FieldType.Name.ToLower = "customdatetimepicker") Then
                    ' The custom picker is cast to DateTimePicker, which works only if it derives
                    ' from it. Otherwise the catch reports the error and the fields not yet
                    ' reached keep their state.
                    Dim dt As System.Windows.Forms.DateTimePicker = CType(fld.GetValue(frm), System.Windows.Forms.DateTimePicker)
                    dt.Enabled = False
                ElseIf (fld.FieldType.Name.ToLower = "richtextbox") Then
                    Dim dt As System.Windows.Forms.RichTextBox = CType(fld.GetValue(frm), System.Windows.Forms.RichTextBox)
                    dt.Enabled = False
                ElseIf (fld.FieldType.Name.ToLower = "treeview") Then
                    Dim dt As System.Windows.Forms.TreeView = CType(fld.GetValue(frm), System.Windows.Forms.TreeView)
                    dt.Enabled = False
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs strQry through an adapter picked by strDbtype: "SQL" uses SqlClient, "ACCESS" uses OLE
    ''' DB, and any other value uses Oracle. It then plots one chart column per returned row. The
    ''' result needs an ObjCnt column convertible to Decimal and an objname column.
    ''' </summary>
    Public Sub LoadChartAtt(ByVal chrtAttandance As AxMSChart20Lib.AxMSChart, ByVal strConStr As String, _
                            ByVal strQry As String, Optional ByVal blnRefresh As Boolean = False, _
                            Optional ByVal strDbtype As String = "SQL", Optional ByVal chartType As MSChart20Lib.VtChChartType = MSChart20Lib.VtChChartType.VtChChartType2dPie)
        Try
            Dim dt As New DataTable
            If strDbtype.Trim.ToUpper = "SQL" Then
                Dim da As New System.Data.SqlClient.SqlDataAdapter(strQry, strConStr)
                da.Fill(dt)
            ElseIf strDbtype.Trim.ToUpper = "ACCESS" Then
                Dim da As New System.Data.OleDb.OleDbDataAdapter(strQry, strConStr)
                da.Fill(dt)
            Else
                Dim da As New Oracle.DataAccess.Client.OracleDataAdapter(strQry, strConStr)
                da.Fill(dt)
            End If

            ' An empty result returns before the chart is touched, so its visibility and old data
            ' stay as they were.
            If dt.Rows.Count = 0 Then Exit Sub
            chrtAttandance.Visible = True

            Dim Count, RowTotCount As Decimal
            Dim j As Integer

            RowTotCount = dt.Rows.Count()

            chrtAttandance.SeriesType = chartType
            ' ColumnCount is set from the row count so that the loop below fills each row exactly
            ' once.
            chrtAttandance.ColumnCount = RowTotCount
            chrtAttandance.chartType = chartType


            chrtAttandance.Legend.TextLayout.Orientation = MSChart20Lib.VtOrientation.VtOrientationHorizontal
            chrtAttandance.Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeRight
            chrtAttandance.Legend.TextLayout.WordWrap = True

            ' Chart columns are 1-based and DataTable rows are 0-based, so column j reads row j -
            ' 1. Each label joins the name and count, for example "Present : 12".
            For j = 1 To chrtAttandance.ColumnCount
                ' A DBNull ObjCnt fails the Decimal conversion, which ends the method in
                ' ShowErrorMessage.
                Count = dt.Rows(j - 1).Item("ObjCnt")
                chrtAttandance.Column = j
                chrtAttandance.ColumnLabel = dt.Rows(j - 1).Item("objname").ToString & " : " & Count.ToString
                chrtAttandance.Data = Count
            Next

            ' The chart is repainted and refreshed once, after every column's data has been
            ' written.
            chrtAttandance.Repaint = True
            chrtAttandance.Refresh()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    'Sort table 
    Public Function SortTable(ByRef mytable As DataTable, ByVal column As String)
        ' Sorts mytable in place. It copies the table, clears the original, then imports the
        ' copy's rows back in ascending order of column. No return value is assigned, so callers
        ' use the ByRef table.
        Dim myrow As DataRow
        Dim myNewtable As New DataTable

        myNewtable = mytable.Copy
        mytable.Clear()

        Dim ObjRows() As DataRow

        ' An empty filter selects all rows, and the sort expression becomes, for example, "Name
        ' asc". A column name with spaces would need brackets.
        ObjRows = myNewtable.Select("", column & " asc")

        For Each myrow In ObjRows
            ' ImportRow copies the values into mytable, which keeps its own schema because Clear
            ' removes only rows.
            mytable.ImportRow(myrow)
        Next
        myNewtable.Clear()
    End Function

End Module
