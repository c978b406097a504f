' Stand-in for ADO's Recordset (ADODB), a COM library that can't be had here. The one user
' (mWitEasy.DownloadEmployee_WitEasy) creates a Recordset and calls none of its members, so the
' class is empty.
Namespace Global.ADODB

    Public Class Recordset
    End Class

End Namespace
