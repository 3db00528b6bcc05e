' Fills two grids for the selected staff member, observed lessons and training actions, and builds
' a validation PDF on demand. Each grid row keeps its DTO in Tag, so a double-click opens an edit
' dialog with that same object. The dialogs also get the staff key from _PkPessoalSelecionado. The
' level lookups use _ListaEscaloes, which the rest of the class shares. The validation button
' collects report streams in order, merges them into one PDF and sends it as a download.
Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports InovarMais.Reporting
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.EXP_Pessoal_IGEFE
Imports InovarServices.EXP_Pessoal_IGEFE.ValidadorIGEFEService
Imports InovarServices.Pessoal
Imports Pessoal.Utils.Utils
Imports Relatorios.Pessoal
Imports Relatorios.Pessoal.ValidacaoTempoServico
Imports Pessoal.Vars

Partial Public Class MenuPessoalIgefe
    Inherits UserControlWithAnoLectivo

#Region "•••••••••••••• Docente - Aulas Observadas - OK •••••••••••••••••"

    ''' <summary>
    ''' Clears DGAulas and refills it from the service list for the given staff key, one row per
    ''' observed lesson.
    ''' </summary>
    Private Sub FillAulasObservadas(FKPessoal As Integer)
        Dim lista As List(Of DTOPessoalAvalDesempAulasObs) = sP2.GetPessoalAvaliacaoDesempAulasOBS(FKPessoal)
        DGAulas.Clear

        For Each AulaObservada In lista

            ' The "--" placeholder stays when no mobilized level is set.
            Dim EscalaoMob As String = "--"
            Dim EscalaoObs As String = CStr(AulaObservada._EscalaoObservacao)

            ' When the level is found in _ListaEscaloes, its third item is appended. For example,
            ' level 3 with description X shows as "3 (X)". An unmatched level shows only its
            ' number.
            If _ListaEscaloes.Exists(Function(x) x.Item1 = EscalaoObs) Then
                EscalaoObs = EscalaoObs & " (" & _ListaEscaloes.FirstOrDefault(Function(x) x.Item1 = EscalaoObs).Item3 & ")"
            End If

            ' A value of zero means no mobilized level, so the placeholder is kept.
            If AulaObservada._MobilizaEscalaoObservacao <> 0 Then
                EscalaoMob = CStr(AulaObservada._MobilizaEscalaoObservacao)
            End If

            If _ListaEscaloes.Exists(Function(x) x.Item1 = EscalaoMob) Then
                EscalaoMob = EscalaoMob & " (" & _ListaEscaloes.FirstOrDefault(Function(x) x.Item1 = EscalaoMob).Item3 & ")"
            End If

            ' Values fill the grid columns in the order given, so this order must follow the
            ' column layout of DGAulas.
            DGAulas.Rows.Add(AulaObservada._DataObservacao.To_ddmmyyyy_ZeroPadded, EscalaoObs, AulaObservada._DispensadoObservacao, EscalaoMob, AulaObservada._OutrasObservacoes)
            ' The DTO in Tag is what DGAulas_CellDoubleClick casts back, so every row must be
            ' added here with its Tag set.
            DGAulas.LastRow.Tag = AulaObservada
        Next

        DGAulas.Dock = DockStyle.Top
        DGAulas.Update
    End Sub

    Private Sub DGAulas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAulas.CellDoubleClick
        ' Caso o utilizador não tenha clicado no Header
        If e.RowIndex <> -1 Then
            Dim selecionado As DTOPessoalAvalDesempAulasObs = DirectCast(DGAulas.CurrentRow.Tag, DTOPessoalAvalDesempAulasObs)

            Dim llAulasObservadas As New JAulasObservadasIgefe
            llAulasObservadas.PopulateForm(selecionado, False, _PkPessoalSelecionado)
            llAulasObservadas.ShowDialog()
        End If
    End Sub

#End Region

#Region "•••••••••••••• Docente - Acções de Formação - Ok •••••••••••••••••"

    ''' <summary>
    ''' Same fill-and-tag pattern as FillAulasObservadas, with the record key as the last column.
    ''' </summary>
    Private Sub FillDGAccoesFormacao(IDFuncionario As Integer)
        Dim Lista As List(Of DTOPessoalAccaoFormacao) = ServicoPessoal.DaListaPessoalAccaoFormacao(IDFuncionario)
        DGAccoesFormacao.Clear()
        For Each item In Lista
            Me.DGAccoesFormacao.Rows.Add(item.Ano, item.Formacao, item.Horas, item._NumHorasPorUtilizar, item._Artigo8, item._Artigo9, item._Classificacao, item.PK_RegBioAccaoFormacao)
            Me.DGAccoesFormacao.LastRow.Tag = item
        Next
        ' Wrapping plus AutoResizeRows shows long cell text over several lines instead of cutting
        ' it off.
        Me.DGAccoesFormacao.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Me.DGAccoesFormacao.AutoResizeRows()

        Me.DGAccoesFormacao.Dock = DockStyle.Top
        Me.DGAccoesFormacao.Update()
    End Sub

    Private Sub DGAccoesFormacao_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAccoesFormacao.CellDoubleClick
        If e.RowIndex <> -1 Then
            ' The cast relies on each row having been added by FillDGAccoesFormacao with its DTO
            ' in Tag.
            Dim selecionado As DTOPessoalAccaoFormacao = DirectCast(DGAccoesFormacao.CurrentRow.Tag, DTOPessoalAccaoFormacao)
            Dim llEditar As New JAccaoFormacaoIgefe
            llEditar.Docente = True
            llEditar.fkPessoal = _PkPessoalSelecionado
            llEditar.Accao = selecionado
            ' PopulateForm is called only after the staff key and the selected action are assigned
            ' to the dialog.
            llEditar.PopulateForm()
            llEditar.ShowDialog()
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Builds a processed-staff report, then an optional error report, and merges both into one
    ''' downloadable PDF.
    ''' </summary>
    Private Sub btValidacao_Click(sender As Object, e As EventArgs) Handles btValidacao.Click

        Me.Cursor = Cursors.WaitCursor

        Variaveis.CarregaVariaveisGlobais()

        Dim lstRelatorio As New List(Of System.IO.Stream)

        ' Queries the PE017 print data for year 2024 and month 8, the same period named in the
        ' title and in the "Agosto" label below.
        Dim dt As DataTable = New ImpressoesServiceNew2().PrintPE017(2024, 8, Nothing)

        '##Relatorio

        Dim Dados As New ValidacaoTempoServico.Dados
        Dados.NomeEscola = UserHelper.EscolaNomeEscolaImpressao
        Dados.DataImpresso = Date.Now.ToShortDateString

        Dados.ImgCabecalho = Images.ToImage(UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola)
        Dados.IDRelatorio = "PE017"
        Dados.EmailEscola = UserHelper.EscolaEmailEscola
        Dados.MoradaEscola = UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola
        Dados.TelefoneEscola = UserHelper.EscolaTelefoneEscola

        Dados.TituloRelatorio = "Relação de Docentes Processados em Agosto de 2024"

        Dados.LstDados = New List(Of ValidacaoTempoServico.Dados.Linha)

        For Each a As DataRow In dt.Rows

            Dim Linha As New ValidacaoTempoServico.Dados.Linha

            ' Each field is read by column name, with a fallback value given per field.
            Linha.Processo = a.Try(Of String)("Processo", "")
            Linha.Nome = a.Try(Of String)("Nome", "")
            Linha.DataEfetivacao = a.Try(Of String)("Efetivacao", "")
            Linha.DataFPublica = a.Try(Of String)("DataFPublica", "")
            Linha.DataIngresso = a.Try(Of String)("DataIngresso", "")
            Linha.EscalaoData = a.Try(Of String)("DataEscalao", "")
            Linha.Escalao_Escalao = a.Try(Of String)("Escalao", "")
            Linha.HorasFormacao = a.Try(Of String)("HorasFormacao", "")
            Linha.AvalEscalaoAtual = a.Try(Of Boolean)("Avaliacao", False)
            Linha.AulasObsEscalAtual = a.Try(Of Boolean)("AulasOBS", False)
            Linha.Congelamento1 = a.Try(Of String)("TS1P", "")
            Linha.Congelamento2 = a.Try(Of String)("TS2P", "")
            Linha.DiasTransitam = a.Try(Of String)("TS1Trans", "")
            Linha.Artigo = a.Try(Of String)("TSArt74", "")
            Linha.DataProximaProgressao = a.Try(Of String)("ProximaProgressao", "")

            Dados.LstDados.Add(Linha)

        Next

        Dim Rep As New ValidacaoTempoServico(Dados)
        ' The report is rendered to PDF bytes through Telerik's IReportDocument and wrapped in a
        ' memory stream so it can be merged.
        Dim MStream As New MemoryStream(CType(Rep, Telerik.Reporting.IReportDocument).ToPDF())

        If MStream IsNot Nothing Then
            lstRelatorio.Add(MStream)
        End If

        '##Relatorio3

        Dim ValidacoesIGEFE As List(Of DTOValidadorIGEFE) = New ValidadorIGEFEService().ValidateDadosIGEFE(2024, 8)

        ' The error report is built only when the validation service returns at least one entry;
        ' otherwise the merged file holds just the first report.
        If ValidacoesIGEFE.Count > 0 Then

            Dim DtErros As New DataTable

            DtErros.Columns.Add("Tipo", GetType(String))
            ' Processo is typed Integer, so each dto._Proceso value must convert to an integer
            ' when the row is added.
            DtErros.Columns.Add("Processo", GetType(Integer))
            DtErros.Columns.Add("Nome", GetType(String))
            DtErros.Columns.Add("Observacoes", GetType(String))

            DtErros.AcceptChanges()

            For Each dto As DTOValidadorIGEFE In ValidacoesIGEFE
                ' Row values follow the column order Tipo, Processo, Nome, Observacoes.
                DtErros.Rows.Add(dto._TipoErro, dto._Proceso, dto._Nome, dto._DescricaoErro)
            Next

            DtErros.AcceptChanges()

            'Relatório
            Dim stream As Stream = ReportingHelper.GeraRelatorioErrosValidacoesMISI(DtErros, "Agosto", 2024, "RELATÓRIO DE VALIDAÇÕES PRÉ-EXPORTAÇÃO IGEFE")

            ' A Nothing stream from the helper is skipped, so the merge receives only the reports
            ' that were produced.
            If stream IsNot Nothing Then
                lstRelatorio.Add(stream)
            End If

        End If

        ' Merges the streams in list order, the processed-staff report first, and sends the result
        ' as Relatorio_Validacoes.pdf.
        MyBase.SendFile(JuntarVariosPDFsNumSo(Me, lstRelatorio), "Relatorio_Validacoes.pdf", DownloadContentType.RawPDF)

        Me.Cursor = Cursors.Default

    End Sub


End Class
