' Stand-in for Telerik Reporting (Telerik.Reporting): a report is its name and its data source; rendering draws the
' data source's values and lists plainly (PlainRenderer) instead of a designed layout; a report book joins reports.
Imports System.Reflection

Namespace Telerik.Reporting

    ''' <summary>A report or a book of reports.</summary>
    Public Interface IReportDocument
    End Interface

    ''' <summary>The base class of the program's reports: a name and a data object.</summary>
    Public Class Report
        Implements IReportDocument

        Public Property Name As String
        Public Property DataSource As Object

        ''' <summary>Values of the data source become fields, except pictures; its lists become tables.</summary>
        Friend Function Seccoes() As IEnumerable(Of PlainRenderer.Seccao)
            Dim Campos As New List(Of KeyValuePair(Of String, String)), Tabelas As New List(Of DataTable)
            If DataSource IsNot Nothing Then
                For Each p In DataSource.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(Function(x) x.GetIndexParameters().Length = 0)
                    Dim v = p.GetValue(DataSource)
                    If TypeOf v Is IEnumerable AndAlso Not TypeOf v Is String Then
                        Tabelas.Add(Tabela(p.Name, CType(v, IEnumerable)))
                    ElseIf v IsNot Nothing AndAlso Not TypeOf v Is Drawing.Image AndAlso Convert.ToString(v) <> "" Then
                        Campos.Add(New KeyValuePair(Of String, String)(p.Name, Convert.ToString(v)))
                    End If
                Next
            End If
            Return {New PlainRenderer.Seccao(If(Name, Me.GetType().Name), Campos, Tabelas)}
        End Function

        Private Shared Function Tabela(nome As String, linhas As IEnumerable) As DataTable
            Dim t As New DataTable(nome), Props As PropertyInfo() = Nothing
            For Each l In linhas
                If Props Is Nothing Then
                    Props = l.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                    For Each p In Props
                        t.Columns.Add(p.Name, GetType(Object))
                    Next
                End If
                t.Rows.Add(Props.Select(Function(p) p.GetValue(l)).ToArray())
            Next
            Return t
        End Function
    End Class

    Public MustInherit Class ReportSource
    End Class

    Public Class InstanceReportSource
        Inherits ReportSource

        Public Property ReportDocument As IReportDocument
    End Class

    Public Class ReportSourceCollection
        Inherits ObjectModel.Collection(Of ReportSource)
    End Class

    ''' <summary>Reports joined into one document, in the order added.</summary>
    Public Class ReportBook
        Implements IReportDocument

        Public ReadOnly Property ReportSources As New ReportSourceCollection

        ''' <summary>The sections a report or a book draws.</summary>
        Friend Shared Function Seccoes(doc As IReportDocument) As IEnumerable(Of PlainRenderer.Seccao)
            If TypeOf doc Is Report Then Return CType(doc, Report).Seccoes()
            Return CType(doc, ReportBook).ReportSources.OfType(Of InstanceReportSource).SelectMany(Function(r) Seccoes(r.ReportDocument))
        End Function
    End Class
End Namespace

Namespace Telerik.Reporting.Processing

    Public Class RenderingResult
        Public Property DocumentBytes As Byte()
    End Class

    Public Class ReportProcessor

        ''' <summary>Renders to "PDF", "DOCX" or "XLSX".</summary>
        Public Function RenderReport(format As String, reportSource As ReportSource, deviceInfo As Hashtable) As RenderingResult
            Dim Formatos As New Dictionary(Of String, CrystalDecisions.Shared.ExportFormatType)(StringComparer.OrdinalIgnoreCase) From {
                {"PDF", CrystalDecisions.Shared.ExportFormatType.PortableDocFormat},
                {"DOCX", CrystalDecisions.Shared.ExportFormatType.WordForWindows},
                {"XLSX", CrystalDecisions.Shared.ExportFormatType.Excel}}
            Dim Doc = CType(reportSource, InstanceReportSource).ReportDocument
            Return New RenderingResult With {.DocumentBytes = PlainRenderer.Desenha(ReportBook.Seccoes(Doc).ToList(), Formatos(format))}
        End Function
    End Class
End Namespace
