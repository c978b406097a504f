Partial Module m_Variable
    ''' <summary>
    ''' Names the licence files kept in the system folder after the application tag, so each
    ''' application (strAppTag) keeps its own: SymdSysSYW.txt and SymdSysSYW.ini for "SYW".
    ''' </summary>
    Public Sub SetFileName()
        strLicWinFilNm = "SymdSys" & strAppTag & ".txt"
        strLicWinPrevFilNm = "SymdSys" & strAppTag & ".ini"
    End Sub
End Module
