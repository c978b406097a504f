Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports talleNex

''' <summary>
''' A dialog left to the finalizer: under Mono, Form.Dispose(False) takes the message boxes that
''' the dialog owns off it, which lays the dialog out and reads its text boxes' font; the finalizer
''' may have released that font first (GDI+ InvalidParameter on the finalizer thread ends the
''' program).
''' </summary>
Public Class FinalizerTests
    ' Any dialog, the open forms watched as Main does: Department > New, a name, Save (asked, then
    ' saved, each in a message box, then the dialog closes itself), left undisposed as its caller
    ' leaves it. Whatever the finalizer then meets must touch nothing.
    <Fact>
    Public Sub AnyDialogClosed_LeavesNothingThatTheFinalizerLaysOut()
        NewSession()
        Dim dialog As frm_CommonMaster = Nothing
        Dim boxes As New List(Of Form)
        AddHandler Application.Idle, AddressOf WatchFormClosed
        Using form As New Form(), list As New UserControlMain("DEPARTMENT", "Department Information", "menuDepartment")
            form.Controls.Add(list)
            form.Show()
            Watching(Sub(open)
                         If open.GetType().Name = "MessageBoxForm" Then
                             If Not boxes.Contains(open) Then boxes.Add(open)
                             open.DialogResult = DialogResult.Yes
                         ElseIf TypeOf open Is frm_CommonMaster AndAlso dialog Is Nothing AndAlso open.Visible Then
                             dialog = CType(open, frm_CommonMaster)
                             dialog.txt_Name.Text = "Stores"
                             open.BeginInvoke(New Action(AddressOf dialog.btn_Save.PerformClick))
                         End If
                     End Sub,
                     AddressOf Find(Of Button)(list, "btn_New").PerformClick)
        End Using
        RemoveHandler Application.Idle, AddressOf WatchFormClosed
        Assert.Equal(2, boxes.Count)

        dialog.Font.Dispose()
        Dim finalize As MethodInfo = GetType(Object).GetMethod("Finalize", Hidden)
        For Each finalized As Form In boxes.Concat({dialog})
            finalize.Invoke(finalized, Nothing)
        Next
    End Sub
End Class
