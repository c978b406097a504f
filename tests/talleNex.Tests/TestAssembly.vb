Imports System.Reflection
Imports System.Windows.Forms

' The program keeps its connection string and session in module fields, as one process of it
' does: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The program's forms as the tests reach into them.</summary>
Friend Module ProgramForms
    Friend Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Runs the action while a timer hands each open form to handle.</summary>
    Sub Watching(ByVal handle As Action(Of Form), ByVal action As Action)
        Using watch As New Timer With {.Interval = 200}
            AddHandler watch.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        handle(open)
                    Next
                End Sub
            watch.Start()
            action()
        End Using
    End Sub

    ''' <summary>Runs the action while a timer hands each open form of the given type to answer.</summary>
    Sub Answering(ByVal typeName As String, ByVal answer As Action(Of Form), ByVal action As Action)
        Watching(Sub(open) If open.GetType().Name = typeName Then answer(open), action)
    End Sub

    ''' <summary>The text of a message box, which is answered Yes to a question and OK otherwise.</summary>
    Function AnswerMessage(ByVal box As Form) As String
        Dim buttons As MessageBoxButtons = CType(box.GetType().GetField("msgbox_buttons", Hidden).GetValue(box), MessageBoxButtons)
        box.DialogResult = If(buttons = MessageBoxButtons.YesNo Or buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK)
        Return CStr(box.GetType().GetField("msgbox_text", Hidden).GetValue(box))
    End Function
End Module
