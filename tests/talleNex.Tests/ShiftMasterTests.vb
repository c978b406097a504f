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

    ' Shift Setting > Shift Master > New: two breaks added, the first deleted, one more added. The
    ' new break gets a number and name of its own (BRK-3), not the remaining break's.
    <Fact>
    Public Sub ShiftMasterNew_ABreakAddedAfterTheFirstIsDeletedGetsItsOwnName()
        NewSession()
        Using form As New frmShift_Master("NEW", New DataTable(), 0, "ACCESS")
            form.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgvBreak")
            Dim add As Button = Find(Of Button)(form, "btnAdd")
            add.PerformClick()
            add.PerformClick()
            grid.CurrentCell = grid.Rows(0).Cells("name")
            ProgramForms.Answering("MessageBoxForm", Sub(box) AnswerMessage(box), Sub() Find(Of Button)(form, "btnDelete").PerformClick())
            add.PerformClick()
            Dim names As String() = grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("name").Value)).ToArray()
            Assert.Equal({"BRK-2", "BRK-3"}, names)
            form.Close()
        End Using
    End Sub
End Class
