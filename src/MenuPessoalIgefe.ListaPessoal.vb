' Drives a staff lookup screen. The people grid is filled either from the IGEFE portal for one NIF
' or from the full staff list. Every way of picking a person (a click, a single result or a
' search) ends in FillDadosDocente, which writes an RGPD access log and then calls the fillers for
' service time, evaluations, observed lessons and training actions. Each grid row keeps its DTO in
' Tag, so later handlers and the double-click dialogs read data from Tag instead of reloading it.
' The Inicio flag, _NifPesquisaIGEFE, _PkPessoalSelecionado and _ListaEscaloes are state shared
' across these methods.
Imports Gizmox.WebGUI.Forms
Imports Pessoal.Utils
Imports System.Drawing

Imports System.Linq.CollectionExtensions
Imports Gizmox.WebGUI.Common.Interfaces
Imports Pessoal.Cache
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_.UtilService
Imports InovarMais.Core.Extensions.Dates
Imports InovarMais.Core.Extensions.StringExt
Imports Pessoal.Pessoal.GestaoPessoal
Imports MembershipRolesProfiles.RGPD
Imports InovarServices.RGPD_Helper


Partial Public Class MenuPessoalIgefe
    Inherits UserControlWithAnoLectivo
#Region "Propriedades"

#End Region
    ''' <summary>
    ''' Entry point for the screen. _NifPesquisaIGEFE must be stored before FillDGListaPessoal,
    ''' because that method reads it to choose its data source. The detail panels start hidden and
    ''' only reappear once FillDadosDocente has run for someone.
    ''' </summary>
    Public Sub PopulateForm(NifPesquisaIGEFE As String)
        ' Inicio stays True until the end, so the chkInativo click and the search handlers do
        ' nothing while the screen is being set up.
        Inicio = True
        Vars.Variaveis.CarregaVariaveisGlobais()
        pnlTempoServico.Visible = False
        pnlDadosRestantes.Visible = False
        _NifPesquisaIGEFE = NifPesquisaIGEFE
        FillDGListaPessoal()
        ' Escalão lookup tuples for FillDGAvaliacoes: Item1 is compared with an escalão code, and
        ' Item3 is appended in brackets when a match is found.
        _ListaEscaloes = sTab.GetIndicesEscalao_AvalDesemp(0)

        If Trim(NifPesquisaIGEFE) <> "" Then 'Não está no flow normal se não tiver esta pesquisa. Os campos de pesquisa livre já não estão visíveis
            pnlPesquisa.Visible = False
        End If
        Inicio = False
    End Sub
    ''' <summary>
    ''' Rebuilds the people grid from scratch. With a NIF it asks the IGEFE service for that NIF
    ''' only; otherwise it loads the staff list, passing Not chkInativo.Checked and ProcuraPlus to
    ''' the service. When exactly one row results, that person is selected and their details load
    ''' automatically.
    ''' </summary>
    Public Sub FillDGListaPessoal()
        DGListaProfessores.Clear()
        Dim ProcuraPlus As Integer = 1
        Dim lst As List(Of DTOListaPessoal) = New List(Of DTOListaPessoal)

        Label1.Visible = True
        TxtNumeroProcesso.Visible = True

        If _NifPesquisaIGEFE <> "" Then 'Não está no flow normal se não tiver esta pesquisa. Os campos de pesquisa livre já não estão visíveis
            lst = New IGEFEService().GetListaPessoal_PortalIGEFE_NIF(_NifPesquisaIGEFE)
        Else
            lst = ServicoPessoal.DaListaPessoal(Not chkInativo.Checked, ProcuraPlus)
        End If

        ' The NIF is checked again here, so only the searched NIF is shown even if the service
        ' returns other people; with an empty NIF every row passes.
        For Each l In lst
            If _NifPesquisaIGEFE = "" OrElse l.NIF_Funcionario = _NifPesquisaIGEFE Then 'Não está no flow normal se não tiver esta pesquisa. Os campos de pesquisa livre já não estão visíveis
                DGListaProfessores.Rows.Add({l.NumProcesso, l.Nome, l.Docente})
                ' Later handlers read PK_Pessoal, NIF_Funcionario and Campo_Extra from this Tag,
                ' not from the visible cells.
                DGListaProfessores.LastRow.Tag = l
            End If
        Next

        'Caso só exista um servidor procura os dados relativos ao servidor
        If DGListaProfessores.Rows.Count = 1 Then
            ' Making the name cell current shows the single row as selected before its details
            ' load.
            DGListaProfessores.CurrentCell = DGListaProfessores.Rows(0).Cells(1)
            Dim ListaPessoal As DTOListaPessoal = DirectCast(DGListaProfessores.Rows(0).Tag, DTOListaPessoal)
            FillDadosDocente(ListaPessoal.PK_Pessoal)
        End If

    End Sub
    Public Sub DGListaProfessores_CellClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaProfessores.CellClick
        ' Header clicks arrive with RowIndex -1 and have no DTO in Tag, so they are ignored.
        If e.RowIndex = -1 Then Exit Sub
        Dim rowIndex As Integer = e.RowIndex
        Dim DTOLP As DTOListaPessoal = DirectCast(DGListaProfessores.Rows(rowIndex).Tag, DTOListaPessoal)
        Dim IDFuncionario As Integer = DTOLP.PK_Pessoal
        FillDadosDocente(IDFuncionario)

    End Sub
    ''' <summary>
    ''' Central loader for one person. It stores the PK that CheckRGPD and the double-click dialogs
    ''' use, and it writes the RGPD log before any personal data is filled. The detail grids are
    ''' hidden while they are refilled, then shown again together with both panels.
    ''' </summary>
    Private Sub FillDadosDocente(IDFuncionario As Integer)
        Cursor = Cursors.WaitCursor
        _PkPessoalSelecionado = IDFuncionario
        CheckRGPD()
        DGAccoesFormacao.Visible = False
        DGAvaliacao.Visible = False
        DGAulas.Visible = False
        FillDGTempoServico(IDFuncionario)
        FillDGAvaliacoes(IDFuncionario)
        FillAulasObservadas(IDFuncionario)
        FillDGAccoesFormacao(IDFuncionario)
        DGAccoesFormacao.Visible = True
        DGAvaliacao.Visible = True
        DGAulas.Visible = True
        pnlTempoServico.Visible = True
        pnlDadosRestantes.Visible = True
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds one RGPD log entry saying that the current program user, from the caller's IP,
    ''' consulted _PkPessoalSelecionado with the purpose "Portal IGEFE". The entry is passed to
    ''' SaveRGPDLogsAsParallel. It depends on FillDadosDocente setting _PkPessoalSelecionado first.
    ''' </summary>
    Private Sub CheckRGPD()
        Dim infoUtilizador As RGPD_LOG_Entidade = RGPD_Helper.GetEntidadeUtilizador(
            UserHelper.TipoUtilizadorProgramaNome, UserHelper.TipoIDUtilizadorProgramaPKUtilizador, UserHelper.TipoIDUtilizadorProgramaPKPessoal)
        Dim FinalidadesRGPD As List(Of String) = {"Portal IGEFE"}.ToList()
        Dim ip As String = UserHelper.GetCallerIp(Me.Context)

        Dim rgpd_entidades As List(Of RGPD_Log_Entidade) =
            RGPD_Helper.GetEntidadeConsultada({_PkPessoalSelecionado}.ToList)
        Dim rgpd As List(Of RGPD_Log) = New List(Of RGPD_Log)
        rgpd.Add(RGPD_Helper.BuildLog(ip, "Portal IGEFE", rgpd_entidades, FinalidadesRGPD,
            UserHelper.TipoUtilizadorProgramaNome,
            UserHelper.TipoIDUtilizadorProgramaPKUtilizador,
            UserHelper.TipoIDUtilizadorProgramaPKPessoal)
        )
        If rgpd.Any() Then
            SaveRGPDLogsAsParallel(rgpd)
        End If


    End Sub
    Private Sub chkNaoActivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkInativo.Click
        ' Toggling the inactive filter reloads the whole list, so any earlier search selection is
        ' lost.
        If Inicio Then Exit Sub
        FillDGListaPessoal()

    End Sub
    Private Sub TxtNumeroProcesso_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles TxtNumeroProcesso.EnterKeyDown
        ' Enter in the search box and btnPesquisa share the same guard: blank text, or a click
        ' while setup is still running, does nothing.
        If Trim(TxtNumeroProcesso.Text) = "" Or Inicio Then Exit Sub
        AplicaFiltro()
    End Sub
    ''' <summary>
    ''' Searches only the rows already in the grid, not the service. Numeric text is matched as a
    ''' process number, a NIF or an identification document; any other text is matched against name
    ''' words. An exact process number or NIF match selects that row and returns at once. Other hits
    ''' are collected: one hit is selected directly, and several open JResultadosDaPesquisa so the
    ''' user can choose.
    ''' </summary>
    Private Sub AplicaFiltro()
        Cursor = Cursors.WaitCursor
        Dim PesquisaEfectuada As Boolean = False
        Dim ResultadoPesquisa As New List(Of DTOProcuraPessoal)

        If IsNumeric(TxtNumeroProcesso.Text) Then 'é pesquisa por número de processo ou por doc. identificação 
            Dim Numero As Long = CType(TxtNumeroProcesso.Text, Long)
            For Each row As DataGridViewRow In DGListaProfessores.Rows
                Dim dtoPessoal As DTOListaPessoal = DirectCast(row.Tag, DTOListaPessoal)
                ' For example, typing 1234 matches a row whose NumProcesso is 1234 or whose
                ' NIF_Funcionario is "1234".
                If dtoPessoal.NumProcesso = Numero OrElse dtoPessoal.NIF_Funcionario = CStr(Numero) Then
                    PesquisaEfectuada = True
                    DGListaProfessores.MoveRowAndSelect(row.Index, 0)
                    FillDadosDocente(dtoPessoal.PK_Pessoal)
                    Cursor = Cursors.Default
                    Exit Sub
                Else
                    ' Campo_Extra is matched by containment, so part of a document number also
                    ' matches. These hits only join the result list and the loop carries on; an
                    ' exact match found later still wins and exits.
                    If dtoPessoal.Campo_Extra.Contains(Numero) Then
                        PesquisaEfectuada = True
                        ResultadoPesquisa.Add(New DTOProcuraPessoal(dtoPessoal.PK_Pessoal, dtoPessoal.NumProcesso, "Doc. Identificação: " & dtoPessoal.Campo_Extra, dtoPessoal.Nome, dtoPessoal.Docente))
                    End If
                End If
            Next
            If Not PesquisaEfectuada Then
                MostraMessageBox("Procurar", "Não foram encontrados registos.")
                Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            ' Accents are removed and text is upper-cased on both sides, then split on single
            ' spaces. Each search word must be a substring of some word in the name, so "jo silv"
            ' finds "João Silva" ("JO" is in "JOAO", "SILV" in "SILVA"). An empty piece from
            ' doubled spaces is contained in every word, so it never rejects a name.
            Dim pesquisa As String() = Split(StripAccents(TxtNumeroProcesso.Text).ToUpper, " ")

            For Each row As DataGridViewRow In DGListaProfessores.Rows
                Dim p As DTOListaPessoal = DirectCast(row.Tag, DTOListaPessoal)
                Dim NomeRow As List(Of String) = Split(StripAccents(p.Nome).ToUpper, " ").ToList
                Dim PesquisaOK As Boolean = False

                For Each b As String In pesquisa
                    If NomeRow.Contains(b) OrElse NomeRow.Exists(Function(a) a.Contains(b)) Then
                        PesquisaOK = True
                    Else
                        PesquisaOK = False
                        ' A single unmatched word rejects the name, so all words must match, in
                        ' any order.
                        Exit For
                    End If
                Next
                If PesquisaOK Then
                    PesquisaEfectuada = True
                    ResultadoPesquisa.Add(New DTOProcuraPessoal(p.PK_Pessoal, p.NumProcesso, "", p.Nome, p.Docente))
                End If
            Next

            If Not PesquisaEfectuada Then
                MostraMessageBox("Procurar", "Não foram encontrados registos.")
                Cursor = Cursors.Default
                Exit Sub
            End If

        End If

        Select Case True
            Case ResultadoPesquisa.Count = 0
                MostraMessageBox("Procurar", "Não foram encontrados registos.")
            Case ResultadoPesquisa.Count = 1
                ' A single hit is selected by its process number through SeleccionaPessoal.
                SeleccionaPessoal(ResultadoPesquisa(0).Processo)
            Case Else

                Dim jpop As New JResultadosDaPesquisa With {
                    .Lista_Resultados = ResultadoPesquisa
                }

                ' The popup reports the chosen process number through EscolheuElemento, which
                ' reuses SeleccionaPessoal to make the selection.
                AddHandler jpop.EscolheuElemento, AddressOf SeleccionaPessoal
                jpop.PopulateForm()
                jpop.ShowDialog()
        End Select
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Finds the first grid row whose first cell (the process number) equals Processo, selects it,
    ''' loads details and stops. If no row matches, the screen is left unchanged.
    ''' </summary>
    Private Sub SeleccionaPessoal(Processo As Integer)
        For Each row As DataGridViewRow In DGListaProfessores.Rows
            If CType(row.Cells(0).Value, Integer) = Processo Then
                DGListaProfessores.MoveRowAndSelect(row.Index, 0)
                Dim ListaPessoal As DTOListaPessoal = DirectCast(DGListaProfessores.Rows(0).Tag, DTOListaPessoal)
                FillDadosDocente(ListaPessoal.PK_Pessoal)
                Exit Sub
            End If
        Next
    End Sub
    Private Sub btnPesquisa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPesquisa.Click
        If Trim(TxtNumeroProcesso.Text) = "" Or Inicio Then Exit Sub
        AplicaFiltro()
    End Sub
    ''' <summary>
    ''' Fills the service time grid with one row per period, then puts a totals row on top. Days are
    ''' summed for each column and split into 365-day years plus remaining days. For example, 1000
    ''' days of Antiguidade gives "2 A / 270 D": 1000/365 rounded down is 2, and 1000 Mod 365 is
    ''' 270.
    ''' </summary>
    Private Sub FillDGTempoServico(IDFuncionario As Integer)
        Dim lst As List(Of DTOPessoalTempoServico) = ServicoPessoal.DaListaPessoalTempoServico(IDFuncionario, True)
        DGTempoServico.Clear()

        'TOTAIS
        Dim CumulTotalAntiguidade As Integer = 0
        Dim CumulTotalAposentacao As Integer = 0
        Dim CumulTotalProgressao As Integer = 0
        Dim CumulTotalAntesProfissionalizacao As Integer
        Dim CumulTotalDepoisProfissionalizacao As Integer

        For Each ID In lst
            Dim TempoServicoAP As Integer = ID.ConcursoAntes + ID.ConcursoDepois

            Dim DataFim As String = "--"
            ' A period with no end date shows "--".
            If ID.DataFim <> "" Then DataFim = ID.DataFim

            Dim despEstado As String = "n/a"
            Dim concursoDep As Integer = 0
            despEstado = ID.ConcursoAntes
            concursoDep = ID.ConcursoDepois()

            Dim NomeEscola As String = ID.Escola
            ' The school is shown as "code - name" only when _CodigoEscolaME is not blank.
            If Trim(ID._CodigoEscolaME) <> "" Then
                NomeEscola = ID._CodigoEscolaME & " - " & ID.Escola
            End If

            ' The timetable column is the sum of the three FF horário parts.
            Dim Horario As Double = ID.Horario_FF111 + ID.Horario_FF123 + ID.Horario_FF242

            ' The last cell holds PK_PessoalTempoServico. The double-click handler reads that
            ' column to tell period rows apart from the totals row.
            DGTempoServico.Rows.Add({ID.AnoDescricao, ID.DataInicio, DataFim, NomeEscola, ID.Codigo_Grupo, Horario, ID.Antiguidade, ID.Aposentacao, ID.Progressao, despEstado, concursoDep, ID.PK_PessoalTempoServico})

            CumulTotalAntiguidade += ID.Antiguidade
            CumulTotalAposentacao += ID.Aposentacao
            CumulTotalProgressao += ID.Progressao
            CumulTotalAntesProfissionalizacao += ID.ConcursoAntes
            CumulTotalDepoisProfissionalizacao += ID.ConcursoDepois

            DGTempoServico.LastRow.Tag = ID

        Next

        'Totais
        Dim Anos As Integer = CInt(Math.Floor(Arredonda(CumulTotalAntiguidade, 0) / 365))
        Dim Dias As Integer = CInt(Arredonda(CumulTotalAntiguidade, 0) Mod 365)
        Dim StrTotalAnos As String = Anos & " A / " & Dias & " D"

        Dim AnosAp As Integer = CInt(Math.Floor(Arredonda(CumulTotalAposentacao, 0) / 365))
        Dim DiasAp As Integer = CInt(Arredonda(CumulTotalAposentacao, 0) Mod 365)
        Dim StrTotalAnosAp As String = AnosAp & " A / " & DiasAp & " D"

        Dim AnosPr As Integer = CInt(Math.Floor(Arredonda(CumulTotalProgressao, 0) / 365))
        Dim DiasPr As Integer = CInt(Arredonda(CumulTotalProgressao, 0) Mod 365)
        Dim StrTotalAnosPr As String = AnosPr & " A / " & DiasPr & " D"

        Dim ManosAnterior As Integer = CInt(Math.Floor(Arredonda(CumulTotalAntesProfissionalizacao, 0) / 365))
        Dim MdiasAnterior As Integer = CInt(Arredonda(CumulTotalAntesProfissionalizacao, 0) Mod 365)
        Dim StrTotalMAnterior As String = ManosAnterior & " A / " & MdiasAnterior & " D"

        Dim ManosPosterior As Integer = CInt(Math.Floor(Arredonda(CumulTotalDepoisProfissionalizacao, 0) / 365))
        Dim MdiasPosterior As Integer = CInt(Arredonda(CumulTotalDepoisProfissionalizacao, 0) Mod 365)
        Dim StrTotalMPosterior As String = ManosPosterior & " A / " & MdiasPosterior & " D"

        ' In the totals row each cell holds the raw day count, with the years/days split on a
        ' second line. Its PK cell is -9000, so the double-click handler opens no editor for it.
        DGTempoServico.Rows.Add({"", "", "", "TOTAL TEMPO DE SERVIÇO", "", "", CumulTotalAntiguidade & vbNewLine & StrTotalAnos, CumulTotalAposentacao & vbNewLine & StrTotalAnosAp, CumulTotalProgressao & vbNewLine & StrTotalAnosPr, CumulTotalAntesProfissionalizacao & vbNewLine & StrTotalMAnterior, CumulTotalDepoisProfissionalizacao & vbNewLine & StrTotalMPosterior, -9000})

        Dim Linha As DataGridViewRow = DGTempoServico.LastRow
        Linha.DefaultCellStyle.BackColor = Color.White
        Dim DefaultFont As Font = GBAccoesFormacao.Font
        Dim DefaultFontBold As New Font(DefaultFont.FontFamily, DefaultFont.Size, FontStyle.Bold)
        Linha.Cells(dgtEscolaR.Name).Style.Font = DefaultFontBold
        Linha.Cells(dgtEscolaR.Name).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Dim strMessage As String = "Anos / Dias"
        Linha.Cells(dgtAntiguidade.Name).Style.Font = DefaultFontBold
        Linha.Cells(dgtAntiguidade.Name).ToolTipText = strMessage
        Linha.Cells(dgtAposentacao.Name).Style.Font = DefaultFontBold
        Linha.Cells(dgtAposentacao.Name).ToolTipText = strMessage
        Linha.Cells(dgtProgressao.Name).Style.Font = DefaultFontBold
        Linha.Cells(dgtProgressao.Name).ToolTipText = strMessage
        Linha.Cells(dgtAntesProfissionalizacao.Name).Style.Font = DefaultFontBold
        Linha.Cells(dgtAntesProfissionalizacao.Name).ToolTipText = strMessage
        Linha.Cells(dgtDepoisProfissionalizacao.Name).Style.Font = DefaultFontBold
        Linha.Cells(dgtDepoisProfissionalizacao.Name).ToolTipText = strMessage
        Linha.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        Linha.DefaultCellStyle.BackColor = Color.FromArgb(241, 254, 233)
        ' Doubling the height leaves room for the second line added by vbNewLine.
        Linha.Height = 2 * Linha.Height 'para ter em atenção as mudanças de linha.
        ' Moving the row to index 0 keeps the totals above the periods.
        DGTempoServico.MoveRow(Linha.Index, 0)

        '*****************************TEMPO de serviço para recuperação********************
        '*** Vai procurar o tempo de serviço recuperado apurado
        Dim lstRecupera = sP2.GetPessoalTempoServRecupera(IDFuncionario)
        ' Recovered service time comes from a separate query and goes into these text boxes as day
        ' counts, not into the grid.
        txtP1.Text = lstRecupera._NumDias1P
        txtP2.Text = lstRecupera._NumDias2P
        txtTrans.Text = lstRecupera._NumDiasTrans
        txtArt74.Text = lstRecupera._NumDiasArt74

    End Sub


    Private Sub DGTempoServico_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGTempoServico.CellDoubleClick
        ' The -9000 check skips the totals row, which has no Tag. Any other row opens
        ' JTempoServicoIgefe for an existing period (NovoRegisto False), using the DTO from Tag
        ' and the selected person.
        If e.RowIndex >= 0 AndAlso CType(DGTempoServico.Rows(e.RowIndex).Cells(txtPK_PessoalTempoServico.Name).Value, Integer) <> -9000 Then
            Dim j As New JTempoServicoIgefe()
            Dim lst_Ts As DTOPessoalTempoServico = CType(DGTempoServico.Rows(e.RowIndex).Tag, DTOPessoalTempoServico)

            j.NovoRegisto = False
            j._FK_Funcionario = _PkPessoalSelecionado
            j.Tempo = lst_Ts
            j.Docente = True

            j.PopulateForm()
            j.ShowDialog()
        End If
    End Sub

    '************************ AVALIAÇÃO DE DESEMPENHO ****************************
    Private Sub FillDGAvaliacoes(IDFuncionario As Integer)
        ' One row per evaluation. The school year is written as the year plus the last two digits
        ' of the next year, e.g. 2019 becomes "2019/20". The current escalão and each mobilisation
        ' escalão get their _ListaEscaloes Item3 in brackets when the code is listed.
        ' Mobilisations are joined as "code (Item3) (dd/mm/yyyy); ".
        Dim lst As List(Of DTOPessoalAvalDesempenho) = sP2.GetPessoalAvaliacaoDesempenho(IDFuncionario)

        DGAvaliacao.Clear()

        For Each av In lst
            Dim ano As String = av._AnoLetivo & "/" & Strings.Right(CStr(av._AnoLetivo + 1), 2)
            Dim MobEscalao As String = ""

            Dim EscalaoAtual As String = av._EscalaoAtual
            If _ListaEscaloes.Exists(Function(a) a.Item1 = EscalaoAtual) Then
                EscalaoAtual += " (" & _ListaEscaloes.FirstOrDefault(Function(a) a.Item1 = EscalaoAtual).Item3 & ")"
            End If

            For Each k In av._MobilizaEscalao
                Dim TextoAdicional As String = ""
                If _ListaEscaloes.Exists(Function(a) a.Item1 = k._EscalaoMobiliza) Then
                    TextoAdicional = " (" & _ListaEscaloes.FirstOrDefault(Function(a As Tuple(Of String, String, String)) a.Item1 = k._EscalaoMobiliza).Item3 & ")"
                End If

                MobEscalao &= k._EscalaoMobiliza & TextoAdicional & " (" & To_ddmmyyyy_ZeroPadded(k._DataEscalaoMobiliza) & "); "
            Next

            DGAvaliacao.Rows.Add({ano, av._DescricaoAvaliacao, av._AvaliacaoQuantitativa, To_ddmmyyyy_ZeroPadded(av._DataAvaliacao), EscalaoAtual, MobEscalao})
            DGAvaliacao.LastRow.Tag = av
        Next

        DGAvaliacao.Dock = DockStyle.Top
        DGAvaliacao.Update()

    End Sub
    Private Sub DGAvaliacao_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAvaliacao.CellDoubleClick
        If e.RowIndex = -1 Then Exit Sub

        ' The DTO is read from CurrentRow's Tag, and the evaluation dialog receives it with False
        ' and the _PkPessoalSelecionado set by FillDadosDocente.
        Dim ID_Avaliacao As DTOPessoalAvalDesempenho = DirectCast(DGAvaliacao.CurrentRow.Tag, DTOPessoalAvalDesempenho)

        Dim j As New JAvalDesempenhoIgefe
        j.PopulateForm(ID_Avaliacao, False, _PkPessoalSelecionado)
        j.ShowDialog()
    End Sub

End Class
