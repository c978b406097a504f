Imports System.IO

''' <summary>
''' File helpers: the settings files (start_up.ini, Oraclestart_up.ini, FTPstart_up.ini) and the
''' licence window file are kept encrypted with EncDec; Schema.ini for the text import is plain.
''' </summary>
Module IOFunction
    ''' <summary>
    ''' Writes strData encrypted, replacing the file. Returns False when it cannot be written.
    ''' </summary>
    Public Function SaveEncriptFile(ByVal strPath As String, ByVal strData As String) As Boolean
        Return SaveTextToFile(EncDec.EncryptData(strData), strPath)
    End Function

    ''' <summary>
    ''' Returns the text that SaveEncriptFile stored in the file.
    ''' </summary>
    Public Function ReadDecriptFile(ByVal strPath As String) As String
        Return EncDec.DecryptString(File.ReadAllText(strPath).Trim)
    End Function

    ''' <summary>
    ''' Writes strData as it is, replacing the file. On failure ErrInfo holds the reason and the
    ''' result is False.
    ''' </summary>
    Public Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As Boolean
        Try
            File.WriteAllText(FullPath, strData)
            Return True
        Catch ex As Exception
            ErrInfo = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The file name with its extension, without the folder: "C:\data\att.mdb" gives "att.mdb".
    ''' </summary>
    Public Function NameOnlyFromFullPath(ByVal strFullPath As String) As String
        Return strFullPath.Substring(strFullPath.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
    End Function
End Module
