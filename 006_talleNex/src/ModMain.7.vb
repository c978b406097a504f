' Applies numbered schema upgrades to the Access database and compacts its file. Release_Access
' takes the release already installed and runs each later step in ascending order. Each step sends
' its statements together with a release_info row holding the new release id, using one ArrayList
' that is cleared between steps. A False result from a batch ends the whole upgrade, but an
' exception inside a step is only reported and the next step still runs. Compress_AccessDB
' rebuilds the shared G_ConString from the path, database name and password globals before
' compacting.
#Region "Imports"
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System
Imports System.Net.Mail
Imports System.Management
Imports System.Threading
Imports System.Security.Permissions
Imports System.Reflection
#End Region

Partial Module ModMain

    Public Sub Release_Oracle(ByVal intRel As Integer)
    End Sub

    ''' <summary>
    ''' intRel is the highest release already applied, and a block runs only when intRel is below
    ''' its id; for example, intRel = 11 skips the first block and runs steps 12 and 13.
    ''' </summary>
    Public Sub Release_Access(ByVal intRel As Integer)
        Try
            Dim blnStatus As Boolean
            Dim strSqlupdateArr As New ArrayList
            If intRel < 11 Then
                Try
                    strSqlupdateArr.Add("CREATE TABLE SpecialHolidayEntry(sno counter,employee_id integer NOT NULL,holiday_id integer NOT NULL,is_approved text(6) with compression,approval_id integer,remarks text(200) with compression,Tran_id integer,request_date datetime,approved_date datetime)")
                    strSqlupdateArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(11,'3.0.10',cdate('2020-03-28'),'Version 3.0.10') ")
                    ' A False result shows an error and leaves the method, so no later step runs
                    ' on top of a failed one.
                    blnStatus = Insert_Multiple_Tran(G_ConString, strSqlupdateArr, "ACCESS")
                    If blnStatus = False Then
                        MessageBox.Show("An error occurred, update version 3.3.10 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
            If intRel < 12 Then
                Try
                    ' The list is shared across steps, so without clearing it the previous step's
                    ' statements would be sent again.
                    strSqlupdateArr.Clear()
                    strSqlupdateArr.Add("Alter table tran_deviceattrec add Temperature double default 0.0")
                    strSqlupdateArr.Add("Alter table tran_deviceattrec_denied add Temperature double default 0.0")
                    strSqlupdateArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(12,'3.0.11',cdate('2020-08-26'),'Version 3.0.11') ")
                    blnStatus = Insert_Multiple_Tran(G_ConString, strSqlupdateArr, "ACCESS")
                    If blnStatus = False Then
                        MessageBox.Show("An error occurred, update version 3.3.11 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If

            If intRel < 13 Then
                Try
                    strSqlupdateArr.Clear()
                    strSqlupdateArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(13,'3.0.12',cdate('2020-11-24'),'Version 3.0.12') ")
                    blnStatus = Insert_Multiple_Tran(G_ConString, strSqlupdateArr, "ACCESS")
                    If blnStatus = False Then
                        MessageBox.Show("An error occurred, update version 3.3.12 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
        Catch ex As Exception
            ' Catches errors thrown outside the per-step handlers.
            ShowErrorMessage(ex)
        End Try
    End Sub

    Public Sub Compress_AccessDB()
        Try
            ' This assignment changes the module-wide password global, not just a local used for
            ' compacting.
            G_strDbPassword = "<DbPassword>"
            Dim enginge As New JRO.JetEngine
            ' G_ConString is global, so every later caller connects with this rebuilt string.
            G_ConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & G_strDbPath & "\" & strGlobalDbName & ".mdb;Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=" & G_strDbPassword & ";"
            ' The compacted copy is written to the destination in the second connection string,
            ' and then copied over the source file.
            Dim strDbFile As String = G_strDbPath & "\" & strGlobalDbName & ".mdb"
            Dim strTmpFile As String = G_strDbPath & "\" & strGlobalDbName & "_compact.mdb"
            ' JRO's CompactDatabase writes a new file and fails if the destination already exists,
            ' so a leftover copy from an earlier run is removed first.
            If System.IO.File.Exists(strTmpFile) Then System.IO.File.Delete(strTmpFile)
            enginge.CompactDatabase(G_ConString, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strTmpFile & ";Jet OLEDB:Engine Type=5;Jet OLEDB:Database Password=" & G_strDbPassword & ";")
            ' Overwrite is True, so the compacted copy replaces the original database file.
            System.IO.File.Copy(strTmpFile, strDbFile, True)
            System.IO.File.Delete(strTmpFile)
            MsgBox("Finished Compacting Database!")
        Catch ex As Exception
            ' Any failure in compacting, copying or deleting is reported only through this message
            ' box.
            MsgBox(ex.Message)
        End Try

    End Sub

End Module
