' Queues absence-request communications as PDF streams and sends them as one combined PDF. Each
' ImprimeComunicacao call reloads the school header data from UserHelper and renders one
' ComunicacaoAusencia report. It then appends the resulting stream to _ListaPDF, which lives as
' instance state between calls. The report button, whether clicked or triggered by Print, merges
' every queued stream and sends the result. Callers must therefore queue documents with
' ImprimeComunicacao before calling Print, or only a "no data" message appears.
Imports InovarServices.GLOBAL_
Imports InovarServices.GLOBAL_.UtilService
Imports InovarMais.Extensions
Imports InovarMais.Core.Extensions
Imports InovarMais.Reporting
Imports InovarServices.Pessoal
Imports System.IO
Imports i9.Core.Shared
Imports System.Drawing.Printing

Public Class PPedidoAusencia
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    Private sPessoal As New PessoalService
    Private sPessoalN As New PessoalServiceNew

    ''' <summary>
    ''' These school fields are overwritten on every ImprimeComunicacao call, so each queued
    ''' document uses the UserHelper values current at that moment.
    ''' </summary>
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _LogotipoEscola As System.Drawing.Image = Nothing
    Private _EscolaEmailEscola As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _LogUtilizadorIP As String = ""

    ''' <summary>
    ''' Streams accumulate here across ImprimeComunicacao calls and are emptied only after a
    ''' successful send in cmdReport_Click.
    ''' </summary>
    Private _ListaPDF As New List(Of System.IO.Stream)

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        Me.cmdReport.PerformClick()
    End Sub
    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        ' An empty queue shows the "Não há dados para imprimir" message instead of producing an
        ' empty PDF.
        If _ListaPDF.Count > 0 Then
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
            ' The merged file is named after the button text, so a button labelled "Ausências"
            ' downloads "Ausências.pdf".
            Me.SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), NomeReduzidoRelatorio + ".pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
            ' The queue is cleared after sending; otherwise the next print would repeat every
            ' earlier document.
            _ListaPDF.Clear()
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        Else
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não há dados para imprimir")
        End If
    End Sub


    ''' <summary>
    ''' All date and text arguments are copied into the report unchanged, so callers must pass them
    ''' already formatted. Only the two booleans are translated into display text.
    ''' </summary>
    Public Sub ImprimeComunicacao(Processo As Integer, NomePessoal As String, CategoriaProfisisonal As String, Docente As Boolean, AceiteNaoAceite As Boolean, ArtigoFalta As String, DataFalta As String, MotivoFalta As String, Justificacao As String, DataPedido As String, DataServicos As String, ObservacoesServicos As String)

        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _LogotipoEscola = UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola

        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        Dim cs As New Relatorios.Pessoal.ComunicacaoAusencia.Dados
        With cs

            .NomeEscola = _EscolaNomeEscolaImpressao

            .DataImpresso = Date.Now.ToShortDateString
            .ImgCabecalho = _LogotipoEscola

            .IDRelatorio = "PPedidoAusencia"
            .EmailEscola = _EscolaEmailEscola
            ' Address and postal code are joined with " - ", so an empty postal code still leaves
            ' a trailing " - ".
            .MoradaEscola = _EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola
            .TelefoneEscola = _EscolaTelefoneEscola

            ' The acceptance flag is printed as "Sim" or "Não", and the teaching flag below is
            ' printed as "Docente" or "Não Docente".
            .AceiteNaoAceite = If(AceiteNaoAceite, "Sim", "Não")

            .Artigo = ArtigoFalta
            .Categoria = CategoriaProfisisonal
            .Data = DataServicos
            .DataImpresso = Date.Now.ToShortDateString

            .DataPedido = DataPedido

            .DocenteNaoDocente = If(Docente, "Docente", "Não Docente")

            .FaltaTexto = DataFalta

            .JustificacaoFaltas = Justificacao

            .Motivo = MotivoFalta

            .NomeFuncionario = NomePessoal

            .NumeroProcesso = Processo

            .ObservacoesTipoFalta = ObservacoesServicos


        End With

        Dim dr As New Relatorios.Pessoal.ComunicacaoAusencia(cs)

        ' The whole rendered PDF is wrapped in a memory stream that stays in the queue until the
        ' merge.
        Dim MS As New System.IO.MemoryStream(dr.ToPDF)

        If MS IsNot Nothing Then
            Me._ListaPDF.Add(MS)
        End If

    End Sub

End Class
