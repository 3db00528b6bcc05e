' Stand-in for Crystal Reports' shared types (CrystalDecisions.Shared): the export formats the program asks for.
Namespace CrystalDecisions.Shared

    Public Enum ExportFormatType
        NoFormat = 0
        WordForWindows = 3
        Excel = 4
        PortableDocFormat = 5
    End Enum

    ''' <summary>Named only as the toolbox bitmap's type by the cached report wrappers.</summary>
    Public Class ExportOptions
    End Class

    ''' <summary>The request a cached report is asked for; the wrappers never read it.</summary>
    Public Class RequestContext
    End Class
End Namespace
