Imports System.Drawing
Imports System.Threading
Imports System.Windows.Forms
Imports talleNex

''' <summary>Shift Setting > Shift Master, on the Access database.</summary>
Public Class ShiftMasterTests

    ' Shift Setting > Shift Master > New: a break's start time typed in the grid, then Tab to its
    ' end time. The end of the edit accepts the breaks' changes, which resets the grid's rows.
    <Fact>
    Public Sub ShiftMasterNew_ABreakTimeTypedMovesOnToTheNextCell()
        NewSession()
        Dim errors As New List(Of String)
        Dim onError As ThreadExceptionEventHandler = Sub(sender, e) errors.Add(e.Exception.Message)
        AddHandler Application.ThreadException, onError
        Try
            Using form As New frmShift_Master("NEW", New DataTable(), 0, "ACCESS")
                form.Show()
                Dim grid As DataGridView = CType(form.Controls.Find("dgvBreak", True)(0), DataGridView)
                CType(form.Controls.Find("btnAdd", True)(0), Button).PerformClick()
                grid.CurrentCell = grid.Rows(0).Cells("start_time")
                grid.BeginEdit(True)
                Dim picker As DateTimePicker = CType(grid.EditingControl, DateTimePicker)
                picker.Value = picker.Value.Date.AddHours(11)
                grid.CurrentCell = grid.Rows(0).Cells("end_time")
                Assert.Equal(grid.Columns("end_time").Index, grid.CurrentCell.ColumnIndex)
                Assert.Equal(#1/1/1900 11:00:00 AM#, grid.Rows(0).Cells("start_time").Value)
                form.Close()
            End Using
        Finally
            RemoveHandler Application.ThreadException, onError
        End Try
        Assert.Empty(errors)
    End Sub
End Class
