' Stand-in for Crystal Reports (CrystalDecisions.Shared), a report engine and renderer that can't be
' had here: the export options that the program fills. Every format is written as plain
' comma-separated text (see ReportSource.vb); only the destination file and the page range count.

Namespace Global.CrystalDecisions.[Shared]

    Public Enum ExportFormatType
        Excel
        PortableDocFormat
        WordForWindows
        CharacterSeparatedValues
        Text
    End Enum

    Public Enum ExportDestinationType
        DiskFile
    End Enum

    ''' <summary>The format options of an export: the kinds below carry no setting but the page range.</summary>
    Public MustInherit Class ExportFormatOptions
    End Class

    Public Class ExcelFormatOptions
        Inherits ExportFormatOptions
    End Class

    Public Class HTMLFormatOptions
        Inherits ExportFormatOptions
    End Class

    Public Class CharacterSeparatedValuesFormatOptions
        Inherits ExportFormatOptions
    End Class

    Public Class TextFormatOptions
        Inherits ExportFormatOptions
    End Class

    Public Class PdfRtfWordFormatOptions
        Inherits ExportFormatOptions

        Public Property UsePageRange As Boolean
        Public Property FirstPageNumber As Integer
        Public Property LastPageNumber As Integer
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String = ""
    End Class

    ''' <summary>Where and how ReportDocument.Export writes. Each option has two names that the callers use.</summary>
    Public Class ExportOptions
        Public Property ExportFormatType As ExportFormatType
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatOptions As ExportFormatOptions
        Public Property ExportDestinationOptions As DiskFileDestinationOptions

        Public Property FormatOptions As ExportFormatOptions
            Get
                Return ExportFormatOptions
            End Get
            Set(ByVal value As ExportFormatOptions)
                ExportFormatOptions = value
            End Set
        End Property

        Public Property DestinationOptions As DiskFileDestinationOptions
            Get
                Return ExportDestinationOptions
            End Get
            Set(ByVal value As DiskFileDestinationOptions)
                ExportDestinationOptions = value
            End Set
        End Property

        Public Shared Function CreatePdfRtfWordFormatOptions() As PdfRtfWordFormatOptions
            Return New PdfRtfWordFormatOptions
        End Function

        Public Shared Function CreateDiskFileDestinationOptions() As DiskFileDestinationOptions
            Return New DiskFileDestinationOptions
        End Function
    End Class

End Namespace
