' Creates an Oracle user with a fixed set of privileges, and starts a Windows service when it is
' stopped. Create_Oracle_User checks the name and password, then runs CREATE USER and GRANT in
' order, each through a new BCLCreateDatabase on the shared connection string. Start_Service works
' through the module-level serviceControl. Errors are shown in message boxes.
Imports syDiary.CommonClass
Imports syDiary.Lib
Imports System.Data.OleDb
Imports System.Management
Imports System.ServiceProcess

Imports NotificationWindow
Imports Microsoft.Win32
Imports System.Text.RegularExpressions
Imports System.Xml.XPath
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Drawing.Printing

Partial Module ModMain

    Private Function Create_Oracle_User(ByVal strUserNm As String, ByVal strUserPassword As String) As Boolean
        Try
            ' Both values are joined unquoted into the SQL, so each must start with a letter and
            ' hold only letters, digits, _, $ or #: "app_user1" passes, "1user" fails.
            If strUserNm Is Nothing OrElse strUserPassword Is Nothing OrElse _
               Not Regex.IsMatch(strUserNm, "^[A-Za-z][A-Za-z0-9_$#]*$") OrElse _
               Not Regex.IsMatch(strUserPassword, "^[A-Za-z][A-Za-z0-9_$#]*$") Then
                MsgBox("Invalid user name or password.")
                Return False
            End If

            Dim arrSQL As New ArrayList
            arrSQL.Add("CREATE USER " & strUserNm & " IDENTIFIED BY " & strUserPassword & " DEFAULT TABLESPACE USERS TEMPORARY TABLESPACE TEMP")
            arrSQL.Add("GRANT CREATE SESSION, RESOURCE, CREATE VIEW, CREATE MATERIALIZED VIEW,create procedure ,CREATE SYNONYM,CREATE SEQUENCE,CREATE TRIGGER ,create table  TO " & strUserNm & "")
            Dim iLoop As Integer = 0
            ' GRANT needs the user to exist, so order matters; a failing GRANT leaves the user
            ' without privileges.
            For iLoop = 0 To arrSQL.Count - 1
                Dim sSQL As String = arrSQL(iLoop)
                Using BclCreateDatabase = New BCLWorkforce.BCLCreateDatabase(m_Variable.G_ConString, "ORACLE")
                    ' A failing statement is reported and the function returns False.
                    Try

                        BclCreateDatabase.ExecuteQry(sSQL, "ORACLE")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                        Return False
                    End Try
                End Using

            Next

            Return True

        Catch ex As Exception
            ' The Try ends without Return, so the caller gets False.
            MsgBox(ex.Message)
        End Try

    End Function

    Public Sub Start_Service(ByVal strServiceName As String)
        Try
            serviceControl.ServiceName = strServiceName
            ' Refresh makes Status reflect the newly named service.
            serviceControl.Refresh()
            Dim st = serviceControl.Status.ToString

            ' Only Stopped triggers Start; pending or paused states are left alone.
            If st.ToUpper = "STOPPED" Then
                serviceControl.Start()
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Module
