' Stand-in for the shared core library's reporting helpers (InovarMais.Reporting.Extensions) over Telerik Reporting.
Imports System.Runtime.CompilerServices
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing

Namespace InovarMais.Reporting

    Public Module Extensions

        <Extension>
        Public Function ToPDF(report As IReportDocument) As Byte()
            Return New ReportProcessor().RenderReport("PDF", New InstanceReportSource With {.ReportDocument = report}, Nothing).DocumentBytes
        End Function

        <Extension>
        Public Function ToWord2007(report As IReportDocument) As Byte()
            Return New ReportProcessor().RenderReport("DOCX", New InstanceReportSource With {.ReportDocument = report}, Nothing).DocumentBytes
        End Function

        ''' <summary>Adds the report to the book as its next pages.</summary>
        <Extension>
        Public Sub AddPage(book As ReportBook, report As IReportDocument)
            book.ReportSources.Add(New InstanceReportSource With {.ReportDocument = report})
        End Sub
    End Module
End Namespace
