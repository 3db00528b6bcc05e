Imports System.Runtime.CompilerServices
Imports CrystalDecisions.Shared
Imports InovarMais.Core.Shared

Namespace Global.InovarServices.CrystalReportsExtensions

    Public Module CrystalReportsExtensions

        ''' <summary>The report export format for a download's content type: Word and Excel types export as such,
        ''' any other (PDF, attachment, default...) as PDF.</summary>
        <Extension>
        Public Function ToCrystalFormat(formato As DownloadContentType) As ExportFormatType
            Dim Nome = formato.ToString().ToLowerInvariant()
            If Nome.Contains("word") OrElse Nome.Contains("doc") Then Return ExportFormatType.WordForWindows
            If Nome.Contains("excel") OrElse Nome.Contains("xls") Then Return ExportFormatType.Excel
            Return ExportFormatType.PortableDocFormat
        End Function
    End Module
End Namespace
