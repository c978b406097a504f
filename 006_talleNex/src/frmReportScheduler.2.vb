Imports System.Data.OleDb

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Printing
Partial Public Class frmReportScheduler
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

#End Region

#Region "For Scrolling Form"
    ''' <summary>
    ''' It Adds new check box in grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddHeaderCheckBox()
        ' This function is used to add the header checkbox to the grid view
        Me.HeaderCheckBox = New CheckBox
        Me.HeaderCheckBox.Size = New Size(15, 15)
        Me.dgv_EmpList.Controls.Add(Me.HeaderCheckBox)
        ' The header starts checked, so TotalCheckedCheckBoxes must start equal to TotalCheckBoxes
        ' for the header and rows to agree.
        Me.HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        '  set the datagridview header checkbox value to False if the Cell Value change if it is unchecked
        '  else not
        If blnLoad = True Then Exit Sub
        ' While HeaderCheckBoxClick sets every row, CellValueChanged fires once per row. This flag
        ' skips the per-row recount so the count is not changed by each of those writes.
        If Me.IsHeaderCheckBoxClicked = False Then
            ' The changed cell must be a DataGridViewCheckBoxCell, or the DirectCast throws.
            Me.RowCheckBoxClick(DirectCast(dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        ' This event FIres when the current cell is dirty after End user modification
        ' We call the CommitEdit Which Raises the Cell Value Changed Event,
        '  so that the cell value can immediately be taken
        If TypeOf Me.dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            ' Commit at once so CellValueChanged fires on each click, not only when the checkbox
            ' cell loses focus; the running count depends on that.
            Me.dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'If the header CheckBox is clicked then we set the IsHeaderCheckBoxClicked property to true,
        'so that we can avoid the recursive method calling when the HeaderCheckBoxClick is called
        ' and then we call the HeaderCheckBoxClick Method
        Me.HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        '  If the header CheckBox is pressed with the Space Bar
        ' Then we take the Click event so that the header checkbox is checked
        If e.KeyCode = Keys.Space Then
            Me.HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        '     we reset the header checkBox location based on the horizontal Scroll Value Change
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso Me.HeaderCheckBox IsNot Nothing Then
            Me.ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        '   This fucntion is used to get the Header checkbox postion based on the horizontal scroll change Event
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point
        ' Centres the box in the header cell using integer division. Example: a cell 50 wide at X
        ' 10 with a 15-wide box gives 10 + 17 + 1 = 28.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - Me.HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - Me.HeaderCheckBox.Height) \ 2 + 1

        Me.HeaderCheckBox.Location = oPoint
    End Sub
    'for header checkbox
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        ' This Fucntion is used to update the rows cell check box value to header checkbox value
        ' if the header checkbox value is checked otherwise set 0 to the rowcheck box value
        Me.IsHeaderCheckBoxClicked = True
        For Each Tdrow As DataGridViewRow In dgv_EmpList.Rows
            ' Needs a column named "chk" in dgv_EmpList.
            DirectCast(Tdrow.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' Redraws a cell that is in edit mode, so it shows the value just written.
        dgv_EmpList.RefreshEdit()
        ' After a bulk set, the count is either every row or none, so it is assigned directly
        ' instead of counted.
        Me.TotalCheckedCheckBoxes = IIf(HCheckBox.Checked = True, Me.TotalCheckBoxes, 0)
        Me.IsHeaderCheckBoxClicked = False
    End Sub
    'for row cehck box
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        ' This Function is executed when a normal rows checkbox is clicked
        If RCheckBox Is Nothing Then Exit Sub
        Dim blnChecked As Integer

        ' DBNull counts as unchecked. A Boolean True converts to -1, so the test below is "not
        ' zero" rather than "equals 1".
        blnChecked = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)

        ' Keeps the count between 0 and TotalCheckBoxes. Any non-checked value, or a check when
        ' the count is already full, decrements.
        If blnChecked <> 0 AndAlso Me.TotalCheckedCheckBoxes < Me.TotalCheckBoxes Then
            Me.TotalCheckedCheckBoxes += 1
        ElseIf blnChecked = 0 AndAlso Me.TotalCheckedCheckBoxes > 0 Then
            Me.TotalCheckedCheckBoxes -= 1
        End If
        ' if all the rows cehckbox are checked then only set header checkbox value to checked
        If Me.TotalCheckedCheckBoxes < Me.TotalCheckBoxes Then
            Me.HeaderCheckBox.Checked = False
        ElseIf Me.TotalCheckedCheckBoxes = Me.TotalCheckBoxes Then
            Me.HeaderCheckBox.Checked = True
        End If

    End Sub
    'for border
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctlButton As Control = sender
        ' Draws the border only when the event comes from the form itself.
        If ctlButton.Name = Me.Name Then
            Dim Rect As Rectangle
            With e
                ' Width - 1 and Height - 1 keep the right and bottom edges inside the drawable
                ' area.
                Rect = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
                Using borderPen As New Pen(Color.Blue)
                    .Graphics.DrawRectangle(borderPen, Rect)
                End Using
            End With
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        ' Releasing the panel's mouse capture and then sending a caption-area (HTCAPTION = 2)
        ' non-client button-down lets the user drag the form by the header panel.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub
#End Region

    Private Function GetReportGroupEmployee() As DataTable
        Try
            Dim strSelectQ As String
            Dim dsRec As DataSet
            Dim strErrorMsg As String
            strSelectQ = "select * from Report_Group_Tra where report_groupid =" & intReportGroupID.ToString & " "
            strErrorMsg = String.Empty
            dsRec = New DataSet
            Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                objBCLCommonMaster.ExecuteQuery(strSelectQ, strErrorMsg, dsRec, strDatabaseType)
            End Using
            ' If the query throws, the error is shown and the function returns Nothing, so callers
            ' must allow for a Nothing table.
            Return dsRec.Tables(0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function


End Class
