Namespace WebAPI.Models
''' <summary>
''' Version report for the application, filled entirely by the constructor from assembly info, the
''' database, school record 1 and the export log.
''' </summary>
Public Class VersaoPrograma
    Public Property NIF As String
    Public Property NomeEscola As String
    Public Property App As InovarMais.Core.[Shared].AppItem
    Public Property Version As String
    Public Property DBVersion As String
    Public Property URL As String
    Public Property InfoAdicional As String
    Public Property VersionOfUpdater As String

    Public Sub New()
        Dim versaoMajor As Integer = My.Application.Info.Version.Major
        Dim versaoMinor As Integer = My.Application.Info.Version.Minor
        ' Minor is zero-padded to three digits, so version 2.5 with revision 17 gives "2.005 r17".
        Dim versao As String = (versaoMajor & "." & Trim(versaoMinor.ToString).PadLeft(3, "0"c)) & " r" & My.Application.Info.Version.Revision
        Dim versaoBD As String = New InovarServices.GLOBAL_.UtilService().DaVersaoBaseDadosPessoal(False)
        Dim escola As New InovarDal.DALPESSOAL.Escola(1)

        NIF = escola.NIFRepresentanteLegal
        NomeEscola = escola.NomeEscolaImpressao
        App = InovarMais.Core.[Shared].AppItem.Pessoal
        Version = versao
        DBVersion = versaoBD
        URL = Utils.GetBaseURL()
        ' Stays empty if reading the export log below fails.
        InfoAdicional = ""
        VersionOfUpdater = New InovarServices.GLOBAL_.UtilService().GetVersaoDoUpdater()

        Try
            ' Only the export log is guarded; exceptions from the version, school or updater calls
            ' above propagate out of the constructor.
            Dim logExportacoes As Dictionary(Of String, String) = New InovarServices.Pessoal.ExportacoesService().GetLogExportacaoParaInovarClientes(1, DateTime.Now.Year, DateTime.Now.Month)
            ' Each entry becomes its key, a line break and its value, with a blank line between
            ' entries; a failure is silently ignored.
            InfoAdicional = String.Join(vbCrLf & vbCrLf, logExportacoes.Select(Function(x) x.Key & vbCrLf & x.Value).ToList())
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
