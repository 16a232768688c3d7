' Stand-in for Crystal Reports' CrystalDecisions.Shared: the export settings a report is exported
' with (ReportDocument.Export reads them). Only the members the program uses are here.
Namespace [Shared]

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

    ''' <summary>Where and in which format ReportDocument.Export writes.</summary>
    Public Class ExportOptions
        Public Property ExportFormatType As ExportFormatType
        Public Property ExportDestinationType As ExportDestinationType
        ''' <summary>A DiskFileDestinationOptions naming the file.</summary>
        Public Property DestinationOptions As Object
        Public Property FormatOptions As ExportFormatOptions
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class

    ''' <summary>Options of one export format; the plain text exports take none.</summary>
    Public Interface ExportFormatOptions
    End Interface

    Public Class ExcelFormatOptions
        Implements ExportFormatOptions
    End Class

    Public Class PdfRtfWordFormatOptions
        Implements ExportFormatOptions
    End Class

    Public Class HTMLFormatOptions
        Implements ExportFormatOptions
    End Class

    Public Class CharacterSeparatedValuesFormatOptions
        Implements ExportFormatOptions
    End Class

    Public Class TextFormatOptions
        Implements ExportFormatOptions
    End Class

End Namespace
