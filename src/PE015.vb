' Builds a single PDF map for the civil year active in the session, with a header of school
' details and one line per person returned by the print service. The click handler copies school
' and user values from UserHelper into fields, registers MostraResultados as the progress bar's
' completion handler and starts ImprimirMapa as the bar's task. ImprimirMapa fills _ListaPDF or
' records the exception text in _ErroBarraProgresso. MostraResultados reads those two fields to
' show the errors, send the PDF, or tell the user there is nothing to print.
Option Strict Off
Option Explicit On
Imports InovarServices
Imports InovarMais.Reporting
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Public Class PE015
    Inherits UserControlBase
    Implements IAmReportButton
    ''' <summary>
    ''' One service instance per control supplies the data table that ImprimirMapa turns into report
    ''' lines.
    ''' </summary>
    Private sImp As New InovarServices.Pessoal.ImpressoesServiceNew
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is the tooltip text of the report button.
            Return Me.ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            ' The short name is the button caption, which MostraResultados also uses as the
            ' downloaded file name.
            Return Me.cmdReport.Text
        End Get
    End Property
    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Callers going through IAmReportButton run exactly the same flow as a user clicking the
    ''' button.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

#Region "Informações da Escola"
    ''' <summary>
    ''' Filled from UserHelper at click time, so the report task reads values fixed at that moment
    ''' instead of reading the session itself.
    ''' </summary>
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _LogotipoEscola As Image = Nothing
    Private _EscolaEmailEscola As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaNIFEscola As String = ""
    Private _EscolaLocalidadeImpressaoEscola As String = ""
    Private _EscolaContinente As Boolean = True
    Private _NomeOrgaoGestao As String = ""
    Private _TipoOrgaoGestao As String = ""
    Private _FaxEscola As String = ""
    Private _LogUtilizadorIP As String = ""
    Private _TipoUtilizadorProgramaNome As String = ""
    Private _TipoIDUtilizadorProgramaPKUtilizador As Integer = 0
    Private _TipoIDUtilizadorProgramaPKPessoal As Integer = 0
    Private _LogIPAdress As String = ""
#End Region
    Private _ListaFKPessoal As New List(Of Integer)
    ''' <summary>
    ''' Stays Nothing until a PDF has been rendered, and MostraResultados uses this to choose
    ''' between downloading and the "no data" message.
    ''' </summary>
    Private _ListaPDF As IO.Stream = Nothing
    Private _AnoCivil As Integer = 0

#Region "Eventos"
    Private PBar As TaskBarEx.FrmProgressBar
    Private _ErroBarraProgresso As String = ""


    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        ' Clearing the error first stops a failure from an earlier run from being shown again
        ' after this one.
        _ErroBarraProgresso = ""
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _LogotipoEscola = UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage()
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _EscolaNIFEscola = UserHelper.EscolaNIFEscola
        _FaxEscola = UserHelper.EscolaFaxEscola
        _EscolaLocalidadeImpressaoEscola = UserHelper.EscolaLocalidadeImpressaoEscola
        _EscolaContinente = UserHelper.EscolaEscolaContinente
        _NomeOrgaoGestao = UserHelper.EscolaNomePresidente
        _TipoOrgaoGestao = UserHelper.EscolaNomeTipoOrgaoExecutivo
        _TipoUtilizadorProgramaNome = UserHelper.TipoUtilizadorProgramaNome
        _TipoIDUtilizadorProgramaPKUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
        _TipoIDUtilizadorProgramaPKPessoal = UserHelper.TipoIDUtilizadorProgramaPKPessoal
        _LogIPAdress = UserHelper.LogIPAdress

        _AnoCivil = UserHelper.AnoCivilAtivoNaSessao

        ' Reset so that a PDF from an earlier run is not sent again if this run renders none.
        _ListaPDF = Nothing
        ' The progress task is named by the report code and the user's IP, so one user cannot start it twice at once.
        PBar = New TaskBarEx.FrmProgressBar("PE015_" & _LogUtilizadorIP, True)

        PBar.SetTitle("PE015")
        ' The completion handler is registered before the task starts.
        PBar.Terminou(AddressOf MostraResultados)
        ' This Try only covers starting the task; exceptions inside ImprimirMapa are caught there
        ' and stored in the same field.
        Try
            PBar.RunTask(AddressOf ImprimirMapa)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub MostraResultados()
        ' Errors take precedence, and a whitespace-only message counts as no error.
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _ListaPDF IsNot Nothing Then
                Me.Cursor = Cursors.WaitCursor
                SendFile(_ListaPDF, NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                MostraMessageBox("Impressões", "Não há dados para imprimir")
            End If
        End If
    End Sub
#End Region
#Region "Relatório"

    Private Sub ImprimirMapa()
        Try
            ' The bar runs from 1 to 3: it is set to 2 before the data is fetched and to 3 once
            ' the PDF exists, so an exception leaves it at 2.
            If PBar IsNot Nothing Then PBar.SetMinMaxProgressBar(1, 3)

            If PBar IsNot Nothing Then PBar.ReportProgress(2, "", "A gerar mapa")


            ' The query depends only on the civil year captured at click time.
            Dim dt = sImp.ImprimeMapaPE015(_AnoCivil)


            Dim dados As New Relatorios.Pessoal.MapaProgressao.Dados

            'Dados do cabeçalho
            dados.NomeEscola = _EscolaNomeEscolaImpressao
            ' The print date is the moment of generation, in the short date format of the current
            ' culture.
            dados.DataImpresso = Date.Now.ToShortDateString()
            dados.ImgCabecalho = Me._LogotipoEscola
            dados.IDRelatorio = "PE015"
            dados.EmailEscola = _EscolaEmailEscola
            ' Address and postal code are joined with " - ", so an empty postal code leaves a
            ' trailing separator.
            dados.MoradaEscola = _EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola
            dados.TelefoneEscola = _EscolaTelefoneEscola
            dados.FaxEscola = _FaxEscola
            ' The civil year is printed in the AnoLetivo header field.
            dados.AnoLetivo = _AnoCivil


            Dim _lstDados As New System.Collections.Generic.List(Of Relatorios.Pessoal.MapaProgressao.Dados.Linha)

            ' Only rows with a non-empty Nome are kept, sorted by name, so the report is
            ' alphabetical regardless of the order the service returns.
            For Each dr As DataRow In dt.Select("Nome <> ''", "Nome ASC")
                Dim linhaDados As New Relatorios.Pessoal.MapaProgressao.Dados.Linha


                ' Each column is read as a string with "" as the fallback; the DataRemuneracao
                ' column feeds DataEfeitosRemuneratorios.
                linhaDados.Processo = dr.Try(Of String)("Processo", "")
                linhaDados.Nome = dr.Try(Of String)("Nome", "")
                linhaDados.DataProgressao = dr.Try(Of String)("DataProgressao", "")
                linhaDados.Escalao = dr.Try(Of String)("Escalao", "")
                linhaDados.Indice = dr.Try(Of String)("Indice", "")
                linhaDados.DataEfeitosRemuneratorios = dr.Try(Of String)("DataRemuneracao", "")

                _lstDados.Add(linhaDados)
            Next

            dados.Linhas = _lstDados
            Dim rptAux As New Relatorios.Pessoal.MapaProgressao(dados)
            ' The rendered bytes are wrapped in a stream, so a PDF is produced even when the
            ' filter keeps no rows.
            _ListaPDF = New IO.MemoryStream(rptAux.ToPDF)
            If PBar IsNot Nothing Then PBar.ReportProgress(3, "", "Terminou")

        Catch ex As Exception
            ' The full exception text is kept for the error popup shown by MostraResultados.
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

#End Region

End Class
