' Produces a report of the teachers processed in a chosen year and month, either as a PDF or as an
' Excel download. A click opens a year/month dialog whose PodeImprimir event calls the
' four-argument ImprimirMapa. That method copies the school header data and the chosen options
' into fields, then starts a progress-bar task that runs the parameterless ImprimirMapa. The task
' fills either _DTExcel or _ListaPDF and records any exception in _ErroBarraProgresso. When the
' task ends, MostraResultados reads those same fields to show the error or send the file.
Imports CrystalDecisions.CrystalReports.Engine
Imports InovarServices.CrystalReportsExtensions
Imports MembershipRolesProfiles.RGPD
Imports TaskBarEx
Imports MfaGUILibrary
Imports MENSAGENS = InovarMais.Core.Messaging
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Images
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Reporting

Public Class PE017
    Implements IAmReportButton

#Region "VARIAVEIS & PROPRIEDADES"

    Dim sPessoal As New InovarServices.Pessoal.PessoalService
    Dim sPessoalN As New InovarServices.Pessoal.PessoalServiceNew
    Dim _EscolaNomeEscolaImpressao As String = ""
    Dim _LogotipoEscola As Image = Nothing
    Dim _EscolaEmailEscola As String = ""
    Dim _EscolaMoradaEscola As String = ""
    Dim _EscolaCodigoPostalEscola As String = ""
    Dim _EscolaTelefoneEscola As String = ""
    Dim _LogUtilizadorIP As String = ""
    ''' <summary>
    ''' Holds the PDF streams made by the task; it is cleared at the start of each request, so only
    ''' the latest run is sent.
    ''' </summary>
    Dim _ListaPDF As New List(Of IO.Stream)
    Dim _Ano As Integer = 0
    Dim _Mes As Integer = 0
    Dim _MesTexto As String = ""
    Dim _EmExcel As Boolean = False
    ''' <summary>
    ''' Holds the table for the Excel path; it is cleared on each click and replaced by the task
    ''' when Excel is chosen.
    ''' </summary>
    Dim _DTExcel As New DataTable
    Dim PBar As FrmProgressBar

    ''' <summary>
    ''' Holds the text of an exception from the task. MostraResultados checks it before anything
    ''' else, so a failed run shows the error popup instead of a file.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""

    ''' <summary>
    ''' Propriedade que diz o nome extenso do Relatório 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long name is read from cmdReport's tooltip, so changing that tooltip also
            ' changes the name reported through IAmReportButton.
            Return Me.ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    ''' <summary>
    ''' Propriedade que dá o nome reduzido do Relatório (Usado para exportações ou geração de ficheiros)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    ''' <summary>
    ''' Returns False, so this report is not marked as exposing personal data, and no RGPD log is
    ''' written here.
    ''' </summary>
    Public ReadOnly Property SensivelRGPD() As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Pedidos de impressão
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Print() Implements IAmReportButton.Print

        cmdReport.PerformClick()

    End Sub

#End Region

#Region "CONSTRUTORES & DECLARACOES"


#End Region

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        _DTExcel.Clear()

        Dim child As New EscolherSoAnoMes()
        AddHandler child.PodeImprimir, New EscolherSoAnoMes.PodeImprimirEventHandler(AddressOf ImprimirMapa)
        ' The year and month passed in come from the active payroll period, so the dialog opens on
        ' that period.
        child.PopulateForm(False, UserHelper.VencimentosAnoActivo, UserHelper.VencimentosMesActivo, True)
        child.ShowDialog()

    End Sub

    Private Sub ImprimirMapa(ByVal Ano As Integer, ByVal Mes As Integer, ByVal MesTexto As String, ByVal EmExcel As Boolean)

        _ErroBarraProgresso = ""

        ' The school data and the request options are copied into fields, because the task run by
        ' the progress bar reads only these fields and takes no arguments.
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _LogotipoEscola = UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP

        Me._Ano = Ano
        Me._Mes = Mes
        Me._MesTexto = MesTexto
        Me._EmExcel = EmExcel

        _ListaPDF.Clear()

        ' The progress form's key joins the report code with the user's IP.
        PBar = New FrmProgressBar("PE017_" & _LogUtilizadorIP, True)

        PBar.SetTitle("PE017")
        ' MostraResultados must be registered before RunTask so that it runs once the task ends.
        PBar.Terminou(AddressOf MostraResultados)

        ' This catch handles only failures of RunTask itself. Errors inside the task are caught by
        ' the parameterless ImprimirMapa and stored in the same field.
        Try
            PBar.RunTask(AddressOf ImprimirMapa)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try


    End Sub

    Private Sub MostraResultados()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        If _EmExcel Then

            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

            ' The Excel path sends whatever _DTExcel holds, named as report name, month text and
            ' year, for example NomeReduzidoRelatorio_MesTexto_Ano.xls.
            Dim arrByteEx As Byte() = UiExtensions.ExportToNewByteArrayExcel(_DTExcel)

            Me.SendFile(arrByteEx, NomeReduzidoRelatorio & "_" & _MesTexto & "_" & _Ano & ".xls", DownloadContentType.Excel)
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

        Else

            If _ListaPDF.Count > 0 Then

                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

                If _EmExcel Then
                    Me.SendFile(_ListaPDF(0), NomeReduzidoRelatorio & ".xlsx", DownloadContentType.Excel)
                Else
                    ' All collected PDF streams are merged into one document before the download.
                    Me.SendFile(JuntarVariosPDFsNumSo(Me, _ListaPDF), NomeReduzidoRelatorio & ".pdf", DownloadContentType.PDF)
                End If

                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

            Else
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                MostraMessageBox("Impressões", "Não há dados para imprimir")
            End If

        End If

    End Sub

    Private Sub ImprimirMapa()

        Dim moProgress As New InovarMais.Core.Shared.ProgressReporter

        ' The reporter forwards each progress call and min/max setting from the service to the
        ' progress form, so the service needs no reference to the UI.
        moProgress.OnReportProgress = Sub(x, y, z)
                                          PBar.ReportProgress(x, y, z)
                                      End Sub
        moProgress.OnSetMinMax = Sub(x, y)
                                     PBar.SetMinMaxProgressBar(x, y)
                                 End Sub

        Try

            ' The same service table feeds both outputs; only the Excel path uses it unchanged.
            Dim dtDocentesProcessados As DataTable = New InovarServices.Pessoal.ImpressoesServiceNew2().PrintPE017(_Ano, _Mes, moProgress)

            If _EmExcel Then
                _DTExcel = dtDocentesProcessados
            Else

                Dim dados As New Relatorios.Pessoal.ValidacaoTempoServico.Dados
                dados.NomeEscola = _EscolaNomeEscolaImpressao
                dados.DataImpresso = Date.Now.ToShortDateString
                dados.ImgCabecalho = _LogotipoEscola
                dados.IDRelatorio = "PE017"
                dados.EmailEscola = _EscolaEmailEscola
                dados.MoradaEscola = _EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola
                dados.TelefoneEscola = _EscolaTelefoneEscola
                dados.TituloRelatorio = "Relação de Docentes Processados em " & _MesTexto & " de " & _Ano & ""

                dados.LstDados = New List(Of Relatorios.Pessoal.ValidacaoTempoServico.Dados.Linha)

                ' Each column is read with a default, "" for text or False for the two flags. A
                ' missing or null value therefore gives an empty cell instead of an exception.
                For Each oRow As DataRow In dtDocentesProcessados.Rows

                    Dim linha As New Relatorios.Pessoal.ValidacaoTempoServico.Dados.Linha
                    linha.Processo = oRow.Try(Of String)("Processo", "")
                    linha.Nome = oRow.Try(Of String)("Nome", "")
                    linha.DataEfetivacao = oRow.Try(Of String)("Efetivacao", "")
                    linha.DataFPublica = oRow.Try(Of String)("DataFPublica", "")
                    linha.DataIngresso = oRow.Try(Of String)("DataIngresso", "")
                    linha.EscalaoData = oRow.Try(Of String)("DataEscalao", "")
                    linha.Escalao_Escalao = oRow.Try(Of String)("Escalao", "")
                    linha.HorasFormacao = oRow.Try(Of String)("HorasFormacao", "")
                    linha.AvalEscalaoAtual = oRow.Try(Of Boolean)("Avaliacao", False)
                    linha.AulasObsEscalAtual = oRow.Try(Of Boolean)("AulasOBS", False)
                    linha.Congelamento1 = oRow.Try(Of String)("TS1P", "")
                    linha.Congelamento2 = oRow.Try(Of String)("TS2P", "")
                    linha.DiasTransitam = oRow.Try(Of String)("TS1Trans", "")
                    linha.Artigo = oRow.Try(Of String)("TSArt74", "")
                    linha.DataProximaProgressao = oRow.Try(Of String)("ProximaProgressao", "")

                    dados.LstDados.Add(linha)

                Next

                ' A PDF is produced and added even when the table has no rows, which gives a
                ' report with only the header.
                Dim Rpt As New Relatorios.Pessoal.ValidacaoTempoServico(dados)

                Dim ms As New IO.MemoryStream(Rpt.ToPDF())

                If ms IsNot Nothing Then _
                   Me._ListaPDF.Add(ms)

            End If

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

End Class
