Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Threading
Imports System.ServiceProcess
Partial Module ModMain

    Dim serviceControl As New ServiceController()
    Dim strSplitData() As String

#Region "SetDateForma"
    Public oraglob As OracleGlobalization
#End Region

#Region "Application Error Show Dialog"
    Public blnRestart As Boolean
    Public myStartupForm As TimeMain1
#End Region
#Region "Set Start up Form"
    <STAThread()>
    Sub Main()


        G_AplPath = Application.StartupPath
        '' Global error handlers for WinForms.
        Dim currentDomain As AppDomain = AppDomain.CurrentDomain
        AddHandler System.Windows.Forms.Application.ThreadException, AddressOf Application_ThreadException
        ' This must run before the first form is created, so it comes ahead of Application.Run.
        System.Windows.Forms.Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        ' This catches exceptions from non-UI threads. The dialog then opens on that thread, and
        ' the runtime still ends the process afterwards.
        AddHandler currentDomain.UnhandledException, AddressOf AppDomain_UnhandledException
        AddHandler Application.Idle, AddressOf WatchFormClosed
        Try
            myStartupForm = New TimeMain1()
            ' Blocks until the main form closes. Errors thrown while constructing TimeMain1 are
            ' caught below.
            Application.Run(myStartupForm)
        Catch ex As Exception
            ShowDebugOutput(ex)
        End Try
    End Sub

    ' Under Mono a message box shown over a dialog becomes one of the dialog's owned forms and stays
    ' one once closed (Windows never links them). The callers leave their dialogs undisposed, so the
    ' finalizer (at a GC, at the latest at exit) took the boxes off, laying the dialog out after it
    ' had released its fonts: GDI+ InvalidParameter on the finalizer thread ended the program. So
    ' each open form's owned forms are taken off it when it closes, while all is alive (idle comes
    ' whenever a form waits, so every form that shows a box is watched before it closes).
    Friend Sub WatchFormClosed(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms
            RemoveHandler frm.FormClosed, AddressOf ReleaseOwnedForms
            AddHandler frm.FormClosed, AddressOf ReleaseOwnedForms
            RemoveHandler frm.HandleDestroyed, AddressOf FocusOwner
            AddHandler frm.HandleDestroyed, AddressOf FocusOwner
        Next
    End Sub

    ' When the focused window goes, Windows activates its owner, or else the window beneath; Mono
    ' focuses no other window, and a click then selects a control without focusing it, so every
    ' key went nowhere. The handle goes when a form is disposed (FormClosed comes only from Close)
    ' and when ShowDialog returns, once the forms that the dialog disabled are enabled again.
    ' Without a window manager Mono knows no active window: a dialog gets no owner (a message box
    ' gets the dialog under it, or the main window), and the window beneath is the last open form
    ' that can take the focus. A window that holds the focus keeps it, and Mono's Focus leaves the
    ' windows of other applications alone.
    Private Sub FocusOwner(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As Form = CType(sender, Form)
        Dim others As IEnumerable(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(open) open IsNot frm)
        If others.Any(Function(open) open.ContainsFocus) Then Return
        Dim owner As Form = If(frm.Owner, others.LastOrDefault(Function(open) open.CanFocus))
        If owner IsNot Nothing Then owner.Focus()
    End Sub

    Private Sub ReleaseOwnedForms(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        For Each owned As Form In CType(sender, Form).OwnedForms
            owned.Owner = Nothing
        Next
    End Sub
#End Region

#Region "Application Error Show Dialog"
    Private Delegate Sub SafeApplicationThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)

    Private Sub Application_ThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        SafeApplication_ThreadException(sender, e)
    End Sub


    '' We must "marshal" the UI call back onto the UI thread. There's
    '' also a "BeginInvoke" instead of "Invoke" if we don't want to
    '' block the app
    Private Sub SafeApplication_ThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        If myStartupForm.InvokeRequired Then
            ' Re-enters this same method on the UI thread, where InvokeRequired is False and the
            ' dialog is shown.
            myStartupForm.Invoke(New SafeApplicationThreadException(AddressOf SafeApplication_ThreadException), sender, e)
        Else
            ShowDebugOutput(e.Exception)
        End If
    End Sub

    Private Sub AppDomain_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        ShowDebugOutput(DirectCast(e.ExceptionObject, Exception))
    End Sub

    Private Sub ShowDebugOutput(ByVal ex As Exception)
        Dim dbg As New frmDebug
        Dim ErStr As String = "Application Error Exception Message : " & ex.Message.ToString() & vbNewLine & " StackTrace : " & ex.StackTrace.ToString & vbNewLine & " Data : " & ex.Message.ToString & vbNewLine & "' Source : " & ex.Source & ""
        dbg.rtfError.AppendText(ErStr)
        ' Modal, so the failing thread waits until the dialog is closed.
        dbg.ShowDialog()
    End Sub
#End Region
  
#Region "Multiple insert"
    ''' <summary>
    ''' Returns True only when every statement has run and been committed. On the first failure, all
    ''' earlier statements are rolled back, a message box is shown and the result is False. Any type
    ''' other than ACCESS or SQL (case-insensitive) is sent to Oracle. An empty list commits nothing
    ''' and returns True.
    ''' </summary>
    Function Insert_Multiple_Tran(ByVal connectionString As String, ByVal stQuery As ArrayList, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Insert_Multiple_Tran = False
        If strDbType.ToUpper = "ACCESS" Then
            Using oleDbCon As OleDbConnection = New OleDbConnection(connectionString)
                Dim oleDbCmd As New OleDbCommand
                Dim objOleDbTran As OleDbTransaction = Nothing
                Try
                    oleDbCon.Open()
                    objOleDbTran = oleDbCon.BeginTransaction()
                    oleDbCmd.Connection = oleDbCon
                    oleDbCmd.Transaction = objOleDbTran
                    For i As Integer = 0 To stQuery.Count - 1
                        oleDbCmd.CommandText = stQuery(i).ToString
                        oleDbCmd.ExecuteNonQuery()
                    Next
                    objOleDbTran.Commit()
                    Insert_Multiple_Tran = True
                Catch ex As Exception
                    ' The transaction is Nothing when Open or BeginTransaction failed, so there is
                    ' nothing to roll back.
                    If objOleDbTran IsNot Nothing Then objOleDbTran.Rollback()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End Using
        ElseIf strDbType.ToUpper = "SQL" Then
            Using sqlCon As SqlConnection = New SqlConnection(connectionString)
                Dim sqlCmd As New SqlCommand
                Dim objSqlTran As SqlTransaction = Nothing
                Try
                    sqlCon.Open()
                    objSqlTran = sqlCon.BeginTransaction()
                    sqlCmd.Connection = sqlCon
                    sqlCmd.Transaction = objSqlTran
                    For i As Integer = 0 To stQuery.Count - 1
                        sqlCmd.CommandText = stQuery(i).ToString
                        sqlCmd.ExecuteNonQuery()
                    Next
                    objSqlTran.Commit()
                    Insert_Multiple_Tran = True
                Catch ex As Exception
                    If objSqlTran IsNot Nothing Then objSqlTran.Rollback()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End Using
        Else
            Using OracleCon As OracleConnection = New OracleConnection(connectionString)
                Dim OracleCmd As New OracleCommand
                Dim objOracleTran As OracleTransaction = Nothing
                Try
                    OracleCon.Open()
                    objOracleTran = OracleCon.BeginTransaction()
                    OracleCmd.Connection = OracleCon
                    OracleCmd.Transaction = objOracleTran
                    For i As Integer = 0 To stQuery.Count - 1
                        OracleCmd.CommandText = stQuery(i).ToString
                        ' Only statements starting with one of these keywords followed by a space
                        ' run as plain SQL. Anything else is treated as a stored procedure name,
                        ' so "MyProc" is called as a procedure, while "DELETE" followed by a
                        ' newline instead of a space also falls to the procedure branch.
                        If OracleCmd.CommandText.Trim.ToUpper.StartsWith("SELECT ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("INSERT ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("UPDATE ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("CREATE ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("DECLARE ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("IF NOT ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("IF ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("ALTER ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("EXEC ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("IF OBJECT_ID ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("COMMIT ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("CONNECT ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("GRANT ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("SHUTDOWN ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("DELETE ") = False And OracleCmd.CommandText.Trim.ToUpper.StartsWith("DROP ") = False Then
                            ' The command is reused for every statement, so CommandType must be
                            ' reset on each pass or the previous statement's type would carry
                            ' over.
                            OracleCmd.CommandType = CommandType.StoredProcedure
                        Else
                            OracleCmd.CommandType = CommandType.Text
                        End If
                        OracleCmd.ExecuteNonQuery()
                    Next
                    objOracleTran.Commit()
                    Insert_Multiple_Tran = True
                Catch ex As Exception
                    If objOracleTran IsNot Nothing Then objOracleTran.Rollback()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End Using
        End If
    End Function
#End Region

End Module
