' Runs the report caller form's startup and an employee grid with a "select all" check box placed
' over the first column header, and lets the header panel drag the window. Load clears old report
' files, fills the report types, grids and templates, then creates the header box and wires its
' events. Row check changes and header clicks share a checked-row counter and a flag. The flag
' stops the header's bulk update from being counted again row by row. The header box is re-centred
' on each header-cell paint.
Partial Public Class frm_CustomReport_Caller
    Inherits System.Windows.Forms.Form


#Region "Check Box Details"

    ''' <summary>
    ''' Select all Checkboxes
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddHeaderCheckBox()
        ' The box is created at run time and placed inside the grid's controls, so it floats over
        ' the header cell rather than belonging to a column.
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True
    End Sub

    ''' <summary>
    ''' Row clicks update the counter, but not while HeaderCheckBoxClick is setting every row, since
    ''' that would count each row a second time.
    ''' </summary>
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged

        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(dgv_EmpList.Item(e.ColumnIndex, e.RowIndex))
        End If

    End Sub

    ''' <summary>
    ''' A check box cell raises CellValueChanged only after its edit is committed, so committing on
    ''' the dirty state makes each click count at once.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged

        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

    Private Sub HeaderCheckBox_MouseClick(sender As Object, e As MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting

        ' Row -1, column 0 is the header cell of the check column, painted on every scroll or
        ' resize.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If

    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ColumnIndex As Integer, RowIndex As Integer)

        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()

        ' Centres the box in the cell, e.g. a 50x25 cell at 0,0 and a 15x15 box give X = 35\2+1 =
        ' 18 and Y = 10\2+1 = 6.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint

    End Sub

    Private Sub HeaderCheckBoxClick(HCheckBox As CheckBox)

        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            DirectCast(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        ' Makes the current cell show the new value instead of its pending edit value.
        dgv_EmpList.RefreshEdit()
        ' All rows now match the header, so the counter jumps straight to the full count or to
        ' zero.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False

    End Sub

    Private Sub RowCheckBoxClick(RCheckBox As DataGridViewCheckBoxCell)

        If RCheckBox IsNot Nothing Then

            ' A DBNull cell counts as unchecked, and a checked Boolean converts to a nonzero
            ' Integer.
            Dim CheckBoxValue As Integer = IIf(IsDBNull(RCheckBox.Value) = True, 0, RCheckBox.Value)


            ' The bounds keep the counter within 0..TotalCheckBoxes.
            If CheckBoxValue <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf CheckBoxValue = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If

            ' For example, with 10 rows all checked, unchecking one leaves 9, which clears the
            ' header box. Setting Checked here raises neither MouseClick nor KeyUp, so no rows are
            ' changed in turn.
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If

        End If
    End Sub

#End Region

#Region "Border Applied to form"

#Region "BorderPaint"


    Private Sub BorderPaint(sender As Object, e As System.Windows.Forms.PaintEventArgs)
        Dim form As System.Windows.Forms.Control = DirectCast(sender, System.Windows.Forms.Control)
        ' Draws a one-pixel border only when the painting control is this form.
        If form.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, (Me.Width - 1), (Me.Height - 1)))
        End If
        System.GC.Collect()
    End Sub
    Private Sub Invalidate(sender As Object, e As EventArgs)
        MyBase.Invalidate()
    End Sub

#End Region

#End Region


    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        ' Hit-test value 2 makes Windows treat the press as a title-bar press, so dragging the
        ' header panel moves the window.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

    Private Sub frm_CustomReport_Caller_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            blnLoad = True
            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black

            '///For delete schedule attendance file 
            Dim sPath As String = Application.StartupPath & "\Reports\"
            If IO.Directory.Exists(sPath) = False Then
                IO.Directory.CreateDirectory(sPath)
            End If

            Dim strFilePath As New IO.DirectoryInfo(sPath)
            Dim Days As Integer
            For Each sFile As IO.FileInfo In strFilePath.GetFiles("*.*")
                'Get the file date
                Days = DateDiff(DateInterval.Day, sFile.CreationTime.Date, Now.Date)
                ' Deletes any file created on an earlier calendar day. A file from 23:59 yesterday
                ' gives 1 and is removed, while today's files are kept.
                If Days > 0 Then sFile.Delete()
            Next

            '/// Set Tabs Order
            TC_Filteration.TabPages.Clear()
            TC_Filteration.TabPages.Add(tp_Main)
            TC_Filteration.TabPages.Add(tp_Employee)

            Fill_RepType()
            Fill_AllGrid()

            ' Without a template the form cannot run a report, so it closes before the employee
            ' grid is filled.
            If ddl_Report_Name.Items.Count = 0 Then
                MessageBox.Show("Please create report template from utilty menu", "Report Template Not Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Close()
                Exit Sub
            End If

            Fill_GridEmployee()
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            '///To add normal checkboxes with select all functionality
            AddHeaderCheckBox()
            ' The header box has no designer-declared events, so its handlers are attached by
            ' hand.
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick


            If ddl_Report_Name.Items.Count > 0 Then
                Template_Combo(ddl_Report_Name.SelectedValue.ToString())
            End If
            blnLoad = False
            ' Setting False before True makes sure the check state actually changes, even if it
            ' was already checked.
            chk_AllEmp.Checked = False
            ' Counted after Fill_GridEmployee, so the total matches the rows now shown.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            lblNoOfEmp.Text = "No of Employees :  " & dgv_EmpList.Rows.Count


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub


End Class
