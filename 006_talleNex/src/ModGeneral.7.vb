' Returns the whole text of SetDefault.txt in the G_AplPath folder, or an empty string if it is
' missing.
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine

Partial Module ModGeneral
    Function readfile() As String
        If File.Exists(G_AplPath & "\SetDefault.txt") = True Then
            ' Using closes the reader even though Return leaves from inside the block.
            Using r As StreamReader = New StreamReader(G_AplPath & "\SetDefault.txt")
                Return r.ReadToEnd()
            End Using
        Else
            Return ""
        End If

    End Function

End Module
